''' <summary>Routines of the service order screens and of their quote.</summary>
Public Module modOrdemServico

    ''' <summary>
    ''' Sends pMensagem (HTML, with pAnexo when given) to pPara through the SMTP server of the
    ''' parameters, with a copy to the company. Returns "" when sent, otherwise the reason.
    ''' </summary>
    Public Function enviaEmailOS(ByVal pPara As String, ByVal pAssunto As String, ByVal pMensagem As String, Optional ByVal pAnexo As String = "") As String
        If Not validEmail(pPara) Then Return "O cliente não possui e-mail válido"
        Dim vPar As New clnParametros
        vPar.Buscar("idparametro", 1)
        If vPar.smtpserver & "" = "" Or vPar.email & "" = "" Then Return "Servidor SMTP ou e-mail da empresa não informados nos Parâmetros do Sistema"
        Try
            Using vMsg As New System.Net.Mail.MailMessage(vPar.email.Trim, pPara, pAssunto, pMensagem)
            vMsg.IsBodyHtml = True
            vMsg.CC.Add(vPar.email.Trim)
            If pAnexo <> "" Then vMsg.Attachments.Add(New System.Net.Mail.Attachment(pAnexo))
            Using vSmtp As New System.Net.Mail.SmtpClient(vPar.smtpserver, Val(vPar.portasmtp))
            vSmtp.EnableSsl = vPar.usarssl
            vSmtp.Credentials = New System.Net.NetworkCredential(vPar.email.Trim, New ClsCrypto().clsCrypto(vPar.senhaemail, False, "CAT", True))
            vSmtp.Send(vMsg)
            End Using
            End Using
        Catch ex As Exception
            Return "Não foi possível enviar o e-mail: " & ex.Message
        End Try
        Return ""
    End Function

End Module
