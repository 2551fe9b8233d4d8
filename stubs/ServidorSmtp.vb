Imports System.Net
Imports System.Net.Sockets

' Stand-in for an e-mail (SMTP) server, which the program reaches through the SMTP server and port
' of its parameters (tbparametros.smtpserver/portasmtp) pointed at localhost. It listens on a local
' port, accepts any login (AUTH PLAIN/LOGIN) and keeps each message it receives (sender, recipients,
' data as sent) in Recebidas, announcing it through Recebeu; nothing is delivered anywhere. The port is
' one the system gives unless told (pPorta).
Public Class ServidorSmtp
    Implements IDisposable

    Public Class Mensagem
        Public De As String = ""
        Public Para As New List(Of String)
        Public Dados As String = ""
    End Class

    Public ReadOnly Property Recebidas As New List(Of Mensagem)
    Public ReadOnly Property Porta As Integer
    Private ReadOnly Ouvinte As TcpListener
    Public Event Recebeu(pMensagem As Mensagem)

    Public Sub New(Optional pPorta As Integer = 0)
        Ouvinte = New TcpListener(IPAddress.Loopback, pPorta)
        Ouvinte.Start()
        Porta = CType(Ouvinte.LocalEndpoint, IPEndPoint).Port
        Dim Linha As New Threading.Thread(AddressOf Atender) With {.IsBackground = True}
        Linha.Start()
    End Sub

    Private Sub Atender()
        Try
            Do
                Using Cliente As TcpClient = Ouvinte.AcceptTcpClient()
                    Try
                        Conversar(New IO.StreamReader(Cliente.GetStream(), Text.Encoding.UTF8),
                                  New IO.StreamWriter(Cliente.GetStream(), New Text.UTF8Encoding(False)) With {.NewLine = vbCrLf, .AutoFlush = True})
                    Catch ex As IO.IOException
                    End Try
                End Using
            Loop
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        Catch ex As InvalidOperationException
        End Try
    End Sub

    Private Sub Conversar(Leitor As IO.StreamReader, Escritor As IO.StreamWriter)
        Escritor.WriteLine("220 localhost SMTP")
        Dim Atual As New Mensagem
        Do
            Dim Comando As String = Leitor.ReadLine()
            If Comando Is Nothing Then Exit Do
            Select Case Comando.Split(" "c)(0).ToUpper
                Case "EHLO" : Escritor.WriteLine("250-localhost" & vbCrLf & "250 AUTH PLAIN LOGIN")
                Case "AUTH"
                    If Comando.ToUpper.Contains("LOGIN") Then
                        Escritor.WriteLine("334 VXNlcm5hbWU6")
                        Leitor.ReadLine()
                        Escritor.WriteLine("334 UGFzc3dvcmQ6")
                        Leitor.ReadLine()
                    End If
                    Escritor.WriteLine("235 OK")
                Case "MAIL" : Atual.De = Endereco(Comando) : Escritor.WriteLine("250 OK")
                ' RCPT is accepted even before any MAIL and with no check of the address, where a
                ' real SMTP server answers a command out of order with 503.
                Case "RCPT" : Atual.Para.Add(Endereco(Comando)) : Escritor.WriteLine("250 OK")
                Case "DATA"
                    Escritor.WriteLine("354 Fim com .")
                    Dim Texto As New Text.StringBuilder
                    Do
                        Dim Parte As String = Leitor.ReadLine()
                        If Parte Is Nothing OrElse Parte = "." Then Exit Do
                        Texto.Append(If(Parte.StartsWith(".."), Parte.Substring(1), Parte)).Append(vbCrLf)
                    Loop
                    Atual.Dados = Texto.ToString
                    SyncLock Recebidas
                        Recebidas.Add(Atual)
                    End SyncLock
                    RaiseEvent Recebeu(Atual)
                    Atual = New Mensagem
                    Escritor.WriteLine("250 OK")
                Case "QUIT" : Escritor.WriteLine("221 Tchau") : Exit Do
                ' RSET, NOOP, VRFY and any unknown command all get 250 OK here; RFC 5321 has a
                ' server answer an unrecognized command with 500, and RSET would discard the
                ' message being built, which this stub keeps.
                Case Else : Escritor.WriteLine("250 OK")
            End Select
        Loop
    End Sub

    ''' <summary>The address of "MAIL FROM:&lt;a@b&gt;" or "RCPT TO:&lt;a@b&gt;".</summary>
    Private Shared Function Endereco(pComando As String) As String
        Return pComando.Substring(pComando.IndexOf(":"c) + 1).Trim(" "c, "<"c, ">"c)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Ouvinte.Stop()
    End Sub
End Class
