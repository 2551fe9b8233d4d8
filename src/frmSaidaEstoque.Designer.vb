Partial Class frmSaidaEstoque
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSaidaEstoque))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.chkInativo = New System.Windows.Forms.CheckBox()
        Me.btnLog = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblIdLote = New System.Windows.Forms.Label()
        Me.lblprecocusto = New System.Windows.Forms.Label()
        Me.lblcodprodutograde = New System.Windows.Forms.Label()
        Me.lblund = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblidfoto = New System.Windows.Forms.Label()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.lblValorTotalOperacao = New System.Windows.Forms.Label()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.lblHash = New System.Windows.Forms.Label()
        Me.mskDescontoProduto = New System.Windows.Forms.MaskedTextBox()
        Me.lblCodUnd = New System.Windows.Forms.Label()
        Me.mskUnitarioProduto = New System.Windows.Forms.MaskedTextBox()
        Me.btnAdicionaProduto = New System.Windows.Forms.Button()
        Me.btnAlteraProduto = New System.Windows.Forms.Button()
        Me.btnRemoveProduto = New System.Windows.Forms.Button()
        Me.lblDescricaoDetalhada = New System.Windows.Forms.Label()
        Me.txtFoto01 = New System.Windows.Forms.TextBox()
        Me.picFoto01 = New System.Windows.Forms.PictureBox()
        Me.lblEan = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblDescricaoProduto = New System.Windows.Forms.Label()
        Me.lblCodigoProduto = New System.Windows.Forms.Label()
        Me.btnPesquisaProduto = New System.Windows.Forms.Button()
        Me.txtPesquisaProduto = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblEstoqueAtual = New System.Windows.Forms.Label()
        Me.mskQtdProduto = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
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
        Me.casasdecimais = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.perecivel = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.idprodutovariacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnPesquisaOperacao = New System.Windows.Forms.Button()
        Me.lblIdVendedor = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.cboVendedor = New System.Windows.Forms.ComboBox()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.mskValidade = New System.Windows.Forms.MaskedTextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblidprodutovariacao = New System.Windows.Forms.Label()
        Me.lblLargura = New System.Windows.Forms.Label()
        Me.lblaltura = New System.Windows.Forms.Label()
        Me.lblqtdparcelas = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblCodCondicaoPg = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.mskPrazoPgDias = New System.Windows.Forms.MaskedTextBox()
        Me.mskAcrescimoPg = New System.Windows.Forms.MaskedTextBox()
        Me.mskDescontoPg = New System.Windows.Forms.MaskedTextBox()
        Me.lblPrazoMaximoPg = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboCodCondicaoPagamento = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkCancelar = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboOperacao = New System.Windows.Forms.ComboBox()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lblSaldoCliente = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblCodCliente = New System.Windows.Forms.Label()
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
        Me.lblNomeRazao = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPesqCliente = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblValorTotalPg = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnConfirmarOperacao = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtobservacoes = New System.Windows.Forms.TextBox()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.mskPercAcrescimoPg = New System.Windows.Forms.MaskedTextBox()
        Me.mskPercDescontoPg = New System.Windows.Forms.MaskedTextBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFoto01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtvProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.chkInativo)
        Me.GroupBox1.Controls.Add(Me.btnLog)
        Me.GroupBox1.Controls.Add(Me.lblIdLote)
        Me.GroupBox1.Controls.Add(Me.lblprecocusto)
        Me.GroupBox1.Controls.Add(Me.lblcodprodutograde)
        Me.GroupBox1.Controls.Add(Me.lblund)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.lblidfoto)
        Me.GroupBox1.Controls.Add(Me.picLogo)
        Me.GroupBox1.Controls.Add(Me.lblValorTotalOperacao)
        Me.GroupBox1.Controls.Add(Me.lblItem)
        Me.GroupBox1.Controls.Add(Me.lblHash)
        Me.GroupBox1.Controls.Add(Me.mskDescontoProduto)
        Me.GroupBox1.Controls.Add(Me.lblCodUnd)
        Me.GroupBox1.Controls.Add(Me.mskUnitarioProduto)
        Me.GroupBox1.Controls.Add(Me.btnAdicionaProduto)
        Me.GroupBox1.Controls.Add(Me.btnAlteraProduto)
        Me.GroupBox1.Controls.Add(Me.btnRemoveProduto)
        Me.GroupBox1.Controls.Add(Me.lblDescricaoDetalhada)
        Me.GroupBox1.Controls.Add(Me.txtFoto01)
        Me.GroupBox1.Controls.Add(Me.picFoto01)
        Me.GroupBox1.Controls.Add(Me.lblEan)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.lblDescricaoProduto)
        Me.GroupBox1.Controls.Add(Me.lblCodigoProduto)
        Me.GroupBox1.Controls.Add(Me.btnPesquisaProduto)
        Me.GroupBox1.Controls.Add(Me.txtPesquisaProduto)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.lblEstoqueAtual)
        Me.GroupBox1.Controls.Add(Me.mskQtdProduto)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.dtvProdutos)
        Me.GroupBox1.Controls.Add(Me.btnPesquisaOperacao)
        Me.GroupBox1.Controls.Add(Me.lblIdVendedor)
        Me.GroupBox1.Controls.Add(Me.Label96)
        Me.GroupBox1.Controls.Add(Me.cboVendedor)
        Me.GroupBox1.Controls.Add(Me.btnNovo)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(28, -1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(870, 330)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(750, 304)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(115, 13)
        Me.Label26.TabIndex = 199
        Me.Label26.Text = "<F12> Consultar Preço"
        '
        'chkInativo
        '
        Me.chkInativo.AutoSize = True
        Me.chkInativo.Location = New System.Drawing.Point(670, 134)
        Me.chkInativo.Name = "chkInativo"
        Me.chkInativo.Size = New System.Drawing.Size(29, 17)
        Me.chkInativo.TabIndex = 198
        Me.chkInativo.Text = " "
        Me.chkInativo.UseVisualStyleBackColor = True
        Me.chkInativo.Visible = False
        '
        'btnLog
        '
        Me.btnLog.ImageKey = "Private.ico"
        Me.btnLog.ImageList = Me.ImageList1
        Me.btnLog.Location = New System.Drawing.Point(833, 7)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(24, 25)
        Me.btnLog.TabIndex = 197
        Me.btnLog.TabStop = False
        Me.btnLog.UseVisualStyleBackColor = True
        Me.btnLog.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Add.ico")
        Me.ImageList1.Images.SetKeyName(1, "procurar_24x24.png")
        Me.ImageList1.Images.SetKeyName(2, "Remove_24x24.png")
        Me.ImageList1.Images.SetKeyName(3, "check_24x24.png")
        Me.ImageList1.Images.SetKeyName(4, "remover_12x12.png")
        Me.ImageList1.Images.SetKeyName(5, "adicionar_12x12.png")
        Me.ImageList1.Images.SetKeyName(6, "Private.ico")
        '
        'lblIdLote
        '
        Me.lblIdLote.BackColor = System.Drawing.Color.Transparent
        Me.lblIdLote.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIdLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdLote.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblIdLote.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIdLote.ImageKey = "(none)"
        Me.lblIdLote.Location = New System.Drawing.Point(670, 117)
        Me.lblIdLote.Name = "lblIdLote"
        Me.lblIdLote.Size = New System.Drawing.Size(33, 14)
        Me.lblIdLote.TabIndex = 196
        Me.lblIdLote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIdLote.Visible = False
        '
        'lblprecocusto
        '
        Me.lblprecocusto.BackColor = System.Drawing.Color.Transparent
        Me.lblprecocusto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblprecocusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblprecocusto.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblprecocusto.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblprecocusto.ImageKey = "(none)"
        Me.lblprecocusto.Location = New System.Drawing.Point(709, 117)
        Me.lblprecocusto.Name = "lblprecocusto"
        Me.lblprecocusto.Size = New System.Drawing.Size(33, 14)
        Me.lblprecocusto.TabIndex = 195
        Me.lblprecocusto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblprecocusto.Visible = False
        '
        'lblcodprodutograde
        '
        Me.lblcodprodutograde.BackColor = System.Drawing.Color.Transparent
        Me.lblcodprodutograde.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcodprodutograde.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodprodutograde.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblcodprodutograde.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblcodprodutograde.ImageKey = "(none)"
        Me.lblcodprodutograde.Location = New System.Drawing.Point(709, 138)
        Me.lblcodprodutograde.Name = "lblcodprodutograde"
        Me.lblcodprodutograde.Size = New System.Drawing.Size(33, 14)
        Me.lblcodprodutograde.TabIndex = 121
        Me.lblcodprodutograde.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblcodprodutograde.Visible = False
        '
        'lblund
        '
        Me.lblund.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblund.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblund.Location = New System.Drawing.Point(114, 116)
        Me.lblund.Name = "lblund"
        Me.lblund.Size = New System.Drawing.Size(59, 34)
        Me.lblund.TabIndex = 120
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(642, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 15)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Desconto:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblidfoto
        '
        Me.lblidfoto.BackColor = System.Drawing.Color.Transparent
        Me.lblidfoto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidfoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidfoto.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidfoto.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidfoto.ImageKey = "(none)"
        Me.lblidfoto.Location = New System.Drawing.Point(824, 166)
        Me.lblidfoto.Name = "lblidfoto"
        Me.lblidfoto.Size = New System.Drawing.Size(33, 14)
        Me.lblidfoto.TabIndex = 119
        Me.lblidfoto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidfoto.Visible = False
        '
        'picLogo
        '
        Me.picLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(720, 160)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(138, 140)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogo.TabIndex = 118
        Me.picLogo.TabStop = False
        Me.picLogo.Visible = False
        '
        'lblValorTotalOperacao
        '
        Me.lblValorTotalOperacao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblValorTotalOperacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorTotalOperacao.ForeColor = System.Drawing.Color.DimGray
        Me.lblValorTotalOperacao.Location = New System.Drawing.Point(555, 300)
        Me.lblValorTotalOperacao.Name = "lblValorTotalOperacao"
        Me.lblValorTotalOperacao.Size = New System.Drawing.Size(159, 23)
        Me.lblValorTotalOperacao.TabIndex = 117
        Me.lblValorTotalOperacao.Text = "0,00"
        Me.lblValorTotalOperacao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblItem
        '
        Me.lblItem.BackColor = System.Drawing.Color.Transparent
        Me.lblItem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblItem.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblItem.ImageKey = "(none)"
        Me.lblItem.Location = New System.Drawing.Point(824, 262)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(33, 14)
        Me.lblItem.TabIndex = 116
        Me.lblItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblItem.Visible = False
        '
        'lblHash
        '
        Me.lblHash.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblHash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHash.ForeColor = System.Drawing.Color.Navy
        Me.lblHash.Location = New System.Drawing.Point(7, 300)
        Me.lblHash.Name = "lblHash"
        Me.lblHash.Size = New System.Drawing.Size(537, 23)
        Me.lblHash.TabIndex = 115
        Me.lblHash.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mskDescontoProduto
        '
        Me.mskDescontoProduto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mskDescontoProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDescontoProduto.Location = New System.Drawing.Point(642, 82)
        Me.mskDescontoProduto.Name = "mskDescontoProduto"
        Me.mskDescontoProduto.Size = New System.Drawing.Size(100, 31)
        Me.mskDescontoProduto.TabIndex = 18
        Me.mskDescontoProduto.Text = "0,00"
        Me.mskDescontoProduto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCodUnd
        '
        Me.lblCodUnd.BackColor = System.Drawing.Color.Transparent
        Me.lblCodUnd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodUnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodUnd.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodUnd.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodUnd.ImageKey = "(none)"
        Me.lblCodUnd.Location = New System.Drawing.Point(772, 287)
        Me.lblCodUnd.Name = "lblCodUnd"
        Me.lblCodUnd.Size = New System.Drawing.Size(33, 14)
        Me.lblCodUnd.TabIndex = 114
        Me.lblCodUnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCodUnd.Visible = False
        '
        'mskUnitarioProduto
        '
        Me.mskUnitarioProduto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mskUnitarioProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskUnitarioProduto.Location = New System.Drawing.Point(748, 81)
        Me.mskUnitarioProduto.Name = "mskUnitarioProduto"
        Me.mskUnitarioProduto.Size = New System.Drawing.Size(111, 31)
        Me.mskUnitarioProduto.TabIndex = 20
        Me.mskUnitarioProduto.Text = "0,00"
        Me.mskUnitarioProduto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnAdicionaProduto
        '
        Me.btnAdicionaProduto.BackColor = System.Drawing.SystemColors.Control
        Me.btnAdicionaProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdicionaProduto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdicionaProduto.ImageKey = "adicionar_12x12.png"
        Me.btnAdicionaProduto.ImageList = Me.ImageList1
        Me.btnAdicionaProduto.Location = New System.Drawing.Point(7, 133)
        Me.btnAdicionaProduto.Name = "btnAdicionaProduto"
        Me.btnAdicionaProduto.Size = New System.Drawing.Size(100, 22)
        Me.btnAdicionaProduto.TabIndex = 22
        Me.btnAdicionaProduto.Text = "<F5> Adicionar"
        Me.btnAdicionaProduto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnAdicionaProduto, "Insere o item escolhido na lista")
        Me.btnAdicionaProduto.UseVisualStyleBackColor = False
        '
        'btnAlteraProduto
        '
        Me.btnAlteraProduto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAlteraProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlteraProduto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAlteraProduto.ImageKey = "check_24x24.png"
        Me.btnAlteraProduto.ImageList = Me.ImageList1
        Me.btnAlteraProduto.Location = New System.Drawing.Point(748, 133)
        Me.btnAlteraProduto.Name = "btnAlteraProduto"
        Me.btnAlteraProduto.Size = New System.Drawing.Size(110, 22)
        Me.btnAlteraProduto.TabIndex = 23
        Me.btnAlteraProduto.TabStop = False
        Me.btnAlteraProduto.Text = "<F7> Alterar"
        Me.btnAlteraProduto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnAlteraProduto, "Grava/Altera os dados do item selecionado")
        Me.btnAlteraProduto.UseVisualStyleBackColor = True
        '
        'btnRemoveProduto
        '
        Me.btnRemoveProduto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveProduto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveProduto.ImageKey = "remover_12x12.png"
        Me.btnRemoveProduto.ImageList = Me.ImageList1
        Me.btnRemoveProduto.Location = New System.Drawing.Point(748, 112)
        Me.btnRemoveProduto.Name = "btnRemoveProduto"
        Me.btnRemoveProduto.Size = New System.Drawing.Size(110, 22)
        Me.btnRemoveProduto.TabIndex = 21
        Me.btnRemoveProduto.TabStop = False
        Me.btnRemoveProduto.Text = "<F6> Remover"
        Me.btnRemoveProduto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnRemoveProduto, "Remove o item selecionado da lista")
        Me.btnRemoveProduto.UseVisualStyleBackColor = True
        '
        'lblDescricaoDetalhada
        '
        Me.lblDescricaoDetalhada.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDescricaoDetalhada.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescricaoDetalhada.Location = New System.Drawing.Point(179, 116)
        Me.lblDescricaoDetalhada.Name = "lblDescricaoDetalhada"
        Me.lblDescricaoDetalhada.Size = New System.Drawing.Size(563, 34)
        Me.lblDescricaoDetalhada.TabIndex = 20
        Me.lblDescricaoDetalhada.Text = "..."
        '
        'txtFoto01
        '
        Me.txtFoto01.Location = New System.Drawing.Point(785, 193)
        Me.txtFoto01.Name = "txtFoto01"
        Me.txtFoto01.Size = New System.Drawing.Size(55, 20)
        Me.txtFoto01.TabIndex = 23
        Me.txtFoto01.Visible = False
        '
        'picFoto01
        '
        Me.picFoto01.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFoto01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFoto01.Location = New System.Drawing.Point(720, 158)
        Me.picFoto01.Name = "picFoto01"
        Me.picFoto01.Size = New System.Drawing.Size(138, 140)
        Me.picFoto01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFoto01.TabIndex = 111
        Me.picFoto01.TabStop = False
        '
        'lblEan
        '
        Me.lblEan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEan.Location = New System.Drawing.Point(7, 116)
        Me.lblEan.Name = "lblEan"
        Me.lblEan.Size = New System.Drawing.Size(101, 18)
        Me.lblEan.TabIndex = 19
        Me.lblEan.Text = "..."
        Me.lblEan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(113, 63)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(426, 15)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Produto:"
        '
        'lblDescricaoProduto
        '
        Me.lblDescricaoProduto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDescricaoProduto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDescricaoProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescricaoProduto.Location = New System.Drawing.Point(113, 81)
        Me.lblDescricaoProduto.Name = "lblDescricaoProduto"
        Me.lblDescricaoProduto.Size = New System.Drawing.Size(426, 30)
        Me.lblDescricaoProduto.TabIndex = 14
        '
        'lblCodigoProduto
        '
        Me.lblCodigoProduto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodigoProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodigoProduto.Location = New System.Drawing.Point(7, 81)
        Me.lblCodigoProduto.Name = "lblCodigoProduto"
        Me.lblCodigoProduto.Size = New System.Drawing.Size(101, 30)
        Me.lblCodigoProduto.TabIndex = 12
        '
        'btnPesquisaProduto
        '
        Me.btnPesquisaProduto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPesquisaProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesquisaProduto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPesquisaProduto.ImageKey = "procurar_24x24.png"
        Me.btnPesquisaProduto.ImageList = Me.ImageList1
        Me.btnPesquisaProduto.Location = New System.Drawing.Point(809, 31)
        Me.btnPesquisaProduto.Name = "btnPesquisaProduto"
        Me.btnPesquisaProduto.Size = New System.Drawing.Size(50, 22)
        Me.btnPesquisaProduto.TabIndex = 10
        Me.btnPesquisaProduto.TabStop = False
        Me.btnPesquisaProduto.Text = "<F4>"
        Me.btnPesquisaProduto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnPesquisaProduto, "Consulta produtos em tela cheia (F12 Consulta apenas o Preço)")
        Me.btnPesquisaProduto.UseVisualStyleBackColor = True
        '
        'txtPesquisaProduto
        '
        Me.txtPesquisaProduto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPesquisaProduto.BackColor = System.Drawing.SystemColors.Window
        Me.txtPesquisaProduto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPesquisaProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPesquisaProduto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPesquisaProduto.Location = New System.Drawing.Point(439, 32)
        Me.txtPesquisaProduto.MaxLength = 70
        Me.txtPesquisaProduto.Name = "txtPesquisaProduto"
        Me.txtPesquisaProduto.Size = New System.Drawing.Size(364, 20)
        Me.txtPesquisaProduto.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtPesquisaProduto, "Pesquisa produto pelo cód. de barras, cód. do produto, cód. fabricante, descrição" & _
        "...")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(436, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(350, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Informe a descrição ou código ou cód. de barras do produto a pesquisar:"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(748, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 15)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Unitário:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEstoqueAtual
        '
        Me.lblEstoqueAtual.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEstoqueAtual.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEstoqueAtual.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEstoqueAtual.Location = New System.Drawing.Point(543, 63)
        Me.lblEstoqueAtual.Name = "lblEstoqueAtual"
        Me.lblEstoqueAtual.Size = New System.Drawing.Size(93, 15)
        Me.lblEstoqueAtual.TabIndex = 15
        Me.lblEstoqueAtual.Text = "Qtd.:"
        Me.lblEstoqueAtual.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mskQtdProduto
        '
        Me.mskQtdProduto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mskQtdProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskQtdProduto.Location = New System.Drawing.Point(543, 81)
        Me.mskQtdProduto.Name = "mskQtdProduto"
        Me.mskQtdProduto.Size = New System.Drawing.Size(93, 31)
        Me.mskQtdProduto.TabIndex = 16
        Me.mskQtdProduto.Text = "0,00"
        Me.mskQtdProduto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(7, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 15)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Código:"
        '
        'dtvProdutos
        '
        Me.dtvProdutos.AllowUserToAddRows = False
        Me.dtvProdutos.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.dtvProdutos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dtvProdutos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtvProdutos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dtvProdutos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtvProdutos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dtvProdutos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dtvProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.item, Me.descricao, Me.qtd, Me.und, Me.desconto, Me.unitario, Me.total, Me.codigo, Me.codigodebarras, Me.descricaoamp, Me.undvenda, Me.foto01, Me.precocusto, Me.casasdecimais, Me.perecivel, Me.idprodutovariacao})
        Me.dtvProdutos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dtvProdutos.Location = New System.Drawing.Point(9, 159)
        Me.dtvProdutos.Name = "dtvProdutos"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtvProdutos.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dtvProdutos.RowHeadersWidth = 10
        Me.dtvProdutos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dtvProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtvProdutos.Size = New System.Drawing.Size(705, 138)
        Me.dtvProdutos.TabIndex = 24
        '
        'item
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.item.DefaultCellStyle = DataGridViewCellStyle7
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
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle8.Format = "N3"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.qtd.DefaultCellStyle = DataGridViewCellStyle8
        Me.qtd.HeaderText = "Qtd"
        Me.qtd.Name = "qtd"
        Me.qtd.Width = 49
        '
        'und
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.und.DefaultCellStyle = DataGridViewCellStyle9
        Me.und.HeaderText = "Und"
        Me.und.Name = "und"
        Me.und.ReadOnly = True
        Me.und.Width = 52
        '
        'desconto
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.desconto.DefaultCellStyle = DataGridViewCellStyle10
        Me.desconto.HeaderText = "Desconto"
        Me.desconto.Name = "desconto"
        Me.desconto.Width = 78
        '
        'unitario
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.unitario.DefaultCellStyle = DataGridViewCellStyle11
        Me.unitario.HeaderText = "Unitário"
        Me.unitario.Name = "unitario"
        Me.unitario.ReadOnly = True
        Me.unitario.Width = 68
        '
        'total
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.total.DefaultCellStyle = DataGridViewCellStyle12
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
        'casasdecimais
        '
        Me.casasdecimais.HeaderText = "casasdecimais"
        Me.casasdecimais.Name = "casasdecimais"
        Me.casasdecimais.ReadOnly = True
        Me.casasdecimais.Visible = False
        Me.casasdecimais.Width = 101
        '
        'perecivel
        '
        Me.perecivel.HeaderText = "Perecivel"
        Me.perecivel.Name = "perecivel"
        Me.perecivel.ReadOnly = True
        Me.perecivel.Visible = False
        Me.perecivel.Width = 57
        '
        'idprodutovariacao
        '
        Me.idprodutovariacao.HeaderText = "idprodutovariacao"
        Me.idprodutovariacao.Name = "idprodutovariacao"
        Me.idprodutovariacao.ReadOnly = True
        Me.idprodutovariacao.Visible = False
        Me.idprodutovariacao.Width = 117
        '
        'btnPesquisaOperacao
        '
        Me.btnPesquisaOperacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesquisaOperacao.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPesquisaOperacao.ImageKey = "procurar_24x24.png"
        Me.btnPesquisaOperacao.ImageList = Me.ImageList1
        Me.btnPesquisaOperacao.Location = New System.Drawing.Point(163, 30)
        Me.btnPesquisaOperacao.Name = "btnPesquisaOperacao"
        Me.btnPesquisaOperacao.Size = New System.Drawing.Size(50, 22)
        Me.btnPesquisaOperacao.TabIndex = 4
        Me.btnPesquisaOperacao.TabStop = False
        Me.btnPesquisaOperacao.Text = "<F3>"
        Me.btnPesquisaOperacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnPesquisaOperacao, "Consulta uma operação feita anteriormente")
        Me.btnPesquisaOperacao.UseVisualStyleBackColor = True
        '
        'lblIdVendedor
        '
        Me.lblIdVendedor.BackColor = System.Drawing.Color.Transparent
        Me.lblIdVendedor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIdVendedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdVendedor.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblIdVendedor.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIdVendedor.ImageKey = "(none)"
        Me.lblIdVendedor.Location = New System.Drawing.Point(396, 15)
        Me.lblIdVendedor.Name = "lblIdVendedor"
        Me.lblIdVendedor.Size = New System.Drawing.Size(33, 14)
        Me.lblIdVendedor.TabIndex = 7
        Me.lblIdVendedor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(219, 16)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(68, 13)
        Me.Label96.TabIndex = 5
        Me.Label96.Text = "Vendedor(a):"
        '
        'cboVendedor
        '
        Me.cboVendedor.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboVendedor.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboVendedor.FormattingEnabled = True
        Me.cboVendedor.Location = New System.Drawing.Point(219, 31)
        Me.cboVendedor.Name = "cboVendedor"
        Me.cboVendedor.Size = New System.Drawing.Size(210, 21)
        Me.cboVendedor.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cboVendedor, "Vendedor responsável pelo orçamento/venda")
        '
        'btnNovo
        '
        Me.btnNovo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNovo.ImageKey = "Add.ico"
        Me.btnNovo.ImageList = Me.ImageList1
        Me.btnNovo.Location = New System.Drawing.Point(113, 30)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(50, 22)
        Me.btnNovo.TabIndex = 3
        Me.btnNovo.Text = "<F2>"
        Me.btnNovo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnNovo, "Inicia a digitação de uma nova operação de orçamento ou venda")
        Me.btnNovo.UseVisualStyleBackColor = True
        '
        'txtCodigo
        '
        Me.txtCodigo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigo.Location = New System.Drawing.Point(9, 32)
        Me.txtCodigo.MaxLength = 8
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(99, 20)
        Me.txtCodigo.TabIndex = 2
        Me.txtCodigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Código:"
        '
        'mskValidade
        '
        Me.mskValidade.Location = New System.Drawing.Point(102, 31)
        Me.mskValidade.Mask = "00/00/0000"
        Me.mskValidade.Name = "mskValidade"
        Me.mskValidade.Size = New System.Drawing.Size(77, 20)
        Me.mskValidade.TabIndex = 47
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.mskPercAcrescimoPg)
        Me.GroupBox2.Controls.Add(Me.mskPercDescontoPg)
        Me.GroupBox2.Controls.Add(Me.lblidprodutovariacao)
        Me.GroupBox2.Controls.Add(Me.lblLargura)
        Me.GroupBox2.Controls.Add(Me.lblaltura)
        Me.GroupBox2.Controls.Add(Me.lblqtdparcelas)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.lblCodCondicaoPg)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.mskPrazoPgDias)
        Me.GroupBox2.Controls.Add(Me.mskAcrescimoPg)
        Me.GroupBox2.Controls.Add(Me.mskDescontoPg)
        Me.GroupBox2.Controls.Add(Me.lblPrazoMaximoPg)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.cboCodCondicaoPagamento)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Location = New System.Drawing.Point(393, 333)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(347, 112)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "[ Condições para pagamento ]"
        '
        'lblidprodutovariacao
        '
        Me.lblidprodutovariacao.BackColor = System.Drawing.Color.Transparent
        Me.lblidprodutovariacao.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidprodutovariacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidprodutovariacao.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidprodutovariacao.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidprodutovariacao.ImageKey = "(none)"
        Me.lblidprodutovariacao.Location = New System.Drawing.Point(202, 62)
        Me.lblidprodutovariacao.Name = "lblidprodutovariacao"
        Me.lblidprodutovariacao.Size = New System.Drawing.Size(33, 14)
        Me.lblidprodutovariacao.TabIndex = 44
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
        Me.lblLargura.Location = New System.Drawing.Point(211, 62)
        Me.lblLargura.Name = "lblLargura"
        Me.lblLargura.Size = New System.Drawing.Size(31, 14)
        Me.lblLargura.TabIndex = 43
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
        Me.lblaltura.Location = New System.Drawing.Point(202, 62)
        Me.lblaltura.Name = "lblaltura"
        Me.lblaltura.Size = New System.Drawing.Size(33, 14)
        Me.lblaltura.TabIndex = 42
        Me.lblaltura.Text = "0"
        Me.lblaltura.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblaltura.Visible = False
        '
        'lblqtdparcelas
        '
        Me.lblqtdparcelas.AutoSize = True
        Me.lblqtdparcelas.Location = New System.Drawing.Point(208, 89)
        Me.lblqtdparcelas.Name = "lblqtdparcelas"
        Me.lblqtdparcelas.Size = New System.Drawing.Size(13, 13)
        Me.lblqtdparcelas.TabIndex = 41
        Me.lblqtdparcelas.Text = "1"
        Me.lblqtdparcelas.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(315, 68)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(15, 13)
        Me.Label25.TabIndex = 40
        Me.Label25.Text = "%"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(315, 47)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(15, 13)
        Me.Label24.TabIndex = 39
        Me.Label24.Text = "%"
        '
        'lblCodCondicaoPg
        '
        Me.lblCodCondicaoPg.BackColor = System.Drawing.Color.Transparent
        Me.lblCodCondicaoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodCondicaoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodCondicaoPg.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodCondicaoPg.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodCondicaoPg.ImageKey = "(none)"
        Me.lblCodCondicaoPg.Location = New System.Drawing.Point(202, 44)
        Me.lblCodCondicaoPg.Name = "lblCodCondicaoPg"
        Me.lblCodCondicaoPg.Size = New System.Drawing.Size(33, 14)
        Me.lblCodCondicaoPg.TabIndex = 38
        Me.lblCodCondicaoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.mskAcrescimoPg.Size = New System.Drawing.Size(90, 20)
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
        Me.mskDescontoPg.Size = New System.Drawing.Size(90, 20)
        Me.mskDescontoPg.TabIndex = 28
        Me.mskDescontoPg.Text = "0,00"
        Me.mskDescontoPg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskDescontoPg.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblPrazoMaximoPg
        '
        Me.lblPrazoMaximoPg.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblPrazoMaximoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPrazoMaximoPg.Location = New System.Drawing.Point(248, 86)
        Me.lblPrazoMaximoPg.Name = "lblPrazoMaximoPg"
        Me.lblPrazoMaximoPg.Size = New System.Drawing.Size(67, 20)
        Me.lblPrazoMaximoPg.TabIndex = 36
        Me.lblPrazoMaximoPg.Text = "10/12/2010"
        Me.lblPrazoMaximoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(9, 90)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(93, 13)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "Prazo pagamento:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 69)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 13)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "Acréscimo R$:"
        '
        'cboCodCondicaoPagamento
        '
        Me.cboCodCondicaoPagamento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboCodCondicaoPagamento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCodCondicaoPagamento.FormattingEnabled = True
        Me.cboCodCondicaoPagamento.Location = New System.Drawing.Point(9, 16)
        Me.cboCodCondicaoPagamento.Name = "cboCodCondicaoPagamento"
        Me.cboCodCondicaoPagamento.Size = New System.Drawing.Size(323, 21)
        Me.cboCodCondicaoPagamento.Sorted = True
        Me.cboCodCondicaoPagamento.TabIndex = 26
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 13)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Desconto R$:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.chkCancelar)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.cboOperacao)
        Me.GroupBox3.Controls.Add(Me.mskValidade)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(322, 53)
        Me.GroupBox3.TabIndex = 43
        Me.GroupBox3.TabStop = False
        '
        'chkCancelar
        '
        Me.chkCancelar.AutoSize = True
        Me.chkCancelar.Location = New System.Drawing.Point(193, 33)
        Me.chkCancelar.Name = "chkCancelar"
        Me.chkCancelar.Size = New System.Drawing.Size(118, 17)
        Me.chkCancelar.TabIndex = 48
        Me.chkCancelar.Text = "Cancelar Operação"
        Me.ToolTip1.SetToolTip(Me.chkCancelar, "Clique para cancelar a operação")
        Me.chkCancelar.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(9, 38)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(51, 13)
        Me.Label18.TabIndex = 46
        Me.Label18.Text = "Validade:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "<F9> Operação:"
        '
        'cboOperacao
        '
        Me.cboOperacao.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboOperacao.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboOperacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOperacao.FormattingEnabled = True
        Me.cboOperacao.Items.AddRange(New Object() {"1 - Orçamento", "2 - Venda"})
        Me.cboOperacao.Location = New System.Drawing.Point(102, 9)
        Me.cboOperacao.Name = "cboOperacao"
        Me.cboOperacao.Size = New System.Drawing.Size(215, 21)
        Me.cboOperacao.TabIndex = 45
        Me.ToolTip1.SetToolTip(Me.cboOperacao, "Informe o tipo de operação: Orçamento ou Venda")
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
        Me.ImageList2.Images.SetKeyName(9, "Thumbs_Up.png")
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Location = New System.Drawing.Point(747, 339)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(149, 29)
        Me.Label17.TabIndex = 41
        Me.Label17.Text = "Total Geral R$:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "Thumbs_Up.png")
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.lblSaldoCliente)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Button1)
        Me.GroupBox5.Controls.Add(Me.lblCodCliente)
        Me.GroupBox5.Controls.Add(Me.lblInscricaoEstadual)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.lblEmail)
        Me.GroupBox5.Controls.Add(Me.lblTelefone)
        Me.GroupBox5.Controls.Add(Me.lblUf)
        Me.GroupBox5.Controls.Add(Me.lblCidade)
        Me.GroupBox5.Controls.Add(Me.lblCep)
        Me.GroupBox5.Controls.Add(Me.lblbairro)
        Me.GroupBox5.Controls.Add(Me.lblEndereco)
        Me.GroupBox5.Controls.Add(Me.lblCpfCnpj)
        Me.GroupBox5.Controls.Add(Me.lblNomeRazao)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.txtPesqCliente)
        Me.GroupBox5.Controls.Add(Me.Button5)
        Me.GroupBox5.Controls.Add(Me.Button4)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Location = New System.Drawing.Point(28, 333)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(357, 194)
        Me.GroupBox5.TabIndex = 53
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "[ Cliente ]"
        '
        'lblSaldoCliente
        '
        Me.lblSaldoCliente.BackColor = System.Drawing.Color.Khaki
        Me.lblSaldoCliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaldoCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaldoCliente.ForeColor = System.Drawing.Color.Black
        Me.lblSaldoCliente.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblSaldoCliente.ImageKey = "(none)"
        Me.lblSaldoCliente.Location = New System.Drawing.Point(282, 156)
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
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageKey = "check_24x24.png"
        Me.Button1.ImageList = Me.ImageList1
        Me.Button1.Location = New System.Drawing.Point(326, 33)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(26, 22)
        Me.Button1.TabIndex = 75
        Me.Button1.TabStop = False
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Button1, "Edita os dados do cliente atual")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblCodCliente
        '
        Me.lblCodCliente.BackColor = System.Drawing.Color.Transparent
        Me.lblCodCliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodCliente.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodCliente.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodCliente.ImageKey = "(none)"
        Me.lblCodCliente.Location = New System.Drawing.Point(316, 15)
        Me.lblCodCliente.Name = "lblCodCliente"
        Me.lblCodCliente.Size = New System.Drawing.Size(33, 14)
        Me.lblCodCliente.TabIndex = 74
        Me.lblCodCliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.lblTelefone.Location = New System.Drawing.Point(245, 137)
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
        Me.lblCep.Location = New System.Drawing.Point(278, 118)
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
        'lblNomeRazao
        '
        Me.lblNomeRazao.BackColor = System.Drawing.Color.Khaki
        Me.lblNomeRazao.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNomeRazao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeRazao.ForeColor = System.Drawing.Color.Black
        Me.lblNomeRazao.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblNomeRazao.ImageKey = "(none)"
        Me.lblNomeRazao.Location = New System.Drawing.Point(72, 61)
        Me.lblNomeRazao.Name = "lblNomeRazao"
        Me.lblNomeRazao.Size = New System.Drawing.Size(279, 14)
        Me.lblNomeRazao.TabIndex = 63
        Me.lblNomeRazao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 99)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 13)
        Me.Label10.TabIndex = 56
        Me.Label10.Text = "Endereço:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "CPF/CNPJ:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "Nome:"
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
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.ImageKey = "procurar_24x24.png"
        Me.Button5.ImageList = Me.ImageList1
        Me.Button5.Location = New System.Drawing.Point(251, 33)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(50, 22)
        Me.Button5.TabIndex = 52
        Me.Button5.TabStop = False
        Me.Button5.Text = "<F8>"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Button5, "Consulta clientes")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.ImageKey = "Add.ico"
        Me.Button4.ImageList = Me.ImageList1
        Me.Button4.Location = New System.Drawing.Point(300, 33)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(26, 22)
        Me.Button4.TabIndex = 53
        Me.Button4.TabStop = False
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Button4, "Adiciona um novo cliente (Cadastro Resumido)")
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
        'lblValorTotalPg
        '
        Me.lblValorTotalPg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblValorTotalPg.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblValorTotalPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblValorTotalPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorTotalPg.Location = New System.Drawing.Point(747, 371)
        Me.lblValorTotalPg.Name = "lblValorTotalPg"
        Me.lblValorTotalPg.Size = New System.Drawing.Size(149, 38)
        Me.lblValorTotalPg.TabIndex = 54
        Me.lblValorTotalPg.Text = "0,00"
        Me.lblValorTotalPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'btnConfirmarOperacao
        '
        Me.btnConfirmarOperacao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConfirmarOperacao.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnConfirmarOperacao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnConfirmarOperacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfirmarOperacao.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConfirmarOperacao.ImageKey = "Thumbs_Up.png"
        Me.btnConfirmarOperacao.ImageList = Me.ImageList3
        Me.btnConfirmarOperacao.Location = New System.Drawing.Point(747, 413)
        Me.btnConfirmarOperacao.Name = "btnConfirmarOperacao"
        Me.btnConfirmarOperacao.Size = New System.Drawing.Size(150, 57)
        Me.btnConfirmarOperacao.TabIndex = 50
        Me.btnConfirmarOperacao.Text = "<F10> &Confirmar"
        Me.btnConfirmarOperacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnConfirmarOperacao, "Confirma a operação (grava os dados)")
        Me.btnConfirmarOperacao.UseVisualStyleBackColor = False
        '
        'btnImprimir
        '
        Me.btnImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImprimir.ImageKey = "imprimir1.png"
        Me.btnImprimir.ImageList = Me.ImageList2
        Me.btnImprimir.Location = New System.Drawing.Point(747, 476)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(67, 51)
        Me.btnImprimir.TabIndex = 51
        Me.btnImprimir.Text = "&Imprimir"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnImprimir, "Imprime o orçamento/venda")
        Me.btnImprimir.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(393, 445)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(349, 84)
        Me.TabControl1.TabIndex = 55
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(341, 58)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Tipo Operação"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtobservacoes)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(341, 58)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Observações"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtobservacoes
        '
        Me.txtobservacoes.BackColor = System.Drawing.SystemColors.Window
        Me.txtobservacoes.Location = New System.Drawing.Point(3, 3)
        Me.txtobservacoes.MaxLength = 2054
        Me.txtobservacoes.Multiline = True
        Me.txtobservacoes.Name = "txtobservacoes"
        Me.txtobservacoes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtobservacoes.Size = New System.Drawing.Size(323, 49)
        Me.txtobservacoes.TabIndex = 52
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancelar.ImageKey = "Undo.ico"
        Me.btnCancelar.ImageList = Me.ImageList2
        Me.btnCancelar.Location = New System.Drawing.Point(815, 476)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(82, 51)
        Me.btnCancelar.TabIndex = 52
        Me.btnCancelar.TabStop = False
        Me.btnCancelar.Text = "&Limpar/Voltar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'mskPercAcrescimoPg
        '
        Me.mskPercAcrescimoPg.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.mskPercAcrescimoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskPercAcrescimoPg.Location = New System.Drawing.Point(248, 64)
        Me.mskPercAcrescimoPg.Name = "mskPercAcrescimoPg"
        Me.mskPercAcrescimoPg.Size = New System.Drawing.Size(67, 20)
        Me.mskPercAcrescimoPg.TabIndex = 32
        Me.mskPercAcrescimoPg.Text = "0,00"
        Me.mskPercAcrescimoPg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskPercAcrescimoPg.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskPercDescontoPg
        '
        Me.mskPercDescontoPg.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.mskPercDescontoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskPercDescontoPg.Location = New System.Drawing.Point(248, 43)
        Me.mskPercDescontoPg.Name = "mskPercDescontoPg"
        Me.mskPercDescontoPg.Size = New System.Drawing.Size(67, 20)
        Me.mskPercDescontoPg.TabIndex = 29
        Me.mskPercDescontoPg.Text = "0,00"
        Me.mskPercDescontoPg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskPercDescontoPg.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'frmSaidaEstoque
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(903, 533)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lblValorTotalPg)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.btnConfirmarOperacao)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmSaidaEstoque"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Orçamentos/Vendas"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFoto01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtvProdutos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
