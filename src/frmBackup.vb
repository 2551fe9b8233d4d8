' Backs up the local MySQL/MariaDB database named cat through mysqldump, can gzip the dump,
' records the backup by date, and can upload it by FTP; it also restores such a dump through the
' mysql client. On load the form finds the tools folder (saved setting first, then default install
' folders) and the target folder, reads the FTP switches from parameter record 1, and runs the
' save handler at once when vFazerbkpDireto is set. The save handler writes a batch file and runs
' it with Shell, waiting for it to end. It then calls compactaArquivo, updates the backup record
' and calls enviarBKPviaFTP, in that order. compactaArquivo and descompactaArquivo share the
' stream fields, and the tools folder text must end with a separator because most paths are built
' by plain concatenation.
Imports Npgsql
Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports System.Data.Common

Public Class frmBackup

    ''' <summary>
    ''' File name only, without folder, set at each save; before an FTP upload its ".bkp" is swapped
    ''' for ".gz" and it becomes the remote file name.
    ''' </summary>
    Private vNomeArquivo As String
    ''' <summary>
    ''' The four stream fields are shared by compactaArquivo and descompactaArquivo, so those two
    ''' must not run at the same time.
    ''' </summary>
    Private streamFonte As FileStream
    Private streamDestino As FileStream
    Private streamCompactado As GZipStream
    Private streamDescompactado As GZipStream
    ''' <summary>
    ''' Chooses between the MySQL and MariaDB probes in localizar and localizaMySql; nothing in this
    ''' class assigns it after this point, so the MariaDB folders are the ones searched.
    ''' </summary>
    Private vMySql As Boolean = False
    ''' <summary>
    ''' Drive root of the running executable, for example "C:\", filled by localizaMySql before each
    ''' probe.
    ''' </summary>
    Private vDrivePadrao As String = ""
    ''' <summary>
    ''' Set in the Load handler from parameter record 1; decides whether the save handler ends with
    ''' an FTP upload.
    ''' </summary>
    Private venviarFTP As Boolean
    ''' <summary>
    ''' Only read when the FTP upload succeeds: False deletes the local .gz after sending it. The
    ''' Load handler makes it True unless FTP is on.
    ''' </summary>
    Private vmanterarquivolocal As Boolean
    ''' <summary>Extension of the database tools: ".exe" on Windows, none elsewhere.</summary>
    Private vExe As String = If(Path.DirectorySeparatorChar = "\"c, ".exe", "")

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvar.Click

        ' Concatenated without a separator, so txtPg_dump must already end with one, as
        ' localizaMySql and Button2_Click leave it.
        If Not File.Exists(txtPg_dump.Text & "mysql" & vExe) Then
            ' Missing client: the folder field and its browse button are enabled so the user can
            ' point to the tools, and the backup stops.
            txtPg_dump.Enabled = True
            Button2.Enabled = True
            Label3.Enabled = True
            MsgBox("Utilitário de backup do Banco de Dados não encontrado!" & vbCr & "Verifique a localização correta do arquivo mysql.exe", MsgBoxStyle.Information, Text)
            Return
        End If
        '-----------------------------------------------------
        '-----------------------------------------------------
        Dim writer As System.IO.StreamWriter
        Dim arquivoBat As String
        Dim vPgdump As String = txtPg_dump.Text

        Dim vLocalbackup As String
        Dim vLocalOid As String
        Dim vLocalSql As String
        Dim vErro As Boolean
        Dim lclnBackups As clnBackups

        '*****************************************************
        If Not Directory.Exists(lblLocalDefault.Text) Then
            Try
                Directory.CreateDirectory(lblLocalDefault.Text)
            Catch vEx As Exception
                MsgBox("Erro durante a tentativa de criação da pasta. Cheque se você possui permissão sobre a mesma", MsgBoxStyle.Information, Text)
                Return
            End Try
        End If

        '******************************************************
        If Not vFazerbkpDireto Then
            MsgBox("Aguarde o término do procedimento até o fechamento da tela preta" & vbCr & "Clique em Ok para continuar...", MsgBoxStyle.Exclamation, Text)
        End If
        '------------------------------------------------------------------------
        'Define o nome do arquivo de backup com base no ano,mês,dia,horas e minutos atuais

        vNomeArquivo = "bkpMileRo" & Year(Date.Today) & Format(Month(Date.Today), "00") & Format(Date.Today.Day, "00") & Replace(TimeOfDay.ToShortTimeString, ":", "") & ".bkp"
        ' The name is "bkpMileRo", then a 4-digit year, 2-digit month and day, then the short time
        ' with ":" removed, for example 14:07 becomes 1407. Two backups in the same minute get the
        ' same name, and the later dump replaces the earlier file.
        lblNomeArquivo.Text = vNomeArquivo

        '-----------------------------------------------
        'Guarda na memória a configuração de arquivo e pasta
        vLocalbackup = lblLocalDefault.Text & lblNomeArquivo.Text
        ' The -oid and -sql names are only built when vSGBD is 0; nothing below uses them for the
        ' mysqldump path, and they stay empty otherwise.
        vLocalOid = ""
        vLocalSql = ""
        If vSGBD = 0 Then
            vLocalOid = lblLocalDefault.Text & Replace(lblNomeArquivo.Text, ".bkp", "-oid.bkp")
            vLocalSql = lblLocalDefault.Text & Replace(lblNomeArquivo.Text, ".bkp", "-sql.bkp")
        End If

        '------------------------------------------------------------------------
        '------------------------------------------------------------------------
        'Captura a localização do utilitário para geração do backup
        ProgressBar1.Visible = True
        ' Minimum 1, Maximum 6, step 1: a run with compression steps 2, 3, 4, 5, 6. The extra step
        ' at the end of the FTP branch stays at 6, because PerformStep stops at Maximum.
        ProgressBar1.Minimum = 1
        ProgressBar1.Step = 1
        ProgressBar1.Maximum = 6
        ProgressBar1.PerformStep()
        vPgdump = txtPg_dump.Text
        ' The label now holds the full .bkp path, and this text is what the backup record stores
        ' below.
        lblNomeArquivo.Text = vLocalbackup


        '------------------------------------------------------------------------
        '------------------------------------------------------------------------
        'Cria comando para backup
        'dos dados

        apagaarq(lblLocalDefault.Text & "bkpcat.bat")
        ' A leftover batch file was deleted just above, so CreateText starts from an empty file.
        writer = File.CreateText(lblLocalDefault.Text & "bkpcat.bat")
        ' The @echo lines only print a banner in the console window, which stays open while the
        ' dump runs.
        writer.WriteLine("@echo off")
        writer.WriteLine("@echo  __   _       ___   _____        _____   _____   _____   _   _       ___   _____  ")
        writer.WriteLine("@echo !  \ ! !     /   ! /  _  \      !  ___! ! ____! /  ___! ! ! ! !     /   ! !  _  \ ")
        writer.WriteLine("@echo !   \! !    / /! ! ! ! ! !      ! !__   ! !__   ! !     ! !_! !    / /! ! ! !_! ! ")
        writer.WriteLine("@echo ! !\   !   / / ! ! ! ! ! !      !  __!  !  __!  ! !     !  _  !   / / ! ! !  _  / ")
        writer.WriteLine("@echo ! ! \  !  / /  ! ! ! !_! !      ! !     ! !___  ! !___  ! ! ! !  / /  ! ! ! ! \ \ ")
        writer.WriteLine("@echo !_!  \_! /_/   !_! \_____/      !_!     !_____! \_____! !_! !_! /_/   !_! !_!  \_\")
        writer.WriteLine("@echo .")
        writer.WriteLine("@echo                  _____       ___   _____   _   _    _   _   _____                 ")
        writer.WriteLine("@echo                 !  _  \     /   ! /  ___! ! ! / /  ! ! ! ! !  _  \                ")
        writer.WriteLine("@echo                 ! !_! !    / /! ! ! !     ! !/ /   ! ! ! ! ! !_! !                ")
        writer.WriteLine("@echo                 !  _  {   / / ! ! ! !     ! !\ \   ! ! ! ! !  ___/                ")
        writer.WriteLine("@echo                 ! !_! !  / /  ! ! ! !___  ! ! \ \  ! !_! ! ! !                    ")
        writer.WriteLine("@echo                 !_____/ /_/   !_! \_____! !_!  \_\ \_____/ !_!                    ")
        writer.WriteLine("@echo .")
        writer.WriteLine("@echo                            _____       ___   _____                                ")
        writer.WriteLine("@echo                           /  ___!     /   ! !_   _!                               ")
        writer.WriteLine("@echo                           ! !        / /! !   ! !                                 ")
        writer.WriteLine("@echo                           ! !       / / ! !   ! !                                 ")
        writer.WriteLine("@echo                           ! !___   / /  ! !   ! !                                 ")
        writer.WriteLine("@echo                           \_____! /_/   !_!   !_!                                 ")

        ' --databases makes the dump carry the database's create and use statements, so a restore
        ' needs no database name. -x locks all tables for a consistent copy, and --hex-blob writes
        ' binary columns as hex. The output is redirected into vLocalbackup, and the password
        ' comes from UnEncryptStr applied to vPswBanco.
        writer.WriteLine("""" & vPgdump & "mysqldump"" --databases cat --quote-names -hlocalhost --port=" & vPortaBase & " -u" & vUserBanco & " -p" & UnEncryptStr(vPswBanco, "milero") & " -x --net_buffer_length=100k --hex-blob > """ & vLocalbackup & """ ")

        writer.Close()
        arquivoBat = lblLocalDefault.Text & "bkpcat.bat"
        '------------------------------------------------------------------------
        '------------------------------------------------------------------------
        'Verifica se o mysqldump está na pasta informada
        If Not File.Exists(Path.Combine(vPgdump, "mysqldump" & vExe)) Then
            MsgBox("O programa de backup 'msqldump.exe' não se encontra na pasta " & vPgdump, MsgBoxStyle.Information, Text)
            Return
        End If
        '------------------------------------------------------------------------
        '------------------------------------------------------------------------
        vErro = False
        ProgressBar1.PerformStep()
        lblNomeArquivo.Text = vLocalbackup

        Try
            ' Wait=True blocks until the batch ends, so the dump file is complete before
            ' compression reads it. Only a failure to start the batch lands in the Catch; an error
            ' inside mysqldump does not.
            Shell(arquivoBat, AppWinStyle.NormalFocus, True)
        Catch ex As Exception
            MsgBox("Erro executando comando para cópia de segurança" & vbCr & ex.Message, MsgBoxStyle.Information, Text)
            vErro = True
        End Try
        '------------------------------------------------------------------------
        '------------------------------------------------------------------------

        If Not vErro Then

            'Compacta o arquivo e apaga os arquivos não necessários
            If File.Exists(vLocalbackup) And chkCompactar.Checked Then
                ProgressBar1.PerformStep()
                ' An older .gz with the same name is removed first. The .bkp is deleted only when
                ' compactaArquivo returns True, so after a failed compression the uncompressed
                ' dump is kept.
                apagaarq(Replace(vLocalbackup, ".bkp", ".gz"))
                If compactaArquivo(vLocalbackup, Replace(vLocalbackup, ".bkp", ".gz")) Then apagaarq(vLocalbackup)
            End If

            'Apaga arquivo BAT do diretório
            apagaarq(lblLocalDefault.Text & "bkpcat.bat")
        End If

        '--------------------------------------------------------------------------------------------------------------------
        ProgressBar1.PerformStep()
        '------------------------------------------------------------------------
        'Grava no banco de dados do sistema o backup feito
        lclnBackups = New clnBackups()
        ' One record per day: the search is by the date as "yyyy-MM-dd". The first backup of a day
        ' inserts a record, and any later one edits it, so the record keeps the last path of the
        ' day.
        lclnBackups.Buscar("data", Date.Today.ToString("yyyy-MM-dd"))

        If lclnBackups.NumRegistros = 0 Then
            lclnBackups.data = Date.Today
            lclnBackups.localbackup = lblNomeArquivo.Text
            lclnBackups.Gravar()
        Else
            lclnBackups.idbackup = lclnBackups.idbackup
            lclnBackups.data = Date.Today
            lclnBackups.localbackup = lblNomeArquivo.Text
            lclnBackups.Editar()
        End If
        '--------------------------------------------------------------------------------------------------------------------


        If Not venviarFTP Then
            ProgressBar1.PerformStep()
            MsgBox("Processo concluído" & vbCr & "Sugere-se copiar o arquivo em uma mídia removível ou em um Drive Virtual (Nuvem) como, por exemplo, OneDrive, Google Drive ou DropBox", MsgBoxStyle.Information, Text)
        Else
            'Envio via FTP
            ProgressBar1.PerformStep()
            ' The FTP branch always sends the .gz name. If compression was off, no .gz exists,
            ' enviarBKPviaFTP returns False, and the messages about the failed upload are shown.
            vLocalbackup = vLocalbackup.Replace(".bkp", ".gz")
            vNomeArquivo = vNomeArquivo.Replace(".bkp", ".gz")

            'Envio do arquivo via FTP
            If enviarBKPviaFTP(vNomeArquivo, vLocalbackup) Then
                MsgBox("Processo concluído" & vbCr & "Arquivo enviado para o servidor FTP (internet)", MsgBoxStyle.Information, Text)

                'Apaga o arquivo da pasta local
                If Not vmanterarquivolocal Then apagaarq(vLocalbackup)
            Else
                MsgBox("O arquivo de backup NÃO foi enviado para o servidor FTP (internet)" & vbCr & "Reveja as configurações do serviço FTP na tela de Parâmetros do Cat e/ou as credenciais no servidor FTP.", MsgBoxStyle.Information, Text)
                MsgBox("Sugere-se copiar o arquivo local em uma mídia removível(PenDrive) ou em um Drive Virtual (Nuvem) como, por exemplo, OneDrive, Google Drive ou DropBox", MsgBoxStyle.Information, Text)
            End If
            '----------------------------------------------------------

            ProgressBar1.PerformStep()
        End If

        'Fecha a tela
        ProgressBar1.Visible = False
        '******************************************************

        Me.Close()

    End Sub

    ''' <summary>
    ''' Returns True only when the local file exists and EnviarArquivoFTP finished without throwing.
    ''' An empty path or a missing file gives False with no message, and an exception is shown and
    ''' gives False.
    ''' </summary>
    Private Function enviarBKPviaFTP(pNomeArquivoNoDestino As String, pArquivoLocal As String) As Boolean
        Dim vRetorno As Boolean = False
        If pArquivoLocal = "" Then Return False

        ' Waits 1.5 seconds before the upload starts.
        System.Threading.Thread.Sleep(1500)

        Try
            If File.Exists(pArquivoLocal) Then
                EnviarArquivoFTP(pNomeArquivoNoDestino, pArquivoLocal, vusuarioftp, vsenhaftp)
                vRetorno = True
            End If
        Catch erro As Exception
            MsgBox("Erro enviando resultado para internet" & vbCr & "Erro: " & erro.Message,
                         MsgBoxStyle.Critical, Text)

            vRetorno = False
        End Try

        Return vRetorno
    End Function

    ''' <summary>
    ''' Envio do arquivo para o servidor FTP.
    ''' </summary>
    ''' <param name="pArquivoLocal">Arquivo local.</param>
    ''' <param name="pNomeArquivoNoDestino">Arquivo no destino</param>
    ''' <param name="pUsuario">Usuário</param>
    ''' <param name="pSenha">Senha</param>
    Public Sub EnviarArquivoFTP(pNomeArquivoNoDestino As String, pArquivoLocal As String, pUsuario As String, pSenha As String)
        ' Up to four attempts (0 to 3); a success leaves the loop through Exit For.
        Dim tentativas As Integer = 0

        For tentativas = 0 To 3
            Try
                Dim vserverftp As String
                Dim clearServer As String
                Dim vCaminhoNoServidor As String
                vserverftp = vftpserver
                clearServer = "ftp://" + vserverftp + vCaminhoRaizFTP + vPastaArquivosServidor

                Dim requisicao As FtpWebRequest

                Try
                    requisicao = DirectCast(WebRequest.Create(clearServer), FtpWebRequest)
                Catch erro As Exception
                End Try

                vCaminhoNoServidor = clearServer + "/" + pNomeArquivoNoDestino
                ' This request, aimed at the file itself, is the one used for the upload.
                requisicao = DirectCast(WebRequest.Create(vCaminhoNoServidor), FtpWebRequest)

                requisicao.Credentials = New NetworkCredential(pUsuario, pSenha)
                ' UseBinary makes the transfer a binary (type I) one, so the gzip bytes are not
                ' changed in transit.
                requisicao.KeepAlive = True
                requisicao.UseBinary = True
                requisicao.Method = WebRequestMethods.Ftp.UploadFile

                Dim stream = File.OpenRead(pArquivoLocal)
                ' An upper bound of Length - 1 gives an array of exactly Length bytes, so the
                ' whole file sits in memory before it is sent.
                Dim buffer = New Byte(CInt(stream.Length - 1)) {}
                stream.Read(buffer, 0, buffer.Length)
                stream.Close()

                ' The data goes through the request stream; closing it ends the upload body.
                Dim reqStream = requisicao.GetRequestStream()
                reqStream.Write(buffer, 0, buffer.Length)
                reqStream.Close()

            Catch erro As Exception
                MsgBox("Não foi possível enviar os arquivos com resultados para internet. " & vbCr & erro.Message & vbCr & "Tete novamente em instantes!", MsgBoxStyle.Critical, Text)
                ' After the last attempt the failure goes to the caller, which then keeps the local file.
                If tentativas = 3 Then Throw

                ' Continue For starts the next attempt after the message; only attempt 3 rethrows.
                Continue For
            End Try

            Exit For
        Next

    End Sub

    '*******************************************************************************
    Private Sub apagaarq(pNomeAquivo)
        ' Deletes only when the file exists, so callers can pass a path that may not exist yet.
        If File.Exists(pNomeAquivo) Then
            File.Delete(pNomeAquivo)
        End If
    End Sub

    ''' <summary>
    ''' Restores a backup made here (.gz or .bkp) over the database: the dump goes through the
    ''' database's client (mysql) of the tools folder, by a batch file as the backup does. False when
    ''' the client is not found or the .gz can't be uncompressed.
    ''' </summary>
    Friend Function restaurarBackup(pArquivo As String) As Boolean
        ' Fills txtPg_dump first, because this may be called without the form's Load handler
        ' having run.
        localizar()
        If Not File.Exists(txtPg_dump.Text & "mysql" & vExe) Then
            MsgBox("Utilitário de backup do Banco de Dados não encontrado!" & vbCr & "Verifique a localização correta do arquivo mysql.exe", MsgBoxStyle.Information, Text)
            Return False
        End If
        Dim vArquivoSql As String = pArquivo
        If LCase(Path.GetExtension(pArquivo)) = ".gz" Then
            ' A .gz is uncompressed into the temp folder under the same base name with ".bkp"; for
            ' example "x.gz" becomes "%TEMP%\x.bkp".
            vArquivoSql = Path.Combine(Path.GetTempPath(), Path.GetFileNameWithoutExtension(pArquivo) & ".bkp")
            If Not descompactaArquivo(pArquivo, vArquivoSql) Then Return False
        End If
        Dim arquivoBat As String = Path.Combine(Path.GetTempPath(), "restcat.bat")
        Dim writer As StreamWriter = File.CreateText(arquivoBat)
        writer.WriteLine("@echo off")
        ' The dump is fed to mysql through redirection with no database argument, which works
        ' because the dump was made with --databases.
        writer.WriteLine("""" & txtPg_dump.Text & "mysql"" -hlocalhost --port=" & vPortaBase & " -u" & vUserBanco & " -p" & UnEncryptStr(vPswBanco, "milero") & " < """ & vArquivoSql & """ ")
        writer.Close()
        ' Waits for the batch to end before the temporary batch and dump are deleted. The True
        ' below only means the batch ran, not that mysql succeeded.
        Shell(arquivoBat, AppWinStyle.NormalFocus, True)
        apagaarq(arquivoBat)
        ' Deletes only the temporary uncompressed copy, never the file the caller passed.
        If vArquivoSql <> pArquivo Then apagaarq(vArquivoSql)
        Return True
    End Function

    Private Sub frmBackup_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ConfigForm(Me)
        localizar()
        Dim lclnParametros As clnParametros


        '#######################################################################
        'Definição do envio via FTP
        venviarFTP = False
        vmanterarquivolocal = True

        '----------------------------------------------------------------------
        Try
            If My.MySettings.Default.localSalvarBackup.Trim <> "" Then
                lblLocalDefault.Text = My.MySettings.Default.localSalvarBackup.Trim
            End If
        Catch ex As Exception

        End Try

        ' With no saved folder the default is a "backup" folder at the root of the executable's
        ' drive, for example "C:\backup\", with the trailing separator that later concatenation
        ' needs.
        If lblLocalDefault.Text = "" Then lblLocalDefault.Text = Path.Combine(Path.GetPathRoot(Application.ExecutablePath), "backup") & Path.DirectorySeparatorChar

        If Not Directory.Exists(lblLocalDefault.Text) Then

            Try
                Directory.CreateDirectory(lblLocalDefault.Text)
            Catch vEx As Exception
                MsgBox("Erro durante a tentativa de criação da pasta " & lblLocalDefault.Text & " Cheque se você possui permissão sobre a mesma", MsgBoxStyle.Information, Text)
                ' If the folder can't be created the form closes, but the rest of this handler
                ' still runs.
                Me.Close()

            End Try


        End If
        '#######################################################################
        lclnParametros = New clnParametros
        lclnParametros.Buscar("idparametro", 1)
        ' manterarquivolocal is only taken from the parameters when FTP backup is on.
        If lclnParametros.backupftp Then
            venviarFTP = True
            vmanterarquivolocal = lclnParametros.manterarquivolocal
        End If
        lclnParametros = Nothing

        Label5.Visible = venviarFTP

        ' Both folders must be known before a direct run; the save handler closes the form when it
        ' ends.
        If lblLocalDefault.Text <> "" And txtPg_dump.Text <> "" Then
            If vFazerbkpDireto Then
                btnSave_Click(sender, e)
            End If
        Else
            If vFazerbkpDireto Then
                MsgBox("Informe os locais solicitados e depois clique em Salvar",
                   MsgBoxStyle.Information, Text)
            Else
                'Do nothing
            End If
        End If

    End Sub

    Private Sub localizar()
        'Busca a localização da pasta onde está o utilitário de backup
        '(nas configurações salvas ou nas pastas padrão do MariaDB/MySQL)

        Try
            ' A folder saved by Button2_Click takes priority over any search and ends the lookup.
            If My.MySettings.Default.localProgBackup.Trim <> "" Then
                txtPg_dump.Text = My.MySettings.Default.localProgBackup.Trim
                Return
            End If

        Catch ex As Exception

        End Try

        If vMySql Then
            localizaMySql("", "MySQL Server 5.1")
        Else
            ' The probes stop at the first one that fills txtPg_dump, in the order "MariaDB10.1",
            ' "MariaDB 10.1", "MariaDB 10.3".
            localizaMySql("MariaDB10.1", "")
            If txtPg_dump.Text = "" Then
                localizaMySql("MariaDB10.1", "")
            End If
            If txtPg_dump.Text = "" Then
                localizaMySql("MariaDB 10.1", "")
            End If
            If txtPg_dump.Text = "" Then
                localizaMySql("MariaDB 10.3", "")
            End If

        End If
    End Sub

    Private Sub localizaMySql(pVersaoMariaDB As String, pVersaoMySQL As String)

        ' The first two characters of the upper-cased executable path, for example "C:", plus "\"
        ' give the drive root.
        vDrivePadrao = Mid(Application.ExecutablePath.ToString.ToUpper, 1, 2) & "\"

        If vMySql Then
            If File.Exists(vDrivePadrao & "Program Files (x86)\MySQL\" & pVersaoMySQL & "\bin\mysql.exe") Then
                ' Every match stores the folder with a trailing "\", so callers can append "mysql"
                ' and vExe directly.
                txtPg_dump.Text = vDrivePadrao & "Program Files (x86)\MySQL\" & pVersaoMySQL & "\bin\"
            Else
                If File.Exists(vDrivePadrao & "Program Files\MySQL\" & pVersaoMySQL & "\bin\mysql.exe") Then
                    txtPg_dump.Text = vDrivePadrao & "Program Files\MySQL\" & pVersaoMySQL & "\bin\"
                Else
                    If File.Exists(vDrivePadrao & "Arquivos de Programas\MySQL\" & pVersaoMySQL & "\bin\mysql.exe") Then
                        txtPg_dump.Text = vDrivePadrao & "Arquivos de Programas\MySQL\" & pVersaoMySQL & "\bin\"
                    End If
                End If
            End If
        Else
            'Segunda versão de MariaDB - 10.1
            '-----------------------------------------------------------------------
            If File.Exists(vDrivePadrao & "Program Files (x86)\" & pVersaoMariaDB & "\bin\mysql.exe") Then
                txtPg_dump.Text = vDrivePadrao & "Program Files (x86)\" & pVersaoMariaDB & "\bin\"
            Else
                If File.Exists(vDrivePadrao & "Program Files\" & pVersaoMariaDB & "\bin\mysql.exe") Then
                    txtPg_dump.Text = vDrivePadrao & "Program Files\" & pVersaoMariaDB & "\bin\"
                Else
                    If File.Exists(vDrivePadrao & "Arquivos de Programas\" & pVersaoMariaDB & "\mysql.exe") Then
                        txtPg_dump.Text = vDrivePadrao & "Arquivos de Programas\" & pVersaoMariaDB & "\bin\"
                    Else
                        If File.Exists(vDrivePadrao & "Arquivos de Programas\" & pVersaoMariaDB & "\mysql.exe") Then
                            txtPg_dump.Text = vDrivePadrao & "Arquivos de Programas\" & pVersaoMariaDB & "\"
                        Else
                            If File.Exists(vDrivePadrao & "Program Files (x86)\" & pVersaoMariaDB & "\bin\mysql.exe") Then
                                txtPg_dump.Text = vDrivePadrao & "Program Files (x86)\" & pVersaoMariaDB & "\bin\"
                            Else
                                If File.Exists(vDrivePadrao & "Program Files\" & pVersaoMariaDB & "\bin\mysql.exe") Then
                                    txtPg_dump.Text = vDrivePadrao & "Program Files\" & pVersaoMariaDB & "\bin\"

                                End If
                            End If
                        End If
                    End If
                End If
            End If

        End If

    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Gzips the source into the destination and overwrites the destination. An error is shown in a
    ''' message and gives False, so the caller keeps the uncompressed file.
    ''' </summary>
    Function compactaArquivo(ByVal arquivoOrigem As String, _
                      ByVal arquivoDestino As String) As Boolean

        ' The Function's return value starts as False and becomes True only when the loop
        ' finishes; an exception shows its message and keeps False.
        Try
            ' Prepara o arquivo que será compactado
            streamFonte = New FileStream(arquivoOrigem, _
                                      FileMode.Open, _
                                      FileAccess.Read)

            ' Prepara o arquivo de destino
            streamDestino = New FileStream(arquivoDestino, _
                                        FileMode.Create, _
                                        FileAccess.Write)

            ' Prepara a stream que compactará o arquivo
            streamCompactado = New GZipStream(streamDestino, _
                                           CompressionMode.Compress, _
                                           True)

            ' Transfere os bytes do arquivo comum para o compactado
            Dim byteBuffer(4096) As Byte
            Dim numBytesLidos As Integer

            ' Lê 4096 bytes do arquivo comum
            Do
                ' Reads up to 4096 bytes per pass; a result of 0 means end of file.
                numBytesLidos = streamFonte.Read(byteBuffer, 0, 4096)

                ' Termina o loop quando não tiver mais nada para ler
                If numBytesLidos = 0 Then Exit Do

                ' Grava no arquivo compactado
                streamCompactado.Write(byteBuffer, 0, numBytesLidos)
            Loop
            compactaArquivo = True

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally

            ' Encerra as streams
            If streamFonte IsNot Nothing Then streamFonte.Close()
            ' The gzip stream is closed before the destination file so that its last compressed
            ' block and trailer are written into the file while the file is still open.
            If streamCompactado IsNot Nothing Then streamCompactado.Close()
            If streamDestino IsNot Nothing Then streamDestino.Close()
        End Try
    End Function

    ' Descompacta um arquivo, lendo do origem e gravando no destino
    Function descompactaArquivo(ByVal arquivoOrigem As String, _
                         ByVal arquivoDestino As String) As Boolean

        ' Returns False, after showing the message, when the source is not valid gzip or a file
        ' can't be opened; restaurarBackup then stops without restoring.
        Try
            ' Prepara o arquivo compactado
            streamFonte = New FileStream(arquivoOrigem, _
                                      FileMode.Open, _
                                      FileAccess.Read)

            ' Prepara o arquivo de destino da descompactação
            streamDestino = New FileStream(arquivoDestino, _
                                        FileMode.Create, _
                                        FileAccess.Write)

            ' Prepara a stream que descompacta o arquivo
            streamDescompactado = New GZipStream(streamFonte, _
                                              CompressionMode.Decompress, _
                                              True)

            ' Transfere os bytes do arquivo para a stream de descompactação
            Dim byteBuffer(4096) As Byte
            Dim numBytesLidos As Integer

            ' Lê 4096 bytes do arquivo descompactado
            Do
                numBytesLidos = streamDescompactado.Read(byteBuffer, 0, 4096)

                If numBytesLidos = 0 Then Exit Do

                ' Grava no arquivo comum
                streamDestino.Write(byteBuffer, 0, numBytesLidos)
            Loop
            descompactaArquivo = True

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally

            ' Encerra as streams
            If streamFonte IsNot Nothing Then streamFonte.Close()
            If streamDescompactado IsNot Nothing Then streamDescompactado.Close()
            If streamDestino IsNot Nothing Then streamDestino.Close()
        End Try
    End Function

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' O usuário passa pelas pastas para localizar o utilitário de backup

        Dim ofdEscolhaGMM As New OpenFileDialog

        ' The file filter follows vSGBD: pg_dump when it is 0, otherwise the mysql client with the
        ' platform's extension.
        If vSGBD = 0 Then
            ofdEscolhaGMM.Filter = "pg_dump (pg_dump.exe)|pg_dump.exe"
        Else
            ofdEscolhaGMM.Filter = "mysql (mysql" & vExe & ")|mysql" & vExe
        End If

        Dim vResultado As DialogResult = ofdEscolhaGMM.ShowDialog

        ' Se o usuário selecionar um arquivo (Significa que usuário não clicou em CANCELAR)
        If vResultado = Windows.Forms.DialogResult.OK Then
            ' Guarda a pasta do arquivo escolhido
            If vSGBD = 0 Then
                txtPg_dump.Text = Replace(ofdEscolhaGMM.FileName, "pg_dump.exe", "")
            Else
                ' Keeps the folder by removing the file name, for example "C:\Program
                ' Files\MariaDB 10.3\bin\mysql.exe" becomes "C:\Program Files\MariaDB 10.3\bin\",
                ' with the trailing separator.
                txtPg_dump.Text = Replace(ofdEscolhaGMM.FileName, "mysql" & vExe, "")
            End If
        Else
            ' Cancel is not treated as an error: it falls through and saves the current text
            ' again.
            If vResultado <> Windows.Forms.DialogResult.Cancel Then
                MsgBox("Arquivo inválido", MsgBoxStyle.Information, Text)
                txtPg_dump.Text = ""
                Return
            End If

        End If

        '************************************************************
        'Grava nas configurações do usuário
        Try
            ' Saved as localProgBackup, the setting localizar reads before searching any folder.
            My.MySettings.Default.localProgBackup = txtPg_dump.Text
            My.Settings.Save()
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & "Gravando o arquivo de configuração no Windows ", MsgBoxStyle.Critical, Text)
            Return
        End Try

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        'Campo Origem.
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            'Define o texto no textbox
            lblLocalDefault.Text = FolderBrowserDialog1.SelectedPath
            ' Adds the missing trailing separator, for example "D:\bk" becomes "D:\bk\", because
            ' file names are appended by concatenation.
            If Mid(lblLocalDefault.Text, lblLocalDefault.Text.Length, 1) <> Path.DirectorySeparatorChar Then
                lblLocalDefault.Text = lblLocalDefault.Text & Path.DirectorySeparatorChar
            End If


        Else
            ' Cancelling the dialog also clears the folder and returns before anything is saved.
            MsgBox("Local inválido", MsgBoxStyle.Information, Text)
            lblLocalDefault.Text = ""
            Return

        End If

        If lblLocalDefault.Text <> "" Then
            'Grava nas configurações do usuário
            Try
                ' Saved as localSalvarBackup, which the Load handler reads before falling back to
                ' the default folder.
                My.MySettings.Default.localSalvarBackup = lblLocalDefault.Text
                My.Settings.Save()
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & "Gravando o arquivo de configuração no Windows ", MsgBoxStyle.Critical, Text)
            End Try
        End If

    End Sub




    '################################################################
    'Manipulação para modular a posição do formulário

    Private isMouseDown As Boolean = False
    Private mouseOffset As Point

    Private Sub md_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = MouseButtons.Left Then
            ' Stores the negated click point, so the form keeps the same offset under the cursor
            ' while it is dragged.
            mouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If
    End Sub

    Private Sub mm_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        If isMouseDown Then
            ' Screen position plus the stored offset gives the new top-left; a click at (30,10)
            ' with the cursor at (500,300) moves the form to (470,290).
            Dim mousePos As Point = Control.MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            Location = mousePos
        End If
    End Sub

    Private Sub mu_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
        If e.Button = MouseButtons.Left Then
            ' Releasing the left button ends the drag started in md_MouseDown.
            isMouseDown = False
        End If
    End Sub


    '########################################################################
    Private Sub mp_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim SecondFont As Font
        Dim ThirdString As String

        ' Only when vFlatForm is set: the upper-cased title is drawn in white Arial 10 bold along
        ' the left edge.
        If vFlatForm Then
            ThirdString = "Arial"

            SecondFont = New Font(ThirdString, 10, FontStyle.Bold)
            ' define a escrita como texto titulo do form
            ThirdString = Me.Text.ToUpper

            ' rotaciona o texto, altera a escala, aplica uma posição
            '      em relação ao form onde terminará o texto com a futura rotação
            e.Graphics.TranslateTransform(5, Me.ClientSize.Height - 15)
            ' After moving the origin 5 px in from the left and 15 px above the bottom, a -90
            ' degree rotation makes the text run upward from there.
            e.Graphics.RotateTransform(-90)
            e.Graphics.DrawString(ThirdString, SecondFont, Brushes.White, 0, 0, StringFormat.GenericTypographic)
            ' The font is created on every paint, so it is disposed here each time.
            SecondFont.Dispose()
        End If
    End Sub

    '################################################################

End Class
