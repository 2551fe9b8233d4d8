Partial Class frmProdutos
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProdutos))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkdesabilitar = New System.Windows.Forms.CheckBox()
        Me.chkPerecivel = New System.Windows.Forms.CheckBox()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.PEan = New System.Windows.Forms.PictureBox()
        Me.lblCodUltimoFornecedor = New System.Windows.Forms.Label()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.lblidprodutosicms = New System.Windows.Forms.Label()
        Me.lblcst = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.btnGravaIcms = New System.Windows.Forms.Button()
        Me.lblididtribicmsprod = New System.Windows.Forms.Label()
        Me.mskvICMSSTDest = New System.Windows.Forms.MaskedTextBox()
        Me.LabelvICMSSTDest = New System.Windows.Forms.Label()
        Me.mskvBCSTDest = New System.Windows.Forms.MaskedTextBox()
        Me.mskvICMSSTRet = New System.Windows.Forms.MaskedTextBox()
        Me.mskPrPautaSt = New System.Windows.Forms.MaskedTextBox()
        Me.LabelvBCSTDest = New System.Windows.Forms.Label()
        Me.LabelPrPautaSt = New System.Windows.Forms.Label()
        Me.LabelvICMSSTRet = New System.Windows.Forms.Label()
        Me.mskvBCSTRet = New System.Windows.Forms.MaskedTextBox()
        Me.LabelvBCSTRet = New System.Windows.Forms.Label()
        Me.LabelUFST = New System.Windows.Forms.Label()
        Me.mskpMVAST = New System.Windows.Forms.MaskedTextBox()
        Me.mskpBCop = New System.Windows.Forms.MaskedTextBox()
        Me.cboUFST = New System.Windows.Forms.ComboBox()
        Me.LabelpMVAST = New System.Windows.Forms.Label()
        Me.LabelpBCop = New System.Windows.Forms.Label()
        Me.cbomotDesICMS = New System.Windows.Forms.ComboBox()
        Me.LabelmotDesICMS = New System.Windows.Forms.Label()
        Me.mskpICMSST = New System.Windows.Forms.MaskedTextBox()
        Me.LabelpICMSST = New System.Windows.Forms.Label()
        Me.mskvICMSST = New System.Windows.Forms.MaskedTextBox()
        Me.cbocodorigemproduto = New System.Windows.Forms.ComboBox()
        Me.LabelvICMSST = New System.Windows.Forms.Label()
        Me.mskvBCST = New System.Windows.Forms.MaskedTextBox()
        Me.LabelvBCST = New System.Windows.Forms.Label()
        Me.LabelpRedBCST = New System.Windows.Forms.Label()
        Me.mskpRedBCST = New System.Windows.Forms.MaskedTextBox()
        Me.mskpRedBC = New System.Windows.Forms.MaskedTextBox()
        Me.LabelpRedBC = New System.Windows.Forms.Label()
        Me.mskmodBCST = New System.Windows.Forms.ComboBox()
        Me.LabelmodBCST = New System.Windows.Forms.Label()
        Me.mskvICMS = New System.Windows.Forms.MaskedTextBox()
        Me.LabelvICMS = New System.Windows.Forms.Label()
        Me.mskpICMS = New System.Windows.Forms.MaskedTextBox()
        Me.LabelpICMS = New System.Windows.Forms.Label()
        Me.mskvBC = New System.Windows.Forms.MaskedTextBox()
        Me.LabelvBC = New System.Windows.Forms.Label()
        Me.cbomodBCProd = New System.Windows.Forms.ComboBox()
        Me.LabelmodBCProd = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.cboididtribicmsProd = New System.Windows.Forms.ComboBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.lblidtribipi = New System.Windows.Forms.Label()
        Me.lblidprodutosipi = New System.Windows.Forms.Label()
        Me.mskvUnid = New System.Windows.Forms.MaskedTextBox()
        Me.LabelvUnid = New System.Windows.Forms.Label()
        Me.mskqUnid = New System.Windows.Forms.MaskedTextBox()
        Me.LabelqUnid = New System.Windows.Forms.Label()
        Me.txtcEnq = New System.Windows.Forms.TextBox()
        Me.LabelcEnq = New System.Windows.Forms.Label()
        Me.lblidipi = New System.Windows.Forms.Label()
        Me.mskqSelo = New System.Windows.Forms.MaskedTextBox()
        Me.LabelqSelo = New System.Windows.Forms.Label()
        Me.txtcSelo = New System.Windows.Forms.TextBox()
        Me.LabelcSelo = New System.Windows.Forms.Label()
        Me.mskCNPJprodutor = New System.Windows.Forms.MaskedTextBox()
        Me.LabelCNPJprodutor = New System.Windows.Forms.Label()
        Me.txtclEnq = New System.Windows.Forms.TextBox()
        Me.LabelclEnq = New System.Windows.Forms.Label()
        Me.mskvIPI = New System.Windows.Forms.MaskedTextBox()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.mskpIPI = New System.Windows.Forms.MaskedTextBox()
        Me.LabelpIPI = New System.Windows.Forms.Label()
        Me.mskvBCIPI = New System.Windows.Forms.MaskedTextBox()
        Me.LabelvBCIPI = New System.Windows.Forms.Label()
        Me.cboTipoCalcIPI = New System.Windows.Forms.ComboBox()
        Me.LabelTipoCalcIPI = New System.Windows.Forms.Label()
        Me.cboidipiprod = New System.Windows.Forms.ComboBox()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.btnGravaIpi = New System.Windows.Forms.Button()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.lblidprodutospis = New System.Windows.Forms.Label()
        Me.mskvaliqprod = New System.Windows.Forms.MaskedTextBox()
        Me.Labelvaliqprod = New System.Windows.Forms.Label()
        Me.mskqbcprod = New System.Windows.Forms.MaskedTextBox()
        Me.Labelqbcprod = New System.Windows.Forms.Label()
        Me.lblidtribpis = New System.Windows.Forms.Label()
        Me.cbotipocalcsttribt = New System.Windows.Forms.ComboBox()
        Me.Labeltipocalcsttribt = New System.Windows.Forms.Label()
        Me.mskvpis = New System.Windows.Forms.MaskedTextBox()
        Me.Labelvpis = New System.Windows.Forms.Label()
        Me.mskppis = New System.Windows.Forms.MaskedTextBox()
        Me.Labelppis = New System.Windows.Forms.Label()
        Me.mskvbcpis = New System.Windows.Forms.MaskedTextBox()
        Me.Labeltipocalcipiprod = New System.Windows.Forms.Label()
        Me.cbotipocalcipiprod = New System.Windows.Forms.ComboBox()
        Me.Labelvbcpis = New System.Windows.Forms.Label()
        Me.cboidtribpisprod = New System.Windows.Forms.ComboBox()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.btnGravaPis = New System.Windows.Forms.Button()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.lblidprodutoscofins = New System.Windows.Forms.Label()
        Me.lblidtribcofins = New System.Windows.Forms.Label()
        Me.Labelvaliqprodcofins = New System.Windows.Forms.Label()
        Me.Labelvcofins = New System.Windows.Forms.Label()
        Me.Labelqbcprodcofins = New System.Windows.Forms.Label()
        Me.mskpcofins = New System.Windows.Forms.MaskedTextBox()
        Me.Labelpcofins = New System.Windows.Forms.Label()
        Me.mskvbccofins = New System.Windows.Forms.MaskedTextBox()
        Me.Labelvbccofins = New System.Windows.Forms.Label()
        Me.cbotipocalccofinsprod = New System.Windows.Forms.ComboBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.mskvaliqprodcofins = New System.Windows.Forms.MaskedTextBox()
        Me.mskqbcprodcofins = New System.Windows.Forms.MaskedTextBox()
        Me.cbotipocalcsttribtcofins = New System.Windows.Forms.ComboBox()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.mskvcofins = New System.Windows.Forms.MaskedTextBox()
        Me.cboidtribcofinsprod = New System.Windows.Forms.ComboBox()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.btnGravaCofins = New System.Windows.Forms.Button()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.btnGravaII = New System.Windows.Forms.Button()
        Me.Labelvii = New System.Windows.Forms.Label()
        Me.mskvii = New System.Windows.Forms.MaskedTextBox()
        Me.mskvbii = New System.Windows.Forms.MaskedTextBox()
        Me.Labelkvbii = New System.Windows.Forms.Label()
        Me.mskviof = New System.Windows.Forms.MaskedTextBox()
        Me.Labelviof = New System.Windows.Forms.Label()
        Me.mskvdespadu = New System.Windows.Forms.MaskedTextBox()
        Me.Labelvdespadu = New System.Windows.Forms.Label()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.txtncm = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtinfoadicionaistrib = New System.Windows.Forms.TextBox()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.chkBalanca = New System.Windows.Forms.CheckBox()
        Me.btnLog = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtCodProdFabricante = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.btnCode39 = New System.Windows.Forms.Button()
        Me.btnPesquisaProduto = New System.Windows.Forms.Button()
        Me.txtProdutoEquivalente = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.imageNameTextBox = New System.Windows.Forms.TextBox()
        Me.lblCodDepartamento = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.cboCodDepartamento = New System.Windows.Forms.ComboBox()
        Me.lblCodFabricante = New System.Windows.Forms.Label()
        Me.lblCodMarcaModelo = New System.Windows.Forms.Label()
        Me.lblCodSubGrupo = New System.Windows.Forms.Label()
        Me.lblCodGrupoProduto = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cboCodMarcaModelo = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cboCodSubGrupo = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cboCodUltimoFornecedor = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cboCodGrupoProduto = New System.Windows.Forms.ComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chknaocontrolarestoque = New System.Windows.Forms.CheckBox()
        Me.cbotipoproduto = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnReservados = New System.Windows.Forms.Button()
        Me.chkControlarItensUnitarios = New System.Windows.Forms.CheckBox()
        Me.lblidalmoxarifado = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboidalmoxarifado = New System.Windows.Forms.ComboBox()
        Me.mskQtdEstoquePA = New System.Windows.Forms.MaskedTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.lblemprestado = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblLivre = New System.Windows.Forms.Label()
        Me.lblReserva = New System.Windows.Forms.Label()
        Me.btnEM = New System.Windows.Forms.Button()
        Me.btnCalcEM = New System.Windows.Forms.Button()
        Me.btnCalcPontoPedido = New System.Windows.Forms.Button()
        Me.lblUndLE = New System.Windows.Forms.Label()
        Me.lblUndPP = New System.Windows.Forms.Label()
        Me.lblEMin = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.mskLoteEconomico = New System.Windows.Forms.MaskedTextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.mskPontoPedido = New System.Windows.Forms.MaskedTextBox()
        Me.mskGiroMedio = New System.Windows.Forms.MaskedTextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.chkUsarEmOS = New System.Windows.Forms.CheckBox()
        Me.mskPrazoReposicao = New System.Windows.Forms.MaskedTextBox()
        Me.mskQtdEstoqueAtual = New System.Windows.Forms.MaskedTextBox()
        Me.mskQtdEstoqueMaximo = New System.Windows.Forms.MaskedTextBox()
        Me.mskQtdEstoqueMinimo = New System.Windows.Forms.MaskedTextBox()
        Me.txtLocalizacaoEstoque = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboTipoEstoque = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblGiro = New System.Windows.Forms.Label()
        Me.lblEMax = New System.Windows.Forms.Label()
        Me.btnHelpEstoque = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.mskFrete = New System.Windows.Forms.MaskedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.mskmarkup = New System.Windows.Forms.MaskedTextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.mskCustoReposicao = New System.Windows.Forms.MaskedTextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.mskPrecoPromocional = New System.Windows.Forms.MaskedTextBox()
        Me.lblCodMetodoFormPreco = New System.Windows.Forms.Label()
        Me.lblCustoMedioProduto = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.mskCustoEmbalagemCompra = New System.Windows.Forms.MaskedTextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.mskCustoEmbalagemVenda = New System.Windows.Forms.MaskedTextBox()
        Me.btnCalcPrecoVenda = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cboCodMetodoFormPreco = New System.Windows.Forms.ComboBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.mskDataPrecoVenda = New System.Windows.Forms.MaskedTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.mskPrecoDeVenda = New System.Windows.Forms.MaskedTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.mskMargemDeLucro = New System.Windows.Forms.MaskedTextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.mskPrecoCusto = New System.Windows.Forms.MaskedTextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.btnAjudaPreco = New System.Windows.Forms.Button()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.btnImportaCustos = New System.Windows.Forms.Button()
        Me.btnAddEncargo = New System.Windows.Forms.Button()
        Me.dgv2 = New System.Windows.Forms.DataGridView()
        Me.mskpercentualbasedecalculo = New System.Windows.Forms.MaskedTextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.mskpercentual = New System.Windows.Forms.MaskedTextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.lblidencargo = New System.Windows.Forms.Label()
        Me.cboidencargo = New System.Windows.Forms.ComboBox()
        Me.Label999 = New System.Windows.Forms.Label()
        Me.btnremove = New System.Windows.Forms.Button()
        Me.btnadd = New System.Windows.Forms.Button()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.txtFoto05 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtFoto04 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtFoto03 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtFoto02 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtFoto01 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.cmdRemoveFoto05 = New System.Windows.Forms.Button()
        Me.cmdRemoveFoto04 = New System.Windows.Forms.Button()
        Me.cmdRemoveFoto03 = New System.Windows.Forms.Button()
        Me.cmdRemoveFoto02 = New System.Windows.Forms.Button()
        Me.cmdRemoveFoto01 = New System.Windows.Forms.Button()
        Me.cmdAdicionaFoto05 = New System.Windows.Forms.Button()
        Me.cmdAdicionaFoto04 = New System.Windows.Forms.Button()
        Me.cmdAdicionaFoto03 = New System.Windows.Forms.Button()
        Me.cmdAdicionaFoto02 = New System.Windows.Forms.Button()
        Me.cmdAdicionaFoto01 = New System.Windows.Forms.Button()
        Me.picFoto05 = New System.Windows.Forms.PictureBox()
        Me.picFoto04 = New System.Windows.Forms.PictureBox()
        Me.picFoto03 = New System.Windows.Forms.PictureBox()
        Me.picFoto02 = New System.Windows.Forms.PictureBox()
        Me.picFoto01 = New System.Windows.Forms.PictureBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.dgvtbprodutosvariacoes = New System.Windows.Forms.DataGridView()
        Me.idprodutovariacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idproduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idvariacaoitemlinha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idvariacaoitemcoluna = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descriacaoprodutoitemlinha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descriacaoprodutoitemcoluna = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigodebarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.referencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valorcustoitem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valorunitarioitem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblidvariacaocoluna = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.cboidvariacaocoluna = New System.Windows.Forms.ComboBox()
        Me.lblidvariacaolinha = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboidvariacaolinha = New System.Windows.Forms.ComboBox()
        Me.btnMontarKit_Grade = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnGerarItens = New System.Windows.Forms.Button()
        Me.btnDetalhes = New System.Windows.Forms.Button()
        Me.chkDisponiveis = New System.Windows.Forms.CheckBox()
        Me.btnEditarGrade = New System.Windows.Forms.Button()
        Me.lblidprodutosgrade = New System.Windows.Forms.Label()
        Me.Dgv1 = New System.Windows.Forms.DataGridView()
        Me.dgvtbprodutoskit = New System.Windows.Forms.DataGridView()
        Me.idpedidoprodutos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codprodutoitem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qtd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.cboStatusProduto = New System.Windows.Forms.ComboBox()
        Me.txtSazonalidade = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.mskComissaoMaxima = New System.Windows.Forms.MaskedTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.mskDescontoMaximo = New System.Windows.Forms.MaskedTextBox()
        Me.txtMotivoBloqueio = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.mskDataBloqueio = New System.Windows.Forms.MaskedTextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtinfoadicionais = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.imageAbas = New System.Windows.Forms.ImageList(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.mskPesoLiquido = New System.Windows.Forms.MaskedTextBox()
        Me.txtCodigoDeBarras = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.mskFatorConversao = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboUndVenda = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboUndCompra = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.cboFabricante = New System.Windows.Forms.ComboBox()
        Me.txtDescAmp = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescricaoRed = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.txtDescricao = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtCodProduto = New System.Windows.Forms.TextBox()
        Me.lblUndCompra = New System.Windows.Forms.Label()
        Me.lblUndVenda = New System.Windows.Forms.Label()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.browseImageOpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdPesquisar = New System.Windows.Forms.Button()
        Me.cmdExcluir = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAlterar = New System.Windows.Forms.Button()
        Me.cmdIncluir = New System.Windows.Forms.Button()
        Me.cboidipi = New System.Windows.Forms.ComboBox()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSair = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PEan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl3.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.picFoto05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFoto04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFoto03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFoto02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFoto01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.dgvtbprodutosvariacoes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvtbprodutoskit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GroupBox1.Controls.Add(Me.chkdesabilitar)
        Me.GroupBox1.Controls.Add(Me.chkPerecivel)
        Me.GroupBox1.Controls.Add(Me.lblTitulo)
        Me.GroupBox1.Controls.Add(Me.PEan)
        Me.GroupBox1.Controls.Add(Me.lblCodUltimoFornecedor)
        Me.GroupBox1.Controls.Add(Me.TabControl3)
        Me.GroupBox1.Controls.Add(Me.btnLog)
        Me.GroupBox1.Controls.Add(Me.txtCodProdFabricante)
        Me.GroupBox1.Controls.Add(Me.Label56)
        Me.GroupBox1.Controls.Add(Me.btnCode39)
        Me.GroupBox1.Controls.Add(Me.btnPesquisaProduto)
        Me.GroupBox1.Controls.Add(Me.txtProdutoEquivalente)
        Me.GroupBox1.Controls.Add(Me.Label53)
        Me.GroupBox1.Controls.Add(Me.imageNameTextBox)
        Me.GroupBox1.Controls.Add(Me.lblCodDepartamento)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.cboCodDepartamento)
        Me.GroupBox1.Controls.Add(Me.lblCodFabricante)
        Me.GroupBox1.Controls.Add(Me.lblCodMarcaModelo)
        Me.GroupBox1.Controls.Add(Me.lblCodSubGrupo)
        Me.GroupBox1.Controls.Add(Me.lblCodGrupoProduto)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.cboCodMarcaModelo)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.cboCodSubGrupo)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.cboCodUltimoFornecedor)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.cboCodGrupoProduto)
        Me.GroupBox1.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.mskPesoLiquido)
        Me.GroupBox1.Controls.Add(Me.txtCodigoDeBarras)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label74)
        Me.GroupBox1.Controls.Add(Me.mskFatorConversao)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cboUndVenda)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cboUndCompra)
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.cboFabricante)
        Me.GroupBox1.Controls.Add(Me.txtDescAmp)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoRed)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmdAdd)
        Me.GroupBox1.Controls.Add(Me.txtDescricao)
        Me.GroupBox1.Controls.Add(Me.Label67)
        Me.GroupBox1.Controls.Add(Me.Label69)
        Me.GroupBox1.Controls.Add(Me.txtCodProduto)
        Me.GroupBox1.Controls.Add(Me.lblUndCompra)
        Me.GroupBox1.Controls.Add(Me.lblUndVenda)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1062, 337)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'chkdesabilitar
        '
        Me.chkdesabilitar.AutoSize = True
        Me.chkdesabilitar.Location = New System.Drawing.Point(198, 311)
        Me.chkdesabilitar.Name = "chkdesabilitar"
        Me.chkdesabilitar.Size = New System.Drawing.Size(58, 17)
        Me.chkdesabilitar.TabIndex = 93
        Me.chkdesabilitar.TabStop = False
        Me.chkdesabilitar.Text = "Inativo"
        Me.ToolTip1.SetToolTip(Me.chkdesabilitar, "Deixe marcado para desabilitar o uso desse item")
        Me.chkdesabilitar.UseVisualStyleBackColor = True
        Me.chkdesabilitar.Visible = False
        '
        'chkPerecivel
        '
        Me.chkPerecivel.AutoSize = True
        Me.chkPerecivel.Location = New System.Drawing.Point(11, 311)
        Me.chkPerecivel.Name = "chkPerecivel"
        Me.chkPerecivel.Size = New System.Drawing.Size(112, 17)
        Me.chkPerecivel.TabIndex = 92
        Me.chkPerecivel.TabStop = False
        Me.chkPerecivel.Text = "Produto Perecível"
        Me.ToolTip1.SetToolTip(Me.chkPerecivel, "Assinala o produto como Perecível. Cadastre os lotes de produtos perecíveis para controlar as datas de vencimento")
        Me.chkPerecivel.UseVisualStyleBackColor = True
        '
        'lblTitulo
        '
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblTitulo.Location = New System.Drawing.Point(0, -14)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(1071, 19)
        Me.lblTitulo.TabIndex = 92
        Me.lblTitulo.Text = ".."
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PEan
        '
        Me.PEan.Location = New System.Drawing.Point(113, 207)
        Me.PEan.Name = "PEan"
        Me.PEan.Size = New System.Drawing.Size(143, 74)
        Me.PEan.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PEan.TabIndex = 92
        Me.PEan.TabStop = False
        '
        'lblCodUltimoFornecedor
        '
        Me.lblCodUltimoFornecedor.BackColor = System.Drawing.Color.Transparent
        Me.lblCodUltimoFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodUltimoFornecedor.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodUltimoFornecedor.Location = New System.Drawing.Point(208, 268)
        Me.lblCodUltimoFornecedor.Name = "lblCodUltimoFornecedor"
        Me.lblCodUltimoFornecedor.Size = New System.Drawing.Size(45, 13)
        Me.lblCodUltimoFornecedor.TabIndex = 50
        Me.lblCodUltimoFornecedor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage11)
        Me.TabControl3.Controls.Add(Me.TabPage12)
        Me.TabControl3.Controls.Add(Me.TabPage15)
        Me.TabControl3.Controls.Add(Me.TabPage13)
        Me.TabControl3.Controls.Add(Me.TabPage14)
        Me.TabControl3.Controls.Add(Me.TabPage17)
        Me.TabControl3.Location = New System.Drawing.Point(3, 353)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(935, 145)
        Me.TabControl3.TabIndex = 0
        Me.TabControl3.Visible = False
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.lblidprodutosicms)
        Me.TabPage11.Controls.Add(Me.lblcst)
        Me.TabPage11.Controls.Add(Me.Label58)
        Me.TabPage11.Controls.Add(Me.btnGravaIcms)
        Me.TabPage11.Controls.Add(Me.lblididtribicmsprod)
        Me.TabPage11.Controls.Add(Me.mskvICMSSTDest)
        Me.TabPage11.Controls.Add(Me.LabelvICMSSTDest)
        Me.TabPage11.Controls.Add(Me.mskvBCSTDest)
        Me.TabPage11.Controls.Add(Me.mskvICMSSTRet)
        Me.TabPage11.Controls.Add(Me.mskPrPautaSt)
        Me.TabPage11.Controls.Add(Me.LabelvBCSTDest)
        Me.TabPage11.Controls.Add(Me.LabelPrPautaSt)
        Me.TabPage11.Controls.Add(Me.LabelvICMSSTRet)
        Me.TabPage11.Controls.Add(Me.mskvBCSTRet)
        Me.TabPage11.Controls.Add(Me.LabelvBCSTRet)
        Me.TabPage11.Controls.Add(Me.LabelUFST)
        Me.TabPage11.Controls.Add(Me.mskpMVAST)
        Me.TabPage11.Controls.Add(Me.mskpBCop)
        Me.TabPage11.Controls.Add(Me.cboUFST)
        Me.TabPage11.Controls.Add(Me.LabelpMVAST)
        Me.TabPage11.Controls.Add(Me.LabelpBCop)
        Me.TabPage11.Controls.Add(Me.cbomotDesICMS)
        Me.TabPage11.Controls.Add(Me.LabelmotDesICMS)
        Me.TabPage11.Controls.Add(Me.mskpICMSST)
        Me.TabPage11.Controls.Add(Me.LabelpICMSST)
        Me.TabPage11.Controls.Add(Me.mskvICMSST)
        Me.TabPage11.Controls.Add(Me.cbocodorigemproduto)
        Me.TabPage11.Controls.Add(Me.LabelvICMSST)
        Me.TabPage11.Controls.Add(Me.mskvBCST)
        Me.TabPage11.Controls.Add(Me.LabelvBCST)
        Me.TabPage11.Controls.Add(Me.LabelpRedBCST)
        Me.TabPage11.Controls.Add(Me.mskpRedBCST)
        Me.TabPage11.Controls.Add(Me.mskpRedBC)
        Me.TabPage11.Controls.Add(Me.LabelpRedBC)
        Me.TabPage11.Controls.Add(Me.mskmodBCST)
        Me.TabPage11.Controls.Add(Me.LabelmodBCST)
        Me.TabPage11.Controls.Add(Me.mskvICMS)
        Me.TabPage11.Controls.Add(Me.LabelvICMS)
        Me.TabPage11.Controls.Add(Me.mskpICMS)
        Me.TabPage11.Controls.Add(Me.LabelpICMS)
        Me.TabPage11.Controls.Add(Me.mskvBC)
        Me.TabPage11.Controls.Add(Me.LabelvBC)
        Me.TabPage11.Controls.Add(Me.cbomodBCProd)
        Me.TabPage11.Controls.Add(Me.LabelmodBCProd)
        Me.TabPage11.Controls.Add(Me.Label116)
        Me.TabPage11.Controls.Add(Me.cboididtribicmsProd)
        Me.TabPage11.Controls.Add(Me.Label117)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(927, 119)
        Me.TabPage11.TabIndex = 0
        Me.TabPage11.Text = "ICMS"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'lblidprodutosicms
        '
        Me.lblidprodutosicms.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidprodutosicms.Location = New System.Drawing.Point(772, 23)
        Me.lblidprodutosicms.Name = "lblidprodutosicms"
        Me.lblidprodutosicms.Size = New System.Drawing.Size(46, 21)
        Me.lblidprodutosicms.TabIndex = 7
        Me.lblidprodutosicms.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidprodutosicms.Visible = False
        '
        'lblcst
        '
        Me.lblcst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcst.Location = New System.Drawing.Point(823, 24)
        Me.lblcst.Name = "lblcst"
        Me.lblcst.Size = New System.Drawing.Size(46, 21)
        Me.lblcst.TabIndex = 9
        Me.lblcst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(820, 7)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(28, 13)
        Me.Label58.TabIndex = 8
        Me.Label58.Text = "CST"
        '
        'btnGravaIcms
        '
        Me.btnGravaIcms.Image = My.Resources.Resources.Save_24x24
        Me.btnGravaIcms.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravaIcms.Location = New System.Drawing.Point(893, 4)
        Me.btnGravaIcms.Name = "btnGravaIcms"
        Me.btnGravaIcms.Size = New System.Drawing.Size(32, 38)
        Me.btnGravaIcms.TabIndex = 46
        Me.btnGravaIcms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravaIcms.UseVisualStyleBackColor = True
        '
        'lblididtribicmsprod
        '
        Me.lblididtribicmsprod.Location = New System.Drawing.Point(550, 5)
        Me.lblididtribicmsprod.Name = "lblididtribicmsprod"
        Me.lblididtribicmsprod.Size = New System.Drawing.Size(23, 16)
        Me.lblididtribicmsprod.TabIndex = 2
        Me.lblididtribicmsprod.Visible = False
        '
        'mskvICMSSTDest
        '
        Me.mskvICMSSTDest.Enabled = False
        Me.mskvICMSSTDest.Location = New System.Drawing.Point(823, 135)
        Me.mskvICMSSTDest.Name = "mskvICMSSTDest"
        Me.mskvICMSSTDest.Size = New System.Drawing.Size(101, 20)
        Me.mskvICMSSTDest.TabIndex = 45
        Me.mskvICMSSTDest.Text = "0,00"
        Me.mskvICMSSTDest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvICMSSTDest.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'LabelvICMSSTDest
        '
        Me.LabelvICMSSTDest.AutoSize = True
        Me.LabelvICMSSTDest.Location = New System.Drawing.Point(665, 139)
        Me.LabelvICMSSTDest.Name = "LabelvICMSSTDest"
        Me.LabelvICMSSTDest.Size = New System.Drawing.Size(139, 13)
        Me.LabelvICMSSTDest.TabIndex = 44
        Me.LabelvICMSSTDest.Text = "Vl. ICMS ST da UF Destino:"
        '
        'mskvBCSTDest
        '
        Me.mskvBCSTDest.Enabled = False
        Me.mskvBCSTDest.Location = New System.Drawing.Point(823, 91)
        Me.mskvBCSTDest.Name = "mskvBCSTDest"
        Me.mskvBCSTDest.Size = New System.Drawing.Size(101, 20)
        Me.mskvBCSTDest.TabIndex = 41
        Me.mskvBCSTDest.Text = "0,00"
        Me.mskvBCSTDest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvBCSTDest.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskvICMSSTRet
        '
        Me.mskvICMSSTRet.Enabled = False
        Me.mskvICMSSTRet.Location = New System.Drawing.Point(558, 135)
        Me.mskvICMSSTRet.Name = "mskvICMSSTRet"
        Me.mskvICMSSTRet.Size = New System.Drawing.Size(101, 20)
        Me.mskvICMSSTRet.TabIndex = 37
        Me.mskvICMSSTRet.Text = "0,00"
        Me.mskvICMSSTRet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvICMSSTRet.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskPrPautaSt
        '
        Me.mskPrPautaSt.Enabled = False
        Me.mskPrPautaSt.Location = New System.Drawing.Point(823, 113)
        Me.mskPrPautaSt.Name = "mskPrPautaSt"
        Me.mskPrPautaSt.Size = New System.Drawing.Size(101, 20)
        Me.mskPrPautaSt.TabIndex = 43
        Me.mskPrPautaSt.Text = "0,00"
        Me.mskPrPautaSt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskPrPautaSt.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'LabelvBCSTDest
        '
        Me.LabelvBCSTDest.AutoSize = True
        Me.LabelvBCSTDest.Location = New System.Drawing.Point(664, 95)
        Me.LabelvBCSTDest.Name = "LabelvBCSTDest"
        Me.LabelvBCSTDest.Size = New System.Drawing.Size(159, 13)
        Me.LabelvBCSTDest.TabIndex = 40
        Me.LabelvBCSTDest.Text = "Vl. BC ICMS retido ST UF Dest.:"
        '
        'LabelPrPautaSt
        '
        Me.LabelPrPautaSt.AutoSize = True
        Me.LabelPrPautaSt.Location = New System.Drawing.Point(665, 117)
        Me.LabelPrPautaSt.Name = "LabelPrPautaSt"
        Me.LabelPrPautaSt.Size = New System.Drawing.Size(111, 13)
        Me.LabelPrPautaSt.TabIndex = 42
        Me.LabelPrPautaSt.Text = "Preço Unit. Pauta ST:"
        '
        'LabelvICMSSTRet
        '
        Me.LabelvICMSSTRet.AutoSize = True
        Me.LabelvICMSSTRet.Location = New System.Drawing.Point(441, 139)
        Me.LabelvICMSSTRet.Name = "LabelvICMSSTRet"
        Me.LabelvICMSSTRet.Size = New System.Drawing.Size(97, 13)
        Me.LabelvICMSSTRet.TabIndex = 36
        Me.LabelvICMSSTRet.Text = "Valor ICMS Retido:"
        '
        'mskvBCSTRet
        '
        Me.mskvBCSTRet.Enabled = False
        Me.mskvBCSTRet.Location = New System.Drawing.Point(558, 91)
        Me.mskvBCSTRet.Name = "mskvBCSTRet"
        Me.mskvBCSTRet.Size = New System.Drawing.Size(101, 20)
        Me.mskvBCSTRet.TabIndex = 33
        Me.mskvBCSTRet.Text = "0,00"
        Me.mskvBCSTRet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvBCSTRet.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'LabelvBCSTRet
        '
        Me.LabelvBCSTRet.AutoSize = True
        Me.LabelvBCSTRet.Location = New System.Drawing.Point(442, 95)
        Me.LabelvBCSTRet.Name = "LabelvBCSTRet"
        Me.LabelvBCSTRet.Size = New System.Drawing.Size(114, 13)
        Me.LabelvBCSTRet.TabIndex = 32
        Me.LabelvBCSTRet.Text = "Valor BC ICMS Retido:"
        '
        'LabelUFST
        '
        Me.LabelUFST.AutoSize = True
        Me.LabelUFST.Location = New System.Drawing.Point(662, 73)
        Me.LabelUFST.Name = "LabelUFST"
        Me.LabelUFST.Size = New System.Drawing.Size(152, 13)
        Me.LabelUFST.TabIndex = 38
        Me.LabelUFST.Text = "UF p/ pagamento do ICMS ST"
        '
        'mskpMVAST
        '
        Me.mskpMVAST.Enabled = False
        Me.mskpMVAST.Location = New System.Drawing.Point(558, 69)
        Me.mskpMVAST.Name = "mskpMVAST"
        Me.mskpMVAST.Size = New System.Drawing.Size(101, 20)
        Me.mskpMVAST.TabIndex = 31
        Me.mskpMVAST.Text = "0,00"
        Me.mskpMVAST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskpMVAST.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskpBCop
        '
        Me.mskpBCop.Enabled = False
        Me.mskpBCop.Location = New System.Drawing.Point(558, 113)
        Me.mskpBCop.Name = "mskpBCop"
        Me.mskpBCop.Size = New System.Drawing.Size(101, 20)
        Me.mskpBCop.TabIndex = 35
        Me.mskpBCop.Text = "0,00"
        Me.mskpBCop.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskpBCop.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'cboUFST
        '
        Me.cboUFST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUFST.FormattingEnabled = True
        Me.cboUFST.Location = New System.Drawing.Point(823, 69)
        Me.cboUFST.MaxLength = 2
        Me.cboUFST.Name = "cboUFST"
        Me.cboUFST.Size = New System.Drawing.Size(48, 21)
        Me.cboUFST.Sorted = True
        Me.cboUFST.TabIndex = 39
        '
        'LabelpMVAST
        '
        Me.LabelpMVAST.AutoSize = True
        Me.LabelpMVAST.Location = New System.Drawing.Point(442, 73)
        Me.LabelpMVAST.Name = "LabelpMVAST"
        Me.LabelpMVAST.Size = New System.Drawing.Size(103, 13)
        Me.LabelpMVAST.TabIndex = 30
        Me.LabelpMVAST.Text = "Margem Vl adic. (%):"
        '
        'LabelpBCop
        '
        Me.LabelpBCop.AutoSize = True
        Me.LabelpBCop.Location = New System.Drawing.Point(443, 117)
        Me.LabelpBCop.Name = "LabelpBCop"
        Me.LabelpBCop.Size = New System.Drawing.Size(100, 13)
        Me.LabelpBCop.TabIndex = 34
        Me.LabelpBCop.Text = "Perc. BC Op. Próp.:"
        '
        'cbomotDesICMS
        '
        Me.cbomotDesICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbomotDesICMS.FormattingEnabled = True
        Me.cbomotDesICMS.Items.AddRange(New Object() {"0 - Não informado", "1 - Táxi", "2 - Deficiente Físico", "3 - Produtor Agropecuário", "4 - Frotista/Locadora", "5 - Diplomático/Consular", "6 - Util. e Motoc. Amazônia Oc. e Livre C.", "7 - SUFRAMA", "8 - Venda a Órgão Público", "9 - Outros"})
        Me.cbomotDesICMS.Location = New System.Drawing.Point(446, 25)
        Me.cbomotDesICMS.Name = "cbomotDesICMS"
        Me.cbomotDesICMS.Size = New System.Drawing.Size(258, 20)
        Me.cbomotDesICMS.TabIndex = 6
        Me.cbomotDesICMS.Visible = False
        '
        'LabelmotDesICMS
        '
        Me.LabelmotDesICMS.AutoSize = True
        Me.LabelmotDesICMS.Location = New System.Drawing.Point(334, 29)
        Me.LabelmotDesICMS.Name = "LabelmotDesICMS"
        Me.LabelmotDesICMS.Size = New System.Drawing.Size(109, 13)
        Me.LabelmotDesICMS.TabIndex = 5
        Me.LabelmotDesICMS.Text = "Motivo Desoneração:"
        Me.LabelmotDesICMS.Visible = False
        '
        'mskpICMSST
        '
        Me.mskpICMSST.Enabled = False
        Me.mskpICMSST.Location = New System.Drawing.Point(337, 113)
        Me.mskpICMSST.Name = "mskpICMSST"
        Me.mskpICMSST.Size = New System.Drawing.Size(101, 20)
        Me.mskpICMSST.TabIndex = 27
        Me.mskpICMSST.Text = "0,00"
        Me.mskpICMSST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskpICMSST.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'LabelpICMSST
        '
        Me.LabelpICMSST.AutoSize = True
        Me.LabelpICMSST.Location = New System.Drawing.Point(231, 117)
        Me.LabelpICMSST.Name = "LabelpICMSST"
        Me.LabelpICMSST.Size = New System.Drawing.Size(84, 13)
        Me.LabelpICMSST.TabIndex = 26
        Me.LabelpICMSST.Text = "Alíquota ST (%):"
        '
        'mskvICMSST
        '
        Me.mskvICMSST.Enabled = False
        Me.mskvICMSST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskvICMSST.Location = New System.Drawing.Point(337, 135)
        Me.mskvICMSST.Name = "mskvICMSST"
        Me.mskvICMSST.Size = New System.Drawing.Size(101, 20)
        Me.mskvICMSST.TabIndex = 29
        Me.mskvICMSST.Text = "0,00"
        Me.mskvICMSST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvICMSST.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'cbocodorigemproduto
        '
        Me.cbocodorigemproduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbocodorigemproduto.FormattingEnabled = True
        Me.cbocodorigemproduto.Items.AddRange(New Object() {"0 - Nacional", "1 - Estrangeira: importação direta", "2 - Estrangeira: adquirida no mercado interno"})
        Me.cbocodorigemproduto.Location = New System.Drawing.Point(124, 24)
        Me.cbocodorigemproduto.Name = "cbocodorigemproduto"
        Me.cbocodorigemproduto.Size = New System.Drawing.Size(204, 20)
        Me.cbocodorigemproduto.TabIndex = 4
        '
        'LabelvICMSST
        '
        Me.LabelvICMSST.AutoSize = True
        Me.LabelvICMSST.Location = New System.Drawing.Point(231, 139)
        Me.LabelvICMSST.Name = "LabelvICMSST"
        Me.LabelvICMSST.Size = New System.Drawing.Size(80, 13)
        Me.LabelvICMSST.TabIndex = 28
        Me.LabelvICMSST.Text = "Valor ICMS ST:"
        '
        'mskvBCST
        '
        Me.mskvBCST.Enabled = False
        Me.mskvBCST.Location = New System.Drawing.Point(337, 91)
        Me.mskvBCST.Name = "mskvBCST"
        Me.mskvBCST.Size = New System.Drawing.Size(101, 20)
        Me.mskvBCST.TabIndex = 25
        Me.mskvBCST.Text = "0,00"
        Me.mskvBCST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvBCST.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'LabelvBCST
        '
        Me.LabelvBCST.AutoSize = True
        Me.LabelvBCST.Location = New System.Drawing.Point(231, 95)
        Me.LabelvBCST.Name = "LabelvBCST"
        Me.LabelvBCST.Size = New System.Drawing.Size(89, 13)
        Me.LabelvBCST.TabIndex = 24
        Me.LabelvBCST.Text = "Base Cálculo ST:"
        '
        'LabelpRedBCST
        '
        Me.LabelpRedBCST.AutoSize = True
        Me.LabelpRedBCST.Location = New System.Drawing.Point(231, 73)
        Me.LabelpRedBCST.Name = "LabelpRedBCST"
        Me.LabelpRedBCST.Size = New System.Drawing.Size(105, 13)
        Me.LabelpRedBCST.TabIndex = 22
        Me.LabelpRedBCST.Text = "Redução BC ST (%):"
        '
        'mskpRedBCST
        '
        Me.mskpRedBCST.Enabled = False
        Me.mskpRedBCST.Location = New System.Drawing.Point(337, 69)
        Me.mskpRedBCST.Name = "mskpRedBCST"
        Me.mskpRedBCST.Size = New System.Drawing.Size(101, 20)
        Me.mskpRedBCST.TabIndex = 23
        Me.mskpRedBCST.Text = "0,00"
        Me.mskpRedBCST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskpRedBCST.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskpRedBC
        '
        Me.mskpRedBC.Enabled = False
        Me.mskpRedBC.Location = New System.Drawing.Point(124, 69)
        Me.mskpRedBC.Name = "mskpRedBC"
        Me.mskpRedBC.Size = New System.Drawing.Size(101, 20)
        Me.mskpRedBC.TabIndex = 13
        Me.mskpRedBC.Text = "0,00"
        Me.mskpRedBC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskpRedBC.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'LabelpRedBC
        '
        Me.LabelpRedBC.AutoSize = True
        Me.LabelpRedBC.Location = New System.Drawing.Point(6, 73)
        Me.LabelpRedBC.Name = "LabelpRedBC"
        Me.LabelpRedBC.Size = New System.Drawing.Size(115, 13)
        Me.LabelpRedBC.TabIndex = 12
        Me.LabelpRedBC.Text = "Red. Base Cálculo (%):"
        '
        'mskmodBCST
        '
        Me.mskmodBCST.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskmodBCST.FormattingEnabled = True
        Me.mskmodBCST.Items.AddRange(New Object() {"0 - Preço  tabelado ou máximo sugerido", "1 - Lista Negativa (valor)", "2 - Lista Positiva (valor)", "3 - Lista Neutra (valor) ", "4 - Margem Valor Agregado (%)", "5 - Pauta (valor)"})
        Me.mskmodBCST.Location = New System.Drawing.Point(446, 47)
        Me.mskmodBCST.Name = "mskmodBCST"
        Me.mskmodBCST.Size = New System.Drawing.Size(213, 20)
        Me.mskmodBCST.TabIndex = 21
        '
        'LabelmodBCST
        '
        Me.LabelmodBCST.AutoSize = True
        Me.LabelmodBCST.Location = New System.Drawing.Point(334, 51)
        Me.LabelmodBCST.Name = "LabelmodBCST"
        Me.LabelmodBCST.Size = New System.Drawing.Size(106, 13)
        Me.LabelmodBCST.TabIndex = 20
        Me.LabelmodBCST.Text = "Mod. determ. BC ST:"
        '
        'mskvICMS
        '
        Me.mskvICMS.Enabled = False
        Me.mskvICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskvICMS.Location = New System.Drawing.Point(124, 135)
        Me.mskvICMS.Name = "mskvICMS"
        Me.mskvICMS.Size = New System.Drawing.Size(101, 20)
        Me.mskvICMS.TabIndex = 19
        Me.mskvICMS.Text = "0,00"
        Me.mskvICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvICMS.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'LabelvICMS
        '
        Me.LabelvICMS.AutoSize = True
        Me.LabelvICMS.Location = New System.Drawing.Point(6, 139)
        Me.LabelvICMS.Name = "LabelvICMS"
        Me.LabelvICMS.Size = New System.Drawing.Size(63, 13)
        Me.LabelvICMS.TabIndex = 18
        Me.LabelvICMS.Text = "Valor ICMS:"
        '
        'mskpICMS
        '
        Me.mskpICMS.Enabled = False
        Me.mskpICMS.Location = New System.Drawing.Point(124, 113)
        Me.mskpICMS.Name = "mskpICMS"
        Me.mskpICMS.Size = New System.Drawing.Size(101, 20)
        Me.mskpICMS.TabIndex = 17
        Me.mskpICMS.Text = "0,00"
        Me.mskpICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskpICMS.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'LabelpICMS
        '
        Me.LabelpICMS.AutoSize = True
        Me.LabelpICMS.Location = New System.Drawing.Point(6, 117)
        Me.LabelpICMS.Name = "LabelpICMS"
        Me.LabelpICMS.Size = New System.Drawing.Size(67, 13)
        Me.LabelpICMS.TabIndex = 16
        Me.LabelpICMS.Text = "Alíquota (%):"
        '
        'mskvBC
        '
        Me.mskvBC.Enabled = False
        Me.mskvBC.Location = New System.Drawing.Point(124, 91)
        Me.mskvBC.Name = "mskvBC"
        Me.mskvBC.Size = New System.Drawing.Size(101, 20)
        Me.mskvBC.TabIndex = 15
        Me.mskvBC.Text = "0,00"
        Me.mskvBC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvBC.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'LabelvBC
        '
        Me.LabelvBC.AutoSize = True
        Me.LabelvBC.Location = New System.Drawing.Point(6, 95)
        Me.LabelvBC.Name = "LabelvBC"
        Me.LabelvBC.Size = New System.Drawing.Size(72, 13)
        Me.LabelvBC.TabIndex = 14
        Me.LabelvBC.Text = "Base Cálculo:"
        '
        'cbomodBCProd
        '
        Me.cbomodBCProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbomodBCProd.FormattingEnabled = True
        Me.cbomodBCProd.Items.AddRange(New Object() {"0 - Margem Valor Agregado (%)", "1 - Pauta (Valor)", "2 - Preço Tabelado Máx. (valor)", "3 - Valor da operação"})
        Me.cbomodBCProd.Location = New System.Drawing.Point(124, 47)
        Me.cbomodBCProd.Name = "cbomodBCProd"
        Me.cbomodBCProd.Size = New System.Drawing.Size(204, 20)
        Me.cbomodBCProd.TabIndex = 11
        '
        'LabelmodBCProd
        '
        Me.LabelmodBCProd.AutoSize = True
        Me.LabelmodBCProd.Location = New System.Drawing.Point(6, 51)
        Me.LabelmodBCProd.Name = "LabelmodBCProd"
        Me.LabelmodBCProd.Size = New System.Drawing.Size(118, 13)
        Me.LabelmodBCProd.TabIndex = 10
        Me.LabelmodBCProd.Text = "Mod. determ. BC ICMS:"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(6, 7)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(99, 13)
        Me.Label116.TabIndex = 0
        Me.Label116.Text = "Situação Tributária:"
        '
        'cboididtribicmsProd
        '
        Me.cboididtribicmsProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboididtribicmsProd.FormattingEnabled = True
        Me.cboididtribicmsProd.Location = New System.Drawing.Point(124, 3)
        Me.cboididtribicmsProd.Name = "cboididtribicmsProd"
        Me.cboididtribicmsProd.Size = New System.Drawing.Size(579, 20)
        Me.cboididtribicmsProd.TabIndex = 1
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(6, 29)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(97, 13)
        Me.Label117.TabIndex = 3
        Me.Label117.Text = "Origem do produto:"
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.lblidtribipi)
        Me.TabPage12.Controls.Add(Me.lblidprodutosipi)
        Me.TabPage12.Controls.Add(Me.mskvUnid)
        Me.TabPage12.Controls.Add(Me.LabelvUnid)
        Me.TabPage12.Controls.Add(Me.mskqUnid)
        Me.TabPage12.Controls.Add(Me.LabelqUnid)
        Me.TabPage12.Controls.Add(Me.txtcEnq)
        Me.TabPage12.Controls.Add(Me.LabelcEnq)
        Me.TabPage12.Controls.Add(Me.lblidipi)
        Me.TabPage12.Controls.Add(Me.mskqSelo)
        Me.TabPage12.Controls.Add(Me.LabelqSelo)
        Me.TabPage12.Controls.Add(Me.txtcSelo)
        Me.TabPage12.Controls.Add(Me.LabelcSelo)
        Me.TabPage12.Controls.Add(Me.mskCNPJprodutor)
        Me.TabPage12.Controls.Add(Me.LabelCNPJprodutor)
        Me.TabPage12.Controls.Add(Me.txtclEnq)
        Me.TabPage12.Controls.Add(Me.LabelclEnq)
        Me.TabPage12.Controls.Add(Me.mskvIPI)
        Me.TabPage12.Controls.Add(Me.Label136)
        Me.TabPage12.Controls.Add(Me.mskpIPI)
        Me.TabPage12.Controls.Add(Me.LabelpIPI)
        Me.TabPage12.Controls.Add(Me.mskvBCIPI)
        Me.TabPage12.Controls.Add(Me.LabelvBCIPI)
        Me.TabPage12.Controls.Add(Me.cboTipoCalcIPI)
        Me.TabPage12.Controls.Add(Me.LabelTipoCalcIPI)
        Me.TabPage12.Controls.Add(Me.cboidipiprod)
        Me.TabPage12.Controls.Add(Me.Label122)
        Me.TabPage12.Controls.Add(Me.btnGravaIpi)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(927, 119)
        Me.TabPage12.TabIndex = 1
        Me.TabPage12.Text = "IPI"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'lblidtribipi
        '
        Me.lblidtribipi.Location = New System.Drawing.Point(481, 29)
        Me.lblidtribipi.Name = "lblidtribipi"
        Me.lblidtribipi.Size = New System.Drawing.Size(23, 16)
        Me.lblidtribipi.TabIndex = 13
        Me.lblidtribipi.Visible = False
        '
        'lblidprodutosipi
        '
        Me.lblidprodutosipi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidprodutosipi.Location = New System.Drawing.Point(841, 4)
        Me.lblidprodutosipi.Name = "lblidprodutosipi"
        Me.lblidprodutosipi.Size = New System.Drawing.Size(46, 21)
        Me.lblidprodutosipi.TabIndex = 26
        Me.lblidprodutosipi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidprodutosipi.Visible = False
        '
        'mskvUnid
        '
        Me.mskvUnid.Enabled = False
        Me.mskvUnid.Location = New System.Drawing.Point(158, 125)
        Me.mskvUnid.Name = "mskvUnid"
        Me.mskvUnid.Size = New System.Drawing.Size(101, 20)
        Me.mskvUnid.TabIndex = 12
        Me.mskvUnid.Text = "0,00"
        Me.mskvUnid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvUnid.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'LabelvUnid
        '
        Me.LabelvUnid.AutoSize = True
        Me.LabelvUnid.Location = New System.Drawing.Point(5, 129)
        Me.LabelvUnid.Name = "LabelvUnid"
        Me.LabelvUnid.Size = New System.Drawing.Size(139, 13)
        Me.LabelvUnid.TabIndex = 11
        Me.LabelvUnid.Text = "Valor por unidade tributável:"
        '
        'mskqUnid
        '
        Me.mskqUnid.Enabled = False
        Me.mskqUnid.Location = New System.Drawing.Point(158, 101)
        Me.mskqUnid.Name = "mskqUnid"
        Me.mskqUnid.Size = New System.Drawing.Size(101, 20)
        Me.mskqUnid.TabIndex = 10
        Me.mskqUnid.Text = "0,00"
        Me.mskqUnid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskqUnid.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'LabelqUnid
        '
        Me.LabelqUnid.AutoSize = True
        Me.LabelqUnid.Location = New System.Drawing.Point(5, 105)
        Me.LabelqUnid.Name = "LabelqUnid"
        Me.LabelqUnid.Size = New System.Drawing.Size(149, 13)
        Me.LabelqUnid.TabIndex = 9
        Me.LabelqUnid.Text = "Qtd. total da und. padão Trib.:"
        '
        'txtcEnq
        '
        Me.txtcEnq.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtcEnq.Location = New System.Drawing.Point(747, 101)
        Me.txtcEnq.MaxLength = 3
        Me.txtcEnq.Name = "txtcEnq"
        Me.txtcEnq.Size = New System.Drawing.Size(37, 20)
        Me.txtcEnq.TabIndex = 23
        Me.txtcEnq.Text = "999"
        '
        'LabelcEnq
        '
        Me.LabelcEnq.AutoSize = True
        Me.LabelcEnq.Location = New System.Drawing.Point(517, 105)
        Me.LabelcEnq.Name = "LabelcEnq"
        Me.LabelcEnq.Size = New System.Drawing.Size(121, 13)
        Me.LabelcEnq.TabIndex = 22
        Me.LabelcEnq.Text = "Código Enquadramento:"
        '
        'lblidipi
        '
        Me.lblidipi.Location = New System.Drawing.Point(380, 31)
        Me.lblidipi.Name = "lblidipi"
        Me.lblidipi.Size = New System.Drawing.Size(23, 16)
        Me.lblidipi.TabIndex = 4
        Me.lblidipi.Visible = False
        '
        'mskqSelo
        '
        Me.mskqSelo.Enabled = False
        Me.mskqSelo.Location = New System.Drawing.Point(747, 77)
        Me.mskqSelo.Name = "mskqSelo"
        Me.mskqSelo.Size = New System.Drawing.Size(37, 20)
        Me.mskqSelo.TabIndex = 21
        Me.mskqSelo.Text = "0"
        Me.mskqSelo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskqSelo.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'LabelqSelo
        '
        Me.LabelqSelo.AutoSize = True
        Me.LabelqSelo.Location = New System.Drawing.Point(517, 81)
        Me.LabelqSelo.Name = "LabelqSelo"
        Me.LabelqSelo.Size = New System.Drawing.Size(189, 13)
        Me.LabelqSelo.TabIndex = 20
        Me.LabelqSelo.Text = "Quantidade de selo de controle do IPI:"
        '
        'txtcSelo
        '
        Me.txtcSelo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtcSelo.Location = New System.Drawing.Point(747, 53)
        Me.txtcSelo.MaxLength = 60
        Me.txtcSelo.Name = "txtcSelo"
        Me.txtcSelo.Size = New System.Drawing.Size(128, 20)
        Me.txtcSelo.TabIndex = 19
        '
        'LabelcSelo
        '
        Me.LabelcSelo.AutoSize = True
        Me.LabelcSelo.Location = New System.Drawing.Point(517, 57)
        Me.LabelcSelo.Name = "LabelcSelo"
        Me.LabelcSelo.Size = New System.Drawing.Size(167, 13)
        Me.LabelcSelo.TabIndex = 18
        Me.LabelcSelo.Text = "Código do selo de controle do IPI:"
        '
        'mskCNPJprodutor
        '
        Me.mskCNPJprodutor.Location = New System.Drawing.Point(747, 29)
        Me.mskCNPJprodutor.Mask = "99,999,999/9999-99"
        Me.mskCNPJprodutor.Name = "mskCNPJprodutor"
        Me.mskCNPJprodutor.Size = New System.Drawing.Size(115, 20)
        Me.mskCNPJprodutor.TabIndex = 17
        Me.mskCNPJprodutor.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'LabelCNPJprodutor
        '
        Me.LabelCNPJprodutor.AutoSize = True
        Me.LabelCNPJprodutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCNPJprodutor.Location = New System.Drawing.Point(517, 33)
        Me.LabelCNPJprodutor.Name = "LabelCNPJprodutor"
        Me.LabelCNPJprodutor.Size = New System.Drawing.Size(94, 13)
        Me.LabelCNPJprodutor.TabIndex = 16
        Me.LabelCNPJprodutor.Text = "CNPJ do produtor:"
        '
        'txtclEnq
        '
        Me.txtclEnq.Location = New System.Drawing.Point(747, 6)
        Me.txtclEnq.MaxLength = 5
        Me.txtclEnq.Name = "txtclEnq"
        Me.txtclEnq.Size = New System.Drawing.Size(65, 20)
        Me.txtclEnq.TabIndex = 15
        '
        'LabelclEnq
        '
        Me.LabelclEnq.AutoSize = True
        Me.LabelclEnq.Location = New System.Drawing.Point(517, 10)
        Me.LabelclEnq.Name = "LabelclEnq"
        Me.LabelclEnq.Size = New System.Drawing.Size(224, 13)
        Me.LabelclEnq.TabIndex = 14
        Me.LabelclEnq.Text = "Classe de Enquadramento (Cigarros/Bebidas):"
        '
        'mskvIPI
        '
        Me.mskvIPI.Enabled = False
        Me.mskvIPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskvIPI.Location = New System.Drawing.Point(823, 125)
        Me.mskvIPI.Name = "mskvIPI"
        Me.mskvIPI.Size = New System.Drawing.Size(101, 20)
        Me.mskvIPI.TabIndex = 25
        Me.mskvIPI.Text = "0,00"
        Me.mskvIPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvIPI.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(747, 129)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(65, 13)
        Me.Label136.TabIndex = 24
        Me.Label136.Text = "Valor do IPI:"
        '
        'mskpIPI
        '
        Me.mskpIPI.Enabled = False
        Me.mskpIPI.Location = New System.Drawing.Point(158, 77)
        Me.mskpIPI.Name = "mskpIPI"
        Me.mskpIPI.Size = New System.Drawing.Size(101, 20)
        Me.mskpIPI.TabIndex = 8
        Me.mskpIPI.Text = "0,00"
        Me.mskpIPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskpIPI.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'LabelpIPI
        '
        Me.LabelpIPI.AutoSize = True
        Me.LabelpIPI.Location = New System.Drawing.Point(5, 81)
        Me.LabelpIPI.Name = "LabelpIPI"
        Me.LabelpIPI.Size = New System.Drawing.Size(98, 13)
        Me.LabelpIPI.TabIndex = 7
        Me.LabelpIPI.Text = "Alíquota do IPI (%):"
        '
        'mskvBCIPI
        '
        Me.mskvBCIPI.Enabled = False
        Me.mskvBCIPI.Location = New System.Drawing.Point(158, 53)
        Me.mskvBCIPI.Name = "mskvBCIPI"
        Me.mskvBCIPI.Size = New System.Drawing.Size(101, 20)
        Me.mskvBCIPI.TabIndex = 6
        Me.mskvBCIPI.Text = "0,00"
        Me.mskvBCIPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvBCIPI.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'LabelvBCIPI
        '
        Me.LabelvBCIPI.AutoSize = True
        Me.LabelvBCIPI.Location = New System.Drawing.Point(5, 57)
        Me.LabelvBCIPI.Name = "LabelvBCIPI"
        Me.LabelvBCIPI.Size = New System.Drawing.Size(103, 13)
        Me.LabelvBCIPI.TabIndex = 5
        Me.LabelvBCIPI.Text = "Base Cálculo do IPI:"
        '
        'cboTipoCalcIPI
        '
        Me.cboTipoCalcIPI.Enabled = False
        Me.cboTipoCalcIPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTipoCalcIPI.FormattingEnabled = True
        Me.cboTipoCalcIPI.Items.AddRange(New Object() {"Percentual", "Valor"})
        Me.cboTipoCalcIPI.Location = New System.Drawing.Point(158, 29)
        Me.cboTipoCalcIPI.Name = "cboTipoCalcIPI"
        Me.cboTipoCalcIPI.Size = New System.Drawing.Size(207, 20)
        Me.cboTipoCalcIPI.TabIndex = 3
        '
        'LabelTipoCalcIPI
        '
        Me.LabelTipoCalcIPI.AutoSize = True
        Me.LabelTipoCalcIPI.Location = New System.Drawing.Point(5, 33)
        Me.LabelTipoCalcIPI.Name = "LabelTipoCalcIPI"
        Me.LabelTipoCalcIPI.Size = New System.Drawing.Size(84, 13)
        Me.LabelTipoCalcIPI.TabIndex = 2
        Me.LabelTipoCalcIPI.Text = "Tipo de Cálculo:"
        '
        'cboidipiprod
        '
        Me.cboidipiprod.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboidipiprod.FormattingEnabled = True
        Me.cboidipiprod.Location = New System.Drawing.Point(158, 6)
        Me.cboidipiprod.Name = "cboidipiprod"
        Me.cboidipiprod.Size = New System.Drawing.Size(346, 20)
        Me.cboidipiprod.TabIndex = 1
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(5, 9)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(99, 13)
        Me.Label122.TabIndex = 0
        Me.Label122.Text = "Situação Tributária:"
        '
        'btnGravaIpi
        '
        Me.btnGravaIpi.Image = My.Resources.Resources.Save_24x24
        Me.btnGravaIpi.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravaIpi.Location = New System.Drawing.Point(893, 4)
        Me.btnGravaIpi.Name = "btnGravaIpi"
        Me.btnGravaIpi.Size = New System.Drawing.Size(32, 38)
        Me.btnGravaIpi.TabIndex = 27
        Me.btnGravaIpi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravaIpi.UseVisualStyleBackColor = True
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.lblidprodutospis)
        Me.TabPage15.Controls.Add(Me.mskvaliqprod)
        Me.TabPage15.Controls.Add(Me.Labelvaliqprod)
        Me.TabPage15.Controls.Add(Me.mskqbcprod)
        Me.TabPage15.Controls.Add(Me.Labelqbcprod)
        Me.TabPage15.Controls.Add(Me.lblidtribpis)
        Me.TabPage15.Controls.Add(Me.cbotipocalcsttribt)
        Me.TabPage15.Controls.Add(Me.Labeltipocalcsttribt)
        Me.TabPage15.Controls.Add(Me.mskvpis)
        Me.TabPage15.Controls.Add(Me.Labelvpis)
        Me.TabPage15.Controls.Add(Me.mskppis)
        Me.TabPage15.Controls.Add(Me.Labelppis)
        Me.TabPage15.Controls.Add(Me.mskvbcpis)
        Me.TabPage15.Controls.Add(Me.Labeltipocalcipiprod)
        Me.TabPage15.Controls.Add(Me.cbotipocalcipiprod)
        Me.TabPage15.Controls.Add(Me.Labelvbcpis)
        Me.TabPage15.Controls.Add(Me.cboidtribpisprod)
        Me.TabPage15.Controls.Add(Me.Label141)
        Me.TabPage15.Controls.Add(Me.btnGravaPis)
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(927, 119)
        Me.TabPage15.TabIndex = 4
        Me.TabPage15.Text = "PIS"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'lblidprodutospis
        '
        Me.lblidprodutospis.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidprodutospis.Location = New System.Drawing.Point(879, 45)
        Me.lblidprodutospis.Name = "lblidprodutospis"
        Me.lblidprodutospis.Size = New System.Drawing.Size(46, 21)
        Me.lblidprodutospis.TabIndex = 17
        Me.lblidprodutospis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidprodutospis.Visible = False
        '
        'mskvaliqprod
        '
        Me.mskvaliqprod.Enabled = False
        Me.mskvaliqprod.Location = New System.Drawing.Point(158, 116)
        Me.mskvaliqprod.Name = "mskvaliqprod"
        Me.mskvaliqprod.Size = New System.Drawing.Size(101, 20)
        Me.mskvaliqprod.TabIndex = 11
        Me.mskvaliqprod.Text = "0,00"
        Me.mskvaliqprod.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvaliqprod.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Labelvaliqprod
        '
        Me.Labelvaliqprod.AutoSize = True
        Me.Labelvaliqprod.Location = New System.Drawing.Point(4, 119)
        Me.Labelvaliqprod.Name = "Labelvaliqprod"
        Me.Labelvaliqprod.Size = New System.Drawing.Size(108, 13)
        Me.Labelvaliqprod.TabIndex = 10
        Me.Labelvaliqprod.Text = "Alíquota do PIS (R$):"
        '
        'mskqbcprod
        '
        Me.mskqbcprod.Enabled = False
        Me.mskqbcprod.Location = New System.Drawing.Point(158, 138)
        Me.mskqbcprod.Name = "mskqbcprod"
        Me.mskqbcprod.Size = New System.Drawing.Size(101, 20)
        Me.mskqbcprod.TabIndex = 13
        Me.mskqbcprod.Text = "0,00"
        Me.mskqbcprod.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskqbcprod.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Labelqbcprod
        '
        Me.Labelqbcprod.AutoSize = True
        Me.Labelqbcprod.Location = New System.Drawing.Point(4, 142)
        Me.Labelqbcprod.Name = "Labelqbcprod"
        Me.Labelqbcprod.Size = New System.Drawing.Size(107, 13)
        Me.Labelqbcprod.TabIndex = 12
        Me.Labelqbcprod.Text = "Quantidade Vendida:"
        '
        'lblidtribpis
        '
        Me.lblidtribpis.Location = New System.Drawing.Point(846, 29)
        Me.lblidtribpis.Name = "lblidtribpis"
        Me.lblidtribpis.Size = New System.Drawing.Size(23, 16)
        Me.lblidtribpis.TabIndex = 16
        Me.lblidtribpis.Visible = False
        '
        'cbotipocalcsttribt
        '
        Me.cbotipocalcsttribt.Enabled = False
        Me.cbotipocalcsttribt.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbotipocalcsttribt.FormattingEnabled = True
        Me.cbotipocalcsttribt.Items.AddRange(New Object() {"Percentual", "Valor"})
        Me.cbotipocalcsttribt.Location = New System.Drawing.Point(158, 50)
        Me.cbotipocalcsttribt.Name = "cbotipocalcsttribt"
        Me.cbotipocalcsttribt.Size = New System.Drawing.Size(149, 20)
        Me.cbotipocalcsttribt.TabIndex = 5
        '
        'Labeltipocalcsttribt
        '
        Me.Labeltipocalcsttribt.AutoSize = True
        Me.Labeltipocalcsttribt.Location = New System.Drawing.Point(4, 54)
        Me.Labeltipocalcsttribt.Name = "Labeltipocalcsttribt"
        Me.Labeltipocalcsttribt.Size = New System.Drawing.Size(144, 13)
        Me.Labeltipocalcsttribt.TabIndex = 4
        Me.Labeltipocalcsttribt.Text = "Tipo de Cálculo ST tributário:"
        '
        'mskvpis
        '
        Me.mskvpis.Enabled = False
        Me.mskvpis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskvpis.Location = New System.Drawing.Point(820, 138)
        Me.mskvpis.Name = "mskvpis"
        Me.mskvpis.Size = New System.Drawing.Size(101, 20)
        Me.mskvpis.TabIndex = 15
        Me.mskvpis.Text = "0,00"
        Me.mskvpis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvpis.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Labelvpis
        '
        Me.Labelvpis.AutoSize = True
        Me.Labelvpis.Location = New System.Drawing.Point(743, 142)
        Me.Labelvpis.Name = "Labelvpis"
        Me.Labelvpis.Size = New System.Drawing.Size(69, 13)
        Me.Labelvpis.TabIndex = 14
        Me.Labelvpis.Text = "Valor do PIS:"
        '
        'mskppis
        '
        Me.mskppis.Enabled = False
        Me.mskppis.Location = New System.Drawing.Point(158, 94)
        Me.mskppis.Name = "mskppis"
        Me.mskppis.Size = New System.Drawing.Size(101, 20)
        Me.mskppis.TabIndex = 9
        Me.mskppis.Text = "0,00"
        Me.mskppis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskppis.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Labelppis
        '
        Me.Labelppis.AutoSize = True
        Me.Labelppis.Location = New System.Drawing.Point(4, 97)
        Me.Labelppis.Name = "Labelppis"
        Me.Labelppis.Size = New System.Drawing.Size(102, 13)
        Me.Labelppis.TabIndex = 8
        Me.Labelppis.Text = "Alíquota do PIS (%):"
        '
        'mskvbcpis
        '
        Me.mskvbcpis.Enabled = False
        Me.mskvbcpis.Location = New System.Drawing.Point(158, 72)
        Me.mskvbcpis.Name = "mskvbcpis"
        Me.mskvbcpis.Size = New System.Drawing.Size(101, 20)
        Me.mskvbcpis.TabIndex = 7
        Me.mskvbcpis.Text = "0,00"
        Me.mskvbcpis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvbcpis.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Labeltipocalcipiprod
        '
        Me.Labeltipocalcipiprod.AutoSize = True
        Me.Labeltipocalcipiprod.Location = New System.Drawing.Point(4, 32)
        Me.Labeltipocalcipiprod.Name = "Labeltipocalcipiprod"
        Me.Labeltipocalcipiprod.Size = New System.Drawing.Size(84, 13)
        Me.Labeltipocalcipiprod.TabIndex = 2
        Me.Labeltipocalcipiprod.Text = "Tipo de Cálculo:"
        '
        'cbotipocalcipiprod
        '
        Me.cbotipocalcipiprod.Enabled = False
        Me.cbotipocalcipiprod.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbotipocalcipiprod.FormattingEnabled = True
        Me.cbotipocalcipiprod.Items.AddRange(New Object() {"Percentual", "Valor"})
        Me.cbotipocalcipiprod.Location = New System.Drawing.Point(158, 28)
        Me.cbotipocalcipiprod.Name = "cbotipocalcipiprod"
        Me.cbotipocalcipiprod.Size = New System.Drawing.Size(149, 20)
        Me.cbotipocalcipiprod.TabIndex = 3
        '
        'Labelvbcpis
        '
        Me.Labelvbcpis.AutoSize = True
        Me.Labelvbcpis.Location = New System.Drawing.Point(4, 75)
        Me.Labelvbcpis.Name = "Labelvbcpis"
        Me.Labelvbcpis.Size = New System.Drawing.Size(107, 13)
        Me.Labelvbcpis.TabIndex = 6
        Me.Labelvbcpis.Text = "Base Cálculo do PIS:"
        '
        'cboidtribpisprod
        '
        Me.cboidtribpisprod.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboidtribpisprod.FormattingEnabled = True
        Me.cboidtribpisprod.Location = New System.Drawing.Point(159, 6)
        Me.cboidtribpisprod.Name = "cboidtribpisprod"
        Me.cboidtribpisprod.Size = New System.Drawing.Size(711, 20)
        Me.cboidtribpisprod.TabIndex = 1
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(4, 10)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(99, 13)
        Me.Label141.TabIndex = 0
        Me.Label141.Text = "Situação Tributária:"
        '
        'btnGravaPis
        '
        Me.btnGravaPis.Image = My.Resources.Resources.Save_24x24
        Me.btnGravaPis.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravaPis.Location = New System.Drawing.Point(893, 4)
        Me.btnGravaPis.Name = "btnGravaPis"
        Me.btnGravaPis.Size = New System.Drawing.Size(32, 38)
        Me.btnGravaPis.TabIndex = 18
        Me.btnGravaPis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravaPis.UseVisualStyleBackColor = True
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.lblidprodutoscofins)
        Me.TabPage13.Controls.Add(Me.lblidtribcofins)
        Me.TabPage13.Controls.Add(Me.Labelvaliqprodcofins)
        Me.TabPage13.Controls.Add(Me.Labelvcofins)
        Me.TabPage13.Controls.Add(Me.Labelqbcprodcofins)
        Me.TabPage13.Controls.Add(Me.mskpcofins)
        Me.TabPage13.Controls.Add(Me.Labelpcofins)
        Me.TabPage13.Controls.Add(Me.mskvbccofins)
        Me.TabPage13.Controls.Add(Me.Labelvbccofins)
        Me.TabPage13.Controls.Add(Me.cbotipocalccofinsprod)
        Me.TabPage13.Controls.Add(Me.Label123)
        Me.TabPage13.Controls.Add(Me.mskvaliqprodcofins)
        Me.TabPage13.Controls.Add(Me.mskqbcprodcofins)
        Me.TabPage13.Controls.Add(Me.cbotipocalcsttribtcofins)
        Me.TabPage13.Controls.Add(Me.Label119)
        Me.TabPage13.Controls.Add(Me.mskvcofins)
        Me.TabPage13.Controls.Add(Me.cboidtribcofinsprod)
        Me.TabPage13.Controls.Add(Me.Label156)
        Me.TabPage13.Controls.Add(Me.btnGravaCofins)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(927, 119)
        Me.TabPage13.TabIndex = 2
        Me.TabPage13.Text = "COFINS"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'lblidprodutoscofins
        '
        Me.lblidprodutoscofins.Location = New System.Drawing.Point(897, 45)
        Me.lblidprodutoscofins.Name = "lblidprodutoscofins"
        Me.lblidprodutoscofins.Size = New System.Drawing.Size(23, 16)
        Me.lblidprodutoscofins.TabIndex = 17
        Me.lblidprodutoscofins.Visible = False
        '
        'lblidtribcofins
        '
        Me.lblidtribcofins.Location = New System.Drawing.Point(846, 30)
        Me.lblidtribcofins.Name = "lblidtribcofins"
        Me.lblidtribcofins.Size = New System.Drawing.Size(23, 16)
        Me.lblidtribcofins.TabIndex = 16
        Me.lblidtribcofins.Visible = False
        '
        'Labelvaliqprodcofins
        '
        Me.Labelvaliqprodcofins.AutoSize = True
        Me.Labelvaliqprodcofins.Location = New System.Drawing.Point(5, 120)
        Me.Labelvaliqprodcofins.Name = "Labelvaliqprodcofins"
        Me.Labelvaliqprodcofins.Size = New System.Drawing.Size(130, 13)
        Me.Labelvaliqprodcofins.TabIndex = 10
        Me.Labelvaliqprodcofins.Text = "Alíquota da COFINS (R$):"
        '
        'Labelvcofins
        '
        Me.Labelvcofins.AutoSize = True
        Me.Labelvcofins.Location = New System.Drawing.Point(727, 142)
        Me.Labelvcofins.Name = "Labelvcofins"
        Me.Labelvcofins.Size = New System.Drawing.Size(91, 13)
        Me.Labelvcofins.TabIndex = 14
        Me.Labelvcofins.Text = "Valor da COFINS:"
        '
        'Labelqbcprodcofins
        '
        Me.Labelqbcprodcofins.AutoSize = True
        Me.Labelqbcprodcofins.Location = New System.Drawing.Point(5, 142)
        Me.Labelqbcprodcofins.Name = "Labelqbcprodcofins"
        Me.Labelqbcprodcofins.Size = New System.Drawing.Size(107, 13)
        Me.Labelqbcprodcofins.TabIndex = 12
        Me.Labelqbcprodcofins.Text = "Quantidade Vendida:"
        '
        'mskpcofins
        '
        Me.mskpcofins.Enabled = False
        Me.mskpcofins.Location = New System.Drawing.Point(158, 94)
        Me.mskpcofins.Name = "mskpcofins"
        Me.mskpcofins.Size = New System.Drawing.Size(101, 20)
        Me.mskpcofins.TabIndex = 9
        Me.mskpcofins.Text = "0,00"
        Me.mskpcofins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskpcofins.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Labelpcofins
        '
        Me.Labelpcofins.AutoSize = True
        Me.Labelpcofins.Location = New System.Drawing.Point(5, 98)
        Me.Labelpcofins.Name = "Labelpcofins"
        Me.Labelpcofins.Size = New System.Drawing.Size(124, 13)
        Me.Labelpcofins.TabIndex = 8
        Me.Labelpcofins.Text = "Alíquota da COFINS (%):"
        '
        'mskvbccofins
        '
        Me.mskvbccofins.Enabled = False
        Me.mskvbccofins.Location = New System.Drawing.Point(158, 72)
        Me.mskvbccofins.Name = "mskvbccofins"
        Me.mskvbccofins.Size = New System.Drawing.Size(101, 20)
        Me.mskvbccofins.TabIndex = 7
        Me.mskvbccofins.Text = "0,00"
        Me.mskvbccofins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvbccofins.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Labelvbccofins
        '
        Me.Labelvbccofins.AutoSize = True
        Me.Labelvbccofins.Location = New System.Drawing.Point(5, 76)
        Me.Labelvbccofins.Name = "Labelvbccofins"
        Me.Labelvbccofins.Size = New System.Drawing.Size(129, 13)
        Me.Labelvbccofins.TabIndex = 6
        Me.Labelvbccofins.Text = "Base Cálculo da COFINS:"
        '
        'cbotipocalccofinsprod
        '
        Me.cbotipocalccofinsprod.Enabled = False
        Me.cbotipocalccofinsprod.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbotipocalccofinsprod.FormattingEnabled = True
        Me.cbotipocalccofinsprod.Items.AddRange(New Object() {"Percentual", "Valor"})
        Me.cbotipocalccofinsprod.Location = New System.Drawing.Point(158, 28)
        Me.cbotipocalccofinsprod.Name = "cbotipocalccofinsprod"
        Me.cbotipocalccofinsprod.Size = New System.Drawing.Size(149, 20)
        Me.cbotipocalccofinsprod.TabIndex = 3
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(5, 32)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(84, 13)
        Me.Label123.TabIndex = 2
        Me.Label123.Text = "Tipo de Cálculo:"
        '
        'mskvaliqprodcofins
        '
        Me.mskvaliqprodcofins.Enabled = False
        Me.mskvaliqprodcofins.Location = New System.Drawing.Point(158, 116)
        Me.mskvaliqprodcofins.Name = "mskvaliqprodcofins"
        Me.mskvaliqprodcofins.Size = New System.Drawing.Size(101, 20)
        Me.mskvaliqprodcofins.TabIndex = 11
        Me.mskvaliqprodcofins.Text = "0,00"
        Me.mskvaliqprodcofins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvaliqprodcofins.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskqbcprodcofins
        '
        Me.mskqbcprodcofins.Enabled = False
        Me.mskqbcprodcofins.Location = New System.Drawing.Point(158, 138)
        Me.mskqbcprodcofins.Name = "mskqbcprodcofins"
        Me.mskqbcprodcofins.Size = New System.Drawing.Size(101, 20)
        Me.mskqbcprodcofins.TabIndex = 13
        Me.mskqbcprodcofins.Text = "0,00"
        Me.mskqbcprodcofins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskqbcprodcofins.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'cbotipocalcsttribtcofins
        '
        Me.cbotipocalcsttribtcofins.Enabled = False
        Me.cbotipocalcsttribtcofins.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbotipocalcsttribtcofins.FormattingEnabled = True
        Me.cbotipocalcsttribtcofins.Items.AddRange(New Object() {"Percentual", "Valor"})
        Me.cbotipocalcsttribtcofins.Location = New System.Drawing.Point(158, 50)
        Me.cbotipocalcsttribtcofins.Name = "cbotipocalcsttribtcofins"
        Me.cbotipocalcsttribtcofins.Size = New System.Drawing.Size(149, 20)
        Me.cbotipocalcsttribtcofins.TabIndex = 5
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(5, 54)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(144, 13)
        Me.Label119.TabIndex = 4
        Me.Label119.Text = "Tipo de Cálculo ST tributário:"
        '
        'mskvcofins
        '
        Me.mskvcofins.Enabled = False
        Me.mskvcofins.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskvcofins.Location = New System.Drawing.Point(821, 138)
        Me.mskvcofins.Name = "mskvcofins"
        Me.mskvcofins.Size = New System.Drawing.Size(101, 20)
        Me.mskvcofins.TabIndex = 15
        Me.mskvcofins.Text = "0,00"
        Me.mskvcofins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvcofins.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'cboidtribcofinsprod
        '
        Me.cboidtribcofinsprod.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboidtribcofinsprod.FormattingEnabled = True
        Me.cboidtribcofinsprod.Location = New System.Drawing.Point(158, 6)
        Me.cboidtribcofinsprod.Name = "cboidtribcofinsprod"
        Me.cboidtribcofinsprod.Size = New System.Drawing.Size(711, 20)
        Me.cboidtribcofinsprod.TabIndex = 1
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(5, 10)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(99, 13)
        Me.Label156.TabIndex = 0
        Me.Label156.Text = "Situação Tributária:"
        '
        'btnGravaCofins
        '
        Me.btnGravaCofins.Image = My.Resources.Resources.Save_24x24
        Me.btnGravaCofins.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravaCofins.Location = New System.Drawing.Point(893, 4)
        Me.btnGravaCofins.Name = "btnGravaCofins"
        Me.btnGravaCofins.Size = New System.Drawing.Size(32, 38)
        Me.btnGravaCofins.TabIndex = 18
        Me.btnGravaCofins.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravaCofins.UseVisualStyleBackColor = True
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.btnGravaII)
        Me.TabPage14.Controls.Add(Me.Labelvii)
        Me.TabPage14.Controls.Add(Me.mskvii)
        Me.TabPage14.Controls.Add(Me.mskvbii)
        Me.TabPage14.Controls.Add(Me.Labelkvbii)
        Me.TabPage14.Controls.Add(Me.mskviof)
        Me.TabPage14.Controls.Add(Me.Labelviof)
        Me.TabPage14.Controls.Add(Me.mskvdespadu)
        Me.TabPage14.Controls.Add(Me.Labelvdespadu)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(927, 119)
        Me.TabPage14.TabIndex = 3
        Me.TabPage14.Text = "Imp. Importação"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'btnGravaII
        '
        Me.btnGravaII.Image = My.Resources.Resources.Save_24x24
        Me.btnGravaII.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravaII.Location = New System.Drawing.Point(893, 4)
        Me.btnGravaII.Name = "btnGravaII"
        Me.btnGravaII.Size = New System.Drawing.Size(32, 38)
        Me.btnGravaII.TabIndex = 8
        Me.btnGravaII.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravaII.UseVisualStyleBackColor = True
        '
        'Labelvii
        '
        Me.Labelvii.AutoSize = True
        Me.Labelvii.Location = New System.Drawing.Point(638, 138)
        Me.Labelvii.Name = "Labelvii"
        Me.Labelvii.Size = New System.Drawing.Size(174, 13)
        Me.Labelvii.TabIndex = 6
        Me.Labelvii.Text = "Valor do Imposto sobre Importação:"
        '
        'mskvii
        '
        Me.mskvii.Enabled = False
        Me.mskvii.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskvii.Location = New System.Drawing.Point(825, 135)
        Me.mskvii.Name = "mskvii"
        Me.mskvii.Size = New System.Drawing.Size(101, 20)
        Me.mskvii.TabIndex = 7
        Me.mskvii.Text = "0,00"
        Me.mskvii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvii.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskvbii
        '
        Me.mskvbii.Enabled = False
        Me.mskvbii.Location = New System.Drawing.Point(161, 7)
        Me.mskvbii.Name = "mskvbii"
        Me.mskvbii.Size = New System.Drawing.Size(101, 20)
        Me.mskvbii.TabIndex = 1
        Me.mskvbii.Text = "0,00"
        Me.mskvbii.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvbii.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Labelkvbii
        '
        Me.Labelkvbii.AutoSize = True
        Me.Labelkvbii.Location = New System.Drawing.Point(8, 11)
        Me.Labelkvbii.Name = "Labelkvbii"
        Me.Labelkvbii.Size = New System.Drawing.Size(96, 13)
        Me.Labelkvbii.TabIndex = 0
        Me.Labelkvbii.Text = "Base Cálculo do II:"
        '
        'mskviof
        '
        Me.mskviof.Enabled = False
        Me.mskviof.Location = New System.Drawing.Point(161, 52)
        Me.mskviof.Name = "mskviof"
        Me.mskviof.Size = New System.Drawing.Size(101, 20)
        Me.mskviof.TabIndex = 5
        Me.mskviof.Text = "0,00"
        Me.mskviof.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskviof.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Labelviof
        '
        Me.Labelviof.AutoSize = True
        Me.Labelviof.Location = New System.Drawing.Point(8, 56)
        Me.Labelviof.Name = "Labelviof"
        Me.Labelviof.Size = New System.Drawing.Size(92, 13)
        Me.Labelviof.TabIndex = 4
        Me.Labelviof.Text = "Valor do IOF (R$):"
        '
        'mskvdespadu
        '
        Me.mskvdespadu.Enabled = False
        Me.mskvdespadu.Location = New System.Drawing.Point(161, 30)
        Me.mskvdespadu.Name = "mskvdespadu"
        Me.mskvdespadu.Size = New System.Drawing.Size(101, 20)
        Me.mskvdespadu.TabIndex = 3
        Me.mskvdespadu.Text = "0,00"
        Me.mskvdespadu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvdespadu.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Labelvdespadu
        '
        Me.Labelvdespadu.AutoSize = True
        Me.Labelvdespadu.Location = New System.Drawing.Point(8, 34)
        Me.Labelvdespadu.Name = "Labelvdespadu"
        Me.Labelvdespadu.Size = New System.Drawing.Size(135, 13)
        Me.Labelvdespadu.TabIndex = 2
        Me.Labelvdespadu.Text = "Despesas aduaneiras (R$):"
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.txtncm)
        Me.TabPage17.Controls.Add(Me.Label60)
        Me.TabPage17.Controls.Add(Me.txtinfoadicionaistrib)
        Me.TabPage17.Controls.Add(Me.Label126)
        Me.TabPage17.Controls.Add(Me.chkBalanca)
        Me.TabPage17.Location = New System.Drawing.Point(4, 22)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Size = New System.Drawing.Size(927, 119)
        Me.TabPage17.TabIndex = 5
        Me.TabPage17.Text = "Informações complementares"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'txtncm
        '
        Me.txtncm.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtncm.Location = New System.Drawing.Point(481, 25)
        Me.txtncm.MaxLength = 8
        Me.txtncm.Name = "txtncm"
        Me.txtncm.Size = New System.Drawing.Size(99, 20)
        Me.txtncm.TabIndex = 47
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(479, 9)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(54, 13)
        Me.Label60.TabIndex = 46
        Me.Label60.Text = "NCM/SH:"
        '
        'txtinfoadicionaistrib
        '
        Me.txtinfoadicionaistrib.Location = New System.Drawing.Point(12, 25)
        Me.txtinfoadicionaistrib.MaxLength = 500
        Me.txtinfoadicionaistrib.Multiline = True
        Me.txtinfoadicionaistrib.Name = "txtinfoadicionaistrib"
        Me.txtinfoadicionaistrib.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtinfoadicionaistrib.Size = New System.Drawing.Size(450, 122)
        Me.txtinfoadicionaistrib.TabIndex = 1
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(9, 5)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(220, 13)
        Me.Label126.TabIndex = 0
        Me.Label126.Text = "Informações tributárias adicionais do produto:"
        '
        'chkBalanca
        '
        Me.chkBalanca.AutoSize = True
        Me.chkBalanca.Location = New System.Drawing.Point(617, 8)
        Me.chkBalanca.Name = "chkBalanca"
        Me.chkBalanca.Size = New System.Drawing.Size(141, 17)
        Me.chkBalanca.TabIndex = 41
        Me.chkBalanca.Text = "Peso obtido por balança"
        Me.chkBalanca.UseVisualStyleBackColor = True
        Me.chkBalanca.Visible = False
        '
        'btnLog
        '
        Me.btnLog.ImageKey = "Private.ico"
        Me.btnLog.ImageList = Me.ImageList1
        Me.btnLog.Location = New System.Drawing.Point(125, 31)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(22, 20)
        Me.btnLog.TabIndex = 4
        Me.btnLog.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnLog, "Verifica o log do registro")
        Me.btnLog.UseVisualStyleBackColor = True
        Me.btnLog.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "procurar_24x24.png")
        Me.ImageList1.Images.SetKeyName(3, "Stock Index Down_24x24.png")
        Me.ImageList1.Images.SetKeyName(4, "Private.ico")
        '
        'txtCodProdFabricante
        '
        Me.txtCodProdFabricante.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodProdFabricante.Location = New System.Drawing.Point(113, 185)
        Me.txtCodProdFabricante.MaxLength = 10
        Me.txtCodProdFabricante.Name = "txtCodProdFabricante"
        Me.txtCodProdFabricante.Size = New System.Drawing.Size(143, 20)
        Me.txtCodProdFabricante.TabIndex = 40
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(111, 172)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(144, 13)
        Me.Label56.TabIndex = 39
        Me.Label56.Text = "Cód. Fabricante/Fornecedor:"
        '
        'btnCode39
        '
        Me.btnCode39.Location = New System.Drawing.Point(80, 171)
        Me.btnCode39.Name = "btnCode39"
        Me.btnCode39.Size = New System.Drawing.Size(21, 14)
        Me.btnCode39.TabIndex = 45
        Me.btnCode39.TabStop = False
        Me.btnCode39.Text = "|||"
        Me.btnCode39.UseVisualStyleBackColor = True
        Me.btnCode39.Visible = False
        '
        'btnPesquisaProduto
        '
        Me.btnPesquisaProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesquisaProduto.ImageKey = "procurar_24x24.png"
        Me.btnPesquisaProduto.ImageList = Me.ImageList1
        Me.btnPesquisaProduto.Location = New System.Drawing.Point(100, 31)
        Me.btnPesquisaProduto.Name = "btnPesquisaProduto"
        Me.btnPesquisaProduto.Size = New System.Drawing.Size(22, 20)
        Me.btnPesquisaProduto.TabIndex = 3
        Me.btnPesquisaProduto.TabStop = False
        Me.btnPesquisaProduto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnPesquisaProduto, "Consulta um prodotu existente")
        Me.btnPesquisaProduto.UseVisualStyleBackColor = True
        '
        'txtProdutoEquivalente
        '
        Me.txtProdutoEquivalente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProdutoEquivalente.Location = New System.Drawing.Point(584, 70)
        Me.txtProdutoEquivalente.MaxLength = 70
        Me.txtProdutoEquivalente.Name = "txtProdutoEquivalente"
        Me.txtProdutoEquivalente.Size = New System.Drawing.Size(343, 20)
        Me.txtProdutoEquivalente.TabIndex = 15
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(582, 54)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(141, 13)
        Me.Label53.TabIndex = 14
        Me.Label53.Text = "Produto Equivalente/Similar:"
        '
        'imageNameTextBox
        '
        Me.imageNameTextBox.Location = New System.Drawing.Point(412, 8)
        Me.imageNameTextBox.Name = "imageNameTextBox"
        Me.imageNameTextBox.Size = New System.Drawing.Size(166, 20)
        Me.imageNameTextBox.TabIndex = 7
        Me.imageNameTextBox.Visible = False
        '
        'lblCodDepartamento
        '
        Me.lblCodDepartamento.BackColor = System.Drawing.Color.Transparent
        Me.lblCodDepartamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodDepartamento.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodDepartamento.Location = New System.Drawing.Point(802, 93)
        Me.lblCodDepartamento.Name = "lblCodDepartamento"
        Me.lblCodDepartamento.Size = New System.Drawing.Size(122, 13)
        Me.lblCodDepartamento.TabIndex = 20
        Me.lblCodDepartamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(581, 92)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(77, 13)
        Me.Label39.TabIndex = 18
        Me.Label39.Text = "Departamento:"
        '
        'cboCodDepartamento
        '
        Me.cboCodDepartamento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCodDepartamento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCodDepartamento.FormattingEnabled = True
        Me.cboCodDepartamento.Location = New System.Drawing.Point(585, 107)
        Me.cboCodDepartamento.Name = "cboCodDepartamento"
        Me.cboCodDepartamento.Size = New System.Drawing.Size(342, 21)
        Me.cboCodDepartamento.TabIndex = 19
        '
        'lblCodFabricante
        '
        Me.lblCodFabricante.BackColor = System.Drawing.Color.Transparent
        Me.lblCodFabricante.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodFabricante.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodFabricante.Location = New System.Drawing.Point(686, 131)
        Me.lblCodFabricante.Name = "lblCodFabricante"
        Me.lblCodFabricante.Size = New System.Drawing.Size(43, 13)
        Me.lblCodFabricante.TabIndex = 33
        Me.lblCodFabricante.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCodMarcaModelo
        '
        Me.lblCodMarcaModelo.BackColor = System.Drawing.Color.Transparent
        Me.lblCodMarcaModelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodMarcaModelo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodMarcaModelo.Location = New System.Drawing.Point(895, 130)
        Me.lblCodMarcaModelo.Name = "lblCodMarcaModelo"
        Me.lblCodMarcaModelo.Size = New System.Drawing.Size(43, 13)
        Me.lblCodMarcaModelo.TabIndex = 36
        Me.lblCodMarcaModelo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCodSubGrupo
        '
        Me.lblCodSubGrupo.BackColor = System.Drawing.Color.Transparent
        Me.lblCodSubGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodSubGrupo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodSubGrupo.Location = New System.Drawing.Point(453, 133)
        Me.lblCodSubGrupo.Name = "lblCodSubGrupo"
        Me.lblCodSubGrupo.Size = New System.Drawing.Size(43, 13)
        Me.lblCodSubGrupo.TabIndex = 30
        Me.lblCodSubGrupo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCodGrupoProduto
        '
        Me.lblCodGrupoProduto.BackColor = System.Drawing.Color.Transparent
        Me.lblCodGrupoProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodGrupoProduto.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodGrupoProduto.Location = New System.Drawing.Point(216, 131)
        Me.lblCodGrupoProduto.Name = "lblCodGrupoProduto"
        Me.lblCodGrupoProduto.Size = New System.Drawing.Size(45, 13)
        Me.lblCodGrupoProduto.TabIndex = 27
        Me.lblCodGrupoProduto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(733, 131)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(45, 13)
        Me.Label25.TabIndex = 34
        Me.Label25.Text = "Modelo:"
        '
        'cboCodMarcaModelo
        '
        Me.cboCodMarcaModelo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCodMarcaModelo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCodMarcaModelo.FormattingEnabled = True
        Me.cboCodMarcaModelo.Location = New System.Drawing.Point(736, 147)
        Me.cboCodMarcaModelo.Name = "cboCodMarcaModelo"
        Me.cboCodMarcaModelo.Size = New System.Drawing.Size(281, 21)
        Me.cboCodMarcaModelo.TabIndex = 35
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(263, 131)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(56, 13)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "Subgrupo:"
        '
        'cboCodSubGrupo
        '
        Me.cboCodSubGrupo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCodSubGrupo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCodSubGrupo.FormattingEnabled = True
        Me.cboCodSubGrupo.Location = New System.Drawing.Point(266, 147)
        Me.cboCodSubGrupo.Name = "cboCodSubGrupo"
        Me.cboCodSubGrupo.Size = New System.Drawing.Size(230, 21)
        Me.cboCodSubGrupo.TabIndex = 29
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(8, 271)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(93, 13)
        Me.Label31.TabIndex = 48
        Me.Label31.Text = "Último fornecedor:"
        '
        'cboCodUltimoFornecedor
        '
        Me.cboCodUltimoFornecedor.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCodUltimoFornecedor.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCodUltimoFornecedor.FormattingEnabled = True
        Me.cboCodUltimoFornecedor.Location = New System.Drawing.Point(11, 287)
        Me.cboCodUltimoFornecedor.Name = "cboCodUltimoFornecedor"
        Me.cboCodUltimoFornecedor.Size = New System.Drawing.Size(245, 21)
        Me.cboCodUltimoFornecedor.TabIndex = 49
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 131)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(78, 13)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "Grupo produto:"
        '
        'cboCodGrupoProduto
        '
        Me.cboCodGrupoProduto.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCodGrupoProduto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCodGrupoProduto.FormattingEnabled = True
        Me.cboCodGrupoProduto.Location = New System.Drawing.Point(9, 147)
        Me.cboCodGrupoProduto.Name = "cboCodGrupoProduto"
        Me.cboCodGrupoProduto.Size = New System.Drawing.Size(246, 21)
        Me.cboCodGrupoProduto.TabIndex = 24
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ImageList = Me.imageAbas
        Me.TabControl1.Location = New System.Drawing.Point(263, 175)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(799, 154)
        Me.TabControl1.TabIndex = 51
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.chknaocontrolarestoque)
        Me.TabPage1.Controls.Add(Me.cbotipoproduto)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.btnReservados)
        Me.TabPage1.Controls.Add(Me.chkControlarItensUnitarios)
        Me.TabPage1.Controls.Add(Me.lblidalmoxarifado)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.cboidalmoxarifado)
        Me.TabPage1.Controls.Add(Me.mskQtdEstoquePA)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label59)
        Me.TabPage1.Controls.Add(Me.lblemprestado)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.lblLivre)
        Me.TabPage1.Controls.Add(Me.lblReserva)
        Me.TabPage1.Controls.Add(Me.btnEM)
        Me.TabPage1.Controls.Add(Me.btnCalcEM)
        Me.TabPage1.Controls.Add(Me.btnCalcPontoPedido)
        Me.TabPage1.Controls.Add(Me.lblUndLE)
        Me.TabPage1.Controls.Add(Me.lblUndPP)
        Me.TabPage1.Controls.Add(Me.lblEMin)
        Me.TabPage1.Controls.Add(Me.Label52)
        Me.TabPage1.Controls.Add(Me.mskLoteEconomico)
        Me.TabPage1.Controls.Add(Me.Label51)
        Me.TabPage1.Controls.Add(Me.mskPontoPedido)
        Me.TabPage1.Controls.Add(Me.mskGiroMedio)
        Me.TabPage1.Controls.Add(Me.Label49)
        Me.TabPage1.Controls.Add(Me.chkUsarEmOS)
        Me.TabPage1.Controls.Add(Me.mskPrazoReposicao)
        Me.TabPage1.Controls.Add(Me.mskQtdEstoqueAtual)
        Me.TabPage1.Controls.Add(Me.mskQtdEstoqueMaximo)
        Me.TabPage1.Controls.Add(Me.mskQtdEstoqueMinimo)
        Me.TabPage1.Controls.Add(Me.txtLocalizacaoEstoque)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.cboTipoEstoque)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.LblGiro)
        Me.TabPage1.Controls.Add(Me.lblEMax)
        Me.TabPage1.Controls.Add(Me.btnHelpEstoque)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(791, 127)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Estoque     "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(98, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 13)
        Me.Label9.TabIndex = 94
        Me.Label9.Text = "Tipo controle:"
        '
        'chknaocontrolarestoque
        '
        Me.chknaocontrolarestoque.AutoSize = True
        Me.chknaocontrolarestoque.Location = New System.Drawing.Point(629, 98)
        Me.chknaocontrolarestoque.Name = "chknaocontrolarestoque"
        Me.chknaocontrolarestoque.Size = New System.Drawing.Size(131, 17)
        Me.chknaocontrolarestoque.TabIndex = 94
        Me.chknaocontrolarestoque.TabStop = False
        Me.chknaocontrolarestoque.Text = "Não controlar estoque"
        Me.ToolTip1.SetToolTip(Me.chknaocontrolarestoque, "Marque para não controlar o estoque desse item")
        Me.chknaocontrolarestoque.UseVisualStyleBackColor = True
        '
        'cbotipoproduto
        '
        Me.cbotipoproduto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotipoproduto.FormattingEnabled = True
        Me.cbotipoproduto.Items.AddRange(New Object() {"0 - Simples", "1 - Itens unitários", "2 - Kit produtos", "3 - Grade"})
        Me.cbotipoproduto.Location = New System.Drawing.Point(101, 23)
        Me.cbotipoproduto.Name = "cbotipoproduto"
        Me.cbotipoproduto.Size = New System.Drawing.Size(110, 21)
        Me.cbotipoproduto.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.par_unica_16
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(498, 94)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(129, 25)
        Me.Button1.TabIndex = 38
        Me.Button1.TabStop = False
        Me.Button1.Text = "Histórico do Estoque"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button1, "Mostra o histórico da movimentação desse produto")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnReservados
        '
        Me.btnReservados.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReservados.Location = New System.Drawing.Point(570, 52)
        Me.btnReservados.Name = "btnReservados"
        Me.btnReservados.Size = New System.Drawing.Size(71, 19)
        Me.btnReservados.TabIndex = 37
        Me.btnReservados.TabStop = False
        Me.btnReservados.Text = "Reservado:"
        Me.btnReservados.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip1.SetToolTip(Me.btnReservados, "Mostra as reservas desse produto")
        Me.btnReservados.UseVisualStyleBackColor = True
        '
        'chkControlarItensUnitarios
        '
        Me.chkControlarItensUnitarios.AutoSize = True
        Me.chkControlarItensUnitarios.Location = New System.Drawing.Point(6, 114)
        Me.chkControlarItensUnitarios.Name = "chkControlarItensUnitarios"
        Me.chkControlarItensUnitarios.Size = New System.Drawing.Size(91, 17)
        Me.chkControlarItensUnitarios.TabIndex = 42
        Me.chkControlarItensUnitarios.Text = "Itens unitários"
        Me.ToolTip1.SetToolTip(Me.chkControlarItensUnitarios, "Marque caso queira controlar os itens de forma unitária (nº de série, validade, cor, tamanho, etc.)")
        Me.chkControlarItensUnitarios.UseVisualStyleBackColor = True
        Me.chkControlarItensUnitarios.Visible = False
        '
        'lblidalmoxarifado
        '
        Me.lblidalmoxarifado.BackColor = System.Drawing.Color.Transparent
        Me.lblidalmoxarifado.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidalmoxarifado.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidalmoxarifado.Location = New System.Drawing.Point(187, 54)
        Me.lblidalmoxarifado.Name = "lblidalmoxarifado"
        Me.lblidalmoxarifado.Size = New System.Drawing.Size(37, 13)
        Me.lblidalmoxarifado.TabIndex = 24
        Me.lblidalmoxarifado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 54)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 13)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "Almoxarifado:"
        '
        'cboidalmoxarifado
        '
        Me.cboidalmoxarifado.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboidalmoxarifado.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboidalmoxarifado.FormattingEnabled = True
        Me.cboidalmoxarifado.Location = New System.Drawing.Point(6, 69)
        Me.cboidalmoxarifado.Name = "cboidalmoxarifado"
        Me.cboidalmoxarifado.Size = New System.Drawing.Size(205, 21)
        Me.cboidalmoxarifado.TabIndex = 21
        '
        'mskQtdEstoquePA
        '
        Me.mskQtdEstoquePA.Location = New System.Drawing.Point(426, 70)
        Me.mskQtdEstoquePA.Name = "mskQtdEstoquePA"
        Me.mskQtdEstoquePA.Size = New System.Drawing.Size(69, 20)
        Me.mskQtdEstoquePA.TabIndex = 23
        Me.mskQtdEstoquePA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskQtdEstoquePA.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.mskQtdEstoquePA, "Qtd. Estoque com Pequenas Avarias")
        Me.mskQtdEstoquePA.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(423, 55)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Estoque P.A.:"
        Me.Label12.Visible = False
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(701, 55)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(51, 13)
        Me.Label59.TabIndex = 33
        Me.Label59.Text = "Emprest.:"
        '
        'lblemprestado
        '
        Me.lblemprestado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblemprestado.Location = New System.Drawing.Point(703, 70)
        Me.lblemprestado.Name = "lblemprestado"
        Me.lblemprestado.Size = New System.Drawing.Size(47, 21)
        Me.lblemprestado.TabIndex = 34
        Me.lblemprestado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(647, 55)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(33, 13)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Livre:"
        '
        'lblLivre
        '
        Me.lblLivre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLivre.Location = New System.Drawing.Point(650, 70)
        Me.lblLivre.Name = "lblLivre"
        Me.lblLivre.Size = New System.Drawing.Size(47, 21)
        Me.lblLivre.TabIndex = 32
        Me.lblLivre.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReserva
        '
        Me.lblReserva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReserva.Location = New System.Drawing.Point(572, 70)
        Me.lblReserva.Name = "lblReserva"
        Me.lblReserva.Size = New System.Drawing.Size(64, 21)
        Me.lblReserva.TabIndex = 30
        Me.lblReserva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnEM
        '
        Me.btnEM.Location = New System.Drawing.Point(387, 2)
        Me.btnEM.Name = "btnEM"
        Me.btnEM.Size = New System.Drawing.Size(72, 20)
        Me.btnEM.TabIndex = 8
        Me.btnEM.TabStop = False
        Me.btnEM.Text = "Est.Máximo:"
        Me.btnEM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnEM, "Calcula o estoque máximo. Requer Estoque Mínimo e Ponto de Pedido")
        Me.btnEM.UseVisualStyleBackColor = True
        '
        'btnCalcEM
        '
        Me.btnCalcEM.Location = New System.Drawing.Point(307, 2)
        Me.btnCalcEM.Name = "btnCalcEM"
        Me.btnCalcEM.Size = New System.Drawing.Size(71, 20)
        Me.btnCalcEM.TabIndex = 5
        Me.btnCalcEM.TabStop = False
        Me.btnCalcEM.Text = "Est.Mínimo:"
        Me.btnCalcEM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnCalcEM, "Calcula o estoque mínimo. Requer Prazo Reposição e Giro Médio")
        Me.btnCalcEM.UseVisualStyleBackColor = True
        '
        'btnCalcPontoPedido
        '
        Me.btnCalcPontoPedido.Location = New System.Drawing.Point(543, 2)
        Me.btnCalcPontoPedido.Name = "btnCalcPontoPedido"
        Me.btnCalcPontoPedido.Size = New System.Drawing.Size(88, 20)
        Me.btnCalcPontoPedido.TabIndex = 14
        Me.btnCalcPontoPedido.TabStop = False
        Me.btnCalcPontoPedido.Text = "Ponto pedido:"
        Me.btnCalcPontoPedido.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnCalcPontoPedido, "Calcula o ponto de pedido. Requer Prazo Reposição, Estoque Mínimo e Giro Médio")
        Me.btnCalcPontoPedido.UseVisualStyleBackColor = True
        '
        'lblUndLE
        '
        Me.lblUndLE.AutoSize = True
        Me.lblUndLE.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblUndLE.Location = New System.Drawing.Point(690, 27)
        Me.lblUndLE.Name = "lblUndLE"
        Me.lblUndLE.Size = New System.Drawing.Size(25, 13)
        Me.lblUndLE.TabIndex = 19
        Me.lblUndLE.Text = "und"
        Me.lblUndLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUndPP
        '
        Me.lblUndPP.AutoSize = True
        Me.lblUndPP.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblUndPP.Location = New System.Drawing.Point(597, 28)
        Me.lblUndPP.Name = "lblUndPP"
        Me.lblUndPP.Size = New System.Drawing.Size(25, 13)
        Me.lblUndPP.TabIndex = 16
        Me.lblUndPP.Text = "und"
        Me.lblUndPP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEMin
        '
        Me.lblEMin.AutoSize = True
        Me.lblEMin.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblEMin.Location = New System.Drawing.Point(358, 27)
        Me.lblEMin.Name = "lblEMin"
        Me.lblEMin.Size = New System.Drawing.Size(25, 13)
        Me.lblEMin.TabIndex = 7
        Me.lblEMin.Text = "und"
        Me.lblEMin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label52.Location = New System.Drawing.Point(277, 28)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(26, 13)
        Me.Label52.TabIndex = 4
        Me.Label52.Text = "dias"
        '
        'mskLoteEconomico
        '
        Me.mskLoteEconomico.Location = New System.Drawing.Point(638, 24)
        Me.mskLoteEconomico.Name = "mskLoteEconomico"
        Me.mskLoteEconomico.Size = New System.Drawing.Size(47, 20)
        Me.mskLoteEconomico.TabIndex = 18
        Me.mskLoteEconomico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskLoteEconomico.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(636, 7)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(87, 13)
        Me.Label51.TabIndex = 17
        Me.Label51.Text = "Lote Econômico:"
        '
        'mskPontoPedido
        '
        Me.mskPontoPedido.Location = New System.Drawing.Point(545, 24)
        Me.mskPontoPedido.Name = "mskPontoPedido"
        Me.mskPontoPedido.Size = New System.Drawing.Size(47, 20)
        Me.mskPontoPedido.TabIndex = 15
        Me.mskPontoPedido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskPontoPedido.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskGiroMedio
        '
        Me.mskGiroMedio.Location = New System.Drawing.Point(468, 24)
        Me.mskGiroMedio.Name = "mskGiroMedio"
        Me.mskGiroMedio.Size = New System.Drawing.Size(39, 20)
        Me.mskGiroMedio.TabIndex = 12
        Me.mskGiroMedio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskGiroMedio.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.mskGiroMedio, "Giro médio do produto")
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(464, 7)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(60, 13)
        Me.Label49.TabIndex = 11
        Me.Label49.Text = "Giro médio:"
        '
        'chkUsarEmOS
        '
        Me.chkUsarEmOS.AutoSize = True
        Me.chkUsarEmOS.Location = New System.Drawing.Point(6, 97)
        Me.chkUsarEmOS.Name = "chkUsarEmOS"
        Me.chkUsarEmOS.Size = New System.Drawing.Size(387, 17)
        Me.chkUsarEmOS.TabIndex = 35
        Me.chkUsarEmOS.Text = "Este produto pode ser utilizado internamente na prestação de serviços (O.S.)"
        Me.chkUsarEmOS.UseVisualStyleBackColor = True
        '
        'mskPrazoReposicao
        '
        Me.mskPrazoReposicao.Location = New System.Drawing.Point(224, 24)
        Me.mskPrazoReposicao.Name = "mskPrazoReposicao"
        Me.mskPrazoReposicao.Size = New System.Drawing.Size(53, 20)
        Me.mskPrazoReposicao.TabIndex = 3
        Me.mskPrazoReposicao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskPrazoReposicao.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskQtdEstoqueAtual
        '
        Me.mskQtdEstoqueAtual.Location = New System.Drawing.Point(498, 70)
        Me.mskQtdEstoqueAtual.Name = "mskQtdEstoqueAtual"
        Me.mskQtdEstoqueAtual.Size = New System.Drawing.Size(67, 20)
        Me.mskQtdEstoqueAtual.TabIndex = 28
        Me.mskQtdEstoqueAtual.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskQtdEstoqueAtual.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.mskQtdEstoqueAtual, "Quantidade ATUAL de seu estoque")
        '
        'mskQtdEstoqueMaximo
        '
        Me.mskQtdEstoqueMaximo.Location = New System.Drawing.Point(389, 24)
        Me.mskQtdEstoqueMaximo.Name = "mskQtdEstoqueMaximo"
        Me.mskQtdEstoqueMaximo.Size = New System.Drawing.Size(47, 20)
        Me.mskQtdEstoqueMaximo.TabIndex = 9
        Me.mskQtdEstoqueMaximo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskQtdEstoqueMaximo.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskQtdEstoqueMinimo
        '
        Me.mskQtdEstoqueMinimo.Location = New System.Drawing.Point(308, 24)
        Me.mskQtdEstoqueMinimo.Name = "mskQtdEstoqueMinimo"
        Me.mskQtdEstoqueMinimo.Size = New System.Drawing.Size(47, 20)
        Me.mskQtdEstoqueMinimo.TabIndex = 6
        Me.mskQtdEstoqueMinimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskQtdEstoqueMinimo.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txtLocalizacaoEstoque
        '
        Me.txtLocalizacaoEstoque.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocalizacaoEstoque.Location = New System.Drawing.Point(224, 69)
        Me.txtLocalizacaoEstoque.MaxLength = 20
        Me.txtLocalizacaoEstoque.Name = "txtLocalizacaoEstoque"
        Me.txtLocalizacaoEstoque.Size = New System.Drawing.Size(196, 20)
        Me.txtLocalizacaoEstoque.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.txtLocalizacaoEstoque, "Detalhe do local onde o item está armazenado (Ex.: Estante, prateleira, corredor, caixa...)")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(221, 54)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(67, 13)
        Me.Label17.TabIndex = 25
        Me.Label17.Text = "Localização:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Tipo estoque:"
        '
        'cboTipoEstoque
        '
        Me.cboTipoEstoque.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboTipoEstoque.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboTipoEstoque.FormattingEnabled = True
        Me.cboTipoEstoque.Items.AddRange(New Object() {"1 - Normal", "2 - Insumo"})
        Me.cboTipoEstoque.Location = New System.Drawing.Point(6, 23)
        Me.cboTipoEstoque.Name = "cboTipoEstoque"
        Me.cboTipoEstoque.Size = New System.Drawing.Size(91, 21)
        Me.cboTipoEstoque.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(495, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 13)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Estoque:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(221, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Prazo reposição:"
        '
        'LblGiro
        '
        Me.LblGiro.AutoSize = True
        Me.LblGiro.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LblGiro.Location = New System.Drawing.Point(510, 28)
        Me.LblGiro.Name = "LblGiro"
        Me.LblGiro.Size = New System.Drawing.Size(25, 13)
        Me.LblGiro.TabIndex = 13
        Me.LblGiro.Text = "und"
        Me.LblGiro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEMax
        '
        Me.lblEMax.AutoSize = True
        Me.lblEMax.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblEMax.Location = New System.Drawing.Point(438, 28)
        Me.lblEMax.Name = "lblEMax"
        Me.lblEMax.Size = New System.Drawing.Size(25, 13)
        Me.lblEMax.TabIndex = 10
        Me.lblEMax.Text = "und"
        Me.lblEMax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnHelpEstoque
        '
        Me.btnHelpEstoque.Image = My.Resources.Resources.icons8_Help_24
        Me.btnHelpEstoque.Location = New System.Drawing.Point(723, 15)
        Me.btnHelpEstoque.Name = "btnHelpEstoque"
        Me.btnHelpEstoque.Size = New System.Drawing.Size(32, 34)
        Me.btnHelpEstoque.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.btnHelpEstoque, "Dicas sobre Estoque")
        Me.btnHelpEstoque.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.mskFrete)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.Label50)
        Me.TabPage3.Controls.Add(Me.mskmarkup)
        Me.TabPage3.Controls.Add(Me.Label47)
        Me.TabPage3.Controls.Add(Me.mskCustoReposicao)
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.TabPage3.Controls.Add(Me.mskPrecoPromocional)
        Me.TabPage3.Controls.Add(Me.lblCodMetodoFormPreco)
        Me.TabPage3.Controls.Add(Me.lblCustoMedioProduto)
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.mskCustoEmbalagemCompra)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.mskCustoEmbalagemVenda)
        Me.TabPage3.Controls.Add(Me.btnCalcPrecoVenda)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.cboCodMetodoFormPreco)
        Me.TabPage3.Controls.Add(Me.Label85)
        Me.TabPage3.Controls.Add(Me.mskDataPrecoVenda)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.mskPrecoDeVenda)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.mskMargemDeLucro)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.mskPrecoCusto)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.btnAjudaPreco)
        Me.TabPage3.ImageIndex = 4
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(791, 127)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Preço         "
        Me.TabPage3.ToolTipText = "Informações sobre o preço do produto"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'mskFrete
        '
        Me.mskFrete.Location = New System.Drawing.Point(286, 88)
        Me.mskFrete.Name = "mskFrete"
        Me.mskFrete.Size = New System.Drawing.Size(58, 20)
        Me.mskFrete.TabIndex = 19
        Me.mskFrete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskFrete.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.mskFrete, "Informe o custo da embalagem caso queira considerá-lo no cálculo do preço de venda")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(284, 71)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 13)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "Frete:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(511, 7)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(102, 13)
        Me.Label50.TabIndex = 5
        Me.Label50.Text = "Taxa Marcação (%):"
        '
        'mskmarkup
        '
        Me.mskmarkup.Location = New System.Drawing.Point(514, 23)
        Me.mskmarkup.Name = "mskmarkup"
        Me.mskmarkup.Size = New System.Drawing.Size(79, 20)
        Me.mskmarkup.TabIndex = 6
        Me.mskmarkup.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskmarkup.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(345, 71)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(75, 13)
        Me.Label47.TabIndex = 19
        Me.Label47.Text = "Outros custos:"
        '
        'mskCustoReposicao
        '
        Me.mskCustoReposicao.Location = New System.Drawing.Point(348, 88)
        Me.mskCustoReposicao.Name = "mskCustoReposicao"
        Me.mskCustoReposicao.Size = New System.Drawing.Size(72, 20)
        Me.mskCustoReposicao.TabIndex = 20
        Me.mskCustoReposicao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskCustoReposicao.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.mskCustoReposicao, "Informe o valor total de outros custos não previstos e não informados na aba Custos/Encargos caso queira considerá-lo no cálculo do preço de venda")
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(421, 71)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(98, 13)
        Me.Label40.TabIndex = 21
        Me.Label40.Text = "Preço promocional:"
        '
        'mskPrecoPromocional
        '
        Me.mskPrecoPromocional.Location = New System.Drawing.Point(424, 88)
        Me.mskPrecoPromocional.Name = "mskPrecoPromocional"
        Me.mskPrecoPromocional.Size = New System.Drawing.Size(87, 20)
        Me.mskPrecoPromocional.TabIndex = 22
        Me.mskPrecoPromocional.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskPrecoPromocional.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.mskPrecoPromocional, "Informe um preço promocional, se for o caso")
        '
        'lblCodMetodoFormPreco
        '
        Me.lblCodMetodoFormPreco.BackColor = System.Drawing.Color.Transparent
        Me.lblCodMetodoFormPreco.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodMetodoFormPreco.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodMetodoFormPreco.Location = New System.Drawing.Point(308, 6)
        Me.lblCodMetodoFormPreco.Name = "lblCodMetodoFormPreco"
        Me.lblCodMetodoFormPreco.Size = New System.Drawing.Size(45, 13)
        Me.lblCodMetodoFormPreco.TabIndex = 2
        Me.lblCodMetodoFormPreco.Visible = False
        '
        'lblCustoMedioProduto
        '
        Me.lblCustoMedioProduto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCustoMedioProduto.Location = New System.Drawing.Point(411, 22)
        Me.lblCustoMedioProduto.Name = "lblCustoMedioProduto"
        Me.lblCustoMedioProduto.Size = New System.Drawing.Size(90, 21)
        Me.lblCustoMedioProduto.TabIndex = 4
        Me.lblCustoMedioProduto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(408, 6)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(68, 13)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "Custo médio:"
        '
        'mskCustoEmbalagemCompra
        '
        Me.mskCustoEmbalagemCompra.Location = New System.Drawing.Point(224, 88)
        Me.mskCustoEmbalagemCompra.Name = "mskCustoEmbalagemCompra"
        Me.mskCustoEmbalagemCompra.Size = New System.Drawing.Size(58, 20)
        Me.mskCustoEmbalagemCompra.TabIndex = 18
        Me.mskCustoEmbalagemCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskCustoEmbalagemCompra.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.mskCustoEmbalagemCompra, "Informe o custo da embalagem caso queira considerá-lo no cálculo do preço de venda")
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Gainsboro
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(162, 54)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(123, 15)
        Me.Label28.TabIndex = 14
        Me.Label28.Text = "Custo da embalagem:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'mskCustoEmbalagemVenda
        '
        Me.mskCustoEmbalagemVenda.Location = New System.Drawing.Point(161, 88)
        Me.mskCustoEmbalagemVenda.Name = "mskCustoEmbalagemVenda"
        Me.mskCustoEmbalagemVenda.Size = New System.Drawing.Size(59, 20)
        Me.mskCustoEmbalagemVenda.TabIndex = 16
        Me.mskCustoEmbalagemVenda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskCustoEmbalagemVenda.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.mskCustoEmbalagemVenda, "Informe o custo da embalagem caso queira considerá-lo no cálculo do preço de venda")
        '
        'btnCalcPrecoVenda
        '
        Me.btnCalcPrecoVenda.Location = New System.Drawing.Point(599, 20)
        Me.btnCalcPrecoVenda.Name = "btnCalcPrecoVenda"
        Me.btnCalcPrecoVenda.Size = New System.Drawing.Size(85, 25)
        Me.btnCalcPrecoVenda.TabIndex = 7
        Me.btnCalcPrecoVenda.TabStop = False
        Me.btnCalcPrecoVenda.Text = "Calcular preço"
        Me.ToolTip1.SetToolTip(Me.btnCalcPrecoVenda, "Calcula o preço do produto com base no método de formação de preço escolhido, com base nos dados SALVOS")
        Me.btnCalcPrecoVenda.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(3, 6)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(162, 13)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Método para formação de preço:"
        '
        'cboCodMetodoFormPreco
        '
        Me.cboCodMetodoFormPreco.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCodMetodoFormPreco.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCodMetodoFormPreco.FormattingEnabled = True
        Me.cboCodMetodoFormPreco.Location = New System.Drawing.Point(6, 22)
        Me.cboCodMetodoFormPreco.Name = "cboCodMetodoFormPreco"
        Me.cboCodMetodoFormPreco.Size = New System.Drawing.Size(367, 21)
        Me.cboCodMetodoFormPreco.TabIndex = 1
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(3, 71)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(33, 13)
        Me.Label85.TabIndex = 8
        Me.Label85.Text = "Data:"
        '
        'mskDataPrecoVenda
        '
        Me.mskDataPrecoVenda.Location = New System.Drawing.Point(6, 88)
        Me.mskDataPrecoVenda.Mask = "00/00/0000"
        Me.mskDataPrecoVenda.Name = "mskDataPrecoVenda"
        Me.mskDataPrecoVenda.Size = New System.Drawing.Size(68, 20)
        Me.mskDataPrecoVenda.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.mskDataPrecoVenda, "Data de última atualização do preço")
        Me.mskDataPrecoVenda.ValidatingType = GetType(Date)
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(598, 71)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(83, 13)
        Me.Label21.TabIndex = 23
        Me.Label21.Text = "Preço venda:"
        '
        'mskPrecoDeVenda
        '
        Me.mskPrecoDeVenda.Location = New System.Drawing.Point(598, 88)
        Me.mskPrecoDeVenda.Name = "mskPrecoDeVenda"
        Me.mskPrecoDeVenda.Size = New System.Drawing.Size(85, 20)
        Me.mskPrecoDeVenda.TabIndex = 24
        Me.mskPrecoDeVenda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskPrecoDeVenda.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.mskPrecoDeVenda, "Informe o preço de venda ou clique no botão ""Calcular preço"" para calculá-lo")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(518, 71)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(84, 13)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "Marg. Lucro (%):"
        '
        'mskMargemDeLucro
        '
        Me.mskMargemDeLucro.Location = New System.Drawing.Point(522, 88)
        Me.mskMargemDeLucro.Name = "mskMargemDeLucro"
        Me.mskMargemDeLucro.Size = New System.Drawing.Size(62, 20)
        Me.mskMargemDeLucro.TabIndex = 23
        Me.mskMargemDeLucro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskMargemDeLucro.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.mskMargemDeLucro, "Informe aqui o % da sua margem de lucro desejado para esse produto")
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(76, 71)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(82, 13)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Preço de custo:"
        '
        'mskPrecoCusto
        '
        Me.mskPrecoCusto.Location = New System.Drawing.Point(78, 88)
        Me.mskPrecoCusto.Name = "mskPrecoCusto"
        Me.mskPrecoCusto.Size = New System.Drawing.Size(79, 20)
        Me.mskPrecoCusto.TabIndex = 11
        Me.mskPrecoCusto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskPrecoCusto.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(221, 71)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(46, 13)
        Me.Label29.TabIndex = 17
        Me.Label29.Text = "Compra:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(160, 72)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(41, 13)
        Me.Label38.TabIndex = 15
        Me.Label38.Text = "Venda:"
        '
        'btnAjudaPreco
        '
        Me.btnAjudaPreco.Image = My.Resources.Resources.icons8_Help_24
        Me.btnAjudaPreco.Location = New System.Drawing.Point(374, 16)
        Me.btnAjudaPreco.Name = "btnAjudaPreco"
        Me.btnAjudaPreco.Size = New System.Drawing.Size(31, 32)
        Me.btnAjudaPreco.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.btnAjudaPreco, "Dicas sobre precificação")
        Me.btnAjudaPreco.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.btnImportaCustos)
        Me.TabPage7.Controls.Add(Me.btnAddEncargo)
        Me.TabPage7.Controls.Add(Me.dgv2)
        Me.TabPage7.Controls.Add(Me.mskpercentualbasedecalculo)
        Me.TabPage7.Controls.Add(Me.Label54)
        Me.TabPage7.Controls.Add(Me.mskpercentual)
        Me.TabPage7.Controls.Add(Me.Label55)
        Me.TabPage7.Controls.Add(Me.lblidencargo)
        Me.TabPage7.Controls.Add(Me.cboidencargo)
        Me.TabPage7.Controls.Add(Me.Label999)
        Me.TabPage7.Controls.Add(Me.btnremove)
        Me.TabPage7.Controls.Add(Me.btnadd)
        Me.TabPage7.ImageIndex = 6
        Me.TabPage7.Location = New System.Drawing.Point(4, 23)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(791, 127)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Custos/Encargos"
        Me.TabPage7.ToolTipText = "Inclusão opcional de encargos para composição dos custos do produto"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'btnImportaCustos
        '
        Me.btnImportaCustos.ImageIndex = 3
        Me.btnImportaCustos.ImageList = Me.ImageList1
        Me.btnImportaCustos.Location = New System.Drawing.Point(269, 5)
        Me.btnImportaCustos.Name = "btnImportaCustos"
        Me.btnImportaCustos.Size = New System.Drawing.Size(22, 22)
        Me.btnImportaCustos.TabIndex = 2
        Me.btnImportaCustos.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnImportaCustos, "Importa os encargos do Grupo de Produtos para este produto")
        Me.btnImportaCustos.UseVisualStyleBackColor = True
        '
        'btnAddEncargo
        '
        Me.btnAddEncargo.ImageIndex = 0
        Me.btnAddEncargo.ImageList = Me.ImageList1
        Me.btnAddEncargo.Location = New System.Drawing.Point(243, 5)
        Me.btnAddEncargo.Name = "btnAddEncargo"
        Me.btnAddEncargo.Size = New System.Drawing.Size(22, 22)
        Me.btnAddEncargo.TabIndex = 1
        Me.btnAddEncargo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnAddEncargo, "Adiciona novo encargo")
        Me.btnAddEncargo.UseVisualStyleBackColor = True
        '
        'dgv2
        '
        Me.dgv2.AllowUserToAddRows = False
        Me.dgv2.AllowUserToDeleteRows = False
        Me.dgv2.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgv2.ColumnHeadersHeight = 24
        Me.dgv2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv2.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgv2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv2.GridColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dgv2.Location = New System.Drawing.Point(298, 3)
        Me.dgv2.Name = "dgv2"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv2.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv2.RowHeadersWidth = 20
        Me.dgv2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgv2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv2.Size = New System.Drawing.Size(449, 131)
        Me.dgv2.TabIndex = 11
        '
        'mskpercentualbasedecalculo
        '
        Me.mskpercentualbasedecalculo.Location = New System.Drawing.Point(68, 90)
        Me.mskpercentualbasedecalculo.Name = "mskpercentualbasedecalculo"
        Me.mskpercentualbasedecalculo.Size = New System.Drawing.Size(50, 20)
        Me.mskpercentualbasedecalculo.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.mskpercentualbasedecalculo, "Informe qual o percentual da base de cálculo deve ser considerada para incidência do percentual do encargo")
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(66, 73)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(100, 13)
        Me.Label54.TabIndex = 7
        Me.Label54.Text = "Perc. Base Cálculo:"
        '
        'mskpercentual
        '
        Me.mskpercentual.Location = New System.Drawing.Point(6, 89)
        Me.mskpercentual.Name = "mskpercentual"
        Me.mskpercentual.Size = New System.Drawing.Size(49, 20)
        Me.mskpercentual.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.mskpercentual, "Informe o percentual de incidência do encargo sobre a base de cálculo")
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(3, 72)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(61, 13)
        Me.Label55.TabIndex = 5
        Me.Label55.Text = "Percentual:"
        '
        'lblidencargo
        '
        Me.lblidencargo.BackColor = System.Drawing.Color.Transparent
        Me.lblidencargo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidencargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidencargo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidencargo.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidencargo.ImageKey = "(none)"
        Me.lblidencargo.Location = New System.Drawing.Point(196, 49)
        Me.lblidencargo.Name = "lblidencargo"
        Me.lblidencargo.Size = New System.Drawing.Size(33, 14)
        Me.lblidencargo.TabIndex = 4
        Me.lblidencargo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidencargo.Visible = False
        '
        'cboidencargo
        '
        Me.cboidencargo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboidencargo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboidencargo.FormattingEnabled = True
        Me.cboidencargo.Location = New System.Drawing.Point(6, 29)
        Me.cboidencargo.Name = "cboidencargo"
        Me.cboidencargo.Size = New System.Drawing.Size(286, 21)
        Me.cboidencargo.TabIndex = 3
        '
        'Label999
        '
        Me.Label999.AutoSize = True
        Me.Label999.Location = New System.Drawing.Point(3, 12)
        Me.Label999.Name = "Label999"
        Me.Label999.Size = New System.Drawing.Size(193, 13)
        Me.Label999.TabIndex = 0
        Me.Label999.Text = "Encargos incidentes sobre os produtos:"
        Me.Label999.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnremove
        '
        Me.btnremove.Location = New System.Drawing.Point(222, 86)
        Me.btnremove.Name = "btnremove"
        Me.btnremove.Size = New System.Drawing.Size(69, 23)
        Me.btnremove.TabIndex = 10
        Me.btnremove.Text = "Remover"
        Me.btnremove.UseVisualStyleBackColor = True
        '
        'btnadd
        '
        Me.btnadd.Location = New System.Drawing.Point(151, 86)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(69, 23)
        Me.btnadd.TabIndex = 9
        Me.btnadd.Text = "Gravar"
        Me.btnadd.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.txtFoto05)
        Me.TabPage5.Controls.Add(Me.Label37)
        Me.TabPage5.Controls.Add(Me.txtFoto04)
        Me.TabPage5.Controls.Add(Me.Label36)
        Me.TabPage5.Controls.Add(Me.txtFoto03)
        Me.TabPage5.Controls.Add(Me.Label35)
        Me.TabPage5.Controls.Add(Me.txtFoto02)
        Me.TabPage5.Controls.Add(Me.Label34)
        Me.TabPage5.Controls.Add(Me.txtFoto01)
        Me.TabPage5.Controls.Add(Me.Label33)
        Me.TabPage5.Controls.Add(Me.cmdRemoveFoto05)
        Me.TabPage5.Controls.Add(Me.cmdRemoveFoto04)
        Me.TabPage5.Controls.Add(Me.cmdRemoveFoto03)
        Me.TabPage5.Controls.Add(Me.cmdRemoveFoto02)
        Me.TabPage5.Controls.Add(Me.cmdRemoveFoto01)
        Me.TabPage5.Controls.Add(Me.cmdAdicionaFoto05)
        Me.TabPage5.Controls.Add(Me.cmdAdicionaFoto04)
        Me.TabPage5.Controls.Add(Me.cmdAdicionaFoto03)
        Me.TabPage5.Controls.Add(Me.cmdAdicionaFoto02)
        Me.TabPage5.Controls.Add(Me.cmdAdicionaFoto01)
        Me.TabPage5.Controls.Add(Me.picFoto05)
        Me.TabPage5.Controls.Add(Me.picFoto04)
        Me.TabPage5.Controls.Add(Me.picFoto03)
        Me.TabPage5.Controls.Add(Me.picFoto02)
        Me.TabPage5.Controls.Add(Me.picFoto01)
        Me.TabPage5.ImageIndex = 2
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(791, 127)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Imagens      "
        Me.TabPage5.ToolTipText = "Fotos/imagens dos produtls"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'txtFoto05
        '
        Me.txtFoto05.Location = New System.Drawing.Point(580, 12)
        Me.txtFoto05.Name = "txtFoto05"
        Me.txtFoto05.Size = New System.Drawing.Size(55, 20)
        Me.txtFoto05.TabIndex = 16
        Me.txtFoto05.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label37.Location = New System.Drawing.Point(646, 15)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(17, 18)
        Me.Label37.TabIndex = 17
        Me.Label37.Text = "5"
        '
        'txtFoto04
        '
        Me.txtFoto04.Location = New System.Drawing.Point(447, 12)
        Me.txtFoto04.Name = "txtFoto04"
        Me.txtFoto04.Size = New System.Drawing.Size(55, 20)
        Me.txtFoto04.TabIndex = 12
        Me.txtFoto04.Visible = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label36.Location = New System.Drawing.Point(512, 15)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(17, 18)
        Me.Label36.TabIndex = 13
        Me.Label36.Text = "4"
        '
        'txtFoto03
        '
        Me.txtFoto03.Location = New System.Drawing.Point(312, 12)
        Me.txtFoto03.Name = "txtFoto03"
        Me.txtFoto03.Size = New System.Drawing.Size(55, 20)
        Me.txtFoto03.TabIndex = 8
        Me.txtFoto03.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label35.Location = New System.Drawing.Point(379, 15)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(17, 18)
        Me.Label35.TabIndex = 9
        Me.Label35.Text = "3"
        '
        'txtFoto02
        '
        Me.txtFoto02.Location = New System.Drawing.Point(181, 12)
        Me.txtFoto02.Name = "txtFoto02"
        Me.txtFoto02.Size = New System.Drawing.Size(55, 20)
        Me.txtFoto02.TabIndex = 4
        Me.txtFoto02.Visible = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label34.Location = New System.Drawing.Point(247, 15)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(17, 18)
        Me.Label34.TabIndex = 5
        Me.Label34.Text = "2"
        '
        'txtFoto01
        '
        Me.txtFoto01.Location = New System.Drawing.Point(48, 15)
        Me.txtFoto01.Name = "txtFoto01"
        Me.txtFoto01.Size = New System.Drawing.Size(55, 20)
        Me.txtFoto01.TabIndex = 0
        Me.txtFoto01.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label33.Location = New System.Drawing.Point(113, 15)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(17, 18)
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "1"
        '
        'cmdRemoveFoto05
        '
        Me.cmdRemoveFoto05.ImageIndex = 1
        Me.cmdRemoveFoto05.ImageList = Me.ImageList1
        Me.cmdRemoveFoto05.Location = New System.Drawing.Point(641, 87)
        Me.cmdRemoveFoto05.Name = "cmdRemoveFoto05"
        Me.cmdRemoveFoto05.Size = New System.Drawing.Size(22, 20)
        Me.cmdRemoveFoto05.TabIndex = 19
        Me.cmdRemoveFoto05.TabStop = False
        Me.cmdRemoveFoto05.UseVisualStyleBackColor = True
        '
        'cmdRemoveFoto04
        '
        Me.cmdRemoveFoto04.ImageIndex = 1
        Me.cmdRemoveFoto04.ImageList = Me.ImageList1
        Me.cmdRemoveFoto04.Location = New System.Drawing.Point(507, 89)
        Me.cmdRemoveFoto04.Name = "cmdRemoveFoto04"
        Me.cmdRemoveFoto04.Size = New System.Drawing.Size(22, 20)
        Me.cmdRemoveFoto04.TabIndex = 15
        Me.cmdRemoveFoto04.TabStop = False
        Me.cmdRemoveFoto04.UseVisualStyleBackColor = True
        '
        'cmdRemoveFoto03
        '
        Me.cmdRemoveFoto03.ImageIndex = 1
        Me.cmdRemoveFoto03.ImageList = Me.ImageList1
        Me.cmdRemoveFoto03.Location = New System.Drawing.Point(374, 87)
        Me.cmdRemoveFoto03.Name = "cmdRemoveFoto03"
        Me.cmdRemoveFoto03.Size = New System.Drawing.Size(22, 20)
        Me.cmdRemoveFoto03.TabIndex = 11
        Me.cmdRemoveFoto03.TabStop = False
        Me.cmdRemoveFoto03.UseVisualStyleBackColor = True
        '
        'cmdRemoveFoto02
        '
        Me.cmdRemoveFoto02.ImageIndex = 1
        Me.cmdRemoveFoto02.ImageList = Me.ImageList1
        Me.cmdRemoveFoto02.Location = New System.Drawing.Point(242, 87)
        Me.cmdRemoveFoto02.Name = "cmdRemoveFoto02"
        Me.cmdRemoveFoto02.Size = New System.Drawing.Size(22, 20)
        Me.cmdRemoveFoto02.TabIndex = 7
        Me.cmdRemoveFoto02.TabStop = False
        Me.cmdRemoveFoto02.UseVisualStyleBackColor = True
        '
        'cmdRemoveFoto01
        '
        Me.cmdRemoveFoto01.ImageIndex = 1
        Me.cmdRemoveFoto01.ImageList = Me.ImageList1
        Me.cmdRemoveFoto01.Location = New System.Drawing.Point(108, 89)
        Me.cmdRemoveFoto01.Name = "cmdRemoveFoto01"
        Me.cmdRemoveFoto01.Size = New System.Drawing.Size(22, 20)
        Me.cmdRemoveFoto01.TabIndex = 2
        Me.cmdRemoveFoto01.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdRemoveFoto01, "Remove a imagem selecionada")
        Me.cmdRemoveFoto01.UseVisualStyleBackColor = True
        '
        'cmdAdicionaFoto05
        '
        Me.cmdAdicionaFoto05.ImageIndex = 0
        Me.cmdAdicionaFoto05.ImageList = Me.ImageList1
        Me.cmdAdicionaFoto05.Location = New System.Drawing.Point(641, 51)
        Me.cmdAdicionaFoto05.Name = "cmdAdicionaFoto05"
        Me.cmdAdicionaFoto05.Size = New System.Drawing.Size(22, 20)
        Me.cmdAdicionaFoto05.TabIndex = 18
        Me.cmdAdicionaFoto05.TabStop = False
        Me.cmdAdicionaFoto05.UseVisualStyleBackColor = True
        '
        'cmdAdicionaFoto04
        '
        Me.cmdAdicionaFoto04.ImageIndex = 0
        Me.cmdAdicionaFoto04.ImageList = Me.ImageList1
        Me.cmdAdicionaFoto04.Location = New System.Drawing.Point(509, 51)
        Me.cmdAdicionaFoto04.Name = "cmdAdicionaFoto04"
        Me.cmdAdicionaFoto04.Size = New System.Drawing.Size(22, 20)
        Me.cmdAdicionaFoto04.TabIndex = 14
        Me.cmdAdicionaFoto04.TabStop = False
        Me.cmdAdicionaFoto04.UseVisualStyleBackColor = True
        '
        'cmdAdicionaFoto03
        '
        Me.cmdAdicionaFoto03.ImageIndex = 0
        Me.cmdAdicionaFoto03.ImageList = Me.ImageList1
        Me.cmdAdicionaFoto03.Location = New System.Drawing.Point(375, 51)
        Me.cmdAdicionaFoto03.Name = "cmdAdicionaFoto03"
        Me.cmdAdicionaFoto03.Size = New System.Drawing.Size(22, 20)
        Me.cmdAdicionaFoto03.TabIndex = 10
        Me.cmdAdicionaFoto03.TabStop = False
        Me.cmdAdicionaFoto03.UseVisualStyleBackColor = True
        '
        'cmdAdicionaFoto02
        '
        Me.cmdAdicionaFoto02.ImageIndex = 0
        Me.cmdAdicionaFoto02.ImageList = Me.ImageList1
        Me.cmdAdicionaFoto02.Location = New System.Drawing.Point(242, 51)
        Me.cmdAdicionaFoto02.Name = "cmdAdicionaFoto02"
        Me.cmdAdicionaFoto02.Size = New System.Drawing.Size(22, 20)
        Me.cmdAdicionaFoto02.TabIndex = 6
        Me.cmdAdicionaFoto02.TabStop = False
        Me.cmdAdicionaFoto02.UseVisualStyleBackColor = True
        '
        'cmdAdicionaFoto01
        '
        Me.cmdAdicionaFoto01.ImageIndex = 0
        Me.cmdAdicionaFoto01.ImageList = Me.ImageList1
        Me.cmdAdicionaFoto01.Location = New System.Drawing.Point(108, 51)
        Me.cmdAdicionaFoto01.Name = "cmdAdicionaFoto01"
        Me.cmdAdicionaFoto01.Size = New System.Drawing.Size(22, 20)
        Me.cmdAdicionaFoto01.TabIndex = 1
        Me.cmdAdicionaFoto01.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdAdicionaFoto01, "Adiciona uma imagem")
        Me.cmdAdicionaFoto01.UseVisualStyleBackColor = True
        '
        'picFoto05
        '
        Me.picFoto05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFoto05.Location = New System.Drawing.Point(535, 9)
        Me.picFoto05.Name = "picFoto05"
        Me.picFoto05.Size = New System.Drawing.Size(100, 95)
        Me.picFoto05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFoto05.TabIndex = 4
        Me.picFoto05.TabStop = False
        '
        'picFoto04
        '
        Me.picFoto04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFoto04.Location = New System.Drawing.Point(402, 9)
        Me.picFoto04.Name = "picFoto04"
        Me.picFoto04.Size = New System.Drawing.Size(100, 95)
        Me.picFoto04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFoto04.TabIndex = 3
        Me.picFoto04.TabStop = False
        '
        'picFoto03
        '
        Me.picFoto03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFoto03.Location = New System.Drawing.Point(269, 9)
        Me.picFoto03.Name = "picFoto03"
        Me.picFoto03.Size = New System.Drawing.Size(100, 95)
        Me.picFoto03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFoto03.TabIndex = 2
        Me.picFoto03.TabStop = False
        '
        'picFoto02
        '
        Me.picFoto02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFoto02.Location = New System.Drawing.Point(136, 9)
        Me.picFoto02.Name = "picFoto02"
        Me.picFoto02.Size = New System.Drawing.Size(100, 95)
        Me.picFoto02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFoto02.TabIndex = 1
        Me.picFoto02.TabStop = False
        '
        'picFoto01
        '
        Me.picFoto01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFoto01.Location = New System.Drawing.Point(3, 12)
        Me.picFoto01.Name = "picFoto01"
        Me.picFoto01.Size = New System.Drawing.Size(100, 95)
        Me.picFoto01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFoto01.TabIndex = 0
        Me.picFoto01.TabStop = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.dgvtbprodutosvariacoes)
        Me.TabPage6.Controls.Add(Me.lblidvariacaocoluna)
        Me.TabPage6.Controls.Add(Me.Label41)
        Me.TabPage6.Controls.Add(Me.cboidvariacaocoluna)
        Me.TabPage6.Controls.Add(Me.lblidvariacaolinha)
        Me.TabPage6.Controls.Add(Me.Label16)
        Me.TabPage6.Controls.Add(Me.cboidvariacaolinha)
        Me.TabPage6.Controls.Add(Me.btnMontarKit_Grade)
        Me.TabPage6.Controls.Add(Me.btnHelp)
        Me.TabPage6.Controls.Add(Me.btnGerarItens)
        Me.TabPage6.Controls.Add(Me.btnDetalhes)
        Me.TabPage6.Controls.Add(Me.chkDisponiveis)
        Me.TabPage6.Controls.Add(Me.btnEditarGrade)
        Me.TabPage6.Controls.Add(Me.lblidprodutosgrade)
        Me.TabPage6.Controls.Add(Me.Dgv1)
        Me.TabPage6.Controls.Add(Me.dgvtbprodutoskit)
        Me.TabPage6.ImageIndex = 1
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(791, 127)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Itens Unitários"
        Me.TabPage6.ToolTipText = "Intens unitários (grade de produtos)"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'dgvtbprodutosvariacoes
        '
        Me.dgvtbprodutosvariacoes.AllowUserToAddRows = False
        Me.dgvtbprodutosvariacoes.AllowUserToDeleteRows = False
        Me.dgvtbprodutosvariacoes.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.dgvtbprodutosvariacoes.ColumnHeadersHeight = 24
        Me.dgvtbprodutosvariacoes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvtbprodutosvariacoes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idprodutovariacao, Me.idproduto, Me.idvariacaoitemlinha, Me.idvariacaoitemcoluna, Me.descriacaoprodutoitemlinha, Me.descriacaoprodutoitemcoluna, Me.codigodebarras, Me.referencia, Me.DataGridViewTextBoxColumn1, Me.valorcustoitem, Me.valorunitarioitem})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvtbprodutosvariacoes.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvtbprodutosvariacoes.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvtbprodutosvariacoes.GridColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dgvtbprodutosvariacoes.Location = New System.Drawing.Point(184, 3)
        Me.dgvtbprodutosvariacoes.Name = "dgvtbprodutosvariacoes"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvtbprodutosvariacoes.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvtbprodutosvariacoes.RowHeadersWidth = 20
        Me.dgvtbprodutosvariacoes.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvtbprodutosvariacoes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvtbprodutosvariacoes.Size = New System.Drawing.Size(503, 107)
        Me.dgvtbprodutosvariacoes.TabIndex = 36
        Me.dgvtbprodutosvariacoes.Visible = False
        '
        'idprodutovariacao
        '
        Me.idprodutovariacao.HeaderText = "idprodutovariacao"
        Me.idprodutovariacao.Name = "idprodutovariacao"
        Me.idprodutovariacao.ReadOnly = True
        Me.idprodutovariacao.Visible = False
        '
        'idproduto
        '
        Me.idproduto.HeaderText = "idproduto"
        Me.idproduto.Name = "idproduto"
        Me.idproduto.ReadOnly = True
        Me.idproduto.Visible = False
        '
        'idvariacaoitemlinha
        '
        Me.idvariacaoitemlinha.HeaderText = "idvariacaoitemlinha"
        Me.idvariacaoitemlinha.Name = "idvariacaoitemlinha"
        Me.idvariacaoitemlinha.ReadOnly = True
        Me.idvariacaoitemlinha.Visible = False
        '
        'idvariacaoitemcoluna
        '
        Me.idvariacaoitemcoluna.HeaderText = "idvariacaoitemcoluna"
        Me.idvariacaoitemcoluna.Name = "idvariacaoitemcoluna"
        Me.idvariacaoitemcoluna.ReadOnly = True
        Me.idvariacaoitemcoluna.Visible = False
        '
        'descriacaoprodutoitemlinha
        '
        Me.descriacaoprodutoitemlinha.HeaderText = "Linha"
        Me.descriacaoprodutoitemlinha.Name = "descriacaoprodutoitemlinha"
        Me.descriacaoprodutoitemlinha.ReadOnly = True
        '
        'descriacaoprodutoitemcoluna
        '
        Me.descriacaoprodutoitemcoluna.HeaderText = "Coluna"
        Me.descriacaoprodutoitemcoluna.Name = "descriacaoprodutoitemcoluna"
        Me.descriacaoprodutoitemcoluna.ReadOnly = True
        '
        'codigodebarras
        '
        Me.codigodebarras.HeaderText = "Código de Barras"
        Me.codigodebarras.Name = "codigodebarras"
        Me.codigodebarras.Visible = False
        Me.codigodebarras.Width = 340
        '
        'referencia
        '
        Me.referencia.HeaderText = "Referência"
        Me.referencia.Name = "referencia"
        Me.referencia.ReadOnly = True
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0"
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn1.HeaderText = "Qtd."
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'valorcustoitem
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.valorcustoitem.DefaultCellStyle = DataGridViewCellStyle6
        Me.valorcustoitem.HeaderText = "Custo"
        Me.valorcustoitem.Name = "valorcustoitem"
        Me.valorcustoitem.ReadOnly = True
        '
        'valorunitarioitem
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = "0"
        Me.valorunitarioitem.DefaultCellStyle = DataGridViewCellStyle7
        Me.valorunitarioitem.HeaderText = "Unitário"
        Me.valorunitarioitem.Name = "valorunitarioitem"
        Me.valorunitarioitem.Width = 70
        '
        'lblidvariacaocoluna
        '
        Me.lblidvariacaocoluna.BackColor = System.Drawing.Color.Transparent
        Me.lblidvariacaocoluna.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidvariacaocoluna.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidvariacaocoluna.Location = New System.Drawing.Point(135, 48)
        Me.lblidvariacaocoluna.Name = "lblidvariacaocoluna"
        Me.lblidvariacaocoluna.Size = New System.Drawing.Size(43, 13)
        Me.lblidvariacaocoluna.TabIndex = 35
        Me.lblidvariacaocoluna.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidvariacaocoluna.Visible = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(9, 46)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(88, 13)
        Me.Label41.TabIndex = 33
        Me.Label41.Text = "Variação Coluna:"
        Me.Label41.Visible = False
        '
        'cboidvariacaocoluna
        '
        Me.cboidvariacaocoluna.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboidvariacaocoluna.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboidvariacaocoluna.FormattingEnabled = True
        Me.cboidvariacaocoluna.Location = New System.Drawing.Point(12, 62)
        Me.cboidvariacaocoluna.Name = "cboidvariacaocoluna"
        Me.cboidvariacaocoluna.Size = New System.Drawing.Size(166, 21)
        Me.cboidvariacaocoluna.TabIndex = 34
        Me.cboidvariacaocoluna.Visible = False
        '
        'lblidvariacaolinha
        '
        Me.lblidvariacaolinha.BackColor = System.Drawing.Color.Transparent
        Me.lblidvariacaolinha.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidvariacaolinha.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidvariacaolinha.Location = New System.Drawing.Point(135, 9)
        Me.lblidvariacaolinha.Name = "lblidvariacaolinha"
        Me.lblidvariacaolinha.Size = New System.Drawing.Size(43, 13)
        Me.lblidvariacaolinha.TabIndex = 32
        Me.lblidvariacaolinha.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidvariacaolinha.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(9, 7)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 13)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "Variação Linha:"
        Me.Label16.Visible = False
        '
        'cboidvariacaolinha
        '
        Me.cboidvariacaolinha.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboidvariacaolinha.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboidvariacaolinha.FormattingEnabled = True
        Me.cboidvariacaolinha.Location = New System.Drawing.Point(12, 23)
        Me.cboidvariacaolinha.Name = "cboidvariacaolinha"
        Me.cboidvariacaolinha.Size = New System.Drawing.Size(166, 21)
        Me.cboidvariacaolinha.TabIndex = 31
        Me.cboidvariacaolinha.Visible = False
        '
        'btnMontarKit_Grade
        '
        Me.btnMontarKit_Grade.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnMontarKit_Grade.Image = My.Resources.Resources.Add_List_50
        Me.btnMontarKit_Grade.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMontarKit_Grade.Location = New System.Drawing.Point(696, 23)
        Me.btnMontarKit_Grade.Name = "btnMontarKit_Grade"
        Me.btnMontarKit_Grade.Size = New System.Drawing.Size(84, 74)
        Me.btnMontarKit_Grade.TabIndex = 27
        Me.btnMontarKit_Grade.Text = "Montar Kit"
        Me.btnMontarKit_Grade.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnMontarKit_Grade, "Abre a tela para edição dos itens")
        Me.btnMontarKit_Grade.UseVisualStyleBackColor = True
        Me.btnMontarKit_Grade.Visible = False
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnHelp.Image = My.Resources.Resources.icons8_Help_24
        Me.btnHelp.Location = New System.Drawing.Point(741, 91)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(35, 33)
        Me.btnHelp.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.btnHelp, "Dica sobre os itens unitários")
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnGerarItens
        '
        Me.btnGerarItens.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.btnGerarItens.Image = My.Resources.Resources.gerar_24
        Me.btnGerarItens.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGerarItens.Location = New System.Drawing.Point(104, 92)
        Me.btnGerarItens.Name = "btnGerarItens"
        Me.btnGerarItens.Size = New System.Drawing.Size(79, 33)
        Me.btnGerarItens.TabIndex = 9
        Me.btnGerarItens.Text = "Gerar"
        Me.btnGerarItens.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnGerarItens, "Gera os itens unitários com base no estoque atual (Atenção!)")
        Me.btnGerarItens.UseVisualStyleBackColor = True
        Me.btnGerarItens.Visible = False
        '
        'btnDetalhes
        '
        Me.btnDetalhes.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.btnDetalhes.Image = My.Resources.Resources.detalhes_24
        Me.btnDetalhes.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDetalhes.Location = New System.Drawing.Point(3, 92)
        Me.btnDetalhes.Name = "btnDetalhes"
        Me.btnDetalhes.Size = New System.Drawing.Size(83, 33)
        Me.btnDetalhes.TabIndex = 8
        Me.btnDetalhes.Text = "Detalhes"
        Me.btnDetalhes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnDetalhes, "Abre a tela com os de itens (unitários) cadastrados")
        Me.btnDetalhes.UseVisualStyleBackColor = True
        Me.btnDetalhes.Visible = False
        '
        'chkDisponiveis
        '
        Me.chkDisponiveis.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.chkDisponiveis.AutoSize = True
        Me.chkDisponiveis.Location = New System.Drawing.Point(292, 108)
        Me.chkDisponiveis.Name = "chkDisponiveis"
        Me.chkDisponiveis.Size = New System.Drawing.Size(170, 17)
        Me.chkDisponiveis.TabIndex = 7
        Me.chkDisponiveis.Text = "Mostrar apenas os disponíveis"
        Me.chkDisponiveis.UseVisualStyleBackColor = True
        Me.chkDisponiveis.Visible = False
        '
        'btnEditarGrade
        '
        Me.btnEditarGrade.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.btnEditarGrade.Location = New System.Drawing.Point(205, 92)
        Me.btnEditarGrade.Name = "btnEditarGrade"
        Me.btnEditarGrade.Size = New System.Drawing.Size(62, 33)
        Me.btnEditarGrade.TabIndex = 6
        Me.btnEditarGrade.Text = "Editar"
        Me.ToolTip1.SetToolTip(Me.btnEditarGrade, "Abre a tela de detalhamento para edição do item selecionado")
        Me.btnEditarGrade.UseVisualStyleBackColor = True
        Me.btnEditarGrade.Visible = False
        '
        'lblidprodutosgrade
        '
        Me.lblidprodutosgrade.BackColor = System.Drawing.Color.Transparent
        Me.lblidprodutosgrade.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidprodutosgrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidprodutosgrade.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidprodutosgrade.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidprodutosgrade.ImageKey = "(none)"
        Me.lblidprodutosgrade.Location = New System.Drawing.Point(531, 109)
        Me.lblidprodutosgrade.Name = "lblidprodutosgrade"
        Me.lblidprodutosgrade.Size = New System.Drawing.Size(33, 14)
        Me.lblidprodutosgrade.TabIndex = 5
        Me.lblidprodutosgrade.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidprodutosgrade.Visible = False
        '
        'Dgv1
        '
        Me.Dgv1.AllowUserToAddRows = False
        Me.Dgv1.AllowUserToDeleteRows = False
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.Dgv1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.Dgv1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Dgv1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgv1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.Dgv1.ColumnHeadersHeight = 20
        Me.Dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Dgv1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Dgv1.Location = New System.Drawing.Point(3, 3)
        Me.Dgv1.Name = "Dgv1"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgv1.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.Dgv1.RowHeadersWidth = 20
        Me.Dgv1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Dgv1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dgv1.Size = New System.Drawing.Size(774, 86)
        Me.Dgv1.TabIndex = 1
        Me.Dgv1.Visible = False
        '
        'dgvtbprodutoskit
        '
        Me.dgvtbprodutoskit.AllowUserToAddRows = False
        Me.dgvtbprodutoskit.AllowUserToDeleteRows = False
        Me.dgvtbprodutoskit.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.dgvtbprodutoskit.ColumnHeadersHeight = 24
        Me.dgvtbprodutoskit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvtbprodutoskit.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idpedidoprodutos, Me.codprodutoitem, Me.descricao, Me.qtd, Me.unitario})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvtbprodutoskit.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgvtbprodutoskit.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvtbprodutoskit.GridColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dgvtbprodutoskit.Location = New System.Drawing.Point(3, 3)
        Me.dgvtbprodutoskit.Name = "dgvtbprodutoskit"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvtbprodutoskit.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvtbprodutoskit.RowHeadersWidth = 20
        Me.dgvtbprodutoskit.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvtbprodutoskit.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvtbprodutoskit.Size = New System.Drawing.Size(591, 117)
        Me.dgvtbprodutoskit.TabIndex = 28
        Me.dgvtbprodutoskit.Visible = False
        '
        'idpedidoprodutos
        '
        Me.idpedidoprodutos.HeaderText = "id"
        Me.idpedidoprodutos.Name = "idpedidoprodutos"
        Me.idpedidoprodutos.Visible = False
        '
        'codprodutoitem
        '
        Me.codprodutoitem.HeaderText = "codprodutoitem"
        Me.codprodutoitem.Name = "codprodutoitem"
        Me.codprodutoitem.ReadOnly = True
        Me.codprodutoitem.Visible = False
        '
        'descricao
        '
        Me.descricao.HeaderText = "Produto"
        Me.descricao.Name = "descricao"
        Me.descricao.Width = 340
        '
        'qtd
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = "0"
        Me.qtd.DefaultCellStyle = DataGridViewCellStyle13
        Me.qtd.HeaderText = "Qtd."
        Me.qtd.Name = "qtd"
        Me.qtd.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qtd.Width = 50
        '
        'unitario
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = "0"
        Me.unitario.DefaultCellStyle = DataGridViewCellStyle14
        Me.unitario.HeaderText = "Unitário"
        Me.unitario.Name = "unitario"
        Me.unitario.Width = 70
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.cboStatusProduto)
        Me.TabPage4.Controls.Add(Me.txtSazonalidade)
        Me.TabPage4.Controls.Add(Me.Label30)
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.TabPage4.Controls.Add(Me.mskComissaoMaxima)
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.TabPage4.Controls.Add(Me.mskDescontoMaximo)
        Me.TabPage4.Controls.Add(Me.txtMotivoBloqueio)
        Me.TabPage4.Controls.Add(Me.Label95)
        Me.TabPage4.Controls.Add(Me.Label94)
        Me.TabPage4.Controls.Add(Me.mskDataBloqueio)
        Me.TabPage4.Controls.Add(Me.Label92)
        Me.TabPage4.ImageIndex = 5
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(791, 127)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Descontos/Comissões/Status"
        Me.TabPage4.ToolTipText = "Edição de desconto e comissão máximas e status do produto"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'cboStatusProduto
        '
        Me.cboStatusProduto.FormattingEnabled = True
        Me.cboStatusProduto.Items.AddRange(New Object() {"1 – Ativo", "2 – Inativo", "3 – Bloqueado"})
        Me.cboStatusProduto.Location = New System.Drawing.Point(6, 88)
        Me.cboStatusProduto.Name = "cboStatusProduto"
        Me.cboStatusProduto.Size = New System.Drawing.Size(157, 21)
        Me.cboStatusProduto.TabIndex = 7
        '
        'txtSazonalidade
        '
        Me.txtSazonalidade.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSazonalidade.Location = New System.Drawing.Point(244, 28)
        Me.txtSazonalidade.MaxLength = 60
        Me.txtSazonalidade.Name = "txtSazonalidade"
        Me.txtSazonalidade.Size = New System.Drawing.Size(320, 20)
        Me.txtSazonalidade.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtSazonalidade, "Sazonalidade (Anual, Semestral, Mesal....) campo opcional")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(241, 12)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(74, 13)
        Me.Label30.TabIndex = 4
        Me.Label30.Text = "Sazonalidade:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(136, 12)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(103, 13)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "Comissão máx. (R$):"
        Me.Label27.Visible = False
        '
        'mskComissaoMaxima
        '
        Me.mskComissaoMaxima.Location = New System.Drawing.Point(139, 28)
        Me.mskComissaoMaxima.Name = "mskComissaoMaxima"
        Me.mskComissaoMaxima.Size = New System.Drawing.Size(99, 20)
        Me.mskComissaoMaxima.TabIndex = 3
        Me.mskComissaoMaxima.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskComissaoMaxima.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskComissaoMaxima.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(3, 12)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(104, 13)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Desconto máx. (R$):"
        '
        'mskDescontoMaximo
        '
        Me.mskDescontoMaximo.Location = New System.Drawing.Point(6, 28)
        Me.mskDescontoMaximo.Name = "mskDescontoMaximo"
        Me.mskDescontoMaximo.Size = New System.Drawing.Size(101, 20)
        Me.mskDescontoMaximo.TabIndex = 1
        Me.mskDescontoMaximo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskDescontoMaximo.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txtMotivoBloqueio
        '
        Me.txtMotivoBloqueio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMotivoBloqueio.Location = New System.Drawing.Point(244, 88)
        Me.txtMotivoBloqueio.MaxLength = 30
        Me.txtMotivoBloqueio.Name = "txtMotivoBloqueio"
        Me.txtMotivoBloqueio.Size = New System.Drawing.Size(424, 20)
        Me.txtMotivoBloqueio.TabIndex = 11
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(241, 71)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(141, 13)
        Me.Label95.TabIndex = 10
        Me.Label95.Text = "Motivo bloqueio/inatividade:"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(166, 71)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(33, 13)
        Me.Label94.TabIndex = 8
        Me.Label94.Text = "Data:"
        '
        'mskDataBloqueio
        '
        Me.mskDataBloqueio.Location = New System.Drawing.Point(169, 88)
        Me.mskDataBloqueio.Mask = "00/00/0000"
        Me.mskDataBloqueio.Name = "mskDataBloqueio"
        Me.mskDataBloqueio.Size = New System.Drawing.Size(69, 20)
        Me.mskDataBloqueio.TabIndex = 9
        Me.mskDataBloqueio.ValidatingType = GetType(Date)
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.Black
        Me.Label92.Location = New System.Drawing.Point(3, 71)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(118, 13)
        Me.Label92.TabIndex = 6
        Me.Label92.Text = "Status do cadastro:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtinfoadicionais)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.ImageIndex = 3
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(791, 127)
        Me.TabPage2.TabIndex = 7
        Me.TabPage2.Text = "Info. adicionais"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtinfoadicionais
        '
        Me.txtinfoadicionais.Location = New System.Drawing.Point(6, 23)
        Me.txtinfoadicionais.MaxLength = 500
        Me.txtinfoadicionais.Multiline = True
        Me.txtinfoadicionais.Name = "txtinfoadicionais"
        Me.txtinfoadicionais.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtinfoadicionais.Size = New System.Drawing.Size(741, 96)
        Me.txtinfoadicionais.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(184, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Informações adicionais/observações:"
        '
        'imageAbas
        '
        Me.imageAbas.ImageStream = CType(resources.GetObject("imageAbas.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageAbas.TransparentColor = System.Drawing.Color.Transparent
        Me.imageAbas.Images.SetKeyName(0, "estoque-24.png")
        Me.imageAbas.Images.SetKeyName(1, "grade-24.png")
        Me.imageAbas.Images.SetKeyName(2, "image-24.png")
        Me.imageAbas.Images.SetKeyName(3, "informacao-24.png")
        Me.imageAbas.Images.SetKeyName(4, "precos-24.png")
        Me.imageAbas.Images.SetKeyName(5, "status-24.png")
        Me.imageAbas.Images.SetKeyName(6, "taxas-24.png")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 172)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Peso (g):"
        '
        'mskPesoLiquido
        '
        Me.mskPesoLiquido.Location = New System.Drawing.Point(10, 185)
        Me.mskPesoLiquido.Name = "mskPesoLiquido"
        Me.mskPesoLiquido.Size = New System.Drawing.Size(97, 20)
        Me.mskPesoLiquido.TabIndex = 38
        Me.mskPesoLiquido.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txtCodigoDeBarras
        '
        Me.txtCodigoDeBarras.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigoDeBarras.Location = New System.Drawing.Point(10, 236)
        Me.txtCodigoDeBarras.MaxLength = 13
        Me.txtCodigoDeBarras.Name = "txtCodigoDeBarras"
        Me.txtCodigoDeBarras.Size = New System.Drawing.Size(97, 20)
        Me.txtCodigoDeBarras.TabIndex = 44
        Me.ToolTip1.SetToolTip(Me.txtCodigoDeBarras, "Código de barras EAN (13 ou 8 dígitos) ou GTIN-12 (12 dígitos)")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 221)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 13)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "Código de Barras:"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(930, 91)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(87, 13)
        Me.Label74.TabIndex = 21
        Me.Label74.Text = "Fator conversão:"
        '
        'mskFatorConversao
        '
        Me.mskFatorConversao.Location = New System.Drawing.Point(933, 107)
        Me.mskFatorConversao.Name = "mskFatorConversao"
        Me.mskFatorConversao.Size = New System.Drawing.Size(84, 20)
        Me.mskFatorConversao.TabIndex = 22
        Me.mskFatorConversao.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.mskFatorConversao, "Fator de conversão que será utilizando quando da entrada no estoque")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(930, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Und. venda:"
        '
        'cboUndVenda
        '
        Me.cboUndVenda.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUndVenda.FormattingEnabled = True
        Me.cboUndVenda.Location = New System.Drawing.Point(933, 70)
        Me.cboUndVenda.Name = "cboUndVenda"
        Me.cboUndVenda.Size = New System.Drawing.Size(84, 21)
        Me.cboUndVenda.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(930, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Und. compra:"
        '
        'cboUndCompra
        '
        Me.cboUndCompra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUndCompra.FormattingEnabled = True
        Me.cboUndCompra.Location = New System.Drawing.Point(933, 32)
        Me.cboUndCompra.Name = "cboUndCompra"
        Me.cboUndCompra.Size = New System.Drawing.Size(84, 21)
        Me.cboUndCompra.TabIndex = 11
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(499, 131)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(60, 13)
        Me.Label45.TabIndex = 31
        Me.Label45.Text = "Fabricante:"
        '
        'cboFabricante
        '
        Me.cboFabricante.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboFabricante.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboFabricante.FormattingEnabled = True
        Me.cboFabricante.Location = New System.Drawing.Point(502, 147)
        Me.cboFabricante.Name = "cboFabricante"
        Me.cboFabricante.Size = New System.Drawing.Size(230, 21)
        Me.cboFabricante.TabIndex = 32
        '
        'txtDescAmp
        '
        Me.txtDescAmp.Location = New System.Drawing.Point(9, 70)
        Me.txtDescAmp.Multiline = True
        Me.txtDescAmp.Name = "txtDescAmp"
        Me.txtDescAmp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescAmp.Size = New System.Drawing.Size(569, 58)
        Me.txtDescAmp.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(174, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Descrição ampliada/especificação:"
        '
        'txtDescricaoRed
        '
        Me.txtDescricaoRed.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescricaoRed.Location = New System.Drawing.Point(584, 32)
        Me.txtDescricaoRed.MaxLength = 29
        Me.txtDescricaoRed.Name = "txtDescricaoRed"
        Me.txtDescricaoRed.Size = New System.Drawing.Size(343, 20)
        Me.txtDescricaoRed.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(581, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Descrição reduzida:"
        '
        'cmdAdd
        '
        Me.cmdAdd.ImageIndex = 0
        Me.cmdAdd.ImageList = Me.ImageList1
        Me.cmdAdd.Location = New System.Drawing.Point(77, 31)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(22, 20)
        Me.cmdAdd.TabIndex = 2
        Me.cmdAdd.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdAdd, "Inicia a inclusão de um novo registro")
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'txtDescricao
        '
        Me.txtDescricao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescricao.Location = New System.Drawing.Point(153, 31)
        Me.txtDescricao.MaxLength = 70
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(425, 20)
        Me.txtDescricao.TabIndex = 6
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Black
        Me.Label67.Location = New System.Drawing.Point(150, 16)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(68, 13)
        Me.Label67.TabIndex = 5
        Me.Label67.Text = "Descrição:"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Black
        Me.Label69.Location = New System.Drawing.Point(6, 12)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(116, 13)
        Me.Label69.TabIndex = 0
        Me.Label69.Text = "Código do Produto:"
        '
        'txtCodProduto
        '
        Me.txtCodProduto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodProduto.Location = New System.Drawing.Point(9, 31)
        Me.txtCodProduto.Name = "txtCodProduto"
        Me.txtCodProduto.Size = New System.Drawing.Size(67, 20)
        Me.txtCodProduto.TabIndex = 1
        '
        'lblUndCompra
        '
        Me.lblUndCompra.BackColor = System.Drawing.Color.Transparent
        Me.lblUndCompra.Location = New System.Drawing.Point(77, 134)
        Me.lblUndCompra.Name = "lblUndCompra"
        Me.lblUndCompra.Size = New System.Drawing.Size(17, 12)
        Me.lblUndCompra.TabIndex = 25
        Me.lblUndCompra.Visible = False
        '
        'lblUndVenda
        '
        Me.lblUndVenda.BackColor = System.Drawing.Color.Transparent
        Me.lblUndVenda.Location = New System.Drawing.Point(149, 132)
        Me.lblUndVenda.Name = "lblUndVenda"
        Me.lblUndVenda.Size = New System.Drawing.Size(18, 13)
        Me.lblUndVenda.TabIndex = 26
        Me.lblUndVenda.Visible = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "Symbol-Add.ico")
        Me.ImageList2.Images.SetKeyName(1, "Symbol-Check.ico")
        Me.ImageList2.Images.SetKeyName(2, "Symbol-Delete.ico")
        Me.ImageList2.Images.SetKeyName(3, "Undo.ico")
        Me.ImageList2.Images.SetKeyName(4, "Shutdown.ico")
        Me.ImageList2.Images.SetKeyName(5, "Save.ico")
        Me.ImageList2.Images.SetKeyName(6, "Find.ico")
        Me.ImageList2.Images.SetKeyName(7, "Remove_12x12.png")
        Me.ImageList2.Images.SetKeyName(8, "imprimir1.png")
        Me.ImageList2.Images.SetKeyName(9, "sair-32x32-ico.ico")
        '
        'browseImageOpenFileDialog
        '
        Me.browseImageOpenFileDialog.FileName = "OpenFileDialog1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox2.Controls.Add(Me.cmdPesquisar)
        Me.GroupBox2.Controls.Add(Me.cmdExcluir)
        Me.GroupBox2.Controls.Add(Me.cmdCancelar)
        Me.GroupBox2.Controls.Add(Me.cmdAlterar)
        Me.GroupBox2.Controls.Add(Me.cmdIncluir)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(23, 359)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(339, 68)
        Me.GroupBox2.TabIndex = 90
        Me.GroupBox2.TabStop = False
        '
        'cmdPesquisar
        '
        Me.cmdPesquisar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPesquisar.ImageKey = "Find.ico"
        Me.cmdPesquisar.ImageList = Me.ImageList2
        Me.cmdPesquisar.Location = New System.Drawing.Point(266, 11)
        Me.cmdPesquisar.Name = "cmdPesquisar"
        Me.cmdPesquisar.Size = New System.Drawing.Size(62, 51)
        Me.cmdPesquisar.TabIndex = 16
        Me.cmdPesquisar.Text = "&Pesquisar"
        Me.cmdPesquisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdPesquisar, "Consulta um prodotu existente")
        Me.cmdPesquisar.UseVisualStyleBackColor = True
        '
        'cmdExcluir
        '
        Me.cmdExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdExcluir.ImageKey = "Symbol-Delete.ico"
        Me.cmdExcluir.ImageList = Me.ImageList2
        Me.cmdExcluir.Location = New System.Drawing.Point(136, 11)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.Size = New System.Drawing.Size(62, 51)
        Me.cmdExcluir.TabIndex = 14
        Me.cmdExcluir.TabStop = False
        Me.cmdExcluir.Text = "&Excluir"
        Me.cmdExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdExcluir, "Exclui o registro (Atenção)")
        Me.cmdExcluir.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCancelar.ImageKey = "Undo.ico"
        Me.cmdCancelar.ImageList = Me.ImageList2
        Me.cmdCancelar.Location = New System.Drawing.Point(201, 11)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(62, 51)
        Me.cmdCancelar.TabIndex = 15
        Me.cmdCancelar.Text = "&Voltar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdCancelar, "Limpa a tela e retorna ao início")
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAlterar
        '
        Me.cmdAlterar.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdAlterar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdAlterar.ImageKey = "Symbol-Check.ico"
        Me.cmdAlterar.ImageList = Me.ImageList2
        Me.cmdAlterar.Location = New System.Drawing.Point(71, 11)
        Me.cmdAlterar.Name = "cmdAlterar"
        Me.cmdAlterar.Size = New System.Drawing.Size(62, 51)
        Me.cmdAlterar.TabIndex = 13
        Me.cmdAlterar.Text = "&Alterar"
        Me.cmdAlterar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdAlterar, "Grava as alterações realizadas no registro")
        Me.cmdAlterar.UseVisualStyleBackColor = False
        '
        'cmdIncluir
        '
        Me.cmdIncluir.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdIncluir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdIncluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdIncluir.ImageKey = "Symbol-Add.ico"
        Me.cmdIncluir.ImageList = Me.ImageList2
        Me.cmdIncluir.Location = New System.Drawing.Point(6, 11)
        Me.cmdIncluir.Name = "cmdIncluir"
        Me.cmdIncluir.Size = New System.Drawing.Size(62, 51)
        Me.cmdIncluir.TabIndex = 12
        Me.cmdIncluir.Text = "&Incluir"
        Me.cmdIncluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdIncluir, "Confirma os dados digitados e inclui o registro")
        Me.cmdIncluir.UseVisualStyleBackColor = False
        '
        'cboidipi
        '
        Me.cboidipi.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboidipi.FormattingEnabled = True
        Me.cboidipi.Location = New System.Drawing.Point(158, 6)
        Me.cboidipi.Name = "cboidipi"
        Me.cboidipi.Size = New System.Drawing.Size(346, 20)
        Me.cboidipi.TabIndex = 11
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "sair-64x64-icone.ico")
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'btnSair
        '
        Me.btnSair.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSair.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSair.ForeColor = System.Drawing.Color.Transparent
        Me.btnSair.ImageKey = "Shutdown.ico"
        Me.btnSair.ImageList = Me.ImageList2
        Me.btnSair.Location = New System.Drawing.Point(1031, 368)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(62, 51)
        Me.btnSair.TabIndex = 91
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnSair, "Fecha essa tela")
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'frmProdutos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnSair
        Me.ClientSize = New System.Drawing.Size(1097, 430)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmProdutos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Produtos"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PEan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage15.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.TabPage17.ResumeLayout(False)
        Me.TabPage17.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.picFoto05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFoto04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFoto03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFoto02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFoto01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.dgvtbprodutosvariacoes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvtbprodutoskit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
