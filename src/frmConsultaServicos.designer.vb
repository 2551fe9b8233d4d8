Partial Class frmConsultaServicos
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConsultaServicos))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblcodcliente = New System.Windows.Forms.Label()
        Me.lblnomecliente = New System.Windows.Forms.Label()
        Me.lblidstatus = New System.Windows.Forms.Label()
        Me.cboStatusManual = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbomotivonaoaprovacao = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.mskEntradaFinal = New System.Windows.Forms.DateTimePicker()
        Me.mskEntradaInicial = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkNaoEntregues = New System.Windows.Forms.CheckBox()
        Me.cmdPesquisaSimilar = New System.Windows.Forms.Button()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.txtPesquisa = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rbEntrega = New System.Windows.Forms.RadioButton()
        Me.rbEntrada = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.dgvOs = New System.Windows.Forms.DataGridView()
        Me.selecao = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.idos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomerazao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.equipamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.contato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.telefone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.celularcliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.marca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataentrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.prometidopara = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.garantia = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.entregarnocampo = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataentrega = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.entreguepara = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pagonaentrega = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.situacaopagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.email = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codcliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.imei = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.horimetro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.placa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.garantiaemdias = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.finalgarantia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.motivaonaoaprovacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.statusmanual = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qtd_dias = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AtualizarDadosDeContatoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlterarStatusManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pbConsulta = New System.Windows.Forms.ProgressBar()
        Me.labelEmAndamento = New System.Windows.Forms.Label()
        Me.labelConcluido = New System.Windows.Forms.Label()
        Me.LabelNaoRealizado = New System.Windows.Forms.Label()
        Me.labelAguardaAprovacao = New System.Windows.Forms.Label()
        Me.labelAguardaRetirada = New System.Windows.Forms.Label()
        Me.labelAguardaEntrega = New System.Windows.Forms.Label()
        Me.labelOrcIniciado = New System.Windows.Forms.Label()
        Me.labelNaoAprovado = New System.Windows.Forms.Label()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSMS = New System.Windows.Forms.Button()
        Me.cmdEmail = New System.Windows.Forms.Button()
        Me.btnprint = New System.Windows.Forms.Button()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnProximo = New System.Windows.Forms.Button()
        Me.btnAnterior = New System.Windows.Forms.Button()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LabelEntregue = New System.Windows.Forms.Label()
        Me.PortaSerialCR = New System.IO.Ports.SerialPort(Me.components)
        Me.btnOK = New System.Windows.Forms.Button()
        Me.cmdSair = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.mskRegistrosPorPagina = New System.Windows.Forms.MaskedTextBox()
        Me.lblQtd = New System.Windows.Forms.Label()
        Me.chklaboratorio = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvOs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblCodigo)
        Me.GroupBox1.Controls.Add(Me.chklaboratorio)
        Me.GroupBox1.Controls.Add(Me.lblcodcliente)
        Me.GroupBox1.Controls.Add(Me.lblnomecliente)
        Me.GroupBox1.Controls.Add(Me.lblidstatus)
        Me.GroupBox1.Controls.Add(Me.cboStatusManual)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cbomotivonaoaprovacao)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.mskEntradaFinal)
        Me.GroupBox1.Controls.Add(Me.mskEntradaInicial)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.chkNaoEntregues)
        Me.GroupBox1.Controls.Add(Me.cmdPesquisaSimilar)
        Me.GroupBox1.Controls.Add(Me.cboStatus)
        Me.GroupBox1.Controls.Add(Me.Label92)
        Me.GroupBox1.Controls.Add(Me.txtPesquisa)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.rbEntrega)
        Me.GroupBox1.Controls.Add(Me.rbEntrada)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(27, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1152, 51)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'lblcodcliente
        '
        Me.lblcodcliente.BackColor = System.Drawing.Color.Transparent
        Me.lblcodcliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcodcliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodcliente.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblcodcliente.Location = New System.Drawing.Point(999, 8)
        Me.lblcodcliente.Name = "lblcodcliente"
        Me.lblcodcliente.Size = New System.Drawing.Size(33, 14)
        Me.lblcodcliente.TabIndex = 196
        Me.lblcodcliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblcodcliente.Visible = False
        '
        'lblnomecliente
        '
        Me.lblnomecliente.BackColor = System.Drawing.Color.Transparent
        Me.lblnomecliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblnomecliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnomecliente.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblnomecliente.Location = New System.Drawing.Point(975, 9)
        Me.lblnomecliente.Name = "lblnomecliente"
        Me.lblnomecliente.Size = New System.Drawing.Size(33, 14)
        Me.lblnomecliente.TabIndex = 195
        Me.lblnomecliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblnomecliente.Visible = False
        '
        'lblidstatus
        '
        Me.lblidstatus.BackColor = System.Drawing.Color.Transparent
        Me.lblidstatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidstatus.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidstatus.Location = New System.Drawing.Point(936, 8)
        Me.lblidstatus.Name = "lblidstatus"
        Me.lblidstatus.Size = New System.Drawing.Size(33, 14)
        Me.lblidstatus.TabIndex = 194
        Me.lblidstatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidstatus.Visible = False
        '
        'cboStatusManual
        '
        Me.cboStatusManual.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboStatusManual.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboStatusManual.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboStatusManual.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatusManual.FormattingEnabled = True
        Me.cboStatusManual.Items.AddRange(New Object() {"Todos", "Orçamento não Iniciado", "Orçamento Iniciado", "Aguardando Aprovação", "Orçamento não Aprovado", "Aguardando Peças/Componentes para Conclusão", "Serviço em Andamento", "Serviço Concluído", "Serviço/Bem Entregue", "Serviço em Atraso"})
        Me.cboStatusManual.Location = New System.Drawing.Point(672, 25)
        Me.cboStatusManual.Name = "cboStatusManual"
        Me.cboStatusManual.Size = New System.Drawing.Size(173, 21)
        Me.cboStatusManual.TabIndex = 193
        Me.cboStatusManual.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(670, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(153, 13)
        Me.Label4.TabIndex = 192
        Me.Label4.Text = "Posição/Status manual da OS:"
        Me.Label4.Visible = False
        '
        'cbomotivonaoaprovacao
        '
        Me.cbomotivonaoaprovacao.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbomotivonaoaprovacao.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbomotivonaoaprovacao.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbomotivonaoaprovacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbomotivonaoaprovacao.FormattingEnabled = True
        Me.cbomotivonaoaprovacao.Items.AddRange(New Object() {"Todos", "Orçamento não Iniciado", "Orçamento Iniciado", "Aguardando Aprovação", "Orçamento não Aprovado", "Aguardando Peças/Componentes para Conclusão", "Serviço em Andamento", "Serviço Concluído", "Serviço/Bem Entregue", "Serviço em Atraso"})
        Me.cbomotivonaoaprovacao.Location = New System.Drawing.Point(673, 25)
        Me.cbomotivonaoaprovacao.Name = "cbomotivonaoaprovacao"
        Me.cbomotivonaoaprovacao.Size = New System.Drawing.Size(173, 21)
        Me.cbomotivonaoaprovacao.TabIndex = 191
        Me.cbomotivonaoaprovacao.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(723, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 13)
        Me.Label3.TabIndex = 190
        Me.Label3.Text = "Motivo não aprovação:"
        Me.Label3.Visible = False
        '
        'mskEntradaFinal
        '
        Me.mskEntradaFinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mskEntradaFinal.Location = New System.Drawing.Point(104, 26)
        Me.mskEntradaFinal.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.mskEntradaFinal.MinDate = New Date(1995, 1, 1, 0, 0, 0, 0)
        Me.mskEntradaFinal.Name = "mskEntradaFinal"
        Me.mskEntradaFinal.Size = New System.Drawing.Size(77, 20)
        Me.mskEntradaFinal.TabIndex = 189
        Me.mskEntradaFinal.TabStop = False
        '
        'mskEntradaInicial
        '
        Me.mskEntradaInicial.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mskEntradaInicial.Location = New System.Drawing.Point(6, 26)
        Me.mskEntradaInicial.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.mskEntradaInicial.MinDate = New Date(1995, 1, 1, 0, 0, 0, 0)
        Me.mskEntradaInicial.Name = "mskEntradaInicial"
        Me.mskEntradaInicial.Size = New System.Drawing.Size(80, 20)
        Me.mskEntradaInicial.TabIndex = 187
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(89, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 188
        Me.Label6.Text = "a"
        '
        'chkNaoEntregues
        '
        Me.chkNaoEntregues.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkNaoEntregues.AutoSize = True
        Me.chkNaoEntregues.Font = New System.Drawing.Font("Arial Narrow", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNaoEntregues.Location = New System.Drawing.Point(852, 27)
        Me.chkNaoEntregues.Name = "chkNaoEntregues"
        Me.chkNaoEntregues.Size = New System.Drawing.Size(83, 18)
        Me.chkNaoEntregues.TabIndex = 185
        Me.chkNaoEntregues.Text = "Não entregues"
        Me.chkNaoEntregues.UseVisualStyleBackColor = True
        '
        'cmdPesquisaSimilar
        '
        Me.cmdPesquisaSimilar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPesquisaSimilar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdPesquisaSimilar.FlatAppearance.BorderSize = 0
        Me.cmdPesquisaSimilar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPesquisaSimilar.Image = Global.MileRo.My.Resources.Resources.monitorar_36x36
        Me.cmdPesquisaSimilar.Location = New System.Drawing.Point(1108, 12)
        Me.cmdPesquisaSimilar.Name = "cmdPesquisaSimilar"
        Me.cmdPesquisaSimilar.Size = New System.Drawing.Size(38, 31)
        Me.cmdPesquisaSimilar.TabIndex = 184
        Me.cmdPesquisaSimilar.TabStop = False
        Me.cmdPesquisaSimilar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdPesquisaSimilar.UseVisualStyleBackColor = True
        '
        'cboStatus
        '
        Me.cboStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"Todos", "Orçamento não Iniciado", "Orçamento Iniciado", "Aguardando Aprovação", "Orçamento não Aprovado", "Aguardando Peças/Componentes para Conclusão", "Serviço em Andamento", "Serviço Concluído", "Serviço/Bem Entregue", "Serviço em Atraso"})
        Me.cboStatus.Location = New System.Drawing.Point(415, 25)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(250, 21)
        Me.cboStatus.TabIndex = 4
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.Black
        Me.Label92.Location = New System.Drawing.Point(415, 10)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(128, 13)
        Me.Label92.TabIndex = 3
        Me.Label92.Text = "Status automático da OS:"
        '
        'lblCodigo
        '
        Me.lblCodigo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCodigo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodigo.Location = New System.Drawing.Point(1034, 14)
        Me.lblCodigo.Name = "lblCodigo"
        Me.lblCodigo.Size = New System.Drawing.Size(68, 31)
        Me.lblCodigo.TabIndex = 7
        Me.lblCodigo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPesquisa
        '
        Me.txtPesquisa.BackColor = System.Drawing.SystemColors.Window
        Me.txtPesquisa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPesquisa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPesquisa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPesquisa.Location = New System.Drawing.Point(185, 26)
        Me.txtPesquisa.MaxLength = 70
        Me.txtPesquisa.Name = "txtPesquisa"
        Me.txtPesquisa.Size = New System.Drawing.Size(224, 20)
        Me.txtPesquisa.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(182, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(227, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Informe o nome do cliente ou o número da OS:"
        '
        'rbEntrega
        '
        Me.rbEntrega.AutoSize = True
        Me.rbEntrega.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbEntrega.Location = New System.Drawing.Point(119, 8)
        Me.rbEntrega.Name = "rbEntrega"
        Me.rbEntrega.Size = New System.Drawing.Size(62, 17)
        Me.rbEntrega.TabIndex = 198
        Me.rbEntrega.Text = "Entrega"
        Me.ToolTip1.SetToolTip(Me.rbEntrega, "Selecione para pesquisar pela data de Entrega (Saída)")
        Me.rbEntrega.UseVisualStyleBackColor = True
        '
        'rbEntrada
        '
        Me.rbEntrada.AutoSize = True
        Me.rbEntrada.Checked = True
        Me.rbEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbEntrada.Location = New System.Drawing.Point(53, 8)
        Me.rbEntrada.Name = "rbEntrada"
        Me.rbEntrada.Size = New System.Drawing.Size(62, 17)
        Me.rbEntrada.TabIndex = 197
        Me.rbEntrada.TabStop = True
        Me.rbEntrada.Text = "Entrada"
        Me.ToolTip1.SetToolTip(Me.rbEntrada, "Selecione para pesquisar pela data de Entrada")
        Me.rbEntrada.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 186
        Me.Label1.Text = "Período:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.dgvOs)
        Me.GroupBox3.Location = New System.Drawing.Point(27, 57)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1152, 352)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Resultado da consulta"
        '
        'dgvOs
        '
        Me.dgvOs.AllowUserToAddRows = False
        Me.dgvOs.AllowUserToDeleteRows = False
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvOs.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvOs.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOs.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvOs.ColumnHeadersHeight = 22
        Me.dgvOs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvOs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.selecao, Me.idos, Me.nomerazao, Me.equipamento, Me.contato, Me.telefone, Me.celularcliente, Me.marca, Me.dataentrada, Me.prometidopara, Me.garantia, Me.status, Me.entregarnocampo, Me.valor, Me.dataentrega, Me.entreguepara, Me.pagonaentrega, Me.situacaopagamento, Me.email, Me.codcliente, Me.imei, Me.horimetro, Me.placa, Me.garantiaemdias, Me.finalgarantia, Me.motivaonaoaprovacao, Me.statusmanual, Me.qtd_dias})
        Me.dgvOs.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgvOs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvOs.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.dgvOs.Location = New System.Drawing.Point(3, 16)
        Me.dgvOs.Name = "dgvOs"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOs.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvOs.RowHeadersWidth = 20
        Me.dgvOs.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvOs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvOs.Size = New System.Drawing.Size(1146, 333)
        Me.dgvOs.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.dgvOs, "Clique com botão direito para alterar dados de contato")
        '
        'selecao
        '
        Me.selecao.HeaderText = "Selecionar"
        Me.selecao.Name = "selecao"
        Me.selecao.ToolTipText = "Clique com botão direito para alterar dados de contato"
        Me.selecao.Width = 63
        '
        'idos
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.idos.DefaultCellStyle = DataGridViewCellStyle2
        Me.idos.HeaderText = "OS"
        Me.idos.Name = "idos"
        Me.idos.ReadOnly = True
        Me.idos.Width = 47
        '
        'nomerazao
        '
        Me.nomerazao.HeaderText = "Cliente"
        Me.nomerazao.Name = "nomerazao"
        Me.nomerazao.ReadOnly = True
        Me.nomerazao.Width = 64
        '
        'equipamento
        '
        Me.equipamento.HeaderText = "Tipo Equipamento"
        Me.equipamento.Name = "equipamento"
        Me.equipamento.ReadOnly = True
        Me.equipamento.Width = 118
        '
        'contato
        '
        Me.contato.HeaderText = "Contato"
        Me.contato.Name = "contato"
        Me.contato.ReadOnly = True
        Me.contato.Width = 69
        '
        'telefone
        '
        Me.telefone.HeaderText = "Telefone Contato"
        Me.telefone.Name = "telefone"
        Me.telefone.ReadOnly = True
        Me.telefone.Width = 114
        '
        'celularcliente
        '
        Me.celularcliente.HeaderText = "Telefone Celular"
        Me.celularcliente.Name = "celularcliente"
        Me.celularcliente.ReadOnly = True
        Me.celularcliente.Width = 109
        '
        'marca
        '
        Me.marca.HeaderText = "Fabricante/Modelo"
        Me.marca.Name = "marca"
        Me.marca.ReadOnly = True
        Me.marca.Width = 122
        '
        'dataentrada
        '
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.dataentrada.DefaultCellStyle = DataGridViewCellStyle5
        Me.dataentrada.HeaderText = "Entrada"
        Me.dataentrada.Name = "dataentrada"
        Me.dataentrada.ReadOnly = True
        Me.dataentrada.Width = 69
        '
        'prometidopara
        '
        DataGridViewCellStyle6.Format = "d"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.prometidopara.DefaultCellStyle = DataGridViewCellStyle6
        Me.prometidopara.HeaderText = "Prometido para:"
        Me.prometidopara.Name = "prometidopara"
        Me.prometidopara.ReadOnly = True
        Me.prometidopara.Width = 106
        '
        'garantia
        '
        Me.garantia.HeaderText = "Garantia"
        Me.garantia.Name = "garantia"
        Me.garantia.ReadOnly = True
        Me.garantia.Width = 53
        '
        'status
        '
        Me.status.HeaderText = "Status"
        Me.status.Name = "status"
        Me.status.ReadOnly = True
        Me.status.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.status.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.status.Width = 43
        '
        'entregarnocampo
        '
        Me.entregarnocampo.HeaderText = "Entregar no Cliente"
        Me.entregarnocampo.Name = "entregarnocampo"
        Me.entregarnocampo.ReadOnly = True
        Me.entregarnocampo.Width = 103
        '
        'valor
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        Me.valor.DefaultCellStyle = DataGridViewCellStyle3
        Me.valor.HeaderText = "Valor R$"
        Me.valor.Name = "valor"
        Me.valor.ReadOnly = True
        Me.valor.Width = 73
        '
        'dataentrega
        '
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.dataentrega.DefaultCellStyle = DataGridViewCellStyle4
        Me.dataentrega.HeaderText = "Entrega"
        Me.dataentrega.Name = "dataentrega"
        Me.dataentrega.ReadOnly = True
        Me.dataentrega.Width = 69
        '
        'entreguepara
        '
        Me.entreguepara.HeaderText = "Entregue para"
        Me.entreguepara.Name = "entreguepara"
        Me.entreguepara.ReadOnly = True
        Me.entreguepara.Width = 99
        '
        'pagonaentrega
        '
        Me.pagonaentrega.HeaderText = "Pago na entrega"
        Me.pagonaentrega.Name = "pagonaentrega"
        Me.pagonaentrega.ReadOnly = True
        Me.pagonaentrega.Visible = False
        Me.pagonaentrega.Width = 92
        '
        'situacaopagamento
        '
        Me.situacaopagamento.HeaderText = "Situação Pagamento"
        Me.situacaopagamento.Name = "situacaopagamento"
        Me.situacaopagamento.ReadOnly = True
        Me.situacaopagamento.Width = 131
        '
        'email
        '
        Me.email.HeaderText = "e-mail"
        Me.email.Name = "email"
        Me.email.ReadOnly = True
        Me.email.Width = 59
        '
        'codcliente
        '
        Me.codcliente.HeaderText = "codcliente"
        Me.codcliente.Name = "codcliente"
        Me.codcliente.ReadOnly = True
        Me.codcliente.Visible = False
        Me.codcliente.Width = 81
        '
        'imei
        '
        Me.imei.HeaderText = "IMEI"
        Me.imei.Name = "imei"
        Me.imei.ReadOnly = True
        Me.imei.Width = 54
        '
        'horimetro
        '
        Me.horimetro.HeaderText = "Horímetro"
        Me.horimetro.Name = "horimetro"
        Me.horimetro.ReadOnly = True
        Me.horimetro.Width = 79
        '
        'placa
        '
        Me.placa.HeaderText = "Placa"
        Me.placa.Name = "placa"
        Me.placa.ReadOnly = True
        Me.placa.Width = 59
        '
        'garantiaemdias
        '
        Me.garantiaemdias.HeaderText = "Garantia (dias)"
        Me.garantiaemdias.Name = "garantiaemdias"
        Me.garantiaemdias.ReadOnly = True
        '
        'finalgarantia
        '
        Me.finalgarantia.HeaderText = "Final da Garantia"
        Me.finalgarantia.Name = "finalgarantia"
        Me.finalgarantia.ReadOnly = True
        Me.finalgarantia.Width = 112
        '
        'motivaonaoaprovacao
        '
        Me.motivaonaoaprovacao.HeaderText = "Motivo não aprovação"
        Me.motivaonaoaprovacao.Name = "motivaonaoaprovacao"
        Me.motivaonaoaprovacao.ReadOnly = True
        Me.motivaonaoaprovacao.Width = 139
        '
        'statusmanual
        '
        Me.statusmanual.HeaderText = "Posição/Status manual da OS"
        Me.statusmanual.Name = "statusmanual"
        Me.statusmanual.ReadOnly = True
        Me.statusmanual.Width = 175
        '
        'qtd_dias
        '
        Me.qtd_dias.HeaderText = "Qtd. Dias Decorridos"
        Me.qtd_dias.Name = "qtd_dias"
        Me.qtd_dias.ReadOnly = True
        Me.qtd_dias.Width = 130
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AtualizarDadosDeContatoToolStripMenuItem, Me.AlterarStatusManualToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(216, 26)
        '
        'AtualizarDadosDeContatoToolStripMenuItem
        '
        Me.AtualizarDadosDeContatoToolStripMenuItem.Name = "AtualizarDadosDeContatoToolStripMenuItem"
        Me.AtualizarDadosDeContatoToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.AtualizarDadosDeContatoToolStripMenuItem.Text = "Atualizar dados de contato"
        Me.AlterarStatusManualToolStripMenuItem.Name = "AlterarStatusManualToolStripMenuItem"
        Me.AlterarStatusManualToolStripMenuItem.Text = "Alterar status manual"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "procurar_24x24.png")
        Me.ImageList1.Images.SetKeyName(1, "check_24x24.png")
        Me.ImageList1.Images.SetKeyName(2, "Shutdown_24x24.png")
        Me.ImageList1.Images.SetKeyName(3, "Mail_32x32.png")
        Me.ImageList1.Images.SetKeyName(4, "Print-32.png")
        Me.ImageList1.Images.SetKeyName(5, "sms-24.png")
        '
        'pbConsulta
        '
        Me.pbConsulta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbConsulta.Location = New System.Drawing.Point(27, 492)
        Me.pbConsulta.Name = "pbConsulta"
        Me.pbConsulta.Size = New System.Drawing.Size(1150, 10)
        Me.pbConsulta.TabIndex = 9
        Me.pbConsulta.Visible = False
        '
        'labelEmAndamento
        '
        Me.labelEmAndamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.labelEmAndamento.BackColor = System.Drawing.Color.MediumTurquoise
        Me.labelEmAndamento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelEmAndamento.Location = New System.Drawing.Point(374, 452)
        Me.labelEmAndamento.Name = "labelEmAndamento"
        Me.labelEmAndamento.Size = New System.Drawing.Size(117, 16)
        Me.labelEmAndamento.TabIndex = 64
        Me.labelEmAndamento.Text = "Serviço em Andamento"
        Me.labelEmAndamento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelConcluido
        '
        Me.labelConcluido.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.labelConcluido.BackColor = System.Drawing.Color.SpringGreen
        Me.labelConcluido.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelConcluido.Location = New System.Drawing.Point(374, 471)
        Me.labelConcluido.Name = "labelConcluido"
        Me.labelConcluido.Size = New System.Drawing.Size(117, 16)
        Me.labelConcluido.TabIndex = 63
        Me.labelConcluido.Text = "Serviço Concluído"
        Me.labelConcluido.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelNaoRealizado
        '
        Me.LabelNaoRealizado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelNaoRealizado.BackColor = System.Drawing.Color.OrangeRed
        Me.LabelNaoRealizado.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelNaoRealizado.Location = New System.Drawing.Point(85, 452)
        Me.LabelNaoRealizado.Name = "LabelNaoRealizado"
        Me.LabelNaoRealizado.Size = New System.Drawing.Size(137, 16)
        Me.LabelNaoRealizado.TabIndex = 62
        Me.LabelNaoRealizado.Text = "Orçamento não Iniciado"
        Me.LabelNaoRealizado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelAguardaAprovacao
        '
        Me.labelAguardaAprovacao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.labelAguardaAprovacao.BackColor = System.Drawing.Color.Gold
        Me.labelAguardaAprovacao.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelAguardaAprovacao.Location = New System.Drawing.Point(228, 452)
        Me.labelAguardaAprovacao.Name = "labelAguardaAprovacao"
        Me.labelAguardaAprovacao.Size = New System.Drawing.Size(137, 16)
        Me.labelAguardaAprovacao.TabIndex = 61
        Me.labelAguardaAprovacao.Text = "Aguarda Aprovação"
        Me.labelAguardaAprovacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelAguardaRetirada
        '
        Me.labelAguardaRetirada.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.labelAguardaRetirada.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelAguardaRetirada.Location = New System.Drawing.Point(616, 452)
        Me.labelAguardaRetirada.Name = "labelAguardaRetirada"
        Me.labelAguardaRetirada.Size = New System.Drawing.Size(109, 16)
        Me.labelAguardaRetirada.TabIndex = 66
        Me.labelAguardaRetirada.Text = "Aguardando Retirada"
        Me.labelAguardaRetirada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelAguardaRetirada.Visible = False
        '
        'labelAguardaEntrega
        '
        Me.labelAguardaEntrega.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.labelAguardaEntrega.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelAguardaEntrega.Location = New System.Drawing.Point(616, 471)
        Me.labelAguardaEntrega.Name = "labelAguardaEntrega"
        Me.labelAguardaEntrega.Size = New System.Drawing.Size(109, 16)
        Me.labelAguardaEntrega.TabIndex = 65
        Me.labelAguardaEntrega.Text = "Aguardando Entrega"
        Me.labelAguardaEntrega.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelAguardaEntrega.Visible = False
        '
        'labelOrcIniciado
        '
        Me.labelOrcIniciado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.labelOrcIniciado.BackColor = System.Drawing.Color.NavajoWhite
        Me.labelOrcIniciado.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelOrcIniciado.Location = New System.Drawing.Point(85, 471)
        Me.labelOrcIniciado.Name = "labelOrcIniciado"
        Me.labelOrcIniciado.Size = New System.Drawing.Size(137, 16)
        Me.labelOrcIniciado.TabIndex = 67
        Me.labelOrcIniciado.Text = "Orçamento Iniciado"
        Me.labelOrcIniciado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelNaoAprovado
        '
        Me.labelNaoAprovado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.labelNaoAprovado.BackColor = System.Drawing.Color.Violet
        Me.labelNaoAprovado.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelNaoAprovado.Location = New System.Drawing.Point(228, 471)
        Me.labelNaoAprovado.Name = "labelNaoAprovado"
        Me.labelNaoAprovado.Size = New System.Drawing.Size(137, 16)
        Me.labelNaoAprovado.TabIndex = 68
        Me.labelNaoAprovado.Text = "Orçamento não Aprovado"
        Me.labelNaoAprovado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkAll
        '
        Me.chkAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAll.AutoSize = True
        Me.chkAll.Location = New System.Drawing.Point(30, 453)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(56, 17)
        Me.chkAll.TabIndex = 79
        Me.chkAll.Text = "Todos"
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'btnSMS
        '
        Me.btnSMS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSMS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSMS.ImageKey = "sms-24.png"
        Me.btnSMS.ImageList = Me.ImageList1
        Me.btnSMS.Location = New System.Drawing.Point(883, 452)
        Me.btnSMS.Name = "btnSMS"
        Me.btnSMS.Size = New System.Drawing.Size(60, 36)
        Me.btnSMS.TabIndex = 86
        Me.btnSMS.Text = "&SMS"
        Me.btnSMS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSMS, "Envia SMS para os registros selecionados cujos clientes/contatos possuam celular")
        Me.btnSMS.UseVisualStyleBackColor = True
        '
        'cmdEmail
        '
        Me.cmdEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEmail.Image = Global.MileRo.My.Resources.Resources.EMail_32x32
        Me.cmdEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdEmail.Location = New System.Drawing.Point(949, 451)
        Me.cmdEmail.Name = "cmdEmail"
        Me.cmdEmail.Size = New System.Drawing.Size(77, 36)
        Me.cmdEmail.TabIndex = 69
        Me.cmdEmail.Text = "&E-mail"
        Me.cmdEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.cmdEmail, "Envia e-mail para os registros selecionados cujos clientes/contatos possuam e-ma" &
        "il cadastrado")
        Me.cmdEmail.UseVisualStyleBackColor = True
        '
        'btnprint
        '
        Me.btnprint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnprint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnprint.ImageKey = "Print-32.png"
        Me.btnprint.ImageList = Me.ImageList1
        Me.btnprint.Location = New System.Drawing.Point(838, 451)
        Me.btnprint.Name = "btnprint"
        Me.btnprint.Size = New System.Drawing.Size(39, 36)
        Me.btnprint.TabIndex = 82
        Me.btnprint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnprint, "Imprime listagem das OSs conforme critérios da consulta")
        Me.btnprint.UseVisualStyleBackColor = True
        '
        'TrackBar1
        '
        Me.TrackBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBar1.LargeChange = 1
        Me.TrackBar1.Location = New System.Drawing.Point(181, 409)
        Me.TrackBar1.Maximum = 0
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(310, 45)
        Me.TrackBar1.TabIndex = 164
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ToolTip1.SetToolTip(Me.TrackBar1, "Deslize para navegar entre as páginas")
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.Black
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button2.Location = New System.Drawing.Point(32, 412)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(71, 23)
        Me.Button2.TabIndex = 161
        Me.Button2.Text = "<| Primeira"
        Me.ToolTip1.SetToolTip(Me.Button2, "Vai para o início da consulta")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.OrangeRed
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1.Location = New System.Drawing.Point(589, 412)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(71, 23)
        Me.Button1.TabIndex = 160
        Me.Button1.Text = "Última |>"
        Me.ToolTip1.SetToolTip(Me.Button1, "Vai para última página")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnProximo
        '
        Me.btnProximo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProximo.BackColor = System.Drawing.Color.OrangeRed
        Me.btnProximo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProximo.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnProximo.Location = New System.Drawing.Point(517, 412)
        Me.btnProximo.Name = "btnProximo"
        Me.btnProximo.Size = New System.Drawing.Size(71, 23)
        Me.btnProximo.TabIndex = 158
        Me.btnProximo.Text = "Próximo >>"
        Me.ToolTip1.SetToolTip(Me.btnProximo, "Vai para próxima página")
        Me.btnProximo.UseVisualStyleBackColor = False
        '
        'btnAnterior
        '
        Me.btnAnterior.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAnterior.BackColor = System.Drawing.Color.Black
        Me.btnAnterior.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnterior.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnAnterior.Location = New System.Drawing.Point(104, 412)
        Me.btnAnterior.Name = "btnAnterior"
        Me.btnAnterior.Size = New System.Drawing.Size(71, 23)
        Me.btnAnterior.TabIndex = 159
        Me.btnAnterior.Text = "<< Anterior"
        Me.ToolTip1.SetToolTip(Me.btnAnterior, "Vai para a página anterior")
        Me.btnAnterior.UseVisualStyleBackColor = False
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(729, 472)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(101, 18)
        Me.lblTotal.TabIndex = 81
        Me.lblTotal.Text = "0,00"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Location = New System.Drawing.Point(729, 454)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 18)
        Me.Label8.TabIndex = 80
        Me.Label8.Text = "Total Valor R$"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelEntregue
        '
        Me.LabelEntregue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelEntregue.BackColor = System.Drawing.Color.White
        Me.LabelEntregue.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelEntregue.Location = New System.Drawing.Point(497, 451)
        Me.LabelEntregue.Name = "LabelEntregue"
        Me.LabelEntregue.Size = New System.Drawing.Size(117, 16)
        Me.LabelEntregue.TabIndex = 83
        Me.LabelEntregue.Text = "Serviço Entregue"
        Me.LabelEntregue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Image = Global.MileRo.My.Resources.Resources.Check_24x24
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOK.Location = New System.Drawing.Point(1093, 451)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 36)
        Me.btnOK.TabIndex = 85
        Me.btnOK.TabStop = False
        Me.btnOK.Text = "&Selecionar"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'cmdSair
        '
        Me.cmdSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSair.Image = Global.MileRo.My.Resources.Resources.FechaTela_24x24
        Me.cmdSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSair.Location = New System.Drawing.Point(1032, 451)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.Size = New System.Drawing.Size(61, 36)
        Me.cmdSair.TabIndex = 84
        Me.cmdSair.TabStop = False
        Me.cmdSair.Text = "Sair"
        Me.cmdSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSair.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(889, 417)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 13)
        Me.Label5.TabIndex = 163
        Me.Label5.Text = "Registros por página:"
        '
        'mskRegistrosPorPagina
        '
        Me.mskRegistrosPorPagina.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mskRegistrosPorPagina.Location = New System.Drawing.Point(1000, 413)
        Me.mskRegistrosPorPagina.Name = "mskRegistrosPorPagina"
        Me.mskRegistrosPorPagina.Size = New System.Drawing.Size(40, 20)
        Me.mskRegistrosPorPagina.TabIndex = 162
        Me.mskRegistrosPorPagina.Text = "20"
        Me.mskRegistrosPorPagina.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskRegistrosPorPagina.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblQtd
        '
        Me.lblQtd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQtd.Location = New System.Drawing.Point(1077, 414)
        Me.lblQtd.Name = "lblQtd"
        Me.lblQtd.Size = New System.Drawing.Size(100, 18)
        Me.lblQtd.TabIndex = 165
        '
        'chklaboratorio
        '
        Me.chklaboratorio.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chklaboratorio.AutoSize = True
        Me.chklaboratorio.Checked = True
        Me.chklaboratorio.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chklaboratorio.Font = New System.Drawing.Font("Arial Narrow", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chklaboratorio.Location = New System.Drawing.Point(934, 27)
        Me.chklaboratorio.Name = "chklaboratorio"
        Me.chklaboratorio.Size = New System.Drawing.Size(102, 18)
        Me.chklaboratorio.TabIndex = 199
        Me.chklaboratorio.Text = "Não exibir externos"
        Me.chklaboratorio.UseVisualStyleBackColor = True
        '
        'frmConsultaServicos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1187, 513)
        Me.Controls.Add(Me.lblQtd)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.mskRegistrosPorPagina)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnProximo)
        Me.Controls.Add(Me.btnAnterior)
        Me.Controls.Add(Me.btnSMS)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cmdEmail)
        Me.Controls.Add(Me.cmdSair)
        Me.Controls.Add(Me.LabelEntregue)
        Me.Controls.Add(Me.btnprint)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.labelNaoAprovado)
        Me.Controls.Add(Me.labelOrcIniciado)
        Me.Controls.Add(Me.labelAguardaRetirada)
        Me.Controls.Add(Me.labelAguardaEntrega)
        Me.Controls.Add(Me.labelEmAndamento)
        Me.Controls.Add(Me.labelConcluido)
        Me.Controls.Add(Me.LabelNaoRealizado)
        Me.Controls.Add(Me.labelAguardaAprovacao)
        Me.Controls.Add(Me.pbConsulta)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TrackBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmConsultaServicos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Consulta Ordens de Serviço"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dgvOs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
