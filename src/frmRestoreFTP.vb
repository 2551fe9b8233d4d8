' Lists the backup files on an FTP server and downloads a chosen one to a local folder. On load
' the form runs the connect handler, which walks the server folder recursively with FluentFTP and
' fills the list box with "path size date" strings. Selecting an entry trims it to the ".gz" path,
' stores it in vArquivoSelecionado and shows a date and time read from the file name. The download
' button then reads that field, asks for a folder and fetches the file with FtpWebRequest. Every
' FTP call takes its host and credentials from the shared variables vftpserver, vusuarioftp and
' vsenhaftp.
Imports FluentFTP

Public Class frmRestoreFTP
    ''' <summary>
    ''' Server path of the selected file, set by the list's selection handler and read by Button1;
    ''' until a selection is made it is Nothing, which VB compares equal to "".
    ''' </summary>
    Dim vArquivoSelecionado As String
    Private Sub frmRestoreFTP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        modMileRo.ConfigForm(Me)
        ' Calling the handler directly fills the list as soon as the form opens; a failure only
        ' shows a message, so the form still opens.
        btnConectar_Click(sender, e)
    End Sub

    Private Sub btnConectar_Click(sender As Object, e As EventArgs) Handles btnConectar.Click
        Dim ftpClient As New FtpClient
        Dim caminho As String

        ' Clearing first stops a second connect from appending duplicate entries.
        If lsbArquivosFTP.Items.Count > 0 Then lsbArquivosFTP.Items.Clear()

        ftpClient.Host = vftpserver
        ftpClient.Credentials = New System.Net.NetworkCredential(vusuarioftp, vsenhaftp)
        Try
            ftpClient.Connect()

            ' The root and folder are joined as plain strings, so any "/" between them must come
            ' from the values themselves.
            caminho = vCaminhoRaizFTP & vPastaArquivosServidor

            ' Exceptions from the connect or from any nested folder land in the catch below;
            ' entries added before the failure stay in the list.
            ListarConteudoFluentRecursivo(ftpClient, caminho)
        Catch ex As Exception
            MsgBox("Não foi possível listar os arquivos do servidor FTP: " & Chr(13) & ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If vArquivoSelecionado = "" Then
            MsgBox("Selecione um arquivo antes Decimal baixar", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        Dim pasta As String = "C:\backup"
        Dim ind1, ind2 As Integer
        Dim Nome_Arq

        Try
            ' The default "C:\backup" is kept unless the saved setting starts with "C" in either
            ' case; an empty setting gives "" from Mid, and the empty catch also keeps the default
            ' on any error.
            If Not IsDBNull(My.Settings.localSalvarBackup) Then
                If Mid(My.Settings.localSalvarBackup, 1, 1).ToUpper = "C" Then pasta = My.Settings.localSalvarBackup
            End If
        Catch ex As Exception

        End Try

        ' The local name starts at "bkpMileRo", which drops the server folder path; a name without
        ' it starts after the last "/". Mid clips the oversized length at the end of the string.
        ind1 = InStr(vArquivoSelecionado, "bkpMileRo")
        If ind1 = 0 Then ind1 = InStrRev(vArquivoSelecionado, "/") + 1
        ' ind2 is used as a length, not an end position. For "/b/bkpMileRo1.gz", ind1 is 4, ".gz"
        ' is at 14 and ind2 is 17, so Mid returns "bkpMileRo1.gz".
        ind2 = InStr(vArquivoSelecionado, ".gz") + 3
        Nome_Arq = Mid(vArquivoSelecionado, ind1, ind2)

        fbd1.Description = "Selecione uma pasta para salvar o arquivo"
        fbd1.RootFolder = Environment.SpecialFolder.MyComputer
        fbd1.SelectedPath = pasta
        fbd1.ShowNewFolderButton = True

        If fbd1.ShowDialog() = DialogResult.OK Then
            ' Nome_Arq is untyped and is reused here to hold the full local path.
            Nome_Arq = System.IO.Path.Combine(fbd1.SelectedPath, Nome_Arq)

            Me.Cursor = Cursors.WaitCursor
            ' Download traps its own exceptions, so control always comes back here and the cursor
            ' is restored.
            Download(vArquivoSelecionado, Nome_Arq)
            Me.Cursor = Cursors.Default

            MsgBox("Procedimento concluído!" & Chr(13) & _
                          "O arquivo foi baixado e está disponível para ser restaurado pelo sistema." & Chr(13) & _
                           " Utilize a opção de restauração caso queira retornar os dados desse arquivo.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Reads the whole local file into memory, then writes it through a FluentFTP write stream.
    ''' ftpClient is declared As Object, so these calls are late-bound.
    ''' </summary>
    Private Sub UploadFluent(Arquivo As String, Destino As String)
        ' Create a new FTP Client object
        Using ftpClient As Object = New FtpClient()
            ftpClient.Host = vftpserver
            ftpClient.Credentials = New System.Net.NetworkCredential(vusuarioftp, vsenhaftp)
            ' Get an Output STream and Write the file back:
            Using outStream = ftpClient.OpenWrite(Destino)
                Dim writtenBytes() As Byte = System.IO.File.ReadAllBytes(Arquivo)
                outStream.Write(writtenBytes, 0, writtenBytes.Length)
            End Using
        End Using
    End Sub
    Private Sub Download(pOrigem As String, pArquivoLocal As String)
        Try

            ' The URL is the server name followed directly by pOrigem, so pOrigem needs its
            ' leading "/".
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create("ftp://" & vftpserver & pOrigem)

            request.Method = System.Net.WebRequestMethods.Ftp.DownloadFile
            ' An existing local file is removed before the request is sent.
            If System.IO.File.Exists(pArquivoLocal) Then System.IO.File.Delete(pArquivoLocal)

            request.Credentials = New System.Net.NetworkCredential(vusuarioftp, vsenhaftp)

            Dim ftpResponse As System.Net.FtpWebResponse = request.GetResponse()
            Dim responseStream As IO.Stream = ftpResponse.GetResponseStream()
            ' The whole response is buffered in memory and written in one call.
            Using memoryStream As IO.MemoryStream = New IO.MemoryStream()
                responseStream.CopyTo(memoryStream)
                Dim fileContents As Byte() = memoryStream.ToArray()
                System.IO.File.WriteAllBytes(pArquivoLocal, fileContents)
            End Using
            ftpResponse.Close()
        Catch ex As Exception
            MsgBox("Não foi possível baixar o arquivo: " & Chr(13) & ex.Message & Chr(13) & "Tente escolher outra pasta de destino antes de baixar.", MsgBoxStyle.Exclamation)
        End Try
    End Sub
    Private Sub DownloadFluent(pOrigem As String, pDestino As String)
        ' Create a new FTP Client object
        Using ftpClient As Object = New FtpClient()
            ftpClient.Host = vftpserver
            ftpClient.Credentials = New System.Net.NetworkCredential(vusuarioftp, vsenhaftp)
            Using inStream = ftpClient.OpenRead(pOrigem)
                ' FileMode.Create overwrites any existing file, and the data is streamed without
                ' buffering the whole file.
                Using outStream = New System.IO.FileStream(pDestino, IO.FileMode.Create)
                    inStream.CopyTo(outStream)
                End Using
            End Using
        End Using
    End Sub
    Private Sub DeletarArquivoFluent(Caminho As String)
        ' Create a new FTP Client object
        Using ftpClient As Object = New FtpClient()
            ftpClient.Host = vftpserver
            ftpClient.Credentials = New System.Net.NetworkCredential(vusuarioftp, vsenhaftp)
            ftpClient.DeleteFile(Caminho)
        End Using
    End Sub
    Private Sub CriarDiretorioFluent(Diretorio As String)
        ' Create a new FTP Client object
        Using ftpClient As Object = New FtpClient()
            ftpClient.Host = vftpserver
            ftpClient.Credentials = New System.Net.NetworkCredential(vusuarioftp, vsenhaftp)
            ftpClient.CreateDirectory(Diretorio)
        End Using
    End Sub
    Private Sub DeletarDiretorioFluent(Diretorio As String)
        ' Create a new FTP Client object
        Using ftpClient As Object = New FtpClient()
            ftpClient.Host = vftpserver
            ftpClient.Credentials = New System.Net.NetworkCredential(vusuarioftp, vsenhaftp)
            ftpClient.DeleteDirectory(Diretorio, True, False)
        End Using
    End Sub
    Private Sub ListarConteudoFluent()
        ' Create a new FTP Client object
        Using ftpClient As Object = New FtpClient()
            ftpClient.Host = vftpserver
            ftpClient.Credentials = New System.Net.NetworkCredential(vusuarioftp, vsenhaftp)
            ' An empty path makes the recursive walk start at the server's default folder.
            ListarConteudoFluentRecursivo(ftpClient, String.Empty)
        End Using
    End Sub

    ''' <summary>
    ''' Depth-first walk: each directory recurses, and each other item becomes one list line built
    ''' from FullName, Size and a date.
    ''' </summary>
    Private Sub ListarConteudoFluentRecursivo(Client As FtpClient, Caminho As String)
        Dim listaItens = Client.GetListing(Caminho)

        For Each item In listaItens
            If item.Type = FtpFileSystemObjectType.Directory Then
                ListarConteudoFluentRecursivo(Client, item.FullName)
            Else
                ' Created is used unless it is Date.MinValue, in which case Modified is shown. The
                ' selection handler relies on the path coming first in this line.
                lsbArquivosFTP.Items.Add(item.FullName & " " & item.Size & " " & If(item.Created <> Date.MinValue, item.Created, item.Modified))
            End If
        Next
    End Sub

    Private Sub lsbArquivosFTP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lsbArquivosFTP.SelectedIndexChanged
        Dim idx As Integer, Arquivo As String, Arquivo_Nome As String
        Dim Ano As String, mes As String, dia As String, hh As String, mm As String

        vArquivoSelecionado = lsbArquivosFTP.SelectedItem


        ' For "/b/bkpMileRo1.gz 120 …", ".gz" is at 14 and idx is 16, so 16 characters are kept.
        ' An entry without ".gz" gives idx 2 and keeps only its first two characters.
        idx = InStr(vArquivoSelecionado, ".gz") + 2
        vArquivoSelecionado = Mid(vArquivoSelecionado, 1, idx)

        ' A cleared selection leaves an empty result, so the label keeps its previous text.
        If vArquivoSelecionado = "" Then Exit Sub

        Arquivo_Nome = vArquivoSelecionado
        ' If the name has no "bkpMileRo", idx is 0 and the offsets below count from the start of
        ' the path.
        idx = InStr(Arquivo_Nome, "bkpMileRo")

        ' The name is read by fixed offsets after "bkpMileRo" (9 characters). If it starts at
        ' position 1, the year is characters 10–13, the month 14–15 and the day 16–17.
        Ano = Mid(Arquivo_Nome, idx + 9, 4)
        mes = Mid(Arquivo_Nome, idx + 13, 2)
        dia = Mid(Arquivo_Nome, idx + 15, 2)

        hh = ""
        mm = ""

        Try
            ' Mid returns "" when the start is past the end, so a name that is too short leaves hh
            ' and mm empty rather than throwing.
            hh = Mid(Arquivo_Nome, idx + 17, 2)
            mm = Mid(Arquivo_Nome, idx + 19, 2)
        Catch ex As Exception
            hh = ""
            mm = ""
        End Try

        ' The label shows day/month/year followed by "às" and hour:minute.
        lblInfoArquivo.Text = dia & "/" & mes & "/" & Ano & " às " & hh & ":" & mm
    End Sub
End Class
