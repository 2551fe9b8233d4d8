Imports System.Globalization
Imports System.Threading
Imports MileRo.My

''' <summary>The start (login) and the main window: menus, bars, windows, about, alerts, support and release notes.</summary>
Public Class MenuTests
    Implements IDisposable

    ''' <summary>
    ''' Six upper-case hex characters from a new GUID give each test instance its own user names and
    ''' marker texts, so rows left in the shared database by earlier runs do not clash with this
    ''' run's rows.
    ''' </summary>
    Private ReadOnly Sufixo As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper

    ''' <summary>
    ''' Answers the message boxes, in order, with the buttons that start with pRespostas (after those, the
    ''' first button) and the input boxes with Digitar, keeping their texts.
    ''' </summary>
    Private Class Respostas
        Implements IDisposable
        ''' <summary>
        ''' Textos collects every dialog text in the order seen, so a test can assert the exact
        ''' sequence of messages.
        ''' </summary>
        Public ReadOnly Textos As New List(Of String)
        Public Digitar As String = ""
        ''' <summary>
        ''' Fila holds the answers still to give; once it is empty, each further dialog gets its
        ''' first button.
        ''' </summary>
        Private ReadOnly Fila As Queue(Of String)
        ''' <summary>
        ''' A WinForms timer ticks on the UI thread only while messages are pumped, for example
        ''' inside a modal dialog's loop or Application.DoEvents, which is what lets it answer a
        ''' message box that blocks the test's call.
        ''' </summary>
        Private WithEvents Relogio As New System.Windows.Forms.Timer With {.Interval = 50}

        Public Sub New(ByVal ParamArray pRespostas() As String)
            Fila = New Queue(Of String)(pRespostas)
            ' The timer starts here, so a Respostas must be created before the action that shows
            ' the dialog.
            Relogio.Start()
        End Sub

        Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
            For Each Caixa As Form In Application.OpenForms.Cast(Of Form).ToList
                ' Only visible forms with at least one button are answered, and forms from the
                ' program's assembly and from ServidorSmtp's assembly are skipped, leaving forms
                ' from other assemblies such as message boxes and input boxes.
                If Not Caixa.Visible OrElse Caixa.GetType.Assembly Is GetType(clsDados).Assembly OrElse Caixa.GetType.Assembly Is GetType(ServidorSmtp).Assembly OrElse
                    Not Caixa.Controls.OfType(Of Button).Any Then Continue For
                ' The non-public field msgbox_text is read by reflection when the form type has
                ' it; otherwise the form's caption is kept.
                Dim Texto = Caixa.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Textos.Add(If(Texto Is Nothing, Caixa.Text, CStr(Texto.GetValue(Caixa))))
                ' Each text box in the dialog gets Digitar before a button is pressed, which is
                ' how input boxes receive their text.
                For Each Caixinha As TextBox In Caixa.Controls.OfType(Of TextBox)
                    Caixinha.Text = Digitar
                Next
                Dim Resposta As String = If(Fila.Count > 0, Fila.Dequeue, "")
                Dim Botoes As List(Of Button) = Caixa.Controls.OfType(Of Button).ToList
                ' Buttons are matched by prefix after the accelerator ampersand is removed, so
                ' "Yes" matches "&Yes"; an empty answer matches nothing and falls back to the
                ' first button.
                Dim Botao As Button = Botoes.FirstOrDefault(Function(b) Resposta <> "" AndAlso b.Text.Replace("&", "").StartsWith(Resposta))
                If Botao Is Nothing Then Botao = Botoes.First
                Botao.PerformClick()
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Once the timer stops, dialogs shown after the Using block are no longer answered.
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

    ''' <summary>Closes each modal window of the program that opens (keeping its name), after pAcao.</summary>
    Private Class Dialogos
        Implements IDisposable
        ''' <summary>
        ''' Nomes holds the name of each closed window in order, for tests to compare with the
        ''' expected screens.
        ''' </summary>
        Public ReadOnly Nomes As New List(Of String)
        Private ReadOnly Acao As Action(Of Form)
        Private WithEvents Relogio As New System.Windows.Forms.Timer With {.Interval = 100}

        Public Sub New(Optional ByVal pAcao As Action(Of Form) = Nothing)
            Acao = pAcao
            Relogio.Start()
        End Sub

        Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
            For Each Janela As Form In Application.OpenForms.Cast(Of Form).ToList
                ' Only visible modal forms of the program's own assembly are closed here, which
                ' are exactly the forms Respostas skips, so both helpers can run together without
                ' handling the same window.
                If Janela.Visible AndAlso Janela.Modal AndAlso Janela.GetType.Assembly Is GetType(clsDados).Assembly Then
                    Nomes.Add(Janela.Name)
                    ' Acao runs before Close, so it can still read the window's caption and
                    ' controls.
                    If Acao IsNot Nothing Then Acao(Janela)
                    Janela.Close()
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' The constructor runs before each test of this class; it blanks the stored system and
    ''' database versions, and the checaVersao test shows that an empty stored version is accepted
    ''' at login.
    ''' </summary>
    Public Sub New()
        Conectar()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        carregaparametros()
        Executar("update cat.tbparametros set versaosistema = '', versaobanco = '' where idparametro = 1")
        ' These globals are fixed here so that every test opens the main window from the same
        ' state.
        vParametrosAtivos = True
        vcaixaobrigatorio = False
        vMostrarTextoMenuPrin = False
        MySettings.Default.usuariologin = ""
        ' The windows that the tests of other parts left open.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            f.Dispose()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        LoginSis = True
        ' Any message box raised while the windows are disposed is answered No, so disposal does
        ' not wait on a dialog.
        Using New Respostas("No")
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                f.Dispose()
            Next
        End Using
        ' Setting a My.Forms default instance to Nothing makes the next access create a new form,
        ' so the next test does not get a disposed one.
        MyProject.Forms.MDIMenuPrinMileRo = Nothing
        MyProject.Forms.frmLogin = Nothing
    End Sub

    ''' <summary>A user with the password pSenha, stored as the login stores it.</summary>
    Private Function NovoUsuario(ByVal pSenha As String, Optional ByVal pEmail As String = "") As String
        Dim Usuario As String = "U" & Sufixo
        Executar("insert into cat.tbusuario (usuario, nome, perfilsistema, perfilempresa, email, senhausuario) values ('" & Usuario & "', 'USUARIO " & Sufixo & "', '3', 4, '" &
                 pEmail & "', '" & New ClsCrypto().clsCrypto(pSenha, True, Usuario, True) & "')")
        Return Usuario
    End Function

    ''' <summary>The login open, with the user name typed and the field left, as the user does.</summary>
    Private Function Login(ByVal pUsuario As String) As frmLogin
        ' The default instance is used so that later checks and the class's Dispose see the same
        ' form object.
        Dim f As frmLogin = MyProject.Forms.frmLogin
        f.Show()
        Application.DoEvents()
        ' Focus moves from the name box to the password box with DoEvents in between, so the name
        ' box's leave handling runs; the tests rely on it for the shown name, the blocked-user
        ' check and the enabled reminder button.
        f.UsernameTextBox.Focus()
        f.UsernameTextBox.Text = pUsuario
        f.PasswordTextBox.Focus()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Sub Digita(ByVal pCaixa As Control, ByVal pTexto As String, ByVal pProximo As Control)
        ' Typing and then moving focus runs the box's leave handling; in the login tests, leaving
        ' the password box is enough to check the password.
        pCaixa.Focus()
        Application.DoEvents()
        pCaixa.Text = pTexto
        pProximo.Focus()
        Application.DoEvents()
    End Sub

    ''' <summary>The main window open after an administrator's login.</summary>
    Private Function Menu() As MDIMenuPrinMileRo
        LoginSis = True
        vUsuario = "ADMIN"
        vOperador = "ADMINISTRADOR"
        vAdmin = "3"
        ' varCodUsuario gets a freshly inserted user's code, so tbalcada and cash-register rows
        ' tied to the user belong to this test alone.
        varCodUsuario = CInt(Valor("select codusuario from cat.tbusuario where usuario = '" & NovoUsuario("menu") & "'"))
        Dim m As MDIMenuPrinMileRo = MyProject.Forms.MDIMenuPrinMileRo
        m.WindowState = FormWindowState.Normal
        m.Show()
        Application.DoEvents()
        Return m
    End Function

    <Fact>
    Public Sub Primeira_partida_cria_o_ADMINISTRADOR()
        Executar("delete from cat.tbusuario")
        ' With tbusuario empty, opening the login is expected to create the ADMIN user with
        ' profile "3".
        Login("")
        Assert.Equal("ADMINISTRADOR DO SISTEMA", Valor("select nome from cat.tbusuario where usuario = 'ADMIN'"))
        Assert.Equal("3", Valor("select perfilsistema from cat.tbusuario where usuario = 'ADMIN'"))
        Executar("update cat.tbusuario set codusuario = 1 where usuario = 'ADMIN'") ' user 1 of the other tests
    End Sub

    <Fact>
    Public Sub Senha_errada_e_recusada()
        Dim Usuario As String = NovoUsuario("certa")
        Dim f = Login(Usuario)
        ' Leaving the name box fills lblNomeUsuario with the name stored for that user.
        Assert.Equal("USUARIO " & Sufixo, f.lblNomeUsuario.Text)
        Using msg As New Respostas
            Digita(f.PasswordTextBox, "errada", f.cmdOK)
            Application.DoEvents()
            ' Textos is read inside the Using block, while the timer still runs; exactly one
            ' message is expected.
            Assert.Equal({"Senha incorreta!"}, msg.Textos)
        End Using
        Assert.False(LoginSis)
        Assert.True(f.Visible)
        ' The refused attempt is expected to add one log row for this user; count(*) is compared
        ' as a Long, hence 1L.
        Assert.Equal(1L, Valor("select count(*) from cat.tblog where usuario = '" & Usuario & "' and descoutraacao = 'Senha incorreta. Acesso negado'"))
    End Sub

    <Fact>
    Public Sub Senha_certa_abre_o_menu_com_usuario_estacao_servidor_versao_e_banco_na_barra_de_status()
        Dim Usuario As String = NovoUsuario("certa")
        Dim f = Login(Usuario)
        ' No click on OK is made: leaving the password box with the right password sets LoginSis
        ' and hides the login.
        Digita(f.PasswordTextBox, "certa", f.cmdOK)
        Assert.True(LoginSis)
        Assert.False(f.Visible)
        Dim m As MDIMenuPrinMileRo = MyProject.Forms.MDIMenuPrinMileRo
        m.Show()
        Application.DoEvents()
        ' Each status-bar label is checked against the global it shows; the user label starts with
        ' a space and the others with " | ".
        Assert.Equal(" " & Usuario, m.tsStLUsuario.Text)
        Assert.Contains("Estação: " & ObtemIP.ObtemHostName, m.tsStLWin.Text)
        Assert.Equal(" | Servidor CAT: " & vIPServer, m.tsStLServers.Text)
        Assert.Equal(" | Versão: " & vVersao, m.tsStLVersao.Text)
        Assert.StartsWith(" | Dados: MariaDB", m.tsStSgbd.Text)
        Assert.True(m.IsMdiContainer)
    End Sub

    ''' <summary>The SMTP server of the parameters points at pSmtp.</summary>
    Private Shared Sub ParametrosDeEmail(ByVal pSmtp As ServidorSmtp)
        ' Parameter row 1 is pointed at the local test server's port without SSL, so mail that the
        ' program sends lands in ServidorSmtp.Recebidas.
        Executar("update cat.tbparametros set smtpserver = 'localhost', portasmtp = '" & pSmtp.Porta & "', email = 'empresa@exemplo.com', usarssl = 0 where idparametro = 1")
    End Sub

    Private Shared Function Corpo(ByVal pDados As String) As String
        ' The raw message is split once, at the first blank line, which separates the headers from
        ' the body.
        Dim Partes As String() = pDados.Split({vbCrLf & vbCrLf}, 2, StringSplitOptions.None)
        ' When the headers do not mention base64, the raw data is returned unchanged, so Contains
        ' checks still work on plain bodies.
        If Partes.Length < 2 OrElse Not Partes(0).ToLower.Contains("base64") Then Return pDados
        ' Line breaks inside the base64 body are removed before decoding, and the bytes are read
        ' as UTF-8.
        Return Text.Encoding.UTF8.GetString(Convert.FromBase64String(Partes(1).Replace(vbCrLf, "").Trim))
    End Function

    <Fact>
    Public Sub Troca_de_senha_no_login()
        Dim Usuario As String = NovoUsuario("antiga")
        Dim f = Login(Usuario)
        f.cmdAlterarSenha.PerformClick()
        ' The change-password button is expected to make the login 513 pixels high and show the
        ' new-password field.
        Assert.Equal(513, f.Height)
        Assert.True(f.txtnovasenha.Visible)
        Digita(f.PasswordTextBox, "antiga", f.txtnovasenha)
        ' In change mode the right old password sets LoginSis, but the login stays visible until
        ' the new password is confirmed.
        Assert.True(LoginSis)
        Assert.True(f.Visible)
        Using msg As New Respostas
            Digita(f.txtnovasenha, "nova", f.txtrepete)
            ' Leaving the repeat box after entering the same text twice saves the new password and
            ' hides the login.
            Digita(f.txtrepete, "nova", f.cmdOK)
            Assert.Equal({"Senha alterada com sucesso"}, msg.Textos)
        End Using
        Assert.True(LoginSis)
        Assert.False(f.Visible)
        ' The stored value must decrypt to the new password with the user's name as key.
        Assert.Equal("nova", New ClsCrypto().clsCrypto(Valor("select senhausuario from cat.tbusuario where usuario = '" & Usuario & "'"), False, Usuario, True))
    End Sub

    <Fact>
    Public Sub Senha_esquecida_vai_por_email_pelo_servidor_SMTP()
        Dim Usuario As String = NovoUsuario("lembrar", "usuario@exemplo.com")
        Using Smtp As New ServidorSmtp
            ParametrosDeEmail(Smtp)
            Dim f = Login(Usuario)
            ' This user has an e-mail address, so the reminder button is enabled once the name is
            ' typed.
            Assert.True(f.Button1.Enabled)
            Using msg As New Respostas("Yes")
                f.Button1.PerformClick()
                ' Answering Yes sends the mail; the first text is the question and the last is the
                ' success message.
                Assert.Equal("Deseja que o sistema tente enviar sua senha para o seu e-mail cadastrado no CAT?", msg.Textos.First)
                Assert.Equal("E-mail enviado com sucesso para usuario@exemplo.com", msg.Textos.Last)
            End Using
            Dim Mensagem As ServidorSmtp.Mensagem = Assert.Single(Smtp.Recebidas)
            Assert.Equal({"usuario@exemplo.com"}, Mensagem.Para)
            ' The body is decoded first, since it may be base64; the password must appear in the
            ' decoded text.
            Assert.Contains("Senha....: <b>  lembrar</b>", Corpo(Mensagem.Dados))
        End Using
    End Sub

    <Fact>
    Public Sub Senha_esquecida_sem_licenca_e_recusada()
        Dim Usuario As String = NovoUsuario("lembrar")
        Dim f = Login(Usuario)
        ' The first dialog gets No, the second gets Yes, and every input box receives
        ' CHAVE-QUALQUER; the arbitrary key must end in the rejection message, and no message may
        ' contain the password.
        Using msg As New Respostas("No", "Yes") With {.Digitar = "CHAVE-QUALQUER"}
            f.Button1.PerformClick()
            Assert.Equal("O dado informado não está correto!", msg.Textos.Last)
            Assert.DoesNotContain(msg.Textos, Function(t) t.Contains("lembrar"))
        End Using
    End Sub

    ''' <summary>The item (of the menu or of the toolbar) named pNome, as the user finds it.</summary>
    Private Shared Function Item(ByVal m As MDIMenuPrinMileRo, ByVal pNome As String) As ToolStripItem
        Dim Itens As New List(Of ToolStripItem)
        ' The walk is recursive through each menu item's DropDownItems, so names nested at any
        ' depth are found, toolbar items included.
        Dim Juntar As Action(Of ToolStripItemCollection) = Sub(c)
                                                                For Each i As ToolStripItem In c.Cast(Of ToolStripItem).ToList
                                                                    Itens.Add(i)
                                                                    If TypeOf i Is ToolStripMenuItem Then Juntar(CType(i, ToolStripMenuItem).DropDownItems)
                                                                Next
                                                            End Sub
        Juntar(m.MenuStrip.Items)
        Juntar(m.ToolStrip.Items)
        ' First throws when no item has the name, so a misspelt name fails the test at once.
        Return Itens.First(Function(i) i.Name = pNome)
    End Function

    <Fact>
    Public Sub Cada_item_do_menu_e_botao_da_barra_abre_a_sua_tela()
        Executar("insert into cat.tbprodutos (descricao, statusproduto, precodevenda) values ('PRODUTO " & Sufixo & "', '1', 10)")
        Dim m = Menu()
        vCaixaAberto = True
        ' Telas is a single string of pairs separated by ", ": each pair is an item name, a space,
        ' then the form it must open; several items share a form, such as FrmTabelas or
        ' frmImpServ.
        Dim Telas As String = "ToolStripMenuItem10 FrmClientes, ToolStripMenuItem11 frmFornecedores, UsuáriosFuncionáriosToolStripMenuItem frmUsuario, " &
            "ToolStripMenuItem66 frmProdutos, ToolStripMenuItem75 frmGrupoProduto, ToolStripMenuItem12 frmTabelasFilhas, DepartamentosToolStripMenuItem FrmTabelas, " &
            "FabricantesToolStripMenuItem FrmTabelas, MarcasModelosDeProdutosToolStripMenuItem frmTabelasFilhas, UnidadesDeMedidaToolStripMenuItem FrmTabelas, " &
            "CoresToolStripMenuItem frmCores, TamanhosToolStripMenuItem frmTamanho, VariaçõesToolStripMenuItem frmVariacoes, " &
            "MétodosDeFormaçãoDePreçosToolStripMenuItem FrmTabelas, EncargosCustosToolStripMenuItem frmEncargos, FormulasParaCalculoToolStripMenuItem frmFormulas, " &
            "AlmoxarifadosLocaisDeArmazenamentoDeProdutosToolStripMenuItem frmAlmoxarifados, LotesDeProdutosToolStripMenuItem frmLotes, " &
            "CadastroDeServiçosToolStripMenuItem frmCodServicos, ToolStripMenuItem33 frmEncargosservicos, ToolStripMenuItem67 frmTipoEquipamento, " &
            "DefeitosPToolStripMenuItem frmDefeitos, CausasDeDanosPadrãoToolStripMenuItem FrmTabelas, SoluçõesDeDanosDefeitosPadrãoToolStripMenuItem FrmTabelas, " &
            "tstChk frmItenschk, ToolStripMenuItem34 frmItensencontrados, tsStatus frmStatus, MotivosDeNãoAprovaçãoOrçamentoServiçosToolStripMenuItem frmMotivosnaprov, " &
            "HoráriosToolStripMenuItem frmHorarios, ToolStripMenuItem73 FrmTabelas, ToolStripMenuItem36 frmcondicoespgto, FormasDePagamentoToolStripMenuItem frmFormaefetivapg, " &
            "ConfigurarFormasDePagamentoToolStripMenuItem frmFormapgtoitens, ToolStripMenuItem37 frmcodcontabil, tstTipoDoc frmTipodocumento, tsEncargos frmEncargos, " &
            "RamosDeAtuaçãoToolStripMenuItem FrmTabelas, ToolStripMenuItem71 FrmCep, MunicípiosToolStripMenuItem frmMunicipio, TabelaDeCFOPToolStripMenuItem1 frmCfop, " &
            "TabelaDeEstadosToolStripMenuItem1 frmEstados, TabelaDeIncidênciaDoIPIToolStripMenuItem frmTipi, TabelaDePaísesBACENToolStripMenuItem FrmConsulta, " &
            "TabelaDeGênerosDeProdutosServiçosToolStripMenuItem frmGeneros, TabelaDeTributaçãoDoICMSCSTToolStripMenuItem frmTribicms, " &
            "TabelaDeTributaçãoDoIPICSTToolStripMenuItem frmTribipi, TabelaDeTributaçãoDoPISCSTToolStripMenuItem frmTribpis, " &
            "TabelaDeTributaçãoDoCOFINSCSTToolStripMenuItem frmTribcofins, " &
            "ToolStripMenuItem56 frmOrdemServico, ToolStripMenuItem21 frmConsultaServicos, ChamadosACampoToolStripMenuItem frmChamados, ContratosToolStripMenuItem frmClientecontratos, " &
            "AgendaDeServiçosToolStripMenuItem frmAgenda, PDVToolStripMenuItem frmPDV, SaídasVendasToolStripMenuItem frmSaidaEstoque, ToolStripMenuItem13 frmConsultaPrecos, " &
            "LançarComissõesToolStripMenuItem frmLancarComissoes, ComissõesToolStripMenuItem frmComissoes, ValesToolStripMenuItem frmVales, " &
            "EntradasComprasToolStripMenuItem frmEntradaestoque, PedidoCotaçãoDePreçosToolStripMenuItem frmPedidos, ProdutosToolStripMenuItem frmProdutos, " &
            "ProdutosToolStripMenuItem2 frmConsultaProdutos, AtualiToolStripMenuItem frmAtuEstoque, ReajusteDePreçosToolStripMenuItem frmConsultaProdutos, " &
            "AvisosDeBaixaToolStripMenuItem frmAvisodebaixa, EmpréstimosToolStripMenuItem frmEmprestimos, DevoluçãoDeItensToolStripMenuItem frmEmprestimos, " &
            "EtiquetasComCódigoDeBarrasToolStripMenuItem frmImpEtiquetasBarras, " &
            "AberturaToolStripMenuItem frmcaixaabertura, MovimentaçãoManualToolStripMenuItem frmcaixamovimento, FechamentoToolStripMenuItem frmcaixafechamento, " &
            "FluxoDeCaixaToolStripMenuItem frmFluxodeCaixa, CadastroToolStripMenuItem1 frmContasAPagar, CadastroToolStripMenuItem frmContasAReceber, " &
            "ConsultaToolStripMenuItem frmConsultaContasAReceber, ReciboAvulsoToolStripMenuItem frmImpRecibo, " &
            "CopyToolStripMenuItem frmImpRels, ToolStripMenuItem39 frmImpTabelas, EntradasNoPeríodoToolStripMenuItem frmImpServ, " &
            "OrdensDeServiçoPorTécnicoToolStripMenuItem frmImpServ, OrdensDeServiçoPorClienteToolStripMenuItem frmImpServ, RelaçãoDeOSsSintéticoToolStripMenuItem frmImpServ, " &
            "RelaçãoDeOSsSintéticoComCustoToolStripMenuItem frmImpServ, RelaçãoDeOSsAnalíticoToolStripMenuItem frmImpServ, " &
            "ProdutosPeçasUtilizadosEmServiçosOSsToolStripMenuItem frmImpServ, LaudosToolStripMenuItem frmConsultaServicos, graficodeentradas frmImpServ, " &
            "GráficoEntradasXSaídasToolStripMenuItem frmImpServ, ToolStripMenuItem43 frmImpEtiquetasOS, ChamadosNoPeríodoToolStripMenuItem frmImpServ, " &
            "VendasOrçamentosPorPeríodoToolStripMenuItem frmImpServ, VendasLucroObtidoToolStripMenuItem frmImpServ, VendasLucroObtidoPorClienteToolStripMenuItem frmImpServ, " &
            "VendasLucroObtidoPorProdutoToolStripMenuItem frmImpServ, VendasLucroObtidoPorVendedorToolStripMenuItem frmImpServ, " &
            "VendaLucroObtidoPorDepartamentoToolStripMenuItem frmImpServ, VendaLucroObtidoPorGrupoToolStripMenuItem frmImpServ, " &
            "ListagemGeralDeProdutosToolStripMenuItem frmImp, TabelaDePreçosToolStripMenuItem frmImp, TabelaDePreçosGeralToolStripMenuItem frmImp, " &
            "TabelaDePreçosDeServiçosToolStripMenuItem frmImp, EstoqueToolStripMenuItem1 frmImp, AtualizaçãoDeEstoqueToolStripMenuItem frmImp, " &
            "LotesDeProdutosvalidadeToolStripMenuItem frmImpLotes, PedidosCotaçãoPorPeríodoToolStripMenuItem frmPedidos, ContasAPagarReceberToolStripMenuItem frmImpContas, " &
            "MovimentoDoCaixaToolStripMenuItem frmImpCaixa, ToolStripMenuItem42 frmImpCaixa, " &
            "ToolStripMenuItem44 frmParametros, CadastroToolStripMenuItem2 frmUsuario, GruposDeUsuáriosPermissõesToolStripMenuItem frmGrupousuarios, " &
            "TelasDoSistemaToolStripMenuItem frmFormularios, ConsultarLogDeAuditoriaToolStripMenuItem frmConsultaLog, OptionsToolStripMenuItem frmBackup, " &
            "ToolStripMenuItem45 frmNavegadorWhatsApp, ToolStripMenuItem48 frmWhatsAppConfig, ToolStripMenuItem46 frmTelegram, ToolStripMenuItem47 frmSMS, " &
            "ToolStripMenuItem49 frmPortaModem, ImportaçãoDeArquivosExcelToolStripMenuItem frmImporta, TesteImpressãoSerialToolStripMenuItem frmImpSerial, " &
            "ToolStripMenuItem51 frmNavegadorImei, ToolStripMenuItem54 frmAjudaContextual, " &
            "MenuCentralToolStripMenuItem frmMenuAlternativo, ChamadosACampoHelpDeskToolStripMenuItem frmChamados, ToolStripMenuItem63 frmEntradaestoque, " &
            "ToolStripMenuItem61 frmPedidos, ImportaçãoDeArquivosExcelToolStripMenuItem1 frmImporta, " &
            "AboutToolStripMenuItem FrmAboutBox, AlertasToolStripMenuItem frmAlertas, NotasDeVersãoToolStripMenuItem frmNotasVersao, " &
            "VídeosTutoriaisToolStripMenuItem frmvideotutoriais, SolicitarSuporteToolStripMenuItem1 frmSuporte, RegistrarSeuSistemaToolStripMenuItem frmRegistro, " &
            "ToolStripMenuItem55 frmInformaPgto, tsComprar frmLinkVenda, " &
            "clientesToolStripButton FrmClientes, fornecedoresStripButton2 frmFornecedores, produtosToolStripButton frmProdutos, OSToolStripButton frmOrdemServico, " &
            "ToolStripButton1 frmChamados, ToolStripBtnPDV frmPDV, ToolStripButton2 frmPedidos, ToolStripButton4 frmEntradaestoque, ToolStripButton3 frmcaixamovimento, " &
            "ToolStripButton7 frmConsultaContasAReceber, tsAgenda frmAgenda"
        ' Failures are collected instead of asserted one by one, so a single run reports every
        ' item that did not open its screen.
        Dim Falhas As New List(Of String)
        For Each Par As String In Telas.Split({", "}, StringSplitOptions.None)
            Dim Nome As String = Par.Split(" "c)(0), Tela As String = Par.Split(" "c)(1)
            Dim Abertas As New List(Of String)
            ' Under Mono, in the tests' process, the main window sometimes goes away (disposed) after the service order opens: a new one.
            If m.IsDisposed Then m = Menu()
            ' A new Respostas and a new Dialogos for each item answer messages and close modal
            ' windows raised by that click only.
            Using r As New Respostas, d As New Dialogos
                Try
                    Item(m, Nome).PerformClick()
                    Application.DoEvents()
                Catch ex As Exception
                    ' An exception from the click is recorded with its type, message and stack
                    ' trace, and the loop moves on to the next item.
                    Falhas.Add(Nome & ": " & ex.GetType.Name & " " & ex.Message & ex.StackTrace)
                End Try
                Abertas.AddRange(d.Nomes)
                ' The expected form counts as opened if it came up as a modal dialog, an MDI child
                ' or an owned form; names are compared without case.
                Abertas.AddRange(m.MdiChildren.Select(Function(f) f.Name))
                Abertas.AddRange(m.OwnedForms.Select(Function(f) f.Name))
                ' The failure lists what did open, joined with "/", to show what the item did
                ' instead.
                If Not Abertas.Contains(Tela, StringComparer.OrdinalIgnoreCase) Then Falhas.Add(Nome & " -> " & String.Join("/", Abertas))
                ' Children and owned forms are closed before the next item, so one item's window
                ' cannot satisfy the next item's check.
                For Each f As Form In m.MdiChildren.Concat(m.OwnedForms).ToList
                    f.Close()
                    Application.DoEvents()
                Next
            End Using
        Next
        ' All failures go into the assertion message, one per line.
        Assert.True(Falhas.Count = 0, String.Join(vbLf, Falhas))
    End Sub

    <Fact>
    Public Sub Reajuste_de_precos_abre_com_a_consulta_de_produtos_ja_aberta()
        Dim m = Menu()
        Item(m, "ProdutosToolStripMenuItem2").PerformClick()
        Application.DoEvents()
        ' The product query opens as a visible owned form, not as an MDI child.
        Assert.Contains(m.OwnedForms, Function(f) f.Name = "frmConsultaProdutos" AndAlso f.Visible)
        Dim Titulo As String = ""
        ' The action records the modal window's caption before Dialogos closes it.
        Using r As New Respostas, d As New Dialogos(Sub(f) Titulo = f.Text)
            Item(m, "ReajusteDePreçosToolStripMenuItem").PerformClick()
            Application.DoEvents()
            ' Even with the query already open, the repricing item opens frmConsultaProdutos
            ' again, this time as a modal window.
            Assert.Equal({"frmConsultaProdutos"}, d.Nomes)
        End Using
        Assert.Equal("Reajuste de Preços", Titulo)
    End Sub

    <Fact>
    Public Sub Primeira_execucao_abre_os_parametros()
        vParametrosAtivos = False
        ' With vParametrosAtivos False, opening the main window is expected to bring up
        ' frmParametros modally; the action sets the flag to True before the window closes, and
        ' the main window must still end up visible.
        Using r As New Respostas, d As New Dialogos(Sub(f) vParametrosAtivos = True)
            Dim m = Menu()
            Assert.Contains("frmParametros", d.Nomes)
            Assert.True(m.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Caixa_obrigatorio_ainda_nao_aberto_abre_a_sua_abertura()
        ' Today's cash rows are deleted, so the cash register counts as not yet opened.
        Executar("delete from cat.tbcaixa where dataabertura = curdate()")
        vcaixaobrigatorio = True
        vCaixaAberto = False
        Using msg As New Respostas("Yes")
            Dim m = Menu()
            Assert.Equal("Atenção, o caixa diário ainda não foi aberto" & Chr(13) & "Deseja abrir agora?", msg.Textos.Single)
            ' After the single question is answered Yes, the opening screen is expected among the
            ' MDI children.
            Assert.Contains(m.MdiChildren, Function(f) f.Name = "frmcaixaabertura")
        End Using
    End Sub

    <Fact>
    Public Sub Caixa_nao_obrigatorio_e_aberto_sozinho_com_os_saldos_do_ultimo_fechamento()
        ' Rows from yesterday onward are removed, and one closed cash for yesterday is inserted
        ' with the totals 100 + 20 + 5 = 125.
        Executar("delete from cat.tbcaixa where dataabertura >= curdate() - interval 1 day")
        Executar("insert into cat.tbcaixa (dataabertura, datafechamento, saldofinaldinheiro, saldofinalcheque, saldofinaloutros, saldofinaltotal) values (curdate() - interval 1 day, curdate() - interval 1 day, 100, 20, 5, 125)")
        vCaixaAberto = False
        Menu()
        Assert.True(vCaixaAberto)
        Dim Caixa As DataRow = New clsDados().RetornarDataSet("select * from cat.tbcaixa where dataabertura = curdate()").Tables(0).Rows(0)
        ' The cash opened today carries yesterday's final balances as its initial ones and the
        ' current user as the opener.
        Assert.Equal({100D, 20D, 5D, 125D}, {Caixa("saldoinicialdinheiro"), Caixa("saldoinicialcheque"), Caixa("saldoinicialoutros"), Caixa("saldoinicialtotal")})
        Assert.Equal(varCodUsuario, Caixa("operadorabertura"))
        MyProject.Forms.MDIMenuPrinMileRo = Nothing
        Menu()
        ' The main window is discarded and opened again, and today still has one cash row, so
        ' opening it twice does not open a second cash.
        Assert.Equal(1L, Valor("select count(*) from cat.tbcaixa where dataabertura = curdate()"))
    End Sub

    <Fact>
    Public Sub Janelas_em_cascata_lado_a_lado_e_todas_fechadas()
        Dim m = Menu()
        Item(m, "AboutToolStripMenuItem").PerformClick()
        Item(m, "NotasDeVersãoToolStripMenuItem").PerformClick()
        Item(m, "CascadeToolStripMenuItem").PerformClick()
        ' The about box and the release notes give two MDI children whose positions can be
        ' compared.
        Dim a As Form = m.MdiChildren(0), b As Form = m.MdiChildren(1)
        Assert.NotEqual(a.Location, b.Location)
        ' Cascade moves each window by the same amount right and down, so the Left and Top
        ' differences are equal.
        Assert.Equal(a.Left - b.Left, a.Top - b.Top)
        Item(m, "TileVerticalToolStripMenuItem").PerformClick()
        ' Tile vertical puts the windows side by side, with the same top; tile horizontal stacks
        ' them, with the same left.
        Assert.Equal(a.Top, b.Top)
        Assert.NotEqual(a.Left, b.Left)
        Item(m, "TileHorizontalToolStripMenuItem").PerformClick()
        Assert.Equal(a.Left, b.Left)
        Assert.NotEqual(a.Top, b.Top)
        Item(m, "CloseAllToolStripMenuItem").PerformClick()
        Application.DoEvents()
        Assert.Empty(m.MdiChildren)
    End Sub

    <Fact>
    Public Sub Barras_de_ferramentas_e_de_status_escondidas_ficam_assim_na_proxima_vez()
        Try
            Dim m = Menu()
            Item(m, "ToolBarToolStripMenuItem").PerformClick()
            Item(m, "StatusBarToolStripMenuItem").PerformClick()
            Assert.False(m.ToolStrip.Visible)
            Assert.False(m.StatusStrip.Visible)
            Assert.False(MySettings.Default.mostrarBarraFerramentas)
            Assert.False(MySettings.Default.mostrarBarraStatus)
            ' A new main window reads the saved settings, so both bars stay hidden and the toolbar
            ' item is unchecked.
            MyProject.Forms.MDIMenuPrinMileRo = Nothing
            m = Menu()
            Assert.False(m.ToolBarToolStripMenuItem.Checked)
            Assert.False(m.ToolStrip.Visible)
            Assert.False(m.StatusStrip.Visible)
            Item(m, "ToolBarToolStripMenuItem").PerformClick()
            Assert.True(m.ToolStrip.Visible)
            Assert.True(MySettings.Default.mostrarBarraFerramentas)
        Finally
            ' Finally restores and saves both bars, because the hidden state is stored in the
            ' settings and would otherwise carry over to later tests and runs.
            MySettings.Default.mostrarBarraFerramentas = True
            MySettings.Default.mostrarBarraStatus = True
            MySettings.Default.Save()
        End Try
    End Sub

    <Fact>
    Public Sub Sobre_o_sistema_mostra_a_versao_e_a_edicao()
        Dim m = Menu()
        Item(m, "AboutToolStripMenuItem").PerformClick()
        Dim f As FrmAboutBox = m.MdiChildren.OfType(Of FrmAboutBox).Single
        ' The label shows the version followed by the edition, which is FREE with the parameters
        ' used here.
        Assert.Equal("Versão " & vVersao & " - FREE", f.LabelVersion.Text)
        f.OKButton.PerformClick()
        ' OK closes the about box and leaves no MDI child.
        Assert.Empty(m.MdiChildren)
    End Sub

    <Fact>
    Public Sub Ajuda_de_uma_tela_com_a_ajuda_do_menu_aberta_mostra_a_da_tela()
        Dim m = Menu()
        Item(m, "ToolStripMenuItem54").PerformClick()
        ' The menu's help window is opened before the product screen, so the check below shows
        ' that the screen's help button opens its own modal help instead of reusing the open one.
        Item(m, "ToolStripMenuItem66").PerformClick()
        Application.DoEvents()
        Dim Titulo As String = ""
        ' The cast to frmAjudaContextual happens inside the action, while the window is still
        ' open.
        Using d As New Dialogos(Sub(a) Titulo = CType(a, frmAjudaContextual).lblTitulo.Text)
            m.MdiChildren.OfType(Of frmProdutos).Single.btnHelpEstoque.PerformClick()
        End Using
        Assert.Equal("Estoque", Titulo)
    End Sub

    <Fact>
    Public Sub Alertas_contam_as_contas_vencidas()
        Dim m = Menu()
        Item(m, "AlertasToolStripMenuItem").PerformClick()
        Dim f As frmAlertas = m.MdiChildren.OfType(Of frmAlertas).Single
        ' The first row's count is read before inserting, so older data in the database does not
        ' affect the expected value.
        Dim Antes As Integer = f.dgvAlertas.Rows(0).Cells(1).Value
        ' The three receivables are overdue and unpaid, due in three days, and overdue but fully
        ' paid; only the first counts, hence Antes + 1.
        Executar("insert into cat.tbcontacorrente (tipo, historico, vencimento, valor, valorpago) values ('R', 'ALERTA " & Sufixo & "', curdate() - interval 3 day, 50, 0), " &
                 "('R', 'ALERTA " & Sufixo & "', curdate() + interval 3 day, 50, 0), ('R', 'ALERTA " & Sufixo & "', curdate() - interval 3 day, 50, 50)")
        f.btnAtualizar.PerformClick()
        Assert.Equal("Contas a receber vencidas", f.dgvAlertas.Rows(0).Cells(0).Value)
        Assert.Equal(Antes + 1, f.dgvAlertas.Rows(0).Cells(1).Value)
        Assert.Equal(5, f.dgvAlertas.Rows.Count)
    End Sub

    <Fact>
    Public Sub Solicitacao_de_suporte_vai_por_email()
        Using Smtp As New ServidorSmtp
            ParametrosDeEmail(Smtp)
            Dim m = Menu()
            Item(m, "SolicitarSuporteToolStripMenuItem1").PerformClick()
            Dim f As frmSuporte = m.MdiChildren.OfType(Of frmSuporte).Single
            f.txtEmail.Text = "usuario@exemplo.com"
            f.txtAssunto.Text = "IMPRESSORA " & Sufixo
            Using msg As New Respostas
                ' Sending without a message gives a prompt; Textos is cleared so the next
                ' assertion sees only the second send's message.
                f.btnEnviar.PerformClick()
                Assert.Equal({"Descreva o problema ou a solicitação"}, msg.Textos)
                msg.Textos.Clear()
                f.txtMensagem.Text = "A impressora não imprime"
                f.btnEnviar.PerformClick()
                Assert.Equal({"Solicitação enviada ao suporte"}, msg.Textos)
            End Using
            Dim Mensagem As ServidorSmtp.Mensagem = Assert.Single(Smtp.Recebidas)
            ' The mail goes to the fixed support address, not to the address typed into txtEmail.
            Assert.Equal({"suporte@empresa.example"}, Mensagem.Para)
            Assert.Contains("A impressora não imprime", Corpo(Mensagem.Dados))
            ' A successful send closes the support screen.
            Assert.Empty(m.MdiChildren)
        End Using
    End Sub

    <Fact>
    Public Sub Notas_de_versao_e_banco_atualizado_para_esta_versao()
        Dim m = Menu()
        Using msg As New Respostas("Yes")
            Item(m, "AtualizaVersãoDoBDToolStripMenuItem").PerformClick()
            ' After Yes confirms the update, the last message reports the station's version.
            Assert.Equal("Banco de dados na versão " & vVersao, msg.Textos.Last)
        End Using
        Item(m, "NotasDeVersãoToolStripMenuItem").PerformClick()
        Dim f As frmNotasVersao = m.MdiChildren.OfType(Of frmNotasVersao).Single
        Assert.Equal("Versão do sistema nesta estação: " & vVersao, f.lblVersaoSistema.Text)
        ' After the update, both labels show the same version.
        Assert.StartsWith("Versão do sistema no banco de dados: " & vVersao, f.lblVersaoBanco.Text)
    End Sub

    <Fact>
    Public Sub Estacao_com_versao_mais_velha_que_a_do_banco_nao_entra()
        ' A form created with New, not the default instance, so this test does not touch the login
        ' used by the other tests.
        Dim f As New frmLogin
        Assert.True(f.checaVersao)
        Executar("update cat.tbparametros set versaosistema = '" & vVersao & "' where idparametro = 1")
        Assert.True(f.checaVersao)
        Executar("update cat.tbparametros set versaosistema = '99.0.0.0' where idparametro = 1")
        ' checaVersao accepts an empty stored version and one equal to vVersao, and refuses one
        ' higher than the station's.
        Assert.False(f.checaVersao)
        Dim Notas As New frmNotasVersao
        ' Shown with the login as owner, the release notes explain that the database was already
        ' updated by the higher version.
        Notas.Show(f)
        Assert.StartsWith("O banco de dados já foi atualizado pela versão 99.0.0.0", Notas.lblNota.Text)
        Notas.Dispose()
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Usuario_bloqueado_nao_entra()
        Dim Usuario As String = NovoUsuario("certa")
        Executar("update cat.tbusuario set databloqueio = curdate() where usuario = '" & Usuario & "'")
        ' Respostas is created before Login, because the message appears when focus leaves the
        ' name box.
        Using msg As New Respostas
            Dim f = Login(Usuario)
            Assert.Equal({"Este Usuário não está ativo!"}, msg.Textos)
            ' The refused name is cleared and the reminder button disabled.
            Assert.Equal("", f.UsernameTextBox.Text)
            Assert.False(f.Button1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Sem_permissao_a_tela_nao_abre()
        Dim m = Menu()
        ' With vAdmin "1" the user is no longer an administrator, so the tbalcada row with acessar
        ' 0 applies.
        vAdmin = "1"
        Executar("insert into cat.tbalcada (codusuario, nomeform, acessar) values (" & varCodUsuario & ", 'frmFornecedores', 0)")
        Try
            Using msg As New Respostas
                Item(m, "ToolStripMenuItem11").PerformClick()
                Assert.Equal({"Desculpe, Você não tem acesso a essa opção"}, msg.Textos)
            End Using
            Assert.Empty(m.MdiChildren)
        Finally
            ' The permission row is deleted in Finally, so none is left behind even when an
            ' assertion fails.
            Executar("delete from cat.tbalcada where codusuario = " & varCodUsuario & " and nomeform = 'frmFornecedores'")
        End Try
    End Sub

    <Fact>
    Public Sub Versao_FREE_esconde_e_desliga_o_que_e_das_outras()
        Dim m = Menu()
        ' In the FREE edition the checklist item is hidden, label configuration is disabled and
        ' the buy item is shown.
        Assert.False(m.ChecklistToolStripMenuItem.Available)
        Assert.False(m.ConfiguraçãoDeEtiquetasToolStripMenuItem.Enabled)
        Assert.True(m.tsComprar.Available)
        Using msg As New Respostas
            Item(m, "ConsultaToolStripMenuItem1").PerformClick()
            ' An item blocked in FREE shows a message starting with this text and opens no screen.
            Assert.StartsWith("Desculpe, opção não disponível para versões FREE.", msg.Textos.Single)
        End Using
        Assert.Empty(m.MdiChildren)
    End Sub

End Class
