<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAvisodebaixa
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAvisodebaixa))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Label1 = New System.Windows.Forms.Label()
        GroupBox2 = New System.Windows.Forms.GroupBox()
        cmdPesquisar = New System.Windows.Forms.Button()
        cmdExcluir = New System.Windows.Forms.Button()
        cmdCancelar = New System.Windows.Forms.Button()
        cmdAlterar = New System.Windows.Forms.Button()
        cmdIncluir = New System.Windows.Forms.Button()
        txtCodigo = New System.Windows.Forms.TextBox()
        GroupBox1 = New System.Windows.Forms.GroupBox()
        mskdata = New System.Windows.Forms.MaskedTextBox()
        Label53 = New System.Windows.Forms.Label()
        lblidcodbaixa = New System.Windows.Forms.Label()
        Label20 = New System.Windows.Forms.Label()
        cboidcodbaixa = New System.Windows.Forms.ComboBox()
        txtDescricao = New System.Windows.Forms.TextBox()
        Label3 = New System.Windows.Forms.Label()
        btnLog = New System.Windows.Forms.Button()
        cmdAdd = New System.Windows.Forms.Button()
        ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        btnRemovetbcalculos = New System.Windows.Forms.Button()
        btnSavetbcalculos = New System.Windows.Forms.Button()
        btnAddtbcalculos = New System.Windows.Forms.Button()
        btnSair = New System.Windows.Forms.Button()
        GroupBox3 = New System.Windows.Forms.GroupBox()
        lblidcc = New System.Windows.Forms.Label()
        Dgv1 = New System.Windows.Forms.DataGridView()
        idcc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        vencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        numerodoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        tipodoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        datadoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        parcela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        historico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        codcontabil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        referencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        multa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        juros = New System.Windows.Forms.DataGridViewTextBoxColumn()
        desconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        atualizacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        encargos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        valoracobrar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        valorpago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        datapgamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        celularcliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        emailgeral = New System.Windows.Forms.DataGridViewTextBoxColumn()
        idcliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Label7 = New System.Windows.Forms.Label()
        lblValor = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        lblHistorico = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        lblNomeRazao = New System.Windows.Forms.Label()
        txtidCC = New System.Windows.Forms.TextBox()
        Label2 = New System.Windows.Forms.Label()
        GroupBox2.SuspendLayout()
        GroupBox1.SuspendLayout()
        GroupBox3.SuspendLayout()
        CType(Dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList2
        '
        ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        ImageList2.TransparentColor = System.Drawing.Color.Transparent
        ImageList2.Images.SetKeyName(0, "Symbol-Add.ico")
        ImageList2.Images.SetKeyName(1, "Symbol-Check.ico")
        ImageList2.Images.SetKeyName(2, "Symbol-Delete.ico")
        ImageList2.Images.SetKeyName(3, "Undo.ico")
        ImageList2.Images.SetKeyName(4, "Shutdown.ico")
        ImageList2.Images.SetKeyName(5, "Save.ico")
        ImageList2.Images.SetKeyName(6, "Find.ico")
        ImageList2.Images.SetKeyName(7, "Remove_12x12.png")
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(6, 12)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(78, 13)
        Label1.TabIndex = 0
        Label1.Text = "Código interno:"
        '
        'GroupBox2
        '
        GroupBox2.BackColor = System.Drawing.SystemColors.ControlLight
        GroupBox2.Controls.Add(Me.cmdPesquisar)
        GroupBox2.Controls.Add(Me.cmdExcluir)
        GroupBox2.Controls.Add(Me.cmdCancelar)
        GroupBox2.Controls.Add(Me.cmdAlterar)
        GroupBox2.Controls.Add(Me.cmdIncluir)
        GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        GroupBox2.Location = New System.Drawing.Point(24, 352)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(343, 67)
        GroupBox2.TabIndex = 30
        GroupBox2.TabStop = False
        '
        'cmdPesquisar
        '
        Me.cmdPesquisar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPesquisar.ImageKey = "Find.ico"
        Me.cmdPesquisar.ImageList = ImageList2
        Me.cmdPesquisar.Location = New System.Drawing.Point(266, 9)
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
        Me.cmdExcluir.ImageList = ImageList2
        Me.cmdExcluir.Location = New System.Drawing.Point(136, 9)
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
        Me.cmdCancelar.ImageList = ImageList2
        Me.cmdCancelar.Location = New System.Drawing.Point(201, 9)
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
        Me.cmdAlterar.ImageList = ImageList2
        Me.cmdAlterar.Location = New System.Drawing.Point(71, 9)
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
        Me.cmdIncluir.ImageList = ImageList2
        Me.cmdIncluir.Location = New System.Drawing.Point(6, 9)
        Me.cmdIncluir.Name = "cmdIncluir"
        Me.cmdIncluir.Size = New System.Drawing.Size(62, 51)
        Me.cmdIncluir.TabIndex = 12
        Me.cmdIncluir.Text = "&Incluir"
        Me.cmdIncluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdIncluir.UseVisualStyleBackColor = False
        '
        'txtCodigo
        '
        txtCodigo.BackColor = System.Drawing.SystemColors.Window
        txtCodigo.Location = New System.Drawing.Point(9, 28)
        txtCodigo.MaxLength = 8
        txtCodigo.Name = "txtCodigo"
        txtCodigo.Size = New System.Drawing.Size(77, 20)
        txtCodigo.TabIndex = 1
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Me.mskdata)
        GroupBox1.Controls.Add(Me.Label53)
        GroupBox1.Controls.Add(Me.lblidcodbaixa)
        GroupBox1.Controls.Add(Me.Label20)
        GroupBox1.Controls.Add(Me.cboidcodbaixa)
        GroupBox1.Controls.Add(Me.txtDescricao)
        GroupBox1.Controls.Add(Me.Label3)
        GroupBox1.Controls.Add(Me.btnLog)
        GroupBox1.Controls.Add(Me.cmdAdd)
        GroupBox1.Controls.Add(txtCodigo)
        GroupBox1.Controls.Add(Label1)
        GroupBox1.Location = New System.Drawing.Point(24, 12)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(480, 137)
        GroupBox1.TabIndex = 29
        GroupBox1.TabStop = False
        '
        'mskdata
        '
        Me.mskdata.Location = New System.Drawing.Point(391, 68)
        Me.mskdata.Mask = "00/00/0000"
        Me.mskdata.Name = "mskdata"
        Me.mskdata.Size = New System.Drawing.Size(69, 20)
        Me.mskdata.TabIndex = 91
        Me.mskdata.ValidatingType = GetType(Date)
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(388, 52)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(62, 13)
        Me.Label53.TabIndex = 92
        Me.Label53.Text = "Data Baixa:"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblidcodbaixa
        '
        Me.lblidcodbaixa.BackColor = System.Drawing.Color.Transparent
        Me.lblidcodbaixa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidcodbaixa.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidcodbaixa.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidcodbaixa.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidcodbaixa.ImageKey = "(none)"
        Me.lblidcodbaixa.Location = New System.Drawing.Point(340, 52)
        Me.lblidcodbaixa.Name = "lblidcodbaixa"
        Me.lblidcodbaixa.Size = New System.Drawing.Size(33, 14)
        Me.lblidcodbaixa.TabIndex = 90
        Me.lblidcodbaixa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(7, 51)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(86, 13)
        Me.Label20.TabIndex = 88
        Me.Label20.Text = "Código de baixa:"
        '
        'cboidcodbaixa
        '
        Me.cboidcodbaixa.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboidcodbaixa.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboidcodbaixa.FormattingEnabled = True
        Me.cboidcodbaixa.Location = New System.Drawing.Point(9, 67)
        Me.cboidcodbaixa.Name = "cboidcodbaixa"
        Me.cboidcodbaixa.Size = New System.Drawing.Size(364, 21)
        Me.cboidcodbaixa.TabIndex = 89
        '
        'txtDescricao
        '
        txtDescricao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        txtDescricao.Location = New System.Drawing.Point(10, 107)
        txtDescricao.MaxLength = 70
        txtDescricao.Name = "txtDescricao"
        txtDescricao.Size = New System.Drawing.Size(451, 20)
        txtDescricao.TabIndex = 4
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(7, 91)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(58, 13)
        Label3.TabIndex = 3
        Label3.Text = "Descrição:"
        '
        'btnLog
        '
        btnLog.Image = My.Resources.Resources.log_24x24
        btnLog.Location = New System.Drawing.Point(438, 19)
        btnLog.Name = "btnLog"
        btnLog.Size = New System.Drawing.Size(22, 23)
        btnLog.TabIndex = 87
        ToolTip1.SetToolTip(btnLog, "Auditoria/log de atividades")
        btnLog.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        cmdAdd.ImageKey = "Add.ico"
        cmdAdd.ImageList = ImageList1
        cmdAdd.Location = New System.Drawing.Point(90, 29)
        cmdAdd.Name = "cmdAdd"
        cmdAdd.Size = New System.Drawing.Size(22, 20)
        cmdAdd.TabIndex = 2
        cmdAdd.TabStop = False
        cmdAdd.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        ImageList1.TransparentColor = System.Drawing.Color.Transparent
        ImageList1.Images.SetKeyName(0, "Add.ico")
        '
        'btnRemovetbcalculos
        '
        btnRemovetbcalculos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        btnRemovetbcalculos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnRemovetbcalculos.FlatAppearance.BorderSize = 0
        btnRemovetbcalculos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        btnRemovetbcalculos.Image = My.Resources.Resources.Remove_24x24
        btnRemovetbcalculos.Location = New System.Drawing.Point(436, 62)
        btnRemovetbcalculos.Name = "btnRemovetbcalculos"
        btnRemovetbcalculos.Size = New System.Drawing.Size(25, 27)
        btnRemovetbcalculos.TabIndex = 15
        btnRemovetbcalculos.TabStop = False
        btnRemovetbcalculos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ToolTip1.SetToolTip(btnRemovetbcalculos, "Remove a conta da baixa")
        btnRemovetbcalculos.UseVisualStyleBackColor = True
        '
        'btnSavetbcalculos
        '
        btnSavetbcalculos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        btnSavetbcalculos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnSavetbcalculos.FlatAppearance.BorderSize = 0
        btnSavetbcalculos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        btnSavetbcalculos.Image = My.Resources.Resources.salvar_24
        btnSavetbcalculos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        btnSavetbcalculos.Location = New System.Drawing.Point(403, 62)
        btnSavetbcalculos.Name = "btnSavetbcalculos"
        btnSavetbcalculos.Size = New System.Drawing.Size(32, 27)
        btnSavetbcalculos.TabIndex = 14
        btnSavetbcalculos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ToolTip1.SetToolTip(btnSavetbcalculos, "Grava/baixa a conta")
        btnSavetbcalculos.UseVisualStyleBackColor = True
        '
        'btnAddtbcalculos
        '
        btnAddtbcalculos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnAddtbcalculos.FlatAppearance.BorderSize = 0
        btnAddtbcalculos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        btnAddtbcalculos.Image = My.Resources.Resources.add_24x24
        btnAddtbcalculos.Location = New System.Drawing.Point(64, 27)
        btnAddtbcalculos.Name = "btnAddtbcalculos"
        btnAddtbcalculos.Size = New System.Drawing.Size(22, 26)
        btnAddtbcalculos.TabIndex = 13
        btnAddtbcalculos.TabStop = False
        ToolTip1.SetToolTip(btnAddtbcalculos, "Inicia a inclusão de uma conta no Aviso de Baixa")
        btnAddtbcalculos.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        btnSair.ImageKey = "Shutdown.ico"
        btnSair.ImageList = ImageList2
        btnSair.Location = New System.Drawing.Point(422, 360)
        btnSair.Name = "btnSair"
        btnSair.Size = New System.Drawing.Size(62, 51)
        btnSair.TabIndex = 31
        btnSair.Text = "&Sair"
        btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        btnSair.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        GroupBox3.Controls.Add(Me.lblidcc)
        GroupBox3.Controls.Add(Me.Dgv1)
        GroupBox3.Controls.Add(btnRemovetbcalculos)
        GroupBox3.Controls.Add(btnSavetbcalculos)
        GroupBox3.Controls.Add(btnAddtbcalculos)
        GroupBox3.Controls.Add(Me.Label7)
        GroupBox3.Controls.Add(Me.lblValor)
        GroupBox3.Controls.Add(Me.Label5)
        GroupBox3.Controls.Add(Me.lblHistorico)
        GroupBox3.Controls.Add(Me.Label4)
        GroupBox3.Controls.Add(Me.lblNomeRazao)
        GroupBox3.Controls.Add(Me.txtidCC)
        GroupBox3.Controls.Add(Me.Label2)
        GroupBox3.Enabled = False
        GroupBox3.Location = New System.Drawing.Point(24, 152)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New System.Drawing.Size(481, 194)
        GroupBox3.TabIndex = 32
        GroupBox3.TabStop = False
        '
        'lblidcc
        '
        Me.lblidcc.BackColor = System.Drawing.Color.Transparent
        Me.lblidcc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidcc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidcc.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidcc.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidcc.ImageKey = "(none)"
        Me.lblidcc.Location = New System.Drawing.Point(427, 0)
        Me.lblidcc.Name = "lblidcc"
        Me.lblidcc.Size = New System.Drawing.Size(33, 14)
        Me.lblidcc.TabIndex = 91
        Me.lblidcc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Dgv1
        '
        Me.Dgv1.AllowUserToAddRows = False
        Me.Dgv1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.Dgv1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Dgv1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgv1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Dgv1.ColumnHeadersHeight = 20
        Me.Dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idcc, Me.vencimento, Me.numerodoc, Me.tipodoc, Me.datadoc, Me.parcela, Me.valor, Me.cliente, Me.historico, Me.codcontabil, Me.referencia, Me.multa, Me.juros, Me.desconto, Me.atualizacao, Me.encargos, Me.valoracobrar, Me.valorpago, Me.datapgamento, Me.celularcliente, Me.emailgeral, Me.idcliente})
        Me.Dgv1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.Dgv1.Location = New System.Drawing.Point(12, 92)
        Me.Dgv1.Name = "Dgv1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgv1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Dgv1.RowHeadersWidth = 20
        Me.Dgv1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Dgv1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dgv1.Size = New System.Drawing.Size(449, 96)
        Me.Dgv1.TabIndex = 17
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
        DataGridViewCellStyle8.Format = "d"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.vencimento.DefaultCellStyle = DataGridViewCellStyle8
        Me.vencimento.HeaderText = "Vencimento"
        Me.vencimento.Name = "vencimento"
        Me.vencimento.ReadOnly = True
        Me.vencimento.Width = 88
        '
        'numerodoc
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.numerodoc.DefaultCellStyle = DataGridViewCellStyle9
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
        DataGridViewCellStyle11.Format = "d"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.datadoc.DefaultCellStyle = DataGridViewCellStyle11
        Me.datadoc.HeaderText = "Data Doc."
        Me.datadoc.Name = "datadoc"
        Me.datadoc.ReadOnly = True
        Me.datadoc.Width = 81
        '
        'parcela
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.parcela.DefaultCellStyle = DataGridViewCellStyle12
        Me.parcela.HeaderText = "Parcela"
        Me.parcela.Name = "parcela"
        Me.parcela.ReadOnly = True
        Me.parcela.Width = 68
        '
        'valor
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = "0,00"
        Me.valor.DefaultCellStyle = DataGridViewCellStyle14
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
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.referencia.DefaultCellStyle = DataGridViewCellStyle15
        Me.referencia.HeaderText = "Ref."
        Me.referencia.Name = "referencia"
        Me.referencia.ReadOnly = True
        Me.referencia.Width = 52
        '
        'multa
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = "0,00"
        Me.multa.DefaultCellStyle = DataGridViewCellStyle17
        Me.multa.HeaderText = "Multa"
        Me.multa.Name = "multa"
        Me.multa.ReadOnly = True
        Me.multa.Width = 58
        '
        'juros
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = "0,00"
        Me.juros.DefaultCellStyle = DataGridViewCellStyle18
        Me.juros.HeaderText = "Juros"
        Me.juros.Name = "juros"
        Me.juros.ReadOnly = True
        Me.juros.Width = 57
        '
        'desconto
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = "0,00"
        Me.desconto.DefaultCellStyle = DataGridViewCellStyle19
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
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.encargos.DefaultCellStyle = DataGridViewCellStyle16
        Me.encargos.HeaderText = "Encargos"
        Me.encargos.Name = "encargos"
        Me.encargos.ReadOnly = True
        Me.encargos.Width = 77
        '
        'valoracobrar
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        Me.valoracobrar.DefaultCellStyle = DataGridViewCellStyle4
        Me.valoracobrar.HeaderText = "Valor a Cobrar"
        Me.valoracobrar.Name = "valoracobrar"
        Me.valoracobrar.Width = 99
        '
        'valorpago
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0,00"
        Me.valorpago.DefaultCellStyle = DataGridViewCellStyle5
        Me.valorpago.HeaderText = "Valor Pago"
        Me.valorpago.Name = "valorpago"
        Me.valorpago.ReadOnly = True
        Me.valorpago.Width = 84
        '
        'datapgamento
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.datapgamento.DefaultCellStyle = DataGridViewCellStyle6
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
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(349, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Valor"
        '
        'lblValor
        '
        Me.lblValor.BackColor = System.Drawing.Color.Transparent
        Me.lblValor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValor.ForeColor = System.Drawing.Color.Black
        Me.lblValor.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblValor.ImageKey = "(none)"
        Me.lblValor.Location = New System.Drawing.Point(352, 30)
        Me.lblValor.Name = "lblValor"
        Me.lblValor.Size = New System.Drawing.Size(109, 20)
        Me.lblValor.TabIndex = 11
        Me.lblValor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Histórico:"
        '
        'lblHistorico
        '
        Me.lblHistorico.BackColor = System.Drawing.Color.Transparent
        Me.lblHistorico.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHistorico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHistorico.ForeColor = System.Drawing.Color.Black
        Me.lblHistorico.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblHistorico.ImageKey = "(none)"
        Me.lblHistorico.Location = New System.Drawing.Point(11, 69)
        Me.lblHistorico.Name = "lblHistorico"
        Me.lblHistorico.Size = New System.Drawing.Size(386, 20)
        Me.lblHistorico.TabIndex = 9
        Me.lblHistorico.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(92, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Cliente:"
        '
        'lblNomeRazao
        '
        Me.lblNomeRazao.BackColor = System.Drawing.Color.Transparent
        Me.lblNomeRazao.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNomeRazao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeRazao.ForeColor = System.Drawing.Color.Black
        Me.lblNomeRazao.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblNomeRazao.ImageKey = "(none)"
        Me.lblNomeRazao.Location = New System.Drawing.Point(92, 31)
        Me.lblNomeRazao.Name = "lblNomeRazao"
        Me.lblNomeRazao.Size = New System.Drawing.Size(244, 20)
        Me.lblNomeRazao.TabIndex = 7
        Me.lblNomeRazao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtidCC
        '
        Me.txtidCC.BackColor = System.Drawing.SystemColors.Window
        Me.txtidCC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtidCC.Location = New System.Drawing.Point(11, 31)
        Me.txtidCC.MaxLength = 8
        Me.txtidCC.Name = "txtidCC"
        Me.txtidCC.Size = New System.Drawing.Size(50, 20)
        Me.txtidCC.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Código:"
        '
        'frmAvisodebaixa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(517, 425)
        Me.Controls.Add(GroupBox3)
        Me.Controls.Add(btnSair)
        Me.Controls.Add(GroupBox2)
        Me.Controls.Add(GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmAvisodebaixa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aviso de Baixa"
        GroupBox2.ResumeLayout(False)
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        GroupBox3.ResumeLayout(False)
        GroupBox3.PerformLayout()
        CType(Dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnLog As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdPesquisar As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdExcluir As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAlterar As System.Windows.Forms.Button
    Friend WithEvents cmdIncluir As System.Windows.Forms.Button
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblidcodbaixa As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboidcodbaixa As System.Windows.Forms.ComboBox
    Friend WithEvents mskdata As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtidCC As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblNomeRazao As System.Windows.Forms.Label
    Friend WithEvents btnRemovetbcalculos As System.Windows.Forms.Button
    Friend WithEvents btnSavetbcalculos As System.Windows.Forms.Button
    Friend WithEvents btnAddtbcalculos As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblValor As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblHistorico As System.Windows.Forms.Label
    Friend WithEvents Dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents idcc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vencimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents numerodoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipodoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents datadoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents parcela As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents historico As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codcontabil As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents referencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents multa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents juros As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents desconto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents atualizacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents encargos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents valoracobrar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents valorpago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents datapgamento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents celularcliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents emailgeral As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idcliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblidcc As System.Windows.Forms.Label
End Class
