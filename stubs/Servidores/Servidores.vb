' Starts beside the program the stand-ins of the servers it reaches, which the tests otherwise start
' alone: ServicoSMS on the addresses of the settings urlServicoSMS and urlTesteInternet (their
' defaults), ServidorSmtp on port 2525 of this machine, and ServidorFTP (port 21) serving the folder
' PASTA to one user: Servidores PASTA USUARIO SENHA. It prints one line for each SMS, e-mail and file
' it receives, and runs until it is ended.
Module Servidores
    Sub Main(ByVal pArgumentos As String())
        ' UTF-8 whatever LANG says: Mono writes ASCII ("?" for each accent) under a locale the C library lacks (pt_BR here).
        Console.OutputEncoding = New Text.UTF8Encoding(False)
        IO.Directory.CreateDirectory(pArgumentos(0))
        Dim Sms As New ServicoSMS("http://localhost:8095/sms/"), Internet As New ServicoSMS("http://localhost:8095/")
        Dim Smtp As New ServidorSmtp(2525), Ftp As New ServidorFTP(pArgumentos(0), pArgumentos(1), pArgumentos(2))
        AddHandler Sms.Recebeu, Sub(s, c) Console.WriteLine("SMS (" & s & "): " & String.Join(" ", c.AllKeys.Select(Function(k) k & "=" & c(k))))
        AddHandler Smtp.Recebeu, Sub(m) Console.WriteLine("E-mail de " & m.De & " para " & String.Join(", ", m.Para) & ": " & Assunto(m.Dados))
        AddHandler Ftp.Recebeu, Sub(a) Console.WriteLine("Arquivo recebido por FTP: " & a & " (" & New IO.FileInfo(a).Length & " bytes)")
        Console.WriteLine("Servidores de teste: SMS e internet em http://localhost:8095/, SMTP em 127.0.0.1:2525, FTP em 127.0.0.1:21 (" & pArgumentos(0) & ")")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>The subject of a mail as sent (pDados), its encoded words (=?utf-8?Q?...?=) decoded as the mail classes decode a name.</summary>
    Private Function Assunto(ByVal pDados As String) As String
        Dim Linha As String = pDados.Split({vbCrLf & vbCrLf}, 2, StringSplitOptions.None)(0).Replace(vbCrLf & " ", " ").Split({vbCrLf}, StringSplitOptions.None).FirstOrDefault(Function(l) l.StartsWith("Subject: "))
        Return If(Linha Is Nothing, "(sem assunto)", Net.Mail.Attachment.CreateAttachmentFromString("", Linha.Substring(9)).Name)
    End Function
End Module
