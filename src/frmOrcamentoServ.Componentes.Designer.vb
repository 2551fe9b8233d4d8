Partial Class frmOrcamentoServ
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip1 As ToolStrip

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblgarantia = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblNomeRazao = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LblEquipamento = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lbldefeitoinformado = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblIdOrcamento = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lbladiantamento = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lblvalor_hora = New System.Windows.Forms.Label()
        Me.lblCodCliente = New System.Windows.Forms.Label()
        Me.lblnomecontato = New System.Windows.Forms.Label()
        Me.lblchave = New System.Windows.Forms.Label()
        Me.lblIdLote = New System.Windows.Forms.Label()
        Me.lblaltura = New System.Windows.Forms.Label()
        Me.lblLargura = New System.Windows.Forms.Label()
        Me.lblidprodutovariacao = New System.Windows.Forms.Label()
        Me.lblcodprodutograde = New System.Windows.Forms.Label()
        Me.lblprecocusto = New System.Windows.Forms.Label()
        Me.txtFoto01 = New System.Windows.Forms.TextBox()
        Me.pictureBoxRPT = New System.Windows.Forms.PictureBox()
        Me.picFoto01 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.cbocodtecnico = New System.Windows.Forms.ComboBox()
        Me.lblcodtecnico = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.mskdata = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.mskhorarioinicio = New System.Windows.Forms.MaskedTextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.mskhorariofim = New System.Windows.Forms.MaskedTextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.msktempogasto = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtIdCodServico = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.cboIdDefeito = New System.Windows.Forms.ComboBox()
        Me.lblIdDefeito = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboIdCausa = New System.Windows.Forms.ComboBox()
        Me.LblIdCausa = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboIdSolucao = New System.Windows.Forms.ComboBox()
        Me.lblIdSolucao = New System.Windows.Forms.Label()
        Me.chkpendente = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtdescsolucao = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtobservacao = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.mskQtd = New System.Windows.Forms.MaskedTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.mskunitario = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.mskValor = New System.Windows.Forms.MaskedTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblcustoservico = New System.Windows.Forms.Label()
        Me.btnNovaIntervencao = New System.Windows.Forms.Button()
        Me.btnAdicionaInt = New System.Windows.Forms.Button()
        Me.btnAlteraInt = New System.Windows.Forms.Button()
        Me.btnRemoveInt = New System.Windows.Forms.Button()
        Me.lblidosintervencoes = New System.Windows.Forms.Label()
        Me.dtvIntervencoes = New System.Windows.Forms.DataGridView()
        Me.idosintervencoes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tecnico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tempogasto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unitarioserv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qtdserv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descdefeitoconstatado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descsolucao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.cboidintervencao = New System.Windows.Forms.ComboBox()
        Me.lblintervencao = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPesquisaProduto = New System.Windows.Forms.TextBox()
        Me.btnPesquisaProduto = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblCodigoProduto = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblDescricaoProduto = New System.Windows.Forms.Label()
        Me.lblEstoqueAtual = New System.Windows.Forms.Label()
        Me.lblEan = New System.Windows.Forms.Label()
        Me.lblDescricaoDetalhada = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.mskUnitarioProduto = New System.Windows.Forms.MaskedTextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.mskQtdProduto = New System.Windows.Forms.MaskedTextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.mskprecocusto = New System.Windows.Forms.MaskedTextBox()
        Me.chksucata = New System.Windows.Forms.CheckBox()
        Me.chkestoquereservado = New System.Windows.Forms.CheckBox()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.lblCodUnd = New System.Windows.Forms.Label()
        Me.btnAdicionaProduto = New System.Windows.Forms.Button()
        Me.btnAlteraProduto = New System.Windows.Forms.Button()
        Me.RemoveProduto = New System.Windows.Forms.Button()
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
        Me.idorcamentoservprod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precocusto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cboCodCondicaoPagamento = New System.Windows.Forms.ComboBox()
        Me.lblCodCondicaoPg = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.mskPrazoPgDias = New System.Windows.Forms.MaskedTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblPrazoMaximoPg = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.mskDescontoPg = New System.Windows.Forms.MaskedTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.mskAcrescimoPg = New System.Windows.Forms.MaskedTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.mskDescontoServ = New System.Windows.Forms.MaskedTextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.mskAcrescimoServ = New System.Windows.Forms.MaskedTextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lblDescontoReal = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.lblAcrescimoReal = New System.Windows.Forms.Label()
        Me.chkConcluso = New System.Windows.Forms.CheckBox()
        Me.chkaprovado = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblValorServicos = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblcustoservicos = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblValorPecas = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblcustoprodutos = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lblTotalOrcamento = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblencargosservicos = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblTotalGeral = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblencargosprodutos = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblValorTotalPg = New System.Windows.Forms.Label()
        Me.btnPecas = New System.Windows.Forms.Button()
        Me.dtvProdutosGeral = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.cbostatus = New System.Windows.Forms.ComboBox()
        Me.lblidstatus = New System.Windows.Forms.Label()
        Me.btnAtualizarStatus = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsNew = New System.Windows.Forms.ToolStripButton()
        Me.tsOpen = New System.Windows.Forms.ToolStripButton()
        Me.tsSave = New System.Windows.Forms.ToolStripButton()
        Me.tsSep = New System.Windows.Forms.ToolStripSeparator()
        Me.tsUndo = New System.Windows.Forms.ToolStripButton()
        Me.tsRedo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsCut = New System.Windows.Forms.ToolStripButton()
        Me.tsCopy = New System.Windows.Forms.ToolStripButton()
        Me.tsPaste = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsFont = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsBackColor = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsForecolor = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsFontSelected = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsFontEntireDocument = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsBackcolorSelected = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsBackcolorEntire = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsForecolorSelected = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsForecolorEntire = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnLaudo = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmdAlterar = New System.Windows.Forms.Button()
        Me.cmdExcluir = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdPesquisar = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.chkCupom = New System.Windows.Forms.CheckBox()
        Me.btnEmail = New System.Windows.Forms.Button()
        Me.btnSMS = New System.Windows.Forms.Button()
        Me.btnLog = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ilAbas = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.GroupBox1.Controls.Add(Me.Label69)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.lblStatus)
        Me.GroupBox1.Controls.Add(Me.lblgarantia)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.lblNomeRazao)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.LblEquipamento)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.lbldefeitoinformado)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.lblIdOrcamento)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.lbladiantamento)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.lblvalor_hora)
        Me.GroupBox1.Controls.Add(Me.lblCodCliente)
        Me.GroupBox1.Controls.Add(Me.lblnomecontato)
        Me.GroupBox1.Controls.Add(Me.lblchave)
        Me.GroupBox1.Controls.Add(Me.lblIdLote)
        Me.GroupBox1.Controls.Add(Me.lblaltura)
        Me.GroupBox1.Controls.Add(Me.lblLargura)
        Me.GroupBox1.Controls.Add(Me.lblidprodutovariacao)
        Me.GroupBox1.Controls.Add(Me.lblcodprodutograde)
        Me.GroupBox1.Controls.Add(Me.lblprecocusto)
        Me.GroupBox1.Controls.Add(Me.txtFoto01)
        Me.GroupBox1.Controls.Add(Me.pictureBoxRPT)
        Me.GroupBox1.Controls.Add(Me.picFoto01)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(990, 95)
        Me.Label69.Location = New System.Drawing.Point(8, 14)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(45, 21)
        Me.Label69.Text = "Nº OS:"
        Me.txtCodigo.Location = New System.Drawing.Point(57, 14)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(70, 21)
        Me.txtCodigo.TabIndex = 1
        Me.Button2.Location = New System.Drawing.Point(131, 14)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 24)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Abrir OS"
        Me.Label27.Location = New System.Drawing.Point(205, 14)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(66, 21)
        Me.Label27.Text = "Situação:"
        Me.lblStatus.Location = New System.Drawing.Point(275, 14)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(250, 21)
        Me.lblStatus.Text = ""
        Me.lblStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold)
        Me.lblgarantia.Location = New System.Drawing.Point(529, 14)
        Me.lblgarantia.Name = "lblgarantia"
        Me.lblgarantia.Size = New System.Drawing.Size(100, 21)
        Me.lblgarantia.Text = "** GARANTIA **"
        Me.lblgarantia.Visible = False
        Me.Label10.Location = New System.Drawing.Point(633, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 21)
        Me.Label10.Text = "Cliente:"
        Me.lblNomeRazao.Location = New System.Drawing.Point(696, 14)
        Me.lblNomeRazao.Name = "lblNomeRazao"
        Me.lblNomeRazao.Size = New System.Drawing.Size(260, 21)
        Me.lblNomeRazao.Text = ""
        Me.lblNomeRazao.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label26.Location = New System.Drawing.Point(8, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(86, 21)
        Me.Label26.Text = "Equipamento:"
        Me.LblEquipamento.Location = New System.Drawing.Point(98, 40)
        Me.LblEquipamento.Name = "LblEquipamento"
        Me.LblEquipamento.Size = New System.Drawing.Size(290, 21)
        Me.LblEquipamento.Text = ""
        Me.LblEquipamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Location = New System.Drawing.Point(392, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(128, 21)
        Me.Label13.Text = "Defeito informado:"
        Me.lbldefeitoinformado.Location = New System.Drawing.Point(524, 40)
        Me.lbldefeitoinformado.Name = "lbldefeitoinformado"
        Me.lbldefeitoinformado.Size = New System.Drawing.Size(380, 21)
        Me.lbldefeitoinformado.Text = ""
        Me.lbldefeitoinformado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Button3.Location = New System.Drawing.Point(908, 40)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(45, 24)
        Me.Button3.TabIndex = 12
        Me.Button3.Text = "Usar"
        Me.Label28.Location = New System.Drawing.Point(8, 66)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(93, 21)
        Me.Label28.Text = "Orçamento nº:"
        Me.lblIdOrcamento.Location = New System.Drawing.Point(105, 66)
        Me.lblIdOrcamento.Name = "lblIdOrcamento"
        Me.lblIdOrcamento.Size = New System.Drawing.Size(60, 21)
        Me.lblIdOrcamento.Text = ""
        Me.lblIdOrcamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label36.Location = New System.Drawing.Point(169, 66)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(93, 21)
        Me.Label36.Text = "Adiantamento:"
        Me.lbladiantamento.Location = New System.Drawing.Point(266, 66)
        Me.lbladiantamento.Name = "lbladiantamento"
        Me.lbladiantamento.Size = New System.Drawing.Size(80, 21)
        Me.lbladiantamento.Text = "0,00"
        Me.lbladiantamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label35.Location = New System.Drawing.Point(350, 66)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(79, 21)
        Me.Label35.Text = "Valor hora:"
        Me.lblvalor_hora.Location = New System.Drawing.Point(433, 66)
        Me.lblvalor_hora.Name = "lblvalor_hora"
        Me.lblvalor_hora.Size = New System.Drawing.Size(70, 21)
        Me.lblvalor_hora.Text = ""
        Me.lblvalor_hora.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodCliente.Location = New System.Drawing.Point(507, 66)
        Me.lblCodCliente.Name = "lblCodCliente"
        Me.lblCodCliente.Size = New System.Drawing.Size(10, 21)
        Me.lblCodCliente.Text = ""
        Me.lblCodCliente.Visible = False
        Me.lblnomecontato.Location = New System.Drawing.Point(521, 66)
        Me.lblnomecontato.Name = "lblnomecontato"
        Me.lblnomecontato.Size = New System.Drawing.Size(10, 21)
        Me.lblnomecontato.Text = ""
        Me.lblnomecontato.Visible = False
        Me.lblchave.Location = New System.Drawing.Point(535, 66)
        Me.lblchave.Name = "lblchave"
        Me.lblchave.Size = New System.Drawing.Size(10, 21)
        Me.lblchave.Text = ""
        Me.lblchave.Visible = False
        Me.lblIdLote.Location = New System.Drawing.Point(549, 66)
        Me.lblIdLote.Name = "lblIdLote"
        Me.lblIdLote.Size = New System.Drawing.Size(10, 21)
        Me.lblIdLote.Text = ""
        Me.lblIdLote.Visible = False
        Me.lblaltura.Location = New System.Drawing.Point(563, 66)
        Me.lblaltura.Name = "lblaltura"
        Me.lblaltura.Size = New System.Drawing.Size(10, 21)
        Me.lblaltura.Text = ""
        Me.lblaltura.Visible = False
        Me.lblLargura.Location = New System.Drawing.Point(577, 66)
        Me.lblLargura.Name = "lblLargura"
        Me.lblLargura.Size = New System.Drawing.Size(10, 21)
        Me.lblLargura.Text = ""
        Me.lblLargura.Visible = False
        Me.lblidprodutovariacao.Location = New System.Drawing.Point(591, 66)
        Me.lblidprodutovariacao.Name = "lblidprodutovariacao"
        Me.lblidprodutovariacao.Size = New System.Drawing.Size(10, 21)
        Me.lblidprodutovariacao.Text = ""
        Me.lblidprodutovariacao.Visible = False
        Me.lblcodprodutograde.Location = New System.Drawing.Point(605, 66)
        Me.lblcodprodutograde.Name = "lblcodprodutograde"
        Me.lblcodprodutograde.Size = New System.Drawing.Size(10, 21)
        Me.lblcodprodutograde.Text = ""
        Me.lblcodprodutograde.Visible = False
        Me.lblprecocusto.Location = New System.Drawing.Point(619, 66)
        Me.lblprecocusto.Name = "lblprecocusto"
        Me.lblprecocusto.Size = New System.Drawing.Size(10, 21)
        Me.lblprecocusto.Text = ""
        Me.lblprecocusto.Visible = False
        Me.txtFoto01.Location = New System.Drawing.Point(633, 66)
        Me.txtFoto01.Name = "txtFoto01"
        Me.txtFoto01.Size = New System.Drawing.Size(10, 21)
        Me.txtFoto01.TabIndex = 28
        Me.txtFoto01.Visible = False
        Me.pictureBoxRPT.Location = New System.Drawing.Point(647, 66)
        Me.pictureBoxRPT.Name = "pictureBoxRPT"
        Me.pictureBoxRPT.Size = New System.Drawing.Size(10, 21)
        Me.pictureBoxRPT.Visible = False
        Me.picFoto01.Location = New System.Drawing.Point(880, 10)
        Me.picFoto01.Name = "picFoto01"
        Me.picFoto01.Size = New System.Drawing.Size(50, 78)
        Me.picFoto01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFoto01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(934, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 78)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(5, 96)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(990, 470)
        Me.TabControl1.TabIndex = 1
        Me.TabPage1.Controls.Add(Me.Label42)
        Me.TabPage1.Controls.Add(Me.cbocodtecnico)
        Me.TabPage1.Controls.Add(Me.lblcodtecnico)
        Me.TabPage1.Controls.Add(Me.Label39)
        Me.TabPage1.Controls.Add(Me.mskdata)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.mskhorarioinicio)
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.mskhorariofim)
        Me.TabPage1.Controls.Add(Me.Label38)
        Me.TabPage1.Controls.Add(Me.msktempogasto)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtIdCodServico)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.Label96)
        Me.TabPage1.Controls.Add(Me.cboIdDefeito)
        Me.TabPage1.Controls.Add(Me.lblIdDefeito)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.cboIdCausa)
        Me.TabPage1.Controls.Add(Me.LblIdCausa)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.cboIdSolucao)
        Me.TabPage1.Controls.Add(Me.lblIdSolucao)
        Me.TabPage1.Controls.Add(Me.chkpendente)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtdescsolucao)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.txtobservacao)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.mskQtd)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.mskunitario)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.mskValor)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.lblcustoservico)
        Me.TabPage1.Controls.Add(Me.btnNovaIntervencao)
        Me.TabPage1.Controls.Add(Me.btnAdicionaInt)
        Me.TabPage1.Controls.Add(Me.btnAlteraInt)
        Me.TabPage1.Controls.Add(Me.btnRemoveInt)
        Me.TabPage1.Controls.Add(Me.lblidosintervencoes)
        Me.TabPage1.Controls.Add(Me.dtvIntervencoes)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "1 - Intervenções/Serviços"
        Me.TabPage2.Controls.Add(Me.Label44)
        Me.TabPage2.Controls.Add(Me.cboidintervencao)
        Me.TabPage2.Controls.Add(Me.lblintervencao)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.txtPesquisaProduto)
        Me.TabPage2.Controls.Add(Me.btnPesquisaProduto)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.lblCodigoProduto)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.lblDescricaoProduto)
        Me.TabPage2.Controls.Add(Me.lblEstoqueAtual)
        Me.TabPage2.Controls.Add(Me.lblEan)
        Me.TabPage2.Controls.Add(Me.lblDescricaoDetalhada)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.mskUnitarioProduto)
        Me.TabPage2.Controls.Add(Me.Label45)
        Me.TabPage2.Controls.Add(Me.mskQtdProduto)
        Me.TabPage2.Controls.Add(Me.Label46)
        Me.TabPage2.Controls.Add(Me.mskprecocusto)
        Me.TabPage2.Controls.Add(Me.chksucata)
        Me.TabPage2.Controls.Add(Me.chkestoquereservado)
        Me.TabPage2.Controls.Add(Me.lblItem)
        Me.TabPage2.Controls.Add(Me.lblCodUnd)
        Me.TabPage2.Controls.Add(Me.btnAdicionaProduto)
        Me.TabPage2.Controls.Add(Me.btnAlteraProduto)
        Me.TabPage2.Controls.Add(Me.RemoveProduto)
        Me.TabPage2.Controls.Add(Me.dtvProdutos)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "2 - Peças/Produtos"
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Controls.Add(Me.btnPecas)
        Me.TabPage3.Controls.Add(Me.dtvProdutosGeral)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "3 - Valores e Condições para pagamento"
        Me.TabPage4.Controls.Add(Me.Label57)
        Me.TabPage4.Controls.Add(Me.cbostatus)
        Me.TabPage4.Controls.Add(Me.lblidstatus)
        Me.TabPage4.Controls.Add(Me.btnAtualizarStatus)
        Me.TabPage4.Controls.Add(Me.ToolStrip1)
        Me.TabPage4.Controls.Add(Me.btnLaudo)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "4 - Status e laudo"
        Me.Label42.Location = New System.Drawing.Point(8, 8)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(142, 21)
        Me.Label42.Text = "Técnico responsável:"
        Me.cbocodtecnico.Location = New System.Drawing.Point(154, 8)
        Me.cbocodtecnico.Name = "cbocodtecnico"
        Me.cbocodtecnico.Size = New System.Drawing.Size(160, 21)
        Me.cbocodtecnico.TabIndex = 1
        Me.lblcodtecnico.Location = New System.Drawing.Point(318, 8)
        Me.lblcodtecnico.Name = "lblcodtecnico"
        Me.lblcodtecnico.Size = New System.Drawing.Size(10, 21)
        Me.lblcodtecnico.Text = ""
        Me.lblcodtecnico.Visible = False
        Me.Label39.Location = New System.Drawing.Point(332, 8)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(38, 21)
        Me.Label39.Text = "Data:"
        Me.mskdata.Location = New System.Drawing.Point(374, 8)
        Me.mskdata.Name = "mskdata"
        Me.mskdata.Size = New System.Drawing.Size(100, 21)
        Me.mskdata.TabIndex = 4
        Me.mskdata.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Label3.Location = New System.Drawing.Point(478, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 21)
        Me.Label3.Text = "Início:"
        Me.mskhorarioinicio.Location = New System.Drawing.Point(534, 8)
        Me.mskhorarioinicio.Name = "mskhorarioinicio"
        Me.mskhorarioinicio.Size = New System.Drawing.Size(50, 21)
        Me.mskhorarioinicio.TabIndex = 6
        Me.mskhorarioinicio.Mask = "00:00"
        Me.Label37.Location = New System.Drawing.Point(588, 8)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(31, 21)
        Me.Label37.Text = "Fim:"
        Me.mskhorariofim.Location = New System.Drawing.Point(623, 8)
        Me.mskhorariofim.Name = "mskhorariofim"
        Me.mskhorariofim.Size = New System.Drawing.Size(50, 21)
        Me.mskhorariofim.TabIndex = 8
        Me.mskhorariofim.Mask = "00:00"
        Me.Label38.Location = New System.Drawing.Point(677, 8)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(86, 21)
        Me.Label38.Text = "Tempo gasto:"
        Me.msktempogasto.Location = New System.Drawing.Point(767, 8)
        Me.msktempogasto.Name = "msktempogasto"
        Me.msktempogasto.Size = New System.Drawing.Size(50, 21)
        Me.msktempogasto.TabIndex = 10
        Me.msktempogasto.Mask = "00:00"
        Me.Label4.Location = New System.Drawing.Point(8, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(142, 21)
        Me.Label4.Text = "Cód. Serviço padrão:"
        Me.txtIdCodServico.Location = New System.Drawing.Point(154, 34)
        Me.txtIdCodServico.Name = "txtIdCodServico"
        Me.txtIdCodServico.Size = New System.Drawing.Size(60, 21)
        Me.txtIdCodServico.TabIndex = 12
        Me.Button1.Location = New System.Drawing.Point(218, 34)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(28, 24)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "..."
        Me.Label96.Location = New System.Drawing.Point(250, 34)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(135, 21)
        Me.Label96.Text = "Defeito constatado:"
        Me.cboIdDefeito.Location = New System.Drawing.Point(389, 34)
        Me.cboIdDefeito.Name = "cboIdDefeito"
        Me.cboIdDefeito.Size = New System.Drawing.Size(220, 21)
        Me.cboIdDefeito.TabIndex = 15
        Me.lblIdDefeito.Location = New System.Drawing.Point(613, 34)
        Me.lblIdDefeito.Name = "lblIdDefeito"
        Me.lblIdDefeito.Size = New System.Drawing.Size(10, 21)
        Me.lblIdDefeito.Text = ""
        Me.lblIdDefeito.Visible = False
        Me.Label7.Location = New System.Drawing.Point(627, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 21)
        Me.Label7.Text = "Causa:"
        Me.cboIdCausa.Location = New System.Drawing.Point(676, 34)
        Me.cboIdCausa.Name = "cboIdCausa"
        Me.cboIdCausa.Size = New System.Drawing.Size(200, 21)
        Me.cboIdCausa.TabIndex = 18
        Me.LblIdCausa.Location = New System.Drawing.Point(880, 34)
        Me.LblIdCausa.Name = "LblIdCausa"
        Me.LblIdCausa.Size = New System.Drawing.Size(10, 21)
        Me.LblIdCausa.Text = ""
        Me.LblIdCausa.Visible = False
        Me.Label5.Location = New System.Drawing.Point(8, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 21)
        Me.Label5.Text = "Solução:"
        Me.cboIdSolucao.Location = New System.Drawing.Point(127, 60)
        Me.cboIdSolucao.Name = "cboIdSolucao"
        Me.cboIdSolucao.Size = New System.Drawing.Size(280, 21)
        Me.cboIdSolucao.TabIndex = 21
        Me.lblIdSolucao.Location = New System.Drawing.Point(411, 60)
        Me.lblIdSolucao.Name = "lblIdSolucao"
        Me.lblIdSolucao.Size = New System.Drawing.Size(10, 21)
        Me.lblIdSolucao.Text = ""
        Me.lblIdSolucao.Visible = False
        Me.chkpendente.Location = New System.Drawing.Point(425, 60)
        Me.chkpendente.Name = "chkpendente"
        Me.chkpendente.Size = New System.Drawing.Size(130, 21)
        Me.chkpendente.TabIndex = 23
        Me.chkpendente.Text = "Depende de peças"
        Me.Label1.Location = New System.Drawing.Point(8, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 21)
        Me.Label1.Text = "Descrição do serviço:"
        Me.txtdescsolucao.Location = New System.Drawing.Point(160, 86)
        Me.txtdescsolucao.Name = "txtdescsolucao"
        Me.txtdescsolucao.Size = New System.Drawing.Size(560, 50)
        Me.txtdescsolucao.TabIndex = 25
        Me.txtdescsolucao.Multiline = True
        Me.txtdescsolucao.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label22.Location = New System.Drawing.Point(8, 142)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(115, 21)
        Me.Label22.Text = "Observação:"
        Me.txtobservacao.Location = New System.Drawing.Point(127, 142)
        Me.txtobservacao.Name = "txtobservacao"
        Me.txtobservacao.Size = New System.Drawing.Size(560, 36)
        Me.txtobservacao.TabIndex = 27
        Me.txtobservacao.Multiline = True
        Me.txtobservacao.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label2.Location = New System.Drawing.Point(8, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 21)
        Me.Label2.Text = "Quantidade:"
        Me.mskQtd.Location = New System.Drawing.Point(127, 184)
        Me.mskQtd.Name = "mskQtd"
        Me.mskQtd.Size = New System.Drawing.Size(60, 21)
        Me.mskQtd.TabIndex = 29
        Me.mskQtd.Text = "1,00"
        Me.Label16.Location = New System.Drawing.Point(191, 184)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(86, 21)
        Me.Label16.Text = "Unitário R$:"
        Me.mskunitario.Location = New System.Drawing.Point(281, 184)
        Me.mskunitario.Name = "mskunitario"
        Me.mskunitario.Size = New System.Drawing.Size(80, 21)
        Me.mskunitario.TabIndex = 31
        Me.mskunitario.Text = "0,00"
        Me.Label6.Location = New System.Drawing.Point(365, 184)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(121, 21)
        Me.Label6.Text = "Valor serviço R$:"
        Me.mskValor.Location = New System.Drawing.Point(490, 184)
        Me.mskValor.Name = "mskValor"
        Me.mskValor.Size = New System.Drawing.Size(90, 21)
        Me.mskValor.TabIndex = 33
        Me.mskValor.Text = "0,00"
        Me.Label21.Location = New System.Drawing.Point(584, 184)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(66, 21)
        Me.Label21.Text = "Custo R$:"
        Me.lblcustoservico.Location = New System.Drawing.Point(654, 184)
        Me.lblcustoservico.Name = "lblcustoservico"
        Me.lblcustoservico.Size = New System.Drawing.Size(80, 21)
        Me.lblcustoservico.Text = "0,00"
        Me.lblcustoservico.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.btnNovaIntervencao.Location = New System.Drawing.Point(8, 212)
        Me.btnNovaIntervencao.Name = "btnNovaIntervencao"
        Me.btnNovaIntervencao.Size = New System.Drawing.Size(80, 26)
        Me.btnNovaIntervencao.TabIndex = 36
        Me.btnNovaIntervencao.Text = "Nova"
        Me.btnAdicionaInt.Location = New System.Drawing.Point(92, 212)
        Me.btnAdicionaInt.Name = "btnAdicionaInt"
        Me.btnAdicionaInt.Size = New System.Drawing.Size(80, 26)
        Me.btnAdicionaInt.TabIndex = 37
        Me.btnAdicionaInt.Text = "Adicionar"
        Me.btnAlteraInt.Location = New System.Drawing.Point(176, 212)
        Me.btnAlteraInt.Name = "btnAlteraInt"
        Me.btnAlteraInt.Size = New System.Drawing.Size(80, 26)
        Me.btnAlteraInt.TabIndex = 38
        Me.btnAlteraInt.Text = "Alterar"
        Me.btnRemoveInt.Location = New System.Drawing.Point(260, 212)
        Me.btnRemoveInt.Name = "btnRemoveInt"
        Me.btnRemoveInt.Size = New System.Drawing.Size(80, 26)
        Me.btnRemoveInt.TabIndex = 39
        Me.btnRemoveInt.Text = "Remover"
        Me.lblidosintervencoes.Location = New System.Drawing.Point(344, 212)
        Me.lblidosintervencoes.Name = "lblidosintervencoes"
        Me.lblidosintervencoes.Size = New System.Drawing.Size(10, 26)
        Me.lblidosintervencoes.Text = ""
        Me.lblidosintervencoes.Visible = False
        Me.dtvIntervencoes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idosintervencoes, Me.tecnico, Me.tempogasto, Me.data, Me.unitarioserv, Me.qtdserv, Me.valor, Me.descdefeitoconstatado, Me.descsolucao})
        Me.dtvIntervencoes.AllowUserToAddRows = False
        Me.dtvIntervencoes.RowHeadersVisible = False
        Me.dtvIntervencoes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtvIntervencoes.Location = New System.Drawing.Point(8, 246)
        Me.dtvIntervencoes.Name = "dtvIntervencoes"
        Me.dtvIntervencoes.Size = New System.Drawing.Size(960, 190)
        Me.dtvIntervencoes.TabIndex = 41
        Me.idosintervencoes.HeaderText = "Id"
        Me.idosintervencoes.Name = "idosintervencoes"
        Me.idosintervencoes.Width = 50
        Me.tecnico.HeaderText = "Técnico"
        Me.tecnico.Name = "tecnico"
        Me.tecnico.Width = 120
        Me.tempogasto.HeaderText = "Tempo"
        Me.tempogasto.Name = "tempogasto"
        Me.tempogasto.Width = 60
        Me.data.HeaderText = "Data"
        Me.data.Name = "data"
        Me.data.Width = 80
        Me.unitarioserv.HeaderText = "Unitário"
        Me.unitarioserv.Name = "unitarioserv"
        Me.unitarioserv.Width = 80
        Me.qtdserv.HeaderText = "Qtd"
        Me.qtdserv.Name = "qtdserv"
        Me.qtdserv.Width = 50
        Me.valor.HeaderText = "Valor"
        Me.valor.Name = "valor"
        Me.valor.Width = 80
        Me.descdefeitoconstatado.HeaderText = "Defeito constatado"
        Me.descdefeitoconstatado.Name = "descdefeitoconstatado"
        Me.descdefeitoconstatado.Width = 200
        Me.descsolucao.HeaderText = "Solução"
        Me.descsolucao.Name = "descsolucao"
        Me.descsolucao.Width = 230
        Me.Label44.Location = New System.Drawing.Point(8, 8)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(86, 21)
        Me.Label44.Text = "Intervenção:"
        Me.cboidintervencao.Location = New System.Drawing.Point(98, 8)
        Me.cboidintervencao.Name = "cboidintervencao"
        Me.cboidintervencao.Size = New System.Drawing.Size(80, 21)
        Me.cboidintervencao.TabIndex = 1
        Me.cboidintervencao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblintervencao.Location = New System.Drawing.Point(182, 8)
        Me.lblintervencao.Name = "lblintervencao"
        Me.lblintervencao.Size = New System.Drawing.Size(160, 21)
        Me.lblintervencao.Text = ""
        Me.Label8.Location = New System.Drawing.Point(346, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(300, 21)
        Me.Label8.Text = "Produto (descrição, código ou cód. barras):"
        Me.txtPesquisaProduto.Location = New System.Drawing.Point(650, 8)
        Me.txtPesquisaProduto.Name = "txtPesquisaProduto"
        Me.txtPesquisaProduto.Size = New System.Drawing.Size(250, 21)
        Me.txtPesquisaProduto.TabIndex = 4
        Me.btnPesquisaProduto.Location = New System.Drawing.Point(904, 8)
        Me.btnPesquisaProduto.Name = "btnPesquisaProduto"
        Me.btnPesquisaProduto.Size = New System.Drawing.Size(75, 24)
        Me.btnPesquisaProduto.TabIndex = 5
        Me.btnPesquisaProduto.Text = "Pesquisar"
        Me.Label12.Location = New System.Drawing.Point(8, 34)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 21)
        Me.Label12.Text = "Código:"
        Me.lblCodigoProduto.Location = New System.Drawing.Point(92, 34)
        Me.lblCodigoProduto.Name = "lblCodigoProduto"
        Me.lblCodigoProduto.Size = New System.Drawing.Size(60, 21)
        Me.lblCodigoProduto.Text = ""
        Me.lblCodigoProduto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(156, 34)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 21)
        Me.Label9.Text = "Produto:"
        Me.lblDescricaoProduto.Location = New System.Drawing.Point(219, 34)
        Me.lblDescricaoProduto.Name = "lblDescricaoProduto"
        Me.lblDescricaoProduto.Size = New System.Drawing.Size(330, 21)
        Me.lblDescricaoProduto.Text = ""
        Me.lblDescricaoProduto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEstoqueAtual.Location = New System.Drawing.Point(553, 34)
        Me.lblEstoqueAtual.Name = "lblEstoqueAtual"
        Me.lblEstoqueAtual.Size = New System.Drawing.Size(110, 21)
        Me.lblEstoqueAtual.Text = "Qtd.:"
        Me.lblEan.Location = New System.Drawing.Point(667, 34)
        Me.lblEan.Name = "lblEan"
        Me.lblEan.Size = New System.Drawing.Size(120, 21)
        Me.lblEan.Text = ""
        Me.lblEan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDescricaoDetalhada.Location = New System.Drawing.Point(92, 60)
        Me.lblDescricaoDetalhada.Name = "lblDescricaoDetalhada"
        Me.lblDescricaoDetalhada.Size = New System.Drawing.Size(600, 21)
        Me.lblDescricaoDetalhada.Text = ""
        Me.lblDescricaoDetalhada.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Location = New System.Drawing.Point(8, 86)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 21)
        Me.Label11.Text = "Unitário R$:"
        Me.mskUnitarioProduto.Location = New System.Drawing.Point(98, 86)
        Me.mskUnitarioProduto.Name = "mskUnitarioProduto"
        Me.mskUnitarioProduto.Size = New System.Drawing.Size(80, 21)
        Me.mskUnitarioProduto.TabIndex = 14
        Me.mskUnitarioProduto.Text = "0,00"
        Me.Label45.Location = New System.Drawing.Point(182, 86)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(38, 21)
        Me.Label45.Text = "Qtd.:"
        Me.mskQtdProduto.Location = New System.Drawing.Point(224, 86)
        Me.mskQtdProduto.Name = "mskQtdProduto"
        Me.mskQtdProduto.Size = New System.Drawing.Size(70, 21)
        Me.mskQtdProduto.TabIndex = 16
        Me.mskQtdProduto.Text = "0,00"
        Me.Label46.Location = New System.Drawing.Point(298, 86)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(66, 21)
        Me.Label46.Text = "Custo R$:"
        Me.mskprecocusto.Location = New System.Drawing.Point(368, 86)
        Me.mskprecocusto.Name = "mskprecocusto"
        Me.mskprecocusto.Size = New System.Drawing.Size(80, 21)
        Me.mskprecocusto.TabIndex = 18
        Me.mskprecocusto.Text = "0,00"
        Me.chksucata.Location = New System.Drawing.Point(452, 86)
        Me.chksucata.Name = "chksucata"
        Me.chksucata.Size = New System.Drawing.Size(130, 21)
        Me.chksucata.TabIndex = 19
        Me.chksucata.Text = "Reaproveitamento"
        Me.chkestoquereservado.Location = New System.Drawing.Point(586, 86)
        Me.chkestoquereservado.Name = "chkestoquereservado"
        Me.chkestoquereservado.Size = New System.Drawing.Size(123, 21)
        Me.chkestoquereservado.TabIndex = 20
        Me.chkestoquereservado.Text = "Peça em estoque"
        Me.lblItem.Location = New System.Drawing.Point(713, 86)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(10, 21)
        Me.lblItem.Text = ""
        Me.lblItem.Visible = False
        Me.lblCodUnd.Location = New System.Drawing.Point(727, 86)
        Me.lblCodUnd.Name = "lblCodUnd"
        Me.lblCodUnd.Size = New System.Drawing.Size(10, 21)
        Me.lblCodUnd.Text = ""
        Me.lblCodUnd.Visible = False
        Me.btnAdicionaProduto.Location = New System.Drawing.Point(8, 114)
        Me.btnAdicionaProduto.Name = "btnAdicionaProduto"
        Me.btnAdicionaProduto.Size = New System.Drawing.Size(100, 26)
        Me.btnAdicionaProduto.TabIndex = 23
        Me.btnAdicionaProduto.Text = "<F2> Adicionar"
        Me.btnAlteraProduto.Location = New System.Drawing.Point(112, 114)
        Me.btnAlteraProduto.Name = "btnAlteraProduto"
        Me.btnAlteraProduto.Size = New System.Drawing.Size(100, 26)
        Me.btnAlteraProduto.TabIndex = 24
        Me.btnAlteraProduto.Text = "<F3> Alterar"
        Me.RemoveProduto.Location = New System.Drawing.Point(216, 114)
        Me.RemoveProduto.Name = "RemoveProduto"
        Me.RemoveProduto.Size = New System.Drawing.Size(100, 26)
        Me.RemoveProduto.TabIndex = 25
        Me.RemoveProduto.Text = "<F4> Remover"
        Me.dtvProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.item, Me.descricao, Me.qtd, Me.und, Me.unitario, Me.total, Me.codproduto, Me.codigodebarras, Me.descricaoamp, Me.undvenda, Me.sucata, Me.foto01, Me.idorcamentoservprod, Me.precocusto})
        Me.dtvProdutos.AllowUserToAddRows = False
        Me.dtvProdutos.RowHeadersVisible = False
        Me.dtvProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtvProdutos.Location = New System.Drawing.Point(8, 148)
        Me.dtvProdutos.Name = "dtvProdutos"
        Me.dtvProdutos.Size = New System.Drawing.Size(960, 288)
        Me.dtvProdutos.TabIndex = 26
        Me.item.HeaderText = "Item"
        Me.item.Name = "item"
        Me.item.Width = 40
        Me.descricao.HeaderText = "Descrição"
        Me.descricao.Name = "descricao"
        Me.descricao.Width = 300
        Me.qtd.HeaderText = "Qtd"
        Me.qtd.Name = "qtd"
        Me.qtd.Width = 60
        Me.und.HeaderText = "Und"
        Me.und.Name = "und"
        Me.und.Width = 40
        Me.unitario.HeaderText = "Unitário"
        Me.unitario.Name = "unitario"
        Me.unitario.Width = 80
        Me.total.HeaderText = "Total"
        Me.total.Name = "total"
        Me.total.Width = 80
        Me.codproduto.HeaderText = "Código"
        Me.codproduto.Name = "codproduto"
        Me.codproduto.Width = 60
        Me.codigodebarras.HeaderText = "Cód. barras"
        Me.codigodebarras.Name = "codigodebarras"
        Me.codigodebarras.Width = 100
        Me.descricaoamp.HeaderText = "Descrição ampliada"
        Me.descricaoamp.Name = "descricaoamp"
        Me.descricaoamp.Width = 80
        Me.descricaoamp.Visible = False
        Me.undvenda.HeaderText = "Und. venda"
        Me.undvenda.Name = "undvenda"
        Me.undvenda.Width = 50
        Me.undvenda.Visible = False
        Me.sucata.HeaderText = "Reap."
        Me.sucata.Name = "sucata"
        Me.sucata.Width = 50
        Me.foto01.HeaderText = "Foto"
        Me.foto01.Name = "foto01"
        Me.foto01.Width = 50
        Me.foto01.Visible = False
        Me.idorcamentoservprod.HeaderText = "Id"
        Me.idorcamentoservprod.Name = "idorcamentoservprod"
        Me.idorcamentoservprod.Width = 50
        Me.idorcamentoservprod.Visible = False
        Me.precocusto.HeaderText = "Custo"
        Me.precocusto.Name = "precocusto"
        Me.precocusto.Width = 70
        Me.GroupBox4.Controls.Add(Me.cboCodCondicaoPagamento)
        Me.GroupBox4.Controls.Add(Me.lblCodCondicaoPg)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.mskPrazoPgDias)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.lblPrazoMaximoPg)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.mskDescontoPg)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.mskAcrescimoPg)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.mskDescontoServ)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.mskAcrescimoServ)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Controls.Add(Me.lblDescontoReal)
        Me.GroupBox4.Controls.Add(Me.Label43)
        Me.GroupBox4.Controls.Add(Me.lblAcrescimoReal)
        Me.GroupBox4.Controls.Add(Me.chkConcluso)
        Me.GroupBox4.Controls.Add(Me.chkaprovado)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(470, 200)
        Me.GroupBox4.Text = "[ Condição para pagamento ]"
        Me.cboCodCondicaoPagamento.Location = New System.Drawing.Point(8, 20)
        Me.cboCodCondicaoPagamento.Name = "cboCodCondicaoPagamento"
        Me.cboCodCondicaoPagamento.Size = New System.Drawing.Size(300, 21)
        Me.cboCodCondicaoPagamento.TabIndex = 0
        Me.lblCodCondicaoPg.Location = New System.Drawing.Point(312, 20)
        Me.lblCodCondicaoPg.Name = "lblCodCondicaoPg"
        Me.lblCodCondicaoPg.Size = New System.Drawing.Size(10, 21)
        Me.lblCodCondicaoPg.Text = ""
        Me.lblCodCondicaoPg.Visible = False
        Me.Label24.Location = New System.Drawing.Point(8, 48)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(60, 21)
        Me.Label24.Text = "Prazo:"
        Me.mskPrazoPgDias.Location = New System.Drawing.Point(72, 48)
        Me.mskPrazoPgDias.Name = "mskPrazoPgDias"
        Me.mskPrazoPgDias.Size = New System.Drawing.Size(50, 21)
        Me.mskPrazoPgDias.TabIndex = 3
        Me.Label20.Location = New System.Drawing.Point(126, 48)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(31, 21)
        Me.Label20.Text = "dias"
        Me.Label25.Location = New System.Drawing.Point(161, 48)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(79, 21)
        Me.Label25.Text = "Vencimento:"
        Me.lblPrazoMaximoPg.Location = New System.Drawing.Point(244, 48)
        Me.lblPrazoMaximoPg.Name = "lblPrazoMaximoPg"
        Me.lblPrazoMaximoPg.Size = New System.Drawing.Size(100, 21)
        Me.lblPrazoMaximoPg.Text = ""
        Me.lblPrazoMaximoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Location = New System.Drawing.Point(8, 76)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(107, 21)
        Me.Label19.Text = "Desc. peças R$:"
        Me.mskDescontoPg.Location = New System.Drawing.Point(119, 76)
        Me.mskDescontoPg.Name = "mskDescontoPg"
        Me.mskDescontoPg.Size = New System.Drawing.Size(80, 21)
        Me.mskDescontoPg.TabIndex = 8
        Me.mskDescontoPg.Text = "0,00"
        Me.Label18.Location = New System.Drawing.Point(203, 76)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(121, 21)
        Me.Label18.Text = "Acrésc. peças R$:"
        Me.mskAcrescimoPg.Location = New System.Drawing.Point(328, 76)
        Me.mskAcrescimoPg.Name = "mskAcrescimoPg"
        Me.mskAcrescimoPg.Size = New System.Drawing.Size(80, 21)
        Me.mskAcrescimoPg.TabIndex = 10
        Me.mskAcrescimoPg.Text = "0,00"
        Me.Label14.Location = New System.Drawing.Point(8, 104)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(128, 21)
        Me.Label14.Text = "Desc. serviços R$:"
        Me.mskDescontoServ.Location = New System.Drawing.Point(140, 104)
        Me.mskDescontoServ.Name = "mskDescontoServ"
        Me.mskDescontoServ.Size = New System.Drawing.Size(80, 21)
        Me.mskDescontoServ.TabIndex = 12
        Me.mskDescontoServ.Text = "0,00"
        Me.Label33.Location = New System.Drawing.Point(224, 104)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(142, 21)
        Me.Label33.Text = "Acrésc. serviços R$:"
        Me.mskAcrescimoServ.Location = New System.Drawing.Point(370, 104)
        Me.mskAcrescimoServ.Name = "mskAcrescimoServ"
        Me.mskAcrescimoServ.Size = New System.Drawing.Size(80, 21)
        Me.mskAcrescimoServ.TabIndex = 14
        Me.mskAcrescimoServ.Text = "0,00"
        Me.Label40.Location = New System.Drawing.Point(8, 132)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(120, 21)
        Me.Label40.Text = "Descontos R$:"
        Me.lblDescontoReal.Location = New System.Drawing.Point(132, 132)
        Me.lblDescontoReal.Name = "lblDescontoReal"
        Me.lblDescontoReal.Size = New System.Drawing.Size(90, 21)
        Me.lblDescontoReal.Text = "0,00"
        Me.lblDescontoReal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label43.Location = New System.Drawing.Point(226, 132)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(120, 21)
        Me.Label43.Text = "Acréscimos R$:"
        Me.lblAcrescimoReal.Location = New System.Drawing.Point(350, 132)
        Me.lblAcrescimoReal.Name = "lblAcrescimoReal"
        Me.lblAcrescimoReal.Size = New System.Drawing.Size(90, 21)
        Me.lblAcrescimoReal.Text = "0,00"
        Me.lblAcrescimoReal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.chkConcluso.Location = New System.Drawing.Point(8, 164)
        Me.chkConcluso.Name = "chkConcluso"
        Me.chkConcluso.Size = New System.Drawing.Size(160, 21)
        Me.chkConcluso.TabIndex = 19
        Me.chkConcluso.Text = "Orçamento Concluído"
        Me.chkaprovado.Location = New System.Drawing.Point(172, 164)
        Me.chkaprovado.Name = "chkaprovado"
        Me.chkaprovado.Size = New System.Drawing.Size(170, 21)
        Me.chkaprovado.TabIndex = 20
        Me.chkaprovado.Text = "Orçamento já Aprovado"
        Me.chkaprovado.Enabled = False
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.lblValorServicos)
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.GroupBox5.Controls.Add(Me.lblcustoservicos)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.lblValorPecas)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.lblcustoprodutos)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.lblTotalOrcamento)
        Me.GroupBox5.Controls.Add(Me.Label41)
        Me.GroupBox5.Controls.Add(Me.lblencargosservicos)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.lblTotalGeral)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.lblencargosprodutos)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.lblValorTotalPg)
        Me.GroupBox5.Location = New System.Drawing.Point(488, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(480, 200)
        Me.GroupBox5.Text = "[ Totais ]"
        Me.Label29.Location = New System.Drawing.Point(8, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(110, 21)
        Me.Label29.Text = "Serviços R$:"
        Me.lblValorServicos.Location = New System.Drawing.Point(122, 20)
        Me.lblValorServicos.Name = "lblValorServicos"
        Me.lblValorServicos.Size = New System.Drawing.Size(100, 21)
        Me.lblValorServicos.Text = "0,00"
        Me.lblValorServicos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label34.Location = New System.Drawing.Point(226, 20)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(128, 21)
        Me.Label34.Text = "Custo serviços R$:"
        Me.lblcustoservicos.Location = New System.Drawing.Point(358, 20)
        Me.lblcustoservicos.Name = "lblcustoservicos"
        Me.lblcustoservicos.Size = New System.Drawing.Size(90, 21)
        Me.lblcustoservicos.Text = "0,00"
        Me.lblcustoservicos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Location = New System.Drawing.Point(8, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(128, 21)
        Me.Label15.Text = "Peças/Produtos R$:"
        Me.lblValorPecas.Location = New System.Drawing.Point(140, 48)
        Me.lblValorPecas.Name = "lblValorPecas"
        Me.lblValorPecas.Size = New System.Drawing.Size(100, 21)
        Me.lblValorPecas.Text = "0,00"
        Me.lblValorPecas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label30.Location = New System.Drawing.Point(244, 48)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(110, 21)
        Me.Label30.Text = "Custo peças R$:"
        Me.lblcustoprodutos.Location = New System.Drawing.Point(358, 48)
        Me.lblcustoprodutos.Name = "lblcustoprodutos"
        Me.lblcustoprodutos.Size = New System.Drawing.Size(90, 21)
        Me.lblcustoprodutos.Text = "0,00"
        Me.lblcustoprodutos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label32.Location = New System.Drawing.Point(8, 76)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(135, 21)
        Me.Label32.Text = "Total orçamento R$:"
        Me.lblTotalOrcamento.Location = New System.Drawing.Point(147, 76)
        Me.lblTotalOrcamento.Name = "lblTotalOrcamento"
        Me.lblTotalOrcamento.Size = New System.Drawing.Size(100, 21)
        Me.lblTotalOrcamento.Text = "0,00"
        Me.lblTotalOrcamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label41.Location = New System.Drawing.Point(251, 76)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(128, 21)
        Me.Label41.Text = "Encargos serv. R$:"
        Me.lblencargosservicos.Location = New System.Drawing.Point(383, 76)
        Me.lblencargosservicos.Name = "lblencargosservicos"
        Me.lblencargosservicos.Size = New System.Drawing.Size(90, 21)
        Me.lblencargosservicos.Text = "0,00"
        Me.lblencargosservicos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label31.Location = New System.Drawing.Point(8, 104)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(110, 21)
        Me.Label31.Text = "Total Geral R$:"
        Me.lblTotalGeral.Location = New System.Drawing.Point(122, 104)
        Me.lblTotalGeral.Name = "lblTotalGeral"
        Me.lblTotalGeral.Size = New System.Drawing.Size(100, 21)
        Me.lblTotalGeral.Text = "0,00"
        Me.lblTotalGeral.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold)
        Me.Label23.Location = New System.Drawing.Point(226, 104)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(128, 21)
        Me.Label23.Text = "Encargos peças R$:"
        Me.lblencargosprodutos.Location = New System.Drawing.Point(358, 104)
        Me.lblencargosprodutos.Name = "lblencargosprodutos"
        Me.lblencargosprodutos.Size = New System.Drawing.Size(90, 21)
        Me.lblencargosprodutos.Text = "0,00"
        Me.lblencargosprodutos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Location = New System.Drawing.Point(8, 132)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(121, 21)
        Me.Label17.Text = "Total a pagar R$:"
        Me.lblValorTotalPg.Location = New System.Drawing.Point(133, 132)
        Me.lblValorTotalPg.Name = "lblValorTotalPg"
        Me.lblValorTotalPg.Size = New System.Drawing.Size(100, 21)
        Me.lblValorTotalPg.Text = "0,00"
        Me.lblValorTotalPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblValorTotalPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold)
        Me.btnPecas.Location = New System.Drawing.Point(8, 214)
        Me.btnPecas.Name = "btnPecas"
        Me.btnPecas.Size = New System.Drawing.Size(160, 26)
        Me.btnPecas.TabIndex = 2
        Me.btnPecas.Text = "Todas as peças da OS"
        Me.dtvProdutosGeral.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20})
        Me.dtvProdutosGeral.AllowUserToAddRows = False
        Me.dtvProdutosGeral.RowHeadersVisible = False
        Me.dtvProdutosGeral.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtvProdutosGeral.Location = New System.Drawing.Point(8, 244)
        Me.dtvProdutosGeral.Name = "dtvProdutosGeral"
        Me.dtvProdutosGeral.Size = New System.Drawing.Size(960, 192)
        Me.dtvProdutosGeral.TabIndex = 3
        Me.DataGridViewTextBoxColumn5.HeaderText = "Item"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 40
        Me.DataGridViewTextBoxColumn12.HeaderText = "Descrição"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Width = 300
        Me.DataGridViewTextBoxColumn13.HeaderText = "Qtd"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Width = 60
        Me.DataGridViewTextBoxColumn14.HeaderText = "Und"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Width = 40
        Me.DataGridViewTextBoxColumn15.HeaderText = "Unitário"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Width = 80
        Me.DataGridViewTextBoxColumn16.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Width = 80
        Me.DataGridViewTextBoxColumn17.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Width = 60
        Me.DataGridViewTextBoxColumn18.HeaderText = "Cód. barras"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Width = 100
        Me.DataGridViewTextBoxColumn19.HeaderText = "Intervenção"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Width = 80
        Me.DataGridViewTextBoxColumn20.HeaderText = "Reap."
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.Width = 50
        Me.Label57.Location = New System.Drawing.Point(8, 8)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(100, 21)
        Me.Label57.Text = "Status manual:"
        Me.cbostatus.Location = New System.Drawing.Point(112, 8)
        Me.cbostatus.Name = "cbostatus"
        Me.cbostatus.Size = New System.Drawing.Size(200, 21)
        Me.cbostatus.TabIndex = 1
        Me.lblidstatus.Location = New System.Drawing.Point(316, 8)
        Me.lblidstatus.Name = "lblidstatus"
        Me.lblidstatus.Size = New System.Drawing.Size(10, 21)
        Me.lblidstatus.Text = ""
        Me.lblidstatus.Visible = False
        Me.btnAtualizarStatus.Location = New System.Drawing.Point(330, 8)
        Me.btnAtualizarStatus.Name = "btnAtualizarStatus"
        Me.btnAtualizarStatus.Size = New System.Drawing.Size(110, 24)
        Me.btnAtualizarStatus.TabIndex = 3
        Me.btnAtualizarStatus.Text = "Atualizar status"
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsNew, Me.tsOpen, Me.tsSave, Me.tsSep, Me.tsUndo, Me.tsRedo, Me.ToolStripSplitButton1, Me.tsCut, Me.tsCopy, Me.tsPaste, Me.ToolStripSeparator1, Me.tsFont, Me.tsBackColor, Me.tsForecolor})
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Location = New System.Drawing.Point(8, 40)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(600, 25)
        Me.ToolStrip1.TabIndex = 4
        Me.tsNew.Name = "tsNew"
        Me.tsNew.Text = "Novo"
        Me.tsOpen.Name = "tsOpen"
        Me.tsOpen.Text = "Abrir"
        Me.tsSave.Name = "tsSave"
        Me.tsSave.Text = "Salvar"
        Me.tsSep.Name = "tsSep"
        Me.tsUndo.Name = "tsUndo"
        Me.tsUndo.Text = "Desfazer"
        Me.tsRedo.Name = "tsRedo"
        Me.tsRedo.Text = "Refazer"
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.tsCut.Name = "tsCut"
        Me.tsCut.Text = "Recortar"
        Me.tsCopy.Name = "tsCopy"
        Me.tsCopy.Text = "Copiar"
        Me.tsPaste.Name = "tsPaste"
        Me.tsPaste.Text = "Colar"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.tsFont.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsFontSelected, Me.tsFontEntireDocument})
        Me.tsFont.Name = "tsFont"
        Me.tsFont.Text = "Fonte"
        Me.tsBackColor.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsBackcolorSelected, Me.tsBackcolorEntire})
        Me.tsBackColor.Name = "tsBackColor"
        Me.tsBackColor.Text = "Cor de fundo"
        Me.tsForecolor.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsForecolorSelected, Me.tsForecolorEntire})
        Me.tsForecolor.Name = "tsForecolor"
        Me.tsForecolor.Text = "Cor do texto"
        Me.tsFontSelected.Name = "tsFontSelected"
        Me.tsFontSelected.Text = "Seleção"
        Me.tsFontEntireDocument.Name = "tsFontEntireDocument"
        Me.tsFontEntireDocument.Text = "Documento inteiro"
        Me.tsBackcolorSelected.Name = "tsBackcolorSelected"
        Me.tsBackcolorSelected.Text = "Seleção"
        Me.tsBackcolorEntire.Name = "tsBackcolorEntire"
        Me.tsBackcolorEntire.Text = "Documento inteiro"
        Me.tsForecolorSelected.Name = "tsForecolorSelected"
        Me.tsForecolorSelected.Text = "Seleção"
        Me.tsForecolorEntire.Name = "tsForecolorEntire"
        Me.tsForecolorEntire.Text = "Documento inteiro"
        Me.btnLaudo.Location = New System.Drawing.Point(8, 76)
        Me.btnLaudo.Name = "btnLaudo"
        Me.btnLaudo.Size = New System.Drawing.Size(110, 26)
        Me.btnLaudo.TabIndex = 5
        Me.btnLaudo.Text = "Laudo técnico"
        Me.GroupBox3.Controls.Add(Me.cmdAlterar)
        Me.GroupBox3.Controls.Add(Me.cmdExcluir)
        Me.GroupBox3.Controls.Add(Me.cmdCancelar)
        Me.GroupBox3.Controls.Add(Me.cmdPesquisar)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 568)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(500, 50)
        Me.cmdAlterar.Location = New System.Drawing.Point(8, 14)
        Me.cmdAlterar.Name = "cmdAlterar"
        Me.cmdAlterar.Size = New System.Drawing.Size(80, 30)
        Me.cmdAlterar.TabIndex = 0
        Me.cmdAlterar.Text = "&Gravar"
        Me.cmdExcluir.Location = New System.Drawing.Point(92, 14)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.Size = New System.Drawing.Size(80, 30)
        Me.cmdExcluir.TabIndex = 1
        Me.cmdExcluir.Text = "&Excluir"
        Me.cmdCancelar.Location = New System.Drawing.Point(176, 14)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(80, 30)
        Me.cmdCancelar.TabIndex = 2
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdPesquisar.Location = New System.Drawing.Point(260, 14)
        Me.cmdPesquisar.Name = "cmdPesquisar"
        Me.cmdPesquisar.Size = New System.Drawing.Size(80, 30)
        Me.cmdPesquisar.TabIndex = 3
        Me.cmdPesquisar.Text = "&Pesquisar"
        Me.GroupBox2.Controls.Add(Me.btnImprimir)
        Me.GroupBox2.Controls.Add(Me.chkCupom)
        Me.GroupBox2.Controls.Add(Me.btnEmail)
        Me.GroupBox2.Controls.Add(Me.btnSMS)
        Me.GroupBox2.Controls.Add(Me.btnLog)
        Me.GroupBox2.Controls.Add(Me.btnSair)
        Me.GroupBox2.Location = New System.Drawing.Point(510, 568)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(485, 50)
        Me.btnImprimir.Location = New System.Drawing.Point(8, 14)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(75, 30)
        Me.btnImprimir.TabIndex = 0
        Me.btnImprimir.Text = "Imprimir"
        Me.chkCupom.Location = New System.Drawing.Point(87, 14)
        Me.chkCupom.Name = "chkCupom"
        Me.chkCupom.Size = New System.Drawing.Size(60, 30)
        Me.chkCupom.TabIndex = 1
        Me.chkCupom.Text = "Cupom"
        Me.btnEmail.Location = New System.Drawing.Point(151, 14)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(60, 30)
        Me.btnEmail.TabIndex = 2
        Me.btnEmail.Text = "E-mail"
        Me.btnSMS.Location = New System.Drawing.Point(215, 14)
        Me.btnSMS.Name = "btnSMS"
        Me.btnSMS.Size = New System.Drawing.Size(50, 30)
        Me.btnSMS.TabIndex = 3
        Me.btnSMS.Text = "SMS"
        Me.btnLog.Location = New System.Drawing.Point(269, 14)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(45, 30)
        Me.btnLog.TabIndex = 4
        Me.btnLog.Text = "Log"
        Me.btnSair.Location = New System.Drawing.Point(382, 14)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(70, 30)
        Me.btnSair.TabIndex = 5
        Me.btnSair.Text = "&Sair"
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 622)
        Me.Name = "frmOrcamentoServ"
        Me.Text = "Orçamento de Serviços"
    End Sub

End Class
