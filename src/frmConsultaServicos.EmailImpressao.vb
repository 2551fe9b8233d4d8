' Lists service orders in a grid and lets the user open the selected one, e-mail its status to
' each selected client or send the current filters to a print form. The last search term is kept
' in the form's Tag by the search button: the status combo, the motive combo and the search box's
' lost-focus handler all route through that button, and the print button later reads the Tag to
' build its filter. Each move of the current grid row copies that row's order id and client into
' labels, and the OK button reads those labels to pass the order on. The e-mail button walks every
' grid row, hands each checked row with an address to a sender that returns an empty string or an
' error text, and logs the collected texts. Mouse handlers drag the form, and the paint handler
' draws a vertical title when the flat style is on.
Partial Public Class frmConsultaServicos
    Inherits System.Windows.Forms.Form

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        ' With no owner, the form runs as an MDI child. Any open order form is closed first so it
        ' can be reopened on the chosen code. When a code exists the method exits here, so the
        ' owner branch below is only reached with a non-null Owner or an empty code.
        If IsNothing(Owner) Then
            For Each f As Form In Me.MdiChildren
                If f.Name.ToUpper = "FRMORDEMSERVICO" Then frmOrdemServico.Close()
            Next
            If Trim(lblCodigo.Text) <> "" Then
                frmOrdemServico.txtCodigo.Text = lblCodigo.Text
                txtPesquisa.Text = ""
                frmOrdemServico.MdiParent = MDIMenuPrinMileRo
                frmOrdemServico.Show()
                Close()
                Exit Sub
            Else
            End If
        End If
        ' An empty code does nothing in either case. That also keeps Owner from being dereferenced
        ' when it is Nothing.
        If Trim(lblCodigo.Text) <> "" Then
            If Owner.Name.ToUpper = "FRMORDEMSERVICO" Then
                frmOrdemServico.txtCodigo.Text = lblCodigo.Text
                txtPesquisa.Text = ""
                Close()
            Else
                ' Opened from the main menu, the order form is shown as a new MDI child. Opened
                ' from the order form itself, only its code box is filled.
                If Owner.Name.ToUpper = "MDIMENUPRINCATNET" Then
                    frmOrdemServico.txtCodigo.Text = lblCodigo.Text
                    Close()
                    frmOrdemServico.MdiParent = MDIMenuPrinMileRo
                    frmOrdemServico.Show()
                Else
                End If
            End If
        Else
        End If
    End Sub

    Private Sub cmdSair_Click(sender As System.Object, e As System.EventArgs) Handles cmdSair.Click
        txtPesquisa.Text = ""
        ' Drops the form's dataset reference along with the search text before closing.
        ds = Nothing
        Close()
    End Sub

    Private Sub txtPesquisa_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtPesquisa.TextChanged
    End Sub

    Private Sub txtPesquisa_LostFocus(sender As Object, e As System.EventArgs) Handles txtPesquisa.LostFocus
        txtPesquisa.BackColor = vCorPadraoCampo
        ' Searching starts only from three characters: "ab" leaves the grid unchanged, while "abc"
        ' runs a search.
        If txtPesquisa.Text.Length >= 3 Then
            cmdPesquisaSimilar_Click(sender, e)
        End If
    End Sub

    Private Sub cmdPesquisaSimilar_Click(sender As System.Object, e As System.EventArgs) Handles cmdPesquisaSimilar.Click
        ' The Tag keeps the term actually searched, which the print button reads later. Paging
        ' resets to the first page with an unknown last page before the grid reloads.
        Me.Tag = txtPesquisa.Text
        vNumPagina = 1
        vUltimaPagina = 0
        AtualizaGridOS()
    End Sub
    Private Sub dgvOs_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvOs.CellContentClick

    End Sub
    Private Sub mostraItem(pLinha As Integer)
        ' The labels are cleared first, so a row whose idos is not numeric leaves the code empty
        ' and the OK button then does nothing.
        lblCodigo.Text = ""
        lblnomecliente.Text = ""
        lblcodcliente.Text = ""
        If IsNumeric(dgvOs.Rows(pLinha).Cells("idos").Value.ToString) Then
            lblCodigo.Text = CInt(dgvOs.Rows(pLinha).Cells("idos").Value.ToString)
            If Not IsDBNull(dgvOs.Rows(pLinha).Cells("nomerazao").Value) Then lblnomecliente.Text = dgvOs.Rows(pLinha).Cells("nomerazao").Value
            If Not IsDBNull(dgvOs.Rows(pLinha).Cells("codcliente").Value) Then lblcodcliente.Text = dgvOs.Rows(pLinha).Cells("codcliente").Value
        End If
    End Sub
    Private Sub dgvOs_DoubleClick(sender As System.Object, e As System.EventArgs) Handles dgvOs.DoubleClick
    End Sub
    Private Sub cboStatus_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboStatus.SelectedIndexChanged
        ' The refusal-motive combo replaces the manual-status combo only for the "not approved"
        ' status; the two never show together. The search then reruns with the new status.
        Label3.Visible = cboStatus.Text = "Orçamento não Aprovado"
        cbomotivonaoaprovacao.Visible = cboStatus.Text = "Orçamento não Aprovado"
        Label4.Visible = cboStatus.Text <> "Orçamento não Aprovado"
        cboStatusManual.Visible = cboStatus.Text <> "Orçamento não Aprovado"
        cmdPesquisaSimilar_Click(sender, e)
    End Sub
    Private Sub dgvOs_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvOs.CellClick
    End Sub
    Private Sub dgvOs_CurrentCellChanged(sender As System.Object, e As System.EventArgs) Handles dgvOs.CurrentCellChanged
        ' CurrentRow can be Nothing while the grid is being cleared or refilled. The resulting
        ' exception is swallowed so the labels simply stay as they were.
        Try
            mostraItem(dgvOs.CurrentRow.Index)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub dgvOs_ColumnAdded(sender As System.Object, e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgvOs.ColumnAdded
    End Sub
    Private Sub mskEntradaInicial_ValueChanged(sender As System.Object, e As System.EventArgs) Handles mskEntradaInicial.ValueChanged
    End Sub
    Private Sub mskEntradaInicial_LostFocus(sender As Object, e As System.EventArgs) Handles mskEntradaInicial.LostFocus
        ' Only a valid date is saved as the remembered start of the search period. The grid
        ' reloads either way.
        If IsDate(mskEntradaInicial.Text) Then
            Try
                My.Settings.prazopesquisaos = mskEntradaInicial.Text
                My.Settings.Save()
            Catch ex As Exception
            End Try
        End If
        AtualizaGridOS()
    End Sub
    Private Sub mskEntradaFinal_ValueChanged(sender As System.Object, e As System.EventArgs) Handles mskEntradaFinal.ValueChanged
    End Sub
    Private Sub mskEntradaFinal_LostFocus(sender As Object, e As System.EventArgs) Handles mskEntradaFinal.LostFocus
        AtualizaGridOS()
    End Sub
    Private Sub chkNaoEntregues_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkNaoEntregues.CheckedChanged
        AtualizaGridOS()
    End Sub
    Private Sub dgvOs_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvOs.CellDoubleClick
    End Sub

    Private Sub chkAll_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkAll.CheckedChanged
        ' Sets the selection checkbox of every row, including rows without an e-mail; the sender
        ' skips those.
        For i As Integer = 0 To dgvOs.Rows.Count - 1
            dgvOs.Rows(i).Cells("selecao").Value = chkAll.Checked
        Next
    End Sub

    Private Sub cmdEmail_Click(sender As Object, e As System.EventArgs) Handles cmdEmail.Click
        ' The free edition stops here, before any confirmation.
        If versaoComercial() = "FREE" Then
            MsgBox("Desculpe, opção não disponível para versões FREE." & Chr(13) & "vendas@fornecedor.example", MsgBoxStyle.Exclamation, "Adquira a Versão Completa do Sistema!")
            Exit Sub
        End If
        ' Offline, the user is warned but may still go on. Online, a plain confirmation is asked
        ' instead. Either No ends the method.
        If Not conectadoInternet() Then
            Select Case MsgBox("O computador parece não estar conectado à internet. " & Chr(13) & "Confirma assim mesmo ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Text)
                Case MsgBoxResult.Yes
                Case Else
                    Exit Sub
            End Select
        Else
            Select Case MsgBox("Confirma o envio de e-mail(s) ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Text)
                Case MsgBoxResult.Yes
                Case Else
                    Exit Sub
            End Select
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim vEmailCliente As String = ""
        Dim vNomeCliente As String = ""
        Dim vEmail As Boolean = False
        Dim vDataEntrada As String = ""
        Dim vDataSaida As String = ""
        Dim sb As New Text.StringBuilder
        Dim vMsgEmail As String = ""
        ' A row is processed only when it is checked and has a non-empty address. Invalid
        ' addresses are noted and skipped without contacting the server.
        For i As Integer = 0 To dgvOs.RowCount - 1
            vEmailCliente = ""
            If Not IsDBNull(dgvOs.Rows(i).Cells("email").Value.ToString) Then vEmailCliente = dgvOs.Rows(i).Cells("email").Value.ToString
            If vEmailCliente <> "" And dgvOs.Rows(i).Cells("selecao").Value = True Then
                If Not validEmail(vEmailCliente) Then
                    sb.Append("O e-mail do cliente " & dgvOs.Rows(i).Cells("nomerazao").Value.ToString & " não é válido." & Chr(34) & "O e-mail do cliente " & dgvOs.Rows(i).Cells("nomerazao").Value.ToString & " não é válido.").Append(Environment.NewLine)
                    Continue For
                End If
                vDataEntrada = ""
                vDataSaida = ""
                ' Dates are reduced to the short date format before going into the message body.
                If Not IsDBNull(dgvOs.Rows(i).Cells("dataentrada").Value) Then vDataEntrada = FormatDateTime(dgvOs.Rows(i).Cells("dataentrada").Value, DateFormat.ShortDate)
                If dgvOs.Rows(i).Cells("dataentrega").Value <> "" Then vDataSaida = FormatDateTime(dgvOs.Rows(i).Cells("dataentrega").Value, DateFormat.ShortDate)
                Try
                    ' An empty return means the send succeeded. Otherwise it is an error text,
                    ' which is appended to the log buffer like any exception message.
                    vMsgEmail = enviaEmailOS(dgvOs.Rows(i).Cells("idos").Value.ToString, dgvOs.Rows(i).Cells("codcliente").Value.ToString, dgvOs.Rows(i).Cells("email").Value.ToString, "", dgvOs.Rows(i).Cells("nomerazao").Value.ToString, dgvOs.Rows(i).Cells("status").Value.ToString, vDataEntrada, vDataSaida, dgvOs.Rows(i).Cells("entreguepara").Value.ToString, dgvOs.Rows(i).Cells("entregarnocampo").Value, dgvOs.Rows(i).Cells("equipamento").Value.ToString, dgvOs.Rows(i).Cells("marca").Value.ToString)
                    sb.Append(vMsgEmail).Append(Environment.NewLine)
                Catch ex As Exception
                    sb.Append("Falha ao enviar a mensagem para o e-mail " & dgvOs.Rows(i).Cells("email").Value.ToString & " do cliente " & dgvOs.Rows(i).Cells("nomerazao").Value.ToString & ". Verifique se o e-mail é válido." & Chr(13) & ex.Message).Append(Environment.NewLine)
                End Try
            End If
        Next
        Me.Cursor = Cursors.Default
        MsgBox("Procedimento concluído!", MsgBoxStyle.Exclamation, Text)
        ' Each processed row appends at least a line break, so the buffer is non-empty, and the
        ' log is written, as soon as any row was attempted.
        If sb.ToString <> "" Then
            geraLog("erro_envio_email_OS", sb.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Returns an empty string on success, or a message text on every handled failure. SMTP
    ''' settings come from the parameter record with id 1, so that record must exist.
    ''' </summary>
    Private Function enviaEmailOS(pIdOs As String, pCodCliente As String, pEmailCliente As String, pEmailContato As String, pNomeCliente As String, pStatus As String, pDataEntrada As String, pDataSaida As String, pEntreguePara As String, pEntregar As Boolean, pTipoEquipamento As String, pMarca As String) As String
        Dim msg As New System.Net.Mail.MailMessage
        Dim NumAtt As Integer = 0
        Dim vBodyMsg As New System.Text.StringBuilder
        Dim vVerificoEmail As Boolean
        vVerificoEmail = True
        Dim clnParametro As New clnParametros
        Dim vEmailAndamento As String = ""
        clnParametro.Buscar("idparametro", 1)
        Dim vSmtpServer, vEmailEmissor, vPortaSMTP, vUsuarioEmail, vSenhaEmail As String
        vSmtpServer = clnParametro.smtpserver
        vPortaSMTP = clnParametro.portasmtp
        If Not IsDBNull(clnParametro.emailandamento) Then vEmailAndamento = clnParametro.emailandamento
        vEmailEmissor = clnParametro.email
        Dim clsCryp As New ClsCrypto
        ' User name and password are read through clsCrypto with the fixed arguments shown before
        ' being used as credentials.
        vUsuarioEmail = clsCryp.clsCrypto(clnParametro.usuarioemail, False, "CAT", True)
        vSenhaEmail = clsCryp.clsCrypto(clnParametro.senhaemail, False, "CAT", True)
        vVerificoEmail = clnParametro.usarssl
        vBodyMsg.Append("")
        ' A missing server or sender address returns a message before any message or client is
        ' built.
        If vSmtpServer = "" Then
            Return "Não foi informado o nome do servidor SMTP ...!!!Solicite a configuração em Parâmetros do Sistema"
        End If
        If Trim(vEmailEmissor) = "" Then
            Return "Não existe Email cadastrado para a empresa." & Chr(13) & "Solicite ao administrador do sistema que informe-o na tela de Parâmetros do Sistema"
        End If
        msg.From = New System.Net.Mail.MailAddress(Trim(vEmailEmissor))
        msg.To.Clear()
        msg.CC.Clear()
        msg.Attachments.Clear()
        ' The client address is the main recipient; with none, the contact address is used
        ' instead. The sender is always copied.
        If Trim(pEmailCliente) <> "" Then
            msg.To.Add(New System.Net.Mail.MailAddress(Trim(pEmailCliente)))
            If pEmailContato <> "" And pEmailContato <> Trim(pEmailCliente) Then msg.CC.Add(New System.Net.Mail.MailAddress(pEmailContato))
        Else
            msg.To.Add(New System.Net.Mail.MailAddress(Trim(pEmailContato)))
        End If
        msg.CC.Add(New System.Net.Mail.MailAddress(vEmailEmissor))
        Dim vEmailContato As String = ""
        Dim vNomeContato As String = ""
        Try
            Dim clnContatoCliente As New clnclientecontatos
            Dim dsc As DataSet
            dsc = clnContatoCliente.pesquisar("codcliente", "=", pCodCliente, "System.Integer")
            ' Each client contact flagged for progress e-mails and holding a valid address is
            ' copied, unless it equals the contact address already used. Any failure here returns
            ' a message naming the last contact read.
            For i As Integer = 0 To dsc.Tables(0).Rows.Count - 1
                vEmailContato = dsc.Tables(0).Rows(i).Item("email").ToString
                vNomeContato = dsc.Tables(0).Rows(i).Item("nomecontato").ToString
                If dsc.Tables(0).Rows(i).Item("email_andamento") = True Then
                    If validEmail(dsc.Tables(0).Rows(i).Item("email").ToString) Then
                        If pEmailContato <> dsc.Tables(0).Rows(i).Item("email").ToString Then msg.CC.Add(New System.Net.Mail.MailAddress(dsc.Tables(0).Rows(i).Item("email").ToString))
                    End If
                End If
            Next
            dsc.Dispose()
            clnContatoCliente = Nothing
        Catch ex As Exception
            Return "O e-mail " & vEmailContato & " do contato " & vNomeContato & " do cliente " & pNomeCliente & " não é válido." & Chr(13) & ex.Message
        End Try
        Dim smtp As New System.Net.Mail.SmtpClient
        ' The SSL flag comes from the parameters but is overridden by two host-name checks; the
        ' later check wins when both match. InStr > 1 needs the text to occur past the first
        ' character: "smtp.gmail.com" (position 6) forces SSL on, but a host that is exactly
        ' "gmail.com" (position 1) keeps the stored flag.
        smtp.EnableSsl = vVerificoEmail
        If InStr(vSmtpServer, "fornecedor.example", vbBinaryCompare) > 1 Then
            smtp.EnableSsl = False
        End If
        If InStr(vSmtpServer, "gmail.com", vbBinaryCompare) > 1 Then
            smtp.EnableSsl = True
        End If
        smtp.Host = vSmtpServer
        smtp.Port = vPortaSMTP
        ' A blank user name falls back to the sender address as the login.
        smtp.Credentials = New System.Net.NetworkCredential(If(Trim(vUsuarioEmail) = "", vEmailEmissor, vUsuarioEmail), vSenhaEmail)
        msg.IsBodyHtml = True
        msg.Subject = clnParametro.nomefantasia.Trim & " - O.S.: " & pIdOs
        ' For a concluded service with no recipient recorded, the subject becomes a pickup
        ' request, and the body asks for pickup or announces delivery. A concluded and already
        ' delivered order gets no greeting line.
        If pStatus = "Serviço Concluído" Then
            If pEntreguePara = "" Then
                msg.Subject = clnParametro.nomefantasia.Trim & " " & "Solicitação de retirada - O.S.: " & pIdOs
                vBodyMsg.Append("Prezado(a) Cliente,<br><br>")
                If pEntregar = False Then
                    vBodyMsg.Append("Solicitamos que retire o bem/equipamento o mais brevemente possível.<br><br>")
                Else
                    vBodyMsg.Append("Faremos a entrega o mais brevemente possível.<br><br>")
                End If
            End If
        Else
            vBodyMsg.Append("Prezado(a) Cliente,<br><br>")
        End If
        ' The body is HTML, so field values are inserted as given. The delivery date and recipient
        ' appear only when a recipient is recorded.
        vBodyMsg.Append("Seguem os dados da situação da Ordem de Serviço Nº :  <b>" & pIdOs & "</b><br>")
        vBodyMsg.Append("Cliente      :  <b>" & pNomeCliente & "</b><br>")
        vBodyMsg.Append("Tipo         :  <b>" & pTipoEquipamento & "</b><br>")
        vBodyMsg.Append("Fabr./Modelo :  <b>" & pMarca & "</b><br>")
        vBodyMsg.Append("Data Entrada :  <b>" & pDataEntrada & "</b><br>")
        vBodyMsg.Append("Status       :  <b>" & pStatus & "</b><br>")
        If pEntreguePara <> "" Then
            vBodyMsg.Append("Data Entrega :  <b>" & pDataSaida & "</b><br>")
            vBodyMsg.Append("Entregue para:  <b>" & pEntreguePara & "</b><br>")
        End If
        ' A custom progress text from the parameters replaces the default closing and signature.
        If vEmailAndamento = "" Then
            vBodyMsg.Append("Colocamo-nos à sua disposição para quaisquer esclarecimentos.<br><br>")
            vBodyMsg.Append("Cordialmente,<br><br><br>")
            vBodyMsg.Append(vNomeRazao & "<br><br><br><br>")
        Else
            vBodyMsg.Append(vEmailAndamento & "<br><br>")
        End If
        vBodyMsg.Append("<FONT SIZE=" & Chr(34) & " 2" & Chr(34) & " COLOR=" & Chr(34) & "#000099" & Chr(34) & ">" & "(by) <a href=" & Chr(34) & "https://fornecedor.example/views/cat.aspx" & Chr(34) & ">Cat - " & "Controle para Assistências Técnicas e Varejo</a>" & " - Versão:  <b>" & vVersao & " </b></FONT><br>")
        msg.Body = vBodyMsg.ToString
        Try
            ' A successful send is recorded in the audit log before returning. The Finally block
            ' disposes the client and message after either return.
            smtp.Send(msg)
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Envio de e-mail com status da O.S. " & pIdOs & " Status: " & pStatus, pCodCliente, vdadosoriginais, vdadosatuais, "")
            Return ""
        Catch ex As Exception
            Return "Não foi possível enviar o e-mail. Contacte o administrador do sistema " + Chr(13) + "Erro: " & ex.Message & Chr(13) & _
    "1) Verifique se está conectado com a internet" & Chr(13) & _
    "2) Certifique-se que seu antivirus não esteja bloqueando o envio (desabilite-o temporariamente)" & _
    " 3) Desabilite as informações associadas à porta 25 das Contas SSL em seu anti-vírus"
        Finally
            smtp.Dispose()
            msg.Dispose()
        End Try
    End Function

    Private Sub md_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            ' The negated click position, relative to the form, is stored so the drag keeps the
            ' grabbed point under the cursor.
            Me.mouseOffset = New Point(-e.X, -e.Y)
            Me.isMouseDown = True
        End If
    End Sub

    Private Sub mm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If Me.isMouseDown Then
            ' Get the new location.
            Dim mousePos As Point = Control.MousePosition
            ' Example: a click at (30,10) with the cursor later at screen (500,300) moves the form
            ' to (470,290).
            mousePos.Offset(Me.mouseOffset.X, Me.mouseOffset.Y)
            Me.Location = mousePos
        End If
    End Sub

    Private Sub mu_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        If e.Button = MouseButtons.Left Then
            Me.isMouseDown = False
        End If
    End Sub
    Private Sub mp_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If vFlatForm = True Then
            Dim fnt As Font
            Dim vFont As String = "Arial"
            fnt = New Font(vFont, 10, FontStyle.Bold)
            Dim vTexto As String = Me.Text.ToUpper
            ' The origin moves to the lower-left corner and the drawing turns -90 degrees, so the
            ' upper-case title reads bottom to top along the left edge.
            e.Graphics.TranslateTransform(5, ClientSize.Height - 15)
            e.Graphics.RotateTransform(-90)
            e.Graphics.DrawString(vTexto, fnt, System.Drawing.Brushes.White, 0, 0, System.Drawing.StringFormat.GenericTypographic)
            fnt.Dispose()
        End If
    End Sub

    Private Sub btnprint_Click(sender As Object, e As EventArgs) Handles btnprint.Click
        Select Case MsgBox("Confirma ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Me.Text)
            Case MsgBoxResult.Yes
            Case Else
                Exit Sub
        End Select
        Dim objdados As New clsDados
        Dim sb As New Text.StringBuilder
        Dim vCampo2 As String = ""
        Dim vCriterio2 As String = ""
        Dim vCampo As String = txtPesquisa.Text
        Dim vParametro As String = "System.String"
        Dim vValor2 As Decimal = 0
        Dim vValor1 As Decimal = 0
        vCampo = Replace(vCampo, "'", "")
        ' With an empty Tag, field and operator stay empty and the value is the raw search box
        ' text without quotes. A numeric Tag filters by order id, unquoted.
        If Me.Tag.ToString.Trim <> "" Then
            If Not IsNumeric(Me.Tag.ToString.Trim) Then
                vCampo2 = "b.nomerazao"
                ' Text searches use a LIKE on the client name with single quotes doubled, e.g.
                ' O'Neil becomes '%O''Neil%'.
                vCampo = "'%" & Replace(Me.Tag.ToString.Trim.Trim, "'", "''") & "%'"
                vCriterio2 = "Like "
                ' And binds tighter than Or here. "ABC-1234" (dash fourth, four digits after it)
                ' is always taken as a plate. "ABC1D23" (three non-digits, then a digit) counts as
                ' one only when plates are shown. A plate match is exact, not LIKE.
                If Mid(Me.Tag.ToString, 4, 1) = "-" And IsNumeric(Mid(Me.Tag.ToString, 5, 4)) Or Not IsNumeric(Mid(Me.Tag.ToString, 1, 3)) And IsNumeric(Mid(Me.Tag.ToString, 4, 1)) And vMostrarPlaca = True Then
                    vCampo2 = "a.placa"
                    vCampo = "'" & Replace(Me.Tag.ToString.Trim.Trim, "'", "''") & "'"
                    vCriterio2 = "="
                End If
            Else
                vCampo2 = "a.idos"
                vCriterio2 = "="
                vCampo = CStr(Me.Tag.ToString.Trim & "")
            End If
            txtPesquisa.Text = Me.Tag.ToString
        End If
        ' The print form gets four field/operator/value slots. All are cleared first so values
        ' from an earlier print don't carry over.
        frmImp.Text = "Listagem de Serviços"
        frmImp.Owner = Me
        frmImp.dpDataInicial.Text = mskEntradaInicial.Text
        frmImp.dpDataFinal.Text = mskEntradaFinal.Text

        frmImp.lblcampo.Text = vCampo2
        frmImp.lblparametro.Text = vCriterio2
        frmImp.lblvalor.Text = vCampo
        frmImp.lbltipo.Text = vParametro
        frmImp.lblcampo2.Text = ""
        frmImp.lblparametro2.Text = ""
        frmImp.lblvalor2.Text = ""
        frmImp.lblcampo3.Text = ""
        frmImp.lblparametro3.Text = ""
        frmImp.lblvalor3.Text = ""
        frmImp.lblcampo4.Text = ""
        frmImp.lblparametro4.Text = ""
        frmImp.lblvalor4.Text = ""
        frmImp.chkSelecao.Checked = rbEntrada.Checked
        If cboStatus.Text <> "" And cboStatus.Text.ToUpper <> "TODOS" Then
            frmImp.lblcampo2.Text = "statusdaos"
            frmImp.lblparametro2.Text = "="
            frmImp.lblvalor2.Text = "'" & Replace(cboStatus.Text.Trim(), "'", "''") & "'"
            If cboStatus.Text = "Serviço/Bem Entregue" Then
                frmImp.lblvalor2.Text = "'Entregue'"
            End If
            If cboStatus.Text = "Orçamento não Iniciado" Then
                frmImp.lblvalor2.Text = "'Orçamento não Realizado'"
            End If
            If cboStatus.Text = "Aguardando Peças/Componentes para Conclusão" Then
                frmImp.lblvalor2.Text = "'Conclusão Dependendo Peças'"
            End If
            ' The overdue status replaces the status filter: promised date up to today, and no
            ' delivery date in slot 3.
            If cboStatus.Text = "Serviço em Atraso" Then
                frmImp.lblcampo2.Text = "prometidopara"
                frmImp.lblparametro2.Text = "<="
                frmImp.lblvalor2.Text = "" & FormatoDataSql(Date.Today) & ""
                frmImp.lblcampo3.Text = "dataentrega"
                frmImp.lblparametro3.Text = "is null"
                frmImp.lblvalor3.Text = " "
            End If
        End If
        ' Slot 3 is shared with the overdue filter, which sets the same "is null" condition
        ' above.
        If chkNaoEntregues.Checked Then
            frmImp.lblcampo3.Text = "dataentrega"
            frmImp.lblparametro3.Text = "is null"
            frmImp.lblvalor3.Text = " "
        End If
        ' The manual status filters by id only when a specific status is chosen and its id label
        ' holds a number.
        If cboStatusManual.Text.ToUpper <> "TODAS" And IsNumeric(lblidstatus.Text) Then
            frmImp.lblcampo4.Text = "idstatus"
            frmImp.lblparametro4.Text = "= "
            frmImp.lblvalor4.Text = lblidstatus.Text
        End If
        ' Shown modally, so this form waits until printing is closed.
        frmImp.ShowDialog()
    End Sub

    Private Sub cbomotivonaoaprovacao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbomotivonaoaprovacao.SelectedIndexChanged
        ' A new refusal motive reruns the search with the current term.
        cmdPesquisaSimilar_Click(sender, e)
    End Sub
End Class
