' Sends a service order's status, or one of its printed documents, to the customer over WhatsApp,
' and opens the Telegram form. The WhatsApp handler checks the phone number and internet access
' first. It builds a default status message, and can then replace that message and render a
' document through frmImp. It then passes the message, customer, phone and any generated
' attachment name to frmWhatsapp and refreshes the history grid. retornaMSGEmail turns placeholder
' tokens in a template into HTML using this order's fields.
Imports System.Data.OleDb
Imports System.Threading.Thread
Imports System.Data.SqlClient
Imports System.Net.Sockets
Imports System.Environment
Imports MessagingToolkit.QRCode.Codec
Imports System.Net.Mail
Imports System.Drawing
Imports MySql.Data.MySqlClient
Imports NpgsqlTypes
Imports Npgsql

Partial Public Class frmOrdemServico
    Inherits System.Windows.Forms.Form

    Private Sub btnWhatsapp_Click(sender As Object, e As EventArgs) Handles btnWhatsapp.Click
        ' The phone is validated before anything else, so an invalid number stops the flow before
        ' the internet probe or any dialog.
        If Not isValidTelefoneCelularSemMasc(mskTelefoneTbCont.Text) Then
            editouRegistro = False
            MsgBox("O número de celular informado não é válido!", MsgBoxStyle.Exclamation, Text)
        Else
            ' Internet access is checked by probing a URL; without it the WhatsApp web form is
            ' never opened.
            If Not ExisteConexaoInternet("https://www.google.com") Then
                MsgBox("Sem conexão com a internet. Não será possível abrir o WhatsApp web", MsgBoxStyle.Critical, Text)
                editouRegistro = False
            Else
                editouRegistro = False

                ' These wait times are shared fields set fresh on every send, so each run starts
                ' with the same delays of 1, 4 and 8 seconds.
                waittimesmall = 1000
                waittime = 4000
                waittimelong = 8000
                ' The attachment name is cleared here because it is read again later to decide the
                ' action label, and a stale name from an earlier send would otherwise mark this
                ' message as carrying a document.
                vNomeArquivoPDFGerado = ""
                Dim msg As String = ""
                If versaoComercial() = "FREE" Then
                    MsgBox("Desculpe, opção não disponível para versões FREE." & vbCr &
                "suporte@milero.example", MsgBoxStyle.Exclamation, "Adquira a Versão Completa do Sistema!")
                    Exit Sub

                End If
                ' A non-numeric order code ends the handler silently, with no message box.
                If IsNumeric(txtCodigo.Text) = False Then Exit Sub


                ' This status text is used when no document is chosen or the user declines to
                ' attach one; for example, a brand/model text of "X" appends " X" after the
                ' equipment type, and an empty one appends nothing.
                msg = "Prezado (a) " & primeiroNome(cboNomeContatoTbCont.Text).Trim & ", sua Ordem de Serviço Nº " & txtCodigo.Text & " referente ao (a) " & cboTipoEquipamento.Text & IIf(cboCodMarcaModelo.Text <> "", " " & cboCodMarcaModelo.Text, "") & " está com status de " & lblStatus.Text & "."

                ' Index 1 never offers an attachment; any index outside 0 and 2 to 7, including -1
                ' for typed text, reaches Case Else and leaves without opening WhatsApp.
                If cboPrint.Text <> "" And cboPrint.SelectedIndex <> 1 Then
                    If MsgBox("Deseja enviar " & cboPrint.Text & " como anexo à mensagem ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Text) = MsgBoxResult.Yes Then
                        ' Both flags are set before any dialog opens, so every branch below
                        ' renders through frmImp with the same settings.
                        frmImp.chkGerarPDF.Checked = True
                        frmImp.chkNaoMostrar.Checked = True
                        Select Case cboPrint.SelectedIndex
                            Case 0
                                frmImp.Text = "Ordem de Serviço"
                                frmImp.Owner = Nothing
                                frmImp.Owner = Me
                                frmImp.PictureBox3.Image = picImagem.Image
                                frmImp.lblCod1.Text = txtCodigo.Text
                                msg = "Prezado (a) " & primeiroNome(cboNomeContatoTbCont.Text).Trim & ", segue cópia da Ordem de Serviço Nº " & txtCodigo.Text & "."
                                ' The accessory quantity falls back to "1" when it is empty, zero
                                ' or not a number, so "abc" and "0" both become "1".
                                If (IsNumeric(txtqtdacessorios.Text) = False) Or txtqtdacessorios.Text = "" Or txtqtdacessorios.Text = "0" Then txtqtdacessorios.Text = "1"
                                frmImp.ShowDialog()
                            Case 2
                                ' Comprovante de Entrega
                                If Not IsDate(mskdataentrega.Text) And chkentregarnocampo.Checked = False Then
                                    MsgBox("Equipamento ainda não foi entregue" & vbCr &
                                        "Não foi possível emitir Comprovante de Entrega", MsgBoxStyle.Information, Text)
                                    Exit Sub
                                Else
                                    msg = "Prezado (a) " & primeiroNome(cboNomeContatoTbCont.Text).Trim & ", segue cópia do Comprovante de Entrega do (a) " & cboTipoEquipamento.Text & IIf(cboCodMarcaModelo.Text <> "", " " & cboCodMarcaModelo.Text, "") & ", ref. a Ordem de Serviço Nº " & txtCodigo.Text & "."
                                End If
                                frmImp.Text = "Comprovante de Entrega"
                                frmImp.lblQtd.Text = txtqtdacessorios.Text
                                frmImp.Owner = Me
                                frmImp.ShowDialog()
                            Case 3
                                ' Only a valid completion date allows the warranty certificate;
                                ' otherwise the handler exits.
                                If Not IsDate(mskdataconclusao.Text) Then
                                    MsgBox("Serviço ainda não concluído" & vbCr &
                                            "Não foi possível emitir Certificado de Garantia", MsgBoxStyle.Information, Text)
                                    Exit Sub
                                Else
                                    msg = "Prezado (a) " & primeiroNome(cboNomeContatoTbCont.Text).Trim & ", segue nosso Certificado de Garantia do (a) " & cboTipoEquipamento.Text & IIf(cboCodMarcaModelo.Text <> "", " " & cboCodMarcaModelo.Text, "") & ", ref. a Ordem de Serviço Nº " & txtCodigo.Text & "."
                                End If

                                frmImp.Text = "Certificado de Garantia"
                                frmImp.lblQtd.Text = txtqtdacessorios.Text
                                frmImp.Owner = Me
                                frmImp.ShowDialog()
                            ' The technical report has no date precondition, unlike the delivery,
                            ' warranty and receipt branches.
                            Case 4
                                frmImp.Text = "Laudo Técnico"
                                msg = "Prezado (a) " & primeiroNome(cboNomeContatoTbCont.Text).Trim & ", segue nosso Laudo Técnico relativo ao (a) " & cboTipoEquipamento.Text & IIf(cboCodMarcaModelo.Text <> "", " " & cboCodMarcaModelo.Text, "") & ", ref. a Ordem de Serviço Nº " & txtCodigo.Text & "."
                                frmImp.lblQtd.Text = txtqtdacessorios.Text
                                frmImp.Owner = Me
                                frmImp.ShowDialog()
                            ' Cases 5 and 6 send the same message and differ only in the frmImp
                            ' caption; both pass the total paid value through lblQtd instead of a
                            ' quantity.
                            Case 5
                                ' Recibo de pagamento
                                If Not IsDate(mskdataentrega.Text) And chkentregarnocampo.Checked = False Then
                                    MsgBox("Equipamento ainda não foi entregue" & vbCr &
                                        "Não foi possível emitir Recibo", MsgBoxStyle.Information, Text)
                                    Exit Sub
                                End If
                                msg = "Prezado (a) " & primeiroNome(cboNomeContatoTbCont.Text).Trim & ", segue o Recibo de Pagamento ref. a OS Nº " & txtCodigo.Text & " do (a) " & cboTipoEquipamento.Text & IIf(cboCodMarcaModelo.Text <> "", " " & cboCodMarcaModelo.Text, "") & "."
                                frmImp.Text = "Recibo de Pagamento"
                                frmImp.lblQtd.Text = lblValorTotalPg.Text
                                frmImp.Owner = Me
                                frmImp.ShowDialog()
                            Case 6
                                ' Recibo de pagamento
                                If Not IsDate(mskdataentrega.Text) And chkentregarnocampo.Checked = False Then
                                    MsgBox("Equipamento ainda não foi entregue" & vbCr &
                                        "Não foi possível emitir Recibo", MsgBoxStyle.Information, Text)
                                    Exit Sub
                                End If
                                msg = "Prezado (a) " & primeiroNome(cboNomeContatoTbCont.Text).Trim & ", segue o Recibo de Pagamento ref. a OS Nº " & txtCodigo.Text & " do (a) " & cboTipoEquipamento.Text & IIf(cboCodMarcaModelo.Text <> "", " " & cboCodMarcaModelo.Text, "") & "."
                                frmImp.Text = "Recibo de Pagamento OS"
                                frmImp.lblQtd.Text = lblValorTotalPg.Text
                                frmImp.Owner = Me
                                frmImp.ShowDialog()
                            Case 7
                                msg = "Prezado (a) " & primeiroNome(cboNomeContatoTbCont.Text).Trim & ", segue o Orçamento relativo ao (a) " & cboTipoEquipamento.Text & IIf(cboCodMarcaModelo.Text <> "", " " & cboCodMarcaModelo.Text, "") & ", ref. a Ordem de Serviço Nº " & txtCodigo.Text & "."
                                frmImp.Text = "Orçamento de Serviços"
                                ' The quote passes a fixed "0,00" in the slot the other branches
                                ' fill with a quantity or amount.
                                frmImp.lblQtd.Text = "0,00"
                                frmImp.Owner = Me
                                frmImp.ShowDialog()
                            Case Else
                                Exit Sub
                        End Select
                    End If
                End If

                ' The calling form's name is stored in a shared field before frmWhatsapp is filled
                ' in.
                vchamadorWhatsApp = Name

                ' The customer code defaults to "0" and the name to empty, and they are
                ' overwritten only when this order's customer code is numeric.
                frmWhatsapp.txtcodcliente.Text = "0"
                frmWhatsapp.lblNomeRazao.Text = ""
                If IsNumeric(lblCodCliente.Text) Then
                    frmWhatsapp.txtcodcliente.Text = lblCodCliente.Text
                    frmWhatsapp.lblNomeRazao.Text = lblNomeRazao.Text
                End If

                frmWhatsapp.Label3.Text = "Ordem de Serviço:"
                frmWhatsapp.txtMsg.Text = msg
                frmWhatsapp.lblcodigo.Text = txtCodigo.Text
                ' The action label is the chosen document's name only when a file name was set
                ' after the dialog; otherwise it reads as a plain status update.
                frmWhatsapp.bltipoacao.Text = IIf(vNomeArquivoPDFGerado <> "", cboPrint.Text, "Status da Ordem de Serviço")
                frmWhatsapp.mskcelular.Text = mskTelefoneTbCont.Text
                frmWhatsapp.lblanexo.Text = vNomeArquivoPDFGerado
                frmWhatsapp.MdiParent = MDIMenuPrinMileRo
                ' The WhatsApp form opens as an MDI child, offset a little from this form's
                ' current position.
                frmWhatsapp.Top = Top + 40
                frmWhatsapp.Left = Left + 5
                frmWhatsapp.Show()
                frmWhatsapp.Focus()
                ' The history grid is reloaded after the WhatsApp form is shown.
                carregaGridtbhistorico()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Telegram is opened as an MDI child of the same parent, with no order data passed to it.
    ''' </summary>
    Private Sub btnTelegram_Click(sender As Object, e As EventArgs) Handles btnTelegram.Click
        frmTelegram.MdiParent = MDIMenuPrinMileRo
        frmTelegram.Show()
        frmTelegram.Focus()

    End Sub

    Private Sub txtnrserie_TextChanged(sender As Object, e As EventArgs) Handles txtnrserie.TextChanged
    End Sub

    ''' <summary>
    ''' Each token is replaced in turn with VB's Replace, which is case-sensitive by default; for
    ''' order 15, "OS #Numero##CR#" becomes "OS &lt;b&gt;15&lt;/b&gt;&lt;br&gt;".
    ''' </summary>
    Private Function retornaMSGEmail(pMensagem As String) As String
        Dim msg As String = pMensagem
        Dim NroOS As String = txtCodigo.Text
        Dim NomeCliente As String = primeiroNome(lblNomeRazao.Text)
        Dim valorPagar As String = lblValorTotalPg.Text
        ' Both the accented and unaccented number tokens are handled, so templates can use either
        ' spelling.
        msg = Replace(msg, "#Número#", "<b>" & NroOS & "</b>")
        msg = Replace(msg, "#Numero#", "<b>" & NroOS & "</b>")
        msg = Replace(msg, "#CR#", "<br>")
        ' Only the first name is inserted, taken from the customer name label rather than the
        ' contact combo used for WhatsApp.
        msg = Replace(msg, "#Cliente#", "<b>" & NomeCliente & "</b>")
        msg = Replace(msg, "#Valor#", "<b>" & valorPagar & "</b>")
        Return msg
    End Function

End Class
