''' <summary>
''' Lets the user report a payment by e-mail. It collects bank, details, amount, date, an optional
''' reply address and an optional receipt file, builds an HTML summary, and sends it using SMTP
''' settings read from parameter record 1. The OK handler confirms, validates the reply address and
''' sets vAssunto, and only then calls enviaEmail, which reads that field, so this order matters.
''' The amount box is reformatted by its focus and key handlers, and the file picker stores the path
''' in lblArquivo for enviaEmail to attach. Form access and successful sends are written through
''' gravaLog.
''' </summary>
Public Class frmInformaPgto

    Dim vdadosoriginais As Array
    Dim vdadosatuais As Array
    Dim vFrom As String
    Dim vTo As String
    Dim vSubject As String
    Dim vBody As String
    ''' <summary>
    ''' The To list holds only this fixed recipient, on every send.
    ''' </summary>
    Dim vEmailCliente As String = "contato@desenvolvedor.example"
    ''' <summary>
    ''' The subject is this value, a space and the company's trade name; cmdOK_Click sets it just
    ''' before calling enviaEmail.
    ''' </summary>
    Dim vAssunto As String

    Private Sub frmInformaPgto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call ConfigForm(Me)
        Call gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.acessar, "", 0, vdadosoriginais, vdadosatuais, Me.Text.ToString.ToLower)
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only when the message is sent; a configuration gap or any send error shows a
    ''' message box and returns False. pAnexo is a file path, or empty for no attachment.
    ''' </summary>
    Private Function enviaEmail(pAnexo As String) As Boolean
        Dim mail As New Net.Mail.MailMessage()
        Dim vQtd As Integer = 0
        Dim vResumo As New System.Text.StringBuilder
        Dim vSmtpserver As String
        Dim vSmtpporta As String
        Dim vEmail As String
        Dim vSmtpUsuario As String
        Dim vSmtpSenha As String
        Dim vSsl As Boolean = True

        Dim objParam As New clnParametros

        objParam.Buscar("idparametro", 1)
        vSmtpserver = objParam.smtpserver
        vSmtpporta = objParam.portasmtp
        vEmail = objParam.email   'email origem

        Dim Crypt As New ClsCrypto
        ' User name and password are stored encoded and are decoded with ClsCrypto before the
        ' login is built.
        vSmtpUsuario = Crypt.clsCrypto(objParam.usuarioemail, False, "CAT", True)
        vSmtpSenha = Crypt.clsCrypto(objParam.senhaemail, False, "CAT", True)

        ' When no reply address was typed, the company's main address is written into the box, so
        ' it appears on screen, is added as CC and is listed in the body.
        If txtemail.Text = "" And Not IsDBNull(objParam.emailprincipal) Then txtemail.Text = objParam.emailprincipal

        vSsl = objParam.usarssl
        vResumo.Append("")

        ' These checks run before any address is built, so a missing server or sender ends with
        ' guidance rather than an exception.
        If vSmtpserver = "" Then
            MsgBox("Não foi informado o nome do servidor SMTP ...!!!" & "Solicite a configuração em Parâmetros do Sistema", MsgBoxStyle.Information, "Envia Email")
            Return False
        End If

        If vEmail.Trim = "" Then
            MsgBox("Não existe Email cadastrado para a empresa." & Chr(13) & "Solicite ao administrador do sistema que informe-o na tela de Parâmetros do Sistema", MsgBoxStyle.Information, "Envia Email")
            Return False
        End If

        mail.From = New Net.Mail.MailAddress(vEmail.Trim)
        mail.To.Add(New System.Net.Mail.MailAddress(vEmailCliente))
        ' Besides the fixed recipient, a second fixed address always gets a copy.
        mail.CC.Add(New System.Net.Mail.MailAddress("financeiro@desenvolvedor.example"))

        If txtemail.Text <> "" Then
            mail.CC.Add(New System.Net.Mail.MailAddress(txtemail.Text.Trim))
        End If

        Dim SmtpMail As New Net.Mail.SmtpClient()

        SmtpMail.EnableSsl = vSsl
        ' Overrides the SSL parameter, turning SSL off when the host contains the fixed domain
        ' string at a position after the first character.
        If InStr(vSmtpserver, "desenvolvedor.example") > 1 Then SmtpMail.EnableSsl = False

        SmtpMail.Host = vSmtpserver
        ' A blank decoded user name falls back to the sender address for the login.
        SmtpMail.Credentials = New System.Net.NetworkCredential(If(Trim(vSmtpUsuario) = "", vEmail, vSmtpUsuario), vSmtpSenha)   'seu email e senha para logar no servidor smtp
        mail.IsBodyHtml = True

        ' -----------------
        mail.Subject = vAssunto & " " & objParam.nomefantasia.Trim
        ' -------------------------
        vResumo.Append("Empresa: " & "<b>" & vNomeRazao & " </b>" & "<br>")
        vResumo.Append("Banco: " & "<b>" & Me.cboBanco.Text.Trim & " </b>" & "<br>")
        vResumo.Append(Me.txtdetalhamento.Text.Trim & "<br>")
        vResumo.Append("Valor R$:  " & "<b>" & FormatNumber(Me.msktotal.Text, 2) & "</b>" & "<br>")
        vResumo.Append("Data:  " & "<b>" & Me.mskdata.Text & "</b>" & "<br>")

        vResumo.Append("E-mail para envio da chave:  " & "<b>" & Me.txtemail.Text.Trim & " </b>" & "<br><br>")
        vResumo.Append("MileRo Versão:  " & "<b>" & vVersao & " </b>" & "<br>")
        vResumo.Append("Qtd Estações:  " & "<b>" & vQtdWsSistema & " </b>" & "<br>")
        vResumo.Append("Perfil:  " & "<b>" & vperfil & " </b>" & "<br>")
        vResumo.Append("Validade Cópia:  " & "<b>" & FormatDateTime(vValidadeCopia, DateFormat.ShortDate) & " </b>" & "<br>")
        vResumo.Append("Usuário:  " & "<b>" & vOperador & " </b>" & "<br>")
        ' ------------------------
        mail.Body = vResumo.ToString

        Try
            ' The Attachment keeps the file open until the message is disposed in Finally.
            If pAnexo <> "" Then mail.Attachments.Add(New System.Net.Mail.Attachment(pAnexo)) 'attachments disponíveis na versão 2 do dot NET
            ' The port is stored as a string. A non-numeric value throws here, inside the Try, so the
            ' failure message is shown and False is returned.
            SmtpMail.Port = vSmtpporta
            SmtpMail.Send(mail)

            MsgBox("E-mail enviado com sucesso!", MsgBoxStyle.Information, Me.Text)
            ' Logged only after a successful send.
            Call gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Solicitação de Suporte", 0, vdadosoriginais, Me.vdadosatuais, "")

            Return True
        Catch ex As Exception
            MsgBox("Não foi possível enviar o e-mail. Contacte o desenvolvedor pelo e-mail: contato@desenvolvedor.example" & Chr(13) & ex.Message & Chr(13) & "1) Verifique se está conectado na internet" & Chr(13) & "2) Certifique-se que seu antivirus não esteja bloqueando a porta SMTP " & vSmtpporta & " (desabilite-o temporariamente)", MsgBoxStyle.Information, Me.Text)
            Return False
        Finally
            ' Runs on success and failure, releasing the SMTP client and the attachment's file.
            mail.Dispose()
            SmtpMail.Dispose()
        End Try
    End Function

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' Any answer but Yes stops before sending.
        If MsgBox("Confirma o envio da mensagem?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text) <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        ' The reply address is optional, and only a non-empty one is checked with validEmail. A
        ' value that enviaEmail later fills in from the parameters skips this check.
        If txtemail.Text <> "" Then
            If Not validEmail(txtemail.Text) Then
                MsgBox("O e-mail informado é inválido", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If
        End If

        vAssunto = "MileRo - Informação de Pagamento"
        Me.Cursor = Cursors.WaitCursor
        ' The Boolean result is ignored because enviaEmail shows its own messages. An empty
        ' lblArquivo means no attachment.
        Call enviaEmail(lblArquivo.Text)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>The receipt chosen is sent attached (lblArquivo).</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' If the dialog is cancelled, the previous path stays.
        Dim Dialogo As New OpenFileDialog
        If Dialogo.ShowDialog() = DialogResult.OK Then lblArquivo.Text = Dialogo.FileName
    End Sub

    Private Sub msktotal_GotFocus(sender As Object, e As EventArgs) Handles msktotal.GotFocus
        ' On entry, apagaValorZero runs, the text is selected so typing replaces it, and the
        ' highlight colour marks the active field.
        Call apagaValorZero(msktotal)
        msktotal.SelectAll()
        msktotal.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub msktotal_LostFocus(sender As Object, e As EventArgs) Handles msktotal.LostFocus
        ' On exit, geraValorZero runs first so FormatNumber gets a value. For example, 12.5
        ' becomes 12.50, with the current culture's separators.
        Call geraValorZero(msktotal)
        msktotal.Text = FormatNumber(msktotal.Text, 2)
        msktotal.BackColor = vCorPadraoCampo
    End Sub

    Private Sub msktotal_KeyUp(sender As Object, e As KeyEventArgs) Handles msktotal.KeyUp
        ' Tab is skipped so that moving into the field by keyboard does not rewrite it.
        If e.KeyCode = Keys.Tab Then Exit Sub
        ' After every other key the text is replaced by FormataNum's result, and the caret is put
        ' at the end so the next keystroke continues from the right.
        msktotal.Text = FormataNum(msktotal, 12, e, 2).ToString
        msktotal.SelectionStart = Len(msktotal.Text)
    End Sub
End Class
