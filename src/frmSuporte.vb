''' <summary>
''' A request for support, sent by e-mail to the support address through the company's SMTP
''' server (Parâmetros do Sistema), with the company, user, version and edition.
''' </summary>
Public Class frmSuporte
    Inherits System.Windows.Forms.Form

    Dim vEmailSuporte As String = "suporte@empresa.example"
    Dim vdadosoriginais As Array
    Dim vdadosatuais As Array

    Friend WithEvents Label1 As Label
    Friend WithEvents txtNome As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtTelefone As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtAssunto As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtMensagem As TextBox
    Friend WithEvents btnEnviar As Button
    Friend WithEvents btnSair As Button

    ''' <summary>
    ''' Builds the layout in code: labels sit at x 12 and fields at x 95, with rows 26 pixels apart
    ''' (y 12, 38, 64, 90); both buttons share y 268 inside a 407 by 305 client area.
    ''' </summary>
    Public Sub New()
        Label1 = New Label With {.Text = "Nome:", .Location = New Point(12, 15), .Size = New Size(80, 20)}
        txtNome = New TextBox With {.Name = "txtNome", .Location = New Point(95, 12), .Size = New Size(300, 20)}
        Label2 = New Label With {.Text = "E-mail:", .Location = New Point(12, 41), .Size = New Size(80, 20)}
        txtEmail = New TextBox With {.Name = "txtEmail", .Location = New Point(95, 38), .Size = New Size(300, 20)}
        Label3 = New Label With {.Text = "Telefone:", .Location = New Point(12, 67), .Size = New Size(80, 20)}
        txtTelefone = New TextBox With {.Name = "txtTelefone", .Location = New Point(95, 64), .Size = New Size(150, 20)}
        Label4 = New Label With {.Text = "Assunto:", .Location = New Point(12, 93), .Size = New Size(80, 20)}
        txtAssunto = New TextBox With {.Name = "txtAssunto", .Location = New Point(95, 90), .Size = New Size(300, 20)}
        Label5 = New Label With {.Text = "Descreva o problema ou a solicitação:", .Location = New Point(12, 118), .Size = New Size(383, 20)}
        txtMensagem = New TextBox With {.Name = "txtMensagem", .Location = New Point(12, 140), .Size = New Size(383, 120), .Multiline = True,
            .ScrollBars = ScrollBars.Vertical}
        btnEnviar = New Button With {.Name = "btnEnviar", .Text = "&Enviar", .Location = New Point(227, 268), .Size = New Size(80, 27)}
        btnSair = New Button With {.Name = "btnSair", .Text = "&Sair", .Location = New Point(315, 268), .Size = New Size(80, 27)}
        Controls.AddRange({Label1, txtNome, Label2, txtEmail, Label3, txtTelefone, Label4, txtAssunto, Label5, txtMensagem, btnEnviar, btnSair})
        ClientSize = New Size(407, 305)
        FormBorderStyle = FormBorderStyle.FixedSingle
        MaximizeBox = False
        Name = "frmSuporte"
        Text = "Solicitar Suporte"
    End Sub

    ''' <summary>
    ''' The name box gets vOperador, and the e-mail comes from the user record found by
    ''' varCodUsuario; when none is found the box stays blank, and &amp; "" turns a null e-mail into
    ''' an empty string.
    ''' </summary>
    Private Sub frmSuporte_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        Dim Usuario As New clnUsuario
        Usuario.Buscar("codusuario", varCodUsuario)
        txtNome.Text = vOperador
        txtEmail.Text = If(Usuario.NumRegistros > 0, Usuario.email & "", "")
    End Sub

    ''' <summary>
    ''' Checks run in order (message, reply e-mail, then SMTP settings), and the first failure shows
    ''' a message, focuses its field where there is one, and stops before anything is sent.
    ''' </summary>
    Private Sub btnEnviar_Click(sender As Object, e As EventArgs) Handles btnEnviar.Click
        If txtMensagem.Text.Trim = "" Then
            MsgBox("Descreva o problema ou a solicitação", MsgBoxStyle.Exclamation, Me.Text)
            txtMensagem.Focus()
            Exit Sub
        End If
        ' Trimming and lowercasing apply only to this check; Reply-To later gets the trimmed text
        ' with its case kept.
        If Not validEmail(txtEmail.Text.Trim.ToLower) Then
            MsgBox("Informe um e-mail válido para a resposta", MsgBoxStyle.Exclamation, Me.Text)
            txtEmail.Focus()
            Exit Sub
        End If
        Dim Parametros As New clnParametros
        Parametros.Buscar("idparametro", 1)
        ' & "" makes a null value count as empty, so a missing or blank server or company e-mail
        ' stops here.
        If Parametros.smtpserver & "" = "" Or Parametros.email & "" = "" Then
            MsgBox("Informe o servidor SMTP e o e-mail da empresa em Parâmetros do Sistema", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' The company e-mail sends to the support address, and the user's address goes only into
        ' Reply-To, so answers reach the user.
        Dim Mensagem As New Net.Mail.MailMessage(Parametros.email.Trim, vEmailSuporte)
        Mensagem.ReplyToList.Add(txtEmail.Text.Trim)
        Mensagem.Subject = "Suporte: " & txtAssunto.Text.Trim & " - " & vNomeRazao
        Mensagem.Body = "Empresa: " & vNomeRazao & vbCrLf & "Usuário: " & vUsuario & " - " & txtNome.Text & vbCrLf & "E-mail: " & txtEmail.Text &
            vbCrLf & "Telefone: " & txtTelefone.Text & vbCrLf & "Versão: " & vVersao & " " & versaoComercial() & vbCrLf & vbCrLf & txtMensagem.Text
        ' Val reads the leading number of the port text, e.g. "587 " gives 587 and a blank port
        ' gives 0; SSL follows the usarssl parameter.
        Dim Smtp As New Net.Mail.SmtpClient(Parametros.smtpserver, CInt(Val(Parametros.portasmtp))) With {.EnableSsl = Parametros.usarssl}
        ' The stored e-mail password passes through ClsCrypto before becoming the credential,
        ' whose user name is the untrimmed company e-mail.
        Smtp.Credentials = New Net.NetworkCredential(Parametros.email, New ClsCrypto().clsCrypto(Parametros.senhaemail, False, "CAT", True))
        ' Finally disposes the message and client on both paths, including the Exit Sub in the
        ' Catch; logging, the confirmation and closing happen only after Send returns.
        Try
            Smtp.Send(Mensagem)
        Catch ex As Exception
            MsgBox("Não foi possível enviar a solicitação." & vbCr & ex.Message, MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        Finally
            Mensagem.Dispose()
            Smtp.Dispose()
        End Try
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Solicitação de suporte: " & txtAssunto.Text, 0, vdadosoriginais, vdadosatuais, "")
        MsgBox("Solicitação enviada ao suporte", MsgBoxStyle.Information, Me.Text)
        Me.Close()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
