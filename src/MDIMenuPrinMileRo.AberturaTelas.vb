Partial Public Class MDIMenuPrinMileRo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens a screen as a child of this window, as the menu's own handlers do: PodeAcessar(pNome)
    ''' first; with a pTag the screen already open is closed, so that the next one loads with the new
    ''' Tag; then MdiParent = Me and Show. pTela gives the default instance after that close.
    ''' </summary>
    Private Sub abreTela(ByVal pNome As String, ByVal pTela As Func(Of Form), Optional ByVal pTag As String = Nothing)
        ' PodeAcessar is asked with the screen's name before pTela runs. A denied user therefore
        ' gets only the message, and no instance of the screen is read, created or loaded.
        If Not PodeAcessar(pNome, True) Then
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' Any pTag that is not Nothing forces a fresh screen, and the empty string counts. The
        ' open one is closed even when it already has the same Tag. Without a pTag, an open screen
        ' is kept and shown again with whatever Tag and data it already holds.
        If pTag IsNot Nothing Then
            ' Children are matched by Name against pNome, with case ignored, so pNome must be the
            ' form's own Name; a pNome that matches no child closes nothing. Example: frmImpServ
            ' is open with OS-TECNICO and the menu asks for OS-CLIENTE, so it is closed here and
            ' the instance below loads with the new report.
            For Each f As Form In Me.MdiChildren
                If f.Name.ToUpper = pNome.ToUpper Then f.Close()
            Next
        End If
        ' pTela is a function, not a form, so the default instance is read only now, after the
        ' close above. Reading a VB default instance once the old form is disposed gives a new
        ' form. Reading it before the close would have handed back the form being closed.
        Dim Tela As Form = pTela()
        Tela.MdiParent = Me
        ' The Tag is set before Show. A form whose Load reads its Tag, as FrmTabelas_Load does,
        ' therefore already sees the new value.
        If pTag IsNot Nothing Then Tela.Tag = pTag
        Tela.Show()
    End Sub

    ''' <summary>A product listing of frmImp (pTitulo picks it): active products, every kind, layout pArquivo.</summary>
    Private Sub imprimeProdutos(ByVal pTitulo As String, ByVal pArquivo As String)
        ' Only the title and the layout file change from one listing to the next. lblStatus and
        ' lblCod1 get the same values on every call.
        frmImp.Text = pTitulo
        frmImp.lblNomeRpt.Text = pArquivo
        frmImp.lblStatus.Text = "1"
        frmImp.lblCod1.Text = "4"
        ' frmImp is shown as a modal dialog owned by this window, not through abreTela. It is not
        ' an MDI child, and the menu waits until it closes.
        frmImp.Owner = Me
        frmImp.ShowDialog()
    End Sub

    ' Cadastros
    Private Sub UsuáriosFuncionáriosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UsuáriosFuncionáriosToolStripMenuItem.Click, CadastroToolStripMenuItem2.Click
        ' Each handler of this kind passes the form's Name and a lambda that reads its default
        ' instance. Items that share a handler, such as a menu item and a toolbar button, open the
        ' same screen the same way.
        abreTela("frmUsuario", Function() frmUsuario)
    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click, fornecedoresStripButton2.Click
        abreTela("frmFornecedores", Function() frmFornecedores)
    End Sub

    Private Sub VariaçõesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VariaçõesToolStripMenuItem.Click
        abreTela("frmVariacoes", Function() frmVariacoes)
    End Sub

    Private Sub EncargosCustosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EncargosCustosToolStripMenuItem.Click, tsEncargos.Click
        abreTela("frmEncargos", Function() frmEncargos)
    End Sub

    Private Sub LotesDeProdutosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LotesDeProdutosToolStripMenuItem.Click
        abreTela("frmLotes", Function() frmLotes)
    End Sub

    Private Sub CadastroDeServiçosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CadastroDeServiçosToolStripMenuItem.Click
        abreTela("frmCodServicos", Function() frmCodServicos)
    End Sub

    Private Sub ToolStripMenuItem33_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem33.Click
        abreTela("frmEncargosservicos", Function() frmEncargosservicos)
    End Sub

    Private Sub tstChk_Click(sender As Object, e As EventArgs) Handles tstChk.Click
        abreTela("frmItenschk", Function() frmItenschk)
    End Sub

    Private Sub ToolStripMenuItem34_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem34.Click
        abreTela("frmItensencontrados", Function() frmItensencontrados)
    End Sub

    Private Sub ChecklistToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChecklistToolStripMenuItem.Click
        abreTela("frmOrdemServicochk", Function() frmOrdemServicochk)
    End Sub

    Private Sub tsStatus_Click(sender As Object, e As EventArgs) Handles tsStatus.Click
        abreTela("frmStatus", Function() frmStatus)
    End Sub

    Private Sub MotivosDeNãoAprovaçãoOrçamentoServiçosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MotivosDeNãoAprovaçãoOrçamentoServiçosToolStripMenuItem.Click
        abreTela("frmMotivosnaprov", Function() frmMotivosnaprov)
    End Sub

    Private Sub HoráriosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HoráriosToolStripMenuItem.Click
        abreTela("frmHorarios", Function() frmHorarios)
    End Sub

    Private Sub ToolStripMenuItem36_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem36.Click
        abreTela("frmcondicoespgto", Function() frmcondicoespgto)
    End Sub

    Private Sub FormasDePagamentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FormasDePagamentoToolStripMenuItem.Click
        abreTela("frmFormaefetivapg", Function() frmFormaefetivapg)
    End Sub

    Private Sub ConfigurarFormasDePagamentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfigurarFormasDePagamentoToolStripMenuItem.Click
        abreTela("frmFormapgtoitens", Function() frmFormapgtoitens)
    End Sub

    Private Sub ToolStripMenuItem37_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem37.Click
        abreTela("frmcodcontabil", Function() frmcodcontabil)
    End Sub

    Private Sub tstTipoDoc_Click(sender As Object, e As EventArgs) Handles tstTipoDoc.Click
        abreTela("frmTipodocumento", Function() frmTipodocumento)
    End Sub

    ''' <summary>The countries have no screen of their own: the search lists them.</summary>
    Private Sub TabelaDePaísesBACENToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TabelaDePaísesBACENToolStripMenuItem.Click
        ' The search dialog reads its Tag to know which table to list. Being modal, it keeps this
        ' window blocked until it closes.
        FrmConsulta.Owner = Me
        FrmConsulta.Tag = "TBPAISES"
        FrmConsulta.ShowDialog()
    End Sub

    ' Movimentos
    Private Sub OSToolStripButton_Click(sender As Object, e As EventArgs) Handles OSToolStripButton.Click
        ' The toolbar button only calls the menu item's handler with the same arguments, so the
        ' target sees this button, not the menu item, as its sender.
        ToolStripMenuItem56_Click(sender, e)
    End Sub

    Private Sub LaudosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LaudosToolStripMenuItem.Click
        ToolStripMenuItem21_Click(sender, e)
    End Sub

    Private Sub ChamadosACampoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChamadosACampoToolStripMenuItem.Click, ChamadosACampoHelpDeskToolStripMenuItem.Click, ToolStripButton1.Click
        abreTela("frmChamados", Function() frmChamados)
    End Sub

    Private Sub ContratosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContratosToolStripMenuItem.Click
        abreTela("frmClientecontratos", Function() frmClientecontratos)
    End Sub

    ''' <summary>The schedule's code box is hidden: a new booking starts with "&lt;AUT&gt;".</summary>
    Private Sub AgendaDeServiçosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AgendaDeServiçosToolStripMenuItem.Click, tsAgenda.Click
        ' The lambda runs on every click, after the access check. Touching frmAgenda.txtCodigo
        ' creates the default instance if there is none, so the code is set before Load. On a
        ' schedule already open, the code box is reset to <AUT> as well.
        abreTela("frmAgenda", Function()
                                  frmAgenda.txtCodigo.Text = "<AUT>"
                                  Return frmAgenda
                              End Function)
    End Sub

    Private Sub SaídasVendasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaídasVendasToolStripMenuItem.Click
        ' The empty Tag makes each click close an open sale screen, with whatever was typed in it,
        ' and show a new one.
        abreTela("frmSaidaEstoque", Function() frmSaidaEstoque, "")
    End Sub

    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        abreTela("frmConsultaPrecos", Function() frmConsultaPrecos)
    End Sub

    Private Sub LançarComissõesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LançarComissõesToolStripMenuItem.Click
        abreTela("frmLancarComissoes", Function() frmLancarComissoes)
    End Sub

    Private Sub EntradasComprasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EntradasComprasToolStripMenuItem.Click, ToolStripButton4.Click
        abreTela("frmEntradaestoque", Function() frmEntradaestoque)
    End Sub

    Private Sub ProdutosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProdutosToolStripMenuItem.Click
        ToolStripMenuItem66_Click(sender, e)
    End Sub

    Private Sub AvisosDeBaixaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AvisosDeBaixaToolStripMenuItem.Click
        abreTela("frmAvisodebaixa", Function() frmAvisodebaixa)
    End Sub

    Private Sub EtiquetasComCódigoDeBarrasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EtiquetasComCódigoDeBarrasToolStripMenuItem.Click
        abreTela("frmImpEtiquetasBarras", Function() frmImpEtiquetasBarras)
    End Sub

    Private Sub ConfiguraçãoDeEtiquetasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfiguraçãoDeEtiquetasToolStripMenuItem.Click
        abreTela("frmEtiquetas", Function() frmEtiquetas)
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click, PedidosCotaçãoPorPeríodoToolStripMenuItem.Click
        ' Both the button and the period menu item end in the quote-request handler, and each
        ' passes itself as the sender.
        PedidoCotaçãoDePreçosToolStripMenuItem_Click(sender, e)
    End Sub

    ' Financeiro
    Private Sub AberturaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AberturaToolStripMenuItem.Click
        abreTela("frmcaixaabertura", Function() frmcaixaabertura)
    End Sub

    Private Sub MovimentaçãoManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MovimentaçãoManualToolStripMenuItem.Click, ToolStripButton3.Click
        abreTela("frmcaixamovimento", Function() frmcaixamovimento)
    End Sub

    Private Sub FechamentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FechamentoToolStripMenuItem.Click
        abreTela("frmcaixafechamento", Function() frmcaixafechamento)
    End Sub

    Private Sub MonitoramentoDeVendasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MonitoramentoDeVendasToolStripMenuItem.Click
        ToolStripButtonMonitora_Click(sender, e)
    End Sub

    Private Sub CadastroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CadastroToolStripMenuItem.Click
        ' As with sales, the empty Tag gives a fresh receivables screen on each click.
        abreTela("frmContasAReceber", Function() frmContasAReceber, "")
    End Sub

    Private Sub ConsultaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConsultaToolStripMenuItem.Click
        ' Here the Tag names a table, and reopening is what makes the new instance load with it.
        abreTela("frmConsultaContasAReceber", Function() frmConsultaContasAReceber, "TBCONTASARECEBER")
    End Sub

    ' Relatórios: frmImpServ, frmImpCaixa and frmImp take the report from their Tag or title
    Private Sub RelatoriosServicos_Click(sender As Object, e As EventArgs) Handles EntradasNoPeríodoToolStripMenuItem.Click, OrdensDeServiçoPorTécnicoToolStripMenuItem.Click,
            OrdensDeServiçoPorClienteToolStripMenuItem.Click, RelaçãoDeOSsSintéticoToolStripMenuItem.Click, RelaçãoDeOSsSintéticoComCustoToolStripMenuItem.Click,
            RelaçãoDeOSsAnalíticoToolStripMenuItem.Click, ProdutosPeçasUtilizadosEmServiçosOSsToolStripMenuItem.Click, graficodeentradas.Click,
            GráficoEntradasXSaídasToolStripMenuItem.Click, VendasLucroObtidoToolStripMenuItem.Click, VendasLucroObtidoPorClienteToolStripMenuItem.Click,
            VendasLucroObtidoPorProdutoToolStripMenuItem.Click, VendasLucroObtidoPorVendedorToolStripMenuItem.Click,
            VendaLucroObtidoPorDepartamentoToolStripMenuItem.Click, VendaLucroObtidoPorGrupoToolStripMenuItem.Click
        ' Relatorio starts empty, so a sender with no Case below still opens frmImpServ, with an
        ' empty Tag. Some values are short codes and others are full titles; frmImpServ gets them
        ' unchanged.
        Dim Relatorio As String = ""
        ' sender is read late-bound by its Name. Renaming a menu item in the designer takes it out
        ' of every Case below, and its report screen then opens with the empty Tag.
        Select Case sender.Name
            Case "EntradasNoPeríodoToolStripMenuItem" : Relatorio = "OS-ENTRADAS"
            Case "OrdensDeServiçoPorTécnicoToolStripMenuItem" : Relatorio = "OS-TECNICO"
            Case "OrdensDeServiçoPorClienteToolStripMenuItem" : Relatorio = "OS-CLIENTE"
            Case "RelaçãoDeOSsSintéticoToolStripMenuItem" : Relatorio = "OS-SINTÉTICO"
            Case "RelaçãoDeOSsSintéticoComCustoToolStripMenuItem" : Relatorio = "OS-SINTÉTICO-CUSTO"
            Case "RelaçãoDeOSsAnalíticoToolStripMenuItem" : Relatorio = "Relação de Ordem de Serviços - Analítico"
            Case "ProdutosPeçasUtilizadosEmServiçosOSsToolStripMenuItem" : Relatorio = "Produtos usados em OSs"
            Case "graficodeentradas" : Relatorio = "OS-ENTRADAS-GRAF"
            Case "GráficoEntradasXSaídasToolStripMenuItem" : Relatorio = "OS-ENTRADAS-X-SAIDAS-GRAF"
            Case "VendasLucroObtidoToolStripMenuItem" : Relatorio = "VENDAS - LUCRO OBTIDO"
            Case "VendasLucroObtidoPorClienteToolStripMenuItem" : Relatorio = "VENDAS - LUCRO OBTIDO POR CLIENTE"
            Case "VendasLucroObtidoPorProdutoToolStripMenuItem" : Relatorio = "VENDAS - LUCRO OBTIDO POR PRODUTO"
            Case "VendasLucroObtidoPorVendedorToolStripMenuItem" : Relatorio = "VENDAS - LUCRO OBTIDO POR VENDEDOR"
            Case "VendaLucroObtidoPorDepartamentoToolStripMenuItem" : Relatorio = "VENDAS - LUCRO OBTIDO POR DEPARTAMENTO"
            Case "VendaLucroObtidoPorGrupoToolStripMenuItem" : Relatorio = "VENDAS - LUCRO OBTIDO POR GRUPO"
        End Select
        ' Relatorio is never Nothing, so each click closes an open frmImpServ, whatever report it
        ' had, and opens a new one with this Tag.
        abreTela("frmImpServ", Function() frmImpServ, Relatorio)
    End Sub

    Private Sub MovimentoDoCaixaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MovimentoDoCaixaToolStripMenuItem.Click
        ' The same frmImpCaixa serves both cash reports, told apart only by the Tag. Switching
        ' between the two items closes the open one.
        abreTela("frmImpCaixa", Function() frmImpCaixa, "Movimento do Caixa")
    End Sub

    Private Sub ToolStripMenuItem42_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem42.Click
        abreTela("frmImpCaixa", Function() frmImpCaixa, "Caixa Diário")
    End Sub

    Private Sub ContasAPagarReceberToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContasAPagarReceberToolStripMenuItem.Click
        abreTela("frmImpContas", Function() frmImpContas)
    End Sub

    Private Sub LotesDeProdutosvalidadeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LotesDeProdutosvalidadeToolStripMenuItem.Click
        abreTela("frmImpLotes", Function() frmImpLotes)
    End Sub

    Private Sub ToolStripMenuItem39_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem39.Click
        abreTela("frmImpTabelas", Function() frmImpTabelas)
    End Sub

    Private Sub ToolStripMenuItem43_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem43.Click
        abreTela("frmImpEtiquetasOS", Function() frmImpEtiquetasOS)
    End Sub

    Private Sub TesteImpressãoSerialToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TesteImpressãoSerialToolStripMenuItem.Click
        abreTela("frmImpSerial", Function() frmImpSerial)
    End Sub

    Private Sub RelatoriosProdutos_Click(sender As Object, e As EventArgs) Handles ListagemGeralDeProdutosToolStripMenuItem.Click, TabelaDePreçosToolStripMenuItem.Click,
            TabelaDePreçosGeralToolStripMenuItem.Click, EstoqueToolStripMenuItem1.Click, AtualizaçãoDeEstoqueToolStripMenuItem.Click,
            ProdutosPendentesEmOSsToolStripMenuItem.Click, TabelaDePreçosDeServiçosToolStripMenuItem.Click
        ' There is no Case Else, so a sender whose Name is not listed does nothing at all.
        Select Case sender.Name
            Case "ListagemGeralDeProdutosToolStripMenuItem" : imprimeProdutos("Tabela de Produtos", "m_produtos_geral.rdlc")
            Case "TabelaDePreçosToolStripMenuItem" : imprimeProdutos("Tabela de Preços ", "m_precos-produtos.rdlc")
            Case "TabelaDePreçosGeralToolStripMenuItem" : imprimeProdutos("Tabela de Preços Geral", "m_precos-produtos2.rdlc")
            Case "EstoqueToolStripMenuItem1" : imprimeProdutos("Tabela de Produtos - Estoque Financeiro", "m_estoque-financeiro.rdlc")
            Case "AtualizaçãoDeEstoqueToolStripMenuItem" : imprimeProdutos("Atualização de Estoque/Inventário", "m_inventario.rdlc")
            Case "ProdutosPendentesEmOSsToolStripMenuItem" : imprimeProdutos("Produtos necessários para conclusão de OSs", "m_produtos-pendentes-os.rdlc")
            Case "TabelaDePreçosDeServiçosToolStripMenuItem" : imprimeProdutos("TABELA DE PREÇOS DE SERVIÇOS", "m_precos-servicos.rdlc")
        End Select
    End Sub

    Private Sub CadastroDeListagensERelatóriosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CadastroDeListagensERelatóriosToolStripMenuItem.Click
        ' No Tag is passed, so an open FrmRelatorios is kept and shown again rather than reloaded.
        abreTela("FrmRelatorios", Function() FrmRelatorios)
    End Sub

    ' Utilitários
    Private Sub ToolStripMenuItem44_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem44.Click
        ' Access is checked here instead of through abreTela, which would make the form an MDI
        ' child; ShowDialog does not accept an MDI child.
        If PodeAcessar("frmParametros", True) Then
            frmParametros.Owner = Me
            frmParametros.ShowDialog()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub GruposDeUsuáriosPermissõesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GruposDeUsuáriosPermissõesToolStripMenuItem.Click
        abreTela("frmGrupousuarios", Function() frmGrupousuarios)
    End Sub

    Private Sub TelasDoSistemaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TelasDoSistemaToolStripMenuItem.Click
        abreTela("frmFormularios", Function() frmFormularios)
    End Sub

    Private Sub ConsultarLogDeAuditoriaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConsultarLogDeAuditoriaToolStripMenuItem.Click
        ' The empty Tag makes every opening of the audit log a new instance, so its Load runs
        ' again.
        abreTela("frmConsultaLog", Function() frmConsultaLog, "")
    End Sub

    Private Sub baixarArquivoFTP_Click(sender As Object, e As EventArgs) Handles baixarArquivoFTP.Click
        abreTela("frmRestoreFTP", Function() frmRestoreFTP)
    End Sub

    Private Sub ToolStripMenuItem45_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem45.Click
        abreTela("frmNavegadorWhatsApp", Function() frmNavegadorWhatsApp)
    End Sub

    Private Sub ToolStripMenuItem48_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem48.Click
        abreTela("frmWhatsAppConfig", Function() frmWhatsAppConfig)
    End Sub

    Private Sub ToolStripMenuItem46_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem46.Click
        abreTela("frmTelegram", Function() frmTelegram)
    End Sub

    ''' <summary>frmSMS reads its Owner to know what it sends: from here, a message typed by the user.</summary>
    Private Sub ToolStripMenuItem47_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem47.Click
        ' Without access, nothing happens here: unlike the parameters item, no message is shown.
        If PodeAcessar("frmSMS", True) Then
            frmSMS.Owner = Me
            frmSMS.ShowDialog()
        End If
    End Sub

    Private Sub ToolStripMenuItem49_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem49.Click
        abreTela("frmPortaModem", Function() frmPortaModem)
    End Sub

    Private Sub ToolStripMenuItem51_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem51.Click
        abreTela("frmNavegadorImei", Function() frmNavegadorImei)
    End Sub

    Private Sub ToolStripMenuItem54_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem54.Click
        abreTela("frmAjudaContextual", Function() frmAjudaContextual)
    End Sub

    Private Sub tsbCalc_Click(sender As Object, e As EventArgs) Handles tsbCalc.Click, ToolStripMenuItem69.Click
        Try
            ' When calc.exe cannot be started, Process.Start throws, and the catch turns any such
            ' exception into a message.
            Process.Start("calc.exe")
        Catch ex As Exception
            MsgBox("Calculadora não encontrada nesta estação", MsgBoxStyle.Exclamation, Me.Text)
        End Try
    End Sub

    ' Janelas and Ajuda
    Private Sub MenuCentralToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuCentralToolStripMenuItem.Click
        ' The central menu and the release notes skip abreTela, so there is no access check and no
        ' forced reopening; an open one is just shown again.
        frmMenuAlternativo.MdiParent = Me
        frmMenuAlternativo.Show()
    End Sub

    Private Sub AlertasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlertasToolStripMenuItem.Click
        abreTela("frmAlertas", Function() frmAlertas)
    End Sub

    Private Sub NotasDeVersãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NotasDeVersãoToolStripMenuItem.Click
        frmNotasVersao.MdiParent = Me
        frmNotasVersao.Show()
    End Sub

    Private Sub VídeosTutoriaisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VídeosTutoriaisToolStripMenuItem.Click
        abreTela("frmvideotutoriais", Function() frmvideotutoriais)
    End Sub

    Private Sub RegistrarSeuSistemaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RegistrarSeuSistemaToolStripMenuItem.Click
        abreTela("frmRegistro", Function() frmRegistro)
    End Sub

    Private Sub ToolStripMenuItem55_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem55.Click
        abreTela("frmInformaPgto", Function() frmInformaPgto)
    End Sub

    Private Sub tsComprar_Click(sender As Object, e As EventArgs) Handles tsComprar.Click
        abreTela("frmLinkVenda", Function() frmLinkVenda)
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        ToolStripMenuItem65_Click(sender, e)
    End Sub

    ''' <summary>
    ''' With the daily cash optional, the cash of the day pData is opened by itself when it has none
    ''' yet: this station, the logged user as operator and supervisor, the initial balances the final
    ''' ones of the last cash closed.
    ''' </summary>
    Private Sub abreCaixaAutomaticamente(ByVal pData As String)
        Dim Caixa As New clnCaixaAbertura
        ' The lookup is by opening date only. Once any cash has that dataabertura, whatever its
        ' station or number, nothing is created.
        Caixa.Buscar("dataabertura", FormatoDataSql(pData))
        If Caixa.NumRegistros > 0 Then Exit Sub
        Dim Ultimo As New clnCaixaAbertura
        ' Only closed cashes count. With cashes 3 and 7 closed and 8 still open, Id is 7, and the
        ' new cash starts from 7's final balances.
        Dim Id As Integer = New clsDados().RetornarNumero("select max(idcaixa) from cat.tbcaixa where datafechamento is not null")
        ' With no closed cash (Id not above zero), Ultimo is never looked up, and the initial
        ' balances below are whatever a fresh clnCaixaAbertura holds.
        If Id > 0 Then Ultimo.Buscar("idcaixa", Id)
        ' The cash number is always "1", and the station is recorded by its host name.
        Caixa.numerocaixa = "1"
        Caixa.idcomputador = ObtemIP.ObtemHostName
        ' pData must be text that CDate can read, or the cast throws before Gravar. .Date keeps
        ' only the day. The time goes into horarioabertura as 24-hour text, for example 14:05:09.
        Caixa.dataabertura = CDate(pData).Date
        Caixa.horarioabertura = Now.ToString("HH:mm:ss")
        ' The same logged user code fills both operator and supervisor.
        Caixa.operadorabertura = varCodUsuario
        Caixa.supervisorabertura = varCodUsuario
        ' Each of the four initial balances copies the matching final one. The total is therefore
        ' carried over as stored, not summed again from the three parts.
        Caixa.saldoinicialdinheiro = Ultimo.saldofinaldinheiro
        Caixa.saldoinicialcheque = Ultimo.saldofinalcheque
        Caixa.saldoinicialoutros = Ultimo.saldofinaloutros
        Caixa.saldoinicialtotal = Ultimo.saldofinaltotal
        Caixa.Gravar()
    End Sub

    ''' <summary>The FREE edition shows the maker's offer (frmBanners) over this window.</summary>
    Private Sub abreProp()
        ' Show, not ShowDialog: the offer stays above the window that owns it while the user keeps
        ' working, and it closes with that window.
        frmBanners.Owner = Me
        frmBanners.Show()
    End Sub

    ''' <summary>
    ''' True when the licence server no longer confirms the purchase of the registered key. Without a
    ''' registered key (FREE) there is no purchase to ask about. The day of the check is kept (Datachk).
    ''' </summary>
    Private Function cancelouCompra() As Boolean
        ' The check date is saved before the server is asked. If the call below fails or throws,
        ' today already counts as checked.
        My.Settings.Datachk = Date.Today
        My.Settings.Save()
        configPerf()
        ' An empty or blank key returns False before the server is called.
        If vChaveProduto.Trim = "" Then Return False
        ' Registrar's answer is taken as text. Any non-empty answer, even a blank one, means the
        ' purchase is no longer confirmed; only an empty answer keeps it.
        Return ServidorLicencas.Registrar(vChaveProduto, vNomeRazao, vperfil, vVersao) <> ""
    End Function

    ''' <summary>Records in the database (tbparametros) that its version is this program's one.</summary>
    Private Sub AtualizaVersaoBanco()
        Dim Dados As New clsDados
        ' @p0 is given once and fills both versaosistema and versaobanco. Only the row with
        ' idparametro = 1 is touched, and the log and message below follow whether or not that row
        ' exists.
        Dados.ExecutarComando("update cat.tbparametros set versaosistema = @p0, versaobanco = @p0 where idparametro = 1", vVersao)
        gravaLog(vUsuario, vOperador, Me.Name, "Atualizar Versão do Banco de Dados", OpLogAcao.outro, "Versão " & vVersao, 0, Nothing, Nothing, "tbparametros")
        MsgBox("Banco de dados na versão " & vVersao, MsgBoxStyle.Information, "Atualizar Versão do Banco de Dados")
    End Sub

    ''' <summary>
    ''' Deletes every record of the movements and of the people; pRadical deletes the products and
    ''' their tables as well. Users, parameters and the fiscal tables stay.
    ''' </summary>
    Private Sub zerarBase(ByVal pRadical As Boolean)
        ' The tables are one space-separated list, and each name gets the cat. prefix when
        ' deleted. The list must keep single spaces between names, because a double space would
        ' give an empty name.
        Dim Tabelas As String = "tbagenda tbavisodebaixa tbcaixa tbcaixadetalhes tbcaixamovimento tbchamados tbchamadositens tbclientecontatos " &
            "tbclientecontratoitens tbclientecontratos tbclientereferencias tbclientes tbcomissoes tbcontacorrente tbecfcupom tbecfcupomitem " &
            "tbemprestimos tbemprestimositens tbentradaestoque tbentradaestoquefaturas tbentradaestoqueprodutos tbetiquetastmp tbfornecedorcontatos " &
            "tbfornecedores tbhistorico tblog tblogregistro tbnfeitens tbnfetransporte tbnfevolumes tborcamentos tborcamentosfpg tborcamentositens " &
            "tborcamentosserv tborcamentosservfpg tborcamentosservitens tborcamentosservprod tbos tbosadiantamentosfpg tboschk tboscliente " &
            "tbosintervencoes tbospreventivas tbpedidos tbpedidosprodutos tbvales"
        ' The leading space keeps the two lists apart. Without it, tbvales and tbprodutos would
        ' join into the single name tbvalestbprodutos.
        If pRadical Then
            Tabelas &= " tbprodutos tbprodutoscofins tbprodutosencargos tbprodutosgrade tbprodutosicms tbprodutosipi tbprodutoskit tbprodutospis " &
                "tbprodutosvariacoes tbgrupoproduto tbgrupoprodutosencargos tbsubgrupoproduto tbdepartamento tbfabricante tbmarcamodelo tblotes " &
                "tbvariacoes tbvariacoesitens tbcores tbtamanho"
        End If
        Dim Dados As New clsDados
        ' Split yields one name per table, so each table gets exactly one delete, in list order.
        For Each Tabela As String In Tabelas.Split(" "c)
            ' Each delete has no where clause, so the whole table is emptied. An exception from
            ' ExecutarComando ends the loop and skips the log and the message below.
            Dados.ExecutarComando("delete from cat." & Tabela)
        Next
        ' The log is written only once every delete has run, and its detail says whether the
        ' deletion was radical.
        gravaLog(vUsuario, vOperador, Me.Name, "Zerar Base de Dados", OpLogAcao.outro, If(pRadical, "Exclusão radical", "Exclusão dos movimentos"), 0, Nothing, Nothing, "")
        MsgBox("Base de dados zerada", MsgBoxStyle.Information, "Zerar Base de Dados")
    End Sub

End Class
