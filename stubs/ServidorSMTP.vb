' Stand-in for the SMTP server through which the program sends its e-mails (the password reminder of the
' login, the reminders of the receivables, the news of the service orders), which can't be had here.
' It listens on a port of this machine (the parameters' smtpserver and portasmtp point at it), takes
' any login (AUTH LOGIN or PLAIN, no TLS) and keeps each message it receives in Mensagens (sender,
' recipients, the message as sent) without passing it on.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Class ServidorSMTP
    Implements IDisposable

    Public Class Mensagem
        Public Property De As String
        Public ReadOnly Property Para As New List(Of String)
        Public Property Texto As String
    End Class

    Public ReadOnly Property Mensagens As New List(Of Mensagem)
    Private ReadOnly Escuta As TcpListener

    Public Sub New(pPorta As Integer)
        Escuta = New TcpListener(IPAddress.Loopback, pPorta)
        Escuta.Start()
        Escuta.BeginAcceptTcpClient(AddressOf Aceita, Nothing)
    End Sub

    Private Sub Aceita(pResultado As IAsyncResult)
        Dim Cliente As TcpClient
        Try
            Cliente = Escuta.EndAcceptTcpClient(pResultado)
        Catch ex As Exception
            Exit Sub
        End Try
        Escuta.BeginAcceptTcpClient(AddressOf Aceita, Nothing)
        Try
            Using Cliente
                Atende(Cliente)
            End Using
        Catch ex As IOException
        End Try
    End Sub

    Private Sub Atende(pCliente As TcpClient)
        Using Leitor As New StreamReader(pCliente.GetStream, Encoding.UTF8), Escritor As New StreamWriter(pCliente.GetStream, New UTF8Encoding(False)) With {.AutoFlush = True, .NewLine = vbCrLf}
            Dim Atual As New Mensagem
            Escritor.WriteLine("220 localhost Servidor SMTP de teste")
            Do
                Dim Linha As String = Leitor.ReadLine()
                If Linha Is Nothing Then Exit Do
                Dim Comando As String = Linha.Split(" "c)(0).ToUpperInvariant
                If Comando = "EHLO" Then
                    Escritor.WriteLine("250-localhost")
                    Escritor.WriteLine("250 AUTH LOGIN PLAIN")
                ElseIf Comando = "AUTH" Then
                    ' LOGIN asks for the user and then the password; PLAIN brings both or asks once.
                    Dim Partes As String() = Linha.Split(" "c)
                    If Partes(1).ToUpperInvariant = "LOGIN" Then
                        Escritor.WriteLine("334 VXNlcm5hbWU6")
                        Leitor.ReadLine()
                        Escritor.WriteLine("334 UGFzc3dvcmQ6")
                        Leitor.ReadLine()
                    ElseIf Partes.Length < 3 Then
                        Escritor.WriteLine("334 ")
                        Leitor.ReadLine()
                    End If
                    Escritor.WriteLine("235 Autenticado")
                ElseIf Comando = "MAIL" Then
                    Atual = New Mensagem With {.De = Endereco(Linha)}
                    Escritor.WriteLine("250 OK")
                ElseIf Comando = "RCPT" Then
                    Atual.Para.Add(Endereco(Linha))
                    Escritor.WriteLine("250 OK")
                ElseIf Comando = "DATA" Then
                    Escritor.WriteLine("354 Termine com uma linha com um ponto")
                    Dim Texto As New StringBuilder
                    Linha = Leitor.ReadLine()
                    Do While Linha IsNot Nothing AndAlso Linha <> "."
                        Texto.AppendLine(If(Linha.StartsWith(".."), Linha.Substring(1), Linha))
                        Linha = Leitor.ReadLine()
                    Loop
                    Atual.Texto = Texto.ToString
                    SyncLock Mensagens
                        Mensagens.Add(Atual)
                    End SyncLock
                    Escritor.WriteLine("250 Mensagem guardada")
                ElseIf Comando = "QUIT" Then
                    Escritor.WriteLine("221 Até logo")
                    Exit Do
                ElseIf {"HELO", "RSET", "NOOP"}.Contains(Comando) Then
                    Escritor.WriteLine("250 OK")
                Else
                    Escritor.WriteLine("502 Comando não implementado")
                End If
            Loop
        End Using
    End Sub

    Private Shared Function Endereco(pLinha As String) As String
        Dim Inicio As Integer = pLinha.IndexOf("<"c)
        Return pLinha.Substring(Inicio + 1, pLinha.IndexOf(">"c) - Inicio - 1)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Escuta.Stop()
    End Sub
End Class
