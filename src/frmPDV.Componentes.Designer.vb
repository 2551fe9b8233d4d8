Partial Class frmPDV
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPDV))
        Me.txtPesquisaProduto = New System.Windows.Forms.TextBox()
        Me.lblCodigoProduto = New System.Windows.Forms.Label()
        Me.lblDescricaoProduto = New System.Windows.Forms.Label()
        Me.mskDescontoProduto = New System.Windows.Forms.MaskedTextBox()
        Me.mskUnitarioProduto = New System.Windows.Forms.MaskedTextBox()
        Me.mskQtdProduto = New System.Windows.Forms.MaskedTextBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape10 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape9 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape8 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape7 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape6 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape5 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblEstoqueAtual = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblValorTotalOperacao = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblTotalItem = New System.Windows.Forms.Label()
        Me.lblDescricaoDetalhada = New System.Windows.Forms.Label()
        Me.lblund = New System.Windows.Forms.Label()
        Me.dtvProdutos = New System.Windows.Forms.DataGridView()
        Me.item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qtd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.und = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.desconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigodebarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descricaoamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.undvenda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.foto01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precocusto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.perecivel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idprodutovariacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cboOperacao = New System.Windows.Forms.ComboBox()
        Me.lblCodCliente = New System.Windows.Forms.Label()
        Me.lblCodCondicaoPg = New System.Windows.Forms.Label()
        Me.lblcodprodutograde = New System.Windows.Forms.Label()
        Me.lblidfoto = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.lblIdVendedor = New System.Windows.Forms.Label()
        Me.lblEan = New System.Windows.Forms.Label()
        Me.lblCodUnd = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.lblSaldoCliente = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.lblInscricaoEstadual = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.lblTelefone = New System.Windows.Forms.Label()
        Me.lblUf = New System.Windows.Forms.Label()
        Me.lblCidade = New System.Windows.Forms.Label()
        Me.lblCep = New System.Windows.Forms.Label()
        Me.lblbairro = New System.Windows.Forms.Label()
        Me.lblEndereco = New System.Windows.Forms.Label()
        Me.lblCpfCnpj = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPesqCliente = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblNomeRazao = New System.Windows.Forms.Label()
        Me.gbCondicoesPgto = New System.Windows.Forms.GroupBox()
        Me.lblidprodutovariacao = New System.Windows.Forms.Label()
        Me.lblLargura = New System.Windows.Forms.Label()
        Me.lblaltura = New System.Windows.Forms.Label()
        Me.lblIdLote = New System.Windows.Forms.Label()
        Me.lblqtdparcelas = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.mskPrazoPgDias = New System.Windows.Forms.MaskedTextBox()
        Me.mskAcrescimoPg = New System.Windows.Forms.MaskedTextBox()
        Me.mskDescontoPg = New System.Windows.Forms.MaskedTextBox()
        Me.lblPrazoMaximoPg = New System.Windows.Forms.Label()
        Me.lblPercAcrescimoPg = New System.Windows.Forms.Label()
        Me.lblPercDescontoPg = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cboCodCondicaoPagamento = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.mskValidade = New System.Windows.Forms.MaskedTextBox()
        Me.chkCancelar = New System.Windows.Forms.CheckBox()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.lblValorTotalPg = New System.Windows.Forms.Label()
        Me.lblHash = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.cboVendedor = New System.Windows.Forms.ComboBox()
        Me.txtFoto01 = New System.Windows.Forms.TextBox()
        Me.txtLogo = New System.Windows.Forms.TextBox()
        Me.txtUrl = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkImpressora = New System.Windows.Forms.CheckBox()
        Me.btnCondPgto = New System.Windows.Forms.Button()
        Me.cmdConfigurar = New System.Windows.Forms.Button()
        Me.cmdImprimir = New System.Windows.Forms.Button()
        Me.cmdSair = New System.Windows.Forms.Button()
        Me.cmdConfirmarOperacao = New System.Windows.Forms.Button()
        Me.cmdPesCliente = New System.Windows.Forms.Button()
        Me.cmdPesquisaProduto = New System.Windows.Forms.Button()
        Me.cmdAlteraProduto = New System.Windows.Forms.Button()
        Me.cmdRemoveProduto = New System.Windows.Forms.Button()
        Me.cmdAdicionaProduto = New System.Windows.Forms.Button()
        Me.cmdPesquisaOperacao = New System.Windows.Forms.Button()
        Me.cmdNovo = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.lblprecocusto = New System.Windows.Forms.Label()
        Me.picImagem = New System.Windows.Forms.PictureBox()
        Me.pictureLogo = New System.Windows.Forms.PictureBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.picFoto01 = New System.Windows.Forms.PictureBox()
        Me.chkInativo = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        CType(Me.dtvProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.gbCondicoesPgto.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.picImagem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFoto01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPesquisaProduto
        '
        Me.txtPesquisaProduto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPesquisaProduto.BackColor = System.Drawing.Color.Black
        Me.txtPesquisaProduto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPesquisaProduto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPesquisaProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPesquisaProduto.ForeColor = System.Drawing.Color.White
        Me.txtPesquisaProduto.Location = New System.Drawing.Point(30, 645)
        Me.txtPesquisaProduto.MaxLength = 70
        Me.txtPesquisaProduto.Name = "txtPesquisaProduto"
        Me.txtPesquisaProduto.Size = New System.Drawing.Size(1057, 31)
        Me.txtPesquisaProduto.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtPesquisaProduto, "Informe a descrição, o código ou o código de barras do produto que deseja incluir " &
        "na venda")
        '
        'lblCodigoProduto
        '
        Me.lblCodigoProduto.BackColor = System.Drawing.Color.Yellow
        Me.lblCodigoProduto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodigoProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodigoProduto.Location = New System.Drawing.Point(896, 1)
        Me.lblCodigoProduto.Name = "lblCodigoProduto"
        Me.lblCodigoProduto.Size = New System.Drawing.Size(19, 15)
        Me.lblCodigoProduto.TabIndex = 121
        Me.lblCodigoProduto.Visible = False
        '
        'lblDescricaoProduto
        '
        Me.lblDescricaoProduto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDescricaoProduto.BackColor = System.Drawing.Color.Black
        Me.lblDescricaoProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescricaoProduto.ForeColor = System.Drawing.Color.White
        Me.lblDescricaoProduto.Location = New System.Drawing.Point(24, 45)
        Me.lblDescricaoProduto.Name = "lblDescricaoProduto"
        Me.lblDescricaoProduto.Size = New System.Drawing.Size(843, 37)
        Me.lblDescricaoProduto.TabIndex = 123
        '
        'mskDescontoProduto
        '
        Me.mskDescontoProduto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mskDescontoProduto.BackColor = System.Drawing.Color.Black
        Me.mskDescontoProduto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.mskDescontoProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDescontoProduto.ForeColor = System.Drawing.Color.White
        Me.mskDescontoProduto.Location = New System.Drawing.Point(504, 121)
        Me.mskDescontoProduto.Name = "mskDescontoProduto"
        Me.mskDescontoProduto.Size = New System.Drawing.Size(160, 31)
        Me.mskDescontoProduto.TabIndex = 127
        Me.mskDescontoProduto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.mskDescontoProduto, "Desconto em R$")
        '
        'mskUnitarioProduto
        '
        Me.mskUnitarioProduto.BackColor = System.Drawing.Color.Black
        Me.mskUnitarioProduto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.mskUnitarioProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskUnitarioProduto.ForeColor = System.Drawing.Color.White
        Me.mskUnitarioProduto.Location = New System.Drawing.Point(321, 121)
        Me.mskUnitarioProduto.Name = "mskUnitarioProduto"
        Me.mskUnitarioProduto.Size = New System.Drawing.Size(139, 31)
        Me.mskUnitarioProduto.TabIndex = 129
        Me.mskUnitarioProduto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.mskUnitarioProduto, "Valor unitário do item")
        '
        'mskQtdProduto
        '
        Me.mskQtdProduto.BackColor = System.Drawing.Color.Black
        Me.mskQtdProduto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.mskQtdProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskQtdProduto.ForeColor = System.Drawing.Color.White
        Me.mskQtdProduto.Location = New System.Drawing.Point(30, 121)
        Me.mskQtdProduto.Name = "mskQtdProduto"
        Me.mskQtdProduto.Size = New System.Drawing.Size(109, 31)
        Me.mskQtdProduto.TabIndex = 125
        Me.mskQtdProduto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.mskQtdProduto, "Informe a quantidade (Padrão = 1,00)")
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape10, Me.RectangleShape9, Me.RectangleShape8, Me.RectangleShape7, Me.RectangleShape6, Me.RectangleShape5, Me.RectangleShape4, Me.RectangleShape3, Me.RectangleShape2, Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1120, 697)
        Me.ShapeContainer1.TabIndex = 132
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape10
        '
        Me.RectangleShape10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RectangleShape10.BackColor = System.Drawing.Color.Black
        Me.RectangleShape10.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape10.CornerRadius = 10
        Me.RectangleShape10.Location = New System.Drawing.Point(684, 170)
        Me.RectangleShape10.Name = "RectangleShape10"
        Me.RectangleShape10.Size = New System.Drawing.Size(198, 71)
        '
        'RectangleShape9
        '
        Me.RectangleShape9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RectangleShape9.BackColor = System.Drawing.Color.Black
        Me.RectangleShape9.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape9.CornerRadius = 10
        Me.RectangleShape9.Location = New System.Drawing.Point(488, 169)
        Me.RectangleShape9.Name = "RectangleShape9"
        Me.RectangleShape9.Size = New System.Drawing.Size(189, 71)
        '
        'RectangleShape8
        '
        Me.RectangleShape8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RectangleShape8.BackColor = System.Drawing.Color.Black
        Me.RectangleShape8.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape8.CornerRadius = 10
        Me.RectangleShape8.Location = New System.Drawing.Point(15, 169)
        Me.RectangleShape8.Name = "RectangleShape8"
        Me.RectangleShape8.Size = New System.Drawing.Size(468, 71)
        '
        'RectangleShape7
        '
        Me.RectangleShape7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RectangleShape7.BackColor = System.Drawing.Color.Black
        Me.RectangleShape7.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape7.CornerRadius = 10
        Me.RectangleShape7.Location = New System.Drawing.Point(686, 94)
        Me.RectangleShape7.Name = "RectangleShape7"
        Me.RectangleShape7.Size = New System.Drawing.Size(195, 71)
        '
        'RectangleShape6
        '
        Me.RectangleShape6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RectangleShape6.BackColor = System.Drawing.Color.Black
        Me.RectangleShape6.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape6.CornerRadius = 10
        Me.RectangleShape6.Location = New System.Drawing.Point(489, 94)
        Me.RectangleShape6.Name = "RectangleShape6"
        Me.RectangleShape6.Size = New System.Drawing.Size(188, 71)
        '
        'RectangleShape5
        '
        Me.RectangleShape5.BackColor = System.Drawing.Color.Black
        Me.RectangleShape5.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape5.CornerRadius = 10
        Me.RectangleShape5.Location = New System.Drawing.Point(297, 94)
        Me.RectangleShape5.Name = "RectangleShape5"
        Me.RectangleShape5.Size = New System.Drawing.Size(184, 71)
        '
        'RectangleShape4
        '
        Me.RectangleShape4.BackColor = System.Drawing.Color.Black
        Me.RectangleShape4.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape4.CornerRadius = 10
        Me.RectangleShape4.Location = New System.Drawing.Point(151, 93)
        Me.RectangleShape4.Name = "RectangleShape4"
        Me.RectangleShape4.Size = New System.Drawing.Size(137, 71)
        '
        'RectangleShape3
        '
        Me.RectangleShape3.BackColor = System.Drawing.Color.Black
        Me.RectangleShape3.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape3.CornerRadius = 10
        Me.RectangleShape3.Location = New System.Drawing.Point(16, 94)
        Me.RectangleShape3.Name = "RectangleShape3"
        Me.RectangleShape3.Size = New System.Drawing.Size(126, 71)
        '
        'RectangleShape2
        '
        Me.RectangleShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RectangleShape2.BackColor = System.Drawing.Color.Black
        Me.RectangleShape2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape2.CornerRadius = 10
        Me.RectangleShape2.Location = New System.Drawing.Point(16, 610)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(1091, 78)
        '
        'RectangleShape1
        '
        Me.RectangleShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RectangleShape1.BackColor = System.Drawing.Color.Black
        Me.RectangleShape1.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape1.CornerRadius = 10
        Me.RectangleShape1.Location = New System.Drawing.Point(16, 19)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(867, 71)
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Silver
        Me.Label1.Location = New System.Drawing.Point(26, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 24)
        Me.Label1.TabIndex = 133
        Me.Label1.Text = "Produto"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label3.Location = New System.Drawing.Point(26, 618)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(652, 24)
        Me.Label3.TabIndex = 134
        Me.Label3.Text = "Descrição / Código / Cód. de barras do produto / Cód. prod. Fabricante:"
        '
        'lblEstoqueAtual
        '
        Me.lblEstoqueAtual.BackColor = System.Drawing.Color.Black
        Me.lblEstoqueAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstoqueAtual.ForeColor = System.Drawing.Color.Silver
        Me.lblEstoqueAtual.Location = New System.Drawing.Point(26, 95)
        Me.lblEstoqueAtual.Name = "lblEstoqueAtual"
        Me.lblEstoqueAtual.Size = New System.Drawing.Size(100, 24)
        Me.lblEstoqueAtual.TabIndex = 135
        Me.lblEstoqueAtual.Text = "Qtd."
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Silver
        Me.Label4.Location = New System.Drawing.Point(159, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 24)
        Me.Label4.TabIndex = 136
        Me.Label4.Text = "Und."
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Black
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Silver
        Me.Label7.Location = New System.Drawing.Point(304, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 24)
        Me.Label7.TabIndex = 137
        Me.Label7.Text = "Unitário"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.Black
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Silver
        Me.Label8.Location = New System.Drawing.Point(495, 95)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 24)
        Me.Label8.TabIndex = 138
        Me.Label8.Text = "Desconto R$"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.Black
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Silver
        Me.Label9.Location = New System.Drawing.Point(693, 95)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 24)
        Me.Label9.TabIndex = 140
        Me.Label9.Text = "Total Item R$"
        '
        'lblValorTotalOperacao
        '
        Me.lblValorTotalOperacao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblValorTotalOperacao.BackColor = System.Drawing.Color.Black
        Me.lblValorTotalOperacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorTotalOperacao.ForeColor = System.Drawing.Color.White
        Me.lblValorTotalOperacao.Location = New System.Drawing.Point(493, 199)
        Me.lblValorTotalOperacao.Name = "lblValorTotalOperacao"
        Me.lblValorTotalOperacao.Size = New System.Drawing.Size(181, 37)
        Me.lblValorTotalOperacao.TabIndex = 141
        Me.lblValorTotalOperacao.Text = "0,00"
        Me.lblValorTotalOperacao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.Black
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Silver
        Me.Label10.Location = New System.Drawing.Point(495, 175)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 24)
        Me.Label10.TabIndex = 142
        Me.Label10.Text = "SubTotal R$"
        '
        'lblTotalItem
        '
        Me.lblTotalItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalItem.BackColor = System.Drawing.Color.Black
        Me.lblTotalItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalItem.ForeColor = System.Drawing.Color.White
        Me.lblTotalItem.Location = New System.Drawing.Point(697, 117)
        Me.lblTotalItem.Name = "lblTotalItem"
        Me.lblTotalItem.Size = New System.Drawing.Size(182, 37)
        Me.lblTotalItem.TabIndex = 143
        Me.lblTotalItem.Text = "0,00"
        Me.lblTotalItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDescricaoDetalhada
        '
        Me.lblDescricaoDetalhada.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDescricaoDetalhada.BackColor = System.Drawing.Color.Black
        Me.lblDescricaoDetalhada.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescricaoDetalhada.ForeColor = System.Drawing.Color.White
        Me.lblDescricaoDetalhada.Location = New System.Drawing.Point(30, 175)
        Me.lblDescricaoDetalhada.Name = "lblDescricaoDetalhada"
        Me.lblDescricaoDetalhada.Size = New System.Drawing.Size(430, 62)
        Me.lblDescricaoDetalhada.TabIndex = 144
        Me.lblDescricaoDetalhada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblund
        '
        Me.lblund.BackColor = System.Drawing.Color.Black
        Me.lblund.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblund.ForeColor = System.Drawing.Color.White
        Me.lblund.Location = New System.Drawing.Point(164, 122)
        Me.lblund.Name = "lblund"
        Me.lblund.Size = New System.Drawing.Size(111, 34)
        Me.lblund.TabIndex = 145
        Me.lblund.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dtvProdutos
        '
        Me.dtvProdutos.AllowUserToAddRows = False
        Me.dtvProdutos.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.dtvProdutos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dtvProdutos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtvProdutos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dtvProdutos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtvProdutos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dtvProdutos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dtvProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.item, Me.descricao, Me.qtd, Me.und, Me.desconto, Me.unitario, Me.total, Me.codigo, Me.codigodebarras, Me.descricaoamp, Me.undvenda, Me.foto01, Me.precocusto, Me.perecivel, Me.idprodutovariacao})
        Me.dtvProdutos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dtvProdutos.Location = New System.Drawing.Point(376, 253)
        Me.dtvProdutos.Name = "dtvProdutos"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtvProdutos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dtvProdutos.RowHeadersWidth = 10
        Me.dtvProdutos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dtvProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtvProdutos.Size = New System.Drawing.Size(576, 351)
        Me.dtvProdutos.TabIndex = 146
        '
        'item
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.item.DefaultCellStyle = DataGridViewCellStyle4
        Me.item.HeaderText = "Item"
        Me.item.MaxInputLength = 10
        Me.item.Name = "item"
        Me.item.Width = 52
        '
        'descricao
        '
        Me.descricao.HeaderText = "Descrição"
        Me.descricao.Name = "descricao"
        Me.descricao.ReadOnly = True
        Me.descricao.Width = 80
        '
        'qtd
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle5.Format = "N3"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.qtd.DefaultCellStyle = DataGridViewCellStyle5
        Me.qtd.HeaderText = "Qtd"
        Me.qtd.Name = "qtd"
        Me.qtd.Width = 49
        '
        'und
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.und.DefaultCellStyle = DataGridViewCellStyle6
        Me.und.HeaderText = "Und"
        Me.und.Name = "und"
        Me.und.ReadOnly = True
        Me.und.Visible = False
        Me.und.Width = 52
        '
        'desconto
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.desconto.DefaultCellStyle = DataGridViewCellStyle7
        Me.desconto.HeaderText = "Desconto"
        Me.desconto.Name = "desconto"
        Me.desconto.Visible = False
        Me.desconto.Width = 78
        '
        'unitario
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.unitario.DefaultCellStyle = DataGridViewCellStyle8
        Me.unitario.HeaderText = "Unitário"
        Me.unitario.Name = "unitario"
        Me.unitario.ReadOnly = True
        Me.unitario.Width = 68
        '
        'total
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.total.DefaultCellStyle = DataGridViewCellStyle9
        Me.total.HeaderText = "Total"
        Me.total.Name = "total"
        Me.total.ReadOnly = True
        Me.total.Width = 56
        '
        'codigo
        '
        Me.codigo.HeaderText = "Código"
        Me.codigo.Name = "codigo"
        Me.codigo.Visible = False
        Me.codigo.Width = 65
        '
        'codigodebarras
        '
        Me.codigodebarras.HeaderText = "codigodebarras"
        Me.codigodebarras.Name = "codigodebarras"
        Me.codigodebarras.Visible = False
        Me.codigodebarras.Width = 105
        '
        'descricaoamp
        '
        Me.descricaoamp.HeaderText = "descricaoamp"
        Me.descricaoamp.Name = "descricaoamp"
        Me.descricaoamp.Visible = False
        Me.descricaoamp.Width = 98
        '
        'undvenda
        '
        Me.undvenda.HeaderText = "undvenda"
        Me.undvenda.Name = "undvenda"
        Me.undvenda.Visible = False
        Me.undvenda.Width = 80
        '
        'foto01
        '
        Me.foto01.HeaderText = "Foto"
        Me.foto01.Name = "foto01"
        Me.foto01.Visible = False
        Me.foto01.Width = 53
        '
        'precocusto
        '
        Me.precocusto.HeaderText = "precocusto"
        Me.precocusto.Name = "precocusto"
        Me.precocusto.ReadOnly = True
        Me.precocusto.Visible = False
        Me.precocusto.Width = 85
        '
        'perecivel
        '
        Me.perecivel.HeaderText = "Perecível"
        Me.perecivel.Name = "perecivel"
        Me.perecivel.ReadOnly = True
        Me.perecivel.Visible = False
        Me.perecivel.Width = 78
        '
        'idprodutovariacao
        '
        Me.idprodutovariacao.HeaderText = "idprodutovariacao"
        Me.idprodutovariacao.Name = "idprodutovariacao"
        Me.idprodutovariacao.ReadOnly = True
        Me.idprodutovariacao.Visible = False
        Me.idprodutovariacao.Width = 117
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.ImageKey = "procurar_24x24.png"
        Me.Button1.Location = New System.Drawing.Point(217, 53)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 28)
        Me.Button1.TabIndex = 156
        Me.Button1.TabStop = False
        Me.Button1.Text = "(F9) Operação"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'cboOperacao
        '
        Me.cboOperacao.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboOperacao.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboOperacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOperacao.FormattingEnabled = True
        Me.cboOperacao.Items.AddRange(New Object() {"1 - Orçamento", "2 - Venda"})
        Me.cboOperacao.Location = New System.Drawing.Point(921, 37)
        Me.cboOperacao.Name = "cboOperacao"
        Me.cboOperacao.Size = New System.Drawing.Size(105, 21)
        Me.cboOperacao.TabIndex = 157
        Me.cboOperacao.Visible = False
        '
        'lblCodCliente
        '
        Me.lblCodCliente.BackColor = System.Drawing.Color.Transparent
        Me.lblCodCliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodCliente.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodCliente.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodCliente.ImageKey = "(none)"
        Me.lblCodCliente.Location = New System.Drawing.Point(268, 15)
        Me.lblCodCliente.Name = "lblCodCliente"
        Me.lblCodCliente.Size = New System.Drawing.Size(33, 14)
        Me.lblCodCliente.TabIndex = 158
        Me.lblCodCliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCodCliente.Visible = False
        '
        'lblCodCondicaoPg
        '
        Me.lblCodCondicaoPg.BackColor = System.Drawing.Color.Transparent
        Me.lblCodCondicaoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodCondicaoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodCondicaoPg.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodCondicaoPg.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodCondicaoPg.ImageKey = "(none)"
        Me.lblCodCondicaoPg.Location = New System.Drawing.Point(61, 34)
        Me.lblCodCondicaoPg.Name = "lblCodCondicaoPg"
        Me.lblCodCondicaoPg.Size = New System.Drawing.Size(33, 14)
        Me.lblCodCondicaoPg.TabIndex = 159
        Me.lblCodCondicaoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCodCondicaoPg.Visible = False
        '
        'lblcodprodutograde
        '
        Me.lblcodprodutograde.BackColor = System.Drawing.Color.Transparent
        Me.lblcodprodutograde.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcodprodutograde.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodprodutograde.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblcodprodutograde.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblcodprodutograde.ImageKey = "(none)"
        Me.lblcodprodutograde.Location = New System.Drawing.Point(999, 69)
        Me.lblcodprodutograde.Name = "lblcodprodutograde"
        Me.lblcodprodutograde.Size = New System.Drawing.Size(33, 14)
        Me.lblcodprodutograde.TabIndex = 160
        Me.lblcodprodutograde.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblcodprodutograde.Visible = False
        '
        'lblidfoto
        '
        Me.lblidfoto.BackColor = System.Drawing.Color.Transparent
        Me.lblidfoto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidfoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidfoto.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidfoto.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidfoto.ImageKey = "(none)"
        Me.lblidfoto.Location = New System.Drawing.Point(921, 87)
        Me.lblidfoto.Name = "lblidfoto"
        Me.lblidfoto.Size = New System.Drawing.Size(33, 14)
        Me.lblidfoto.TabIndex = 161
        Me.lblidfoto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidfoto.Visible = False
        '
        'txtCodigo
        '
        Me.txtCodigo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigo.Location = New System.Drawing.Point(960, 87)
        Me.txtCodigo.MaxLength = 8
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(53, 20)
        Me.txtCodigo.TabIndex = 162
        Me.txtCodigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCodigo.Visible = False
        '
        'lblIdVendedor
        '
        Me.lblIdVendedor.BackColor = System.Drawing.Color.Transparent
        Me.lblIdVendedor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIdVendedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdVendedor.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblIdVendedor.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIdVendedor.ImageKey = "(none)"
        Me.lblIdVendedor.Location = New System.Drawing.Point(1019, 83)
        Me.lblIdVendedor.Name = "lblIdVendedor"
        Me.lblIdVendedor.Size = New System.Drawing.Size(33, 14)
        Me.lblIdVendedor.TabIndex = 163
        Me.lblIdVendedor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIdVendedor.Visible = False
        '
        'lblEan
        '
        Me.lblEan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEan.Location = New System.Drawing.Point(918, 110)
        Me.lblEan.Name = "lblEan"
        Me.lblEan.Size = New System.Drawing.Size(101, 18)
        Me.lblEan.TabIndex = 164
        Me.lblEan.Text = "..."
        Me.lblEan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblEan.Visible = False
        '
        'lblCodUnd
        '
        Me.lblCodUnd.BackColor = System.Drawing.Color.Transparent
        Me.lblCodUnd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodUnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodUnd.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodUnd.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodUnd.ImageKey = "(none)"
        Me.lblCodUnd.Location = New System.Drawing.Point(921, 110)
        Me.lblCodUnd.Name = "lblCodUnd"
        Me.lblCodUnd.Size = New System.Drawing.Size(33, 14)
        Me.lblCodUnd.TabIndex = 165
        Me.lblCodUnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCodUnd.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.Button8)
        Me.GroupBox5.Controls.Add(Me.lblSaldoCliente)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Button2)
        Me.GroupBox5.Controls.Add(Me.lblInscricaoEstadual)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.lblEmail)
        Me.GroupBox5.Controls.Add(Me.lblTelefone)
        Me.GroupBox5.Controls.Add(Me.lblUf)
        Me.GroupBox5.Controls.Add(Me.lblCidade)
        Me.GroupBox5.Controls.Add(Me.lblCodCliente)
        Me.GroupBox5.Controls.Add(Me.lblCep)
        Me.GroupBox5.Controls.Add(Me.lblbairro)
        Me.GroupBox5.Controls.Add(Me.lblEndereco)
        Me.GroupBox5.Controls.Add(Me.lblCpfCnpj)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.txtPesqCliente)
        Me.GroupBox5.Controls.Add(Me.Button3)
        Me.GroupBox5.Controls.Add(Me.Button4)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Location = New System.Drawing.Point(376, 424)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(357, 180)
        Me.GroupBox5.TabIndex = 166
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "[ Cliente ]"
        Me.GroupBox5.Visible = False
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button8.FlatAppearance.BorderSize = 0
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Image = My.Resources.Resources.monitorar_36x36
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button8.Location = New System.Drawing.Point(300, -5)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(99, 29)
        Me.Button8.TabIndex = 189
        Me.Button8.TabStop = False
        Me.Button8.Text = "(F3) Venda"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button8.UseVisualStyleBackColor = True
        '
        'lblSaldoCliente
        '
        Me.lblSaldoCliente.BackColor = System.Drawing.Color.Khaki
        Me.lblSaldoCliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaldoCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaldoCliente.ForeColor = System.Drawing.Color.Black
        Me.lblSaldoCliente.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblSaldoCliente.ImageKey = "(none)"
        Me.lblSaldoCliente.Location = New System.Drawing.Point(285, 156)
        Me.lblSaldoCliente.Name = "lblSaldoCliente"
        Me.lblSaldoCliente.Size = New System.Drawing.Size(66, 14)
        Me.lblSaldoCliente.TabIndex = 77
        Me.lblSaldoCliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(247, 157)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(37, 13)
        Me.Label27.TabIndex = 76
        Me.Label27.Text = "Saldo:"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ImageKey = "check_24x24.png"
        Me.Button2.Location = New System.Drawing.Point(326, 33)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 22)
        Me.Button2.TabIndex = 75
        Me.Button2.TabStop = False
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'lblInscricaoEstadual
        '
        Me.lblInscricaoEstadual.BackColor = System.Drawing.Color.Khaki
        Me.lblInscricaoEstadual.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInscricaoEstadual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInscricaoEstadual.ForeColor = System.Drawing.Color.Black
        Me.lblInscricaoEstadual.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblInscricaoEstadual.ImageKey = "(none)"
        Me.lblInscricaoEstadual.Location = New System.Drawing.Point(272, 80)
        Me.lblInscricaoEstadual.Name = "lblInscricaoEstadual"
        Me.lblInscricaoEstadual.Size = New System.Drawing.Size(79, 14)
        Me.lblInscricaoEstadual.TabIndex = 73
        Me.lblInscricaoEstadual.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(208, 80)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(63, 13)
        Me.Label32.TabIndex = 72
        Me.Label32.Text = "Insc.Estad.:"
        '
        'lblEmail
        '
        Me.lblEmail.BackColor = System.Drawing.Color.Khaki
        Me.lblEmail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.ForeColor = System.Drawing.Color.Black
        Me.lblEmail.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblEmail.ImageKey = "(none)"
        Me.lblEmail.Location = New System.Drawing.Point(72, 156)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(174, 14)
        Me.lblEmail.TabIndex = 71
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTelefone
        '
        Me.lblTelefone.BackColor = System.Drawing.Color.Khaki
        Me.lblTelefone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTelefone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelefone.ForeColor = System.Drawing.Color.Black
        Me.lblTelefone.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblTelefone.ImageKey = "(none)"
        Me.lblTelefone.Location = New System.Drawing.Point(246, 137)
        Me.lblTelefone.Name = "lblTelefone"
        Me.lblTelefone.Size = New System.Drawing.Size(105, 14)
        Me.lblTelefone.TabIndex = 70
        Me.lblTelefone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUf
        '
        Me.lblUf.BackColor = System.Drawing.Color.Khaki
        Me.lblUf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUf.ForeColor = System.Drawing.Color.Black
        Me.lblUf.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblUf.ImageKey = "(none)"
        Me.lblUf.Location = New System.Drawing.Point(181, 137)
        Me.lblUf.Name = "lblUf"
        Me.lblUf.Size = New System.Drawing.Size(30, 14)
        Me.lblUf.TabIndex = 69
        Me.lblUf.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCidade
        '
        Me.lblCidade.BackColor = System.Drawing.Color.Khaki
        Me.lblCidade.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCidade.ForeColor = System.Drawing.Color.Black
        Me.lblCidade.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCidade.ImageKey = "(none)"
        Me.lblCidade.Location = New System.Drawing.Point(72, 137)
        Me.lblCidade.Name = "lblCidade"
        Me.lblCidade.Size = New System.Drawing.Size(86, 14)
        Me.lblCidade.TabIndex = 68
        Me.lblCidade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCep
        '
        Me.lblCep.BackColor = System.Drawing.Color.Khaki
        Me.lblCep.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCep.ForeColor = System.Drawing.Color.Black
        Me.lblCep.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCep.ImageKey = "(none)"
        Me.lblCep.Location = New System.Drawing.Point(279, 118)
        Me.lblCep.Name = "lblCep"
        Me.lblCep.Size = New System.Drawing.Size(72, 14)
        Me.lblCep.TabIndex = 67
        Me.lblCep.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblbairro
        '
        Me.lblbairro.BackColor = System.Drawing.Color.Khaki
        Me.lblbairro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblbairro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbairro.ForeColor = System.Drawing.Color.Black
        Me.lblbairro.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblbairro.ImageKey = "(none)"
        Me.lblbairro.Location = New System.Drawing.Point(72, 118)
        Me.lblbairro.Name = "lblbairro"
        Me.lblbairro.Size = New System.Drawing.Size(179, 14)
        Me.lblbairro.TabIndex = 66
        Me.lblbairro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEndereco
        '
        Me.lblEndereco.BackColor = System.Drawing.Color.Khaki
        Me.lblEndereco.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEndereco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndereco.ForeColor = System.Drawing.Color.Black
        Me.lblEndereco.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblEndereco.ImageKey = "(none)"
        Me.lblEndereco.Location = New System.Drawing.Point(72, 99)
        Me.lblEndereco.Name = "lblEndereco"
        Me.lblEndereco.Size = New System.Drawing.Size(279, 14)
        Me.lblEndereco.TabIndex = 65
        Me.lblEndereco.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCpfCnpj
        '
        Me.lblCpfCnpj.BackColor = System.Drawing.Color.Khaki
        Me.lblCpfCnpj.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCpfCnpj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCpfCnpj.ForeColor = System.Drawing.Color.Black
        Me.lblCpfCnpj.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCpfCnpj.ImageKey = "(none)"
        Me.lblCpfCnpj.Location = New System.Drawing.Point(72, 80)
        Me.lblCpfCnpj.Name = "lblCpfCnpj"
        Me.lblCpfCnpj.Size = New System.Drawing.Size(133, 14)
        Me.lblCpfCnpj.TabIndex = 64
        Me.lblCpfCnpj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(159, 137)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(27, 13)
        Me.Label23.TabIndex = 62
        Me.Label23.Text = "UF: "
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(208, 137)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(34, 13)
        Me.Label22.TabIndex = 61
        Me.Label22.Text = "Fone:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(248, 118)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(31, 13)
        Me.Label21.TabIndex = 60
        Me.Label21.Text = "CEP:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(7, 156)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 13)
        Me.Label16.TabIndex = 59
        Me.Label16.Text = "E-mail:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(7, 137)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 13)
        Me.Label15.TabIndex = 58
        Me.Label15.Text = "Cidade:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 118)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 13)
        Me.Label14.TabIndex = 57
        Me.Label14.Text = "Bairro:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 99)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "Endereço:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "CPF/CNPJ:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 61)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.TabIndex = 54
        Me.Label12.Text = "Nome:"
        '
        'txtPesqCliente
        '
        Me.txtPesqCliente.BackColor = System.Drawing.SystemColors.Window
        Me.txtPesqCliente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPesqCliente.Location = New System.Drawing.Point(10, 34)
        Me.txtPesqCliente.MaxLength = 70
        Me.txtPesqCliente.Name = "txtPesqCliente"
        Me.txtPesqCliente.Size = New System.Drawing.Size(232, 20)
        Me.txtPesqCliente.TabIndex = 51
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.ImageKey = "procurar_24x24.png"
        Me.Button3.Location = New System.Drawing.Point(251, 33)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(50, 22)
        Me.Button3.TabIndex = 52
        Me.Button3.TabStop = False
        Me.Button3.Text = "<F8>"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.ImageKey = "Add.ico"
        Me.Button4.Location = New System.Drawing.Point(300, 33)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(26, 22)
        Me.Button4.TabIndex = 53
        Me.Button4.TabStop = False
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(7, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(227, 13)
        Me.Label19.TabIndex = 50
        Me.Label19.Text = "Informe o nome ou CPF do cliente a pesquisar:"
        '
        'lblNomeRazao
        '
        Me.lblNomeRazao.BackColor = System.Drawing.Color.Black
        Me.lblNomeRazao.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNomeRazao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeRazao.ForeColor = System.Drawing.Color.White
        Me.lblNomeRazao.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblNomeRazao.ImageKey = "(none)"
        Me.lblNomeRazao.Location = New System.Drawing.Point(16, 547)
        Me.lblNomeRazao.Name = "lblNomeRazao"
        Me.lblNomeRazao.Size = New System.Drawing.Size(354, 31)
        Me.lblNomeRazao.TabIndex = 63
        Me.lblNomeRazao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbCondicoesPgto
        '
        Me.gbCondicoesPgto.Controls.Add(Me.lblidprodutovariacao)
        Me.gbCondicoesPgto.Controls.Add(Me.lblLargura)
        Me.gbCondicoesPgto.Controls.Add(Me.lblaltura)
        Me.gbCondicoesPgto.Controls.Add(Me.lblIdLote)
        Me.gbCondicoesPgto.Controls.Add(Me.lblqtdparcelas)
        Me.gbCondicoesPgto.Controls.Add(Me.Label20)
        Me.gbCondicoesPgto.Controls.Add(Me.mskPrazoPgDias)
        Me.gbCondicoesPgto.Controls.Add(Me.mskAcrescimoPg)
        Me.gbCondicoesPgto.Controls.Add(Me.mskDescontoPg)
        Me.gbCondicoesPgto.Controls.Add(Me.lblPrazoMaximoPg)
        Me.gbCondicoesPgto.Controls.Add(Me.lblPercAcrescimoPg)
        Me.gbCondicoesPgto.Controls.Add(Me.lblPercDescontoPg)
        Me.gbCondicoesPgto.Controls.Add(Me.Label17)
        Me.gbCondicoesPgto.Controls.Add(Me.Label18)
        Me.gbCondicoesPgto.Controls.Add(Me.lblCodCondicaoPg)
        Me.gbCondicoesPgto.Controls.Add(Me.cboCodCondicaoPagamento)
        Me.gbCondicoesPgto.Controls.Add(Me.Label26)
        Me.gbCondicoesPgto.Controls.Add(Me.Label25)
        Me.gbCondicoesPgto.Controls.Add(Me.Label24)
        Me.gbCondicoesPgto.Controls.Add(Me.Button1)
        Me.gbCondicoesPgto.Location = New System.Drawing.Point(16, 253)
        Me.gbCondicoesPgto.Name = "gbCondicoesPgto"
        Me.gbCondicoesPgto.Size = New System.Drawing.Size(354, 110)
        Me.gbCondicoesPgto.TabIndex = 167
        Me.gbCondicoesPgto.TabStop = False
        Me.gbCondicoesPgto.Text = "[ Condições para pagamento ]"
        Me.gbCondicoesPgto.Visible = False
        '
        'lblidprodutovariacao
        '
        Me.lblidprodutovariacao.BackColor = System.Drawing.Color.Transparent
        Me.lblidprodutovariacao.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidprodutovariacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidprodutovariacao.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidprodutovariacao.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidprodutovariacao.ImageKey = "(none)"
        Me.lblidprodutovariacao.Location = New System.Drawing.Point(161, 48)
        Me.lblidprodutovariacao.Name = "lblidprodutovariacao"
        Me.lblidprodutovariacao.Size = New System.Drawing.Size(33, 14)
        Me.lblidprodutovariacao.TabIndex = 200
        Me.lblidprodutovariacao.Text = "0"
        Me.lblidprodutovariacao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidprodutovariacao.Visible = False
        '
        'lblLargura
        '
        Me.lblLargura.BackColor = System.Drawing.Color.Transparent
        Me.lblLargura.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLargura.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLargura.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblLargura.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblLargura.ImageKey = "(none)"
        Me.lblLargura.Location = New System.Drawing.Point(298, 86)
        Me.lblLargura.Name = "lblLargura"
        Me.lblLargura.Size = New System.Drawing.Size(31, 14)
        Me.lblLargura.TabIndex = 199
        Me.lblLargura.Text = "0"
        Me.lblLargura.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLargura.Visible = False
        '
        'lblaltura
        '
        Me.lblaltura.BackColor = System.Drawing.Color.Transparent
        Me.lblaltura.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblaltura.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblaltura.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblaltura.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblaltura.ImageKey = "(none)"
        Me.lblaltura.Location = New System.Drawing.Point(289, 86)
        Me.lblaltura.Name = "lblaltura"
        Me.lblaltura.Size = New System.Drawing.Size(33, 14)
        Me.lblaltura.TabIndex = 198
        Me.lblaltura.Text = "0"
        Me.lblaltura.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblaltura.Visible = False
        '
        'lblIdLote
        '
        Me.lblIdLote.BackColor = System.Drawing.Color.Transparent
        Me.lblIdLote.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIdLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdLote.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblIdLote.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIdLote.ImageKey = "(none)"
        Me.lblIdLote.Location = New System.Drawing.Point(321, 36)
        Me.lblIdLote.Name = "lblIdLote"
        Me.lblIdLote.Size = New System.Drawing.Size(33, 14)
        Me.lblIdLote.TabIndex = 197
        Me.lblIdLote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIdLote.Visible = False
        '
        'lblqtdparcelas
        '
        Me.lblqtdparcelas.AutoSize = True
        Me.lblqtdparcelas.Location = New System.Drawing.Point(335, 79)
        Me.lblqtdparcelas.Name = "lblqtdparcelas"
        Me.lblqtdparcelas.Size = New System.Drawing.Size(13, 13)
        Me.lblqtdparcelas.TabIndex = 196
        Me.lblqtdparcelas.Text = "1"
        Me.lblqtdparcelas.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(145, 90)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(26, 13)
        Me.Label20.TabIndex = 35
        Me.Label20.Text = "dias"
        '
        'mskPrazoPgDias
        '
        Me.mskPrazoPgDias.Location = New System.Drawing.Point(100, 86)
        Me.mskPrazoPgDias.Mask = "00000"
        Me.mskPrazoPgDias.Name = "mskPrazoPgDias"
        Me.mskPrazoPgDias.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskPrazoPgDias.Size = New System.Drawing.Size(39, 20)
        Me.mskPrazoPgDias.TabIndex = 34
        Me.mskPrazoPgDias.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskPrazoPgDias.ValidatingType = GetType(Integer)
        '
        'mskAcrescimoPg
        '
        Me.mskAcrescimoPg.Enabled = False
        Me.mskAcrescimoPg.Location = New System.Drawing.Point(100, 65)
        Me.mskAcrescimoPg.Name = "mskAcrescimoPg"
        Me.mskAcrescimoPg.Size = New System.Drawing.Size(71, 20)
        Me.mskAcrescimoPg.TabIndex = 31
        Me.mskAcrescimoPg.Text = "0,00"
        Me.mskAcrescimoPg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskAcrescimoPg.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskDescontoPg
        '
        Me.mskDescontoPg.Enabled = False
        Me.mskDescontoPg.Location = New System.Drawing.Point(100, 44)
        Me.mskDescontoPg.Name = "mskDescontoPg"
        Me.mskDescontoPg.Size = New System.Drawing.Size(71, 20)
        Me.mskDescontoPg.TabIndex = 28
        Me.mskDescontoPg.Text = "0,00"
        Me.mskDescontoPg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskDescontoPg.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblPrazoMaximoPg
        '
        Me.lblPrazoMaximoPg.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblPrazoMaximoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPrazoMaximoPg.Location = New System.Drawing.Point(177, 86)
        Me.lblPrazoMaximoPg.Name = "lblPrazoMaximoPg"
        Me.lblPrazoMaximoPg.Size = New System.Drawing.Size(67, 20)
        Me.lblPrazoMaximoPg.TabIndex = 36
        Me.lblPrazoMaximoPg.Text = "10/12/2010"
        Me.lblPrazoMaximoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPercAcrescimoPg
        '
        Me.lblPercAcrescimoPg.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblPercAcrescimoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPercAcrescimoPg.Location = New System.Drawing.Point(177, 65)
        Me.lblPercAcrescimoPg.Name = "lblPercAcrescimoPg"
        Me.lblPercAcrescimoPg.Size = New System.Drawing.Size(47, 20)
        Me.lblPercAcrescimoPg.TabIndex = 32
        Me.lblPercAcrescimoPg.Text = "100,00"
        Me.lblPercAcrescimoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPercDescontoPg
        '
        Me.lblPercDescontoPg.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblPercDescontoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPercDescontoPg.Location = New System.Drawing.Point(177, 44)
        Me.lblPercDescontoPg.Name = "lblPercDescontoPg"
        Me.lblPercDescontoPg.Size = New System.Drawing.Size(47, 20)
        Me.lblPercDescontoPg.TabIndex = 29
        Me.lblPercDescontoPg.Text = "100,00"
        Me.lblPercDescontoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(9, 90)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(93, 13)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "Prazo pagamento:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(9, 69)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 13)
        Me.Label18.TabIndex = 30
        Me.Label18.Text = "Acréscimo R$:"
        '
        'cboCodCondicaoPagamento
        '
        Me.cboCodCondicaoPagamento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboCodCondicaoPagamento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCodCondicaoPagamento.FormattingEnabled = True
        Me.cboCodCondicaoPagamento.Location = New System.Drawing.Point(9, 15)
        Me.cboCodCondicaoPagamento.Name = "cboCodCondicaoPagamento"
        Me.cboCodCondicaoPagamento.Size = New System.Drawing.Size(315, 21)
        Me.cboCodCondicaoPagamento.Sorted = True
        Me.cboCodCondicaoPagamento.TabIndex = 26
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(9, 48)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(73, 13)
        Me.Label26.TabIndex = 27
        Me.Label26.Text = "Desconto R$:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(222, 68)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(15, 13)
        Me.Label25.TabIndex = 40
        Me.Label25.Text = "%"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(222, 47)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(15, 13)
        Me.Label24.TabIndex = 39
        Me.Label24.Text = "%"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.ComboBox1)
        Me.GroupBox3.Controls.Add(Me.mskValidade)
        Me.GroupBox3.Location = New System.Drawing.Point(740, 534)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(207, 68)
        Me.GroupBox3.TabIndex = 168
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(9, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 13)
        Me.Label13.TabIndex = 46
        Me.Label13.Text = "Validade:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 16)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(57, 13)
        Me.Label28.TabIndex = 44
        Me.Label28.Text = "Operação:"
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"1 - Orçamento", "2 - Venda"})
        Me.ComboBox1.Location = New System.Drawing.Point(64, 13)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(111, 21)
        Me.ComboBox1.TabIndex = 45
        '
        'mskValidade
        '
        Me.mskValidade.Location = New System.Drawing.Point(64, 38)
        Me.mskValidade.Mask = "00/00/0000"
        Me.mskValidade.Name = "mskValidade"
        Me.mskValidade.Size = New System.Drawing.Size(77, 20)
        Me.mskValidade.TabIndex = 47
        '
        'chkCancelar
        '
        Me.chkCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCancelar.AutoSize = True
        Me.chkCancelar.Location = New System.Drawing.Point(965, 588)
        Me.chkCancelar.Name = "chkCancelar"
        Me.chkCancelar.Size = New System.Drawing.Size(102, 17)
        Me.chkCancelar.TabIndex = 48
        Me.chkCancelar.Text = "Cancelar Venda"
        Me.ToolTip1.SetToolTip(Me.chkCancelar, "ATENÇÃO: Cancela a venda que está na tela")
        Me.chkCancelar.UseVisualStyleBackColor = True
        '
        'btnImprimir
        '
        Me.btnImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImprimir.ImageKey = "imprimir1.png"
        Me.btnImprimir.Location = New System.Drawing.Point(899, 87)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(55, 24)
        Me.btnImprimir.TabIndex = 169
        Me.btnImprimir.Text = "&Imprimir"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImprimir.UseVisualStyleBackColor = True
        Me.btnImprimir.Visible = False
        '
        'lblValorTotalPg
        '
        Me.lblValorTotalPg.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblValorTotalPg.BackColor = System.Drawing.Color.Black
        Me.lblValorTotalPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorTotalPg.ForeColor = System.Drawing.Color.Yellow
        Me.lblValorTotalPg.Location = New System.Drawing.Point(686, 199)
        Me.lblValorTotalPg.Name = "lblValorTotalPg"
        Me.lblValorTotalPg.Size = New System.Drawing.Size(193, 38)
        Me.lblValorTotalPg.TabIndex = 171
        Me.lblValorTotalPg.Text = "0,00"
        Me.lblValorTotalPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHash
        '
        Me.lblHash.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblHash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHash.ForeColor = System.Drawing.Color.Navy
        Me.lblHash.Location = New System.Drawing.Point(899, 161)
        Me.lblHash.Name = "lblHash"
        Me.lblHash.Size = New System.Drawing.Size(201, 23)
        Me.lblHash.TabIndex = 172
        Me.lblHash.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHash.Visible = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Silver
        Me.Label2.Location = New System.Drawing.Point(693, 175)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(165, 24)
        Me.Label2.TabIndex = 173
        Me.Label2.Text = "Total a Pagar R$"
        '
        'lblItem
        '
        Me.lblItem.BackColor = System.Drawing.Color.Transparent
        Me.lblItem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblItem.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblItem.ImageKey = "(none)"
        Me.lblItem.Location = New System.Drawing.Point(1054, 15)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(33, 14)
        Me.lblItem.TabIndex = 174
        Me.lblItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblItem.Visible = False
        '
        'cboVendedor
        '
        Me.cboVendedor.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboVendedor.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboVendedor.FormattingEnabled = True
        Me.cboVendedor.Location = New System.Drawing.Point(85, 583)
        Me.cboVendedor.Name = "cboVendedor"
        Me.cboVendedor.Size = New System.Drawing.Size(283, 21)
        Me.cboVendedor.TabIndex = 175
        Me.cboVendedor.TabStop = False
        '
        'txtFoto01
        '
        Me.txtFoto01.Location = New System.Drawing.Point(932, 15)
        Me.txtFoto01.Name = "txtFoto01"
        Me.txtFoto01.Size = New System.Drawing.Size(100, 20)
        Me.txtFoto01.TabIndex = 176
        Me.txtFoto01.Visible = False
        '
        'txtLogo
        '
        Me.txtLogo.BackColor = System.Drawing.SystemColors.Window
        Me.txtLogo.Location = New System.Drawing.Point(49, 261)
        Me.txtLogo.MaxLength = 8
        Me.txtLogo.Name = "txtLogo"
        Me.txtLogo.Size = New System.Drawing.Size(53, 20)
        Me.txtLogo.TabIndex = 177
        Me.txtLogo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLogo.Visible = False
        '
        'txtUrl
        '
        Me.txtUrl.Location = New System.Drawing.Point(932, 172)
        Me.txtUrl.Name = "txtUrl"
        Me.txtUrl.Size = New System.Drawing.Size(100, 20)
        Me.txtUrl.TabIndex = 191
        Me.txtUrl.Visible = False
        '
        'chkImpressora
        '
        Me.chkImpressora.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkImpressora.AutoSize = True
        Me.chkImpressora.Checked = True
        Me.chkImpressora.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkImpressora.Location = New System.Drawing.Point(1098, 499)
        Me.chkImpressora.Name = "chkImpressora"
        Me.chkImpressora.Size = New System.Drawing.Size(15, 14)
        Me.chkImpressora.TabIndex = 192
        Me.ToolTip1.SetToolTip(Me.chkImpressora, "Deixe marcado para imprimir direto na impressora")
        Me.chkImpressora.UseVisualStyleBackColor = True
        '
        'btnCondPgto
        '
        Me.btnCondPgto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCondPgto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCondPgto.FlatAppearance.BorderSize = 0
        Me.btnCondPgto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCondPgto.Image = My.Resources.Resources.configurar_36x36
        Me.btnCondPgto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCondPgto.Location = New System.Drawing.Point(958, 434)
        Me.btnCondPgto.Name = "btnCondPgto"
        Me.btnCondPgto.Size = New System.Drawing.Size(142, 27)
        Me.btnCondPgto.TabIndex = 195
        Me.btnCondPgto.TabStop = False
        Me.btnCondPgto.Text = "(F9) Condições pgto"
        Me.btnCondPgto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnCondPgto, "Altera a condição de pagamento")
        Me.btnCondPgto.UseVisualStyleBackColor = True
        '
        'cmdConfigurar
        '
        Me.cmdConfigurar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdConfigurar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdConfigurar.FlatAppearance.BorderSize = 0
        Me.cmdConfigurar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfigurar.Image = My.Resources.Resources.configurar_36x36
        Me.cmdConfigurar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdConfigurar.Location = New System.Drawing.Point(1067, 580)
        Me.cmdConfigurar.Name = "cmdConfigurar"
        Me.cmdConfigurar.Size = New System.Drawing.Size(32, 29)
        Me.cmdConfigurar.TabIndex = 193
        Me.cmdConfigurar.TabStop = False
        Me.cmdConfigurar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.cmdConfigurar, "Configurações adcionais (gaveta, etc.)")
        Me.cmdConfigurar.UseVisualStyleBackColor = True
        Me.cmdConfigurar.Visible = False
        '
        'cmdImprimir
        '
        Me.cmdImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdImprimir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdImprimir.FlatAppearance.BorderSize = 0
        Me.cmdImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImprimir.Image = My.Resources.Resources.imprimir_36x36
        Me.cmdImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdImprimir.Location = New System.Drawing.Point(958, 492)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.Size = New System.Drawing.Size(142, 27)
        Me.cmdImprimir.TabIndex = 189
        Me.cmdImprimir.TabStop = False
        Me.cmdImprimir.Text = "(F11) Imprimir"
        Me.cmdImprimir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.cmdImprimir, "Imprime a venda que está na tela")
        Me.cmdImprimir.UseVisualStyleBackColor = True
        '
        'cmdSair
        '
        Me.cmdSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSair.Image = My.Resources.Resources.fechar_36x36
        Me.cmdSair.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSair.Location = New System.Drawing.Point(958, 552)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.Size = New System.Drawing.Size(142, 27)
        Me.cmdSair.TabIndex = 186
        Me.cmdSair.TabStop = False
        Me.cmdSair.Text = "&Sair"
        Me.cmdSair.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.cmdSair, "Fecha o PDV (sai da tela)")
        Me.cmdSair.UseVisualStyleBackColor = True
        '
        'cmdConfirmarOperacao
        '
        Me.cmdConfirmarOperacao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdConfirmarOperacao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdConfirmarOperacao.FlatAppearance.BorderSize = 0
        Me.cmdConfirmarOperacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfirmarOperacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfirmarOperacao.Image = My.Resources.Resources.confirmar_36x36
        Me.cmdConfirmarOperacao.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdConfirmarOperacao.Location = New System.Drawing.Point(958, 463)
        Me.cmdConfirmarOperacao.Name = "cmdConfirmarOperacao"
        Me.cmdConfirmarOperacao.Size = New System.Drawing.Size(142, 27)
        Me.cmdConfirmarOperacao.TabIndex = 188
        Me.cmdConfirmarOperacao.TabStop = False
        Me.cmdConfirmarOperacao.Text = "(F10) Concluir"
        Me.cmdConfirmarOperacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.cmdConfirmarOperacao, "Conclui a venda em andamento")
        Me.cmdConfirmarOperacao.UseVisualStyleBackColor = True
        '
        'cmdPesCliente
        '
        Me.cmdPesCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPesCliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdPesCliente.FlatAppearance.BorderSize = 0
        Me.cmdPesCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPesCliente.Image = My.Resources.Resources.monitorar_36x36
        Me.cmdPesCliente.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdPesCliente.Location = New System.Drawing.Point(958, 376)
        Me.cmdPesCliente.Name = "cmdPesCliente"
        Me.cmdPesCliente.Size = New System.Drawing.Size(142, 27)
        Me.cmdPesCliente.TabIndex = 187
        Me.cmdPesCliente.TabStop = False
        Me.cmdPesCliente.Text = "(F8) Cliente"
        Me.cmdPesCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.cmdPesCliente, "Seleciona/troca o cliente")
        Me.cmdPesCliente.UseVisualStyleBackColor = True
        '
        'cmdPesquisaProduto
        '
        Me.cmdPesquisaProduto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPesquisaProduto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdPesquisaProduto.FlatAppearance.BorderSize = 0
        Me.cmdPesquisaProduto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPesquisaProduto.Image = My.Resources.Resources.monitorar_36x36
        Me.cmdPesquisaProduto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdPesquisaProduto.Location = New System.Drawing.Point(958, 260)
        Me.cmdPesquisaProduto.Name = "cmdPesquisaProduto"
        Me.cmdPesquisaProduto.Size = New System.Drawing.Size(142, 27)
        Me.cmdPesquisaProduto.TabIndex = 186
        Me.cmdPesquisaProduto.TabStop = False
        Me.cmdPesquisaProduto.Text = "(F4) Produto"
        Me.cmdPesquisaProduto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.cmdPesquisaProduto, "Consulta produtos para venda")
        Me.cmdPesquisaProduto.UseVisualStyleBackColor = True
        '
        'cmdAlteraProduto
        '
        Me.cmdAlteraProduto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAlteraProduto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdAlteraProduto.FlatAppearance.BorderSize = 0
        Me.cmdAlteraProduto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAlteraProduto.Image = My.Resources.Resources.alterar_36x36
        Me.cmdAlteraProduto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAlteraProduto.Location = New System.Drawing.Point(958, 347)
        Me.cmdAlteraProduto.Name = "cmdAlteraProduto"
        Me.cmdAlteraProduto.Size = New System.Drawing.Size(142, 27)
        Me.cmdAlteraProduto.TabIndex = 185
        Me.cmdAlteraProduto.TabStop = False
        Me.cmdAlteraProduto.Text = "(F7) Alterar Item"
        Me.cmdAlteraProduto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.cmdAlteraProduto, "Altera os dados do item selecionado (qtd., desconto...)")
        Me.cmdAlteraProduto.UseVisualStyleBackColor = True
        '
        'cmdRemoveProduto
        '
        Me.cmdRemoveProduto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRemoveProduto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdRemoveProduto.FlatAppearance.BorderSize = 0
        Me.cmdRemoveProduto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRemoveProduto.Image = My.Resources.Resources.remover_36x36
        Me.cmdRemoveProduto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRemoveProduto.Location = New System.Drawing.Point(958, 318)
        Me.cmdRemoveProduto.Name = "cmdRemoveProduto"
        Me.cmdRemoveProduto.Size = New System.Drawing.Size(142, 27)
        Me.cmdRemoveProduto.TabIndex = 184
        Me.cmdRemoveProduto.TabStop = False
        Me.cmdRemoveProduto.Text = "(F6) Remover Item"
        Me.cmdRemoveProduto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.cmdRemoveProduto, "Remove o item selecionado da venda em andamento")
        Me.cmdRemoveProduto.UseVisualStyleBackColor = True
        '
        'cmdAdicionaProduto
        '
        Me.cmdAdicionaProduto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdicionaProduto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdAdicionaProduto.FlatAppearance.BorderSize = 0
        Me.cmdAdicionaProduto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAdicionaProduto.Image = My.Resources.Resources.incluir_36x36
        Me.cmdAdicionaProduto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAdicionaProduto.Location = New System.Drawing.Point(958, 289)
        Me.cmdAdicionaProduto.Name = "cmdAdicionaProduto"
        Me.cmdAdicionaProduto.Size = New System.Drawing.Size(142, 27)
        Me.cmdAdicionaProduto.TabIndex = 183
        Me.cmdAdicionaProduto.TabStop = False
        Me.cmdAdicionaProduto.Text = "(F5) Inserir Item"
        Me.cmdAdicionaProduto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.cmdAdicionaProduto, "Insere o produto que foi pesquisado na venda em andamento")
        Me.cmdAdicionaProduto.UseVisualStyleBackColor = True
        '
        'cmdPesquisaOperacao
        '
        Me.cmdPesquisaOperacao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPesquisaOperacao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdPesquisaOperacao.FlatAppearance.BorderSize = 0
        Me.cmdPesquisaOperacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPesquisaOperacao.Image = My.Resources.Resources.monitorar_36x36
        Me.cmdPesquisaOperacao.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdPesquisaOperacao.Location = New System.Drawing.Point(958, 231)
        Me.cmdPesquisaOperacao.Name = "cmdPesquisaOperacao"
        Me.cmdPesquisaOperacao.Size = New System.Drawing.Size(142, 27)
        Me.cmdPesquisaOperacao.TabIndex = 182
        Me.cmdPesquisaOperacao.TabStop = False
        Me.cmdPesquisaOperacao.Text = "(F3) Venda"
        Me.cmdPesquisaOperacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.cmdPesquisaOperacao, "Consulta uma venda existente")
        Me.cmdPesquisaOperacao.UseVisualStyleBackColor = True
        '
        'cmdNovo
        '
        Me.cmdNovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNovo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdNovo.FlatAppearance.BorderSize = 0
        Me.cmdNovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNovo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNovo.Image = My.Resources.Resources.incluir_36x36
        Me.cmdNovo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdNovo.Location = New System.Drawing.Point(958, 202)
        Me.cmdNovo.Name = "cmdNovo"
        Me.cmdNovo.Size = New System.Drawing.Size(142, 27)
        Me.cmdNovo.TabIndex = 181
        Me.cmdNovo.TabStop = False
        Me.cmdNovo.Text = "(F2) Novo"
        Me.cmdNovo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.cmdNovo, "Inicia uma nova venda")
        Me.cmdNovo.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Image = My.Resources.Resources.incluir_36x36
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.Location = New System.Drawing.Point(986, 405)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(40, 27)
        Me.Button5.TabIndex = 196
        Me.Button5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Button5, "Adiciona um novo cliente (Cadastro Resumido)")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button6.FlatAppearance.BorderSize = 0
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Image = My.Resources.Resources.alterar_36x36
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button6.Location = New System.Drawing.Point(1032, 405)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(33, 27)
        Me.Button6.TabIndex = 197
        Me.Button6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Button6, "Edita os dados do cliente atual")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button7.FlatAppearance.BorderSize = 0
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Image = My.Resources.Resources.monitorar_36x36
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button7.Location = New System.Drawing.Point(958, 522)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(142, 27)
        Me.Button7.TabIndex = 200
        Me.Button7.TabStop = False
        Me.Button7.Text = "(F12) Preço"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Button7, "Consulta preços")
        Me.Button7.UseVisualStyleBackColor = True
        '
        'lblprecocusto
        '
        Me.lblprecocusto.BackColor = System.Drawing.Color.Transparent
        Me.lblprecocusto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblprecocusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblprecocusto.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblprecocusto.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblprecocusto.ImageKey = "(none)"
        Me.lblprecocusto.Location = New System.Drawing.Point(1036, 37)
        Me.lblprecocusto.Name = "lblprecocusto"
        Me.lblprecocusto.Size = New System.Drawing.Size(33, 14)
        Me.lblprecocusto.TabIndex = 194
        Me.lblprecocusto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblprecocusto.Visible = False
        '
        'picImagem
        '
        Me.picImagem.Location = New System.Drawing.Point(857, 253)
        Me.picImagem.Name = "picImagem"
        Me.picImagem.Size = New System.Drawing.Size(90, 92)
        Me.picImagem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picImagem.TabIndex = 190
        Me.picImagem.TabStop = False
        Me.picImagem.Visible = False
        '
        'pictureLogo
        '
        Me.pictureLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pictureLogo.Image = CType(resources.GetObject("pictureLogo.Image"), System.Drawing.Image)
        Me.pictureLogo.Location = New System.Drawing.Point(902, 19)
        Me.pictureLogo.Name = "pictureLogo"
        Me.pictureLogo.Size = New System.Drawing.Size(205, 180)
        Me.pictureLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pictureLogo.TabIndex = 131
        Me.pictureLogo.TabStop = False
        '
        'picLogo
        '
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(16, 253)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(354, 291)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogo.TabIndex = 119
        Me.picLogo.TabStop = False
        '
        'picFoto01
        '
        Me.picFoto01.Location = New System.Drawing.Point(16, 258)
        Me.picFoto01.Name = "picFoto01"
        Me.picFoto01.Size = New System.Drawing.Size(354, 296)
        Me.picFoto01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFoto01.TabIndex = 170
        Me.picFoto01.TabStop = False
        '
        'chkInativo
        '
        Me.chkInativo.AutoSize = True
        Me.chkInativo.Location = New System.Drawing.Point(892, 225)
        Me.chkInativo.Name = "chkInativo"
        Me.chkInativo.Size = New System.Drawing.Size(29, 17)
        Me.chkInativo.TabIndex = 199
        Me.chkInativo.Text = " "
        Me.chkInativo.UseVisualStyleBackColor = True
        Me.chkInativo.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(18, 587)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 13)
        Me.Label11.TabIndex = 201
        Me.Label11.Text = "Vendedor:"
        '
        'frmPDV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1120, 697)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.chkInativo)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.btnCondPgto)
        Me.Controls.Add(Me.gbCondicoesPgto)
        Me.Controls.Add(Me.lblprecocusto)
        Me.Controls.Add(Me.cmdConfigurar)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblEstoqueAtual)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkImpressora)
        Me.Controls.Add(Me.txtUrl)
        Me.Controls.Add(Me.picImagem)
        Me.Controls.Add(Me.chkCancelar)
        Me.Controls.Add(Me.cmdImprimir)
        Me.Controls.Add(Me.cmdSair)
        Me.Controls.Add(Me.cmdConfirmarOperacao)
        Me.Controls.Add(Me.cmdPesCliente)
        Me.Controls.Add(Me.cmdPesquisaProduto)
        Me.Controls.Add(Me.cmdAlteraProduto)
        Me.Controls.Add(Me.cmdRemoveProduto)
        Me.Controls.Add(Me.cmdAdicionaProduto)
        Me.Controls.Add(Me.cmdPesquisaOperacao)
        Me.Controls.Add(Me.cmdNovo)
        Me.Controls.Add(Me.txtLogo)
        Me.Controls.Add(Me.lblNomeRazao)
        Me.Controls.Add(Me.cboVendedor)
        Me.Controls.Add(Me.lblItem)
        Me.Controls.Add(Me.lblHash)
        Me.Controls.Add(Me.lblValorTotalPg)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.lblCodUnd)
        Me.Controls.Add(Me.lblEan)
        Me.Controls.Add(Me.lblIdVendedor)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.lblidfoto)
        Me.Controls.Add(Me.lblcodprodutograde)
        Me.Controls.Add(Me.cboOperacao)
        Me.Controls.Add(Me.lblCodigoProduto)
        Me.Controls.Add(Me.dtvProdutos)
        Me.Controls.Add(Me.lblund)
        Me.Controls.Add(Me.lblDescricaoDetalhada)
        Me.Controls.Add(Me.lblTotalItem)
        Me.Controls.Add(Me.lblValorTotalOperacao)
        Me.Controls.Add(Me.mskDescontoProduto)
        Me.Controls.Add(Me.mskUnitarioProduto)
        Me.Controls.Add(Me.mskQtdProduto)
        Me.Controls.Add(Me.pictureLogo)
        Me.Controls.Add(Me.lblDescricaoProduto)
        Me.Controls.Add(Me.txtPesquisaProduto)
        Me.Controls.Add(Me.txtFoto01)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.picFoto01)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmPDV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PDV "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dtvProdutos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.gbCondicoesPgto.ResumeLayout(False)
        Me.gbCondicoesPgto.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.picImagem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFoto01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
