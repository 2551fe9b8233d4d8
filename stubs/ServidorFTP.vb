' Stand-in for the FTP server that keeps the backups (frmBackup sends them, frmRestoreFTP lists and
' downloads them), which can't be had here. It serves the files of a local folder (Pasta) to one user
' and password on a port of this machine, 21 unless told otherwise (the FTP clients of the program use
' the FTP port; the parameters' ftpserver names this machine). Passive data connections only (PASV,
' EPSV); commands: USER, PASS, PWD, CWD, TYPE, LIST, NLST, STOR, RETR, SIZE, MDTM, QUIT. Each file
' stored is announced through Recebeu (its local path). LIST and NLST give the entries by name.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Class ServidorFTP
    Implements IDisposable

    Public ReadOnly Property Pasta As String
    Private ReadOnly Usuario, Senha As String
    Private ReadOnly Escuta As TcpListener
    Public Event Recebeu(pArquivo As String)

    Public Sub New(pPasta As String, pUsuario As String, pSenha As String, Optional pPorta As Integer = 21)
        Pasta = pPasta
        Usuario = pUsuario
        Senha = pSenha
        ' Listens on the loopback address only, unlike a real FTP server reachable from other
        ' machines, so clients must run on this machine.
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
            Dim Atual As String = "/", Nome As String = "", Logado As Boolean = False
            Dim Dados As TcpListener = Nothing
            Escritor.WriteLine("220 Servidor FTP de teste")
            Do
                Dim Linha As String = Leitor.ReadLine()
                If Linha Is Nothing Then Exit Do
                Dim Comando As String = Linha.Split(" "c)(0).ToUpperInvariant
                Dim Argumento As String = If(Linha.Length > Comando.Length, Linha.Substring(Comando.Length + 1), "")
                Dim Local As String = Caminho(Atual, Argumento)
                If Comando = "USER" Then
                    Nome = Argumento
                    Escritor.WriteLine("331 Informe a senha")
                ElseIf Comando = "PASS" Then
                    Logado = Nome = Usuario AndAlso Argumento = Senha
                    Escritor.WriteLine(If(Logado, "230 Conectado", "530 Usuário ou senha inválidos"))
                ElseIf Comando = "QUIT" Then
                    Escritor.WriteLine("221 Até logo")
                    Exit Do
                ElseIf Not Logado Then
                    Escritor.WriteLine("530 Não conectado")
                ElseIf Comando = "PWD" Then
                    Escritor.WriteLine("257 """ & Atual & """")
                ElseIf Comando = "CWD" Then
                    If Directory.Exists(Local) Then Atual = Virtual(Atual, Argumento)
                    Escritor.WriteLine(If(Directory.Exists(Local), "250 Pasta atual " & Atual, "550 Pasta não encontrada"))
                ElseIf Comando = "TYPE" Then
                    Escritor.WriteLine("200 Tipo " & Argumento)
                ElseIf Comando = "PASV" OrElse Comando = "EPSV" Then
                    Dados = New TcpListener(IPAddress.Loopback, 0)
                    Dados.Start()
                    Dim Porta As Integer = CType(Dados.LocalEndpoint, IPEndPoint).Port
                    ' The port is sent as two bytes, high then low: port 50000 gives 195,80 (195 ×
                    ' 256 + 80), always with host 127,0,0,1.
                    Escritor.WriteLine(If(Comando = "PASV", "227 Entering Passive Mode (127,0,0,1," & (Porta \ 256) & "," & (Porta Mod 256) & ")", "229 Entering Extended Passive Mode (|||" & Porta & "|)"))
                ElseIf Comando = "SIZE" OrElse Comando = "MDTM" Then
                    If Not File.Exists(Local) Then
                        Escritor.WriteLine("550 Arquivo não encontrado")
                    Else
                        Escritor.WriteLine("213 " & If(Comando = "SIZE", New FileInfo(Local).Length.ToString, File.GetLastWriteTimeUtc(Local).ToString("yyyyMMddHHmmss")))
                    End If
                ElseIf {"LIST", "NLST", "STOR", "RETR"}.Contains(Comando) AndAlso Dados IsNot Nothing Then
                    ' Arguments starting with "-" are dropped, so "LIST -la" lists the current
                    ' folder.
                    If Comando = "LIST" OrElse Comando = "NLST" Then Local = Caminho(Atual, String.Join(" ", Argumento.Split(" "c).Where(Function(p) Not p.StartsWith("-"))))
                    ' AndAlso binds tighter than OrElse: RETR needs an existing file, LIST and
                    ' NLST an existing folder, and STOR has no check; a missing target folder
                    ' makes File.Create throw, which ends the session without a 550 reply.
                    If Comando = "RETR" AndAlso Not File.Exists(Local) OrElse Comando <> "RETR" AndAlso Comando <> "STOR" AndAlso Not Directory.Exists(Local) Then
                        Escritor.WriteLine("550 Não encontrado")
                    Else
                        Escritor.WriteLine("150 Abrindo a conexão de dados")
                        Using Conexao As TcpClient = Dados.AcceptTcpClient(), Fluxo As NetworkStream = Conexao.GetStream
                            Transfere(Comando, Local, Fluxo)
                        End Using
                        Escritor.WriteLine("226 Transferência concluída")
                        If Comando = "STOR" Then RaiseEvent Recebeu(Local)
                    End If
                    Dados.Stop()
                    Dados = Nothing
                Else
                    Escritor.WriteLine("502 Comando não implementado")
                End If
            Loop
        End Using
    End Sub

    Private Sub Transfere(pComando As String, pLocal As String, pFluxo As Stream)
        If pComando = "STOR" Then
            Using Arquivo As FileStream = File.Create(pLocal)
                pFluxo.CopyTo(Arquivo)
            End Using
        ElseIf pComando = "RETR" Then
            Using Arquivo As FileStream = File.OpenRead(pLocal)
                Arquivo.CopyTo(pFluxo)
            End Using
        Else
            Dim Lista As New StringBuilder
            For Each Item As FileSystemInfo In New DirectoryInfo(pLocal).GetFileSystemInfos.OrderBy(Function(i) i.Name, StringComparer.Ordinal)
                If pComando = "NLST" Then
                    Lista.Append(Item.Name & vbCrLf)
                Else
                    Dim Tamanho As Long = If(TypeOf Item Is FileInfo, CType(Item, FileInfo).Length, 4096)
                    Lista.Append(If(TypeOf Item Is DirectoryInfo, "d", "-") & "rw-r--r-- 1 ftp ftp " & Tamanho & " " & Item.LastWriteTime.ToString("MMM dd HH:mm", Globalization.CultureInfo.InvariantCulture) & " " & Item.Name & vbCrLf)
                End If
            Next
            Dim Bytes As Byte() = Encoding.UTF8.GetBytes(Lista.ToString)
            pFluxo.Write(Bytes, 0, Bytes.Length)
        End If
    End Sub

    ''' <summary>The server path of pArgumento seen from pAtual ("/a/b"), with no "." or ".." left.</summary>
    Private Function Virtual(pAtual As String, pArgumento As String) As String
        Dim Partes As New List(Of String)
        For Each Parte As String In ((If(pArgumento.StartsWith("/"), "", pAtual & "/")) & pArgumento).Split("/"c)
            ' A ".." at the root is dropped, so from "/a" the path "../../b" gives "/b" and paths
            ' stay under Pasta.
            If Parte = ".." AndAlso Partes.Count > 0 Then
                Partes.RemoveAt(Partes.Count - 1)
            ElseIf Parte <> "" AndAlso Parte <> "." AndAlso Parte <> ".." Then
                Partes.Add(Parte)
            End If
        Next
        Return "/" & String.Join("/", Partes)
    End Function

    Private Function Caminho(pAtual As String, pArgumento As String) As String
        Return Path.Combine(Pasta, Virtual(pAtual, pArgumento).TrimStart("/"c).Replace("/"c, Path.DirectorySeparatorChar))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Escuta.Stop()
    End Sub
End Class
