' Handles the service-order form's contact-history and status controls. Saving a contact entry
' checks permission and the form fields, then inserts or updates it, logs the action, clears the
' inputs, reloads the grid and refills the user combo. The status label's text picks a next-step
' caption for btnAcao, whose click runs a budget routine or opens the second tab on the matching
' field. Other handlers save a manual status, open the unlock-pattern dialog, copy e-mail and SMS
' dates into twin labels, and store two checkbox choices in My.Settings.
Imports MileRo.modMileRo
Imports System.Text

Partial Public Class frmOrdemServico
    Inherits System.Windows.Forms.Form

    Private Sub btnSavetbhistorico_Click(sender As Object, e As EventArgs) Handles btnSavetbhistorico.Click
        ' When PodeOutro returns False for this form's Name, the handler returns before reading or
        ' changing any field.
        If PodeOutro(Name) = False Then
            MsgBox("Você não possui alçada para atualizações nessa aba", vbExclamation, Text)
            Exit Sub
        End If
        ' Every failed check below appends its text plus Chr(13) here, so the user sees all
        ' problems in one box, and an empty builder means the entry is valid.
        Dim mensagem As New StringBuilder
        editouRegistro = False
        mensagem.Append("")
        ' In VB a string compared to Nothing equals "", so a blank or whitespace-only code stops
        ' here.
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Necessário informar o número da OS", vbCritical, "Erro")
            txtCodigo.Text = ""
            If txtCodigo.Enabled = True Then txtCodigo.Focus()
            Exit Sub
        End If
        ' Per the message, an empty code or the "<AUT>" text means the order has not been recorded
        ' yet, so no history can hang off it.
        If (txtCodigo.Text = "") Or (txtCodigo.Text = "<AUT>") Then
            MsgBox("Grave a Ordem de Serviço antes de tentar incluir o contato com o cliente", vbCritical, "Erro")
            txtCodigo.Text = ""
            If txtCodigo.Enabled = True Then txtCodigo.Focus()
            Exit Sub
        End If
        ' Strips commas, periods and hyphens, so "12.345-6" becomes "123456" before it is saved as
        ' idcliente.
        lblidcliente.Text = Replace(Replace(Replace(lblidcliente.Text.Trim, ",", ""), ".", ""), "-", "")
        cbousuario_contato.Text = Replace(Replace(Replace(cbousuario_contato.Text.Trim, ",", ""), ".", ""), "-", "")
        If cboassunto.Text = "" Then
            mensagem.Append(" O assunto tratado é obrigatório")
            mensagem.Append(Chr(13))
        End If
        ' Both the combo text and the label must be filled, since the label's value is what goes
        ' into usuario_contato.
        If (cbousuario_contato.Text.Trim = "") Or (lblusuario_contato.Text = "") Then
            mensagem.Append(" Quem fez o contato é obrigatório")
            mensagem.Append(Chr(13))
        End If
        If dtpdata_contato.Text.Trim = "" Then
            mensagem.Append(" Data do contato é obrigatório")
            mensagem.Append(Chr(13))
        Else
            ' Text that is not a date counts as missing, and today's date passes while any later
            ' date fails.
            If IsDate(dtpdata_contato.Text) = True Then
                If CType(dtpdata_contato.Text, Date) > Date.Today Then
                    mensagem.Append(" A data de contato não pode ser superior a data atual")
                    mensagem.Append(Chr(13))
                End If
            Else
                mensagem.Append(" Data do contato é obrigatório")
                mensagem.Append(Chr(13))
            End If
        End If

        If txthorario_contato.Text.Trim = "" Then
            mensagem.Append(" Horário do contato é obrigatório")
            mensagem.Append(Chr(13))
        End If
        ' The cleaned subject is what ends up in the log text below.
        cboassunto.Text = Replace(Replace(Replace(cboassunto.Text.Trim, ",", ""), ".", ""), "-", "")
        If mensagem.ToString <> "" Then
            MsgBox(mensagem.ToString, vbInformation, Text)
            Exit Sub
        End If

        Dim dadosHistorico As New clnHistorico
        dadosHistorico.idos = txtCodigo.Text
        dadosHistorico.idcliente = lblidcliente.Text
        dadosHistorico.usuario_contato = lblusuario_contato.Text
        ' data_contato is assigned only when the picker text is not a single space.
        If dtpdata_contato.Text <> " " Then dadosHistorico.data_contato = dtpdata_contato.Text
        dadosHistorico.horario_contato = txthorario_contato.Text
        ' The subject is stored as the combo's position, not its text.
        dadosHistorico.assunto = cboassunto.SelectedIndex
        dadosHistorico.texto = txttexto.Text
        ' When the label holds a number, the earlier value is replaced by its trimmed form.
        If IsNumeric(lblusuario_contato.Text) = True Then dadosHistorico.usuario_contato = lblusuario_contato.Text.Trim
        Try
            ' A non-numeric history id means a new record through Gravar, and a numeric one
            ' selects Editar on that id, with matching log wording.
            If IsNumeric(lblidhistorico.Text) = False Then
                dadosHistorico.Gravar()
                gravaLog(vUsuario, vOperador, Name, Text, OpLogAcao.outro, "Incluiu um histórico de contato: " & cboassunto.Text & " " & dtpdata_contato.Text & " " & txthorario_contato.Text, txtCodigo.Text, vdadosoriginais, vdadosatuais, "tbos")
            Else
                dadosHistorico.idhistorico = lblidhistorico.Text
                dadosHistorico.Editar()
                gravaLog(vUsuario, vOperador, Name, Text, OpLogAcao.outro, "Alterou um histórico de contato: " & cboassunto.Text & " " & dtpdata_contato.Text & " " & txthorario_contato.Text, txtCodigo.Text, vdadosoriginais, vdadosatuais, "tbos")
            End If
        Catch ex As Exception
            ' On failure the fields keep their values, so the user can correct them and save
            ' again.
            MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar gravar o registro", vbCritical, Text)
            Exit Sub
        End Try
        ' This same message appears after both an insert and an edit.
        MsgBox("Registro cadastrado com sucesso", vbInformation, "Sucesso")

        ' The inputs are cleared first, then the grid is reloaded so it shows the saved row, and
        ' the user combo is refilled after the cleaning above changed its text.
        limpatbhistorico()
        carregaGridtbhistorico()
        EncheComboDesc(cbousuario_contato, "tbusuario", "nome", "codusuario", "nome")
    End Sub

    Private Sub lbldataultimoemail_Click(sender As Object, e As EventArgs) Handles lbldataultimoemail.Click

    End Sub

    Private Sub lbldataultimoemail_TextChanged(sender As Object, e As EventArgs) Handles lbldataultimoemail.TextChanged
        ' Keeps a second label showing the same date text.
        lbldataultimoemail2.Text = lbldataultimoemail.Text
    End Sub
    Private Sub lbldataultimosms_Click(sender As Object, e As EventArgs) Handles lbldataultimosms.Click

    End Sub
    Private Sub lbldataultimosms_TextChanged(sender As Object, e As EventArgs) Handles lbldataultimosms.TextChanged
        lbldataultimosms2.Text = lbldataultimosms.Text
    End Sub

    Private Sub lblStatus_Click(sender As Object, e As EventArgs) Handles lblStatus.Click

    End Sub

    ''' <summary>
    ''' The button shows only when the status matches one of these captions; any other text leaves
    ''' the caption empty and the button hidden. Two statuses share "Informar Entrega".
    ''' </summary>
    Private Sub lblStatus_TextChanged(sender As Object, e As EventArgs) Handles lblStatus.TextChanged
        btnAcao.Visible = False

        Dim nomeAcao As String = ""
        Select Case lblStatus.Text
            Case "Orçamento não Realizado"
                nomeAcao = "Fazer Orçamento"
            Case "Orçamento Iniciado"
                nomeAcao = "Concluir Orçamento"
            Case "Aguardando Aprovação"
                nomeAcao = "Ir para Aprovação"
            Case "Orçamento Não Aprovado"
                nomeAcao = "Informar Entrega"
            Case "Serviço em Andamento"
                nomeAcao = "Concluir Serviço"
            Case "Serviço Concluído"
                nomeAcao = "Informar Entrega"
        End Select

        btnAcao.Visible = (nomeAcao <> "")
        btnAcao.Text = nomeAcao
    End Sub

    Private Sub btnAcao_Click(sender As Object, e As EventArgs) Handles btnAcao.Click
        ' Dispatch is by caption, so these strings must match the ones set in
        ' lblStatus_TextChanged exactly; both budget captions run Button7_Click_1.
        Select Case btnAcao.Text
            Case "Fazer Orçamento"
                Call Button7_Click_1(sender, e)
            Case "Concluir Orçamento"
                Call Button7_Click_1(sender, e)
            Case "Ir para Aprovação"
                ' The tab switches only when the second page is enabled, and focus moves only to
                ' an enabled control.
                If TabControl1.TabPages(1).Enabled Then
                    TabControl1.SelectedTab = TabPage2
                    If rbtAprovado.Enabled Then rbtAprovado.Focus()
                End If
            Case "Informar Entrega"
                If TabControl1.TabPages(1).Enabled Then
                    TabControl1.SelectedTab = TabPage2
                    If mskdataentrega.Enabled Then mskdataentrega.Focus()
                End If
            Case "Concluir Serviço"
                If TabControl1.TabPages(1).Enabled Then
                    TabControl1.SelectedTab = TabPage2
                    If mskdataconclusao.Enabled Then mskdataconclusao.Focus()
                End If
        End Select
    End Sub

    Private Sub lblCodFabricante_Click(sender As Object, e As EventArgs) Handles lblCodFabricante.Click

    End Sub

    Private Sub lblCodFabricante_TextChanged(sender As Object, e As EventArgs) Handles lblCodFabricante.TextChanged

    End Sub

    Private Sub chkMostrarLogo1_CheckedChanged(sender As Object, e As EventArgs) Handles chkMostrarLogo1.CheckedChanged
        Try
            My.Settings.mostrarLogo1 = chkMostrarLogo1.Checked
            My.Settings.Save()
        Catch ex As Exception
            ' A failed save is only reported, and the logo is still reloaded and shown to match
            ' the checkbox.
            MsgBox("Ocorreu o erro: " & ex.Message & "Gravando o arquivo de configuração no Windows ", vbCritical, Text)
        End Try
        carregaLogo()
        picFoto01.Visible = chkMostrarLogo1.Checked
    End Sub

    Private Sub cbocor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocor.SelectedIndexChanged

    End Sub

    Private Sub btnAtualizarStatus_Click(sender As Object, e As EventArgs) Handles btnAtualizarStatus.Click
        ' Without a numeric order code and status id the handler returns silently.
        If IsNumeric(txtCodigo.Text) = False Or IsNumeric(lblidstatus.Text) = False Then Exit Sub

        Dim dadosOS As New clnOs
        dadosOS.idos = txtCodigo.Text
        dadosOS.idstatus = lblidstatus.Text

        Try
            dadosOS.EditarStatusManual()
        Catch ex As Exception
            MsgBox("Erro atualizando status manual da OS: " & vbCr & ex.Message, MsgBoxStyle.Critical, Text)
            Exit Sub
        End Try

        ' The log names the status by the combo's text while the saved value comes from
        ' lblidstatus.
        gravaLog(vUsuario, vOperador, Name, Text, OpLogAcao.outro, "Alteração de status manual para " & cbostatus.Text, txtCodigo.Text, vdadosoriginais, vdadosatuais, "tbos")
        MsgBox("Status manual atualizado", vbInformation, Text)
        ' The manual status is now saved, so the edited flag is reset.
        editouRegistro = False
    End Sub

    Private Sub btnDesenhar_Click(sender As Object, e As EventArgs) Handles btnDesenhar.Click
        ' The pattern dialog needs an order that already has a numeric code.
        If IsNumeric(txtCodigo.Text) = False Then
            MsgBox("Clique no botão incluir para gravar a Ordem de Serviço antes de informar o padrão de desbloqueio!", vbExclamation, Text)
            Exit Sub
        End If
        ' The current PIN is copied into the dialog before it opens.
        frmDesenhoPadraoSenha.txtpindesbloqueio.Text = txtpindesbloqueio.Text

        ' Owner is cleared and then set to this form before the modal ShowDialog.
        frmDesenhoPadraoSenha.Owner = Nothing
        frmDesenhoPadraoSenha.Owner = Me
        frmDesenhoPadraoSenha.ShowDialog()

    End Sub

    Private Sub chkDiretoImp_CheckedChanged(sender As Object, e As EventArgs) Handles chkDiretoImp.CheckedChanged
        Try
            ' If saving fails the checkbox keeps its new state while the stored setting may not
            ' match it.
            My.Settings.impdiretoOs = chkDiretoImp.Checked
            My.Settings.Save()
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & "Gravando o arquivo de configuração no Windows ", vbCritical, Text)
        End Try
    End Sub
End Class
