Partial Class frmChamadosAtendimento
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChamadosAtendimento))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblhorario = New System.Windows.Forms.Label()
        Me.lbldata = New System.Windows.Forms.Label()
        Me.lblNomeRazao = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.mskplaca = New System.Windows.Forms.MaskedTextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtdescacessorios = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtqtdacessorios = New System.Windows.Forms.TextBox()
        Me.txttensaochegada = New System.Windows.Forms.TextBox()
        Me.txtnrlacre = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chktrazidolaboratorio = New System.Windows.Forms.CheckBox()
        Me.mskvalor = New System.Windows.Forms.MaskedTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbodefeitoconstatado = New System.Windows.Forms.ComboBox()
        Me.lbliddefeitoconstatado = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtdescdefeitoconstatado = New System.Windows.Forms.TextBox()
        Me.lblidchamadositens = New System.Windows.Forms.Label()
        Me.dtvItens = New System.Windows.Forms.DataGridView()
        Me.idchamadositens = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nrserie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nrpatrimonio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.placa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descdefeitoreclamado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iddefeitoreclamado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codtipoequipamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.equipamentotrazido = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.iddefeitoconstatado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descdefeitoconstatado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tensao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qtdacessorios = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descacessorios = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nrlacre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valorcobrado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idclientecontratoitem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnAlteraProduto = New System.Windows.Forms.Button()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnRemoveProduto = New System.Windows.Forms.Button()
        Me.lbliddefeito = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cboDefeitoPadrao = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtdescdefeito = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtnrpatrimonio = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtnrserie = New System.Windows.Forms.TextBox()
        Me.lblCodTipoEquipamento = New System.Windows.Forms.Label()
        Me.cboTipoEquipamento = New System.Windows.Forms.ComboBox()
        Me.Label999 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblidOrcamento = New System.Windows.Forms.Label()
        Me.lblTotalOrcamento = New System.Windows.Forms.Label()
        Me.lblValorPecas = New System.Windows.Forms.Label()
        Me.lblValorServicos = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblCodCondicaoPg = New System.Windows.Forms.Label()
        Me.cboCodCondicaoPagamento = New System.Windows.Forms.ComboBox()
        Me.btnEntrega = New System.Windows.Forms.Button()
        Me.btnredu1 = New System.Windows.Forms.Button()
        Me.chkPago = New System.Windows.Forms.CheckBox()
        Me.mskvalorcobrado = New System.Windows.Forms.MaskedTextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.dtpdatacancelamento = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkcancelado = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtmotivocancelamento = New System.Windows.Forms.TextBox()
        Me.chkatendimentogarantia = New System.Windows.Forms.CheckBox()
        Me.mskvalordeslocamento = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpdataatendimento = New System.Windows.Forms.DateTimePicker()
        Me.mskhorarioatendimento = New System.Windows.Forms.MaskedTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lblcodtecnico = New System.Windows.Forms.Label()
        Me.cbocodtecnico = New System.Windows.Forms.ComboBox()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnSair = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdImprimir = New System.Windows.Forms.Button()
        Me.cmdPesquisar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAlterar = New System.Windows.Forms.Button()
        Me.btnConfirmarOperacao = New System.Windows.Forms.Button()
        Me.cmdExcluir = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.chkMostrarValores = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dtvItens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.lblhorario)
        Me.GroupBox1.Controls.Add(Me.lbldata)
        Me.GroupBox1.Controls.Add(Me.lblNomeRazao)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(24, -1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(681, 62)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(8, 31)
        Me.txtCodigo.MaxLength = 10
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(80, 20)
        Me.txtCodigo.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ImageKey = "procurar_24x24.png"
        Me.Button2.ImageList = Me.ImageList1
        Me.Button2.Location = New System.Drawing.Point(89, 31)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 22)
        Me.Button2.TabIndex = 2
        Me.Button2.TabStop = False
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "procurar_24x24.png")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(281, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 13)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Cliente:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(219, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(33, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Hora:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(114, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Data:"
        '
        'lblhorario
        '
        Me.lblhorario.BackColor = System.Drawing.Color.Transparent
        Me.lblhorario.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblhorario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblhorario.ForeColor = System.Drawing.Color.Black
        Me.lblhorario.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblhorario.ImageKey = "(none)"
        Me.lblhorario.Location = New System.Drawing.Point(222, 31)
        Me.lblhorario.Name = "lblhorario"
        Me.lblhorario.Size = New System.Drawing.Size(54, 20)
        Me.lblhorario.TabIndex = 6
        Me.lblhorario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbldata
        '
        Me.lbldata.BackColor = System.Drawing.Color.Transparent
        Me.lbldata.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbldata.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldata.ForeColor = System.Drawing.Color.Black
        Me.lbldata.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lbldata.ImageKey = "(none)"
        Me.lbldata.Location = New System.Drawing.Point(116, 31)
        Me.lbldata.Name = "lbldata"
        Me.lbldata.Size = New System.Drawing.Size(100, 20)
        Me.lbldata.TabIndex = 4
        Me.lbldata.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNomeRazao
        '
        Me.lblNomeRazao.BackColor = System.Drawing.Color.Transparent
        Me.lblNomeRazao.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNomeRazao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeRazao.ForeColor = System.Drawing.Color.Black
        Me.lblNomeRazao.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblNomeRazao.ImageKey = "(none)"
        Me.lblNomeRazao.Location = New System.Drawing.Point(282, 31)
        Me.lblNomeRazao.Name = "lblNomeRazao"
        Me.lblNomeRazao.Size = New System.Drawing.Size(392, 20)
        Me.lblNomeRazao.TabIndex = 8
        Me.lblNomeRazao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nº Chamado:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.mskplaca)
        Me.GroupBox3.Controls.Add(Me.Label48)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.txtdescacessorios)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txtqtdacessorios)
        Me.GroupBox3.Controls.Add(Me.txttensaochegada)
        Me.GroupBox3.Controls.Add(Me.txtnrlacre)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.chktrazidolaboratorio)
        Me.GroupBox3.Controls.Add(Me.mskvalor)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.cbodefeitoconstatado)
        Me.GroupBox3.Controls.Add(Me.lbliddefeitoconstatado)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtdescdefeitoconstatado)
        Me.GroupBox3.Controls.Add(Me.lblidchamadositens)
        Me.GroupBox3.Controls.Add(Me.dtvItens)
        Me.GroupBox3.Controls.Add(Me.btnAlteraProduto)
        Me.GroupBox3.Controls.Add(Me.btnRemoveProduto)
        Me.GroupBox3.Controls.Add(Me.lbliddefeito)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.cboDefeitoPadrao)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.txtdescdefeito)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtnrpatrimonio)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtnrserie)
        Me.GroupBox3.Controls.Add(Me.lblCodTipoEquipamento)
        Me.GroupBox3.Controls.Add(Me.cboTipoEquipamento)
        Me.GroupBox3.Controls.Add(Me.Label999)
        Me.GroupBox3.Location = New System.Drawing.Point(24, 62)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(681, 411)
        Me.GroupBox3.TabIndex = 103
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Dados dos Equipamentos/Bens"
        '
        'mskplaca
        '
        Me.mskplaca.Location = New System.Drawing.Point(609, 27)
        Me.mskplaca.Mask = "AAAAAAAA"
        Me.mskplaca.Name = "mskplaca"
        Me.mskplaca.Size = New System.Drawing.Size(66, 20)
        Me.mskplaca.TabIndex = 46
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(607, 11)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(37, 13)
        Me.Label48.TabIndex = 47
        Me.Label48.Text = "Placa:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label4.ImageKey = "(none)"
        Me.Label4.Location = New System.Drawing.Point(219, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 14)
        Me.Label4.TabIndex = 40
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Visible = False
        '
        'txtdescacessorios
        '
        Me.txtdescacessorios.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtdescacessorios.Location = New System.Drawing.Point(135, 272)
        Me.txtdescacessorios.MaxLength = 70
        Me.txtdescacessorios.Name = "txtdescacessorios"
        Me.txtdescacessorios.Size = New System.Drawing.Size(539, 20)
        Me.txtdescacessorios.TabIndex = 36
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(95, 257)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(142, 13)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "Qtd. Acessórios e descrição:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 257)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Tensão:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtqtdacessorios
        '
        Me.txtqtdacessorios.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtqtdacessorios.Location = New System.Drawing.Point(95, 272)
        Me.txtqtdacessorios.MaxLength = 2
        Me.txtqtdacessorios.Name = "txtqtdacessorios"
        Me.txtqtdacessorios.Size = New System.Drawing.Size(30, 20)
        Me.txtqtdacessorios.TabIndex = 35
        '
        'txttensaochegada
        '
        Me.txttensaochegada.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txttensaochegada.Location = New System.Drawing.Point(9, 272)
        Me.txttensaochegada.MaxLength = 10
        Me.txttensaochegada.Name = "txttensaochegada"
        Me.txttensaochegada.Size = New System.Drawing.Size(79, 20)
        Me.txttensaochegada.TabIndex = 33
        '
        'txtnrlacre
        '
        Me.txtnrlacre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnrlacre.Location = New System.Drawing.Point(9, 236)
        Me.txtnrlacre.MaxLength = 10
        Me.txtnrlacre.Name = "txtnrlacre"
        Me.txtnrlacre.Size = New System.Drawing.Size(79, 20)
        Me.txtnrlacre.TabIndex = 28
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 221)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 13)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Nº Lacre:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chktrazidolaboratorio
        '
        Me.chktrazidolaboratorio.AutoSize = True
        Me.chktrazidolaboratorio.Location = New System.Drawing.Point(191, 240)
        Me.chktrazidolaboratorio.Name = "chktrazidolaboratorio"
        Me.chktrazidolaboratorio.Size = New System.Drawing.Size(427, 17)
        Me.chktrazidolaboratorio.TabIndex = 31
        Me.chktrazidolaboratorio.Text = "Equipamento trazido ao laboratório/oficina para continuidade do conserto/orçamento"
        Me.chktrazidolaboratorio.UseVisualStyleBackColor = True
        '
        'mskvalor
        '
        Me.mskvalor.Location = New System.Drawing.Point(94, 236)
        Me.mskvalor.Name = "mskvalor"
        Me.mskvalor.Size = New System.Drawing.Size(90, 20)
        Me.mskvalor.TabIndex = 30
        Me.mskvalor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvalor.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(94, 221)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 13)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Valor Cobrado:"
        '
        'cbodefeitoconstatado
        '
        Me.cbodefeitoconstatado.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbodefeitoconstatado.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbodefeitoconstatado.FormattingEnabled = True
        Me.cbodefeitoconstatado.Location = New System.Drawing.Point(6, 143)
        Me.cbodefeitoconstatado.Name = "cbodefeitoconstatado"
        Me.cbodefeitoconstatado.Size = New System.Drawing.Size(668, 21)
        Me.cbodefeitoconstatado.TabIndex = 23
        '
        'lbliddefeitoconstatado
        '
        Me.lbliddefeitoconstatado.BackColor = System.Drawing.Color.Transparent
        Me.lbliddefeitoconstatado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbliddefeitoconstatado.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbliddefeitoconstatado.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbliddefeitoconstatado.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lbliddefeitoconstatado.ImageKey = "(none)"
        Me.lbliddefeitoconstatado.Location = New System.Drawing.Point(637, 126)
        Me.lbliddefeitoconstatado.Name = "lbliddefeitoconstatado"
        Me.lbliddefeitoconstatado.Size = New System.Drawing.Size(33, 14)
        Me.lbliddefeitoconstatado.TabIndex = 24
        Me.lbliddefeitoconstatado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(250, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Defeito padrão associado ao problema Encontrado:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 166)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(195, 13)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Defeito Constatado/Serviço executado:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdescdefeitoconstatado
        '
        Me.txtdescdefeitoconstatado.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtdescdefeitoconstatado.Location = New System.Drawing.Point(6, 181)
        Me.txtdescdefeitoconstatado.MaxLength = 1024
        Me.txtdescdefeitoconstatado.Multiline = True
        Me.txtdescdefeitoconstatado.Name = "txtdescdefeitoconstatado"
        Me.txtdescdefeitoconstatado.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtdescdefeitoconstatado.Size = New System.Drawing.Size(668, 37)
        Me.txtdescdefeitoconstatado.TabIndex = 26
        '
        'lblidchamadositens
        '
        Me.lblidchamadositens.BackColor = System.Drawing.Color.Transparent
        Me.lblidchamadositens.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidchamadositens.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidchamadositens.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidchamadositens.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidchamadositens.ImageKey = "(none)"
        Me.lblidchamadositens.Location = New System.Drawing.Point(259, 10)
        Me.lblidchamadositens.Name = "lblidchamadositens"
        Me.lblidchamadositens.Size = New System.Drawing.Size(33, 14)
        Me.lblidchamadositens.TabIndex = 11
        Me.lblidchamadositens.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtvItens
        '
        Me.dtvItens.AllowUserToAddRows = False
        Me.dtvItens.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.dtvItens.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dtvItens.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtvItens.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dtvItens.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dtvItens.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idchamadositens, Me.descricao, Me.nrserie, Me.nrpatrimonio, Me.placa, Me.descdefeitoreclamado, Me.iddefeitoreclamado, Me.codtipoequipamento, Me.equipamentotrazido, Me.iddefeitoconstatado, Me.descdefeitoconstatado, Me.tensao, Me.qtdacessorios, Me.descacessorios, Me.nrlacre, Me.valorcobrado, Me.idclientecontratoitem})
        Me.dtvItens.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dtvItens.Location = New System.Drawing.Point(6, 320)
        Me.dtvItens.Name = "dtvItens"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtvItens.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dtvItens.RowHeadersWidth = 10
        Me.dtvItens.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dtvItens.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtvItens.Size = New System.Drawing.Size(667, 86)
        Me.dtvItens.TabIndex = 39
        '
        'idchamadositens
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.idchamadositens.DefaultCellStyle = DataGridViewCellStyle4
        Me.idchamadositens.HeaderText = "Item"
        Me.idchamadositens.MaxInputLength = 10
        Me.idchamadositens.Name = "idchamadositens"
        Me.idchamadositens.Visible = False
        Me.idchamadositens.Width = 40
        '
        'descricao
        '
        Me.descricao.HeaderText = "Tipo"
        Me.descricao.Name = "descricao"
        Me.descricao.ReadOnly = True
        Me.descricao.Width = 330
        '
        'nrserie
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.nrserie.DefaultCellStyle = DataGridViewCellStyle5
        Me.nrserie.HeaderText = "Nº Série"
        Me.nrserie.Name = "nrserie"
        Me.nrserie.Width = 150
        '
        'nrpatrimonio
        '
        Me.nrpatrimonio.HeaderText = "Nº Patrimônio"
        Me.nrpatrimonio.Name = "nrpatrimonio"
        '
        'placa
        '
        Me.placa.HeaderText = "Placa"
        Me.placa.Name = "placa"
        Me.placa.ReadOnly = True
        '
        'descdefeitoreclamado
        '
        Me.descdefeitoreclamado.HeaderText = "Defeito"
        Me.descdefeitoreclamado.Name = "descdefeitoreclamado"
        Me.descdefeitoreclamado.Visible = False
        '
        'iddefeitoreclamado
        '
        Me.iddefeitoreclamado.HeaderText = "iddefeitoreclamado"
        Me.iddefeitoreclamado.Name = "iddefeitoreclamado"
        Me.iddefeitoreclamado.Visible = False
        '
        'codtipoequipamento
        '
        Me.codtipoequipamento.HeaderText = "codtipoequipamento"
        Me.codtipoequipamento.Name = "codtipoequipamento"
        Me.codtipoequipamento.Visible = False
        '
        'equipamentotrazido
        '
        Me.equipamentotrazido.HeaderText = "Laboratório?"
        Me.equipamentotrazido.Name = "equipamentotrazido"
        Me.equipamentotrazido.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.equipamentotrazido.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.equipamentotrazido.Width = 70
        '
        'iddefeitoconstatado
        '
        Me.iddefeitoconstatado.HeaderText = "iddefeitoconstatado"
        Me.iddefeitoconstatado.Name = "iddefeitoconstatado"
        Me.iddefeitoconstatado.Visible = False
        '
        'descdefeitoconstatado
        '
        Me.descdefeitoconstatado.HeaderText = "descdefeitoconstatado"
        Me.descdefeitoconstatado.Name = "descdefeitoconstatado"
        Me.descdefeitoconstatado.Visible = False
        '
        'tensao
        '
        Me.tensao.HeaderText = "tensao"
        Me.tensao.Name = "tensao"
        Me.tensao.Visible = False
        '
        'qtdacessorios
        '
        Me.qtdacessorios.HeaderText = "qtdacessorios"
        Me.qtdacessorios.Name = "qtdacessorios"
        Me.qtdacessorios.Visible = False
        '
        'descacessorios
        '
        Me.descacessorios.HeaderText = "descacessorios"
        Me.descacessorios.Name = "descacessorios"
        Me.descacessorios.Visible = False
        '
        'nrlacre
        '
        Me.nrlacre.HeaderText = "nrlacre"
        Me.nrlacre.Name = "nrlacre"
        Me.nrlacre.Visible = False
        '
        'valorcobrado
        '
        Me.valorcobrado.HeaderText = "valorcobrado"
        Me.valorcobrado.Name = "valorcobrado"
        Me.valorcobrado.Visible = False
        '
        'idclientecontratoitem
        '
        Me.idclientecontratoitem.HeaderText = "idclientecontratoitem"
        Me.idclientecontratoitem.Name = "idclientecontratoitem"
        Me.idclientecontratoitem.ReadOnly = True
        Me.idclientecontratoitem.Visible = False
        '
        'btnAlteraProduto
        '
        Me.btnAlteraProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlteraProduto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAlteraProduto.ImageKey = "check_24x24.png"
        Me.btnAlteraProduto.ImageList = Me.ImageList3
        Me.btnAlteraProduto.Location = New System.Drawing.Point(9, 293)
        Me.btnAlteraProduto.Name = "btnAlteraProduto"
        Me.btnAlteraProduto.Size = New System.Drawing.Size(90, 22)
        Me.btnAlteraProduto.TabIndex = 37
        Me.btnAlteraProduto.TabStop = False
        Me.btnAlteraProduto.Text = "<F3> Confirmar"
        Me.btnAlteraProduto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAlteraProduto.UseVisualStyleBackColor = True
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "Add-peq.png")
        Me.ImageList3.Images.SetKeyName(1, "check_24x24.png")
        Me.ImageList3.Images.SetKeyName(2, "procurar_24x24.png")
        Me.ImageList3.Images.SetKeyName(3, "Symbol-Refresh_32x32.png")
        Me.ImageList3.Images.SetKeyName(4, "Redo_16x16.png")
        Me.ImageList3.Images.SetKeyName(5, "Remove_24x24.png")
        Me.ImageList3.Images.SetKeyName(6, "Undo.ico")
        '
        'btnRemoveProduto
        '
        Me.btnRemoveProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveProduto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveProduto.ImageKey = "Remove_24x24.png"
        Me.btnRemoveProduto.ImageList = Me.ImageList3
        Me.btnRemoveProduto.Location = New System.Drawing.Point(584, 293)
        Me.btnRemoveProduto.Name = "btnRemoveProduto"
        Me.btnRemoveProduto.Size = New System.Drawing.Size(90, 22)
        Me.btnRemoveProduto.TabIndex = 38
        Me.btnRemoveProduto.TabStop = False
        Me.btnRemoveProduto.Text = "<F4> Remover"
        Me.btnRemoveProduto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemoveProduto.UseVisualStyleBackColor = True
        '
        'lbliddefeito
        '
        Me.lbliddefeito.BackColor = System.Drawing.Color.Transparent
        Me.lbliddefeito.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbliddefeito.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbliddefeito.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbliddefeito.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lbliddefeito.ImageKey = "(none)"
        Me.lbliddefeito.Location = New System.Drawing.Point(637, 49)
        Me.lbliddefeito.Name = "lbliddefeito"
        Me.lbliddefeito.Size = New System.Drawing.Size(33, 14)
        Me.lbliddefeito.TabIndex = 19
        Me.lbliddefeito.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 51)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(315, 13)
        Me.Label23.TabIndex = 17
        Me.Label23.Text = "Defeito padrão associado ao equipamento e problema Informado:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboDefeitoPadrao
        '
        Me.cboDefeitoPadrao.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboDefeitoPadrao.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboDefeitoPadrao.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cboDefeitoPadrao.Enabled = False
        Me.cboDefeitoPadrao.FormattingEnabled = True
        Me.cboDefeitoPadrao.Location = New System.Drawing.Point(6, 66)
        Me.cboDefeitoPadrao.Name = "cboDefeitoPadrao"
        Me.cboDefeitoPadrao.Size = New System.Drawing.Size(668, 21)
        Me.cboDefeitoPadrao.TabIndex = 18
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 89)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(187, 13)
        Me.Label21.TabIndex = 20
        Me.Label21.Text = "Defeito informado/Serviço a executar:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdescdefeito
        '
        Me.txtdescdefeito.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtdescdefeito.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtdescdefeito.Enabled = False
        Me.txtdescdefeito.Location = New System.Drawing.Point(6, 104)
        Me.txtdescdefeito.MaxLength = 80
        Me.txtdescdefeito.Name = "txtdescdefeito"
        Me.txtdescdefeito.Size = New System.Drawing.Size(668, 20)
        Me.txtdescdefeito.TabIndex = 21
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(465, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(141, 13)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "Nº Patrimônio (tombamento):"
        '
        'txtnrpatrimonio
        '
        Me.txtnrpatrimonio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnrpatrimonio.Location = New System.Drawing.Point(467, 27)
        Me.txtnrpatrimonio.Name = "txtnrpatrimonio"
        Me.txtnrpatrimonio.Size = New System.Drawing.Size(136, 20)
        Me.txtnrpatrimonio.TabIndex = 16
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(340, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Nº de Série:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtnrserie
        '
        Me.txtnrserie.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnrserie.Location = New System.Drawing.Point(343, 27)
        Me.txtnrserie.Name = "txtnrserie"
        Me.txtnrserie.Size = New System.Drawing.Size(118, 20)
        Me.txtnrserie.TabIndex = 14
        '
        'lblCodTipoEquipamento
        '
        Me.lblCodTipoEquipamento.BackColor = System.Drawing.Color.Transparent
        Me.lblCodTipoEquipamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodTipoEquipamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodTipoEquipamento.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodTipoEquipamento.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodTipoEquipamento.ImageKey = "(none)"
        Me.lblCodTipoEquipamento.Location = New System.Drawing.Point(298, 10)
        Me.lblCodTipoEquipamento.Name = "lblCodTipoEquipamento"
        Me.lblCodTipoEquipamento.Size = New System.Drawing.Size(33, 14)
        Me.lblCodTipoEquipamento.TabIndex = 12
        Me.lblCodTipoEquipamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboTipoEquipamento
        '
        Me.cboTipoEquipamento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboTipoEquipamento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboTipoEquipamento.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cboTipoEquipamento.Enabled = False
        Me.cboTipoEquipamento.FormattingEnabled = True
        Me.cboTipoEquipamento.Location = New System.Drawing.Point(6, 27)
        Me.cboTipoEquipamento.Name = "cboTipoEquipamento"
        Me.cboTipoEquipamento.Size = New System.Drawing.Size(326, 21)
        Me.cboTipoEquipamento.TabIndex = 10
        '
        'Label999
        '
        Me.Label999.AutoSize = True
        Me.Label999.Location = New System.Drawing.Point(6, 12)
        Me.Label999.Name = "Label999"
        Me.Label999.Size = New System.Drawing.Size(96, 13)
        Me.Label999.TabIndex = 9
        Me.Label999.Text = "Tipo Equipamento:"
        Me.Label999.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblidOrcamento)
        Me.GroupBox4.Controls.Add(Me.lblTotalOrcamento)
        Me.GroupBox4.Controls.Add(Me.lblValorPecas)
        Me.GroupBox4.Controls.Add(Me.lblValorServicos)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.lblCodCondicaoPg)
        Me.GroupBox4.Controls.Add(Me.cboCodCondicaoPagamento)
        Me.GroupBox4.Controls.Add(Me.btnEntrega)
        Me.GroupBox4.Controls.Add(Me.btnredu1)
        Me.GroupBox4.Controls.Add(Me.chkPago)
        Me.GroupBox4.Controls.Add(Me.mskvalorcobrado)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.dtpdatacancelamento)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.chkcancelado)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.txtmotivocancelamento)
        Me.GroupBox4.Controls.Add(Me.chkatendimentogarantia)
        Me.GroupBox4.Controls.Add(Me.mskvalordeslocamento)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.dtpdataatendimento)
        Me.GroupBox4.Controls.Add(Me.mskhorarioatendimento)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.GroupBox4.Controls.Add(Me.lblcodtecnico)
        Me.GroupBox4.Controls.Add(Me.cbocodtecnico)
        Me.GroupBox4.Location = New System.Drawing.Point(24, 479)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(681, 119)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Dados finais sobre o atendimento:"
        '
        'lblidOrcamento
        '
        Me.lblidOrcamento.BackColor = System.Drawing.Color.Transparent
        Me.lblidOrcamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidOrcamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidOrcamento.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidOrcamento.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidOrcamento.ImageKey = "(none)"
        Me.lblidOrcamento.Location = New System.Drawing.Point(341, 96)
        Me.lblidOrcamento.Name = "lblidOrcamento"
        Me.lblidOrcamento.Size = New System.Drawing.Size(33, 14)
        Me.lblidOrcamento.TabIndex = 197
        Me.lblidOrcamento.Text = "0"
        Me.lblidOrcamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidOrcamento.Visible = False
        '
        'lblTotalOrcamento
        '
        Me.lblTotalOrcamento.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalOrcamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalOrcamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalOrcamento.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblTotalOrcamento.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblTotalOrcamento.ImageKey = "(none)"
        Me.lblTotalOrcamento.Location = New System.Drawing.Point(282, 95)
        Me.lblTotalOrcamento.Name = "lblTotalOrcamento"
        Me.lblTotalOrcamento.Size = New System.Drawing.Size(33, 14)
        Me.lblTotalOrcamento.TabIndex = 196
        Me.lblTotalOrcamento.Text = "0"
        Me.lblTotalOrcamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotalOrcamento.Visible = False
        '
        'lblValorPecas
        '
        Me.lblValorPecas.BackColor = System.Drawing.Color.Transparent
        Me.lblValorPecas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblValorPecas.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorPecas.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblValorPecas.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblValorPecas.ImageKey = "(none)"
        Me.lblValorPecas.Location = New System.Drawing.Point(244, 95)
        Me.lblValorPecas.Name = "lblValorPecas"
        Me.lblValorPecas.Size = New System.Drawing.Size(33, 14)
        Me.lblValorPecas.TabIndex = 195
        Me.lblValorPecas.Text = "0"
        Me.lblValorPecas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblValorPecas.Visible = False
        '
        'lblValorServicos
        '
        Me.lblValorServicos.BackColor = System.Drawing.Color.Transparent
        Me.lblValorServicos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblValorServicos.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorServicos.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblValorServicos.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblValorServicos.ImageKey = "(none)"
        Me.lblValorServicos.Location = New System.Drawing.Point(204, 95)
        Me.lblValorServicos.Name = "lblValorServicos"
        Me.lblValorServicos.Size = New System.Drawing.Size(33, 14)
        Me.lblValorServicos.TabIndex = 194
        Me.lblValorServicos.Text = "0"
        Me.lblValorServicos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblValorServicos.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(377, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(127, 13)
        Me.Label2.TabIndex = 193
        Me.Label2.Text = "Condição de Pagamento:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCodCondicaoPg
        '
        Me.lblCodCondicaoPg.BackColor = System.Drawing.Color.Transparent
        Me.lblCodCondicaoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodCondicaoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodCondicaoPg.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodCondicaoPg.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodCondicaoPg.ImageKey = "(none)"
        Me.lblCodCondicaoPg.Location = New System.Drawing.Point(640, 52)
        Me.lblCodCondicaoPg.Name = "lblCodCondicaoPg"
        Me.lblCodCondicaoPg.Size = New System.Drawing.Size(33, 14)
        Me.lblCodCondicaoPg.TabIndex = 192
        Me.lblCodCondicaoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCodCondicaoPagamento
        '
        Me.cboCodCondicaoPagamento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboCodCondicaoPagamento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCodCondicaoPagamento.FormattingEnabled = True
        Me.cboCodCondicaoPagamento.Location = New System.Drawing.Point(380, 70)
        Me.cboCodCondicaoPagamento.Name = "cboCodCondicaoPagamento"
        Me.cboCodCondicaoPagamento.Size = New System.Drawing.Size(294, 21)
        Me.cboCodCondicaoPagamento.Sorted = True
        Me.cboCodCondicaoPagamento.TabIndex = 191
        '
        'btnEntrega
        '
        Me.btnEntrega.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEntrega.ImageKey = "Symbol-Refresh_32x32.png"
        Me.btnEntrega.ImageList = Me.ImageList3
        Me.btnEntrega.Location = New System.Drawing.Point(602, 93)
        Me.btnEntrega.Name = "btnEntrega"
        Me.btnEntrega.Size = New System.Drawing.Size(73, 23)
        Me.btnEntrega.TabIndex = 190
        Me.btnEntrega.Text = "Atualizar"
        Me.btnEntrega.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEntrega.UseVisualStyleBackColor = True
        '
        'btnredu1
        '
        Me.btnredu1.ImageIndex = 6
        Me.btnredu1.ImageList = Me.ImageList3
        Me.btnredu1.Location = New System.Drawing.Point(505, 90)
        Me.btnredu1.Name = "btnredu1"
        Me.btnredu1.Size = New System.Drawing.Size(24, 23)
        Me.btnredu1.TabIndex = 189
        Me.btnredu1.UseVisualStyleBackColor = True
        Me.btnredu1.Visible = False
        '
        'chkPago
        '
        Me.chkPago.AutoSize = True
        Me.chkPago.Location = New System.Drawing.Point(366, 9)
        Me.chkPago.Name = "chkPago"
        Me.chkPago.Size = New System.Drawing.Size(51, 17)
        Me.chkPago.TabIndex = 57
        Me.chkPago.Text = "Pago"
        Me.chkPago.UseVisualStyleBackColor = True
        Me.chkPago.Visible = False
        '
        'mskvalorcobrado
        '
        Me.mskvalorcobrado.Enabled = False
        Me.mskvalorcobrado.Location = New System.Drawing.Point(584, 31)
        Me.mskvalorcobrado.Name = "mskvalorcobrado"
        Me.mskvalorcobrado.Size = New System.Drawing.Size(90, 20)
        Me.mskvalorcobrado.TabIndex = 56
        Me.mskvalorcobrado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvalorcobrado.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(583, 14)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(78, 13)
        Me.Label19.TabIndex = 55
        Me.Label19.Text = "Total Serviços:"
        '
        'dtpdatacancelamento
        '
        Me.dtpdatacancelamento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpdatacancelamento.Location = New System.Drawing.Point(136, 31)
        Me.dtpdatacancelamento.MaxDate = New System.DateTime(2090, 12, 31, 0, 0, 0, 0)
        Me.dtpdatacancelamento.MinDate = New System.DateTime(1995, 1, 1, 0, 0, 0, 0)
        Me.dtpdatacancelamento.Name = "dtpdatacancelamento"
        Me.dtpdatacancelamento.Size = New System.Drawing.Size(91, 20)
        Me.dtpdatacancelamento.TabIndex = 42
        Me.dtpdatacancelamento.Value = New System.DateTime(2021, 1, 4, 0, 0, 0, 0)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(133, 14)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 13)
        Me.Label18.TabIndex = 41
        Me.Label18.Text = "Data Cancelamento:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkcancelado
        '
        Me.chkcancelado.AutoSize = True
        Me.chkcancelado.Location = New System.Drawing.Point(9, 32)
        Me.chkcancelado.Name = "chkcancelado"
        Me.chkcancelado.Size = New System.Drawing.Size(125, 17)
        Me.chkcancelado.TabIndex = 0
        Me.chkcancelado.Text = "Chamado Cancelado"
        Me.chkcancelado.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(7, 55)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(112, 13)
        Me.Label22.TabIndex = 43
        Me.Label22.Text = "Motivo cancelamento:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtmotivocancelamento
        '
        Me.txtmotivocancelamento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtmotivocancelamento.Location = New System.Drawing.Point(10, 70)
        Me.txtmotivocancelamento.MaxLength = 40
        Me.txtmotivocancelamento.Name = "txtmotivocancelamento"
        Me.txtmotivocancelamento.Size = New System.Drawing.Size(217, 20)
        Me.txtmotivocancelamento.TabIndex = 44
        '
        'chkatendimentogarantia
        '
        Me.chkatendimentogarantia.AutoSize = True
        Me.chkatendimentogarantia.Location = New System.Drawing.Point(10, 95)
        Me.chkatendimentogarantia.Name = "chkatendimentogarantia"
        Me.chkatendimentogarantia.Size = New System.Drawing.Size(145, 17)
        Me.chkatendimentogarantia.TabIndex = 45
        Me.chkatendimentogarantia.Text = "Atendimento em Garantia"
        Me.chkatendimentogarantia.UseVisualStyleBackColor = True
        '
        'mskvalordeslocamento
        '
        Me.mskvalordeslocamento.Location = New System.Drawing.Point(484, 31)
        Me.mskvalordeslocamento.Name = "mskvalordeslocamento"
        Me.mskvalordeslocamento.Size = New System.Drawing.Size(90, 20)
        Me.mskvalordeslocamento.TabIndex = 54
        Me.mskvalordeslocamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvalordeslocamento.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(483, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "Vl. Deslocamento:"
        '
        'dtpdataatendimento
        '
        Me.dtpdataatendimento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpdataatendimento.Location = New System.Drawing.Point(244, 70)
        Me.dtpdataatendimento.MaxDate = New System.DateTime(2090, 12, 31, 0, 0, 0, 0)
        Me.dtpdataatendimento.MinDate = New System.DateTime(1995, 1, 1, 0, 0, 0, 0)
        Me.dtpdataatendimento.Name = "dtpdataatendimento"
        Me.dtpdataatendimento.Size = New System.Drawing.Size(86, 20)
        Me.dtpdataatendimento.TabIndex = 50
        Me.dtpdataatendimento.Value = New System.DateTime(2021, 1, 4, 0, 0, 0, 0)
        '
        'mskhorarioatendimento
        '
        Me.mskhorarioatendimento.Location = New System.Drawing.Point(336, 70)
        Me.mskhorarioatendimento.Mask = "00:00"
        Me.mskhorarioatendimento.Name = "mskhorarioatendimento"
        Me.mskhorarioatendimento.Size = New System.Drawing.Size(38, 20)
        Me.mskhorarioatendimento.TabIndex = 52
        Me.mskhorarioatendimento.ValidatingType = GetType(Date)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(333, 55)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(44, 13)
        Me.Label17.TabIndex = 51
        Me.Label17.Text = "Horário:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(241, 55)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(66, 13)
        Me.Label39.TabIndex = 49
        Me.Label39.Text = "Atendimento"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(241, 14)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(49, 13)
        Me.Label42.TabIndex = 46
        Me.Label42.Text = "Técnico:"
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
        Me.lblcodtecnico.Location = New System.Drawing.Point(445, 12)
        Me.lblcodtecnico.Name = "lblcodtecnico"
        Me.lblcodtecnico.Size = New System.Drawing.Size(33, 14)
        Me.lblcodtecnico.TabIndex = 48
        Me.lblcodtecnico.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbocodtecnico
        '
        Me.cbocodtecnico.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbocodtecnico.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbocodtecnico.FormattingEnabled = True
        Me.cbocodtecnico.Location = New System.Drawing.Point(244, 31)
        Me.cbocodtecnico.Name = "cbocodtecnico"
        Me.cbocodtecnico.Size = New System.Drawing.Size(234, 21)
        Me.cbocodtecnico.TabIndex = 47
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
        'btnSair
        '
        Me.btnSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSair.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.ImageKey = "Shutdown.ico"
        Me.btnSair.ImageList = Me.ImageList2
        Me.btnSair.Location = New System.Drawing.Point(730, 543)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(62, 51)
        Me.btnSair.TabIndex = 106
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox2.Controls.Add(Me.cmdImprimir)
        Me.GroupBox2.Controls.Add(Me.cmdPesquisar)
        Me.GroupBox2.Controls.Add(Me.cmdCancelar)
        Me.GroupBox2.Controls.Add(Me.cmdAlterar)
        Me.GroupBox2.Controls.Add(Me.btnConfirmarOperacao)
        Me.GroupBox2.Controls.Add(Me.cmdExcluir)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(723, 122)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(74, 242)
        Me.GroupBox2.TabIndex = 105
        Me.GroupBox2.TabStop = False
        '
        'cmdImprimir
        '
        Me.cmdImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdImprimir.ImageKey = "imprimir1.png"
        Me.cmdImprimir.ImageList = Me.ImageList2
        Me.cmdImprimir.Location = New System.Drawing.Point(7, 183)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.Size = New System.Drawing.Size(62, 51)
        Me.cmdImprimir.TabIndex = 99
        Me.cmdImprimir.TabStop = False
        Me.cmdImprimir.Text = "RAT"
        Me.cmdImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdImprimir.UseVisualStyleBackColor = True
        '
        'cmdPesquisar
        '
        Me.cmdPesquisar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPesquisar.ImageKey = "Find.ico"
        Me.cmdPesquisar.ImageList = Me.ImageList2
        Me.cmdPesquisar.Location = New System.Drawing.Point(7, 126)
        Me.cmdPesquisar.Name = "cmdPesquisar"
        Me.cmdPesquisar.Size = New System.Drawing.Size(62, 51)
        Me.cmdPesquisar.TabIndex = 16
        Me.cmdPesquisar.Text = "&Pesquisar"
        Me.cmdPesquisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPesquisar.UseVisualStyleBackColor = True
        Me.cmdPesquisar.Visible = False
        '
        'cmdCancelar
        '
        Me.cmdCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCancelar.ImageKey = "Undo.ico"
        Me.cmdCancelar.ImageList = Me.ImageList2
        Me.cmdCancelar.Location = New System.Drawing.Point(7, 70)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(62, 51)
        Me.cmdCancelar.TabIndex = 15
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
        Me.cmdAlterar.Location = New System.Drawing.Point(7, 71)
        Me.cmdAlterar.Name = "cmdAlterar"
        Me.cmdAlterar.Size = New System.Drawing.Size(62, 51)
        Me.cmdAlterar.TabIndex = 13
        Me.cmdAlterar.Text = "&Alterar"
        Me.cmdAlterar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdAlterar.UseVisualStyleBackColor = False
        Me.cmdAlterar.Visible = False
        '
        'btnConfirmarOperacao
        '
        Me.btnConfirmarOperacao.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnConfirmarOperacao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnConfirmarOperacao.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnConfirmarOperacao.ImageKey = "Symbol-Check.ico"
        Me.btnConfirmarOperacao.ImageList = Me.ImageList2
        Me.btnConfirmarOperacao.Location = New System.Drawing.Point(6, 12)
        Me.btnConfirmarOperacao.Name = "btnConfirmarOperacao"
        Me.btnConfirmarOperacao.Size = New System.Drawing.Size(62, 51)
        Me.btnConfirmarOperacao.TabIndex = 12
        Me.btnConfirmarOperacao.Text = "&Confirmar"
        Me.btnConfirmarOperacao.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnConfirmarOperacao.UseVisualStyleBackColor = False
        '
        'cmdExcluir
        '
        Me.cmdExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdExcluir.ImageKey = "Symbol-Delete.ico"
        Me.cmdExcluir.ImageList = Me.ImageList2
        Me.cmdExcluir.Location = New System.Drawing.Point(6, 70)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.Size = New System.Drawing.Size(62, 51)
        Me.cmdExcluir.TabIndex = 14
        Me.cmdExcluir.TabStop = False
        Me.cmdExcluir.Text = "&Excluir"
        Me.cmdExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdExcluir.UseVisualStyleBackColor = True
        Me.cmdExcluir.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(721, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(80, 98)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 107
        Me.PictureBox1.TabStop = False
        '
        'chkMostrarValores
        '
        Me.chkMostrarValores.AutoSize = True
        Me.chkMostrarValores.Location = New System.Drawing.Point(714, 370)
        Me.chkMostrarValores.Name = "chkMostrarValores"
        Me.chkMostrarValores.Size = New System.Drawing.Size(98, 17)
        Me.chkMostrarValores.TabIndex = 108
        Me.chkMostrarValores.Text = "Mostrar valores"
        Me.chkMostrarValores.UseVisualStyleBackColor = True
        '
        'frmChamadosAtendimento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnSair
        Me.ClientSize = New System.Drawing.Size(820, 605)
        Me.Controls.Add(Me.chkMostrarValores)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmChamadosAtendimento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Atendimento de chamados"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dtvItens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
