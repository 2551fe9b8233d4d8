' Startup and menu handling for the main MDI window. The Load handler ends the program unless
' LoginSis is set, then rejects a short date format that is not dd/MM/yyyy. It next makes sure
' parameters are active and the daily cash register is open, and shows or hides menu items by
' user, workstation, service profile and commercial edition. configStatus runs early in Load, and
' Load later overrides some toolbar visibility it sets. The exit item may turn into a backup run
' instead of quitting, using the shared vFazerbkpDireto flag. Cadastro items open a child form
' only when PodeAcessar returns True, and the shared table forms are closed and reopened so a new
' Tag selects their table.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO
Imports System.Globalization 'para trabalhar com formato de numero independente da configuração do SO
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports MySql.Data.MySqlClient
Imports Npgsql
Imports System.Net.Mail
Imports System.Security.Cryptography ''para criptografia
Imports Microsoft.Win32
Imports System.Web

Partial Public Class MDIMenuPrinMileRo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each step can end the program with End or Application.Exit, so later steps assume login,
    ''' date format, parameters and cash state have already been settled.
    ''' </summary>
    Private Sub MDIMenuPrinMileRo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If LoginSis = False Then
            End
        End If


        ' configStatus must come before the edition checks below: it sets tsAgenda.Visible from
        ' the toolbar position, and the SINGLE check further down overwrites that value.
        configBotoes()
        configStatus()

        ' Formats a fixed date through the current culture so its shape can be tested. Under
        ' dd/MM/yyyy the string is "01/01/2017": length 10, slash at positions 3 and 6, so the
        ' check passes. Under M/d/yyyy it is "1/1/2017": length 8, so the check fails. Day and
        ' month are both 1, so parsing the literal gives the same date in either order.
        Dim data1 As String = CDate("1/1/17")

        ' Or evaluates every operand, which is harmless here because Mid returns a shorter or
        ' empty string instead of failing on short input.
        If data1.ToString.Length < 10 Or Not Mid(data1.ToString, 3, 1) = "/" Or Not Mid(data1.ToString, 6, 1) = "/" Then
            MsgBox("O formato de data utilizado é incompatível com o sistema" & Chr(13) & "Utilize o Painel de Controle - Configurações Regionais," & Chr(13) & "e altere o Estilo de data abreviada para dd/MM/aaaa ", MsgBoxStyle.Critical, "Declaração Mensal de Serviços")
            Try
                ' Tries to open the regional settings page of the Control Panel. Any failure is
                ' swallowed so the program still exits below.
                Shell("rundll32.exe shell32.dll, Control_RunDLL intl.clp,,0", vbMaximizedFocus)
            Catch ex As Exception
            End Try
            ' Application.Exit alone would let this handler keep running, so End follows to stop
            ' the process at once.
            Application.Exit()
            End
        End If

        ' Must run before the vParametrosAtivos check, which reads state that may be set here.
        modMileRo.configPerf()

        ' Without active parameters the modal parameter dialog is the only chance to continue. The
        ' flag is read again after it closes, and if it is still False the program ends.
        If vParametrosAtivos = False Then
            frmParametros.Owner = Me
            frmParametros.ShowDialog()
            If vParametrosAtivos = False Then
                Application.Exit()
                End
            End If
        End If

        Dim lx As clnParametros
        Dim vserv As Object

        ' When the register is mandatory, an unopened register is either opened through the
        ' opening dialog or reported. When it is optional, it is opened automatically.
        If vcaixaobrigatorio = True Then
            If Not vCaixaAberto Then
                Dim caberto As New clnCaixaAbertura
                ' Queries the register state for today only when the cached flag says it is not
                ' open, avoiding a lookup when it is already known to be open.
                vCaixaAberto = caberto.CaixaAberto(Date.Today.ToString)
            End If


            If Not vCaixaAberto Then
                If vAbreCaixaInicio = True Then
                    frmcaixaabertura.Owner = Me
                    frmcaixaabertura.ShowDialog()
                Else
                    Dim caixaabertura As New clnCaixaAbertura
                    caixaabertura.Buscar("dataabertura", FormatoDataSql(Date.Today.ToString))
                    If caixaabertura.NumRegistros = 0 Then
                        If MsgBox("Atenção, o caixa diário ainda não foi aberto" & Chr(13) & "Deseja abrir agora?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Caixa Diário") = MsgBoxResult.Yes Then
                            AberturaToolStripMenuItem_Click(sender, e)
                        End If
                    Else
                        If IsDate(caixaabertura.datafechamento) Then
                            MsgBox("Atenção, o caixa diário já foi fechado", MsgBoxStyle.Exclamation, "Caixa Diário")
                        End If
                    End If
                End If
            End If
        Else ''caixa não obrigatório, forçar a abertura automática
            ' The state is re-read after the automatic opening so vCaixaAberto reflects what the
            ' database now holds, not just that an attempt was made.
            If Not vCaixaAberto Then
                abreCaixaAutomaticamente(Date.Today.ToString)
            End If
            Dim caberto As New clnCaixaAbertura
            vCaixaAberto = caberto.CaixaAberto(Date.Today.ToString)
        End If

        ' Applied after the dialogs above, so it acts on the main window only once startup is
        ' known to continue.
        modMileRo.ConfigForm(Me)

        modMileRo.registroSoftware()
        modMileRo.chechaestacao(True)
        carregaFundo()


        'Configura Acesso por Nome de Máquina
        Dim estacao As String
        ' The host name is compared with two fixed workstation names below.
        estacao = ObtemIP.ObtemHostName

        ' Shown only when both conditions hold, e.g. user "ADMSUPORTE" with vAdmin "3". The same
        ' user with vAdmin "2" does not see the item.
        ZerarBaseDeDados.Visible = (vUsuario = "ADMSUPORTE") And (vAdmin = "3")

        ' These four items add a third condition: the host name must also be one of the two listed
        ' workstations.
        AtualizarDadosWebMAPOSToolStripMenuItem.Visible = (vUsuario = "ADMSUPORTE") And (vAdmin = "3") And (estacao = "WS-DEV01" Or estacao = "WS-DEV02")
        CadastroDeListagensERelatóriosToolStripMenuItem.Visible = (vUsuario = "ADMSUPORTE") And (vAdmin = "3") And (estacao = "WS-DEV01" Or estacao = "WS-DEV02")
        ImportacaoDeDadosToolStripMenuItem.Visible = (vUsuario = "ADMSUPORTE") And (vAdmin = "3") And (estacao = "WS-DEV01" Or estacao = "WS-DEV02")
        AtualizarTabelaDeMarcasaModelossDeVeículosToolStripMenuItem.Visible = (vUsuario = "ADMSUPORTE") And (vAdmin = "3") And (estacao = "WS-DEV01" Or estacao = "WS-DEV02")


        'Adapta menu conforme tipo de serviço selecionado
        MarcasModelosDeProdutosToolStripMenuItem.Text = "Marcas/Modelos de Produtos"
        ' The product wording is set first, so any servperf other than 7 or 8 leaves the product
        ' labels and keeps the vehicle-model item hidden.
        ToolStripMenuItem67.Text = "Preços hora técnica/Tipos de Bens/Equipamentos"
        AtualizarModelosDeVeículosToolStripMenuItem.Visible = False
        lx = New clnParametros
        ' Reads the parameter record with id 1. Its servperf selects the menu wording.
        lx.Buscar("idparametro", 1)
        Dim vperf As Integer = lx.servperf
        If vperf = 7 Or vperf = 8 Then
            MarcasModelosDeProdutosToolStripMenuItem.Text = "Marcas/Modelos de Veículos"
            ToolStripMenuItem67.Text = "Preços hora técnica/Tipos de Veículos"
            AtualizarModelosDeVeículosToolStripMenuItem.Visible = True
        End If

        lx = Nothing
        'FIm da adapatação de menus

        If vMostrarAlerta And versaoComercial() = "PRO" Then

            ' Alerts open as an MDI child only when vMostrarAlerta is set, the edition is PRO, and
            ' PodeAcessar allows the form.
            If PodeAcessar("frmAlertas", False) Then
                frmAlertas.MdiParent = Me
                frmAlertas.Show()
            End If
        End If


        ' Hidden by default so only the PRO edition shows the checklist item. The same branch
        ' hides the purchase button.
        ChecklistToolStripMenuItem.Visible = False
        If versaoComercial() = "PRO" Then
            tsComprar.Visible = False
            ChecklistToolStripMenuItem.Visible = True
        End If


        ' vserv holds a Boolean that is False only for the SINGLE edition, which disables the
        ' listed menu items and hides tsAgenda whatever configStatus set.
        vserv = (versaoComercial() <> "SINGLE")
        ComissõesToolStripMenuItem.Enabled = (vserv)
        AgendaDeServiçosToolStripMenuItem.Enabled = (vserv)
        ValesToolStripMenuItem.Enabled = (vserv)
        tsAgenda.Visible = (vserv)
        MonitoramentoDeVendasToolStripMenuItem.Enabled = (vserv)
        AlertasToolStripMenuItem.Enabled = (vserv)
        ContratosToolStripMenuItem.Enabled = (vserv)
        ConfiguraçãoDeEtiquetasToolStripMenuItem.Enabled = (versaoComercial() <> "FREE")
        ' FIM PARAMETROS VERSAO COMERCIAL

        If Date.Today.DayOfWeek = DayOfWeek.Wednesday Or Date.Today.DayOfWeek = DayOfWeek.Saturday Then
            ' Defaults to today, so if reading the saved setting throws, the comparison below is
            ' equal and the online check is skipped.
            Dim dtUltChk As Date = Date.Today
            Try
                dtUltChk = My.Settings.Datachk
            Catch ex As Exception
            End Try

            ' Runs at most once per day on Wednesdays and Saturdays, and only when the saved check
            ' date differs from today and the internet check succeeds. If cancelouCompra returns
            ' True, the program ends.
            If dtUltChk <> Date.Today Then
                If ExisteConexaoInternet("http://www.vendor.example") = True Then
                    If cancelouCompra() Then
                        End
                        Close()
                    End If
                End If
            End If
        End If

        If versaoComercial() = "FREE" Then
            abreProp()
        End If
        ' Cleared at the end of startup so the Friday backup flag starts False until the exit
        ' handler sets it.
        vFazerbkpDireto = False
    End Sub

    ''' <summary>
    ''' Fills the status bar and applies the saved toolbar and status bar settings.
    ''' </summary>
    Private Sub configStatus()
        tsStLUsuario.Text = " " & vUsuario.ToString.Trim
        tsStLWin.Text = " " & modMileRo.NomeUsuarioWin() & " | Estação: " & ObtemIP.ObtemHostName() & "    "
        ' vStatusServ is only ever set to "On" here. It is left unchanged when vRunAtServer is
        ' False.
        If vRunAtServer Then
            vStatusServ = "On"
        End If
        tsStLServers.Text = " | Servidor CAT: " & vIPServer
        tsStLData.Text = " | " & CStr(Date.Today)
        tsStLVersao.Text = " | " & "Versão: " & vVersao.ToString

        tsStVerOs.Text = " | " & "OS: " & vVersaoOs


        ' Only the value 0 gives PostgreSql. Any other vSGBD value is shown as MariaDB.
        If vSGBD = 0 Then
            tsStSgbd.Text = " | " & "Dados: PostgreSql  "

        Else
            tsStSgbd.Text = " | " & "Dados: MariaDB       "

        End If

        ToolBarToolStripMenuItem.Checked = My.Settings.mostrarBarraFerramentas

        StatusBarToolStripMenuItem.Checked = My.Settings.mostrarBarraStatus
        ToolStrip.Visible = ToolBarToolStripMenuItem.Checked
        StatusStrip.Visible = StatusBarToolStripMenuItem.Checked


        ' When the toolbar is not on top, right and left are tested in turn, so left wins if both
        ' are set. If neither is set, the dock stays as it was, but the layout still becomes
        ' vertical.
        If My.Settings.BarraFerramentasTopo = True Then
            ToolStrip.Dock = DockStyle.Top
            ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Else
            If My.Settings.BarraFerramentasDireita = True Then
                ToolStrip.Dock = DockStyle.Right
            End If
            If My.Settings.BarraFerramentasEsquerda = True Then
                ToolStrip.Dock = DockStyle.Left
            End If
            ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        End If
        ' These four buttons appear only with a top toolbar, presumably to keep the vertical strip
        ' short. tsAgenda may be changed again by the edition check in Load.
        tsbCalc.Visible = My.Settings.BarraFerramentasTopo
        tsAgenda.Visible = My.Settings.BarraFerramentasTopo
        fornecedoresStripButton2.Visible = My.Settings.BarraFerramentasTopo
        ToolStripButton3.Visible = My.Settings.BarraFerramentasTopo

    End Sub


    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click

    End Sub

    Private Sub ToolStripMenuItem50_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Exit handler that can turn into a backup run. When OptionsToolStripMenuItem_Click is called,
    ''' the handler returns without calling Application.Exit.
    ''' </summary>
    Private Sub ToolStripMenuItem65_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem65.Click
        vFazerbkpDireto = False
        ' A backup is considered on Wednesdays, or on Fridays only when vRunAtServer is True. For
        ' example, on a Friday at a workstation where vRunAtServer is False, the program exits
        ' directly.
        If Date.Today.DayOfWeek = DayOfWeek.Wednesday Or ((Date.Today.DayOfWeek = DayOfWeek.Friday) And vRunAtServer) Then
            Dim bkpSis As New clnBackups
            ' An existing backup record for today means no backup is offered.
            bkpSis.Buscar("data", FormatoDataSql(Date.Today))
            If bkpSis.NumRegistros = 0 Then 'Então fazer Backup
                ' The Friday branch is reached only when vRunAtServer is True. It sets
                ' vFazerbkpDireto and runs the backup without asking, while Wednesday asks first.
                If (Date.Today.DayOfWeek = DayOfWeek.Friday) Then
                    vFazerbkpDireto = True
                    MsgBox("Será realizada cópia semanal de segurança do sistema", MsgBoxStyle.Exclamation, "Cópia de segurança dos dados")
                    OptionsToolStripMenuItem_Click(sender, e)
                    Exit Sub
                Else
                    If MsgBox("Recomendamos realizar cópia de segurança antes de fechar o sistema." & Chr(13) & " Confirma?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Backup de Dados") = MsgBoxResult.Yes Then
                        OptionsToolStripMenuItem_Click(sender, e)
                        Exit Sub
                    End If
                End If
            End If
        End If
        Application.Exit()
    End Sub

    Private Sub ToolStripMenuItem56_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem56.Click

        ' The FREE edition calls abreProp first, but the access check and form opening still
        ' follow.
        If versaoComercial() = "FREE" Then
            abreProp()
        End If


        If PodeAcessar("frmOrdemServico", True) Then
            frmOrdemServico.MdiParent = Me
            frmOrdemServico.Show()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub ToolStripMenuItem66_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem66.Click
        If PodeAcessar("frmProdutos", True) Then
            frmProdutos.MdiParent = Me
            frmProdutos.Show()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub
    Private Sub ToolStripMenuItem71_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem71.Click
        If PodeAcessar("FrmCep", True) Then
            FrmCep.MdiParent = Me
            FrmCep.Show()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub


    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        FrmAboutBox.MdiParent = Me
        FrmAboutBox.Show()
    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        If PodeAcessar("FrmClientes", True) Then
            ' The Tag is assigned before Show, so it is already in place when the client form is
            ' displayed.
            FrmClientes.Tag = "TBCLIENTES"
            FrmClientes.MdiParent = Me
            FrmClientes.Show()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub RamosDeAtuaçãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RamosDeAtuaçãoToolStripMenuItem.Click
        ' FrmTabelas is one default instance shared by several table menu items. An open copy is
        ' closed so the next reference creates a fresh instance, which is then shown with the new
        ' Tag. Without this, an open form would keep showing its previous table.
        If PodeAcessar("TBRAMOATUACAO", True) Then
            Dim myChild As Form
            ' MdiChildren returns an array, so closing a child inside the loop does not disturb
            ' the iteration.
            For Each myChild In Me.MdiChildren
                If myChild.Name.ToUpper = "FRMTABELAS" Then
                    FrmTabelas.Close()
                End If
            Next myChild
            FrmTabelas.MdiParent = Me
            FrmTabelas.Tag = "TBRAMOATUACAO"
            FrmTabelas.Show()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub FabricantesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FabricantesToolStripMenuItem.Click
        If PodeAcessar("TBFABRICANTE", True) Then
            Dim myChild As Form
            For Each myChild In Me.MdiChildren
                If myChild.Name.ToUpper = "FRMTABELAS" Then
                    FrmTabelas.Close()
                End If
            Next myChild
            FrmTabelas.MdiParent = Me
            FrmTabelas.Tag = "TBFABRICANTE"
            FrmTabelas.Show()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub ToolStripMenuItem75_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem75.Click
        ' Unlike FrmTabelas, this form is not closed first. A Tag set here on an already open
        ' instance changes nothing until it is shown again after closing.
        If PodeAcessar("TBGRUPOPRODUTO", True) Then
            frmGrupoProduto.MdiParent = Me
            frmGrupoProduto.Tag = "TBGRUPOPRODUTO"
            frmGrupoProduto.Show()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub UnidadesDeMedidaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UnidadesDeMedidaToolStripMenuItem.Click
        If PodeAcessar("TBUNIDADES", True) Then
            Dim myChild As Form
            For Each myChild In Me.MdiChildren
                If myChild.Name.ToUpper = "FRMTABELAS" Then
                    FrmTabelas.Close()
                End If
            Next myChild
            FrmTabelas.MdiParent = Me
            FrmTabelas.Tag = "TBUNIDADES"
            FrmTabelas.Show()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same close-and-reopen pattern as FrmTabelas, applied to the shared frmTabelasFilhas
    ''' instance. It checks the child name "FRMTABELASFILHAS".
    ''' </summary>
    Private Sub MarcasModelosDeProdutosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarcasModelosDeProdutosToolStripMenuItem.Click
        If PodeAcessar("TBMARCAMODELO", True) Then
            Dim myChild As Form
            For Each myChild In Me.MdiChildren
                If myChild.Name.ToUpper = "FRMTABELASFILHAS" Then
                    frmTabelasFilhas.Close()
                End If
            Next myChild
            frmTabelasFilhas.MdiParent = Me
            frmTabelasFilhas.Tag = "TBMARCAMODELO"
            frmTabelasFilhas.Show()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Reuses frmTabelasFilhas with a different Tag, so an open copy used for brands and models is
    ''' closed first.
    ''' </summary>
    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click
        If PodeAcessar("TBSUBGRUPOPRODUTO", True) Then
            Dim myChild As Form
            For Each myChild In Me.MdiChildren
                If myChild.Name.ToUpper = "FRMTABELASFILHAS" Then
                    frmTabelasFilhas.Close()
                End If
            Next myChild
            frmTabelasFilhas.MdiParent = Me
            frmTabelasFilhas.Tag = "TBSUBGRUPOPRODUTO"
            frmTabelasFilhas.Show()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub DepartamentosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DepartamentosToolStripMenuItem.Click
        If PodeAcessar("TBDEPARTAMENTO", True) Then
            Dim myChild As Form
            For Each myChild In Me.MdiChildren
                If myChild.Name.ToUpper = "FRMTABELAS" Then
                    FrmTabelas.Close()
                End If
            Next myChild
            FrmTabelas.MdiParent = Me
            FrmTabelas.Tag = "TBDEPARTAMENTO"
            FrmTabelas.Show()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub MétodosDeFormaçãoDePreçosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MétodosDeFormaçãoDePreçosToolStripMenuItem.Click
        If PodeAcessar("TBMETODOFORMPRECO", True) Then
            Dim myChild As Form
            For Each myChild In Me.MdiChildren
                If myChild.Name.ToUpper = "FRMTABELAS" Then
                    FrmTabelas.Close()
                End If
            Next myChild
            FrmTabelas.MdiParent = Me
            FrmTabelas.Tag = "TBMETODOFORMPRECO"
            FrmTabelas.Show()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub ToolStripMenuItem73_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem73.Click
        If PodeAcessar("TBBANCOS", True) Then
            Dim myChild As Form
            For Each myChild In Me.MdiChildren
                If myChild.Name.ToUpper = "FRMTABELAS" Then
                    FrmTabelas.Close()
                End If
            Next myChild
            FrmTabelas.MdiParent = Me
            FrmTabelas.Tag = "TBBANCOS"
            FrmTabelas.Show()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub produtosToolStripButton_Click(sender As Object, e As EventArgs) Handles produtosToolStripButton.Click
        If PodeAcessar("frmProdutos", True) Then
            frmProdutos.MdiParent = Me
            frmProdutos.Show()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' The text of this item is changed at startup to mention vehicles when servperf is 7 or 8, but
    ''' it always opens frmTipoEquipamento.
    ''' </summary>
    Private Sub ToolStripMenuItem67_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem67.Click
        If PodeAcessar("frmTipoEquipamento", True) Then
            frmTipoEquipamento.MdiParent = Me
            frmTipoEquipamento.Show()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If

    End Sub

    Private Sub DefeitosPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DefeitosPToolStripMenuItem.Click
        If PodeAcessar("frmDefeitos", True) Then
            frmDefeitos.MdiParent = Me
            frmDefeitos.Show()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same close-and-reopen pattern as the other FrmTabelas items, here with the Tag TBCAUSAS. The
    ''' access check uses the table name, not the form name.
    ''' </summary>
    Private Sub CausasDeDanosPadrãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CausasDeDanosPadrãoToolStripMenuItem.Click
        If PodeAcessar("TBCAUSAS", True) Then
            Dim myChild As Form
            For Each myChild In Me.MdiChildren
                If myChild.Name.ToUpper = "FRMTABELAS" Then
                    FrmTabelas.Close()
                End If
            Next myChild
            FrmTabelas.MdiParent = Me
            FrmTabelas.Tag = "TBCAUSAS"
            FrmTabelas.Show()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Closing any open FrmTabelas first means an open causes table is replaced by the solutions
    ''' table, not shown alongside it.
    ''' </summary>
    Private Sub SoluçõesDeDanosDefeitosPadrãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SoluçõesDeDanosDefeitosPadrãoToolStripMenuItem.Click
        If PodeAcessar("TBSOLUCOES", True) Then
            Dim myChild As Form
            For Each myChild In Me.MdiChildren
                If myChild.Name.ToUpper = "FRMTABELAS" Then
                    FrmTabelas.Close()
                End If
            Next myChild
            FrmTabelas.MdiParent = Me
            FrmTabelas.Tag = "TBSOLUCOES"
            FrmTabelas.Show()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub
End Class
