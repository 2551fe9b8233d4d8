Partial Class frmOrcamentoServicoRapido
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrcamentoServicoRapido))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblchave = New System.Windows.Forms.Label()
        Me.lblCodCliente = New System.Windows.Forms.Label()
        Me.lblidosintervencoes = New System.Windows.Forms.Label()
        Me.lblIdOrcamento = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cmdAlterar = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkaprovado = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtvProdutos = New System.Windows.Forms.DataGridView()
        Me.item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qtd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.und = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codproduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigodebarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descricaoamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.undvenda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sucata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.foto01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblcodprodutograde = New System.Windows.Forms.Label()
        Me.chkestoquereservado = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblDescricaoDetalhada = New System.Windows.Forms.Label()
        Me.lblEan = New System.Windows.Forms.Label()
        Me.mskUnitarioProduto = New System.Windows.Forms.MaskedTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblDescricaoProduto = New System.Windows.Forms.Label()
        Me.lblCodigoProduto = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblEstoqueAtual = New System.Windows.Forms.Label()
        Me.mskQtdProduto = New System.Windows.Forms.MaskedTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPesquisaProduto = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chksucata = New System.Windows.Forms.CheckBox()
        Me.btnAdicionaProduto = New System.Windows.Forms.Button()
        Me.btnAlteraProduto = New System.Windows.Forms.Button()
        Me.RemoveProduto = New System.Windows.Forms.Button()
        Me.btnPesquisaProduto = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtIdCodServico = New System.Windows.Forms.TextBox()
        Me.lblIdDefeito = New System.Windows.Forms.Label()
        Me.chkConcluso = New System.Windows.Forms.CheckBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.cboIdDefeito = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtdescdefeito = New System.Windows.Forms.TextBox()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.lblCodUnd = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtdescsolucao = New System.Windows.Forms.TextBox()
        Me.mskValor = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.mskdata = New System.Windows.Forms.DateTimePicker()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lblcodtecnico = New System.Windows.Forms.Label()
        Me.cbocodtecnico = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblTotalOrcamento = New System.Windows.Forms.Label()
        Me.lblValorServicos = New System.Windows.Forms.Label()
        Me.lblValorPecas = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblTotalGeral = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lbladiantamento = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.mskAcrescimoServ = New System.Windows.Forms.MaskedTextBox()
        Me.mskDescontoServ = New System.Windows.Forms.MaskedTextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblPercAcrescimoServ = New System.Windows.Forms.Label()
        Me.lblPercDescontoServ = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.mskPrazoPgDias = New System.Windows.Forms.MaskedTextBox()
        Me.mskAcrescimoPg = New System.Windows.Forms.MaskedTextBox()
        Me.mskDescontoPg = New System.Windows.Forms.MaskedTextBox()
        Me.lblPrazoMaximoPg = New System.Windows.Forms.Label()
        Me.lblPercAcrescimoPg = New System.Windows.Forms.Label()
        Me.lblPercDescontoPg = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblCodCondicaoPg = New System.Windows.Forms.Label()
        Me.cboCodCondicaoPagamento = New System.Windows.Forms.ComboBox()
        Me.lblgarantia = New System.Windows.Forms.Label()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.chkCupom = New System.Windows.Forms.CheckBox()
        Me.btnEmail = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.cmdExcluir = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.dtvProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblchave)
        Me.GroupBox1.Controls.Add(Me.lblCodCliente)
        Me.GroupBox1.Controls.Add(Me.lblidosintervencoes)
        Me.GroupBox1.Controls.Add(Me.lblIdOrcamento)
        Me.GroupBox1.Controls.Add(Me.lblStatus)
        Me.GroupBox1.Controls.Add(Me.cmdAlterar)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.chkaprovado)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.dtvProdutos)
        Me.GroupBox1.Controls.Add(Me.lblcodprodutograde)
        Me.GroupBox1.Controls.Add(Me.chkestoquereservado)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lblDescricaoDetalhada)
        Me.GroupBox1.Controls.Add(Me.lblEan)
        Me.GroupBox1.Controls.Add(Me.mskUnitarioProduto)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.lblDescricaoProduto)
        Me.GroupBox1.Controls.Add(Me.lblCodigoProduto)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.lblEstoqueAtual)
        Me.GroupBox1.Controls.Add(Me.mskQtdProduto)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtPesquisaProduto)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.chksucata)
        Me.GroupBox1.Controls.Add(Me.btnAdicionaProduto)
        Me.GroupBox1.Controls.Add(Me.btnAlteraProduto)
        Me.GroupBox1.Controls.Add(Me.RemoveProduto)
        Me.GroupBox1.Controls.Add(Me.btnPesquisaProduto)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtIdCodServico)
        Me.GroupBox1.Controls.Add(Me.lblIdDefeito)
        Me.GroupBox1.Controls.Add(Me.chkConcluso)
        Me.GroupBox1.Controls.Add(Me.Label96)
        Me.GroupBox1.Controls.Add(Me.cboIdDefeito)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.txtdescdefeito)
        Me.GroupBox1.Controls.Add(Me.lblItem)
        Me.GroupBox1.Controls.Add(Me.lblCodUnd)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtdescsolucao)
        Me.GroupBox1.Controls.Add(Me.mskValor)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.mskdata)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.lblcodtecnico)
        Me.GroupBox1.Controls.Add(Me.cbocodtecnico)
        Me.GroupBox1.Location = New System.Drawing.Point(25, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(708, 526)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'lblchave
        '
        Me.lblchave.BackColor = System.Drawing.Color.Transparent
        Me.lblchave.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblchave.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblchave.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblchave.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblchave.ImageKey = "(none)"
        Me.lblchave.Location = New System.Drawing.Point(312, 16)
        Me.lblchave.Name = "lblchave"
        Me.lblchave.Size = New System.Drawing.Size(33, 14)
        Me.lblchave.TabIndex = 235
        Me.lblchave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblchave.Visible = False
        '
        'lblCodCliente
        '
        Me.lblCodCliente.BackColor = System.Drawing.Color.Transparent
        Me.lblCodCliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodCliente.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodCliente.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodCliente.ImageKey = "(none)"
        Me.lblCodCliente.Location = New System.Drawing.Point(351, 19)
        Me.lblCodCliente.Name = "lblCodCliente"
        Me.lblCodCliente.Size = New System.Drawing.Size(33, 14)
        Me.lblCodCliente.TabIndex = 234
        Me.lblCodCliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblidosintervencoes
        '
        Me.lblidosintervencoes.BackColor = System.Drawing.Color.Transparent
        Me.lblidosintervencoes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidosintervencoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidosintervencoes.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidosintervencoes.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidosintervencoes.ImageKey = "(none)"
        Me.lblidosintervencoes.Location = New System.Drawing.Point(318, 34)
        Me.lblidosintervencoes.Name = "lblidosintervencoes"
        Me.lblidosintervencoes.Size = New System.Drawing.Size(33, 14)
        Me.lblidosintervencoes.TabIndex = 233
        Me.lblidosintervencoes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidosintervencoes.Visible = False
        '
        'lblIdOrcamento
        '
        Me.lblIdOrcamento.BackColor = System.Drawing.Color.Transparent
        Me.lblIdOrcamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIdOrcamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdOrcamento.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblIdOrcamento.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIdOrcamento.ImageKey = "(none)"
        Me.lblIdOrcamento.Location = New System.Drawing.Point(433, 16)
        Me.lblIdOrcamento.Name = "lblIdOrcamento"
        Me.lblIdOrcamento.Size = New System.Drawing.Size(33, 14)
        Me.lblIdOrcamento.TabIndex = 232
        Me.lblIdOrcamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Black
        Me.lblStatus.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblStatus.ImageKey = "(none)"
        Me.lblStatus.Location = New System.Drawing.Point(492, 11)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(210, 20)
        Me.lblStatus.TabIndex = 218
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdAlterar
        '
        Me.cmdAlterar.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdAlterar.FlatAppearance.BorderSize = 0
        Me.cmdAlterar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAlterar.ImageKey = "check_24x24.png"
        Me.cmdAlterar.ImageList = Me.ImageList1
        Me.cmdAlterar.Location = New System.Drawing.Point(612, 217)
        Me.cmdAlterar.Name = "cmdAlterar"
        Me.cmdAlterar.Size = New System.Drawing.Size(89, 25)
        Me.cmdAlterar.TabIndex = 14
        Me.cmdAlterar.Text = "&Gravar"
        Me.cmdAlterar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAlterar.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.White
        Me.ImageList1.Images.SetKeyName(0, "Config-Tools.ico")
        Me.ImageList1.Images.SetKeyName(1, "check_24x24.png")
        Me.ImageList1.Images.SetKeyName(2, "procurar_24x24.png")
        Me.ImageList1.Images.SetKeyName(3, "Shutdown_24x24.png")
        Me.ImageList1.Images.SetKeyName(4, "Remove_24x24.png")
        Me.ImageList1.Images.SetKeyName(5, "Shutdown_24x24.png")
        Me.ImageList1.Images.SetKeyName(6, "Symbol-Refresh_32x32.png")
        Me.ImageList1.Images.SetKeyName(7, "Add-peq.png")
        Me.ImageList1.Images.SetKeyName(8, "adicionar_12x12.png")
        Me.ImageList1.Images.SetKeyName(9, "Address Book-50.png")
        Me.ImageList1.Images.SetKeyName(10, "Mail_32x32.png")
        Me.ImageList1.Images.SetKeyName(11, "Private.ico")
        Me.ImageList1.Images.SetKeyName(12, "ordem-de-servico-80x80.ico")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(488, 35)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(97, 13)
        Me.Label10.TabIndex = 231
        Me.Label10.Text = "Nº Orçamento/OS:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(491, 51)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(74, 20)
        Me.txtCodigo.TabIndex = 230
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 24)
        Me.Label7.TabIndex = 229
        Me.Label7.Text = "Serviço:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkaprovado
        '
        Me.chkaprovado.AutoSize = True
        Me.chkaprovado.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkaprovado.Location = New System.Drawing.Point(396, 384)
        Me.chkaprovado.Name = "chkaprovado"
        Me.chkaprovado.Size = New System.Drawing.Size(195, 24)
        Me.chkaprovado.TabIndex = 94
        Me.chkaprovado.TabStop = False
        Me.chkaprovado.Text = "Orçamento já Aprovado"
        Me.chkaprovado.UseVisualStyleBackColor = True
        Me.chkaprovado.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 243)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(147, 24)
        Me.Label5.TabIndex = 228
        Me.Label5.Text = "Peças/Produtos:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtvProdutos
        '
        Me.dtvProdutos.AllowUserToAddRows = False
        Me.dtvProdutos.AllowUserToDeleteRows = False
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.dtvProdutos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dtvProdutos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtvProdutos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtvProdutos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dtvProdutos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dtvProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.item, Me.descricao, Me.qtd, Me.und, Me.unitario, Me.total, Me.codproduto, Me.codigodebarras, Me.descricaoamp, Me.undvenda, Me.sucata, Me.foto01})
        Me.dtvProdutos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dtvProdutos.Location = New System.Drawing.Point(8, 413)
        Me.dtvProdutos.Name = "dtvProdutos"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtvProdutos.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dtvProdutos.RowHeadersWidth = 10
        Me.dtvProdutos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dtvProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtvProdutos.Size = New System.Drawing.Size(695, 107)
        Me.dtvProdutos.TabIndex = 227
        '
        'item
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.item.DefaultCellStyle = DataGridViewCellStyle3
        Me.item.HeaderText = "Item"
        Me.item.MaxInputLength = 10
        Me.item.Name = "item"
        Me.item.Width = 40
        '
        'descricao
        '
        Me.descricao.HeaderText = "Descrição"
        Me.descricao.Name = "descricao"
        Me.descricao.ReadOnly = True
        Me.descricao.Width = 350
        '
        'qtd
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.qtd.DefaultCellStyle = DataGridViewCellStyle4
        Me.qtd.HeaderText = "Qtd"
        Me.qtd.Name = "qtd"
        Me.qtd.Width = 40
        '
        'und
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.und.DefaultCellStyle = DataGridViewCellStyle5
        Me.und.HeaderText = "Und"
        Me.und.Name = "und"
        Me.und.ReadOnly = True
        Me.und.Width = 50
        '
        'unitario
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.unitario.DefaultCellStyle = DataGridViewCellStyle6
        Me.unitario.HeaderText = "Unitário"
        Me.unitario.Name = "unitario"
        Me.unitario.ReadOnly = True
        Me.unitario.Width = 80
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
        Me.total.Width = 90
        '
        'codproduto
        '
        Me.codproduto.HeaderText = "Código"
        Me.codproduto.Name = "codproduto"
        Me.codproduto.Visible = False
        '
        'codigodebarras
        '
        Me.codigodebarras.HeaderText = "codigodebarras"
        Me.codigodebarras.Name = "codigodebarras"
        Me.codigodebarras.Visible = False
        '
        'descricaoamp
        '
        Me.descricaoamp.HeaderText = "descricaoamp"
        Me.descricaoamp.Name = "descricaoamp"
        Me.descricaoamp.Visible = False
        '
        'undvenda
        '
        Me.undvenda.HeaderText = "undvenda"
        Me.undvenda.Name = "undvenda"
        Me.undvenda.Visible = False
        '
        'sucata
        '
        Me.sucata.HeaderText = "Reaproveitamento"
        Me.sucata.Name = "sucata"
        Me.sucata.Visible = False
        '
        'foto01
        '
        Me.foto01.HeaderText = "foto"
        Me.foto01.Name = "foto01"
        Me.foto01.Visible = False
        '
        'lblcodprodutograde
        '
        Me.lblcodprodutograde.BackColor = System.Drawing.Color.Transparent
        Me.lblcodprodutograde.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcodprodutograde.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodprodutograde.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblcodprodutograde.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblcodprodutograde.ImageKey = "(none)"
        Me.lblcodprodutograde.Location = New System.Drawing.Point(538, 288)
        Me.lblcodprodutograde.Name = "lblcodprodutograde"
        Me.lblcodprodutograde.Size = New System.Drawing.Size(33, 14)
        Me.lblcodprodutograde.TabIndex = 226
        Me.lblcodprodutograde.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkestoquereservado
        '
        Me.chkestoquereservado.AutoSize = True
        Me.chkestoquereservado.Enabled = False
        Me.chkestoquereservado.Location = New System.Drawing.Point(136, 389)
        Me.chkestoquereservado.Name = "chkestoquereservado"
        Me.chkestoquereservado.Size = New System.Drawing.Size(109, 17)
        Me.chkestoquereservado.TabIndex = 225
        Me.chkestoquereservado.Text = "Peça em estoque"
        Me.chkestoquereservado.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label2.ImageKey = "(none)"
        Me.Label2.Location = New System.Drawing.Point(627, 283)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 14)
        Me.Label2.TabIndex = 224
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label3.ImageKey = "(none)"
        Me.Label3.Location = New System.Drawing.Point(588, 283)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 14)
        Me.Label3.TabIndex = 223
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Visible = False
        '
        'lblDescricaoDetalhada
        '
        Me.lblDescricaoDetalhada.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDescricaoDetalhada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescricaoDetalhada.Location = New System.Drawing.Point(9, 361)
        Me.lblDescricaoDetalhada.Name = "lblDescricaoDetalhada"
        Me.lblDescricaoDetalhada.Size = New System.Drawing.Size(685, 18)
        Me.lblDescricaoDetalhada.TabIndex = 219
        '
        'lblEan
        '
        Me.lblEan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEan.Location = New System.Drawing.Point(10, 361)
        Me.lblEan.Name = "lblEan"
        Me.lblEan.Size = New System.Drawing.Size(85, 18)
        Me.lblEan.TabIndex = 218
        Me.lblEan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mskUnitarioProduto
        '
        Me.mskUnitarioProduto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mskUnitarioProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskUnitarioProduto.Location = New System.Drawing.Point(611, 332)
        Me.mskUnitarioProduto.Name = "mskUnitarioProduto"
        Me.mskUnitarioProduto.Size = New System.Drawing.Size(91, 26)
        Me.mskUnitarioProduto.TabIndex = 217
        Me.mskUnitarioProduto.Text = "0,00"
        Me.mskUnitarioProduto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(76, 314)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(438, 15)
        Me.Label9.TabIndex = 210
        Me.Label9.Text = "Produto:"
        '
        'lblDescricaoProduto
        '
        Me.lblDescricaoProduto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDescricaoProduto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDescricaoProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescricaoProduto.Location = New System.Drawing.Point(76, 332)
        Me.lblDescricaoProduto.Name = "lblDescricaoProduto"
        Me.lblDescricaoProduto.Size = New System.Drawing.Size(351, 23)
        Me.lblDescricaoProduto.TabIndex = 214
        '
        'lblCodigoProduto
        '
        Me.lblCodigoProduto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodigoProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodigoProduto.Location = New System.Drawing.Point(9, 332)
        Me.lblCodigoProduto.Name = "lblCodigoProduto"
        Me.lblCodigoProduto.Size = New System.Drawing.Size(63, 23)
        Me.lblCodigoProduto.TabIndex = 213
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Location = New System.Drawing.Point(612, 314)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(91, 13)
        Me.Label11.TabIndex = 212
        Me.Label11.Text = "Unitário:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEstoqueAtual
        '
        Me.lblEstoqueAtual.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEstoqueAtual.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblEstoqueAtual.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEstoqueAtual.Location = New System.Drawing.Point(548, 314)
        Me.lblEstoqueAtual.Name = "lblEstoqueAtual"
        Me.lblEstoqueAtual.Size = New System.Drawing.Size(61, 13)
        Me.lblEstoqueAtual.TabIndex = 211
        Me.lblEstoqueAtual.Text = "Qtd.:"
        Me.lblEstoqueAtual.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mskQtdProduto
        '
        Me.mskQtdProduto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mskQtdProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskQtdProduto.Location = New System.Drawing.Point(548, 332)
        Me.mskQtdProduto.Name = "mskQtdProduto"
        Me.mskQtdProduto.Size = New System.Drawing.Size(61, 26)
        Me.mskQtdProduto.TabIndex = 216
        Me.mskQtdProduto.Text = "0,00"
        Me.mskQtdProduto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Location = New System.Drawing.Point(9, 313)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(63, 15)
        Me.Label12.TabIndex = 209
        Me.Label12.Text = "Código:"
        '
        'txtPesquisaProduto
        '
        Me.txtPesquisaProduto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPesquisaProduto.BackColor = System.Drawing.SystemColors.Window
        Me.txtPesquisaProduto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPesquisaProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPesquisaProduto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPesquisaProduto.Location = New System.Drawing.Point(9, 290)
        Me.txtPesquisaProduto.MaxLength = 70
        Me.txtPesquisaProduto.Name = "txtPesquisaProduto"
        Me.txtPesquisaProduto.Size = New System.Drawing.Size(474, 20)
        Me.txtPesquisaProduto.TabIndex = 207
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 274)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(396, 13)
        Me.Label8.TabIndex = 206
        Me.Label8.Text = "Informe a descrição ou código interno ou código de barras do produto a pesquisar:"
        '
        'chksucata
        '
        Me.chksucata.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chksucata.AutoSize = True
        Me.chksucata.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chksucata.Location = New System.Drawing.Point(433, 336)
        Me.chksucata.Name = "chksucata"
        Me.chksucata.Size = New System.Drawing.Size(112, 17)
        Me.chksucata.TabIndex = 215
        Me.chksucata.Text = "Reaproveitamento"
        Me.ToolTip1.SetToolTip(Me.chksucata, "Deixe marcado se não quiser usar o estoque desse item")
        Me.chksucata.UseVisualStyleBackColor = True
        '
        'btnAdicionaProduto
        '
        Me.btnAdicionaProduto.BackColor = System.Drawing.SystemColors.Control
        Me.btnAdicionaProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdicionaProduto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdicionaProduto.ImageKey = "adicionar_12x12.png"
        Me.btnAdicionaProduto.ImageList = Me.ImageList1
        Me.btnAdicionaProduto.Location = New System.Drawing.Point(9, 385)
        Me.btnAdicionaProduto.Name = "btnAdicionaProduto"
        Me.btnAdicionaProduto.Size = New System.Drawing.Size(90, 22)
        Me.btnAdicionaProduto.TabIndex = 220
        Me.btnAdicionaProduto.Text = "<F6> Adicionar"
        Me.btnAdicionaProduto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdicionaProduto.UseVisualStyleBackColor = False
        '
        'btnAlteraProduto
        '
        Me.btnAlteraProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlteraProduto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAlteraProduto.ImageKey = "check_24x24.png"
        Me.btnAlteraProduto.ImageList = Me.ImageList1
        Me.btnAlteraProduto.Location = New System.Drawing.Point(294, 385)
        Me.btnAlteraProduto.Name = "btnAlteraProduto"
        Me.btnAlteraProduto.Size = New System.Drawing.Size(90, 22)
        Me.btnAlteraProduto.TabIndex = 222
        Me.btnAlteraProduto.TabStop = False
        Me.btnAlteraProduto.Text = "<F7> Alterar"
        Me.btnAlteraProduto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAlteraProduto.UseVisualStyleBackColor = True
        '
        'RemoveProduto
        '
        Me.RemoveProduto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RemoveProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemoveProduto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RemoveProduto.ImageKey = "Remove_24x24.png"
        Me.RemoveProduto.ImageList = Me.ImageList1
        Me.RemoveProduto.Location = New System.Drawing.Point(613, 385)
        Me.RemoveProduto.Name = "RemoveProduto"
        Me.RemoveProduto.Size = New System.Drawing.Size(90, 22)
        Me.RemoveProduto.TabIndex = 221
        Me.RemoveProduto.TabStop = False
        Me.RemoveProduto.Text = "<F8> Remover"
        Me.RemoveProduto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RemoveProduto.UseVisualStyleBackColor = True
        '
        'btnPesquisaProduto
        '
        Me.btnPesquisaProduto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPesquisaProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesquisaProduto.ImageKey = "procurar_24x24.png"
        Me.btnPesquisaProduto.ImageList = Me.ImageList1
        Me.btnPesquisaProduto.Location = New System.Drawing.Point(489, 288)
        Me.btnPesquisaProduto.Name = "btnPesquisaProduto"
        Me.btnPesquisaProduto.Size = New System.Drawing.Size(25, 22)
        Me.btnPesquisaProduto.TabIndex = 208
        Me.btnPesquisaProduto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPesquisaProduto.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageKey = "procurar_24x24.png"
        Me.Button1.ImageList = Me.ImageList1
        Me.Button1.Location = New System.Drawing.Point(676, 50)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(26, 22)
        Me.Button1.TabIndex = 205
        Me.Button1.TabStop = False
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(594, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 13)
        Me.Label4.TabIndex = 203
        Me.Label4.Text = "Cód. Serviço padrão:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIdCodServico
        '
        Me.txtIdCodServico.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIdCodServico.Location = New System.Drawing.Point(597, 51)
        Me.txtIdCodServico.Name = "txtIdCodServico"
        Me.txtIdCodServico.Size = New System.Drawing.Size(74, 20)
        Me.txtIdCodServico.TabIndex = 204
        '
        'lblIdDefeito
        '
        Me.lblIdDefeito.BackColor = System.Drawing.Color.Transparent
        Me.lblIdDefeito.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIdDefeito.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdDefeito.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblIdDefeito.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIdDefeito.ImageKey = "(none)"
        Me.lblIdDefeito.Location = New System.Drawing.Point(668, 133)
        Me.lblIdDefeito.Name = "lblIdDefeito"
        Me.lblIdDefeito.Size = New System.Drawing.Size(33, 14)
        Me.lblIdDefeito.TabIndex = 202
        Me.lblIdDefeito.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkConcluso
        '
        Me.chkConcluso.AutoSize = True
        Me.chkConcluso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConcluso.Location = New System.Drawing.Point(549, 257)
        Me.chkConcluso.Name = "chkConcluso"
        Me.chkConcluso.Size = New System.Drawing.Size(145, 19)
        Me.chkConcluso.TabIndex = 93
        Me.chkConcluso.Text = "Orçamento Concluído"
        Me.chkConcluso.UseVisualStyleBackColor = True
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(6, 133)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(85, 13)
        Me.Label96.TabIndex = 200
        Me.Label96.Text = "Solução padrão:"
        '
        'cboIdDefeito
        '
        Me.cboIdDefeito.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboIdDefeito.FormattingEnabled = True
        Me.cboIdDefeito.Location = New System.Drawing.Point(9, 148)
        Me.cboIdDefeito.Name = "cboIdDefeito"
        Me.cboIdDefeito.Size = New System.Drawing.Size(692, 21)
        Me.cboIdDefeito.TabIndex = 201
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 76)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(187, 13)
        Me.Label21.TabIndex = 198
        Me.Label21.Text = "Defeito informado/Serviço a executar:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdescdefeito
        '
        Me.txtdescdefeito.Location = New System.Drawing.Point(9, 92)
        Me.txtdescdefeito.MaxLength = 1024
        Me.txtdescdefeito.Multiline = True
        Me.txtdescdefeito.Name = "txtdescdefeito"
        Me.txtdescdefeito.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtdescdefeito.Size = New System.Drawing.Size(693, 37)
        Me.txtdescdefeito.TabIndex = 199
        '
        'lblItem
        '
        Me.lblItem.BackColor = System.Drawing.Color.Transparent
        Me.lblItem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblItem.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblItem.ImageKey = "(none)"
        Me.lblItem.Location = New System.Drawing.Point(472, 240)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(33, 14)
        Me.lblItem.TabIndex = 197
        Me.lblItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblItem.Visible = False
        '
        'lblCodUnd
        '
        Me.lblCodUnd.BackColor = System.Drawing.Color.Transparent
        Me.lblCodUnd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodUnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodUnd.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodUnd.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodUnd.ImageKey = "(none)"
        Me.lblCodUnd.Location = New System.Drawing.Point(433, 240)
        Me.lblCodUnd.Name = "lblCodUnd"
        Me.lblCodUnd.Size = New System.Drawing.Size(33, 14)
        Me.lblCodUnd.TabIndex = 196
        Me.lblCodUnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCodUnd.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 174)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 13)
        Me.Label1.TabIndex = 192
        Me.Label1.Text = "Descrição do Serviço:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdescsolucao
        '
        Me.txtdescsolucao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtdescsolucao.Location = New System.Drawing.Point(9, 190)
        Me.txtdescsolucao.MaxLength = 1024
        Me.txtdescsolucao.Multiline = True
        Me.txtdescsolucao.Name = "txtdescsolucao"
        Me.txtdescsolucao.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtdescsolucao.Size = New System.Drawing.Size(593, 46)
        Me.txtdescsolucao.TabIndex = 193
        '
        'mskValor
        '
        Me.mskValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskValor.Location = New System.Drawing.Point(612, 190)
        Me.mskValor.Name = "mskValor"
        Me.mskValor.Size = New System.Drawing.Size(90, 26)
        Me.mskValor.TabIndex = 195
        Me.mskValor.Text = "0,00"
        Me.mskValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskValor.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(611, 176)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 13)
        Me.Label6.TabIndex = 194
        Me.Label6.Text = "Valor Serviço R$:"
        '
        'mskdata
        '
        Me.mskdata.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mskdata.Location = New System.Drawing.Point(396, 51)
        Me.mskdata.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.mskdata.MinDate = New Date(1995, 1, 1, 0, 0, 0, 0)
        Me.mskdata.Name = "mskdata"
        Me.mskdata.Size = New System.Drawing.Size(86, 20)
        Me.mskdata.TabIndex = 191
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(393, 36)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(33, 13)
        Me.Label39.TabIndex = 190
        Me.Label39.Text = "Data:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(6, 35)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(109, 13)
        Me.Label42.TabIndex = 188
        Me.Label42.Text = "Técnico responsável:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblcodtecnico
        '
        Me.lblcodtecnico.BackColor = System.Drawing.Color.Transparent
        Me.lblcodtecnico.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcodtecnico.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodtecnico.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblcodtecnico.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblcodtecnico.ImageKey = "(none)"
        Me.lblcodtecnico.Location = New System.Drawing.Point(357, 34)
        Me.lblcodtecnico.Name = "lblcodtecnico"
        Me.lblcodtecnico.Size = New System.Drawing.Size(33, 14)
        Me.lblcodtecnico.TabIndex = 187
        Me.lblcodtecnico.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbocodtecnico
        '
        Me.cbocodtecnico.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbocodtecnico.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbocodtecnico.FormattingEnabled = True
        Me.cbocodtecnico.Location = New System.Drawing.Point(9, 50)
        Me.cbocodtecnico.Name = "cbocodtecnico"
        Me.cbocodtecnico.Size = New System.Drawing.Size(381, 21)
        Me.cbocodtecnico.TabIndex = 189
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblTotalOrcamento)
        Me.GroupBox2.Controls.Add(Me.lblValorServicos)
        Me.GroupBox2.Controls.Add(Me.lblValorPecas)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.lblTotalGeral)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.lbladiantamento)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.mskAcrescimoServ)
        Me.GroupBox2.Controls.Add(Me.mskDescontoServ)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.lblPercAcrescimoServ)
        Me.GroupBox2.Controls.Add(Me.lblPercDescontoServ)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.mskPrazoPgDias)
        Me.GroupBox2.Controls.Add(Me.mskAcrescimoPg)
        Me.GroupBox2.Controls.Add(Me.mskDescontoPg)
        Me.GroupBox2.Controls.Add(Me.lblPrazoMaximoPg)
        Me.GroupBox2.Controls.Add(Me.lblPercAcrescimoPg)
        Me.GroupBox2.Controls.Add(Me.lblPercDescontoPg)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.lblCodCondicaoPg)
        Me.GroupBox2.Controls.Add(Me.cboCodCondicaoPagamento)
        Me.GroupBox2.Location = New System.Drawing.Point(741, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(367, 444)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "[ Condição para pagamento ]"
        '
        'lblTotalOrcamento
        '
        Me.lblTotalOrcamento.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalOrcamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalOrcamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalOrcamento.Location = New System.Drawing.Point(83, 390)
        Me.lblTotalOrcamento.Name = "lblTotalOrcamento"
        Me.lblTotalOrcamento.Size = New System.Drawing.Size(30, 16)
        Me.lblTotalOrcamento.TabIndex = 217
        Me.lblTotalOrcamento.Text = "0,00"
        Me.lblTotalOrcamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotalOrcamento.Visible = False
        '
        'lblValorServicos
        '
        Me.lblValorServicos.BackColor = System.Drawing.Color.Transparent
        Me.lblValorServicos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblValorServicos.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorServicos.Location = New System.Drawing.Point(47, 391)
        Me.lblValorServicos.Name = "lblValorServicos"
        Me.lblValorServicos.Size = New System.Drawing.Size(30, 13)
        Me.lblValorServicos.TabIndex = 216
        Me.lblValorServicos.Text = "0,00"
        Me.lblValorServicos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblValorServicos.Visible = False
        '
        'lblValorPecas
        '
        Me.lblValorPecas.BackColor = System.Drawing.Color.Transparent
        Me.lblValorPecas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblValorPecas.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorPecas.Location = New System.Drawing.Point(11, 391)
        Me.lblValorPecas.Name = "lblValorPecas"
        Me.lblValorPecas.Size = New System.Drawing.Size(30, 14)
        Me.lblValorPecas.TabIndex = 215
        Me.lblValorPecas.Text = "0,00"
        Me.lblValorPecas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblValorPecas.Visible = False
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(1, 404)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(119, 30)
        Me.Label31.TabIndex = 213
        Me.Label31.Text = "Total Geral:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalGeral
        '
        Me.lblTotalGeral.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTotalGeral.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalGeral.Location = New System.Drawing.Point(124, 400)
        Me.lblTotalGeral.Name = "lblTotalGeral"
        Me.lblTotalGeral.Size = New System.Drawing.Size(243, 38)
        Me.lblTotalGeral.TabIndex = 214
        Me.lblTotalGeral.Text = "0,00"
        Me.lblTotalGeral.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(1, 325)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 30)
        Me.Label13.TabIndex = 212
        Me.Label13.Text = "Acréscimo:"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(0, 289)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(105, 30)
        Me.Label14.TabIndex = 211
        Me.Label14.Text = "Desconto:"
        '
        'lbladiantamento
        '
        Me.lbladiantamento.BackColor = System.Drawing.Color.Transparent
        Me.lbladiantamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbladiantamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbladiantamento.Location = New System.Drawing.Point(241, 359)
        Me.lbladiantamento.Name = "lbladiantamento"
        Me.lbladiantamento.Size = New System.Drawing.Size(118, 35)
        Me.lbladiantamento.TabIndex = 210
        Me.lbladiantamento.Text = "0,00"
        Me.lbladiantamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(2, 361)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(131, 30)
        Me.Label36.TabIndex = 209
        Me.Label36.Text = "Adiantamento:"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label33.Location = New System.Drawing.Point(241, 260)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(117, 19)
        Me.Label33.TabIndex = 207
        Me.Label33.Text = "%"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label34.Location = New System.Drawing.Point(117, 260)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(117, 19)
        Me.Label34.TabIndex = 206
        Me.Label34.Text = "R$"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mskAcrescimoServ
        '
        Me.mskAcrescimoServ.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskAcrescimoServ.Location = New System.Drawing.Point(116, 320)
        Me.mskAcrescimoServ.Name = "mskAcrescimoServ"
        Me.mskAcrescimoServ.Size = New System.Drawing.Size(117, 35)
        Me.mskAcrescimoServ.TabIndex = 203
        Me.mskAcrescimoServ.Text = "0,00"
        Me.mskAcrescimoServ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskAcrescimoServ.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskDescontoServ
        '
        Me.mskDescontoServ.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDescontoServ.Location = New System.Drawing.Point(116, 282)
        Me.mskDescontoServ.Name = "mskDescontoServ"
        Me.mskDescontoServ.Size = New System.Drawing.Size(117, 35)
        Me.mskDescontoServ.TabIndex = 201
        Me.mskDescontoServ.Text = "0,00"
        Me.mskDescontoServ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskDescontoServ.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(5, 233)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(354, 23)
        Me.Label29.TabIndex = 205
        Me.Label29.Text = "Serviços"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPercAcrescimoServ
        '
        Me.lblPercAcrescimoServ.BackColor = System.Drawing.Color.Transparent
        Me.lblPercAcrescimoServ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPercAcrescimoServ.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercAcrescimoServ.Location = New System.Drawing.Point(241, 320)
        Me.lblPercAcrescimoServ.Name = "lblPercAcrescimoServ"
        Me.lblPercAcrescimoServ.Size = New System.Drawing.Size(117, 35)
        Me.lblPercAcrescimoServ.TabIndex = 204
        Me.lblPercAcrescimoServ.Text = "0,00"
        Me.lblPercAcrescimoServ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPercDescontoServ
        '
        Me.lblPercDescontoServ.BackColor = System.Drawing.Color.Transparent
        Me.lblPercDescontoServ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPercDescontoServ.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercDescontoServ.Location = New System.Drawing.Point(241, 282)
        Me.lblPercDescontoServ.Name = "lblPercDescontoServ"
        Me.lblPercDescontoServ.Size = New System.Drawing.Size(117, 35)
        Me.lblPercDescontoServ.TabIndex = 202
        Me.lblPercDescontoServ.Text = "0,00"
        Me.lblPercDescontoServ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label32.Location = New System.Drawing.Point(242, 131)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(117, 19)
        Me.Label32.TabIndex = 193
        Me.Label32.Text = "%"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label30.Location = New System.Drawing.Point(118, 131)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(117, 19)
        Me.Label30.TabIndex = 192
        Me.Label30.Text = "R$"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label28.Location = New System.Drawing.Point(6, 107)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(354, 22)
        Me.Label28.TabIndex = 191
        Me.Label28.Text = "Peças/Produtos"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(7, 65)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(87, 30)
        Me.Label24.TabIndex = 187
        Me.Label24.Text = "Prazo:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(196, 68)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 24)
        Me.Label20.TabIndex = 189
        Me.Label20.Text = "dias"
        '
        'mskPrazoPgDias
        '
        Me.mskPrazoPgDias.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskPrazoPgDias.Location = New System.Drawing.Point(123, 63)
        Me.mskPrazoPgDias.Mask = "00000"
        Me.mskPrazoPgDias.Name = "mskPrazoPgDias"
        Me.mskPrazoPgDias.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskPrazoPgDias.Size = New System.Drawing.Size(67, 35)
        Me.mskPrazoPgDias.TabIndex = 188
        Me.mskPrazoPgDias.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskPrazoPgDias.ValidatingType = GetType(Integer)
        '
        'mskAcrescimoPg
        '
        Me.mskAcrescimoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskAcrescimoPg.Location = New System.Drawing.Point(118, 191)
        Me.mskAcrescimoPg.Name = "mskAcrescimoPg"
        Me.mskAcrescimoPg.Size = New System.Drawing.Size(117, 35)
        Me.mskAcrescimoPg.TabIndex = 185
        Me.mskAcrescimoPg.Text = "0,00"
        Me.mskAcrescimoPg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskAcrescimoPg.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskDescontoPg
        '
        Me.mskDescontoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDescontoPg.Location = New System.Drawing.Point(118, 153)
        Me.mskDescontoPg.Name = "mskDescontoPg"
        Me.mskDescontoPg.Size = New System.Drawing.Size(117, 35)
        Me.mskDescontoPg.TabIndex = 182
        Me.mskDescontoPg.Text = "0,00"
        Me.mskDescontoPg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskDescontoPg.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblPrazoMaximoPg
        '
        Me.lblPrazoMaximoPg.BackColor = System.Drawing.Color.Transparent
        Me.lblPrazoMaximoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPrazoMaximoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrazoMaximoPg.Location = New System.Drawing.Point(247, 67)
        Me.lblPrazoMaximoPg.Name = "lblPrazoMaximoPg"
        Me.lblPrazoMaximoPg.Size = New System.Drawing.Size(112, 27)
        Me.lblPrazoMaximoPg.TabIndex = 190
        Me.lblPrazoMaximoPg.Text = "10/12/2010"
        Me.lblPrazoMaximoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPercAcrescimoPg
        '
        Me.lblPercAcrescimoPg.BackColor = System.Drawing.Color.Transparent
        Me.lblPercAcrescimoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPercAcrescimoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercAcrescimoPg.Location = New System.Drawing.Point(242, 191)
        Me.lblPercAcrescimoPg.Name = "lblPercAcrescimoPg"
        Me.lblPercAcrescimoPg.Size = New System.Drawing.Size(117, 35)
        Me.lblPercAcrescimoPg.TabIndex = 186
        Me.lblPercAcrescimoPg.Text = "0,00"
        Me.lblPercAcrescimoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPercDescontoPg
        '
        Me.lblPercDescontoPg.BackColor = System.Drawing.Color.Transparent
        Me.lblPercDescontoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPercDescontoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercDescontoPg.Location = New System.Drawing.Point(242, 153)
        Me.lblPercDescontoPg.Name = "lblPercDescontoPg"
        Me.lblPercDescontoPg.Size = New System.Drawing.Size(117, 35)
        Me.lblPercDescontoPg.TabIndex = 183
        Me.lblPercDescontoPg.Text = "0,00"
        Me.lblPercDescontoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(9, 193)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(117, 30)
        Me.Label18.TabIndex = 184
        Me.Label18.Text = "Acréscimo:"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 157)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(117, 30)
        Me.Label19.TabIndex = 181
        Me.Label19.Text = "Desconto:"
        '
        'lblCodCondicaoPg
        '
        Me.lblCodCondicaoPg.BackColor = System.Drawing.Color.Transparent
        Me.lblCodCondicaoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodCondicaoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodCondicaoPg.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodCondicaoPg.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodCondicaoPg.ImageKey = "(none)"
        Me.lblCodCondicaoPg.Location = New System.Drawing.Point(6, 136)
        Me.lblCodCondicaoPg.Name = "lblCodCondicaoPg"
        Me.lblCodCondicaoPg.Size = New System.Drawing.Size(33, 14)
        Me.lblCodCondicaoPg.TabIndex = 95
        Me.lblCodCondicaoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCodCondicaoPagamento
        '
        Me.cboCodCondicaoPagamento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCodCondicaoPagamento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCodCondicaoPagamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCodCondicaoPagamento.FormattingEnabled = True
        Me.cboCodCondicaoPagamento.Location = New System.Drawing.Point(6, 24)
        Me.cboCodCondicaoPagamento.Name = "cboCodCondicaoPagamento"
        Me.cboCodCondicaoPagamento.Size = New System.Drawing.Size(354, 32)
        Me.cboCodCondicaoPagamento.TabIndex = 94
        '
        'lblgarantia
        '
        Me.lblgarantia.BackColor = System.Drawing.Color.Transparent
        Me.lblgarantia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblgarantia.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblgarantia.ForeColor = System.Drawing.Color.Red
        Me.lblgarantia.Location = New System.Drawing.Point(824, 454)
        Me.lblgarantia.Name = "lblgarantia"
        Me.lblgarantia.Size = New System.Drawing.Size(246, 30)
        Me.lblgarantia.TabIndex = 208
        Me.lblgarantia.Text = "** GARANTIA **"
        Me.lblgarantia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblgarantia.Visible = False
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
        Me.ImageList2.Images.SetKeyName(9, "Document.png")
        Me.ImageList2.Images.SetKeyName(10, "Mail_32x32.png")
        '
        'btnImprimir
        '
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImprimir.ImageKey = "imprimir1.png"
        Me.btnImprimir.ImageList = Me.ImageList2
        Me.btnImprimir.Location = New System.Drawing.Point(809, 487)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(62, 39)
        Me.btnImprimir.TabIndex = 202
        Me.btnImprimir.TabStop = False
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImprimir.UseVisualStyleBackColor = True
        '
        'chkCupom
        '
        Me.chkCupom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkCupom.AutoSize = True
        Me.chkCupom.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCupom.Location = New System.Drawing.Point(810, 526)
        Me.chkCupom.Name = "chkCupom"
        Me.chkCupom.Size = New System.Drawing.Size(59, 17)
        Me.chkCupom.TabIndex = 203
        Me.chkCupom.Text = "Cupom"
        Me.chkCupom.UseVisualStyleBackColor = True
        '
        'btnEmail
        '
        Me.btnEmail.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEmail.ImageKey = "Mail_32x32.png"
        Me.btnEmail.ImageList = Me.ImageList2
        Me.btnEmail.Location = New System.Drawing.Point(877, 487)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(62, 51)
        Me.btnEmail.TabIndex = 204
        Me.btnEmail.TabStop = False
        Me.btnEmail.Text = "E-mail"
        Me.btnEmail.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEmail.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.ImageKey = "Shutdown.ico"
        Me.btnSair.ImageList = Me.ImageList2
        Me.btnSair.Location = New System.Drawing.Point(1046, 487)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(62, 51)
        Me.btnSair.TabIndex = 205
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'cmdExcluir
        '
        Me.cmdExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdExcluir.ImageKey = "Symbol-Delete.ico"
        Me.cmdExcluir.ImageList = Me.ImageList2
        Me.cmdExcluir.Location = New System.Drawing.Point(945, 487)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.Size = New System.Drawing.Size(62, 51)
        Me.cmdExcluir.TabIndex = 206
        Me.cmdExcluir.TabStop = False
        Me.cmdExcluir.Text = "&Excluir"
        Me.cmdExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdExcluir.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'frmOrcamentoServicoRapido
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1119, 543)
        Me.Controls.Add(Me.cmdExcluir)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnEmail)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.chkCupom)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblgarantia)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmOrcamentoServicoRapido"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ordem de Serviço - Orçamento Simples"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dtvProdutos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
