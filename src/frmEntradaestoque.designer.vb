Partial Class frmEntradaestoque
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntradaestoque))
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
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnLog = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtid = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.btnImportarXML = New System.Windows.Forms.Button()
        Me.mskidpedido = New System.Windows.Forms.MaskedTextBox()
        Me.mskvalorfrete = New System.Windows.Forms.MaskedTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.mskvalortotal = New System.Windows.Forms.MaskedTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.mskpesoliquido = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.mskqtditens = New System.Windows.Forms.MaskedTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cboufplacaveiculo = New System.Windows.Forms.ComboBox()
        Me.txtplacaveiculo = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.mskdataexpedicao = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtnumdocumento = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtnumcontrolefornecedor = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cbotipopgtofrete = New System.Windows.Forms.ComboBox()
        Me.lblcodtransportadora = New System.Windows.Forms.Label()
        Me.cbocodtransportadora = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mskdatadocumento = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbotipodocumento = New System.Windows.Forms.ComboBox()
        Me.lblcodfornecedor = New System.Windows.Forms.Label()
        Me.cbocodfornecedor = New System.Windows.Forms.ComboBox()
        Me.Label999 = New System.Windows.Forms.Label()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdPesquisar = New System.Windows.Forms.Button()
        Me.cmdExcluir = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAlterar = New System.Windows.Forms.Button()
        Me.cmdIncluir = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblfatorconversao = New System.Windows.Forms.Label()
        Me.lblundvenda = New System.Windows.Forms.Label()
        Me.cbocfop = New System.Windows.Forms.ComboBox()
        Me.mskdesconto = New System.Windows.Forms.MaskedTextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cboundcompra = New System.Windows.Forms.ComboBox()
        Me.mskvaloripi = New System.Windows.Forms.MaskedTextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.mskaliqipi = New System.Windows.Forms.MaskedTextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.mskbcalcipi = New System.Windows.Forms.MaskedTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.mskvaloricms = New System.Windows.Forms.MaskedTextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.mskaliqicms = New System.Windows.Forms.MaskedTextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.mskbcalcicms = New System.Windows.Forms.MaskedTextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtcst = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtncmsh = New System.Windows.Forms.TextBox()
        Me.btnadditem = New System.Windows.Forms.Button()
        Me.chkestoqueminimo = New System.Windows.Forms.CheckBox()
        Me.lblidentradaestoqueprodutos = New System.Windows.Forms.Label()
        Me.mskunitario = New System.Windows.Forms.MaskedTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.mskqtd = New System.Windows.Forms.MaskedTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtcodprodfornecedor = New System.Windows.Forms.TextBox()
        Me.lblcodproduto = New System.Windows.Forms.Label()
        Me.cbocodproduto = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Dgv1 = New System.Windows.Forms.DataGridView()
        Me.idpedidoprodutos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codprodfornecedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qtd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.controlaritensunitarios = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.lblundcompra = New System.Windows.Forms.Label()
        Me.lbltotalpedido = New System.Windows.Forms.Label()
        Me.lblDataAtualizacaoestoque = New System.Windows.Forms.Label()
        Me.chkAtuPrecoVenda = New System.Windows.Forms.CheckBox()
        Me.btnadd = New System.Windows.Forms.Button()
        Me.btnAtualizaEstoque = New System.Windows.Forms.Button()
        Me.btnremove = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.chkAtualizarCaixa = New System.Windows.Forms.CheckBox()
        Me.btnAddFatura = New System.Windows.Forms.Button()
        Me.btnEditFatura = New System.Windows.Forms.Button()
        Me.btnRemoveFatura = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnadditemfatura = New System.Windows.Forms.Button()
        Me.lblidentradaestoquefaturas = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.cboreferentea = New System.Windows.Forms.ComboBox()
        Me.lblDataAtualizacaofatura = New System.Windows.Forms.Label()
        Me.mskmulta = New System.Windows.Forms.MaskedTextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.mskmoradia = New System.Windows.Forms.MaskedTextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.mskvencimento = New System.Windows.Forms.MaskedTextBox()
        Me.mskvalor = New System.Windows.Forms.MaskedTextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtnumero = New System.Windows.Forms.TextBox()
        Me.dgv2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nTituloFatura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.multa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.referentea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTotalFaturas = New System.Windows.Forms.Label()
        Me.btnAtualizaFinanceiro = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.txtNomeArquivo = New System.Windows.Forms.TextBox()
        Me.cmdImpNfe = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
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
        Me.ImageList2.Images.SetKeyName(8, "Printer.ico")
        Me.ImageList2.Images.SetKeyName(9, "Symbol-Refresh_32x32.png")
        Me.ImageList2.Images.SetKeyName(10, "importar_nfe_32x32.png")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnLog)
        Me.GroupBox1.Controls.Add(Me.txtid)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.btnImportarXML)
        Me.GroupBox1.Controls.Add(Me.mskidpedido)
        Me.GroupBox1.Controls.Add(Me.mskvalorfrete)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.mskvalortotal)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.mskpesoliquido)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.mskqtditens)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.cboufplacaveiculo)
        Me.GroupBox1.Controls.Add(Me.txtplacaveiculo)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.mskdataexpedicao)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtnumdocumento)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtnumcontrolefornecedor)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.cbotipopgtofrete)
        Me.GroupBox1.Controls.Add(Me.lblcodtransportadora)
        Me.GroupBox1.Controls.Add(Me.cbocodtransportadora)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.mskdatadocumento)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cbotipodocumento)
        Me.GroupBox1.Controls.Add(Me.lblcodfornecedor)
        Me.GroupBox1.Controls.Add(Me.cbocodfornecedor)
        Me.GroupBox1.Controls.Add(Me.Label999)
        Me.GroupBox1.Controls.Add(Me.cmdAdd)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(25, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(686, 194)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'btnLog
        '
        Me.btnLog.ImageKey = "Private.ico"
        Me.btnLog.ImageList = Me.ImageList1
        Me.btnLog.Location = New System.Drawing.Point(614, 46)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(22, 20)
        Me.btnLog.TabIndex = 96
        Me.btnLog.TabStop = False
        Me.btnLog.UseVisualStyleBackColor = True
        Me.btnLog.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Remove.ico")
        Me.ImageList1.Images.SetKeyName(1, "Symbol-Refresh_32x32.png")
        Me.ImageList1.Images.SetKeyName(2, "Private.ico")
        '
        'txtid
        '
        Me.txtid.Location = New System.Drawing.Point(37, 170)
        Me.txtid.MaxLength = 50
        Me.txtid.Name = "txtid"
        Me.txtid.Size = New System.Drawing.Size(644, 20)
        Me.txtid.TabIndex = 37
        Me.txtid.TabStop = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(10, 173)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(21, 13)
        Me.Label36.TabIndex = 36
        Me.Label36.Text = "ID:"
        '
        'btnImportarXML
        '
        Me.btnImportarXML.FlatAppearance.BorderSize = 0
        Me.btnImportarXML.Image = My.Resources.Resources.XML_24
        Me.btnImportarXML.Location = New System.Drawing.Point(116, 26)
        Me.btnImportarXML.Name = "btnImportarXML"
        Me.btnImportarXML.Size = New System.Drawing.Size(22, 21)
        Me.btnImportarXML.TabIndex = 35
        Me.btnImportarXML.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnImportarXML, "Importa arquivo XML versão 3.10")
        Me.btnImportarXML.UseVisualStyleBackColor = True
        '
        'mskidpedido
        '
        Me.mskidpedido.Location = New System.Drawing.Point(144, 26)
        Me.mskidpedido.Name = "mskidpedido"
        Me.mskidpedido.Size = New System.Drawing.Size(91, 20)
        Me.mskidpedido.TabIndex = 4
        '
        'mskvalorfrete
        '
        Me.mskvalorfrete.Location = New System.Drawing.Point(245, 147)
        Me.mskvalorfrete.Name = "mskvalorfrete"
        Me.mskvalorfrete.Size = New System.Drawing.Size(75, 20)
        Me.mskvalorfrete.TabIndex = 26
        Me.mskvalorfrete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvalorfrete.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(242, 129)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Valor Frete:"
        '
        'mskvalortotal
        '
        Me.mskvalortotal.Location = New System.Drawing.Point(596, 147)
        Me.mskvalortotal.Name = "mskvalortotal"
        Me.mskvalortotal.Size = New System.Drawing.Size(85, 20)
        Me.mskvalortotal.TabIndex = 34
        Me.mskvalortotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvalortotal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(593, 129)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 13)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "Valor Total:"
        '
        'mskpesoliquido
        '
        Me.mskpesoliquido.Location = New System.Drawing.Point(518, 147)
        Me.mskpesoliquido.Name = "mskpesoliquido"
        Me.mskpesoliquido.Size = New System.Drawing.Size(75, 20)
        Me.mskpesoliquido.TabIndex = 32
        Me.mskpesoliquido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskpesoliquido.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(515, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Peso Líquido:"
        '
        'mskqtditens
        '
        Me.mskqtditens.Location = New System.Drawing.Point(463, 147)
        Me.mskqtditens.Name = "mskqtditens"
        Me.mskqtditens.Size = New System.Drawing.Size(48, 20)
        Me.mskqtditens.TabIndex = 30
        Me.mskqtditens.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskqtditens.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(460, 129)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Qtd. Itens:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(603, 91)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(21, 13)
        Me.Label21.TabIndex = 21
        Me.Label21.Text = "UF"
        '
        'cboufplacaveiculo
        '
        Me.cboufplacaveiculo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboufplacaveiculo.FormattingEnabled = True
        Me.cboufplacaveiculo.Location = New System.Drawing.Point(604, 106)
        Me.cboufplacaveiculo.MaxLength = 2
        Me.cboufplacaveiculo.Name = "cboufplacaveiculo"
        Me.cboufplacaveiculo.Size = New System.Drawing.Size(76, 21)
        Me.cboufplacaveiculo.Sorted = True
        Me.cboufplacaveiculo.TabIndex = 22
        '
        'txtplacaveiculo
        '
        Me.txtplacaveiculo.BackColor = System.Drawing.SystemColors.Window
        Me.txtplacaveiculo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtplacaveiculo.Location = New System.Drawing.Point(495, 107)
        Me.txtplacaveiculo.MaxLength = 7
        Me.txtplacaveiculo.Name = "txtplacaveiculo"
        Me.txtplacaveiculo.Size = New System.Drawing.Size(103, 20)
        Me.txtplacaveiculo.TabIndex = 20
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(492, 91)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 13)
        Me.Label20.TabIndex = 19
        Me.Label20.Text = "Placa Veículo:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(144, 11)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(90, 13)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "Nº Nosso pedido:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(610, 11)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 13)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "Data Saída:"
        '
        'mskdataexpedicao
        '
        Me.mskdataexpedicao.Location = New System.Drawing.Point(613, 26)
        Me.mskdataexpedicao.Mask = "00/00/0000"
        Me.mskdataexpedicao.Name = "mskdataexpedicao"
        Me.mskdataexpedicao.Size = New System.Drawing.Size(69, 20)
        Me.mskdataexpedicao.TabIndex = 12
        Me.mskdataexpedicao.ValidatingType = GetType(Date)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(385, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Nº Documento:"
        '
        'txtnumdocumento
        '
        Me.txtnumdocumento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnumdocumento.Location = New System.Drawing.Point(385, 26)
        Me.txtnumdocumento.MaxLength = 40
        Me.txtnumdocumento.Name = "txtnumdocumento"
        Me.txtnumdocumento.Size = New System.Drawing.Size(143, 20)
        Me.txtnumdocumento.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(322, 130)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(136, 13)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "Nº Controle no Fornecedor:"
        '
        'txtnumcontrolefornecedor
        '
        Me.txtnumcontrolefornecedor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnumcontrolefornecedor.Location = New System.Drawing.Point(325, 147)
        Me.txtnumcontrolefornecedor.MaxLength = 20
        Me.txtnumcontrolefornecedor.Name = "txtnumcontrolefornecedor"
        Me.txtnumcontrolefornecedor.Size = New System.Drawing.Size(131, 20)
        Me.txtnumcontrolefornecedor.TabIndex = 28
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 130)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(82, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Frete por conta:"
        '
        'cbotipopgtofrete
        '
        Me.cbotipopgtofrete.FormattingEnabled = True
        Me.cbotipopgtofrete.Items.AddRange(New Object() {"0 - Por conta do Remetente (CIF)", "1 - Por conta do Destinatário (FOB)", "2 - Por conta de Terceiros", "3 - Transporte próprio do Remetente", "4 - Transporte próprio do Destinatário", "5 - Outros", "6 - Outros", "7 - Outros", "8 - Outros", "9 - Sem Ocorrência de Transporte"})
        Me.cbotipopgtofrete.Location = New System.Drawing.Point(10, 146)
        Me.cbotipopgtofrete.Name = "cbotipopgtofrete"
        Me.cbotipopgtofrete.Size = New System.Drawing.Size(229, 21)
        Me.cbotipopgtofrete.TabIndex = 24
        '
        'lblcodtransportadora
        '
        Me.lblcodtransportadora.BackColor = System.Drawing.Color.Transparent
        Me.lblcodtransportadora.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcodtransportadora.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodtransportadora.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblcodtransportadora.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblcodtransportadora.ImageKey = "(none)"
        Me.lblcodtransportadora.Location = New System.Drawing.Point(458, 90)
        Me.lblcodtransportadora.Name = "lblcodtransportadora"
        Me.lblcodtransportadora.Size = New System.Drawing.Size(33, 14)
        Me.lblcodtransportadora.TabIndex = 18
        Me.lblcodtransportadora.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbocodtransportadora
        '
        Me.cbocodtransportadora.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbocodtransportadora.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbocodtransportadora.FormattingEnabled = True
        Me.cbocodtransportadora.Location = New System.Drawing.Point(9, 107)
        Me.cbocodtransportadora.Name = "cbocodtransportadora"
        Me.cbocodtransportadora.Size = New System.Drawing.Size(480, 21)
        Me.cbocodtransportadora.TabIndex = 17
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 90)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Transportadora:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(533, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Data Doc.:"
        '
        'mskdatadocumento
        '
        Me.mskdatadocumento.Location = New System.Drawing.Point(535, 26)
        Me.mskdatadocumento.Mask = "00/00/0000"
        Me.mskdatadocumento.Name = "mskdatadocumento"
        Me.mskdatadocumento.Size = New System.Drawing.Size(69, 20)
        Me.mskdatadocumento.TabIndex = 10
        Me.mskdatadocumento.ValidatingType = GetType(Date)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(239, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Tipo Documento:"
        '
        'cbotipodocumento
        '
        Me.cbotipodocumento.FormattingEnabled = True
        Me.cbotipodocumento.Items.AddRange(New Object() {"Nota Fiscal", "DANFE", "NFE", "Outro"})
        Me.cbotipodocumento.Location = New System.Drawing.Point(242, 26)
        Me.cbotipodocumento.Name = "cbotipodocumento"
        Me.cbotipodocumento.Size = New System.Drawing.Size(135, 21)
        Me.cbotipodocumento.TabIndex = 6
        '
        'lblcodfornecedor
        '
        Me.lblcodfornecedor.BackColor = System.Drawing.Color.Transparent
        Me.lblcodfornecedor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcodfornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodfornecedor.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblcodfornecedor.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblcodfornecedor.ImageKey = "(none)"
        Me.lblcodfornecedor.Location = New System.Drawing.Point(648, 51)
        Me.lblcodfornecedor.Name = "lblcodfornecedor"
        Me.lblcodfornecedor.Size = New System.Drawing.Size(33, 14)
        Me.lblcodfornecedor.TabIndex = 15
        Me.lblcodfornecedor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbocodfornecedor
        '
        Me.cbocodfornecedor.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbocodfornecedor.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbocodfornecedor.FormattingEnabled = True
        Me.cbocodfornecedor.Location = New System.Drawing.Point(9, 67)
        Me.cbocodfornecedor.Name = "cbocodfornecedor"
        Me.cbocodfornecedor.Size = New System.Drawing.Size(672, 21)
        Me.cbocodfornecedor.TabIndex = 14
        '
        'Label999
        '
        Me.Label999.AutoSize = True
        Me.Label999.Location = New System.Drawing.Point(6, 50)
        Me.Label999.Name = "Label999"
        Me.Label999.Size = New System.Drawing.Size(64, 13)
        Me.Label999.TabIndex = 13
        Me.Label999.Text = "Fornecedor:"
        Me.Label999.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdAdd
        '
        Me.cmdAdd.Image = CType(resources.GetObject("cmdAdd.Image"), System.Drawing.Image)
        Me.cmdAdd.Location = New System.Drawing.Point(92, 26)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(22, 20)
        Me.cmdAdd.TabIndex = 2
        Me.cmdAdd.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdAdd, "Inicia a digitação de uma nova entrada no estoque")
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'txtCodigo
        '
        Me.txtCodigo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigo.Location = New System.Drawing.Point(10, 26)
        Me.txtCodigo.MaxLength = 8
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(77, 20)
        Me.txtCodigo.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.cmdPesquisar)
        Me.GroupBox2.Controls.Add(Me.cmdExcluir)
        Me.GroupBox2.Controls.Add(Me.cmdCancelar)
        Me.GroupBox2.Controls.Add(Me.cmdAlterar)
        Me.GroupBox2.Controls.Add(Me.cmdIncluir)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(25, 497)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(336, 68)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'cmdPesquisar
        '
        Me.cmdPesquisar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPesquisar.ImageKey = "Find.ico"
        Me.cmdPesquisar.ImageList = Me.ImageList2
        Me.cmdPesquisar.Location = New System.Drawing.Point(266, 12)
        Me.cmdPesquisar.Name = "cmdPesquisar"
        Me.cmdPesquisar.Size = New System.Drawing.Size(62, 51)
        Me.cmdPesquisar.TabIndex = 4
        Me.cmdPesquisar.Text = "&Pesquisar"
        Me.cmdPesquisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPesquisar.UseVisualStyleBackColor = True
        '
        'cmdExcluir
        '
        Me.cmdExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdExcluir.ImageKey = "Symbol-Delete.ico"
        Me.cmdExcluir.ImageList = Me.ImageList2
        Me.cmdExcluir.Location = New System.Drawing.Point(136, 12)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.Size = New System.Drawing.Size(62, 51)
        Me.cmdExcluir.TabIndex = 2
        Me.cmdExcluir.TabStop = False
        Me.cmdExcluir.Text = "&Excluir"
        Me.cmdExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdExcluir.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCancelar.ImageKey = "Undo.ico"
        Me.cmdCancelar.ImageList = Me.ImageList2
        Me.cmdCancelar.Location = New System.Drawing.Point(201, 12)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(62, 51)
        Me.cmdCancelar.TabIndex = 3
        Me.cmdCancelar.Text = "&Voltar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAlterar
        '
        Me.cmdAlterar.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdAlterar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdAlterar.ImageKey = "Symbol-Check.ico"
        Me.cmdAlterar.ImageList = Me.ImageList2
        Me.cmdAlterar.Location = New System.Drawing.Point(71, 12)
        Me.cmdAlterar.Name = "cmdAlterar"
        Me.cmdAlterar.Size = New System.Drawing.Size(62, 51)
        Me.cmdAlterar.TabIndex = 1
        Me.cmdAlterar.Text = "&Alterar"
        Me.cmdAlterar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdAlterar.UseVisualStyleBackColor = False
        '
        'cmdIncluir
        '
        Me.cmdIncluir.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdIncluir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdIncluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdIncluir.ImageKey = "Symbol-Add.ico"
        Me.cmdIncluir.ImageList = Me.ImageList2
        Me.cmdIncluir.Location = New System.Drawing.Point(6, 12)
        Me.cmdIncluir.Name = "cmdIncluir"
        Me.cmdIncluir.Size = New System.Drawing.Size(62, 51)
        Me.cmdIncluir.TabIndex = 0
        Me.cmdIncluir.Text = "&Incluir"
        Me.cmdIncluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdIncluir.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(6, 7)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(694, 290)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.lbltotalpedido)
        Me.TabPage1.Controls.Add(Me.lblDataAtualizacaoestoque)
        Me.TabPage1.Controls.Add(Me.chkAtuPrecoVenda)
        Me.TabPage1.Controls.Add(Me.btnadd)
        Me.TabPage1.Controls.Add(Me.btnAtualizaEstoque)
        Me.TabPage1.Controls.Add(Me.btnremove)
        Me.TabPage1.Controls.Add(Me.btnEdit)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(686, 264)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Produtos"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.lblfatorconversao)
        Me.GroupBox3.Controls.Add(Me.lblundvenda)
        Me.GroupBox3.Controls.Add(Me.cbocfop)
        Me.GroupBox3.Controls.Add(Me.mskdesconto)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.cboundcompra)
        Me.GroupBox3.Controls.Add(Me.mskvaloripi)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.mskaliqipi)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.mskbcalcipi)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.mskvaloricms)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.mskaliqicms)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.mskbcalcicms)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.txtcst)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txtncmsh)
        Me.GroupBox3.Controls.Add(Me.btnadditem)
        Me.GroupBox3.Controls.Add(Me.chkestoqueminimo)
        Me.GroupBox3.Controls.Add(Me.lblidentradaestoqueprodutos)
        Me.GroupBox3.Controls.Add(Me.mskunitario)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.mskqtd)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtcodprodfornecedor)
        Me.GroupBox3.Controls.Add(Me.lblcodproduto)
        Me.GroupBox3.Controls.Add(Me.cbocodproduto)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Dgv1)
        Me.GroupBox3.Controls.Add(Me.lblundcompra)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(658, 225)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'lblfatorconversao
        '
        Me.lblfatorconversao.BackColor = System.Drawing.Color.Transparent
        Me.lblfatorconversao.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblfatorconversao.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblfatorconversao.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblfatorconversao.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblfatorconversao.ImageKey = "(none)"
        Me.lblfatorconversao.Location = New System.Drawing.Point(252, 168)
        Me.lblfatorconversao.Name = "lblfatorconversao"
        Me.lblfatorconversao.Size = New System.Drawing.Size(23, 14)
        Me.lblfatorconversao.TabIndex = 43
        Me.lblfatorconversao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblfatorconversao.Visible = False
        '
        'lblundvenda
        '
        Me.lblundvenda.BackColor = System.Drawing.Color.Transparent
        Me.lblundvenda.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblundvenda.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblundvenda.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblundvenda.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblundvenda.ImageKey = "(none)"
        Me.lblundvenda.Location = New System.Drawing.Point(252, 155)
        Me.lblundvenda.Name = "lblundvenda"
        Me.lblundvenda.Size = New System.Drawing.Size(23, 14)
        Me.lblundvenda.TabIndex = 42
        Me.lblundvenda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblundvenda.Visible = False
        '
        'cbocfop
        '
        Me.cbocfop.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbocfop.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbocfop.FormattingEnabled = True
        Me.cbocfop.Location = New System.Drawing.Point(152, 64)
        Me.cbocfop.Name = "cbocfop"
        Me.cbocfop.Size = New System.Drawing.Size(62, 21)
        Me.cbocfop.TabIndex = 18
        '
        'mskdesconto
        '
        Me.mskdesconto.Location = New System.Drawing.Point(589, 26)
        Me.mskdesconto.Name = "mskdesconto"
        Me.mskdesconto.Size = New System.Drawing.Size(58, 20)
        Me.mskdesconto.TabIndex = 12
        Me.mskdesconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskdesconto.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(587, 9)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(56, 13)
        Me.Label30.TabIndex = 11
        Me.Label30.Text = "Desconto:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(441, 9)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(50, 13)
        Me.Label29.TabIndex = 7
        Me.Label29.Text = "Unidade:"
        '
        'cboundcompra
        '
        Me.cboundcompra.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboundcompra.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboundcompra.FormattingEnabled = True
        Me.cboundcompra.Location = New System.Drawing.Point(442, 26)
        Me.cboundcompra.Name = "cboundcompra"
        Me.cboundcompra.Size = New System.Drawing.Size(60, 21)
        Me.cboundcompra.TabIndex = 8
        '
        'mskvaloripi
        '
        Me.mskvaloripi.Location = New System.Drawing.Point(536, 65)
        Me.mskvaloripi.Name = "mskvaloripi"
        Me.mskvaloripi.Size = New System.Drawing.Size(58, 20)
        Me.mskvaloripi.TabIndex = 32
        Me.mskvaloripi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvaloripi.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(533, 48)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(41, 13)
        Me.Label28.TabIndex = 31
        Me.Label28.Text = "Vlr. IPI:"
        '
        'mskaliqipi
        '
        Me.mskaliqipi.Location = New System.Drawing.Point(485, 65)
        Me.mskaliqipi.Name = "mskaliqipi"
        Me.mskaliqipi.Size = New System.Drawing.Size(48, 20)
        Me.mskaliqipi.TabIndex = 30
        Me.mskaliqipi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskaliqipi.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(482, 48)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(38, 13)
        Me.Label27.TabIndex = 29
        Me.Label27.Text = "Al. IPI:"
        '
        'mskbcalcipi
        '
        Me.mskbcalcipi.Location = New System.Drawing.Point(424, 65)
        Me.mskbcalcipi.Name = "mskbcalcipi"
        Me.mskbcalcipi.Size = New System.Drawing.Size(58, 20)
        Me.mskbcalcipi.TabIndex = 28
        Me.mskbcalcipi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskbcalcipi.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(421, 48)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(46, 13)
        Me.Label26.TabIndex = 27
        Me.Label26.Text = "B.C. IPI:"
        '
        'mskvaloricms
        '
        Me.mskvaloricms.Location = New System.Drawing.Point(362, 65)
        Me.mskvaloricms.Name = "mskvaloricms"
        Me.mskvaloricms.Size = New System.Drawing.Size(58, 20)
        Me.mskvaloricms.TabIndex = 26
        Me.mskvaloricms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvaloricms.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(360, 48)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(54, 13)
        Me.Label25.TabIndex = 25
        Me.Label25.Text = "Vlr. ICMS:"
        '
        'mskaliqicms
        '
        Me.mskaliqicms.Location = New System.Drawing.Point(312, 65)
        Me.mskaliqicms.Name = "mskaliqicms"
        Me.mskaliqicms.Size = New System.Drawing.Size(48, 20)
        Me.mskaliqicms.TabIndex = 24
        Me.mskaliqicms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskaliqicms.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(312, 48)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(51, 13)
        Me.Label24.TabIndex = 23
        Me.Label24.Text = "Al. ICMS:"
        '
        'mskbcalcicms
        '
        Me.mskbcalcicms.Location = New System.Drawing.Point(251, 65)
        Me.mskbcalcicms.Name = "mskbcalcicms"
        Me.mskbcalcicms.Size = New System.Drawing.Size(58, 20)
        Me.mskbcalcicms.TabIndex = 22
        Me.mskbcalcicms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskbcalcicms.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(249, 48)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(56, 13)
        Me.Label23.TabIndex = 21
        Me.Label23.Text = "B.C.ICMS:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(217, 49)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(31, 13)
        Me.Label22.TabIndex = 19
        Me.Label22.Text = "CST:"
        '
        'txtcst
        '
        Me.txtcst.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtcst.Location = New System.Drawing.Point(217, 65)
        Me.txtcst.MaxLength = 3
        Me.txtcst.Name = "txtcst"
        Me.txtcst.Size = New System.Drawing.Size(31, 20)
        Me.txtcst.TabIndex = 20
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(150, 49)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "CFOP:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(93, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 13)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "NCM/SH:"
        '
        'txtncmsh
        '
        Me.txtncmsh.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtncmsh.Location = New System.Drawing.Point(94, 65)
        Me.txtncmsh.MaxLength = 8
        Me.txtncmsh.Name = "txtncmsh"
        Me.txtncmsh.Size = New System.Drawing.Size(56, 20)
        Me.txtncmsh.TabIndex = 16
        '
        'btnadditem
        '
        Me.btnadditem.Image = CType(resources.GetObject("btnadditem.Image"), System.Drawing.Image)
        Me.btnadditem.Location = New System.Drawing.Point(367, 26)
        Me.btnadditem.Name = "btnadditem"
        Me.btnadditem.Size = New System.Drawing.Size(22, 20)
        Me.btnadditem.TabIndex = 4
        Me.btnadditem.TabStop = False
        Me.btnadditem.UseVisualStyleBackColor = True
        '
        'chkestoqueminimo
        '
        Me.chkestoqueminimo.AutoSize = True
        Me.chkestoqueminimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkestoqueminimo.Location = New System.Drawing.Point(71, 10)
        Me.chkestoqueminimo.Name = "chkestoqueminimo"
        Me.chkestoqueminimo.Size = New System.Drawing.Size(169, 16)
        Me.chkestoqueminimo.TabIndex = 2
        Me.chkestoqueminimo.TabStop = False
        Me.chkestoqueminimo.Text = "Apenas com estoque mínimo ou = 0"
        Me.chkestoqueminimo.UseVisualStyleBackColor = True
        '
        'lblidentradaestoqueprodutos
        '
        Me.lblidentradaestoqueprodutos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblidentradaestoqueprodutos.BackColor = System.Drawing.Color.Transparent
        Me.lblidentradaestoqueprodutos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidentradaestoqueprodutos.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidentradaestoqueprodutos.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidentradaestoqueprodutos.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidentradaestoqueprodutos.ImageKey = "(none)"
        Me.lblidentradaestoqueprodutos.Location = New System.Drawing.Point(434, 49)
        Me.lblidentradaestoqueprodutos.Name = "lblidentradaestoqueprodutos"
        Me.lblidentradaestoqueprodutos.Size = New System.Drawing.Size(33, 15)
        Me.lblidentradaestoqueprodutos.TabIndex = 37
        Me.lblidentradaestoqueprodutos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidentradaestoqueprodutos.Visible = False
        '
        'mskunitario
        '
        Me.mskunitario.Location = New System.Drawing.Point(508, 26)
        Me.mskunitario.Name = "mskunitario"
        Me.mskunitario.Size = New System.Drawing.Size(76, 20)
        Me.mskunitario.TabIndex = 10
        Me.mskunitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskunitario.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(506, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(46, 13)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "Unitário:"
        '
        'mskqtd
        '
        Me.mskqtd.Location = New System.Drawing.Point(392, 26)
        Me.mskqtd.Name = "mskqtd"
        Me.mskqtd.Size = New System.Drawing.Size(46, 20)
        Me.mskqtd.TabIndex = 6
        Me.mskqtd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskqtd.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(390, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(27, 13)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "Qtd:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 49)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(93, 13)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "Cod.Forn./Fabric.:"
        '
        'txtcodprodfornecedor
        '
        Me.txtcodprodfornecedor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtcodprodfornecedor.Location = New System.Drawing.Point(10, 65)
        Me.txtcodprodfornecedor.MaxLength = 40
        Me.txtcodprodfornecedor.Name = "txtcodprodfornecedor"
        Me.txtcodprodfornecedor.Size = New System.Drawing.Size(81, 20)
        Me.txtcodprodfornecedor.TabIndex = 14
        '
        'lblcodproduto
        '
        Me.lblcodproduto.BackColor = System.Drawing.Color.Transparent
        Me.lblcodproduto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcodproduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodproduto.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblcodproduto.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblcodproduto.ImageKey = "(none)"
        Me.lblcodproduto.Location = New System.Drawing.Point(327, 10)
        Me.lblcodproduto.Name = "lblcodproduto"
        Me.lblcodproduto.Size = New System.Drawing.Size(33, 14)
        Me.lblcodproduto.TabIndex = 3
        Me.lblcodproduto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbocodproduto
        '
        Me.cbocodproduto.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbocodproduto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbocodproduto.FormattingEnabled = True
        Me.cbocodproduto.Location = New System.Drawing.Point(10, 26)
        Me.cbocodproduto.Name = "cbocodproduto"
        Me.cbocodproduto.Size = New System.Drawing.Size(350, 21)
        Me.cbocodproduto.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Produto:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dgv1
        '
        Me.Dgv1.AllowUserToAddRows = False
        Me.Dgv1.AllowUserToDeleteRows = False
        Me.Dgv1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Dgv1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.Dgv1.ColumnHeadersHeight = 24
        Me.Dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idpedidoprodutos, Me.descricao, Me.codprodfornecedor, Me.qtd, Me.unitario, Me.controlaritensunitarios})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Dgv1.DefaultCellStyle = DataGridViewCellStyle1
        Me.Dgv1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Dgv1.GridColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Dgv1.Location = New System.Drawing.Point(9, 91)
        Me.Dgv1.Name = "Dgv1"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgv1.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Dgv1.RowHeadersWidth = 20
        Me.Dgv1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Dgv1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dgv1.Size = New System.Drawing.Size(638, 128)
        Me.Dgv1.TabIndex = 33
        '
        'idpedidoprodutos
        '
        Me.idpedidoprodutos.HeaderText = "id"
        Me.idpedidoprodutos.Name = "idpedidoprodutos"
        Me.idpedidoprodutos.Visible = False
        Me.idpedidoprodutos.Width = 40
        '
        'descricao
        '
        Me.descricao.HeaderText = "Produto"
        Me.descricao.Name = "descricao"
        Me.descricao.Width = 69
        '
        'codprodfornecedor
        '
        Me.codprodfornecedor.HeaderText = "Cod. Forn./Fabr."
        Me.codprodfornecedor.Name = "codprodfornecedor"
        Me.codprodfornecedor.Width = 110
        '
        'qtd
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0"
        Me.qtd.DefaultCellStyle = DataGridViewCellStyle3
        Me.qtd.HeaderText = "Qtd."
        Me.qtd.Name = "qtd"
        Me.qtd.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qtd.Width = 52
        '
        'unitario
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0"
        Me.unitario.DefaultCellStyle = DataGridViewCellStyle4
        Me.unitario.HeaderText = "Unitário"
        Me.unitario.Name = "unitario"
        Me.unitario.Width = 68
        '
        'controlaritensunitarios
        '
        Me.controlaritensunitarios.HeaderText = "Itens Unitários"
        Me.controlaritensunitarios.Name = "controlaritensunitarios"
        Me.controlaritensunitarios.ReadOnly = True
        Me.controlaritensunitarios.Width = 80
        '
        'lblundcompra
        '
        Me.lblundcompra.BackColor = System.Drawing.Color.Transparent
        Me.lblundcompra.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblundcompra.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblundcompra.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblundcompra.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblundcompra.ImageKey = "(none)"
        Me.lblundcompra.Location = New System.Drawing.Point(482, 8)
        Me.lblundcompra.Name = "lblundcompra"
        Me.lblundcompra.Size = New System.Drawing.Size(20, 14)
        Me.lblundcompra.TabIndex = 39
        Me.lblundcompra.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblundcompra.Visible = False
        '
        'lbltotalpedido
        '
        Me.lbltotalpedido.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbltotalpedido.BackColor = System.Drawing.Color.Transparent
        Me.lbltotalpedido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbltotalpedido.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotalpedido.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbltotalpedido.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lbltotalpedido.ImageKey = "(none)"
        Me.lbltotalpedido.Location = New System.Drawing.Point(586, 236)
        Me.lbltotalpedido.Name = "lbltotalpedido"
        Me.lbltotalpedido.Size = New System.Drawing.Size(88, 17)
        Me.lbltotalpedido.TabIndex = 40
        Me.lbltotalpedido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataAtualizacaoestoque
        '
        Me.lblDataAtualizacaoestoque.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDataAtualizacaoestoque.BackColor = System.Drawing.Color.Transparent
        Me.lblDataAtualizacaoestoque.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDataAtualizacaoestoque.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataAtualizacaoestoque.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblDataAtualizacaoestoque.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblDataAtualizacaoestoque.ImageKey = "(none)"
        Me.lblDataAtualizacaoestoque.Location = New System.Drawing.Point(256, 902)
        Me.lblDataAtualizacaoestoque.Name = "lblDataAtualizacaoestoque"
        Me.lblDataAtualizacaoestoque.Size = New System.Drawing.Size(22, 20)
        Me.lblDataAtualizacaoestoque.TabIndex = 38
        Me.lblDataAtualizacaoestoque.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDataAtualizacaoestoque.Visible = False
        '
        'chkAtuPrecoVenda
        '
        Me.chkAtuPrecoVenda.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAtuPrecoVenda.AutoSize = True
        Me.chkAtuPrecoVenda.Location = New System.Drawing.Point(419, 236)
        Me.chkAtuPrecoVenda.Name = "chkAtuPrecoVenda"
        Me.chkAtuPrecoVenda.Size = New System.Drawing.Size(129, 17)
        Me.chkAtuPrecoVenda.TabIndex = 41
        Me.chkAtuPrecoVenda.Text = "Atualizar preço venda"
        Me.ToolTip1.SetToolTip(Me.chkAtuPrecoVenda, "Deixe marcado caso deseje que o preço de venda do produto seja atualizado juntamen" &
        "te com o estoque")
        Me.chkAtuPrecoVenda.UseVisualStyleBackColor = True
        '
        'btnadd
        '
        Me.btnadd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnadd.Location = New System.Drawing.Point(7, 236)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(69, 23)
        Me.btnadd.TabIndex = 34
        Me.btnadd.Text = "I&ncluir"
        Me.btnadd.UseVisualStyleBackColor = True
        '
        'btnAtualizaEstoque
        '
        Me.btnAtualizaEstoque.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAtualizaEstoque.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAtualizaEstoque.ImageKey = "Symbol-Refresh_32x32.png"
        Me.btnAtualizaEstoque.ImageList = Me.ImageList1
        Me.btnAtualizaEstoque.Location = New System.Drawing.Point(284, 236)
        Me.btnAtualizaEstoque.Name = "btnAtualizaEstoque"
        Me.btnAtualizaEstoque.Size = New System.Drawing.Size(116, 23)
        Me.btnAtualizaEstoque.TabIndex = 39
        Me.btnAtualizaEstoque.Text = "Atualizar Estoque"
        Me.btnAtualizaEstoque.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAtualizaEstoque.UseVisualStyleBackColor = True
        '
        'btnremove
        '
        Me.btnremove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnremove.Location = New System.Drawing.Point(173, 236)
        Me.btnremove.Name = "btnremove"
        Me.btnremove.Size = New System.Drawing.Size(69, 23)
        Me.btnremove.TabIndex = 36
        Me.btnremove.Text = "&Remover"
        Me.btnremove.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Location = New System.Drawing.Point(90, 236)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(69, 23)
        Me.btnEdit.TabIndex = 35
        Me.btnEdit.Text = "A&lterar"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.chkAtualizarCaixa)
        Me.TabPage2.Controls.Add(Me.btnAddFatura)
        Me.TabPage2.Controls.Add(Me.btnEditFatura)
        Me.TabPage2.Controls.Add(Me.btnRemoveFatura)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.lblTotalFaturas)
        Me.TabPage2.Controls.Add(Me.btnAtualizaFinanceiro)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(686, 269)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Faturas   "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'chkAtualizarCaixa
        '
        Me.chkAtualizarCaixa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAtualizarCaixa.AutoSize = True
        Me.chkAtualizarCaixa.Location = New System.Drawing.Point(422, 244)
        Me.chkAtualizarCaixa.Name = "chkAtualizarCaixa"
        Me.chkAtualizarCaixa.Size = New System.Drawing.Size(125, 17)
        Me.chkAtualizarCaixa.TabIndex = 47
        Me.chkAtualizarCaixa.Text = "Atualizar Caixa Diário"
        Me.ToolTip1.SetToolTip(Me.chkAtualizarCaixa, "Marque caso existam compras feitas à vista (com a data de hoje) para atualização " &
        "do movimento do Caixa Diário")
        Me.chkAtualizarCaixa.UseVisualStyleBackColor = True
        '
        'btnAddFatura
        '
        Me.btnAddFatura.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAddFatura.Location = New System.Drawing.Point(6, 240)
        Me.btnAddFatura.Name = "btnAddFatura"
        Me.btnAddFatura.Size = New System.Drawing.Size(69, 23)
        Me.btnAddFatura.TabIndex = 11
        Me.btnAddFatura.Text = "I&ncluir"
        Me.btnAddFatura.UseVisualStyleBackColor = True
        '
        'btnEditFatura
        '
        Me.btnEditFatura.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEditFatura.Location = New System.Drawing.Point(89, 240)
        Me.btnEditFatura.Name = "btnEditFatura"
        Me.btnEditFatura.Size = New System.Drawing.Size(69, 23)
        Me.btnEditFatura.TabIndex = 12
        Me.btnEditFatura.Text = "A&lterar"
        Me.btnEditFatura.UseVisualStyleBackColor = True
        '
        'btnRemoveFatura
        '
        Me.btnRemoveFatura.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveFatura.Location = New System.Drawing.Point(172, 240)
        Me.btnRemoveFatura.Name = "btnRemoveFatura"
        Me.btnRemoveFatura.Size = New System.Drawing.Size(69, 23)
        Me.btnRemoveFatura.TabIndex = 13
        Me.btnRemoveFatura.Text = "&Remover"
        Me.btnRemoveFatura.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.btnadditemfatura)
        Me.GroupBox4.Controls.Add(Me.lblidentradaestoquefaturas)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Controls.Add(Me.cboreferentea)
        Me.GroupBox4.Controls.Add(Me.lblDataAtualizacaofatura)
        Me.GroupBox4.Controls.Add(Me.mskmulta)
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Controls.Add(Me.mskmoradia)
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.mskvencimento)
        Me.GroupBox4.Controls.Add(Me.mskvalor)
        Me.GroupBox4.Controls.Add(Me.Label32)
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox4.Controls.Add(Me.txtnumero)
        Me.GroupBox4.Controls.Add(Me.dgv2)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(673, 229)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        '
        'btnadditemfatura
        '
        Me.btnadditemfatura.Image = CType(resources.GetObject("btnadditemfatura.Image"), System.Drawing.Image)
        Me.btnadditemfatura.Location = New System.Drawing.Point(95, 32)
        Me.btnadditemfatura.Name = "btnadditemfatura"
        Me.btnadditemfatura.Size = New System.Drawing.Size(22, 20)
        Me.btnadditemfatura.TabIndex = 3
        Me.btnadditemfatura.TabStop = False
        Me.btnadditemfatura.UseVisualStyleBackColor = True
        '
        'lblidentradaestoquefaturas
        '
        Me.lblidentradaestoquefaturas.BackColor = System.Drawing.Color.Transparent
        Me.lblidentradaestoquefaturas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidentradaestoquefaturas.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidentradaestoquefaturas.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidentradaestoquefaturas.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidentradaestoquefaturas.ImageKey = "(none)"
        Me.lblidentradaestoquefaturas.Location = New System.Drawing.Point(244, 219)
        Me.lblidentradaestoquefaturas.Name = "lblidentradaestoquefaturas"
        Me.lblidentradaestoquefaturas.Size = New System.Drawing.Size(33, 15)
        Me.lblidentradaestoquefaturas.TabIndex = 46
        Me.lblidentradaestoquefaturas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidentradaestoquefaturas.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(123, 15)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(66, 13)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "Referente a:"
        '
        'cboreferentea
        '
        Me.cboreferentea.FormattingEnabled = True
        Me.cboreferentea.Items.AddRange(New Object() {"Produtos", "Frete"})
        Me.cboreferentea.Location = New System.Drawing.Point(126, 31)
        Me.cboreferentea.Name = "cboreferentea"
        Me.cboreferentea.Size = New System.Drawing.Size(153, 21)
        Me.cboreferentea.TabIndex = 4
        '
        'lblDataAtualizacaofatura
        '
        Me.lblDataAtualizacaofatura.BackColor = System.Drawing.Color.Transparent
        Me.lblDataAtualizacaofatura.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDataAtualizacaofatura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataAtualizacaofatura.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblDataAtualizacaofatura.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblDataAtualizacaofatura.ImageKey = "(none)"
        Me.lblDataAtualizacaofatura.Location = New System.Drawing.Point(245, 217)
        Me.lblDataAtualizacaofatura.Name = "lblDataAtualizacaofatura"
        Me.lblDataAtualizacaofatura.Size = New System.Drawing.Size(18, 17)
        Me.lblDataAtualizacaofatura.TabIndex = 42
        Me.lblDataAtualizacaofatura.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDataAtualizacaofatura.Visible = False
        '
        'mskmulta
        '
        Me.mskmulta.Location = New System.Drawing.Point(523, 32)
        Me.mskmulta.Name = "mskmulta"
        Me.mskmulta.Size = New System.Drawing.Size(69, 20)
        Me.mskmulta.TabIndex = 12
        Me.mskmulta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskmulta.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(521, 15)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(85, 13)
        Me.Label35.TabIndex = 11
        Me.Label35.Text = "Multa atraso (%):"
        '
        'mskmoradia
        '
        Me.mskmoradia.Location = New System.Drawing.Point(437, 32)
        Me.mskmoradia.Name = "mskmoradia"
        Me.mskmoradia.Size = New System.Drawing.Size(69, 20)
        Me.mskmoradia.TabIndex = 10
        Me.mskmoradia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskmoradia.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(434, 15)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(81, 13)
        Me.Label34.TabIndex = 9
        Me.Label34.Text = "Mora Diária (%):"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(356, 17)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(66, 13)
        Me.Label33.TabIndex = 7
        Me.Label33.Text = "Vencimento:"
        '
        'mskvencimento
        '
        Me.mskvencimento.Location = New System.Drawing.Point(358, 32)
        Me.mskvencimento.Mask = "00/00/0000"
        Me.mskvencimento.Name = "mskvencimento"
        Me.mskvencimento.Size = New System.Drawing.Size(69, 20)
        Me.mskvencimento.TabIndex = 8
        Me.mskvencimento.ValidatingType = GetType(Date)
        '
        'mskvalor
        '
        Me.mskvalor.Location = New System.Drawing.Point(285, 32)
        Me.mskvalor.Name = "mskvalor"
        Me.mskvalor.Size = New System.Drawing.Size(65, 20)
        Me.mskvalor.TabIndex = 6
        Me.mskvalor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvalor.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(282, 15)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(34, 13)
        Me.Label32.TabIndex = 5
        Me.Label32.Text = "Valor:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(4, 17)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(88, 13)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Nº Título/Fatura:"
        '
        'txtnumero
        '
        Me.txtnumero.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnumero.Location = New System.Drawing.Point(6, 33)
        Me.txtnumero.MaxLength = 40
        Me.txtnumero.Name = "txtnumero"
        Me.txtnumero.Size = New System.Drawing.Size(83, 20)
        Me.txtnumero.TabIndex = 1
        '
        'dgv2
        '
        Me.dgv2.AllowUserToAddRows = False
        Me.dgv2.AllowUserToDeleteRows = False
        Me.dgv2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgv2.ColumnHeadersHeight = 24
        Me.dgv2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.nTituloFatura, Me.Valor, Me.Vencimento, Me.Mora, Me.multa, Me.referentea})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv2.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgv2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv2.GridColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dgv2.Location = New System.Drawing.Point(3, 58)
        Me.dgv2.Name = "dgv2"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv2.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgv2.RowHeadersWidth = 20
        Me.dgv2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgv2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv2.Size = New System.Drawing.Size(658, 165)
        Me.dgv2.TabIndex = 10
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "id"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 40
        '
        'nTituloFatura
        '
        Me.nTituloFatura.HeaderText = "Nº Título/Fatura"
        Me.nTituloFatura.Name = "nTituloFatura"
        Me.nTituloFatura.Width = 110
        '
        'Valor
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = "0"
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle7
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.Width = 56
        '
        'Vencimento
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Vencimento.DefaultCellStyle = DataGridViewCellStyle8
        Me.Vencimento.HeaderText = "Vencimento"
        Me.Vencimento.Name = "Vencimento"
        Me.Vencimento.Width = 88
        '
        'Mora
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = "0"
        Me.Mora.DefaultCellStyle = DataGridViewCellStyle9
        Me.Mora.HeaderText = "Mora"
        Me.Mora.Name = "Mora"
        Me.Mora.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Mora.Width = 56
        '
        'multa
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.multa.DefaultCellStyle = DataGridViewCellStyle10
        Me.multa.HeaderText = "Multa"
        Me.multa.Name = "multa"
        Me.multa.Width = 58
        '
        'referentea
        '
        Me.referentea.HeaderText = "Referência"
        Me.referentea.Name = "referentea"
        Me.referentea.Width = 84
        '
        'lblTotalFaturas
        '
        Me.lblTotalFaturas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalFaturas.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalFaturas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalFaturas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalFaturas.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblTotalFaturas.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblTotalFaturas.ImageKey = "(none)"
        Me.lblTotalFaturas.Location = New System.Drawing.Point(538, 222)
        Me.lblTotalFaturas.Name = "lblTotalFaturas"
        Me.lblTotalFaturas.Size = New System.Drawing.Size(88, 17)
        Me.lblTotalFaturas.TabIndex = 14
        Me.lblTotalFaturas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAtualizaFinanceiro
        '
        Me.btnAtualizaFinanceiro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAtualizaFinanceiro.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAtualizaFinanceiro.ImageKey = "Symbol-Refresh_32x32.png"
        Me.btnAtualizaFinanceiro.ImageList = Me.ImageList1
        Me.btnAtualizaFinanceiro.Location = New System.Drawing.Point(283, 240)
        Me.btnAtualizaFinanceiro.Name = "btnAtualizaFinanceiro"
        Me.btnAtualizaFinanceiro.Size = New System.Drawing.Size(123, 23)
        Me.btnAtualizaFinanceiro.TabIndex = 43
        Me.btnAtualizaFinanceiro.Text = "Atualizar Financeiro"
        Me.btnAtualizaFinanceiro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAtualizaFinanceiro.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.TabControl1)
        Me.GroupBox5.Location = New System.Drawing.Point(25, 196)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(706, 297)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'txtNomeArquivo
        '
        Me.txtNomeArquivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtNomeArquivo.Enabled = False
        Me.txtNomeArquivo.Location = New System.Drawing.Point(364, 539)
        Me.txtNomeArquivo.Name = "txtNomeArquivo"
        Me.txtNomeArquivo.Size = New System.Drawing.Size(38, 20)
        Me.txtNomeArquivo.TabIndex = 137
        Me.txtNomeArquivo.Visible = False
        '
        'cmdImpNfe
        '
        Me.cmdImpNfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdImpNfe.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdImpNfe.ImageKey = "importar_nfe_32x32.png"
        Me.cmdImpNfe.ImageList = Me.ImageList2
        Me.cmdImpNfe.Location = New System.Drawing.Point(454, 508)
        Me.cmdImpNfe.Name = "cmdImpNfe"
        Me.cmdImpNfe.Size = New System.Drawing.Size(62, 51)
        Me.cmdImpNfe.TabIndex = 5
        Me.cmdImpNfe.Text = "&Imp. NFe"
        Me.cmdImpNfe.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdImpNfe.UseVisualStyleBackColor = True
        '
        'btnImprimir
        '
        Me.btnImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImprimir.ImageKey = "Printer.ico"
        Me.btnImprimir.ImageList = Me.ImageList2
        Me.btnImprimir.Location = New System.Drawing.Point(540, 509)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(62, 51)
        Me.btnImprimir.TabIndex = 5
        Me.btnImprimir.Text = "&Imprimir"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImprimir.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.ImageKey = "Shutdown.ico"
        Me.btnSair.ImageList = Me.ImageList2
        Me.btnSair.Location = New System.Drawing.Point(659, 509)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(62, 52)
        Me.btnSair.TabIndex = 4
        Me.btnSair.TabStop = False
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'frmEntradaestoque
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(743, 571)
        Me.Controls.Add(Me.txtNomeArquivo)
        Me.Controls.Add(Me.cmdImpNfe)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmEntradaestoque"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Entrada de produtos no estoque (cadastrar compras)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
