Partial Class frmConsultaContasAReceber
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConsultaContasAReceber))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cboReferencia = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboOrdem = New System.Windows.Forms.ComboBox()
        Me.btn1Ano = New System.Windows.Forms.Button()
        Me.btn180Dias = New System.Windows.Forms.Button()
        Me.btn90Dias = New System.Windows.Forms.Button()
        Me.btn30Dias = New System.Windows.Forms.Button()
        Me.btn15Dias = New System.Windows.Forms.Button()
        Me.btn1Semana = New System.Windows.Forms.Button()
        Me.btnHoje = New System.Windows.Forms.Button()
        Me.mskvencimentofinal = New System.Windows.Forms.DateTimePicker()
        Me.mskvencimentoinicial = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdFiltrar = New System.Windows.Forms.Button()
        Me.TxtBusca = New System.Windows.Forms.TextBox()
        Me.cmbParam = New System.Windows.Forms.ComboBox()
        Me.cmbCampo = New System.Windows.Forms.ComboBox()
        Me.chkOrdem = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Dgv1 = New System.Windows.Forms.DataGridView()
        Me.selecao = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.idcc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numerodoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipodoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.datadoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.parcela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.historico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codcontabil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.referencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.multa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.juros = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.desconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.atualizacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.encargos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valoracobrar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valorpago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.datapgamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.celularcliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.emailgeral = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idcliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTotRegistros = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.cboTam = New System.Windows.Forms.ComboBox()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnRecalcular = New System.Windows.Forms.Button()
        Me.btnEmail = New System.Windows.Forms.Button()
        Me.btnSMS = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.labelAVencer = New System.Windows.Forms.Label()
        Me.labelRecebido = New System.Windows.Forms.Label()
        Me.labelVencido = New System.Windows.Forms.Label()
        Me.labelVenceHoje = New System.Windows.Forms.Label()
        Me.lblVencido = New System.Windows.Forms.Label()
        Me.lblAVencer = New System.Windows.Forms.Label()
        Me.lblVenceHoje = New System.Windows.Forms.Label()
        Me.lblRecebido = New System.Windows.Forms.Label()
        Me.lblTotalAReceber = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PortaSerialCR = New PortaSerial(Me.components)
        Me.pBar = New System.Windows.Forms.ProgressBar()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Shutdown_24x24.png")
        Me.ImageList1.Images.SetKeyName(1, "check_24x24.png")
        Me.ImageList1.Images.SetKeyName(2, "procurar_24x24.png")
        Me.ImageList1.Images.SetKeyName(3, "amarelo.JPG")
        Me.ImageList1.Images.SetKeyName(4, "verde.JPG")
        Me.ImageList1.Images.SetKeyName(5, "vermelho.JPG")
        Me.ImageList1.Images.SetKeyName(6, "azul.JPG")
        Me.ImageList1.Images.SetKeyName(7, "preto.JPG")
        Me.ImageList1.Images.SetKeyName(8, "rosa.JPG")
        Me.ImageList1.Images.SetKeyName(9, "HP-Printer.ico")
        Me.ImageList1.Images.SetKeyName(10, "Add-peq.png")
        Me.ImageList1.Images.SetKeyName(11, "SMS-32-color.png")
        Me.ImageList1.Images.SetKeyName(12, "Mail_32x32.png")
        Me.ImageList1.Images.SetKeyName(13, "Symbol-Refresh_32x32.png")
        Me.ImageList1.Images.SetKeyName(14, "Back-32.png")
        Me.ImageList1.Images.SetKeyName(15, "Forward-32.png")
        Me.ImageList1.Images.SetKeyName(16, "sms-24.png")
        Me.ImageList1.Images.SetKeyName(17, "Briefcase.ico")
        '
        'lblCodigo
        '
        Me.lblCodigo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCodigo.BackColor = System.Drawing.Color.Transparent
        Me.lblCodigo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodigo.Location = New System.Drawing.Point(974, 10)
        Me.lblCodigo.Name = "lblCodigo"
        Me.lblCodigo.Size = New System.Drawing.Size(34, 18)
        Me.lblCodigo.TabIndex = 13
        Me.lblCodigo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.cboReferencia)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.cboOrdem)
        Me.GroupBox2.Controls.Add(Me.btn1Ano)
        Me.GroupBox2.Controls.Add(Me.btn180Dias)
        Me.GroupBox2.Controls.Add(Me.btn90Dias)
        Me.GroupBox2.Controls.Add(Me.btn30Dias)
        Me.GroupBox2.Controls.Add(Me.btn15Dias)
        Me.GroupBox2.Controls.Add(Me.btn1Semana)
        Me.GroupBox2.Controls.Add(Me.btnHoje)
        Me.GroupBox2.Controls.Add(Me.mskvencimentofinal)
        Me.GroupBox2.Controls.Add(Me.mskvencimentoinicial)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cboStatus)
        Me.GroupBox2.Controls.Add(Me.lblCodigo)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.cmdFiltrar)
        Me.GroupBox2.Controls.Add(Me.TxtBusca)
        Me.GroupBox2.Controls.Add(Me.cmbParam)
        Me.GroupBox2.Controls.Add(Me.cmbCampo)
        Me.GroupBox2.Controls.Add(Me.chkOrdem)
        Me.GroupBox2.Location = New System.Drawing.Point(36, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1014, 95)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Argumentos para consulta"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(685, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 48
        Me.Label10.Text = "Referência:"
        '
        'cboReferencia
        '
        Me.cboReferencia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReferencia.FormattingEnabled = True
        Me.cboReferencia.Items.AddRange(New Object() {"Vencimento", "Pagamento"})
        Me.cboReferencia.Location = New System.Drawing.Point(688, 30)
        Me.cboReferencia.Name = "cboReferencia"
        Me.cboReferencia.Size = New System.Drawing.Size(98, 21)
        Me.cboReferencia.TabIndex = 49
        Me.ToolTip1.SetToolTip(Me.cboReferencia, "O período será selecionado com base no tipo de data escolhido")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(800, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "Ordem"
        '
        'cboOrdem
        '
        Me.cboOrdem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrdem.FormattingEnabled = True
        Me.cboOrdem.Items.AddRange(New Object() {"Vencimento", "Valor", "Cliente"})
        Me.cboOrdem.Location = New System.Drawing.Point(803, 30)
        Me.cboOrdem.Name = "cboOrdem"
        Me.cboOrdem.Size = New System.Drawing.Size(98, 21)
        Me.cboOrdem.TabIndex = 46
        Me.ToolTip1.SetToolTip(Me.cboOrdem, "Ordem de exibição")
        '
        'btn1Ano
        '
        Me.btn1Ano.Location = New System.Drawing.Point(619, 29)
        Me.btn1Ano.Name = "btn1Ano"
        Me.btn1Ano.Size = New System.Drawing.Size(63, 23)
        Me.btn1Ano.TabIndex = 44
        Me.btn1Ano.TabStop = False
        Me.btn1Ano.Text = "1 Ano"
        Me.btn1Ano.UseVisualStyleBackColor = True
        '
        'btn180Dias
        '
        Me.btn180Dias.Location = New System.Drawing.Point(553, 29)
        Me.btn180Dias.Name = "btn180Dias"
        Me.btn180Dias.Size = New System.Drawing.Size(63, 23)
        Me.btn180Dias.TabIndex = 44
        Me.btn180Dias.TabStop = False
        Me.btn180Dias.Text = "180 Dias"
        Me.btn180Dias.UseVisualStyleBackColor = True
        '
        'btn90Dias
        '
        Me.btn90Dias.Location = New System.Drawing.Point(487, 29)
        Me.btn90Dias.Name = "btn90Dias"
        Me.btn90Dias.Size = New System.Drawing.Size(63, 23)
        Me.btn90Dias.TabIndex = 44
        Me.btn90Dias.TabStop = False
        Me.btn90Dias.Text = "90 Dias"
        Me.btn90Dias.UseVisualStyleBackColor = True
        '
        'btn30Dias
        '
        Me.btn30Dias.Location = New System.Drawing.Point(421, 29)
        Me.btn30Dias.Name = "btn30Dias"
        Me.btn30Dias.Size = New System.Drawing.Size(63, 23)
        Me.btn30Dias.TabIndex = 44
        Me.btn30Dias.TabStop = False
        Me.btn30Dias.Text = "30 Dias"
        Me.btn30Dias.UseVisualStyleBackColor = True
        '
        'btn15Dias
        '
        Me.btn15Dias.Location = New System.Drawing.Point(355, 29)
        Me.btn15Dias.Name = "btn15Dias"
        Me.btn15Dias.Size = New System.Drawing.Size(63, 23)
        Me.btn15Dias.TabIndex = 44
        Me.btn15Dias.TabStop = False
        Me.btn15Dias.Text = "15 Dias"
        Me.btn15Dias.UseVisualStyleBackColor = True
        '
        'btn1Semana
        '
        Me.btn1Semana.Location = New System.Drawing.Point(289, 29)
        Me.btn1Semana.Name = "btn1Semana"
        Me.btn1Semana.Size = New System.Drawing.Size(63, 23)
        Me.btn1Semana.TabIndex = 44
        Me.btn1Semana.TabStop = False
        Me.btn1Semana.Text = "1 Semana"
        Me.btn1Semana.UseVisualStyleBackColor = True
        '
        'btnHoje
        '
        Me.btnHoje.Location = New System.Drawing.Point(223, 29)
        Me.btnHoje.Name = "btnHoje"
        Me.btnHoje.Size = New System.Drawing.Size(63, 23)
        Me.btnHoje.TabIndex = 44
        Me.btnHoje.TabStop = False
        Me.btnHoje.Text = "Hoje"
        Me.btnHoje.UseVisualStyleBackColor = True
        '
        'mskvencimentofinal
        '
        Me.mskvencimentofinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mskvencimentofinal.Location = New System.Drawing.Point(131, 30)
        Me.mskvencimentofinal.MaxDate = New Date(2040, 12, 31, 0, 0, 0, 0)
        Me.mskvencimentofinal.MinDate = New Date(1995, 1, 1, 0, 0, 0, 0)
        Me.mskvencimentofinal.Name = "mskvencimentofinal"
        Me.mskvencimentofinal.Size = New System.Drawing.Size(86, 20)
        Me.mskvencimentofinal.TabIndex = 4
        '
        'mskvencimentoinicial
        '
        Me.mskvencimentoinicial.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mskvencimentoinicial.Location = New System.Drawing.Point(9, 30)
        Me.mskvencimentoinicial.MaxDate = New Date(2040, 12, 31, 0, 0, 0, 0)
        Me.mskvencimentoinicial.MinDate = New Date(1995, 1, 1, 0, 0, 0, 0)
        Me.mskvencimentoinicial.Name = "mskvencimentoinicial"
        Me.mskvencimentoinicial.Size = New System.Drawing.Size(86, 20)
        Me.mskvencimentoinicial.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(107, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "a"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Período de Vencimento:"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"Todos", "A Receber", "Recebidos"})
        Me.cboStatus.Location = New System.Drawing.Point(9, 68)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(208, 21)
        Me.cboStatus.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Status"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(514, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Argumento"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(378, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Parâmetro"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(222, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Campo"
        '
        'cmdFiltrar
        '
        Me.cmdFiltrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFiltrar.ImageKey = "procurar_24x24.png"
        Me.cmdFiltrar.ImageList = Me.ImageList1
        Me.cmdFiltrar.Location = New System.Drawing.Point(969, 57)
        Me.cmdFiltrar.Name = "cmdFiltrar"
        Me.cmdFiltrar.Size = New System.Drawing.Size(39, 32)
        Me.cmdFiltrar.TabIndex = 14
        Me.cmdFiltrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdFiltrar.UseVisualStyleBackColor = True
        '
        'TxtBusca
        '
        Me.TxtBusca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtBusca.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBusca.Location = New System.Drawing.Point(508, 69)
        Me.TxtBusca.Name = "TxtBusca"
        Me.TxtBusca.Size = New System.Drawing.Size(455, 20)
        Me.TxtBusca.TabIndex = 12
        '
        'cmbParam
        '
        Me.cmbParam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParam.FormattingEnabled = True
        Me.cmbParam.Location = New System.Drawing.Point(382, 68)
        Me.cmbParam.Name = "cmbParam"
        Me.cmbParam.Size = New System.Drawing.Size(121, 21)
        Me.cmbParam.TabIndex = 10
        '
        'cmbCampo
        '
        Me.cmbCampo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCampo.FormattingEnabled = True
        Me.cmbCampo.Location = New System.Drawing.Point(223, 68)
        Me.cmbCampo.Name = "cmbCampo"
        Me.cmbCampo.Size = New System.Drawing.Size(153, 21)
        Me.cmbCampo.TabIndex = 8
        '
        'chkOrdem
        '
        Me.chkOrdem.AutoSize = True
        Me.chkOrdem.Location = New System.Drawing.Point(906, 33)
        Me.chkOrdem.Name = "chkOrdem"
        Me.chkOrdem.Size = New System.Drawing.Size(87, 17)
        Me.chkOrdem.TabIndex = 47
        Me.chkOrdem.Text = "Decrescente"
        Me.chkOrdem.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Dgv1)
        Me.GroupBox1.Location = New System.Drawing.Point(36, 108)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1014, 374)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        '
        'Dgv1
        '
        Me.Dgv1.AllowUserToAddRows = False
        Me.Dgv1.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.Dgv1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Dgv1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgv1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Dgv1.ColumnHeadersHeight = 20
        Me.Dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.selecao, Me.idcc, Me.vencimento, Me.numerodoc, Me.tipodoc, Me.datadoc, Me.parcela, Me.valor, Me.cliente, Me.historico, Me.codcontabil, Me.referencia, Me.multa, Me.juros, Me.desconto, Me.atualizacao, Me.encargos, Me.valoracobrar, Me.valorpago, Me.datapgamento, Me.celularcliente, Me.emailgeral, Me.idcliente})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Dgv1.DefaultCellStyle = DataGridViewCellStyle5
        Me.Dgv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dgv1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.Dgv1.Location = New System.Drawing.Point(3, 16)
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
        Me.Dgv1.Size = New System.Drawing.Size(1008, 355)
        Me.Dgv1.TabIndex = 16
        '
        'selecao
        '
        Me.selecao.HeaderText = "Selecionar"
        Me.selecao.Name = "selecao"
        Me.selecao.Width = 63
        '
        'idcc
        '
        Me.idcc.HeaderText = "ID"
        Me.idcc.Name = "idcc"
        Me.idcc.ReadOnly = True
        Me.idcc.Visible = False
        Me.idcc.Width = 43
        '
        'vencimento
        '
        DataGridViewCellStyle11.Format = "d"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.vencimento.DefaultCellStyle = DataGridViewCellStyle11
        Me.vencimento.HeaderText = "Vencimento"
        Me.vencimento.Name = "vencimento"
        Me.vencimento.ReadOnly = True
        Me.vencimento.Width = 88
        '
        'numerodoc
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.numerodoc.DefaultCellStyle = DataGridViewCellStyle14
        Me.numerodoc.HeaderText = "Nº Documento"
        Me.numerodoc.Name = "numerodoc"
        Me.numerodoc.ReadOnly = True
        Me.numerodoc.Width = 102
        '
        'tipodoc
        '
        Me.tipodoc.HeaderText = "Tipo Doc."
        Me.tipodoc.Name = "tipodoc"
        Me.tipodoc.ReadOnly = True
        Me.tipodoc.Width = 79
        '
        'datadoc
        '
        DataGridViewCellStyle15.Format = "d"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.datadoc.DefaultCellStyle = DataGridViewCellStyle15
        Me.datadoc.HeaderText = "Data Doc."
        Me.datadoc.Name = "datadoc"
        Me.datadoc.ReadOnly = True
        Me.datadoc.Width = 81
        '
        'parcela
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.parcela.DefaultCellStyle = DataGridViewCellStyle16
        Me.parcela.HeaderText = "Parcela"
        Me.parcela.Name = "parcela"
        Me.parcela.ReadOnly = True
        Me.parcela.Width = 68
        '
        'valor
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = "0,00"
        Me.valor.DefaultCellStyle = DataGridViewCellStyle17
        Me.valor.HeaderText = "Valor"
        Me.valor.Name = "valor"
        Me.valor.ReadOnly = True
        Me.valor.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.valor.Width = 37
        '
        'cliente
        '
        Me.cliente.HeaderText = "Cliente"
        Me.cliente.Name = "cliente"
        Me.cliente.ReadOnly = True
        Me.cliente.Width = 64
        '
        'historico
        '
        Me.historico.HeaderText = "Histórico"
        Me.historico.Name = "historico"
        Me.historico.ReadOnly = True
        Me.historico.Width = 73
        '
        'codcontabil
        '
        Me.codcontabil.HeaderText = "Contábil"
        Me.codcontabil.Name = "codcontabil"
        Me.codcontabil.ReadOnly = True
        Me.codcontabil.Width = 70
        '
        'referencia
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.referencia.DefaultCellStyle = DataGridViewCellStyle18
        Me.referencia.HeaderText = "Ref."
        Me.referencia.Name = "referencia"
        Me.referencia.ReadOnly = True
        Me.referencia.Width = 52
        '
        'multa
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = "0,00"
        Me.multa.DefaultCellStyle = DataGridViewCellStyle19
        Me.multa.HeaderText = "Multa"
        Me.multa.Name = "multa"
        Me.multa.ReadOnly = True
        Me.multa.Width = 58
        '
        'juros
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N2"
        DataGridViewCellStyle20.NullValue = "0,00"
        Me.juros.DefaultCellStyle = DataGridViewCellStyle20
        Me.juros.HeaderText = "Juros"
        Me.juros.Name = "juros"
        Me.juros.ReadOnly = True
        Me.juros.Width = 57
        '
        'desconto
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N2"
        DataGridViewCellStyle21.NullValue = "0,00"
        Me.desconto.DefaultCellStyle = DataGridViewCellStyle21
        Me.desconto.HeaderText = "Desconto"
        Me.desconto.Name = "desconto"
        Me.desconto.ReadOnly = True
        Me.desconto.Width = 78
        '
        'atualizacao
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "N2"
        DataGridViewCellStyle22.NullValue = "0,00"
        Me.atualizacao.DefaultCellStyle = DataGridViewCellStyle22
        Me.atualizacao.HeaderText = "Atualização"
        Me.atualizacao.Name = "atualizacao"
        Me.atualizacao.ReadOnly = True
        Me.atualizacao.Visible = False
        Me.atualizacao.Width = 87
        '
        'encargos
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "N2"
        DataGridViewCellStyle23.NullValue = Nothing
        Me.encargos.DefaultCellStyle = DataGridViewCellStyle23
        Me.encargos.HeaderText = "Encargos"
        Me.encargos.Name = "encargos"
        Me.encargos.ReadOnly = True
        Me.encargos.Width = 77
        '
        'valoracobrar
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "N2"
        Me.valoracobrar.DefaultCellStyle = DataGridViewCellStyle24
        Me.valoracobrar.HeaderText = "Valor a Cobrar"
        Me.valoracobrar.Name = "valoracobrar"
        Me.valoracobrar.Width = 99
        '
        'valorpago
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "N2"
        DataGridViewCellStyle25.NullValue = "0,00"
        Me.valorpago.DefaultCellStyle = DataGridViewCellStyle25
        Me.valorpago.HeaderText = "Valor Pago"
        Me.valorpago.Name = "valorpago"
        Me.valorpago.ReadOnly = True
        Me.valorpago.Width = 84
        '
        'datapgamento
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.datapgamento.DefaultCellStyle = DataGridViewCellStyle26
        Me.datapgamento.HeaderText = "Data Pgto"
        Me.datapgamento.Name = "datapgamento"
        Me.datapgamento.ReadOnly = True
        Me.datapgamento.Width = 80
        '
        'celularcliente
        '
        Me.celularcliente.HeaderText = "Celular"
        Me.celularcliente.Name = "celularcliente"
        Me.celularcliente.Width = 64
        '
        'emailgeral
        '
        Me.emailgeral.HeaderText = "E-mail"
        Me.emailgeral.Name = "emailgeral"
        Me.emailgeral.Width = 60
        '
        'idcliente
        '
        Me.idcliente.HeaderText = "idcliente"
        Me.idcliente.Name = "idcliente"
        Me.idcliente.ReadOnly = True
        Me.idcliente.Visible = False
        Me.idcliente.Width = 71
        '
        'lblTotRegistros
        '
        Me.lblTotRegistros.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotRegistros.Location = New System.Drawing.Point(598, 516)
        Me.lblTotRegistros.Name = "lblTotRegistros"
        Me.lblTotRegistros.Size = New System.Drawing.Size(129, 26)
        Me.lblTotRegistros.TabIndex = 18
        Me.lblTotRegistros.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'chkAll
        '
        Me.chkAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAll.AutoSize = True
        Me.chkAll.Location = New System.Drawing.Point(57, 486)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(56, 17)
        Me.chkAll.TabIndex = 78
        Me.chkAll.Text = "Todos"
        Me.ToolTip1.SetToolTip(Me.chkAll, "Marca/Desmarca seleção para envio de Mensagens (SMS/e-mail)")
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'cboTam
        '
        Me.cboTam.FormattingEnabled = True
        Me.cboTam.Location = New System.Drawing.Point(737, 521)
        Me.cboTam.Name = "cboTam"
        Me.cboTam.Size = New System.Drawing.Size(45, 21)
        Me.cboTam.TabIndex = 84
        Me.ToolTip1.SetToolTip(Me.cboTam, "Qtd. de registros a mostrar por página")
        Me.cboTam.Visible = False
        '
        'btnPrev
        '
        Me.btnPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrev.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrev.ImageKey = "Back-32.png"
        Me.btnPrev.ImageList = Me.ImageList1
        Me.btnPrev.Location = New System.Drawing.Point(791, 512)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(87, 36)
        Me.btnPrev.TabIndex = 81
        Me.btnPrev.Text = "Ant (Pg Up)"
        Me.btnPrev.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnPrev, "Página Anterior")
        Me.btnPrev.UseVisualStyleBackColor = True
        Me.btnPrev.Visible = False
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNext.ImageKey = "Forward-32.png"
        Me.btnNext.ImageList = Me.ImageList1
        Me.btnNext.Location = New System.Drawing.Point(879, 512)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(87, 36)
        Me.btnNext.TabIndex = 80
        Me.btnNext.Text = "(Pg Dn) Próx"
        Me.btnNext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnNext, "Próxima Página")
        Me.btnNext.UseVisualStyleBackColor = True
        Me.btnNext.Visible = False
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOk.FlatAppearance.BorderSize = 0
        Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOk.ImageKey = "check_24x24.png"
        Me.btnOk.ImageList = Me.ImageList1
        Me.btnOk.Location = New System.Drawing.Point(40, 511)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(82, 36)
        Me.btnOk.TabIndex = 17
        Me.btnOk.Text = "&Visualizar"
        Me.btnOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnOk, "Abre o registro para visualização/edição")
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnRecalcular
        '
        Me.btnRecalcular.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRecalcular.FlatAppearance.BorderSize = 0
        Me.btnRecalcular.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRecalcular.ImageKey = "Symbol-Refresh_32x32.png"
        Me.btnRecalcular.ImageList = Me.ImageList1
        Me.btnRecalcular.Location = New System.Drawing.Point(214, 511)
        Me.btnRecalcular.Name = "btnRecalcular"
        Me.btnRecalcular.Size = New System.Drawing.Size(42, 36)
        Me.btnRecalcular.TabIndex = 24
        Me.btnRecalcular.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnRecalcular, "Calcula Multas e Juros dos débitos não pagos")
        Me.btnRecalcular.UseVisualStyleBackColor = True
        '
        'btnEmail
        '
        Me.btnEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEmail.ImageKey = "Mail_32x32.png"
        Me.btnEmail.ImageList = Me.ImageList1
        Me.btnEmail.Location = New System.Drawing.Point(435, 511)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(72, 36)
        Me.btnEmail.TabIndex = 23
        Me.btnEmail.Text = "&E-mail"
        Me.btnEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnEmail, "Envia e-mail para os registros selecionados cujos clientes/contatos possuam e-mai" &
        "l cadastrado")
        Me.btnEmail.UseVisualStyleBackColor = True
        '
        'btnSMS
        '
        Me.btnSMS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSMS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSMS.ImageKey = "sms-24.png"
        Me.btnSMS.ImageList = Me.ImageList1
        Me.btnSMS.Location = New System.Drawing.Point(363, 511)
        Me.btnSMS.Name = "btnSMS"
        Me.btnSMS.Size = New System.Drawing.Size(67, 36)
        Me.btnSMS.TabIndex = 22
        Me.btnSMS.Text = "&SMS"
        Me.btnSMS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSMS, "Envia SMS para os registros selecionados cujos clientes/contatos possuam celular")
        Me.btnSMS.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.ImageKey = "HP-Printer.ico"
        Me.btnPrint.ImageList = Me.ImageList1
        Me.btnPrint.Location = New System.Drawing.Point(261, 511)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(82, 36)
        Me.btnPrint.TabIndex = 19
        Me.btnPrint.Text = "&Imprimir"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnPrint, "Imprime os registros filtrados")
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.ImageKey = "Briefcase.ico"
        Me.Button1.ImageList = Me.ImageList1
        Me.Button1.Location = New System.Drawing.Point(513, 512)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 36)
        Me.Button1.TabIndex = 86
        Me.Button1.Text = "Agrupar"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button1, "Agrupa as contas selecionadas em uma só")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'labelAVencer
        '
        Me.labelAVencer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.labelAVencer.BackColor = System.Drawing.Color.MediumTurquoise
        Me.labelAVencer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelAVencer.Location = New System.Drawing.Point(298, 486)
        Me.labelAVencer.Name = "labelAVencer"
        Me.labelAVencer.Size = New System.Drawing.Size(73, 18)
        Me.labelAVencer.TabIndex = 71
        Me.labelAVencer.Text = "A Vencer:"
        Me.labelAVencer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelRecebido
        '
        Me.labelRecebido.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.labelRecebido.BackColor = System.Drawing.Color.SpringGreen
        Me.labelRecebido.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelRecebido.Location = New System.Drawing.Point(811, 486)
        Me.labelRecebido.Name = "labelRecebido"
        Me.labelRecebido.Size = New System.Drawing.Size(73, 18)
        Me.labelRecebido.TabIndex = 70
        Me.labelRecebido.Text = "Recebido:"
        Me.labelRecebido.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelVencido
        '
        Me.labelVencido.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.labelVencido.BackColor = System.Drawing.Color.OrangeRed
        Me.labelVencido.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelVencido.Location = New System.Drawing.Point(125, 486)
        Me.labelVencido.Name = "labelVencido"
        Me.labelVencido.Size = New System.Drawing.Size(73, 18)
        Me.labelVencido.TabIndex = 69
        Me.labelVencido.Text = "Vencido:"
        Me.labelVencido.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelVenceHoje
        '
        Me.labelVenceHoje.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.labelVenceHoje.BackColor = System.Drawing.Color.Gold
        Me.labelVenceHoje.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelVenceHoje.Location = New System.Drawing.Point(466, 486)
        Me.labelVenceHoje.Name = "labelVenceHoje"
        Me.labelVenceHoje.Size = New System.Drawing.Size(73, 18)
        Me.labelVenceHoje.TabIndex = 68
        Me.labelVenceHoje.Text = "Vence Hoje:"
        Me.labelVenceHoje.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVencido
        '
        Me.lblVencido.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblVencido.BackColor = System.Drawing.Color.Transparent
        Me.lblVencido.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVencido.Location = New System.Drawing.Point(204, 486)
        Me.lblVencido.Name = "lblVencido"
        Me.lblVencido.Size = New System.Drawing.Size(93, 18)
        Me.lblVencido.TabIndex = 72
        Me.lblVencido.Text = "0,00"
        Me.lblVencido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAVencer
        '
        Me.lblAVencer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAVencer.BackColor = System.Drawing.Color.Transparent
        Me.lblAVencer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAVencer.Location = New System.Drawing.Point(372, 486)
        Me.lblAVencer.Name = "lblAVencer"
        Me.lblAVencer.Size = New System.Drawing.Size(93, 18)
        Me.lblAVencer.TabIndex = 73
        Me.lblAVencer.Text = "0,00"
        Me.lblAVencer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVenceHoje
        '
        Me.lblVenceHoje.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblVenceHoje.BackColor = System.Drawing.Color.Transparent
        Me.lblVenceHoje.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVenceHoje.Location = New System.Drawing.Point(540, 486)
        Me.lblVenceHoje.Name = "lblVenceHoje"
        Me.lblVenceHoje.Size = New System.Drawing.Size(93, 18)
        Me.lblVenceHoje.TabIndex = 74
        Me.lblVenceHoje.Text = "0,00"
        Me.lblVenceHoje.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRecebido
        '
        Me.lblRecebido.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblRecebido.BackColor = System.Drawing.Color.Transparent
        Me.lblRecebido.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecebido.Location = New System.Drawing.Point(885, 486)
        Me.lblRecebido.Name = "lblRecebido"
        Me.lblRecebido.Size = New System.Drawing.Size(109, 18)
        Me.lblRecebido.TabIndex = 75
        Me.lblRecebido.Text = "0,00"
        Me.lblRecebido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalAReceber
        '
        Me.lblTotalAReceber.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalAReceber.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalAReceber.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAReceber.Location = New System.Drawing.Point(704, 486)
        Me.lblTotalAReceber.Name = "lblTotalAReceber"
        Me.lblTotalAReceber.Size = New System.Drawing.Size(106, 18)
        Me.lblTotalAReceber.TabIndex = 77
        Me.lblTotalAReceber.Text = "0,00"
        Me.lblTotalAReceber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Location = New System.Drawing.Point(634, 486)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 18)
        Me.Label8.TabIndex = 76
        Me.Label8.Text = "A Receber:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pBar
        '
        Me.pBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pBar.Location = New System.Drawing.Point(40, 554)
        Me.pBar.Name = "pBar"
        Me.pBar.Size = New System.Drawing.Size(1004, 19)
        Me.pBar.TabIndex = 79
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(736, 507)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 13)
        Me.Label9.TabIndex = 85
        Me.Label9.Text = "Mostrar:"
        Me.Label9.Visible = False
        '
        'btnSair
        '
        Me.btnSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSair.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSair.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.ImageKey = "Shutdown_24x24.png"
        Me.btnSair.ImageList = Me.ImageList1
        Me.btnSair.Location = New System.Drawing.Point(978, 511)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(66, 36)
        Me.btnSair.TabIndex = 20
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Image = My.Resources.Resources.add_24x24
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd.Location = New System.Drawing.Point(126, 511)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(82, 36)
        Me.btnAdd.TabIndex = 21
        Me.btnAdd.Text = "&Adicionar"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = " "
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.Stock_Index_Up_24x24
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewImageColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewImageColumn1.Width = 35
        '
        'frmConsultaContasAReceber
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnSair
        Me.ClientSize = New System.Drawing.Size(1062, 580)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cboTam)
        Me.Controls.Add(Me.btnPrev)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.pBar)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.lblTotalAReceber)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblRecebido)
        Me.Controls.Add(Me.lblVenceHoje)
        Me.Controls.Add(Me.lblAVencer)
        Me.Controls.Add(Me.lblVencido)
        Me.Controls.Add(Me.labelAVencer)
        Me.Controls.Add(Me.labelRecebido)
        Me.Controls.Add(Me.labelVencido)
        Me.Controls.Add(Me.labelVenceHoje)
        Me.Controls.Add(Me.btnRecalcular)
        Me.Controls.Add(Me.btnEmail)
        Me.Controls.Add(Me.btnSMS)
        Me.Controls.Add(Me.lblTotRegistros)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmConsultaContasAReceber"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta Contas a Receber"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
