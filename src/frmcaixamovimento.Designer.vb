Partial Class frmcaixamovimento
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmcaixamovimento))
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnLog = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblidosadiantamento = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblentradas = New System.Windows.Forms.Label()
        Me.lblsaidas = New System.Windows.Forms.Label()
        Me.dtvMovimentoCaixa = New System.Windows.Forms.DataGridView()
        Me.idcaixamovimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.historico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codcontabil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.entrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.saida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblsaldomovimento = New System.Windows.Forms.Label()
        Me.dgvtbcaixadetalhes = New System.Windows.Forms.DataGridView()
        Me.idcaixa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idformaefetivapg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descricao = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.saldoinicial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.saldofinal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.operacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.saldofinalcalc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblsaldoconfirmado = New System.Windows.Forms.Label()
        Me.lblIdformaefetivapg = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cboNumBanco = New System.Windows.Forms.ComboBox()
        Me.lblIdespecie = New System.Windows.Forms.Label()
        Me.txtIdcc = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.mskidorcamento = New System.Windows.Forms.MaskedTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.mskidos = New System.Windows.Forms.MaskedTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtmotivoestorno = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkestornado = New System.Windows.Forms.CheckBox()
        Me.lblcodcontabil = New System.Windows.Forms.Label()
        Me.txtfavorecido = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.mskvenctoch = New System.Windows.Forms.MaskedTextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtnumcheque = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbocodcontabil = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbooperacao = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboespecie = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mskvalor = New System.Windows.Forms.MaskedTextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txthistorico = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtnumerodoc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbotipodoc = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpdatamovimento = New System.Windows.Forms.DateTimePicker()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdPesquisar = New System.Windows.Forms.Button()
        Me.cmdExcluir = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAlterar = New System.Windows.Forms.Button()
        Me.cmdIncluir = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.cmdImprimir = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblsaldoinicialtotal = New System.Windows.Forms.Label()
        Me.lblsaldoinicialoutros = New System.Windows.Forms.Label()
        Me.lblsaldoinicialcheque = New System.Windows.Forms.Label()
        Me.lblsaldoinicialdinheiro = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblsaldofinaltotal = New System.Windows.Forms.Label()
        Me.lblSaldoFinalOutros = New System.Windows.Forms.Label()
        Me.lblSaldoFinalCheque = New System.Windows.Forms.Label()
        Me.lblSaldoFinalDinheiro = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lbltotalsaidas = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lbltotalentradas = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btnDetalhes = New System.Windows.Forms.Button()
        Me.cmdRecibo = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dtvMovimentoCaixa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvtbcaixadetalhes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnLog)
        Me.GroupBox1.Controls.Add(Me.lblidosadiantamento)
        Me.GroupBox1.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Controls.Add(Me.lblIdformaefetivapg)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.cboNumBanco)
        Me.GroupBox1.Controls.Add(Me.lblIdespecie)
        Me.GroupBox1.Controls.Add(Me.txtIdcc)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.mskidorcamento)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.mskidos)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtmotivoestorno)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.chkestornado)
        Me.GroupBox1.Controls.Add(Me.lblcodcontabil)
        Me.GroupBox1.Controls.Add(Me.txtfavorecido)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.mskvenctoch)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.txtnumcheque)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.cbocodcontabil)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cbooperacao)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cboespecie)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.mskvalor)
        Me.GroupBox1.Controls.Add(Me.Label74)
        Me.GroupBox1.Controls.Add(Me.txthistorico)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtnumerodoc)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cbotipodoc)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtpdatamovimento)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.cmdAdd)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Location = New System.Drawing.Point(24, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(724, 398)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'btnLog
        '
        Me.btnLog.ImageKey = "Private.ico"
        Me.btnLog.ImageList = Me.ImageList1
        Me.btnLog.Location = New System.Drawing.Point(694, 13)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(24, 25)
        Me.btnLog.TabIndex = 71
        Me.btnLog.TabStop = False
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
        Me.ImageList1.Images.SetKeyName(3, "Arrow-Left.png")
        Me.ImageList1.Images.SetKeyName(4, "Arrow-Right.png")
        Me.ImageList1.Images.SetKeyName(5, "Private.ico")
        '
        'lblidosadiantamento
        '
        Me.lblidosadiantamento.BackColor = System.Drawing.Color.Transparent
        Me.lblidosadiantamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidosadiantamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidosadiantamento.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidosadiantamento.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidosadiantamento.ImageKey = "(none)"
        Me.lblidosadiantamento.Location = New System.Drawing.Point(662, 34)
        Me.lblidosadiantamento.Name = "lblidosadiantamento"
        Me.lblidosadiantamento.Size = New System.Drawing.Size(33, 13)
        Me.lblidosadiantamento.TabIndex = 70
        Me.lblidosadiantamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidosadiantamento.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(7, 220)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(706, 172)
        Me.TabControl1.TabIndex = 69
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.lblentradas)
        Me.TabPage1.Controls.Add(Me.lblsaidas)
        Me.TabPage1.Controls.Add(Me.dtvMovimentoCaixa)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(698, 146)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Movimento"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(519, 127)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(69, 13)
        Me.Label26.TabIndex = 146
        Me.Label26.Text = "Total saídas:"
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(310, 126)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(78, 13)
        Me.Label25.TabIndex = 145
        Me.Label25.Text = "Total entradas:"
        '
        'lblentradas
        '
        Me.lblentradas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblentradas.BackColor = System.Drawing.Color.Transparent
        Me.lblentradas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblentradas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblentradas.Location = New System.Drawing.Point(403, 123)
        Me.lblentradas.Name = "lblentradas"
        Me.lblentradas.Size = New System.Drawing.Size(89, 20)
        Me.lblentradas.TabIndex = 144
        Me.lblentradas.Text = "0,00"
        Me.lblentradas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblsaidas
        '
        Me.lblsaidas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblsaidas.BackColor = System.Drawing.Color.Transparent
        Me.lblsaidas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblsaidas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsaidas.Location = New System.Drawing.Point(603, 123)
        Me.lblsaidas.Name = "lblsaidas"
        Me.lblsaidas.Size = New System.Drawing.Size(89, 20)
        Me.lblsaidas.TabIndex = 143
        Me.lblsaidas.Text = "0,00"
        Me.lblsaidas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtvMovimentoCaixa
        '
        Me.dtvMovimentoCaixa.AllowUserToAddRows = False
        Me.dtvMovimentoCaixa.AllowUserToDeleteRows = False
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.Color.Black
        Me.dtvMovimentoCaixa.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle28
        Me.dtvMovimentoCaixa.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtvMovimentoCaixa.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtvMovimentoCaixa.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.dtvMovimentoCaixa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dtvMovimentoCaixa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idcaixamovimento, Me.historico, Me.codcontabil, Me.entrada, Me.saida})
        Me.dtvMovimentoCaixa.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dtvMovimentoCaixa.Location = New System.Drawing.Point(6, 6)
        Me.dtvMovimentoCaixa.Name = "dtvMovimentoCaixa"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtvMovimentoCaixa.RowHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.dtvMovimentoCaixa.RowHeadersWidth = 10
        Me.dtvMovimentoCaixa.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dtvMovimentoCaixa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtvMovimentoCaixa.Size = New System.Drawing.Size(689, 115)
        Me.dtvMovimentoCaixa.TabIndex = 28
        Me.dtvMovimentoCaixa.TabStop = False
        '
        'idcaixamovimento
        '
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.idcaixamovimento.DefaultCellStyle = DataGridViewCellStyle33
        Me.idcaixamovimento.HeaderText = "Seq."
        Me.idcaixamovimento.MaxInputLength = 10
        Me.idcaixamovimento.Name = "idcaixamovimento"
        Me.idcaixamovimento.Width = 40
        '
        'historico
        '
        Me.historico.HeaderText = "Histórico"
        Me.historico.Name = "historico"
        Me.historico.ReadOnly = True
        Me.historico.Width = 420
        '
        'codcontabil
        '
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.codcontabil.DefaultCellStyle = DataGridViewCellStyle34
        Me.codcontabil.HeaderText = "CC"
        Me.codcontabil.Name = "codcontabil"
        Me.codcontabil.Visible = False
        Me.codcontabil.Width = 40
        '
        'entrada
        '
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle31.Format = "N2"
        DataGridViewCellStyle31.NullValue = Nothing
        Me.entrada.DefaultCellStyle = DataGridViewCellStyle31
        Me.entrada.HeaderText = "Entradas"
        Me.entrada.Name = "entrada"
        Me.entrada.ReadOnly = True
        Me.entrada.Width = 80
        '
        'saida
        '
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle32.Format = "N2"
        DataGridViewCellStyle32.NullValue = Nothing
        Me.saida.DefaultCellStyle = DataGridViewCellStyle32
        Me.saida.HeaderText = "Saídas"
        Me.saida.Name = "saida"
        Me.saida.ReadOnly = True
        Me.saida.Width = 90
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.lblsaldomovimento)
        Me.TabPage2.Controls.Add(Me.dgvtbcaixadetalhes)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.lblsaldoconfirmado)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(698, 146)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Resumo    "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(520, 124)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(59, 13)
        Me.Label27.TabIndex = 148
        Me.Label27.Text = "Saldo final:"
        '
        'lblsaldomovimento
        '
        Me.lblsaldomovimento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblsaldomovimento.BackColor = System.Drawing.Color.Transparent
        Me.lblsaldomovimento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblsaldomovimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsaldomovimento.Location = New System.Drawing.Point(604, 120)
        Me.lblsaldomovimento.Name = "lblsaldomovimento"
        Me.lblsaldomovimento.Size = New System.Drawing.Size(89, 20)
        Me.lblsaldomovimento.TabIndex = 147
        Me.lblsaldomovimento.Text = "0,00"
        Me.lblsaldomovimento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dgvtbcaixadetalhes
        '
        Me.dgvtbcaixadetalhes.AllowUserToAddRows = False
        Me.dgvtbcaixadetalhes.AllowUserToDeleteRows = False
        DataGridViewCellStyle37.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvtbcaixadetalhes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle37
        Me.dgvtbcaixadetalhes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvtbcaixadetalhes.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvtbcaixadetalhes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle38
        Me.dgvtbcaixadetalhes.ColumnHeadersHeight = 25
        Me.dgvtbcaixadetalhes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvtbcaixadetalhes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idcaixa, Me.idformaefetivapg, Me.descricao, Me.saldoinicial, Me.saldofinal, Me.operacao, Me.saldofinalcalc, Me.Saldo})
        Me.dgvtbcaixadetalhes.Location = New System.Drawing.Point(3, 3)
        Me.dgvtbcaixadetalhes.Name = "dgvtbcaixadetalhes"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvtbcaixadetalhes.RowHeadersDefaultCellStyle = DataGridViewCellStyle39
        Me.dgvtbcaixadetalhes.RowHeadersWidth = 10
        Me.dgvtbcaixadetalhes.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvtbcaixadetalhes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvtbcaixadetalhes.Size = New System.Drawing.Size(692, 114)
        Me.dgvtbcaixadetalhes.TabIndex = 141
        '
        'idcaixa
        '
        Me.idcaixa.HeaderText = "idcaixa"
        Me.idcaixa.Name = "idcaixa"
        Me.idcaixa.ReadOnly = True
        Me.idcaixa.Visible = False
        Me.idcaixa.Width = 65
        '
        'idformaefetivapg
        '
        Me.idformaefetivapg.HeaderText = "idformaefetivapg"
        Me.idformaefetivapg.Name = "idformaefetivapg"
        Me.idformaefetivapg.ReadOnly = True
        Me.idformaefetivapg.Visible = False
        Me.idformaefetivapg.Width = 110
        '
        'descricao
        '
        Me.descricao.HeaderText = "Forma/Espécie de Recebível"
        Me.descricao.Name = "descricao"
        Me.descricao.ReadOnly = True
        Me.descricao.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.descricao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.descricao.Width = 300
        '
        'saldoinicial
        '
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle35.Format = "N2"
        DataGridViewCellStyle35.NullValue = Nothing
        Me.saldoinicial.DefaultCellStyle = DataGridViewCellStyle35
        Me.saldoinicial.HeaderText = "Saldo Inicial"
        Me.saldoinicial.Name = "saldoinicial"
        Me.saldoinicial.ReadOnly = True
        Me.saldoinicial.Width = 80
        '
        'saldofinal
        '
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle36.Format = "N2"
        Me.saldofinal.DefaultCellStyle = DataGridViewCellStyle36
        Me.saldofinal.HeaderText = "Movimento Dia"
        Me.saldofinal.Name = "saldofinal"
        Me.saldofinal.ReadOnly = True
        Me.saldofinal.Width = 84
        '
        'operacao
        '
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.operacao.DefaultCellStyle = DataGridViewCellStyle40
        Me.operacao.HeaderText = "D/C"
        Me.operacao.Name = "operacao"
        Me.operacao.ReadOnly = True
        Me.operacao.Width = 40
        '
        'saldofinalcalc
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N2"
        Me.saldofinalcalc.DefaultCellStyle = DataGridViewCellStyle21
        Me.saldofinalcalc.HeaderText = "Total"
        Me.saldofinalcalc.Name = "saldofinalcalc"
        Me.saldofinalcalc.ReadOnly = True
        Me.saldofinalcalc.Width = 90
        '
        'Saldo
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "N2"
        DataGridViewCellStyle22.NullValue = "0"
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle22
        Me.Saldo.HeaderText = "Saldo Final"
        Me.Saldo.Name = "Saldo"
        Me.Saldo.ReadOnly = True
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(6, 120)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(89, 20)
        Me.Label21.TabIndex = 144
        Me.Label21.Text = "0,00"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label21.Visible = False
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(101, 120)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(89, 20)
        Me.Label24.TabIndex = 143
        Me.Label24.Text = "0,00"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label24.Visible = False
        '
        'lblsaldoconfirmado
        '
        Me.lblsaldoconfirmado.BackColor = System.Drawing.Color.Transparent
        Me.lblsaldoconfirmado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblsaldoconfirmado.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsaldoconfirmado.Location = New System.Drawing.Point(201, 120)
        Me.lblsaldoconfirmado.Name = "lblsaldoconfirmado"
        Me.lblsaldoconfirmado.Size = New System.Drawing.Size(89, 20)
        Me.lblsaldoconfirmado.TabIndex = 142
        Me.lblsaldoconfirmado.Text = "0,00"
        Me.lblsaldoconfirmado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblsaldoconfirmado.Visible = False
        '
        'lblIdformaefetivapg
        '
        Me.lblIdformaefetivapg.BackColor = System.Drawing.Color.Transparent
        Me.lblIdformaefetivapg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIdformaefetivapg.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdformaefetivapg.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblIdformaefetivapg.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIdformaefetivapg.ImageKey = "(none)"
        Me.lblIdformaefetivapg.Location = New System.Drawing.Point(587, 141)
        Me.lblIdformaefetivapg.Name = "lblIdformaefetivapg"
        Me.lblIdformaefetivapg.Size = New System.Drawing.Size(33, 13)
        Me.lblIdformaefetivapg.TabIndex = 68
        Me.lblIdformaefetivapg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIdformaefetivapg.Visible = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ImageKey = "procurar_24x24.png"
        Me.Button2.ImageList = Me.ImageList1
        Me.Button2.Location = New System.Drawing.Point(102, 29)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 22)
        Me.Button2.TabIndex = 67
        Me.Button2.TabStop = False
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'cboNumBanco
        '
        Me.cboNumBanco.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNumBanco.FormattingEnabled = True
        Me.cboNumBanco.Location = New System.Drawing.Point(297, 155)
        Me.cboNumBanco.Name = "cboNumBanco"
        Me.cboNumBanco.Size = New System.Drawing.Size(54, 21)
        Me.cboNumBanco.TabIndex = 21
        '
        'lblIdespecie
        '
        Me.lblIdespecie.BackColor = System.Drawing.Color.Transparent
        Me.lblIdespecie.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIdespecie.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdespecie.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblIdespecie.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIdespecie.ImageKey = "(none)"
        Me.lblIdespecie.Location = New System.Drawing.Point(257, 141)
        Me.lblIdespecie.Name = "lblIdespecie"
        Me.lblIdespecie.Size = New System.Drawing.Size(33, 13)
        Me.lblIdespecie.TabIndex = 66
        Me.lblIdespecie.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIdespecie.Visible = False
        '
        'txtIdcc
        '
        Me.txtIdcc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIdcc.Location = New System.Drawing.Point(552, 29)
        Me.txtIdcc.MaxLength = 8
        Me.txtIdcc.Name = "txtIdcc"
        Me.txtIdcc.Size = New System.Drawing.Size(77, 20)
        Me.txtIdcc.TabIndex = 61
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(549, 13)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(85, 13)
        Me.Label22.TabIndex = 60
        Me.Label22.Text = "Conta Pg./Rec.:"
        '
        'mskidorcamento
        '
        Me.mskidorcamento.Enabled = False
        Me.mskidorcamento.Location = New System.Drawing.Point(630, 194)
        Me.mskidorcamento.Mask = "00000"
        Me.mskidorcamento.Name = "mskidorcamento"
        Me.mskidorcamento.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskidorcamento.Size = New System.Drawing.Size(60, 20)
        Me.mskidorcamento.TabIndex = 35
        Me.mskidorcamento.ValidatingType = GetType(Integer)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(629, 178)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 13)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "Nº Venda:"
        '
        'mskidos
        '
        Me.mskidos.Enabled = False
        Me.mskidos.Location = New System.Drawing.Point(564, 194)
        Me.mskidos.Mask = "00000"
        Me.mskidos.Name = "mskidos"
        Me.mskidos.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskidos.Size = New System.Drawing.Size(60, 20)
        Me.mskidos.TabIndex = 33
        Me.mskidos.ValidatingType = GetType(Integer)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(563, 178)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 13)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Nº O.S.:"
        '
        'txtmotivoestorno
        '
        Me.txtmotivoestorno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtmotivoestorno.Enabled = False
        Me.txtmotivoestorno.Location = New System.Drawing.Point(105, 194)
        Me.txtmotivoestorno.MaxLength = 80
        Me.txtmotivoestorno.Name = "txtmotivoestorno"
        Me.txtmotivoestorno.Size = New System.Drawing.Size(453, 20)
        Me.txtmotivoestorno.TabIndex = 31
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(102, 178)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 13)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Motivo estorno:"
        '
        'chkestornado
        '
        Me.chkestornado.AutoSize = True
        Me.chkestornado.Location = New System.Drawing.Point(7, 189)
        Me.chkestornado.Name = "chkestornado"
        Me.chkestornado.Size = New System.Drawing.Size(74, 17)
        Me.chkestornado.TabIndex = 29
        Me.chkestornado.Text = "Estornado"
        Me.chkestornado.UseVisualStyleBackColor = True
        '
        'lblcodcontabil
        '
        Me.lblcodcontabil.Location = New System.Drawing.Point(584, 59)
        Me.lblcodcontabil.Name = "lblcodcontabil"
        Me.lblcodcontabil.Size = New System.Drawing.Size(106, 16)
        Me.lblcodcontabil.TabIndex = 13
        '
        'txtfavorecido
        '
        Me.txtfavorecido.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtfavorecido.Location = New System.Drawing.Point(494, 156)
        Me.txtfavorecido.Name = "txtfavorecido"
        Me.txtfavorecido.Size = New System.Drawing.Size(196, 20)
        Me.txtfavorecido.TabIndex = 27
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(491, 140)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 13)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Favorecido:"
        '
        'mskvenctoch
        '
        Me.mskvenctoch.Location = New System.Drawing.Point(419, 156)
        Me.mskvenctoch.Mask = "00/00/0000"
        Me.mskvenctoch.Name = "mskvenctoch"
        Me.mskvenctoch.Size = New System.Drawing.Size(69, 20)
        Me.mskvenctoch.TabIndex = 25
        Me.mskvenctoch.ValidatingType = GetType(Date)
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(416, 140)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(62, 13)
        Me.Label32.TabIndex = 24
        Me.Label32.Text = "Vencto CH:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtnumcheque
        '
        Me.txtnumcheque.Location = New System.Drawing.Point(355, 156)
        Me.txtnumcheque.MaxLength = 6
        Me.txtnumcheque.Name = "txtnumcheque"
        Me.txtnumcheque.Size = New System.Drawing.Size(58, 20)
        Me.txtnumcheque.TabIndex = 23
        Me.txtnumcheque.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(352, 140)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Nº Cheque:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(294, 140)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Nº banco:"
        '
        'cbocodcontabil
        '
        Me.cbocodcontabil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbocodcontabil.FormattingEnabled = True
        Me.cbocodcontabil.Location = New System.Drawing.Point(105, 78)
        Me.cbocodcontabil.Name = "cbocodcontabil"
        Me.cbocodcontabil.Size = New System.Drawing.Size(585, 21)
        Me.cbocodcontabil.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(102, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Código contábil:"
        '
        'cbooperacao
        '
        Me.cbooperacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbooperacao.FormattingEnabled = True
        Me.cbooperacao.Items.AddRange(New Object() {"DÉBITO", "CRÉDITO"})
        Me.cbooperacao.Location = New System.Drawing.Point(6, 78)
        Me.cbooperacao.Name = "cbooperacao"
        Me.cbooperacao.Size = New System.Drawing.Size(90, 21)
        Me.cbooperacao.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Tipo operação:"
        '
        'cboespecie
        '
        Me.cboespecie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboespecie.FormattingEnabled = True
        Me.cboespecie.Items.AddRange(New Object() {"DINHEIRO", "CHEQUE", "OUTROS"})
        Me.cboespecie.Location = New System.Drawing.Point(105, 155)
        Me.cboespecie.Name = "cboespecie"
        Me.cboespecie.Size = New System.Drawing.Size(188, 21)
        Me.cboespecie.TabIndex = 19
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(102, 139)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Espécie/forma pgto:"
        '
        'mskvalor
        '
        Me.mskvalor.Location = New System.Drawing.Point(7, 156)
        Me.mskvalor.Name = "mskvalor"
        Me.mskvalor.Size = New System.Drawing.Size(89, 20)
        Me.mskvalor.TabIndex = 17
        Me.mskvalor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvalor.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(3, 139)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(51, 13)
        Me.Label74.TabIndex = 16
        Me.Label74.Text = "Valor R$:"
        '
        'txthistorico
        '
        Me.txthistorico.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txthistorico.Location = New System.Drawing.Point(7, 117)
        Me.txthistorico.MaxLength = 100
        Me.txthistorico.Name = "txthistorico"
        Me.txthistorico.Size = New System.Drawing.Size(683, 20)
        Me.txthistorico.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Histórico:"
        '
        'txtnumerodoc
        '
        Me.txtnumerodoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnumerodoc.Location = New System.Drawing.Point(359, 31)
        Me.txtnumerodoc.MaxLength = 20
        Me.txtnumerodoc.Name = "txtnumerodoc"
        Me.txtnumerodoc.Size = New System.Drawing.Size(129, 20)
        Me.txtnumerodoc.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(356, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Nº Documento:"
        '
        'cbotipodoc
        '
        Me.cbotipodoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotipodoc.FormattingEnabled = True
        Me.cbotipodoc.Items.AddRange(New Object() {"0 - Outros", "1 - Nota Fiscal", "2 - Cupom", "3 - DANFE/NFE", "4 - OS", "5 - Vale", "6 - Acerto de comissões", "7 - Boleto"})
        Me.cbotipodoc.Location = New System.Drawing.Point(229, 31)
        Me.cbotipodoc.Name = "cbotipodoc"
        Me.cbotipodoc.Size = New System.Drawing.Size(121, 21)
        Me.cbotipodoc.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(226, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Tipo de documento:"
        '
        'dtpdatamovimento
        '
        Me.dtpdatamovimento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpdatamovimento.Location = New System.Drawing.Point(130, 31)
        Me.dtpdatamovimento.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpdatamovimento.MinDate = New Date(1995, 1, 1, 0, 0, 0, 0)
        Me.dtpdatamovimento.Name = "dtpdatamovimento"
        Me.dtpdatamovimento.Size = New System.Drawing.Size(90, 20)
        Me.dtpdatamovimento.TabIndex = 4
        Me.dtpdatamovimento.Value = New Date(2021, 1, 4, 0, 0, 0, 0)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(127, 15)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(85, 13)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Data Movimento"
        '
        'cmdAdd
        '
        Me.cmdAdd.ImageIndex = 0
        Me.cmdAdd.ImageList = Me.ImageList1
        Me.cmdAdd.Location = New System.Drawing.Point(74, 30)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(22, 20)
        Me.cmdAdd.TabIndex = 2
        Me.cmdAdd.TabStop = False
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(6, 30)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(62, 20)
        Me.txtCodigo.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 14)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Sequência:"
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
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox2.Controls.Add(Me.cmdPesquisar)
        Me.GroupBox2.Controls.Add(Me.cmdExcluir)
        Me.GroupBox2.Controls.Add(Me.cmdCancelar)
        Me.GroupBox2.Controls.Add(Me.cmdAlterar)
        Me.GroupBox2.Controls.Add(Me.cmdIncluir)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(24, 401)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(343, 67)
        Me.GroupBox2.TabIndex = 99
        Me.GroupBox2.TabStop = False
        '
        'cmdPesquisar
        '
        Me.cmdPesquisar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPesquisar.ImageKey = "Find.ico"
        Me.cmdPesquisar.ImageList = Me.ImageList2
        Me.cmdPesquisar.Location = New System.Drawing.Point(274, 12)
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
        Me.cmdExcluir.Location = New System.Drawing.Point(140, 12)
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
        Me.cmdCancelar.Location = New System.Drawing.Point(207, 12)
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
        Me.cmdIncluir.TabIndex = 12
        Me.cmdIncluir.Text = "&Incluir"
        Me.cmdIncluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdIncluir.UseVisualStyleBackColor = False
        '
        'btnSair
        '
        Me.btnSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.ImageKey = "Shutdown.ico"
        Me.btnSair.ImageList = Me.ImageList2
        Me.btnSair.Location = New System.Drawing.Point(678, 413)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(62, 51)
        Me.btnSair.TabIndex = 100
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'cmdImprimir
        '
        Me.cmdImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdImprimir.ImageKey = "imprimir1.png"
        Me.cmdImprimir.ImageList = Me.ImageList2
        Me.cmdImprimir.Location = New System.Drawing.Point(446, 413)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.Size = New System.Drawing.Size(62, 51)
        Me.cmdImprimir.TabIndex = 98
        Me.cmdImprimir.TabStop = False
        Me.cmdImprimir.Text = "Imprimir"
        Me.cmdImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdImprimir.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.lblsaldoinicialtotal)
        Me.GroupBox3.Controls.Add(Me.lblsaldoinicialoutros)
        Me.GroupBox3.Controls.Add(Me.lblsaldoinicialcheque)
        Me.GroupBox3.Controls.Add(Me.lblsaldoinicialdinheiro)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.lblsaldofinaltotal)
        Me.GroupBox3.Controls.Add(Me.lblSaldoFinalOutros)
        Me.GroupBox3.Controls.Add(Me.lblSaldoFinalCheque)
        Me.GroupBox3.Controls.Add(Me.lblSaldoFinalDinheiro)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label75)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Location = New System.Drawing.Point(45, 180)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(270, 135)
        Me.GroupBox3.TabIndex = 101
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Visible = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label19.Location = New System.Drawing.Point(166, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(89, 13)
        Me.Label19.TabIndex = 58
        Me.Label19.Text = "Saldo Atual"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblsaldoinicialtotal
        '
        Me.lblsaldoinicialtotal.BackColor = System.Drawing.Color.Transparent
        Me.lblsaldoinicialtotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblsaldoinicialtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsaldoinicialtotal.Location = New System.Drawing.Point(72, 97)
        Me.lblsaldoinicialtotal.Name = "lblsaldoinicialtotal"
        Me.lblsaldoinicialtotal.Size = New System.Drawing.Size(89, 20)
        Me.lblsaldoinicialtotal.TabIndex = 57
        Me.lblsaldoinicialtotal.Text = "0,00"
        Me.lblsaldoinicialtotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblsaldoinicialoutros
        '
        Me.lblsaldoinicialoutros.BackColor = System.Drawing.Color.Transparent
        Me.lblsaldoinicialoutros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblsaldoinicialoutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsaldoinicialoutros.Location = New System.Drawing.Point(72, 75)
        Me.lblsaldoinicialoutros.Name = "lblsaldoinicialoutros"
        Me.lblsaldoinicialoutros.Size = New System.Drawing.Size(89, 20)
        Me.lblsaldoinicialoutros.TabIndex = 56
        Me.lblsaldoinicialoutros.Text = "0,00"
        Me.lblsaldoinicialoutros.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblsaldoinicialcheque
        '
        Me.lblsaldoinicialcheque.BackColor = System.Drawing.Color.Transparent
        Me.lblsaldoinicialcheque.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblsaldoinicialcheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsaldoinicialcheque.Location = New System.Drawing.Point(72, 53)
        Me.lblsaldoinicialcheque.Name = "lblsaldoinicialcheque"
        Me.lblsaldoinicialcheque.Size = New System.Drawing.Size(89, 20)
        Me.lblsaldoinicialcheque.TabIndex = 55
        Me.lblsaldoinicialcheque.Text = "0,00"
        Me.lblsaldoinicialcheque.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblsaldoinicialdinheiro
        '
        Me.lblsaldoinicialdinheiro.BackColor = System.Drawing.Color.Transparent
        Me.lblsaldoinicialdinheiro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblsaldoinicialdinheiro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsaldoinicialdinheiro.Location = New System.Drawing.Point(72, 31)
        Me.lblsaldoinicialdinheiro.Name = "lblsaldoinicialdinheiro"
        Me.lblsaldoinicialdinheiro.Size = New System.Drawing.Size(89, 20)
        Me.lblsaldoinicialdinheiro.TabIndex = 54
        Me.lblsaldoinicialdinheiro.Text = "0,00"
        Me.lblsaldoinicialdinheiro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label13.Location = New System.Drawing.Point(71, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(89, 13)
        Me.Label13.TabIndex = 53
        Me.Label13.Text = "Saldo Inicial"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblsaldofinaltotal
        '
        Me.lblsaldofinaltotal.BackColor = System.Drawing.Color.Transparent
        Me.lblsaldofinaltotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblsaldofinaltotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsaldofinaltotal.Location = New System.Drawing.Point(167, 97)
        Me.lblsaldofinaltotal.Name = "lblsaldofinaltotal"
        Me.lblsaldofinaltotal.Size = New System.Drawing.Size(89, 20)
        Me.lblsaldofinaltotal.TabIndex = 52
        Me.lblsaldofinaltotal.Text = "0,00"
        Me.lblsaldofinaltotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaldoFinalOutros
        '
        Me.lblSaldoFinalOutros.BackColor = System.Drawing.Color.Transparent
        Me.lblSaldoFinalOutros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaldoFinalOutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaldoFinalOutros.Location = New System.Drawing.Point(167, 75)
        Me.lblSaldoFinalOutros.Name = "lblSaldoFinalOutros"
        Me.lblSaldoFinalOutros.Size = New System.Drawing.Size(89, 20)
        Me.lblSaldoFinalOutros.TabIndex = 50
        Me.lblSaldoFinalOutros.Text = "0,00"
        Me.lblSaldoFinalOutros.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaldoFinalCheque
        '
        Me.lblSaldoFinalCheque.BackColor = System.Drawing.Color.Transparent
        Me.lblSaldoFinalCheque.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaldoFinalCheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaldoFinalCheque.Location = New System.Drawing.Point(167, 53)
        Me.lblSaldoFinalCheque.Name = "lblSaldoFinalCheque"
        Me.lblSaldoFinalCheque.Size = New System.Drawing.Size(89, 20)
        Me.lblSaldoFinalCheque.TabIndex = 48
        Me.lblSaldoFinalCheque.Text = "0,00"
        Me.lblSaldoFinalCheque.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaldoFinalDinheiro
        '
        Me.lblSaldoFinalDinheiro.BackColor = System.Drawing.Color.Transparent
        Me.lblSaldoFinalDinheiro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaldoFinalDinheiro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaldoFinalDinheiro.Location = New System.Drawing.Point(167, 31)
        Me.lblSaldoFinalDinheiro.Name = "lblSaldoFinalDinheiro"
        Me.lblSaldoFinalDinheiro.Size = New System.Drawing.Size(89, 20)
        Me.lblSaldoFinalDinheiro.TabIndex = 46
        Me.lblSaldoFinalDinheiro.Text = "0,00"
        Me.lblSaldoFinalDinheiro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(9, 101)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(63, 13)
        Me.Label14.TabIndex = 51
        Me.Label14.Text = "Total Caixa:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 79)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 13)
        Me.Label15.TabIndex = 49
        Me.Label15.Text = "Outros:"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(9, 57)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(47, 13)
        Me.Label75.TabIndex = 47
        Me.Label75.Text = "Cheque:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(9, 35)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(49, 13)
        Me.Label18.TabIndex = 45
        Me.Label18.Text = "Dinheiro:"
        '
        'lbltotalsaidas
        '
        Me.lbltotalsaidas.BackColor = System.Drawing.Color.Transparent
        Me.lbltotalsaidas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbltotalsaidas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotalsaidas.Location = New System.Drawing.Point(493, 155)
        Me.lbltotalsaidas.Name = "lbltotalsaidas"
        Me.lbltotalsaidas.Size = New System.Drawing.Size(89, 20)
        Me.lbltotalsaidas.TabIndex = 62
        Me.lbltotalsaidas.Text = "0,00"
        Me.lbltotalsaidas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbltotalsaidas.Visible = False
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(493, 140)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 13)
        Me.Label23.TabIndex = 61
        Me.Label23.Text = "Total Saídas:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label23.Visible = False
        '
        'lbltotalentradas
        '
        Me.lbltotalentradas.BackColor = System.Drawing.Color.Transparent
        Me.lbltotalentradas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbltotalentradas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotalentradas.Location = New System.Drawing.Point(397, 155)
        Me.lbltotalentradas.Name = "lbltotalentradas"
        Me.lbltotalentradas.Size = New System.Drawing.Size(89, 20)
        Me.lbltotalentradas.TabIndex = 60
        Me.lbltotalentradas.Text = "0,00"
        Me.lbltotalentradas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbltotalentradas.Visible = False
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(397, 140)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(89, 13)
        Me.Label20.TabIndex = 59
        Me.Label20.Text = "Total Entradas:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label20.Visible = False
        '
        'btnDetalhes
        '
        Me.btnDetalhes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDetalhes.ImageIndex = 3
        Me.btnDetalhes.ImageList = Me.ImageList1
        Me.btnDetalhes.Location = New System.Drawing.Point(396, 413)
        Me.btnDetalhes.Name = "btnDetalhes"
        Me.btnDetalhes.Size = New System.Drawing.Size(32, 35)
        Me.btnDetalhes.TabIndex = 136
        Me.btnDetalhes.TabStop = False
        Me.btnDetalhes.UseVisualStyleBackColor = True
        Me.btnDetalhes.Visible = False
        '
        'cmdRecibo
        '
        Me.cmdRecibo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRecibo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdRecibo.ImageKey = "imprimir1.png"
        Me.cmdRecibo.ImageList = Me.ImageList2
        Me.cmdRecibo.Location = New System.Drawing.Point(519, 413)
        Me.cmdRecibo.Name = "cmdRecibo"
        Me.cmdRecibo.Size = New System.Drawing.Size(62, 51)
        Me.cmdRecibo.TabIndex = 137
        Me.cmdRecibo.Text = "Recibo"
        Me.cmdRecibo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRecibo.UseVisualStyleBackColor = True
        Me.cmdRecibo.Visible = False
        '
        'frmcaixamovimento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 473)
        Me.Controls.Add(Me.cmdRecibo)
        Me.Controls.Add(Me.btnDetalhes)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdImprimir)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.lbltotalsaidas)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.lbltotalentradas)
        Me.Controls.Add(Me.Label20)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmcaixamovimento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Movimento do Caixa"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.dtvMovimentoCaixa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.dgvtbcaixadetalhes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
