Imports System.Globalization
Imports System.IO
Imports System.Threading

''' <summary>Tools and messaging, driven as a user would, against MariaDB and the stand-ins of stubs/.</summary>
Partial Public Class FerramentasTests

    ''' <summary>Answers the message boxes shown meanwhile (the button starting with pResposta, else the first) and keeps their texts.</summary>
    Private Class Respostas
        Implements IDisposable
        ''' <summary>
        ''' Texts of every message box answered while this object lives, in the order they were
        ''' shown; the tests often keep only the part before the first carriage return, since a
        ''' message may go on over further lines.
        ''' </summary>
        Public ReadOnly Textos As New List(Of String)
        Private ReadOnly Resposta As String
        ''' <summary>
        ''' A Windows Forms timer ticks on the UI thread, and it also ticks inside the modal loop of
        ''' a message box, so it can answer a box that blocks the test's own call to Clica or Abre.
        ''' </summary>
        Private WithEvents Relogio As New System.Windows.Forms.Timer With {.Interval = 50}

        Public Sub New(Optional ByVal pResposta As String = "")
            Resposta = pResposta
            ' Boxes are answered only from construction to Dispose, so the Using block must
            ' already be open when the action that shows them runs.
            Relogio.Start()
        End Sub

        Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
            ' The open forms are copied to a list first, because clicking a button closes the box
            ' and changes Application.OpenForms while the loop runs.
            For Each Caixa As Form In Application.OpenForms.Cast(Of Form).ToList
                ' The message box is recognised by the name of the framework's own form type, and
                ' its text is read by reflection from a non-public field, since the box exposes it
                ' no other way.
                If Caixa.GetType.Name = "MessageBoxForm" AndAlso Caixa.Visible Then
                    Textos.Add(CStr(Caixa.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Caixa)))
                    Dim Botoes As List(Of Button) = Caixa.Controls.OfType(Of Button).ToList
                    ' Mnemonic ampersands are removed before the comparison, so pResposta "Sim"
                    ' matches a button shown as "&Sim"; with an empty pResposta no button matches
                    ' and the first one is clicked.
                    Dim Botao As Button = Botoes.FirstOrDefault(Function(b) Resposta <> "" AndAlso b.Text.Replace("&", "").StartsWith(Resposta))
                    If Botao Is Nothing Then Botao = Botoes.First
                    Botao.PerformClick()
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

    ''' <summary>Runs pAcao once on the first visible window whose type is named pTipo (a dialog a button opens).</summary>
    Private Class QuandoAbrir
        Implements IDisposable
        Private ReadOnly Tipo As String
        Private ReadOnly Acao As Action(Of Form)
        Private WithEvents Relogio As New System.Windows.Forms.Timer With {.Interval = 100}

        Public Sub New(ByVal pTipo As String, ByVal pAcao As Action(Of Form))
            Tipo = pTipo
            Acao = pAcao
            Relogio.Start()
        End Sub

        Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
            ' Visible is checked as well as the type name, so a form that exists but isn't shown
            ' yet is passed over until a later tick.
            Dim Janela As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = Tipo AndAlso f.Visible)
            If Janela Is Nothing Then Exit Sub
            ' The timer is stopped before pAcao runs, so the action runs at most once even if the
            ' window stays open across later ticks.
            Relogio.Stop()
            Acao(Janela)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

    Public Sub New()
        Conectar()
        ' pt-BR is set for the whole test thread, so dates, times and money come out as
        ' "14/12/2026", "15:30" and "R$ 150,00", which the assertions compare against.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        ' These globals give every test the same logged-in user before any form is opened.
        vAdmin = "3"
        varCodUsuario = 1
        vUsuario = "TESTE"
        vOperador = "Teste"
    End Sub

    Private Shared Function Abre(Of T As Form)(ByVal pForm As T) As T
        pForm.Show()
        ' Show returns at once because the form isn't modal; DoEvents then lets its Load and Shown
        ' handlers run before the test looks at it.
        Application.DoEvents()
        Return pForm
    End Function

    Private Shared Sub Clica(ByVal pBotao As Button)
        ' Focusing the button first moves focus away from any field just edited, as a real click
        ' would, so that field's leave and validation handlers run before the click.
        pBotao.Focus()
        Application.DoEvents()
        pBotao.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Lets the form's timers and events run until pCondicao holds (at most 10 s).</summary>
    Private Shared Function Espera(ByVal pCondicao As Func(Of Boolean)) As Boolean
        Dim Fim As Date = Now.AddSeconds(10)
        ' Each pass pumps pending events and sleeps 20 ms, so the form's timers and background
        ' replies get a chance to run between checks.
        Do Until pCondicao() OrElse Now > Fim
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        ' The condition is tested once more after the loop, so a success in the last pass still
        ' counts; a timeout gives False rather than an exception, and the caller asserts on it.
        Return pCondicao()
    End Function

    Private Shared ReadOnly Property Configuracoes As MileRo.My.MySettings
        Get
            Return MileRo.My.MySettings.Default
        End Get
    End Property

    ''' <summary>A click on the cell of the grid, as the user's (CellClick).</summary>
    Private Shared Sub ClicaCelula(ByVal pGrade As DataGridView, ByVal pColuna As String, ByVal pLinha As Integer)
        pGrade.CurrentCell = pGrade.Rows(pLinha).Cells(pColuna)
        ' Setting CurrentCell raises no CellClick, so the protected OnCellClick is called by
        ' reflection with the column's index and the row, which runs the form's CellClick handler.
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pGrade, {New DataGridViewCellEventArgs(pGrade.Columns(pColuna).Index, pLinha)})
        Application.DoEvents()
    End Sub

    Private Shared Function PastaTemporaria() As String
        Dim Pasta As String = Path.Combine(Path.GetTempPath(), "milero-" & Marca())
        ' CreateDirectory does nothing when the folder already exists, so the path is usable
        ' either way.
        Directory.CreateDirectory(Pasta)
        Return Pasta
    End Function

    ''' <summary>Sets columns of the parameters row for pAcao and puts the former values back afterwards.</summary>
    Private Shared Sub ComParametros(ByVal pCampos As String(), ByVal pValores As Object(), ByVal pAcao As Action)
        Dim Lista As String = String.Join(", ", pCampos)
        ' The current values are read in the same column order as pCampos, so Antes.ItemArray can
        ' later feed the same parameters.
        Dim Antes As DataRow = New clsDados().RetornarDataSet("select " & Lista & " from cat.tbparametros where idparametro = 1").Tables(0).Rows(0)
        ' Each column is paired with a positional parameter: {"backupftp", "manterarquivolocal"}
        ' gives "backupftp = @p0, manterarquivolocal = @p1", and pValores(0) and pValores(1) fill
        ' them.
        Dim Atribuicoes As String = String.Join(", ", pCampos.Select(Function(c, i) c & " = @p" & i))
        Try
            Call New clsDados().ExecutarComando("update cat.tbparametros set " & Atribuicoes & " where idparametro = 1", pValores)
            pAcao()
        Finally
            ' Finally puts the old values back even when an assertion inside pAcao fails, so one
            ' test's parameters never reach the next test.
            Call New clsDados().ExecutarComando("update cat.tbparametros set " & Atribuicoes & " where idparametro = 1", Antes.ItemArray)
        End Try
    End Sub

    ''' <summary>The FTP server of the parameters on this machine, with its folder for the backups.</summary>
    Private Shared Function ServidorDeBackups(ByVal pRaiz As String) As ServidorFTP
        Directory.CreateDirectory(Path.Combine(pRaiz, "backup"))
        ' The FTP globals are pointed at this machine with the same account the returned server is
        ' built with; a caller can later change vsenhaftp to make logins fail.
        vftpserver = "127.0.0.1"
        vusuarioftp = "copias"
        vsenhaftp = "segredo"
        vCaminhoRaizFTP = "/"
        vPastaArquivosServidor = "backup"
        ' The caller owns the returned server and disposes it with Using; after that a listing or
        ' upload against these globals gets no answer.
        Return New ServidorFTP(pRaiz, vusuarioftp, vsenhaftp)
    End Function

    Private Shared Function Descompacta(ByVal pArquivo As String) As String
        ' The gzip stream is read back as text, so the dump's SQL can be searched with
        ' Assert.Contains.
        Using Origem As FileStream = File.OpenRead(pArquivo), Gzip As New Compression.GZipStream(Origem, Compression.CompressionMode.Decompress), Leitor As New StreamReader(Gzip)
            Return Leitor.ReadToEnd
        End Using
    End Function

    <Fact>
    Public Sub Backup_do_banco_fica_na_pasta_e_vai_ao_servidor_FTP()
        Dim m As String = Marca()
        Executar("insert into cat.tbclientes (nomerazao, naturezajuridica, status) values ('BACKUP " & m & "', '2', '1')")
        Dim Local As String = PastaTemporaria(), Raiz As String = PastaTemporaria()
        ' The trailing separator is added because the backup folder setting is kept as a folder
        ' path ending in one.
        Configuracoes.localSalvarBackup = Local & Path.DirectorySeparatorChar
        Configuracoes.localProgBackup = "/usr/bin/"
        ' With vFazerbkpDireto False the form waits for btnSalvar instead of backing up when it
        ' opens.
        vFazerbkpDireto = False
        Using Ftp As ServidorFTP = ServidorDeBackups(Raiz)
            ' backupftp 1 turns the upload on and manterarquivolocal 1 keeps the local copy, so
            ' both files can be compared afterwards.
            ComParametros({"backupftp", "manterarquivolocal"}, {1, 1},
                Sub()
                    Dim tela As frmBackup = Abre(New frmBackup)
                    Assert.True(tela.Label5.Visible)
                    Using msg As New Respostas
                        Clica(tela.btnSalvar)
                        ' Exactly two boxes: the wait notice and the upload confirmation, in that
                        ' order.
                        Assert.Equal(2, msg.Textos.Count)
                        Assert.StartsWith("Aguarde o término", msg.Textos(0))
                        Assert.Contains("Arquivo enviado para o servidor FTP", msg.Textos(1))
                    End Using
                    Assert.True(tela.IsDisposed)
                End Sub)
        End Using
        ' The dump of database cat, gzipped, kept here and sent to the server's folder.
        Dim Copia As String = Directory.GetFiles(Local, "bkpMileRo*.gz").Single
        Dim Enviada As String = Path.Combine(Raiz, "backup", Path.GetFileName(Copia))
        ' The upload must be byte for byte the local copy.
        Assert.Equal(File.ReadAllBytes(Copia), File.ReadAllBytes(Enviada))
        Dim Dump As String = Descompacta(Enviada)
        Assert.Contains("CREATE DATABASE /*!32312 IF NOT EXISTS*/ `cat`", Dump)
        ' The client row inserted above must be in the dump, which shows the dump was taken after
        ' that insert.
        Assert.Contains("'BACKUP " & m & "'", Dump)
        Assert.Empty(Directory.GetFiles(Local, "*.bat"))
        ' One row a day in the backups table, with the last backup's path.
        Assert.Equal(1L, Valor("select count(*) from cat.tbbackups where data = curdate() and localbackup = '" & Path.ChangeExtension(Copia, ".bkp") & "'"))
    End Sub

    <Fact>
    Public Sub Restauracao_da_copia_devolve_os_dados_do_backup()
        Dim m As String = Marca()
        Executar("insert into cat.tbclientes (nomerazao, naturezajuridica, status) values ('RESTAURA " & m & "', '2', '1')")
        Dim Local As String = PastaTemporaria()
        Configuracoes.localSalvarBackup = Local & Path.DirectorySeparatorChar
        Configuracoes.localProgBackup = "/usr/bin/"
        ' With vFazerbkpDireto True the form runs the backup as soon as it opens and closes
        ' itself, so Respostas must be open before Abre.
        vFazerbkpDireto = True
        ComParametros({"backupftp"}, {0},
            Sub()
                Using msg As New Respostas
                    Dim tela As frmBackup = Abre(New frmBackup)
                    Assert.True(Espera(Function() tela.IsDisposed))
                    Assert.Equal({"Processo concluído"}, msg.Textos.Select(Function(t) t.Split(Chr(13))(0)))
                End Using
            End Sub)
        ' Reset before the restore, so the frmBackup made just below doesn't start a backup of its
        ' own.
        vFazerbkpDireto = False
        ' The row is deleted after the backup, so only the restore can bring it back.
        Executar("delete from cat.tbclientes where nomerazao = 'RESTAURA " & m & "'")
        Assert.True(New frmBackup().restaurarBackup(Directory.GetFiles(Local, "bkpMileRo*.gz").Single))
        Assert.Equal(1L, Valor("select count(*) from cat.tbclientes where nomerazao = 'RESTAURA " & m & "'"))
        ' The restore must leave no batch file behind in the temp folder.
        Assert.Empty(Directory.GetFiles(Path.GetTempPath(), "restcat.bat"))
    End Sub

    <Fact>
    Public Sub Backup_sem_o_utilitario_do_banco_pede_a_pasta_e_nao_grava_nada()
        Dim Local As String = PastaTemporaria()
        Configuracoes.localSalvarBackup = Local & Path.DirectorySeparatorChar
        ' An empty new folder is given as the place of the database utility, so the form can't
        ' find it.
        Configuracoes.localProgBackup = PastaTemporaria() & Path.DirectorySeparatorChar
        vFazerbkpDireto = False
        Dim tela As frmBackup = Abre(New frmBackup)
        ' The utility folder field starts disabled and is enabled only after the missing utility
        ' is reported.
        Assert.False(tela.txtPg_dump.Enabled)
        Using msg As New Respostas
            Clica(tela.btnSalvar)
            Assert.Equal({"Utilitário de backup do Banco de Dados não encontrado!"}, msg.Textos.Select(Function(t) t.Split(Chr(13))(0)))
        End Using
        Assert.True(tela.txtPg_dump.Enabled AndAlso tela.Button2.Enabled)
        ' Nothing may be written to the backup folder when the utility is missing.
        Assert.Empty(Directory.GetFiles(Local))
        tela.Close()
    End Sub

    <Fact>
    Public Sub Backup_que_o_servidor_FTP_recusa_fica_na_pasta_e_o_usuario_e_avisado()
        Dim Local As String = PastaTemporaria()
        Configuracoes.localSalvarBackup = Local & Path.DirectorySeparatorChar
        Configuracoes.localProgBackup = "/usr/bin/"
        vFazerbkpDireto = True
        Using Ftp As ServidorFTP = ServidorDeBackups(PastaTemporaria())
            ' The server keeps its real password, so every login with this one is refused.
            vsenhaftp = "errada"
            ComParametros({"backupftp", "manterarquivolocal"}, {1, 0},
                Sub()
                    Using msg As New Respostas
                        Dim tela As frmBackup = Abre(New frmBackup)
                        Assert.True(Espera(Function() tela.IsDisposed))
                        Dim Primeiras As String() = msg.Textos.Select(Function(t) t.Split(Chr(13))(0)).ToArray
                        ' The first line of each box, in order: the same failure text four times,
                        ' then the upload error, the notice that the file wasn't sent, and the
                        ' advice to copy the local file elsewhere.
                        Assert.Equal(Enumerable.Repeat("Não foi possível enviar os arquivos com resultados para internet. ", 4).Concat({"Erro enviando resultado para internet", "O arquivo de backup NÃO foi enviado para o servidor FTP (internet)", "Sugere-se copiar o arquivo local em uma mídia removível(PenDrive) ou em um Drive Virtual (Nuvem) como, por exemplo, OneDrive, Google Drive ou DropBox"}), Primeiras)
                    End Using
                End Sub)
        End Using
        vFazerbkpDireto = False
        ' Although manterarquivolocal is 0, the failed upload leaves the local .gz in place.
        Assert.Single(Directory.GetFiles(Local, "bkpMileRo*.gz"))
    End Sub

    <Fact>
    Public Sub Backup_que_nao_se_compacta_fica_na_pasta_sem_compactar()
        Dim Local As String = PastaTemporaria()
        Configuracoes.localSalvarBackup = Local & Path.DirectorySeparatorChar
        Configuracoes.localProgBackup = "/usr/bin/"
        ' A folder stands where the .gz of this minute or the next goes, so it can't be written.
        For Each Minuto As Date In {Date.Now, Date.Now.AddMinutes(1)}
            ' Under pt-BR the short time is "15:30", so a backup at 14/12/2026 15:30 would be
            ' named bkpMileRo202612141530.gz; the next minute is blocked too in case the clock
            ' turns over before the form names its file.
            Directory.CreateDirectory(Path.Combine(Local, "bkpMileRo" & Format(Minuto, "yyyyMMdd") & Replace(Minuto.ToShortTimeString, ":", "") & ".gz"))
        Next
        vFazerbkpDireto = True
        ComParametros({"backupftp"}, {0},
            Sub()
                Using msg As New Respostas
                    Dim tela As frmBackup = Abre(New frmBackup)
                    Assert.True(Espera(Function() tela.IsDisposed))
                    Assert.StartsWith("Processo concluído", msg.Textos.Last)
                End Using
            End Sub)
        vFazerbkpDireto = False
        ' The uncompressed .bkp dump stays in the folder and still holds the schema.
        Assert.Contains("CREATE DATABASE", File.ReadAllText(Directory.GetFiles(Local, "bkpMileRo*.bkp").Single))
    End Sub

    <Fact>
    Public Sub Restaurar_do_FTP_lista_as_copias_e_baixa_a_escolhida()
        Dim Raiz As String = PastaTemporaria(), Destino As String = PastaTemporaria()
        Using Ftp As ServidorFTP = ServidorDeBackups(Raiz)
            Dim Conteudo As Byte() = Text.Encoding.UTF8.GetBytes("copia de teste")
            File.WriteAllBytes(Path.Combine(Raiz, "backup", "bkpMileRo202612141530.gz"), Conteudo)
            ' A subfolder listed after a file, and a copy whose name lacks the backup prefix.
            File.WriteAllBytes(Path.Combine(Directory.CreateDirectory(Path.Combine(Raiz, "backup", "mensais")).FullName, "bkpMileRo202611301800.gz"), Conteudo)
            File.WriteAllBytes(Path.Combine(Raiz, "backup", "outra-copia.gz"), Conteudo)
            Dim tela As frmRestoreFTP = Abre(New frmRestoreFTP)
            ' The list holds each file under the backup folder, subfolders included, and the path
            ' is the first space-separated part of each item.
            Assert.Equal({"/backup/bkpMileRo202612141530.gz", "/backup/mensais/bkpMileRo202611301800.gz", "/backup/outra-copia.gz"}, tela.lsbArquivosFTP.Items.Cast(Of String).Select(Function(i) i.Split(" "c)(0)))
            Assert.StartsWith("/backup/bkpMileRo202612141530.gz 14 ", tela.lsbArquivosFTP.Items(0).ToString)
            tela.lsbArquivosFTP.SelectedIndex = 0
            ' The date and time are read from the digits after the name's prefix: 202612141530
            ' gives 14/12/2026 at 15:30.
            Assert.Equal("14/12/2026 às 15:30", tela.lblInfoArquivo.Text)
            ' The folder dialog is modal, so it is answered from the timer: the chosen path is set
            ' on the form's folder browser, and the OK result closes the dialog.
            Using pasta As New QuandoAbrir("DialogForm", Sub(d)
                                                           tela.fbd1.SelectedPath = Destino
                                                           d.DialogResult = DialogResult.OK
                                                       End Sub), msg As New Respostas
                Clica(tela.Button1)
                Assert.Equal({"Procedimento concluído!"}, msg.Textos.Select(Function(t) t.Split(Chr(13))(0)))
            End Using
            Assert.Equal(Conteudo, File.ReadAllBytes(Path.Combine(Destino, "bkpMileRo202612141530.gz")))
            ' The file without the backup prefix downloads as well; Respostas stays open only to
            ' answer the boxes, so the click doesn't block.
            tela.lsbArquivosFTP.SelectedIndex = 2
            Using pasta As New QuandoAbrir("DialogForm", Sub(d)
                                                           tela.fbd1.SelectedPath = Destino
                                                           d.DialogResult = DialogResult.OK
                                                       End Sub), msg As New Respostas
                Clica(tela.Button1)
            End Using
            Assert.Equal(Conteudo, File.ReadAllBytes(Path.Combine(Destino, "outra-copia.gz")))
            tela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Bot_do_Telegram_responde_a_situacao_da_ordem_de_servico()
        ' aprovado 1 is what gives this order the "Serviço em Andamento" status the bot must reply
        ' with.
        Executar("insert into cat.tbos (codcliente, aprovado) values (0, 1)")
        Dim idos As String = Valor("select max(idos) from cat.tbos").ToString
        ' The bot's fields are set before the form opens, so the first message it reads is already
        ' this order's number.
        Telegram.bot.sent_messages.Clear()
        Telegram.bot.from_username = "cliente"
        Telegram.bot.chat_id = "77"
        Telegram.bot.message_text = idos
        Dim tela As frmTelegram = Abre(New frmTelegram)
        Try
            ' The reply comes from the form's own timer, so the test pumps events until something
            ' is sent.
            Assert.True(Espera(Function() Telegram.bot.sent_messages.Count > 0))
            ' Each sent message is a pair of chat id and text, so the reply must go to chat "77".
            Assert.Equal(New KeyValuePair(Of String, String)("77", "Sua OS está com status de: Serviço em Andamento"), Telegram.bot.sent_messages(0))
            Assert.Contains(" " & idos, tela.lstMensagens.Items.Cast(Of String))
        Finally
            ' The incoming text is cleared in Finally, so the bot has nothing left to answer after
            ' the test, even when an assertion fails.
            Telegram.bot.message_text = ""
            tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Restaurar_do_FTP_sem_copia_escolhida_nao_baixa_nada()
        Using Ftp As ServidorFTP = ServidorDeBackups(PastaTemporaria())
            Dim tela As frmRestoreFTP = Abre(New frmRestoreFTP)
            ' The backup folder on the server is empty, so the list starts empty.
            Assert.Equal(0, tela.lsbArquivosFTP.Items.Count)
            Using msg As New Respostas
                Clica(tela.Button1)
                ' The text is compared exactly as the form shows it.
                Assert.Equal({"Selecione um arquivo antes Decimal baixar"}, msg.Textos)
            End Using
            tela.Close()
        End Using
        ' With the server gone, a new listing tells so.
        Using msg As New Respostas
            Dim tela As frmRestoreFTP = Abre(New frmRestoreFTP)
            Assert.StartsWith("Não foi possível listar os arquivos do servidor FTP", msg.Textos.Single)
            tela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Bot_do_Telegram_cumprimenta_pede_o_numero_e_oferece_o_orcamento_para_aprovar()
        Executar("insert into cat.tbos (codcliente) values (0)")
        Dim idos As Integer = CInt(Valor("select max(idos) from cat.tbos"))
        ' The budget is 100 for services plus 60 for products less a discount of 10, which is 150,
        ' shown as "R$ 150,00".
        Executar("insert into cat.tborcamentosserv (idos, valorservicos, valorprodutos, descontoreal, concluso) values (" & idos & ", 100, 60, 10, 1)")
        Dim Respostas As New List(Of String)
        Telegram.bot.chat_id = "78"
        Dim tela As frmTelegram = Abre(New frmTelegram)
        Try
            ' A greeting, text with no number, a number 1000 above the newest order so that no
            ' order has it, and then the real number, in this order, since the bot's replies
            ' follow the conversation.
            For Each Pergunta As String In {"Bom dia", "minha OS", (idos + 1000).ToString, idos.ToString}
                ' The sent list is cleared before each question, so item 0 is always the reply to
                ' that question.
                Telegram.bot.sent_messages.Clear()
                Telegram.bot.message_text = Pergunta
                Assert.True(Espera(Function() Telegram.bot.sent_messages.Count > 0))
                Respostas.Add(Telegram.bot.sent_messages(0).Value)
            Next
        Finally
            Telegram.bot.message_text = ""
            tela.Close()
        End Try
        Assert.Equal({"Bom dia!. Informe o número da Ordem de Serviço", "Informe o nº da sua Ordem de Serviço, somente números.", "Nº de OS não encontrada!",
                      "O orçamento ficou em R$ 150,00 (cento e cinquenta reais). Deseja aprovar agora? (Responda apenas: Sim ou Não)"}, Respostas)
    End Sub

    <Fact>
    Public Sub Tempos_do_WhatsApp_ficam_nas_configuracoes()
        Dim tela As frmWhatsAppConfig = Abre(New frmWhatsAppConfig)
        tela.mskTempoEntreMsgAuto.Text = "900"
        tela.mskTempoEntreMsgManual.Text = "250"
        Clica(tela.Button1)
        ' Both times are stored as text in the application settings, as typed.
        Assert.Equal({"900", "250"}, {Configuracoes.TempoEntreMsgAuto, Configuracoes.TempoEntreMsgManual})
        ' A valid save also closes the form.
        Assert.True(tela.IsDisposed)
    End Sub

    <Fact>
    Public Sub Tempo_do_WhatsApp_que_nao_e_numero_nao_e_gravado()
        ' A known value is stored first, so the assertion below can show the bad input changed
        ' nothing.
        Configuracoes.TempoEntreMsgAuto = "400"
        Dim tela As frmWhatsAppConfig = Abre(New frmWhatsAppConfig)
        tela.mskTempoEntreMsgAuto.Text = "rapido"
        Using msg As New Respostas
            Clica(tela.Button1)
            Assert.Equal({"Informe um número válido"}, msg.Textos)
        End Using
        ' After the error the setting keeps the value it had before.
        Assert.Equal("400", Configuracoes.TempoEntreMsgAuto)
        tela.Close()
    End Sub

    <Fact>
    Public Sub Videos_tutoriais_vem_do_banco_de_tutoriais()
        Dim m As String = Marca()
        Dim Original As String = strConexao
        ' Two videos of system 1 are added: tipo 1 must be listed and tipo 0 must not.
        Executar("insert into tutoriaisdb.tbvideos (idsistema, tipo, titulo, link, data, descricao) values (1, 1, 'VIDEO " & m & "', 'https://videos.exemplo/" & m & "', '2026-11-30', 'Como fazer " & m & "'), (1, 0, 'OCULTO " & m & "', 'https://videos.exemplo/oculto', '2026-11-30', '')")
        ' The service is started on the address the form uses to check the internet, so that check
        ' succeeds while it runs.
        Using Internet As New ServicoSMS(Configuracoes.urlTesteInternet)
            Dim tela As frmvideotutoriais = Abre(New frmvideotutoriais)
            Dim Titulos As List(Of String) = tela.dgv1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("titulo").Value.ToString).ToList
            Assert.Contains("VIDEO " & m, Titulos)
            Assert.DoesNotContain("OCULTO " & m, Titulos)
            Dim Linha As Integer = Titulos.IndexOf("VIDEO " & m)
            ' The date stored as '2026-11-30' is shown as "30/11/2026" in the grid.
            Assert.Equal("30/11/2026", tela.dgv1.Rows(Linha).Cells("datapublicacao").Value)
            ClicaCelula(tela.dgv1, "titulo", Linha)
            ' A click on the title cell fills the link and description labels from that row.
            Assert.Equal({"https://videos.exemplo/" & m, "Como fazer " & m}, {tela.lbllink.Text, tela.lbldescricao.Text})
            tela.Close()
        End Using
        ' Whatever connection the form used for the videos, the system's connection string must be
        ' as it was before.
        Assert.Equal(Original, strConexao)
    End Sub

    <Fact>
    Public Sub Videos_tutoriais_sem_internet_ou_sem_o_banco_deixam_a_lista_vazia_e_a_conexao_do_sistema()
        Dim Original As String = strConexao
        ' Nothing answers at the internet-check address here, so the form reports no connection
        ' and loads nothing.
        Using msg As New Respostas
            Dim tela As frmvideotutoriais = Abre(New frmvideotutoriais)
            Assert.Equal({"Sem conexão com a internet"}, msg.Textos)
            Assert.Equal(0, tela.dgv1.RowCount)
            tela.Close()
        End Using
        Dim Porta As String = vPortaBase
        Using Internet As New ServicoSMS(Configuracoes.urlTesteInternet), msg As New Respostas
            Dim tela As New frmvideotutoriais
            ' The port is changed after the form is built but before it opens, so only its loading
            ' uses the bad port.
            vPortaBase = "1"
            Try
                Abre(tela)
            Finally
                ' The real port is put back in Finally, even if opening the form throws.
                vPortaBase = Porta
            End Try
            ' A failed load of the videos gives exactly one error box and an empty grid.
            Assert.StartsWith("Erro na tentativa de buscar os vídeos disponíveis", msg.Textos.Single)
            Assert.Equal(0, tela.dgv1.RowCount)
            tela.Close()
        End Using
        Assert.Equal(Original, strConexao)
    End Sub

    <Fact>
    Public Sub Porta_do_modem_vem_dos_parametros_e_vale_para_os_envios()
        ComParametros({"portasms"}, {"COM4"},
            Sub()
                Dim tela As frmPortaModem = Abre(New frmPortaModem)
                ' The port saved in the parameters is preselected when the form opens.
                Assert.Equal("COM4", tela.txtPorta.Text)
                tela.txtPorta.SelectedItem = "COM7"
                Clica(tela.btnConectar)
                ' Connecting stores the chosen port in the global the sends use and closes the
                ' form.
                Assert.Equal("COM7", vPortaModemSMS)
                Assert.True(tela.IsDisposed)
            End Sub)
    End Sub

End Class
