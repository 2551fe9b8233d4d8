Partial Class MDIMenuPrinMileRo
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents clientesToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents produtosToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CascadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileVerticalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileHorizontalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem

    Private Shared Function Item(ByVal pNome As String, ByVal pTexto As String) As ToolStripMenuItem
        Return New ToolStripMenuItem(pTexto) With {.Name = pNome}
    End Function

    Private Shared Function Botao(ByVal pNome As String, ByVal pTexto As String, ByVal pImagem As Image) As ToolStripButton
        Return New ToolStripButton(pTexto, pImagem) With {.Name = pNome, .ToolTipText = pTexto, .TextImageRelation = TextImageRelation.ImageAboveText}
    End Function

    Private Shared Function Rotulo(ByVal pNome As String, Optional ByVal pTexto As String = "") As ToolStripStatusLabel
        Return New ToolStripStatusLabel(pTexto) With {.Name = pNome}
    End Function

    ''' <summary>
    ''' The main window: the menus (Cadastros, Movimentos, Financeiro, Relatórios, Utilitários,
    ''' Janelas with the list of open windows, Ajuda), the toolbar with the most used screens, the
    ''' status bar that configStatus fills, PictureBox2 (hidden, where carregaFundo loads the
    ''' background photo) and ProgressBar1.
    ''' </summary>
    Private Sub InitializeComponent()
        MenuStrip = New MenuStrip With {.Name = "MenuStrip"}
        ToolStrip = New ToolStrip With {.Name = "ToolStrip", .ImageScalingSize = New Size(32, 32)}
        StatusStrip = New StatusStrip With {.Name = "StatusStrip"}
        PictureBox2 = New PictureBox With {.Name = "PictureBox2", .Visible = False}
        ProgressBar1 = New ProgressBar With {.Name = "ProgressBar1", .Dock = DockStyle.Bottom, .Height = 12, .Visible = False}

        ' Cadastros
        ToolStripMenuItem28 = Item("ToolStripMenuItem28", "&Cadastros")
        ToolStripMenuItem10 = Item("ToolStripMenuItem10", "&Clientes")
        ToolStripMenuItem11 = Item("ToolStripMenuItem11", "&Fornecedores")
        UsuáriosFuncionáriosToolStripMenuItem = Item("UsuáriosFuncionáriosToolStripMenuItem", "&Usuários/Funcionários")
        ToolStripSeparator12 = New ToolStripSeparator
        ToolStripMenuItem66 = Item("ToolStripMenuItem66", "&Produtos")
        ToolStripMenuItem30 = Item("ToolStripMenuItem30", "Tabelas de Produtos")
        ToolStripMenuItem75 = Item("ToolStripMenuItem75", "Grupos de Produtos")
        ToolStripMenuItem12 = Item("ToolStripMenuItem12", "Sub-Grupos de Produtos")
        DepartamentosToolStripMenuItem = Item("DepartamentosToolStripMenuItem", "Departamentos")
        FabricantesToolStripMenuItem = Item("FabricantesToolStripMenuItem", "Fabricantes")
        MarcasModelosDeProdutosToolStripMenuItem = Item("MarcasModelosDeProdutosToolStripMenuItem", "Marcas/Modelos de Produtos")
        UnidadesDeMedidaToolStripMenuItem = Item("UnidadesDeMedidaToolStripMenuItem", "Unidades de Medida")
        CoresToolStripMenuItem = Item("CoresToolStripMenuItem", "Cores")
        TamanhosToolStripMenuItem = Item("TamanhosToolStripMenuItem", "Tamanhos")
        VariaçõesToolStripMenuItem = Item("VariaçõesToolStripMenuItem", "Variações")
        MétodosDeFormaçãoDePreçosToolStripMenuItem = Item("MétodosDeFormaçãoDePreçosToolStripMenuItem", "Métodos de Formação de Preços")
        EncargosCustosToolStripMenuItem = Item("EncargosCustosToolStripMenuItem", "Encargos/Custos")
        FormulasParaCalculoToolStripMenuItem = Item("FormulasParaCalculoToolStripMenuItem", "Fórmulas para Cálculo")
        AlmoxarifadosLocaisDeArmazenamentoDeProdutosToolStripMenuItem = Item("AlmoxarifadosLocaisDeArmazenamentoDeProdutosToolStripMenuItem", "Almoxarifados/Locais de Armazenamento de Produtos")
        LotesDeProdutosToolStripMenuItem = Item("LotesDeProdutosToolStripMenuItem", "Lotes de Produtos")
        ToolStripMenuItem30.DropDownItems.AddRange(New ToolStripItem() {ToolStripMenuItem75, ToolStripMenuItem12, DepartamentosToolStripMenuItem, FabricantesToolStripMenuItem,
            MarcasModelosDeProdutosToolStripMenuItem, UnidadesDeMedidaToolStripMenuItem, CoresToolStripMenuItem, TamanhosToolStripMenuItem, VariaçõesToolStripMenuItem,
            MétodosDeFormaçãoDePreçosToolStripMenuItem, EncargosCustosToolStripMenuItem, FormulasParaCalculoToolStripMenuItem,
            AlmoxarifadosLocaisDeArmazenamentoDeProdutosToolStripMenuItem, LotesDeProdutosToolStripMenuItem})
        ToolStripMenuItem32 = Item("ToolStripMenuItem32", "Tabelas de Serviços")
        CadastroDeServiçosToolStripMenuItem = Item("CadastroDeServiçosToolStripMenuItem", "Cadastro de Serviços")
        ToolStripMenuItem33 = Item("ToolStripMenuItem33", "Encargos sobre Serviços")
        ToolStripMenuItem67 = Item("ToolStripMenuItem67", "Preços hora técnica/Tipos de Bens/Equipamentos")
        DefeitosPToolStripMenuItem = Item("DefeitosPToolStripMenuItem", "Defeitos Padrão")
        CausasDeDanosPadrãoToolStripMenuItem = Item("CausasDeDanosPadrãoToolStripMenuItem", "Causas de Danos Padrão")
        SoluçõesDeDanosDefeitosPadrãoToolStripMenuItem = Item("SoluçõesDeDanosDefeitosPadrãoToolStripMenuItem", "Soluções de Danos/Defeitos Padrão")
        tstChk = Item("tstChk", "Itens de Checagem")
        ToolStripMenuItem34 = Item("ToolStripMenuItem34", "Itens Encontrados")
        ChecklistToolStripMenuItem = Item("ChecklistToolStripMenuItem", "Checklist")
        tsStatus = Item("tsStatus", "Status")
        MotivosDeNãoAprovaçãoOrçamentoServiçosToolStripMenuItem = Item("MotivosDeNãoAprovaçãoOrçamentoServiçosToolStripMenuItem", "Motivos de Não Aprovação (Orçamento Serviços)")
        HoráriosToolStripMenuItem = Item("HoráriosToolStripMenuItem", "Horários")
        ToolStripMenuItem32.DropDownItems.AddRange(New ToolStripItem() {CadastroDeServiçosToolStripMenuItem, ToolStripMenuItem33, ToolStripMenuItem67, DefeitosPToolStripMenuItem,
            CausasDeDanosPadrãoToolStripMenuItem, SoluçõesDeDanosDefeitosPadrãoToolStripMenuItem, tstChk, ToolStripMenuItem34, ChecklistToolStripMenuItem, tsStatus,
            MotivosDeNãoAprovaçãoOrçamentoServiçosToolStripMenuItem, HoráriosToolStripMenuItem})
        ToolStripMenuItem35 = Item("ToolStripMenuItem35", "Tabelas Financeiras")
        ToolStripMenuItem73 = Item("ToolStripMenuItem73", "Bancos")
        ToolStripMenuItem36 = Item("ToolStripMenuItem36", "Condições de Pagamento")
        FormasDePagamentoToolStripMenuItem = Item("FormasDePagamentoToolStripMenuItem", "Formas de Pagamento")
        ConfigurarFormasDePagamentoToolStripMenuItem = Item("ConfigurarFormasDePagamentoToolStripMenuItem", "Configurar Formas de Pagamento")
        ToolStripMenuItem37 = Item("ToolStripMenuItem37", "Códigos Contábeis")
        tstTipoDoc = Item("tstTipoDoc", "Tipos de Documento")
        tsEncargos = Item("tsEncargos", "Encargos")
        ToolStripMenuItem35.DropDownItems.AddRange(New ToolStripItem() {ToolStripMenuItem73, ToolStripMenuItem36, FormasDePagamentoToolStripMenuItem,
            ConfigurarFormasDePagamentoToolStripMenuItem, ToolStripMenuItem37, tstTipoDoc, tsEncargos})
        ToolStripMenuItem38 = Item("ToolStripMenuItem38", "Tabelas Gerais")
        RamosDeAtuaçãoToolStripMenuItem = Item("RamosDeAtuaçãoToolStripMenuItem", "Ramos de Atuação")
        ToolStripMenuItem71 = Item("ToolStripMenuItem71", "CEP")
        MunicípiosToolStripMenuItem = Item("MunicípiosToolStripMenuItem", "Municípios")
        ToolStripSeparator13 = New ToolStripSeparator
        IntegraçãoFiscalToolStripMenuItem = Item("IntegraçãoFiscalToolStripMenuItem", "Integração Fiscal")
        TabelaDeCFOPToolStripMenuItem1 = Item("TabelaDeCFOPToolStripMenuItem1", "Tabela de CFOP")
        TabelaDeEstadosToolStripMenuItem1 = Item("TabelaDeEstadosToolStripMenuItem1", "Tabela de Estados")
        TabelaDeIncidênciaDoIPIToolStripMenuItem = Item("TabelaDeIncidênciaDoIPIToolStripMenuItem", "Tabela de Incidência do IPI")
        TabelaDePaísesBACENToolStripMenuItem = Item("TabelaDePaísesBACENToolStripMenuItem", "Tabela de Países (BACEN)")
        TabelaDeGênerosDeProdutosServiçosToolStripMenuItem = Item("TabelaDeGênerosDeProdutosServiçosToolStripMenuItem", "Tabela de Gêneros de Produtos/Serviços")
        ToolStripSeparator14 = New ToolStripSeparator
        TabelaDeTributaçãoDoICMSCSTToolStripMenuItem = Item("TabelaDeTributaçãoDoICMSCSTToolStripMenuItem", "Tabela de Tributação do ICMS (CST)")
        TabelaDeTributaçãoDoIPICSTToolStripMenuItem = Item("TabelaDeTributaçãoDoIPICSTToolStripMenuItem", "Tabela de Tributação do IPI (CST)")
        TabelaDeTributaçãoDoPISCSTToolStripMenuItem = Item("TabelaDeTributaçãoDoPISCSTToolStripMenuItem", "Tabela de Tributação do PIS (CST)")
        TabelaDeTributaçãoDoCOFINSCSTToolStripMenuItem = Item("TabelaDeTributaçãoDoCOFINSCSTToolStripMenuItem", "Tabela de Tributação do COFINS (CST)")
        IntegraçãoFiscalToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {TabelaDeCFOPToolStripMenuItem1, TabelaDeEstadosToolStripMenuItem1,
            TabelaDeIncidênciaDoIPIToolStripMenuItem, TabelaDePaísesBACENToolStripMenuItem, TabelaDeGênerosDeProdutosServiçosToolStripMenuItem, ToolStripSeparator14,
            TabelaDeTributaçãoDoICMSCSTToolStripMenuItem, TabelaDeTributaçãoDoIPICSTToolStripMenuItem, TabelaDeTributaçãoDoPISCSTToolStripMenuItem,
            TabelaDeTributaçãoDoCOFINSCSTToolStripMenuItem})
        ToolStripMenuItem38.DropDownItems.AddRange(New ToolStripItem() {RamosDeAtuaçãoToolStripMenuItem, ToolStripMenuItem71, MunicípiosToolStripMenuItem,
            ToolStripSeparator13, IntegraçãoFiscalToolStripMenuItem})
        ToolStripSeparator15 = New ToolStripSeparator
        ToolStripMenuItem65 = Item("ToolStripMenuItem65", "&Sair")
        ToolStripMenuItem28.DropDownItems.AddRange(New ToolStripItem() {ToolStripMenuItem10, ToolStripMenuItem11, UsuáriosFuncionáriosToolStripMenuItem,
            ToolStripSeparator12, ToolStripMenuItem66, ToolStripMenuItem30, ToolStripMenuItem32, ToolStripMenuItem35, ToolStripMenuItem38, ToolStripSeparator15,
            ToolStripMenuItem65})

        ' Movimentos
        ToolStripMenuItem29 = Item("ToolStripMenuItem29", "&Movimentos")
        ToolStripMenuItem16 = Item("ToolStripMenuItem16", "Serviços")
        ToolStripMenuItem56 = Item("ToolStripMenuItem56", "Ordens de Serviço")
        ToolStripMenuItem21 = Item("ToolStripMenuItem21", "Consulta de Ordens de Serviço")
        ChamadosACampoToolStripMenuItem = Item("ChamadosACampoToolStripMenuItem", "Chamados a Campo")
        ContratosToolStripMenuItem = Item("ContratosToolStripMenuItem", "Contratos")
        AgendaDeServiçosToolStripMenuItem = Item("AgendaDeServiçosToolStripMenuItem", "Agenda de Serviços")
        ToolStripMenuItem16.DropDownItems.AddRange(New ToolStripItem() {ToolStripMenuItem56, ToolStripMenuItem21, ChamadosACampoToolStripMenuItem,
            ContratosToolStripMenuItem, AgendaDeServiçosToolStripMenuItem})
        ToolStripMenuItem17 = Item("ToolStripMenuItem17", "Vendas")
        PDVToolStripMenuItem = Item("PDVToolStripMenuItem", "PDV - Ponto de Venda")
        SaídasVendasToolStripMenuItem = Item("SaídasVendasToolStripMenuItem", "Saídas/Vendas")
        ToolStripMenuItem13 = Item("ToolStripMenuItem13", "Consulta de Preços")
        ToolStripSeparator16 = New ToolStripSeparator
        ToolStripMenuItem64 = Item("ToolStripMenuItem64", "Comissões e Vales")
        LançarComissõesToolStripMenuItem = Item("LançarComissõesToolStripMenuItem", "Lançar Comissões")
        ComissõesToolStripMenuItem = Item("ComissõesToolStripMenuItem", "Comissões")
        ValesToolStripMenuItem = Item("ValesToolStripMenuItem", "Vales")
        ToolStripMenuItem64.DropDownItems.AddRange(New ToolStripItem() {LançarComissõesToolStripMenuItem, ComissõesToolStripMenuItem, ValesToolStripMenuItem})
        ToolStripMenuItem17.DropDownItems.AddRange(New ToolStripItem() {PDVToolStripMenuItem, SaídasVendasToolStripMenuItem, ToolStripMenuItem13,
            ToolStripSeparator16, ToolStripMenuItem64})
        EstoqueToolStripMenuItem = Item("EstoqueToolStripMenuItem", "Estoque")
        ToolStripMenuItem72 = Item("ToolStripMenuItem72", "Compras")
        EntradasComprasToolStripMenuItem = Item("EntradasComprasToolStripMenuItem", "Entradas/Compras")
        PedidoCotaçãoDePreçosToolStripMenuItem = Item("PedidoCotaçãoDePreçosToolStripMenuItem", "Pedido/Cotação de Preços")
        ToolStripMenuItem72.DropDownItems.AddRange(New ToolStripItem() {EntradasComprasToolStripMenuItem, PedidoCotaçãoDePreçosToolStripMenuItem})
        ProdutosToolStripMenuItem = Item("ProdutosToolStripMenuItem", "Produtos")
        ProdutosToolStripMenuItem2 = Item("ProdutosToolStripMenuItem2", "Consulta de Produtos")
        AtualiToolStripMenuItem = Item("AtualiToolStripMenuItem", "Atualização de Estoque")
        ReajusteDePreçosToolStripMenuItem = Item("ReajusteDePreçosToolStripMenuItem", "Reajuste de Preços")
        AvisosDeBaixaToolStripMenuItem = Item("AvisosDeBaixaToolStripMenuItem", "Avisos de Baixa")
        ToolStripSeparator17 = New ToolStripSeparator
        EmpréstimosToolStripMenuItem = Item("EmpréstimosToolStripMenuItem", "Empréstimos")
        DevoluçãoDeItensToolStripMenuItem = Item("DevoluçãoDeItensToolStripMenuItem", "Devolução de Itens")
        ToolStripSeparator18 = New ToolStripSeparator
        ToolStripMenuItem60 = Item("ToolStripMenuItem60", "Etiquetas")
        EtiquetasComCódigoDeBarrasToolStripMenuItem = Item("EtiquetasComCódigoDeBarrasToolStripMenuItem", "Etiquetas com Código de Barras")
        ConfiguraçãoDeEtiquetasToolStripMenuItem = Item("ConfiguraçãoDeEtiquetasToolStripMenuItem", "Configuração de Etiquetas")
        ToolStripMenuItem60.DropDownItems.AddRange(New ToolStripItem() {EtiquetasComCódigoDeBarrasToolStripMenuItem, ConfiguraçãoDeEtiquetasToolStripMenuItem})
        EstoqueToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ToolStripMenuItem72, ProdutosToolStripMenuItem, ProdutosToolStripMenuItem2,
            AtualiToolStripMenuItem, ReajusteDePreçosToolStripMenuItem, AvisosDeBaixaToolStripMenuItem, ToolStripSeparator17, EmpréstimosToolStripMenuItem,
            DevoluçãoDeItensToolStripMenuItem, ToolStripSeparator18, ToolStripMenuItem60})
        ToolStripMenuItem29.DropDownItems.AddRange(New ToolStripItem() {ToolStripMenuItem16, ToolStripMenuItem17, EstoqueToolStripMenuItem})

        ' Financeiro
        ToolStripMenuItem31 = Item("ToolStripMenuItem31", "&Financeiro")
        CaixaToolStripMenuItem = Item("CaixaToolStripMenuItem", "Caixa")
        AberturaToolStripMenuItem = Item("AberturaToolStripMenuItem", "Abertura")
        MovimentaçãoManualToolStripMenuItem = Item("MovimentaçãoManualToolStripMenuItem", "Movimentação Manual")
        FechamentoToolStripMenuItem = Item("FechamentoToolStripMenuItem", "Fechamento")
        ToolStripSeparator19 = New ToolStripSeparator
        MonitoramentoDeVendasToolStripMenuItem = Item("MonitoramentoDeVendasToolStripMenuItem", "Monitoramento de Vendas")
        FluxoDeCaixaToolStripMenuItem = Item("FluxoDeCaixaToolStripMenuItem", "Fluxo de Caixa")
        CaixaToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {AberturaToolStripMenuItem, MovimentaçãoManualToolStripMenuItem, FechamentoToolStripMenuItem,
            ToolStripSeparator19, MonitoramentoDeVendasToolStripMenuItem, FluxoDeCaixaToolStripMenuItem})
        ContasAPagarToolStripMenuItem = Item("ContasAPagarToolStripMenuItem", "Contas a Pagar")
        CadastroToolStripMenuItem1 = Item("CadastroToolStripMenuItem1", "Cadastro")
        ConsultaToolStripMenuItem1 = Item("ConsultaToolStripMenuItem1", "Consulta")
        ContasAPagarToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {CadastroToolStripMenuItem1, ConsultaToolStripMenuItem1})
        ContasAReceberToolStripMenuItem = Item("ContasAReceberToolStripMenuItem", "Contas a Receber")
        CadastroToolStripMenuItem = Item("CadastroToolStripMenuItem", "Cadastro")
        ConsultaToolStripMenuItem = Item("ConsultaToolStripMenuItem", "Consulta")
        ContasAReceberToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {CadastroToolStripMenuItem, ConsultaToolStripMenuItem})
        ToolStripSeparator20 = New ToolStripSeparator
        ReciboAvulsoToolStripMenuItem = Item("ReciboAvulsoToolStripMenuItem", "Recibo Avulso")
        ToolStripMenuItem31.DropDownItems.AddRange(New ToolStripItem() {CaixaToolStripMenuItem, ContasAPagarToolStripMenuItem, ContasAReceberToolStripMenuItem,
            ToolStripSeparator20, ReciboAvulsoToolStripMenuItem})

        ' Relatórios
        ToolStripMenuItem8 = Item("ToolStripMenuItem8", "&Relatórios")
        CopyToolStripMenuItem = Item("CopyToolStripMenuItem", "Cadastros e Tabelas")
        ToolStripMenuItem39 = Item("ToolStripMenuItem39", "Tabelas")
        OrdensDeServiçoToolStripMenuItem = Item("OrdensDeServiçoToolStripMenuItem", "Ordens de Serviço")
        EntradasNoPeríodoToolStripMenuItem = Item("EntradasNoPeríodoToolStripMenuItem", "Entradas no Período")
        OrdensDeServiçoPorTécnicoToolStripMenuItem = Item("OrdensDeServiçoPorTécnicoToolStripMenuItem", "Ordens de Serviço por Técnico")
        OrdensDeServiçoPorClienteToolStripMenuItem = Item("OrdensDeServiçoPorClienteToolStripMenuItem", "Ordens de Serviço por Cliente")
        RelaçãoDeOSsSintéticoToolStripMenuItem = Item("RelaçãoDeOSsSintéticoToolStripMenuItem", "Relação de OSs - Sintético")
        RelaçãoDeOSsSintéticoComCustoToolStripMenuItem = Item("RelaçãoDeOSsSintéticoComCustoToolStripMenuItem", "Relação de OSs - Sintético com Custo")
        RelaçãoDeOSsAnalíticoToolStripMenuItem = Item("RelaçãoDeOSsAnalíticoToolStripMenuItem", "Relação de OSs - Analítico")
        ProdutosPeçasUtilizadosEmServiçosOSsToolStripMenuItem = Item("ProdutosPeçasUtilizadosEmServiçosOSsToolStripMenuItem", "Produtos/Peças Utilizados em Serviços (OSs)")
        ProdutosPendentesEmOSsToolStripMenuItem = Item("ProdutosPendentesEmOSsToolStripMenuItem", "Produtos Pendentes em OSs")
        LaudosToolStripMenuItem = Item("LaudosToolStripMenuItem", "Laudos")
        ToolStripSeparator21 = New ToolStripSeparator
        graficodeentradas = Item("graficodeentradas", "Gráfico de Entradas")
        GráficoEntradasXSaídasToolStripMenuItem = Item("GráficoEntradasXSaídasToolStripMenuItem", "Gráfico Entradas x Saídas")
        ToolStripMenuItem43 = Item("ToolStripMenuItem43", "Etiquetas de OS")
        OrdensDeServiçoToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {EntradasNoPeríodoToolStripMenuItem, OrdensDeServiçoPorTécnicoToolStripMenuItem,
            OrdensDeServiçoPorClienteToolStripMenuItem, RelaçãoDeOSsSintéticoToolStripMenuItem, RelaçãoDeOSsSintéticoComCustoToolStripMenuItem,
            RelaçãoDeOSsAnalíticoToolStripMenuItem, ProdutosPeçasUtilizadosEmServiçosOSsToolStripMenuItem, ProdutosPendentesEmOSsToolStripMenuItem,
            LaudosToolStripMenuItem, ToolStripSeparator21, graficodeentradas, GráficoEntradasXSaídasToolStripMenuItem, ToolStripMenuItem43})
        ChamadosNoPeríodoToolStripMenuItem = Item("ChamadosNoPeríodoToolStripMenuItem", "Chamados no Período")
        ToolStripMenuItem40 = Item("ToolStripMenuItem40", "Vendas")
        VendasOrçamentosPorPeríodoToolStripMenuItem = Item("VendasOrçamentosPorPeríodoToolStripMenuItem", "Vendas/Orçamentos por Período")
        VendasLucroObtidoToolStripMenuItem = Item("VendasLucroObtidoToolStripMenuItem", "Vendas - Lucro Obtido")
        VendasLucroObtidoPorClienteToolStripMenuItem = Item("VendasLucroObtidoPorClienteToolStripMenuItem", "Vendas - Lucro Obtido por Cliente")
        VendasLucroObtidoPorProdutoToolStripMenuItem = Item("VendasLucroObtidoPorProdutoToolStripMenuItem", "Vendas - Lucro Obtido por Produto")
        VendasLucroObtidoPorVendedorToolStripMenuItem = Item("VendasLucroObtidoPorVendedorToolStripMenuItem", "Vendas - Lucro Obtido por Vendedor")
        VendaLucroObtidoPorDepartamentoToolStripMenuItem = Item("VendaLucroObtidoPorDepartamentoToolStripMenuItem", "Vendas - Lucro Obtido por Departamento")
        VendaLucroObtidoPorGrupoToolStripMenuItem = Item("VendaLucroObtidoPorGrupoToolStripMenuItem", "Vendas - Lucro Obtido por Grupo")
        ToolStripMenuItem40.DropDownItems.AddRange(New ToolStripItem() {VendasOrçamentosPorPeríodoToolStripMenuItem, VendasLucroObtidoToolStripMenuItem,
            VendasLucroObtidoPorClienteToolStripMenuItem, VendasLucroObtidoPorProdutoToolStripMenuItem, VendasLucroObtidoPorVendedorToolStripMenuItem,
            VendaLucroObtidoPorDepartamentoToolStripMenuItem, VendaLucroObtidoPorGrupoToolStripMenuItem})
        ProdutosToolStripMenuItem1 = Item("ProdutosToolStripMenuItem1", "Produtos")
        ListagemGeralDeProdutosToolStripMenuItem = Item("ListagemGeralDeProdutosToolStripMenuItem", "Listagem Geral de Produtos")
        TabelaDePreçosToolStripMenuItem = Item("TabelaDePreçosToolStripMenuItem", "Tabela de Preços")
        TabelaDePreçosGeralToolStripMenuItem = Item("TabelaDePreçosGeralToolStripMenuItem", "Tabela de Preços Geral")
        TabelaDePreçosDeServiçosToolStripMenuItem = Item("TabelaDePreçosDeServiçosToolStripMenuItem", "Tabela de Preços de Serviços")
        ToolStripSeparator6 = New ToolStripSeparator
        EstoqueToolStripMenuItem1 = Item("EstoqueToolStripMenuItem1", "Estoque Financeiro")
        AtualizaçãoDeEstoqueToolStripMenuItem = Item("AtualizaçãoDeEstoqueToolStripMenuItem", "Atualização de Estoque/Inventário")
        LotesDeProdutosvalidadeToolStripMenuItem = Item("LotesDeProdutosvalidadeToolStripMenuItem", "Lotes de Produtos (validade)")
        PedidosCotaçãoPorPeríodoToolStripMenuItem = Item("PedidosCotaçãoPorPeríodoToolStripMenuItem", "Pedidos/Cotação por Período")
        ProdutosToolStripMenuItem1.DropDownItems.AddRange(New ToolStripItem() {ListagemGeralDeProdutosToolStripMenuItem, TabelaDePreçosToolStripMenuItem,
            TabelaDePreçosGeralToolStripMenuItem, TabelaDePreçosDeServiçosToolStripMenuItem, ToolStripSeparator6, EstoqueToolStripMenuItem1,
            AtualizaçãoDeEstoqueToolStripMenuItem, LotesDeProdutosvalidadeToolStripMenuItem, PedidosCotaçãoPorPeríodoToolStripMenuItem})
        ToolStripMenuItem41 = Item("ToolStripMenuItem41", "Financeiro")
        ContasAPagarReceberToolStripMenuItem = Item("ContasAPagarReceberToolStripMenuItem", "Contas a Pagar/Receber")
        MovimentoDoCaixaToolStripMenuItem = Item("MovimentoDoCaixaToolStripMenuItem", "Movimento do Caixa")
        ToolStripMenuItem42 = Item("ToolStripMenuItem42", "Caixa Diário")
        ToolStripMenuItem41.DropDownItems.AddRange(New ToolStripItem() {ContasAPagarReceberToolStripMenuItem, MovimentoDoCaixaToolStripMenuItem, ToolStripMenuItem42})
        ToolStripSeparator22 = New ToolStripSeparator
        CadastroDeListagensERelatóriosToolStripMenuItem = Item("CadastroDeListagensERelatóriosToolStripMenuItem", "Cadastro de Listagens e Relatórios")
        ToolStripMenuItem8.DropDownItems.AddRange(New ToolStripItem() {CopyToolStripMenuItem, ToolStripMenuItem39, OrdensDeServiçoToolStripMenuItem,
            ChamadosNoPeríodoToolStripMenuItem, ToolStripMenuItem40, ProdutosToolStripMenuItem1, ToolStripMenuItem41, ToolStripSeparator22,
            CadastroDeListagensERelatóriosToolStripMenuItem})

        ' Utilitários
        ToolStripMenuItem24 = Item("ToolStripMenuItem24", "&Utilitários")
        ToolStripMenuItem44 = Item("ToolStripMenuItem44", "Parâmetros do Sistema")
        SegurançaToolStripMenuItem = Item("SegurançaToolStripMenuItem", "Segurança")
        CadastroToolStripMenuItem2 = Item("CadastroToolStripMenuItem2", "Cadastro de Usuários")
        GruposDeUsuáriosPermissõesToolStripMenuItem = Item("GruposDeUsuáriosPermissõesToolStripMenuItem", "Grupos de Usuários/Permissões")
        TelasDoSistemaToolStripMenuItem = Item("TelasDoSistemaToolStripMenuItem", "Telas do Sistema")
        ToolStripSeparator23 = New ToolStripSeparator
        ConsultarLogDeAuditoriaToolStripMenuItem = Item("ConsultarLogDeAuditoriaToolStripMenuItem", "Consultar Log de Auditoria")
        ApagarDadosDeAuditorialogToolStripMenuItem = Item("ApagarDadosDeAuditorialogToolStripMenuItem", "Apagar Dados de Auditoria (log)")
        SegurançaToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {CadastroToolStripMenuItem2, GruposDeUsuáriosPermissõesToolStripMenuItem,
            TelasDoSistemaToolStripMenuItem, ToolStripSeparator23, ConsultarLogDeAuditoriaToolStripMenuItem, ApagarDadosDeAuditorialogToolStripMenuItem})
        ToolStripMenuItem14 = Item("ToolStripMenuItem14", "Cópia de Segurança")
        OptionsToolStripMenuItem = Item("OptionsToolStripMenuItem", "Fazer Cópia de Segurança")
        baixarArquivoFTP = Item("baixarArquivoFTP", "Baixar Arquivo de Cópia do Servidor FTP")
        RestaurarCópiaDeSegurançaCuidadoToolStripMenuItem = Item("RestaurarCópiaDeSegurançaCuidadoToolStripMenuItem", "Restaurar Cópia de Segurança (Cuidado!)")
        ToolStripMenuItem14.DropDownItems.AddRange(New ToolStripItem() {OptionsToolStripMenuItem, baixarArquivoFTP, RestaurarCópiaDeSegurançaCuidadoToolStripMenuItem})
        ToolStripMenuItem57 = Item("ToolStripMenuItem57", "Banco de Dados")
        AtualizaVersãoDoBDToolStripMenuItem = Item("AtualizaVersãoDoBDToolStripMenuItem", "Atualiza Versão do BD")
        ConversãoDeBancoDeDadosToolStripMenuItem = Item("ConversãoDeBancoDeDadosToolStripMenuItem", "Conversão de Banco de Dados")
        AlterarParâmetrosDeAcessoAoServidorDeDadosToolStripMenuItem = Item("AlterarParâmetrosDeAcessoAoServidorDeDadosToolStripMenuItem", "Alterar Parâmetros de Acesso ao Servidor de Dados")
        ToolStripSeparator24 = New ToolStripSeparator
        ZerarBaseDeDados = Item("ZerarBaseDeDados", "Zerar Base de Dados")
        ToolStripMenuItem57.DropDownItems.AddRange(New ToolStripItem() {AtualizaVersãoDoBDToolStripMenuItem, ConversãoDeBancoDeDadosToolStripMenuItem,
            AlterarParâmetrosDeAcessoAoServidorDeDadosToolStripMenuItem, ToolStripSeparator24, ZerarBaseDeDados})
        MensagensInstantâneasToolStripMenuItem = Item("MensagensInstantâneasToolStripMenuItem", "Mensagens Instantâneas")
        ToolStripMenuItem45 = Item("ToolStripMenuItem45", "WhatsApp")
        ToolStripMenuItem48 = Item("ToolStripMenuItem48", "Configurar WhatsApp")
        ToolStripMenuItem46 = Item("ToolStripMenuItem46", "Telegram")
        ToolStripMenuItem47 = Item("ToolStripMenuItem47", "SMS")
        ToolStripMenuItem49 = Item("ToolStripMenuItem49", "Porta do Modem GPRS")
        MensagensInstantâneasToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ToolStripMenuItem45, ToolStripMenuItem48, ToolStripMenuItem46,
            ToolStripMenuItem47, ToolStripMenuItem49})
        ImportacaoDeDadosToolStripMenuItem = Item("ImportacaoDeDadosToolStripMenuItem", "Importação de Dados")
        SistemasDeTerceirosToolStripMenuItem = Item("SistemasDeTerceirosToolStripMenuItem", "Sistemas de Terceiros")
        CadastroDeSistemaToolStripMenuItem = Item("CadastroDeSistemaToolStripMenuItem", "Cadastro de Sistema")
        CadastroDeEntidadesToolStripMenuItem = Item("CadastroDeEntidadesToolStripMenuItem", "Cadastro de Entidades")
        CadastroDePropriedadesToolStripMenuItem = Item("CadastroDePropriedadesToolStripMenuItem", "Cadastro de Propriedades")
        ConfigurarImportaçãoToolStripMenuItem = Item("ConfigurarImportaçãoToolStripMenuItem", "Configurar Importação")
        ImportaçãoToolStripMenuItem = Item("ImportaçãoToolStripMenuItem", "Importação")
        ImportaçãoCATMSDOSToolStripMenuItem = Item("ImportaçãoCATMSDOSToolStripMenuItem", "Importação CAT MS-DOS")
        SistemasDeTerceirosToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {CadastroDeSistemaToolStripMenuItem, CadastroDeEntidadesToolStripMenuItem,
            CadastroDePropriedadesToolStripMenuItem, ConfigurarImportaçãoToolStripMenuItem, ImportaçãoToolStripMenuItem})
        ImportacaoDeDadosToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {SistemasDeTerceirosToolStripMenuItem, ImportaçãoCATMSDOSToolStripMenuItem})
        ImportaçãoDeArquivosExcelToolStripMenuItem = Item("ImportaçãoDeArquivosExcelToolStripMenuItem", "Importação de Arquivos Excel")
        RotinasEspeciaisToolStripMenuItem = Item("RotinasEspeciaisToolStripMenuItem", "Rotinas Especiais")
        AcertarReservasDeProdutosToolStripMenuItem = Item("AcertarReservasDeProdutosToolStripMenuItem", "Acertar Reservas de Produtos")
        AtualizarDadosWebMAPOSToolStripMenuItem = Item("AtualizarDadosWebMAPOSToolStripMenuItem", "Atualizar Dados Web (MAPOS)")
        AtualizarTabelaDeMarcasaModelossDeVeículosToolStripMenuItem = Item("AtualizarTabelaDeMarcasaModelossDeVeículosToolStripMenuItem", "Atualizar Tabela de Marcas/Modelos de Veículos")
        AtualizarModelosDeVeículosToolStripMenuItem = Item("AtualizarModelosDeVeículosToolStripMenuItem", "Atualizar Modelos de Veículos")
        TesteImpressãoSerialToolStripMenuItem = Item("TesteImpressãoSerialToolStripMenuItem", "Teste de Impressão Serial")
        RotinasEspeciaisToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {AcertarReservasDeProdutosToolStripMenuItem, AtualizarDadosWebMAPOSToolStripMenuItem,
            AtualizarTabelaDeMarcasaModelossDeVeículosToolStripMenuItem, AtualizarModelosDeVeículosToolStripMenuItem, TesteImpressãoSerialToolStripMenuItem})
        DiversosToolStripMenuItem = Item("DiversosToolStripMenuItem", "Diversos")
        ToolStripMenuItem51 = Item("ToolStripMenuItem51", "Consultar IMEI")
        ToolStripMenuItem54 = Item("ToolStripMenuItem54", "Ajuda Contextual")
        ToolStripMenuItem69 = Item("ToolStripMenuItem69", "Calculadora")
        DiversosToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ToolStripMenuItem51, ToolStripMenuItem54, ToolStripMenuItem69})
        ' Left from the window template: the handlers keep their bodies, the items stay out of sight.
        SaveAsToolStripMenuItem = Item("SaveAsToolStripMenuItem", "Salvar como...")
        SaveAsToolStripMenuItem.Visible = False
        CutToolStripMenuItem = Item("CutToolStripMenuItem", "Recortar")
        CutToolStripMenuItem.Visible = False
        ExitToolStripMenuItem = Item("ExitToolStripMenuItem", "Sai&r")
        ExitToolStripMenuItem.Visible = False
        ToolStripMenuItem24.DropDownItems.AddRange(New ToolStripItem() {ToolStripMenuItem44, SegurançaToolStripMenuItem, ToolStripMenuItem14, ToolStripMenuItem57,
            MensagensInstantâneasToolStripMenuItem, ImportacaoDeDadosToolStripMenuItem, ImportaçãoDeArquivosExcelToolStripMenuItem, RotinasEspeciaisToolStripMenuItem,
            DiversosToolStripMenuItem, SaveAsToolStripMenuItem, CutToolStripMenuItem, ExitToolStripMenuItem})

        ' Janelas: the open windows are listed below these items (MdiWindowListItem)
        ToolStripMenuItem25 = Item("ToolStripMenuItem25", "&Janelas")
        CascadeToolStripMenuItem = Item("CascadeToolStripMenuItem", "&Cascata")
        TileVerticalToolStripMenuItem = Item("TileVerticalToolStripMenuItem", "Lado a Lado &Vertical")
        TileHorizontalToolStripMenuItem = Item("TileHorizontalToolStripMenuItem", "Lado a Lado &Horizontal")
        CloseAllToolStripMenuItem = Item("CloseAllToolStripMenuItem", "&Fechar Todas")
        ToolStripSeparator25 = New ToolStripSeparator
        ToolStripMenuItem59 = Item("ToolStripMenuItem59", "Exibir")
        ToolBarToolStripMenuItem = Item("ToolBarToolStripMenuItem", "Barra de &Ferramentas")
        ToolBarToolStripMenuItem.CheckOnClick = True
        StatusBarToolStripMenuItem = Item("StatusBarToolStripMenuItem", "Barra de &Status")
        StatusBarToolStripMenuItem.CheckOnClick = True
        ToolStripMenuItem59.DropDownItems.AddRange(New ToolStripItem() {ToolBarToolStripMenuItem, StatusBarToolStripMenuItem})
        AtalhosToolStripMenuItem = Item("AtalhosToolStripMenuItem", "Atalhos")
        MenuCentralToolStripMenuItem = Item("MenuCentralToolStripMenuItem", "Menu Central")
        ChamadosACampoHelpDeskToolStripMenuItem = Item("ChamadosACampoHelpDeskToolStripMenuItem", "Chamados a Campo/Help Desk")
        ToolStripMenuItem63 = Item("ToolStripMenuItem63", "Entradas/Compras")
        ToolStripMenuItem61 = Item("ToolStripMenuItem61", "Pedido/Cotação de Preços")
        ImportaçãoDeArquivosExcelToolStripMenuItem1 = Item("ImportaçãoDeArquivosExcelToolStripMenuItem1", "Importação de Arquivos Excel")
        AtalhosToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {MenuCentralToolStripMenuItem, ChamadosACampoHelpDeskToolStripMenuItem, ToolStripMenuItem63,
            ToolStripMenuItem61, ImportaçãoDeArquivosExcelToolStripMenuItem1})
        ToolStripSeparator26 = New ToolStripSeparator
        ToolStripMenuItem25.DropDownItems.AddRange(New ToolStripItem() {CascadeToolStripMenuItem, TileVerticalToolStripMenuItem, TileHorizontalToolStripMenuItem,
            CloseAllToolStripMenuItem, ToolStripSeparator25, ToolStripMenuItem59, AtalhosToolStripMenuItem, ToolStripSeparator26})

        ' Ajuda
        ToolStripMenuItem62 = Item("ToolStripMenuItem62", "Aj&uda")
        AboutToolStripMenuItem = Item("AboutToolStripMenuItem", "&Sobre o Sistema")
        AlertasToolStripMenuItem = Item("AlertasToolStripMenuItem", "Alertas")
        NotasDeVersãoToolStripMenuItem = Item("NotasDeVersãoToolStripMenuItem", "Notas de Versão")
        VídeosTutoriaisToolStripMenuItem = Item("VídeosTutoriaisToolStripMenuItem", "Vídeos Tutoriais")
        SolicitarSuporteToolStripMenuItem1 = Item("SolicitarSuporteToolStripMenuItem1", "Solicitar Suporte")
        ToolStripSeparator10 = New ToolStripSeparator
        ToolStripMenuItem70 = Item("ToolStripMenuItem70", "Registro")
        RegistrarSeuSistemaToolStripMenuItem = Item("RegistrarSeuSistemaToolStripMenuItem", "Registrar seu Sistema")
        ToolStripMenuItem55 = Item("ToolStripMenuItem55", "Informar Pagamento")
        tsComprar = Item("tsComprar", "Comprar")
        ToolStripMenuItem70.DropDownItems.AddRange(New ToolStripItem() {RegistrarSeuSistemaToolStripMenuItem, ToolStripMenuItem55, tsComprar})
        ToolStripMenuItem74 = Item("ToolStripMenuItem74", "Promoções")
        PromoçãoMaquininhaMercadoPagoToolStripMenuItem = Item("PromoçãoMaquininhaMercadoPagoToolStripMenuItem", "Promoção Maquininha Mercado Pago")
        ToolStripMenuItem74.DropDownItems.AddRange(New ToolStripItem() {PromoçãoMaquininhaMercadoPagoToolStripMenuItem})
        ToolStripMenuItem62.DropDownItems.AddRange(New ToolStripItem() {AboutToolStripMenuItem, AlertasToolStripMenuItem, NotasDeVersãoToolStripMenuItem,
            VídeosTutoriaisToolStripMenuItem, SolicitarSuporteToolStripMenuItem1, ToolStripSeparator10, ToolStripMenuItem70, ToolStripMenuItem74})

        MenuStrip.Items.AddRange(New ToolStripItem() {ToolStripMenuItem28, ToolStripMenuItem29, ToolStripMenuItem31, ToolStripMenuItem8, ToolStripMenuItem24,
            ToolStripMenuItem25, ToolStripMenuItem62})
        MenuStrip.MdiWindowListItem = ToolStripMenuItem25

        ' Toolbar
        clientesToolStripButton = Botao("clientesToolStripButton", "Clientes", My.Resources.Resources.clientes_80x80)
        fornecedoresStripButton2 = Botao("fornecedoresStripButton2", "Fornecedores", My.Resources.Resources.fornecedores_80x80)
        produtosToolStripButton = Botao("produtosToolStripButton", "Produtos", My.Resources.Resources.produtos_80x80)
        OSToolStripButton = Botao("OSToolStripButton", "OS", My.Resources.Resources.ordem_de_servico_2_80x80)
        ToolStripButton1 = Botao("ToolStripButton1", "Chamados", My.Resources.Resources.chamados_80x80)
        ToolStripBtnPDV = Botao("ToolStripBtnPDV", "PDV", My.Resources.Resources.pdv_80x80)
        ToolStripButton2 = Botao("ToolStripButton2", "Cotações", My.Resources.Resources.orcamento_compras_80x80)
        ToolStripButton4 = Botao("ToolStripButton4", "Entradas", My.Resources.Resources.Shipped_48)
        ToolStripButton6 = New ToolStripSeparator With {.Name = "ToolStripButton6"}
        ToolStripButton3 = Botao("ToolStripButton3", "Caixa", My.Resources.Resources.caixa_80x80)
        ToolStripButton7 = Botao("ToolStripButton7", "A Receber", My.Resources.Resources.a_receber_2_80x80)
        ToolStripButton8 = Botao("ToolStripButton8", "A Pagar", My.Resources.Resources.a_pagar_2_80x80)
        ToolStripButtonMonitora = Botao("ToolStripButtonMonitora", "Monitorar", My.Resources.Resources.Monitor_48)
        tsAgenda = Botao("tsAgenda", "Agenda", My.Resources.Resources.Agenda_80x80)
        tsbCalc = Botao("tsbCalc", "Calculadora", My.Resources.Resources.Calculadora_80x80)
        ToolStripButton5 = Botao("ToolStripButton5", "Sair", My.Resources.Resources.Sair_80x80)
        ToolStrip.Items.AddRange(New ToolStripItem() {clientesToolStripButton, fornecedoresStripButton2, produtosToolStripButton, OSToolStripButton, ToolStripButton1,
            ToolStripBtnPDV, ToolStripButton2, ToolStripButton4, ToolStripButton6, ToolStripButton3, ToolStripButton7, ToolStripButton8, ToolStripButtonMonitora,
            tsAgenda, tsbCalc, ToolStripButton5})

        ' Status bar: configStatus writes user, station, server, date, version, OS and database
        ToolStripStatusLabel1 = Rotulo("ToolStripStatusLabel1", "Usuário:")
        tsStLUsuario = Rotulo("tsStLUsuario")
        tsStLWin = Rotulo("tsStLWin")
        tsStLServers = Rotulo("tsStLServers")
        tsStLData = Rotulo("tsStLData")
        tsStLVersao = Rotulo("tsStLVersao")
        tsStVerOs = Rotulo("tsStVerOs")
        tsStSgbd = Rotulo("tsStSgbd")
        ToolStripStatusLabel2 = Rotulo("ToolStripStatusLabel2")
        ToolStripStatusLabel2.Spring = True
        ToolStripStatusLabel3 = Rotulo("ToolStripStatusLabel3")
        tsStLQtdLicencas = Rotulo("tsStLQtdLicencas")
        ToolStripStatusLabel4 = Rotulo("ToolStripStatusLabel4")
        tsStLEmUso = Rotulo("tsStLEmUso")
        ToolStripStatusLabel5 = Rotulo("ToolStripStatusLabel5")
        StatusStrip.Items.AddRange(New ToolStripItem() {ToolStripStatusLabel1, tsStLUsuario, tsStLWin, tsStLServers, tsStLData, tsStLVersao, tsStVerOs, tsStSgbd,
            ToolStripStatusLabel2, ToolStripStatusLabel3, tsStLQtdLicencas, ToolStripStatusLabel4, tsStLEmUso, ToolStripStatusLabel5})

        Me.Controls.Add(PictureBox2)
        Me.Controls.Add(ToolStrip)
        Me.Controls.Add(MenuStrip)
        Me.Controls.Add(ProgressBar1)
        Me.Controls.Add(StatusStrip)
        Me.MainMenuStrip = MenuStrip
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.BackgroundImageLayout = ImageLayout.Stretch
        Me.ClientSize = New Size(1000, 680)
        Me.WindowState = FormWindowState.Maximized
        Me.Name = "MDIMenuPrinMileRo"
        Me.Text = "MileRo"
    End Sub

End Class
