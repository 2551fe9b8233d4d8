Partial Class frmChamados
    Inherits System.Windows.Forms.Form


    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChamados))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnAtendimento = New System.Windows.Forms.Button()
        Me.cmdImprimir = New System.Windows.Forms.Button()
        Me.cmdPesquisar = New System.Windows.Forms.Button()
        Me.cmdExcluir = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAlterar = New System.Windows.Forms.Button()
        Me.btnConfirmarOperacao = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txttelefonecontato = New System.Windows.Forms.MaskedTextBox()
        Me.mskhorario = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtpdata = New System.Windows.Forms.DateTimePicker()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtemailcontato = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbonomecontato = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblNomeRazao = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtcodcliente = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.mskplaca = New System.Windows.Forms.MaskedTextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.lblidclientecontratoitem = New System.Windows.Forms.Label()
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
        Me.idclientecontratoitem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnAdicionaProduto = New System.Windows.Forms.Button()
        Me.btnAlteraProduto = New System.Windows.Forms.Button()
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
        Me.btnaddItem = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cboHorario = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtinstrucoes = New System.Windows.Forms.TextBox()
        Me.chkatendimentogarantia = New System.Windows.Forms.CheckBox()
        Me.chkconfirmado = New System.Windows.Forms.CheckBox()
        Me.mskvalordeslocamento = New System.Windows.Forms.MaskedTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtpdataprevista = New System.Windows.Forms.DateTimePicker()
        Me.mskhorarioprevisto = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lblcodtecnico = New System.Windows.Forms.Label()
        Me.cbocodtecnico = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.mskAtendimento = New System.Windows.Forms.MaskedTextBox()
        Me.mskhorarioatendimento = New System.Windows.Forms.MaskedTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtnumerochamadoaux = New System.Windows.Forms.TextBox()
        Me.txtcidade = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtlocalparaatendimento = New System.Windows.Forms.TextBox()
        Me.lblprotocolo = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkMostrarValores = New System.Windows.Forms.CheckBox()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dtvItens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSair
        '
        Me.btnSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSair.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.ImageKey = "Shutdown.ico"
        Me.btnSair.ImageList = Me.ImageList2
        Me.btnSair.Location = New System.Drawing.Point(641, 505)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(62, 51)
        Me.btnSair.TabIndex = 100
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSair.UseVisualStyleBackColor = True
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
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox2.Controls.Add(Me.btnAtendimento)
        Me.GroupBox2.Controls.Add(Me.cmdImprimir)
        Me.GroupBox2.Controls.Add(Me.cmdPesquisar)
        Me.GroupBox2.Controls.Add(Me.cmdExcluir)
        Me.GroupBox2.Controls.Add(Me.cmdCancelar)
        Me.GroupBox2.Controls.Add(Me.cmdAlterar)
        Me.GroupBox2.Controls.Add(Me.btnConfirmarOperacao)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(27, 493)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(446, 67)
        Me.GroupBox2.TabIndex = 99
        Me.GroupBox2.TabStop = False
        '
        'btnAtendimento
        '
        Me.btnAtendimento.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAtendimento.ImageKey = "Thumbs_Up.png"
        Me.btnAtendimento.ImageList = Me.ImageList2
        Me.btnAtendimento.Location = New System.Drawing.Point(354, 12)
        Me.btnAtendimento.Name = "btnAtendimento"
        Me.btnAtendimento.Size = New System.Drawing.Size(86, 51)
        Me.btnAtendimento.TabIndex = 100
        Me.btnAtendimento.TabStop = False
        Me.btnAtendimento.Text = "Atendimento"
        Me.btnAtendimento.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAtendimento.UseVisualStyleBackColor = True
        '
        'cmdImprimir
        '
        Me.cmdImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdImprimir.ImageKey = "imprimir1.png"
        Me.cmdImprimir.ImageList = Me.ImageList2
        Me.cmdImprimir.Location = New System.Drawing.Point(275, 12)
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
        Me.cmdPesquisar.Location = New System.Drawing.Point(208, 12)
        Me.cmdPesquisar.Name = "cmdPesquisar"
        Me.cmdPesquisar.Size = New System.Drawing.Size(62, 51)
        Me.cmdPesquisar.TabIndex = 16
        Me.cmdPesquisar.Text = "&Pesquisar"
        Me.cmdPesquisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPesquisar.UseVisualStyleBackColor = True
        '
        'cmdExcluir
        '
        Me.cmdExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdExcluir.ImageKey = "Symbol-Delete.ico"
        Me.cmdExcluir.ImageList = Me.ImageList2
        Me.cmdExcluir.Location = New System.Drawing.Point(74, 12)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.Size = New System.Drawing.Size(62, 51)
        Me.cmdExcluir.TabIndex = 14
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
        Me.cmdCancelar.Location = New System.Drawing.Point(141, 12)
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
        Me.cmdAlterar.Location = New System.Drawing.Point(73, 12)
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
        Me.btnConfirmarOperacao.Enabled = False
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
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "procurar_24x24.png")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txttelefonecontato)
        Me.GroupBox1.Controls.Add(Me.mskhorario)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.dtpdata)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtemailcontato)
        Me.GroupBox1.Controls.Add(Me.Label87)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cbonomecontato)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.lblNomeRazao)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtcodcliente)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmdAdd)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Location = New System.Drawing.Point(27, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(681, 90)
        Me.GroupBox1.TabIndex = 101
        Me.GroupBox1.TabStop = False
        '
        'txttelefonecontato
        '
        Me.txttelefonecontato.Enabled = False
        Me.txttelefonecontato.Location = New System.Drawing.Point(343, 64)
        Me.txttelefonecontato.Mask = "(99) 00000-0000"
        Me.txttelefonecontato.Name = "txttelefonecontato"
        Me.txttelefonecontato.Size = New System.Drawing.Size(100, 20)
        Me.txttelefonecontato.TabIndex = 17
        '
        'mskhorario
        '
        Me.mskhorario.Location = New System.Drawing.Point(223, 25)
        Me.mskhorario.Mask = "00:00"
        Me.mskhorario.Name = "mskhorario"
        Me.mskhorario.Size = New System.Drawing.Size(38, 20)
        Me.mskhorario.TabIndex = 7
        Me.mskhorario.ValidatingType = GetType(Date)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(220, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Horário:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpdata
        '
        Me.dtpdata.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpdata.Location = New System.Drawing.Point(125, 25)
        Me.dtpdata.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpdata.MinDate = New Date(1995, 1, 1, 0, 0, 0, 0)
        Me.dtpdata.Name = "dtpdata"
        Me.dtpdata.Size = New System.Drawing.Size(95, 20)
        Me.dtpdata.TabIndex = 5
        Me.dtpdata.Value = New Date(2021, 1, 4, 0, 0, 0, 0)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(122, 10)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Data chamado:"
        '
        'txtemailcontato
        '
        Me.txtemailcontato.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtemailcontato.Enabled = False
        Me.txtemailcontato.Location = New System.Drawing.Point(449, 64)
        Me.txtemailcontato.MaxLength = 70
        Me.txtemailcontato.Name = "txtemailcontato"
        Me.txtemailcontato.Size = New System.Drawing.Size(225, 20)
        Me.txtemailcontato.TabIndex = 19
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(449, 48)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(38, 13)
        Me.Label87.TabIndex = 18
        Me.Label87.Text = "E-mail:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(341, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Telefone Contato:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbonomecontato
        '
        Me.cbonomecontato.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbonomecontato.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbonomecontato.Enabled = False
        Me.cbonomecontato.FormattingEnabled = True
        Me.cbonomecontato.Location = New System.Drawing.Point(6, 63)
        Me.cbonomecontato.Name = "cbonomecontato"
        Me.cbonomecontato.Size = New System.Drawing.Size(327, 21)
        Me.cbonomecontato.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Nome Contato:"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageKey = "check_24x24.png"
        Me.Button1.ImageList = Me.ImageList3
        Me.Button1.Location = New System.Drawing.Point(369, 23)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(26, 22)
        Me.Button1.TabIndex = 12
        Me.Button1.TabStop = False
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Button1, "Editar/Alterar os dados do cliente selecionado")
        Me.Button1.UseVisualStyleBackColor = True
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
        Me.ImageList3.Images.SetKeyName(6, "Map.ico")
        '
        'lblNomeRazao
        '
        Me.lblNomeRazao.BackColor = System.Drawing.Color.Transparent
        Me.lblNomeRazao.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNomeRazao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeRazao.ForeColor = System.Drawing.Color.Black
        Me.lblNomeRazao.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblNomeRazao.ImageKey = "(none)"
        Me.lblNomeRazao.Location = New System.Drawing.Point(401, 24)
        Me.lblNomeRazao.Name = "lblNomeRazao"
        Me.lblNomeRazao.Size = New System.Drawing.Size(274, 20)
        Me.lblNomeRazao.TabIndex = 13
        Me.lblNomeRazao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ImageKey = "procurar_24x24.png"
        Me.Button5.ImageList = Me.ImageList1
        Me.Button5.Location = New System.Drawing.Point(317, 23)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(26, 22)
        Me.Button5.TabIndex = 10
        Me.Button5.TabStop = False
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Button5, "Pesquisar cliente")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ImageKey = "Add-peq.png"
        Me.Button4.ImageList = Me.ImageList3
        Me.Button4.Location = New System.Drawing.Point(343, 23)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(26, 22)
        Me.Button4.TabIndex = 11
        Me.Button4.TabStop = False
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Button4, "Adicionar um cliente novo")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(265, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Cliente:"
        '
        'txtcodcliente
        '
        Me.txtcodcliente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtcodcliente.Location = New System.Drawing.Point(265, 25)
        Me.txtcodcliente.MaxLength = 10
        Me.txtcodcliente.Name = "txtcodcliente"
        Me.txtcodcliente.Size = New System.Drawing.Size(49, 20)
        Me.txtcodcliente.TabIndex = 9
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ImageKey = "procurar_24x24.png"
        Me.Button2.ImageList = Me.ImageList1
        Me.Button2.Location = New System.Drawing.Point(69, 23)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 22)
        Me.Button2.TabIndex = 2
        Me.Button2.TabStop = False
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Button2, "Pesquisar um chamado gravado anteriormente")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nº Chamado:"
        '
        'cmdAdd
        '
        Me.cmdAdd.Image = CType(resources.GetObject("cmdAdd.Image"), System.Drawing.Image)
        Me.cmdAdd.Location = New System.Drawing.Point(95, 23)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(26, 22)
        Me.cmdAdd.TabIndex = 3
        Me.cmdAdd.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdAdd, "Iniciar a digitação de um novo chamado")
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(6, 25)
        Me.txtCodigo.MaxLength = 10
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(62, 20)
        Me.txtCodigo.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.mskplaca)
        Me.GroupBox3.Controls.Add(Me.Label48)
        Me.GroupBox3.Controls.Add(Me.lblidclientecontratoitem)
        Me.GroupBox3.Controls.Add(Me.lblidchamadositens)
        Me.GroupBox3.Controls.Add(Me.dtvItens)
        Me.GroupBox3.Controls.Add(Me.btnAdicionaProduto)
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
        Me.GroupBox3.Controls.Add(Me.btnaddItem)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(27, 93)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(676, 246)
        Me.GroupBox3.TabIndex = 102
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Dados dos Equipamentos/Bens"
        '
        'mskplaca
        '
        Me.mskplaca.Location = New System.Drawing.Point(609, 27)
        Me.mskplaca.Mask = "AAAAAAAA"
        Me.mskplaca.Name = "mskplaca"
        Me.mskplaca.Size = New System.Drawing.Size(66, 20)
        Me.mskplaca.TabIndex = 27
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(607, 11)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(37, 13)
        Me.Label48.TabIndex = 45
        Me.Label48.Text = "Placa:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblidclientecontratoitem
        '
        Me.lblidclientecontratoitem.BackColor = System.Drawing.Color.Transparent
        Me.lblidclientecontratoitem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidclientecontratoitem.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidclientecontratoitem.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidclientecontratoitem.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidclientecontratoitem.ImageKey = "(none)"
        Me.lblidclientecontratoitem.Location = New System.Drawing.Point(268, 10)
        Me.lblidclientecontratoitem.Name = "lblidclientecontratoitem"
        Me.lblidclientecontratoitem.Size = New System.Drawing.Size(33, 14)
        Me.lblidclientecontratoitem.TabIndex = 38
        Me.lblidclientecontratoitem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidclientecontratoitem.Visible = False
        '
        'lblidchamadositens
        '
        Me.lblidchamadositens.BackColor = System.Drawing.Color.Transparent
        Me.lblidchamadositens.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidchamadositens.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidchamadositens.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidchamadositens.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidchamadositens.ImageKey = "(none)"
        Me.lblidchamadositens.Location = New System.Drawing.Point(184, 12)
        Me.lblidchamadositens.Name = "lblidchamadositens"
        Me.lblidchamadositens.Size = New System.Drawing.Size(33, 14)
        Me.lblidchamadositens.TabIndex = 36
        Me.lblidchamadositens.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidchamadositens.Visible = False
        '
        'dtvItens
        '
        Me.dtvItens.AllowUserToAddRows = False
        Me.dtvItens.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dtvItens.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dtvItens.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtvItens.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtvItens.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dtvItens.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dtvItens.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idchamadositens, Me.descricao, Me.nrserie, Me.nrpatrimonio, Me.placa, Me.descdefeitoreclamado, Me.iddefeitoreclamado, Me.codtipoequipamento, Me.idclientecontratoitem})
        Me.dtvItens.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dtvItens.Location = New System.Drawing.Point(10, 154)
        Me.dtvItens.Name = "dtvItens"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtvItens.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dtvItens.RowHeadersWidth = 10
        Me.dtvItens.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dtvItens.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtvItens.Size = New System.Drawing.Size(661, 75)
        Me.dtvItens.TabIndex = 35
        '
        'idchamadositens
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.idchamadositens.DefaultCellStyle = DataGridViewCellStyle1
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.nrserie.DefaultCellStyle = DataGridViewCellStyle2
        Me.nrserie.HeaderText = "Nº"
        Me.nrserie.Name = "nrserie"
        Me.nrserie.Width = 150
        '
        'nrpatrimonio
        '
        Me.nrpatrimonio.HeaderText = "Nº Patrimônio"
        Me.nrpatrimonio.Name = "nrpatrimonio"
        Me.nrpatrimonio.Width = 150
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
        'idclientecontratoitem
        '
        Me.idclientecontratoitem.HeaderText = "idclientecontratoitem"
        Me.idclientecontratoitem.Name = "idclientecontratoitem"
        Me.idclientecontratoitem.ReadOnly = True
        Me.idclientecontratoitem.Visible = False
        '
        'btnAdicionaProduto
        '
        Me.btnAdicionaProduto.BackColor = System.Drawing.SystemColors.Control
        Me.btnAdicionaProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdicionaProduto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdicionaProduto.ImageKey = "Add-peq.png"
        Me.btnAdicionaProduto.ImageList = Me.ImageList3
        Me.btnAdicionaProduto.Location = New System.Drawing.Point(6, 126)
        Me.btnAdicionaProduto.Name = "btnAdicionaProduto"
        Me.btnAdicionaProduto.Size = New System.Drawing.Size(90, 22)
        Me.btnAdicionaProduto.TabIndex = 32
        Me.btnAdicionaProduto.Text = "<F2> Adicionar"
        Me.btnAdicionaProduto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnAdicionaProduto, "Adiciona o item ao chamado (necessário pelo menos um para gerar o RAT)")
        Me.btnAdicionaProduto.UseVisualStyleBackColor = False
        '
        'btnAlteraProduto
        '
        Me.btnAlteraProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlteraProduto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAlteraProduto.ImageKey = "check_24x24.png"
        Me.btnAlteraProduto.ImageList = Me.ImageList3
        Me.btnAlteraProduto.Location = New System.Drawing.Point(291, 126)
        Me.btnAlteraProduto.Name = "btnAlteraProduto"
        Me.btnAlteraProduto.Size = New System.Drawing.Size(90, 22)
        Me.btnAlteraProduto.TabIndex = 33
        Me.btnAlteraProduto.TabStop = False
        Me.btnAlteraProduto.Text = "<F3> Alterar"
        Me.btnAlteraProduto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnAlteraProduto, "Altera o item selecionado")
        Me.btnAlteraProduto.UseVisualStyleBackColor = True
        '
        'btnRemoveProduto
        '
        Me.btnRemoveProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveProduto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveProduto.ImageKey = "Remove_24x24.png"
        Me.btnRemoveProduto.ImageList = Me.ImageList3
        Me.btnRemoveProduto.Location = New System.Drawing.Point(584, 126)
        Me.btnRemoveProduto.Name = "btnRemoveProduto"
        Me.btnRemoveProduto.Size = New System.Drawing.Size(90, 22)
        Me.btnRemoveProduto.TabIndex = 34
        Me.btnRemoveProduto.TabStop = False
        Me.btnRemoveProduto.Text = "<F4> Remover"
        Me.btnRemoveProduto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnRemoveProduto, "Remove o item selecionado")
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
        Me.lbliddefeito.TabIndex = 29
        Me.lbliddefeito.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 51)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(314, 13)
        Me.Label23.TabIndex = 27
        Me.Label23.Text = "Defeito padrão associado ao equipamento e problema informado:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboDefeitoPadrao
        '
        Me.cboDefeitoPadrao.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboDefeitoPadrao.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboDefeitoPadrao.FormattingEnabled = True
        Me.cboDefeitoPadrao.Location = New System.Drawing.Point(6, 66)
        Me.cboDefeitoPadrao.Name = "cboDefeitoPadrao"
        Me.cboDefeitoPadrao.Size = New System.Drawing.Size(668, 21)
        Me.cboDefeitoPadrao.TabIndex = 28
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 89)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(187, 13)
        Me.Label21.TabIndex = 30
        Me.Label21.Text = "Defeito informado/Serviço a executar:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtdescdefeito
        '
        Me.txtdescdefeito.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtdescdefeito.Location = New System.Drawing.Point(6, 104)
        Me.txtdescdefeito.MaxLength = 120
        Me.txtdescdefeito.Name = "txtdescdefeito"
        Me.txtdescdefeito.Size = New System.Drawing.Size(668, 20)
        Me.txtdescdefeito.TabIndex = 31
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(462, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(141, 13)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Nº Patrimônio (tombamento):"
        '
        'txtnrpatrimonio
        '
        Me.txtnrpatrimonio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnrpatrimonio.Location = New System.Drawing.Point(464, 27)
        Me.txtnrpatrimonio.Name = "txtnrpatrimonio"
        Me.txtnrpatrimonio.Size = New System.Drawing.Size(139, 20)
        Me.txtnrpatrimonio.TabIndex = 26
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(340, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Nº de Série:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtnrserie
        '
        Me.txtnrserie.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnrserie.Location = New System.Drawing.Point(343, 27)
        Me.txtnrserie.Name = "txtnrserie"
        Me.txtnrserie.Size = New System.Drawing.Size(117, 20)
        Me.txtnrserie.TabIndex = 24
        '
        'lblCodTipoEquipamento
        '
        Me.lblCodTipoEquipamento.BackColor = System.Drawing.Color.Transparent
        Me.lblCodTipoEquipamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodTipoEquipamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodTipoEquipamento.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodTipoEquipamento.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodTipoEquipamento.ImageKey = "(none)"
        Me.lblCodTipoEquipamento.Location = New System.Drawing.Point(223, 12)
        Me.lblCodTipoEquipamento.Name = "lblCodTipoEquipamento"
        Me.lblCodTipoEquipamento.Size = New System.Drawing.Size(33, 14)
        Me.lblCodTipoEquipamento.TabIndex = 22
        Me.lblCodTipoEquipamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCodTipoEquipamento.Visible = False
        '
        'cboTipoEquipamento
        '
        Me.cboTipoEquipamento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboTipoEquipamento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboTipoEquipamento.FormattingEnabled = True
        Me.cboTipoEquipamento.Location = New System.Drawing.Point(6, 27)
        Me.cboTipoEquipamento.Name = "cboTipoEquipamento"
        Me.cboTipoEquipamento.Size = New System.Drawing.Size(326, 21)
        Me.cboTipoEquipamento.TabIndex = 21
        '
        'Label999
        '
        Me.Label999.AutoSize = True
        Me.Label999.Location = New System.Drawing.Point(6, 12)
        Me.Label999.Name = "Label999"
        Me.Label999.Size = New System.Drawing.Size(96, 13)
        Me.Label999.TabIndex = 20
        Me.Label999.Text = "Tipo Equipamento:"
        Me.Label999.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnaddItem
        '
        Me.btnaddItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnaddItem.ImageKey = "Add-peq.png"
        Me.btnaddItem.ImageList = Me.ImageList3
        Me.btnaddItem.Location = New System.Drawing.Point(306, 7)
        Me.btnaddItem.Name = "btnaddItem"
        Me.btnaddItem.Size = New System.Drawing.Size(26, 22)
        Me.btnaddItem.TabIndex = 37
        Me.btnaddItem.TabStop = False
        Me.btnaddItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnaddItem, "Adicionar um novo item ao chamado")
        Me.btnaddItem.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.cboHorario)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.txtinstrucoes)
        Me.GroupBox4.Controls.Add(Me.chkatendimentogarantia)
        Me.GroupBox4.Controls.Add(Me.chkconfirmado)
        Me.GroupBox4.Controls.Add(Me.mskvalordeslocamento)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.dtpdataprevista)
        Me.GroupBox4.Controls.Add(Me.mskhorarioprevisto)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.GroupBox4.Controls.Add(Me.lblcodtecnico)
        Me.GroupBox4.Controls.Add(Me.cbocodtecnico)
        Me.GroupBox4.Enabled = False
        Me.GroupBox4.Location = New System.Drawing.Point(27, 340)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(343, 152)
        Me.GroupBox4.TabIndex = 103
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Previsão de Atendimento"
        '
        'cboHorario
        '
        Me.cboHorario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHorario.FormattingEnabled = True
        Me.cboHorario.Location = New System.Drawing.Point(105, 69)
        Me.cboHorario.Name = "cboHorario"
        Me.cboHorario.Size = New System.Drawing.Size(57, 21)
        Me.cboHorario.TabIndex = 42
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(3, 94)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(59, 13)
        Me.Label22.TabIndex = 47
        Me.Label22.Text = "Instruções:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtinstrucoes
        '
        Me.txtinstrucoes.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtinstrucoes.Location = New System.Drawing.Point(6, 109)
        Me.txtinstrucoes.Multiline = True
        Me.txtinstrucoes.Name = "txtinstrucoes"
        Me.txtinstrucoes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtinstrucoes.Size = New System.Drawing.Size(333, 37)
        Me.txtinstrucoes.TabIndex = 48
        '
        'chkatendimentogarantia
        '
        Me.chkatendimentogarantia.AutoSize = True
        Me.chkatendimentogarantia.Location = New System.Drawing.Point(238, 58)
        Me.chkatendimentogarantia.Name = "chkatendimentogarantia"
        Me.chkatendimentogarantia.Size = New System.Drawing.Size(100, 17)
        Me.chkatendimentogarantia.TabIndex = 45
        Me.chkatendimentogarantia.Text = "Atend. Garantia"
        Me.chkatendimentogarantia.UseVisualStyleBackColor = True
        '
        'chkconfirmado
        '
        Me.chkconfirmado.AutoSize = True
        Me.chkconfirmado.Location = New System.Drawing.Point(238, 79)
        Me.chkconfirmado.Name = "chkconfirmado"
        Me.chkconfirmado.Size = New System.Drawing.Size(96, 17)
        Me.chkconfirmado.TabIndex = 46
        Me.chkconfirmado.Text = "Ida confirmada"
        Me.chkconfirmado.UseVisualStyleBackColor = True
        '
        'mskvalordeslocamento
        '
        Me.mskvalordeslocamento.Location = New System.Drawing.Point(164, 70)
        Me.mskvalordeslocamento.Name = "mskvalordeslocamento"
        Me.mskvalordeslocamento.Size = New System.Drawing.Size(71, 20)
        Me.mskvalordeslocamento.TabIndex = 44
        Me.mskvalordeslocamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvalordeslocamento.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(165, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "Vl. Desloc.:"
        '
        'dtpdataprevista
        '
        Me.dtpdataprevista.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpdataprevista.Location = New System.Drawing.Point(6, 70)
        Me.dtpdataprevista.MaxDate = New Date(2090, 12, 31, 0, 0, 0, 0)
        Me.dtpdataprevista.MinDate = New Date(1995, 1, 1, 0, 0, 0, 0)
        Me.dtpdataprevista.Name = "dtpdataprevista"
        Me.dtpdataprevista.Size = New System.Drawing.Size(95, 20)
        Me.dtpdataprevista.TabIndex = 40
        Me.dtpdataprevista.Value = New Date(2021, 1, 4, 0, 0, 0, 0)
        '
        'mskhorarioprevisto
        '
        Me.mskhorarioprevisto.Location = New System.Drawing.Point(105, 70)
        Me.mskhorarioprevisto.Mask = "00:00"
        Me.mskhorarioprevisto.Name = "mskhorarioprevisto"
        Me.mskhorarioprevisto.Size = New System.Drawing.Size(38, 20)
        Me.mskhorarioprevisto.TabIndex = 42
        Me.mskhorarioprevisto.ValidatingType = GetType(Date)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(102, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "Horário:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(3, 55)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(76, 13)
        Me.Label39.TabIndex = 39
        Me.Label39.Text = "Marcado para:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(3, 14)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(83, 13)
        Me.Label42.TabIndex = 36
        Me.Label42.Text = "Para o Técnico:"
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
        Me.lblcodtecnico.Location = New System.Drawing.Point(303, 10)
        Me.lblcodtecnico.Name = "lblcodtecnico"
        Me.lblcodtecnico.Size = New System.Drawing.Size(33, 14)
        Me.lblcodtecnico.TabIndex = 38
        Me.lblcodtecnico.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbocodtecnico
        '
        Me.cbocodtecnico.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbocodtecnico.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbocodtecnico.FormattingEnabled = True
        Me.cbocodtecnico.Location = New System.Drawing.Point(6, 29)
        Me.cbocodtecnico.Name = "cbocodtecnico"
        Me.cbocodtecnico.Size = New System.Drawing.Size(331, 21)
        Me.cbocodtecnico.TabIndex = 37
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.Button3)
        Me.GroupBox5.Controls.Add(Me.mskAtendimento)
        Me.GroupBox5.Controls.Add(Me.mskhorarioatendimento)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.txtnumerochamadoaux)
        Me.GroupBox5.Controls.Add(Me.txtcidade)
        Me.GroupBox5.Controls.Add(Me.Label98)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.txtlocalparaatendimento)
        Me.GroupBox5.Enabled = False
        Me.GroupBox5.Location = New System.Drawing.Point(376, 340)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(327, 152)
        Me.GroupBox5.TabIndex = 104
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Dados para identificação"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.ImageKey = "Map.ico"
        Me.Button3.ImageList = Me.ImageList3
        Me.Button3.Location = New System.Drawing.Point(264, 88)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(58, 22)
        Me.Button3.TabIndex = 60
        Me.Button3.TabStop = False
        Me.Button3.Text = "Mapa"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Button3, "Mostra o endereço do cliente no mapa")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'mskAtendimento
        '
        Me.mskAtendimento.Enabled = False
        Me.mskAtendimento.Location = New System.Drawing.Point(192, 126)
        Me.mskAtendimento.Mask = "00/00/0000"
        Me.mskAtendimento.Name = "mskAtendimento"
        Me.mskAtendimento.Size = New System.Drawing.Size(70, 20)
        Me.mskAtendimento.TabIndex = 59
        Me.mskAtendimento.ValidatingType = GetType(Date)
        '
        'mskhorarioatendimento
        '
        Me.mskhorarioatendimento.Enabled = False
        Me.mskhorarioatendimento.Location = New System.Drawing.Point(284, 127)
        Me.mskhorarioatendimento.Mask = "00:00"
        Me.mskhorarioatendimento.Name = "mskhorarioatendimento"
        Me.mskhorarioatendimento.Size = New System.Drawing.Size(38, 20)
        Me.mskhorarioatendimento.TabIndex = 58
        Me.mskhorarioatendimento.ValidatingType = GetType(Date)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(281, 110)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(44, 13)
        Me.Label17.TabIndex = 57
        Me.Label17.Text = "Horário:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(189, 110)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 13)
        Me.Label10.TabIndex = 55
        Me.Label10.Text = "Atendimento"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 13)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "Nº Chamado terceiros/auxiliar:"
        '
        'txtnumerochamadoaux
        '
        Me.txtnumerochamadoaux.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnumerochamadoaux.Location = New System.Drawing.Point(5, 127)
        Me.txtnumerochamadoaux.MaxLength = 20
        Me.txtnumerochamadoaux.Name = "txtnumerochamadoaux"
        Me.txtnumerochamadoaux.Size = New System.Drawing.Size(160, 20)
        Me.txtnumerochamadoaux.TabIndex = 54
        '
        'txtcidade
        '
        Me.txtcidade.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtcidade.Location = New System.Drawing.Point(6, 89)
        Me.txtcidade.MaxLength = 80
        Me.txtcidade.Name = "txtcidade"
        Me.txtcidade.Size = New System.Drawing.Size(256, 20)
        Me.txtcidade.TabIndex = 52
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(3, 73)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(43, 13)
        Me.Label98.TabIndex = 51
        Me.Label98.Text = "Cidade:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(248, 13)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "Local para atendimento/Detalhes do Equipamento:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlocalparaatendimento
        '
        Me.txtlocalparaatendimento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtlocalparaatendimento.Location = New System.Drawing.Point(6, 29)
        Me.txtlocalparaatendimento.Multiline = True
        Me.txtlocalparaatendimento.Name = "txtlocalparaatendimento"
        Me.txtlocalparaatendimento.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtlocalparaatendimento.Size = New System.Drawing.Size(316, 41)
        Me.txtlocalparaatendimento.TabIndex = 50
        '
        'lblprotocolo
        '
        Me.lblprotocolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblprotocolo.BackColor = System.Drawing.Color.Transparent
        Me.lblprotocolo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblprotocolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblprotocolo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblprotocolo.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblprotocolo.ImageKey = "(none)"
        Me.lblprotocolo.Location = New System.Drawing.Point(475, 509)
        Me.lblprotocolo.Name = "lblprotocolo"
        Me.lblprotocolo.Size = New System.Drawing.Size(161, 22)
        Me.lblprotocolo.TabIndex = 105
        Me.lblprotocolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'chkMostrarValores
        '
        Me.chkMostrarValores.AutoSize = True
        Me.chkMostrarValores.Location = New System.Drawing.Point(477, 540)
        Me.chkMostrarValores.Name = "chkMostrarValores"
        Me.chkMostrarValores.Size = New System.Drawing.Size(138, 17)
        Me.chkMostrarValores.TabIndex = 106
        Me.chkMostrarValores.Text = "Mostrar valores no RAT"
        Me.chkMostrarValores.UseVisualStyleBackColor = True
        '
        'frmChamados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnSair
        Me.ClientSize = New System.Drawing.Size(714, 564)
        Me.Controls.Add(Me.chkMostrarValores)
        Me.Controls.Add(Me.lblprotocolo)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmChamados"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chamados"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dtvItens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
