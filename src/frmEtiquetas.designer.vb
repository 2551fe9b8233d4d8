Partial Class frmEtiquetas
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEtiquetas))
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.cbouso = New System.Windows.Forms.ComboBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtdescricao = New System.Windows.Forms.TextBox()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdPesquisar = New System.Windows.Forms.Button()
        Me.cmdExcluir = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAlterar = New System.Windows.Forms.Button()
        Me.cmdIncluir = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.msklarguracb = New System.Windows.Forms.MaskedTextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.mskalturacb = New System.Windows.Forms.MaskedTextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.chkbf6 = New System.Windows.Forms.CheckBox()
        Me.btnfonte6 = New System.Windows.Forms.Button()
        Me.chkbf5 = New System.Windows.Forms.CheckBox()
        Me.btnfonte5 = New System.Windows.Forms.Button()
        Me.chkbf3 = New System.Windows.Forms.CheckBox()
        Me.btnfonte3 = New System.Windows.Forms.Button()
        Me.chkbf2 = New System.Windows.Forms.CheckBox()
        Me.btnfonte2 = New System.Windows.Forms.Button()
        Me.msktf6 = New System.Windows.Forms.MaskedTextBox()
        Me.msktf5 = New System.Windows.Forms.MaskedTextBox()
        Me.msktf4 = New System.Windows.Forms.MaskedTextBox()
        Me.msktf3 = New System.Windows.Forms.MaskedTextBox()
        Me.msktf2 = New System.Windows.Forms.MaskedTextBox()
        Me.msktf1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.chkbf4 = New System.Windows.Forms.CheckBox()
        Me.btnfonte4 = New System.Windows.Forms.Button()
        Me.lblnf6 = New System.Windows.Forms.Label()
        Me.lblnf5 = New System.Windows.Forms.Label()
        Me.lblnf4 = New System.Windows.Forms.Label()
        Me.lblnf3 = New System.Windows.Forms.Label()
        Me.lblnf2 = New System.Windows.Forms.Label()
        Me.lblnf1 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.chkbf1 = New System.Windows.Forms.CheckBox()
        Me.btnfonte1 = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.msklargurapapel = New System.Windows.Forms.MaskedTextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.mskalturapapel = New System.Windows.Forms.MaskedTextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cboc6 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cboc5 = New System.Windows.Forms.ComboBox()
        Me.ldh = New System.Windows.Forms.Label()
        Me.ll = New System.Windows.Forms.Label()
        Me.llpp = New System.Windows.Forms.Label()
        Me.la = New System.Windows.Forms.Label()
        Me.lepl = New System.Windows.Forms.Label()
        Me.ldv = New System.Windows.Forms.Label()
        Me.lms = New System.Windows.Forms.Label()
        Me.lml = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.mskdistanciahorizontal = New System.Windows.Forms.MaskedTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.mskdistanciavertical = New System.Windows.Forms.MaskedTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.mskalturadaetiqueta = New System.Windows.Forms.MaskedTextBox()
        Me.msklarguradaetiqueta = New System.Windows.Forms.MaskedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboc4 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboc3 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboc2 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.msketiquetaporlinha = New System.Windows.Forms.MaskedTextBox()
        Me.msklinhasporpagina = New System.Windows.Forms.MaskedTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.mskmargemlateral = New System.Windows.Forms.MaskedTextBox()
        Me.mskmargemsuperior = New System.Windows.Forms.MaskedTextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboc1 = New System.Windows.Forms.ComboBox()
        Me.btnLog = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.FontDialogX = New System.Windows.Forms.FontDialog()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        '
        'cbouso
        '
        Me.cbouso.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbouso.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbouso.FormattingEnabled = True
        Me.cbouso.Items.AddRange(New Object() {"0 - Produtos", "1 - Ordem de Serviço", "2 - Clientes"})
        Me.cbouso.Location = New System.Drawing.Point(125, 30)
        Me.cbouso.Name = "cbouso"
        Me.cbouso.Size = New System.Drawing.Size(218, 21)
        Me.cbouso.TabIndex = 4
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Add.ico")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(122, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Uso:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Descrição:"
        '
        'txtdescricao
        '
        Me.txtdescricao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtdescricao.Location = New System.Drawing.Point(9, 67)
        Me.txtdescricao.MaxLength = 70
        Me.txtdescricao.Name = "txtdescricao"
        Me.txtdescricao.Size = New System.Drawing.Size(358, 20)
        Me.txtdescricao.TabIndex = 7
        '
        'txtCodigo
        '
        Me.txtCodigo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigo.Location = New System.Drawing.Point(9, 28)
        Me.txtCodigo.MaxLength = 8
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(77, 20)
        Me.txtCodigo.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox2.Controls.Add(Me.cmdPesquisar)
        Me.GroupBox2.Controls.Add(Me.cmdExcluir)
        Me.GroupBox2.Controls.Add(Me.cmdCancelar)
        Me.GroupBox2.Controls.Add(Me.cmdAlterar)
        Me.GroupBox2.Controls.Add(Me.cmdIncluir)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(27, 380)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(343, 67)
        Me.GroupBox2.TabIndex = 1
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código interno:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.msklarguracb)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.mskalturacb)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.chkbf6)
        Me.GroupBox1.Controls.Add(Me.btnfonte6)
        Me.GroupBox1.Controls.Add(Me.chkbf5)
        Me.GroupBox1.Controls.Add(Me.btnfonte5)
        Me.GroupBox1.Controls.Add(Me.chkbf3)
        Me.GroupBox1.Controls.Add(Me.btnfonte3)
        Me.GroupBox1.Controls.Add(Me.chkbf2)
        Me.GroupBox1.Controls.Add(Me.btnfonte2)
        Me.GroupBox1.Controls.Add(Me.msktf6)
        Me.GroupBox1.Controls.Add(Me.msktf5)
        Me.GroupBox1.Controls.Add(Me.msktf4)
        Me.GroupBox1.Controls.Add(Me.msktf3)
        Me.GroupBox1.Controls.Add(Me.msktf2)
        Me.GroupBox1.Controls.Add(Me.msktf1)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.chkbf4)
        Me.GroupBox1.Controls.Add(Me.btnfonte4)
        Me.GroupBox1.Controls.Add(Me.lblnf6)
        Me.GroupBox1.Controls.Add(Me.lblnf5)
        Me.GroupBox1.Controls.Add(Me.lblnf4)
        Me.GroupBox1.Controls.Add(Me.lblnf3)
        Me.GroupBox1.Controls.Add(Me.lblnf2)
        Me.GroupBox1.Controls.Add(Me.lblnf1)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.chkbf1)
        Me.GroupBox1.Controls.Add(Me.btnfonte1)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.msklargurapapel)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.mskalturapapel)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.cboc6)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.cboc5)
        Me.GroupBox1.Controls.Add(Me.ldh)
        Me.GroupBox1.Controls.Add(Me.ll)
        Me.GroupBox1.Controls.Add(Me.llpp)
        Me.GroupBox1.Controls.Add(Me.la)
        Me.GroupBox1.Controls.Add(Me.lepl)
        Me.GroupBox1.Controls.Add(Me.ldv)
        Me.GroupBox1.Controls.Add(Me.lms)
        Me.GroupBox1.Controls.Add(Me.lml)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.mskdistanciahorizontal)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.mskdistanciavertical)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.mskalturadaetiqueta)
        Me.GroupBox1.Controls.Add(Me.msklarguradaetiqueta)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.cboc4)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.cboc3)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.cboc2)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.msketiquetaporlinha)
        Me.GroupBox1.Controls.Add(Me.msklinhasporpagina)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.mskmargemlateral)
        Me.GroupBox1.Controls.Add(Me.mskmargemsuperior)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cboc1)
        Me.GroupBox1.Controls.Add(Me.btnLog)
        Me.GroupBox1.Controls.Add(Me.cbouso)
        Me.GroupBox1.Controls.Add(Me.cmdAdd)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtdescricao)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(27, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(776, 361)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'msklarguracb
        '
        Me.msklarguracb.Location = New System.Drawing.Point(503, 218)
        Me.msklarguracb.Name = "msklarguracb"
        Me.msklarguracb.Size = New System.Drawing.Size(36, 20)
        Me.msklarguracb.TabIndex = 38
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(455, 223)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(46, 13)
        Me.Label35.TabIndex = 87
        Me.Label35.Text = "Largura:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(373, 202)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(91, 13)
        Me.Label33.TabIndex = 85
        Me.Label33.Text = "Código de Barras:"
        '
        'mskalturacb
        '
        Me.mskalturacb.Location = New System.Drawing.Point(416, 218)
        Me.mskalturacb.Name = "mskalturacb"
        Me.mskalturacb.Size = New System.Drawing.Size(36, 20)
        Me.mskalturacb.TabIndex = 37
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(373, 223)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(37, 13)
        Me.Label32.TabIndex = 84
        Me.Label32.Text = "Altura:"
        '
        'chkbf6
        '
        Me.chkbf6.AutoSize = True
        Me.chkbf6.Location = New System.Drawing.Point(738, 327)
        Me.chkbf6.Name = "chkbf6"
        Me.chkbf6.Size = New System.Drawing.Size(15, 14)
        Me.chkbf6.TabIndex = 83
        Me.chkbf6.UseVisualStyleBackColor = True
        '
        'btnfonte6
        '
        Me.btnfonte6.Location = New System.Drawing.Point(607, 321)
        Me.btnfonte6.Name = "btnfonte6"
        Me.btnfonte6.Size = New System.Drawing.Size(123, 23)
        Me.btnfonte6.TabIndex = 82
        Me.btnfonte6.Text = "Fonte 6"
        Me.btnfonte6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnfonte6.UseVisualStyleBackColor = True
        '
        'chkbf5
        '
        Me.chkbf5.AutoSize = True
        Me.chkbf5.Location = New System.Drawing.Point(738, 299)
        Me.chkbf5.Name = "chkbf5"
        Me.chkbf5.Size = New System.Drawing.Size(15, 14)
        Me.chkbf5.TabIndex = 81
        Me.chkbf5.UseVisualStyleBackColor = True
        '
        'btnfonte5
        '
        Me.btnfonte5.Location = New System.Drawing.Point(607, 293)
        Me.btnfonte5.Name = "btnfonte5"
        Me.btnfonte5.Size = New System.Drawing.Size(123, 23)
        Me.btnfonte5.TabIndex = 80
        Me.btnfonte5.Text = "Fonte 5"
        Me.btnfonte5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnfonte5.UseVisualStyleBackColor = True
        '
        'chkbf3
        '
        Me.chkbf3.AutoSize = True
        Me.chkbf3.Location = New System.Drawing.Point(366, 327)
        Me.chkbf3.Name = "chkbf3"
        Me.chkbf3.Size = New System.Drawing.Size(15, 14)
        Me.chkbf3.TabIndex = 79
        Me.chkbf3.UseVisualStyleBackColor = True
        '
        'btnfonte3
        '
        Me.btnfonte3.Location = New System.Drawing.Point(235, 321)
        Me.btnfonte3.Name = "btnfonte3"
        Me.btnfonte3.Size = New System.Drawing.Size(123, 23)
        Me.btnfonte3.TabIndex = 78
        Me.btnfonte3.Text = "Fonte 3"
        Me.btnfonte3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnfonte3.UseVisualStyleBackColor = True
        '
        'chkbf2
        '
        Me.chkbf2.AutoSize = True
        Me.chkbf2.Location = New System.Drawing.Point(366, 299)
        Me.chkbf2.Name = "chkbf2"
        Me.chkbf2.Size = New System.Drawing.Size(15, 14)
        Me.chkbf2.TabIndex = 77
        Me.chkbf2.UseVisualStyleBackColor = True
        '
        'btnfonte2
        '
        Me.btnfonte2.Location = New System.Drawing.Point(235, 293)
        Me.btnfonte2.Name = "btnfonte2"
        Me.btnfonte2.Size = New System.Drawing.Size(123, 23)
        Me.btnfonte2.TabIndex = 76
        Me.btnfonte2.Text = "Fonte 2"
        Me.btnfonte2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnfonte2.UseVisualStyleBackColor = True
        '
        'msktf6
        '
        Me.msktf6.Location = New System.Drawing.Point(745, 216)
        Me.msktf6.Name = "msktf6"
        Me.msktf6.Size = New System.Drawing.Size(10, 20)
        Me.msktf6.TabIndex = 75
        Me.msktf6.Visible = False
        '
        'msktf5
        '
        Me.msktf5.Location = New System.Drawing.Point(723, 216)
        Me.msktf5.Name = "msktf5"
        Me.msktf5.Size = New System.Drawing.Size(10, 20)
        Me.msktf5.TabIndex = 74
        Me.msktf5.Visible = False
        '
        'msktf4
        '
        Me.msktf4.Location = New System.Drawing.Point(701, 216)
        Me.msktf4.Name = "msktf4"
        Me.msktf4.Size = New System.Drawing.Size(10, 20)
        Me.msktf4.TabIndex = 73
        Me.msktf4.Visible = False
        '
        'msktf3
        '
        Me.msktf3.Location = New System.Drawing.Point(679, 216)
        Me.msktf3.Name = "msktf3"
        Me.msktf3.Size = New System.Drawing.Size(10, 20)
        Me.msktf3.TabIndex = 72
        Me.msktf3.Visible = False
        '
        'msktf2
        '
        Me.msktf2.Location = New System.Drawing.Point(657, 216)
        Me.msktf2.Name = "msktf2"
        Me.msktf2.Size = New System.Drawing.Size(10, 20)
        Me.msktf2.TabIndex = 71
        Me.msktf2.Visible = False
        '
        'msktf1
        '
        Me.msktf1.Location = New System.Drawing.Point(635, 216)
        Me.msktf1.Name = "msktf1"
        Me.msktf1.Size = New System.Drawing.Size(10, 20)
        Me.msktf1.TabIndex = 70
        Me.msktf1.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(726, 251)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(41, 13)
        Me.Label29.TabIndex = 69
        Me.Label29.Text = "Negrito"
        '
        'chkbf4
        '
        Me.chkbf4.AutoSize = True
        Me.chkbf4.Location = New System.Drawing.Point(738, 274)
        Me.chkbf4.Name = "chkbf4"
        Me.chkbf4.Size = New System.Drawing.Size(15, 14)
        Me.chkbf4.TabIndex = 68
        Me.chkbf4.UseVisualStyleBackColor = True
        '
        'btnfonte4
        '
        Me.btnfonte4.Location = New System.Drawing.Point(607, 268)
        Me.btnfonte4.Name = "btnfonte4"
        Me.btnfonte4.Size = New System.Drawing.Size(123, 23)
        Me.btnfonte4.TabIndex = 67
        Me.btnfonte4.Text = "Fonte 4"
        Me.btnfonte4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnfonte4.UseVisualStyleBackColor = True
        '
        'lblnf6
        '
        Me.lblnf6.BackColor = System.Drawing.Color.Transparent
        Me.lblnf6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnf6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblnf6.Location = New System.Drawing.Point(748, 200)
        Me.lblnf6.Name = "lblnf6"
        Me.lblnf6.Size = New System.Drawing.Size(10, 15)
        Me.lblnf6.TabIndex = 66
        Me.lblnf6.Text = "0"
        Me.lblnf6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblnf6.Visible = False
        '
        'lblnf5
        '
        Me.lblnf5.BackColor = System.Drawing.Color.Transparent
        Me.lblnf5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnf5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblnf5.Location = New System.Drawing.Point(725, 200)
        Me.lblnf5.Name = "lblnf5"
        Me.lblnf5.Size = New System.Drawing.Size(10, 15)
        Me.lblnf5.TabIndex = 65
        Me.lblnf5.Text = "0"
        Me.lblnf5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblnf5.Visible = False
        '
        'lblnf4
        '
        Me.lblnf4.BackColor = System.Drawing.Color.Transparent
        Me.lblnf4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnf4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblnf4.Location = New System.Drawing.Point(702, 200)
        Me.lblnf4.Name = "lblnf4"
        Me.lblnf4.Size = New System.Drawing.Size(10, 15)
        Me.lblnf4.TabIndex = 64
        Me.lblnf4.Text = "0"
        Me.lblnf4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblnf4.Visible = False
        '
        'lblnf3
        '
        Me.lblnf3.BackColor = System.Drawing.Color.Transparent
        Me.lblnf3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnf3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblnf3.Location = New System.Drawing.Point(679, 200)
        Me.lblnf3.Name = "lblnf3"
        Me.lblnf3.Size = New System.Drawing.Size(10, 15)
        Me.lblnf3.TabIndex = 63
        Me.lblnf3.Text = "0"
        Me.lblnf3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblnf3.Visible = False
        '
        'lblnf2
        '
        Me.lblnf2.BackColor = System.Drawing.Color.Transparent
        Me.lblnf2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnf2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblnf2.Location = New System.Drawing.Point(656, 200)
        Me.lblnf2.Name = "lblnf2"
        Me.lblnf2.Size = New System.Drawing.Size(10, 15)
        Me.lblnf2.TabIndex = 62
        Me.lblnf2.Text = "0"
        Me.lblnf2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblnf2.Visible = False
        '
        'lblnf1
        '
        Me.lblnf1.BackColor = System.Drawing.Color.Transparent
        Me.lblnf1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnf1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblnf1.Location = New System.Drawing.Point(633, 200)
        Me.lblnf1.Name = "lblnf1"
        Me.lblnf1.Size = New System.Drawing.Size(10, 15)
        Me.lblnf1.TabIndex = 61
        Me.lblnf1.Text = "0"
        Me.lblnf1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblnf1.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(354, 250)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(41, 13)
        Me.Label28.TabIndex = 60
        Me.Label28.Text = "Negrito"
        '
        'chkbf1
        '
        Me.chkbf1.AutoSize = True
        Me.chkbf1.Location = New System.Drawing.Point(366, 273)
        Me.chkbf1.Name = "chkbf1"
        Me.chkbf1.Size = New System.Drawing.Size(15, 14)
        Me.chkbf1.TabIndex = 59
        Me.chkbf1.UseVisualStyleBackColor = True
        '
        'btnfonte1
        '
        Me.btnfonte1.Location = New System.Drawing.Point(235, 267)
        Me.btnfonte1.Name = "btnfonte1"
        Me.btnfonte1.Size = New System.Drawing.Size(123, 23)
        Me.btnfonte1.TabIndex = 58
        Me.btnfonte1.Text = "Fonte 1"
        Me.btnfonte1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnfonte1.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(607, 250)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(37, 13)
        Me.Label26.TabIndex = 57
        Me.Label26.Text = "Fonte:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(232, 250)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(37, 13)
        Me.Label25.TabIndex = 56
        Me.Label25.Text = "Fonte:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(346, 98)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(21, 13)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "cm"
        '
        'msklargurapapel
        '
        Me.msklargurapapel.Location = New System.Drawing.Point(307, 94)
        Me.msklargurapapel.Name = "msklargurapapel"
        Me.msklargurapapel.Size = New System.Drawing.Size(36, 20)
        Me.msklargurapapel.TabIndex = 12
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(203, 98)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(90, 13)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "Largura do papel:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(164, 98)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(21, 13)
        Me.Label23.TabIndex = 10
        Me.Label23.Text = "cm"
        '
        'mskalturapapel
        '
        Me.mskalturapapel.Location = New System.Drawing.Point(125, 94)
        Me.mskalturapapel.Name = "mskalturapapel"
        Me.mskalturapapel.Size = New System.Drawing.Size(36, 20)
        Me.mskalturapapel.TabIndex = 9
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(12, 98)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(81, 13)
        Me.Label24.TabIndex = 8
        Me.Label24.Text = "Altura do papel:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(387, 327)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(13, 13)
        Me.Label19.TabIndex = 53
        Me.Label19.Text = "6"
        '
        'cboc6
        '
        Me.cboc6.FormattingEnabled = True
        Me.cboc6.Items.AddRange(New Object() {"0 - Nenhum", "1 - Código do produto", "2 - Descrição", "3 - Descrição reduzida", "4 - Código do fabricante", "5 - Código de barras", "6 - Unidade", "7 - Preço de venda", "8 - Barras do código do produto", "9 - Barras do código de barras", "10 - Barras"})
        Me.cboc6.Location = New System.Drawing.Point(406, 323)
        Me.cboc6.Name = "cboc6"
        Me.cboc6.Size = New System.Drawing.Size(195, 21)
        Me.cboc6.TabIndex = 54
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(387, 299)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(13, 13)
        Me.Label20.TabIndex = 51
        Me.Label20.Text = "5"
        '
        'cboc5
        '
        Me.cboc5.FormattingEnabled = True
        Me.cboc5.Items.AddRange(New Object() {"0 - Nenhum", "1 - Código do produto", "2 - Descrição", "3 - Descrição reduzida", "4 - Código do fabricante", "5 - Código de barras", "6 - Unidade", "7 - Preço de venda", "8 - Barras do código do produto", "9 - Barras do código de barras", "10 - Barras"})
        Me.cboc5.Location = New System.Drawing.Point(406, 295)
        Me.cboc5.Name = "cboc5"
        Me.cboc5.Size = New System.Drawing.Size(195, 21)
        Me.cboc5.TabIndex = 52
        '
        'ldh
        '
        Me.ldh.BackColor = System.Drawing.Color.Gold
        Me.ldh.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ldh.Location = New System.Drawing.Point(542, 45)
        Me.ldh.Name = "ldh"
        Me.ldh.Size = New System.Drawing.Size(119, 16)
        Me.ldh.TabIndex = 54
        Me.ldh.Text = "Distância horizontal"
        Me.ldh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ldh.Visible = False
        '
        'll
        '
        Me.ll.BackColor = System.Drawing.Color.Gold
        Me.ll.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ll.Location = New System.Drawing.Point(542, 111)
        Me.ll.Name = "ll"
        Me.ll.Size = New System.Drawing.Size(53, 16)
        Me.ll.TabIndex = 53
        Me.ll.Text = "Largura"
        Me.ll.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ll.Visible = False
        '
        'llpp
        '
        Me.llpp.BackColor = System.Drawing.Color.Gold
        Me.llpp.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llpp.Location = New System.Drawing.Point(650, 96)
        Me.llpp.Name = "llpp"
        Me.llpp.Size = New System.Drawing.Size(105, 23)
        Me.llpp.TabIndex = 52
        Me.llpp.Text = "Linhas p/ pág."
        Me.llpp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.llpp.Visible = False
        '
        'la
        '
        Me.la.BackColor = System.Drawing.Color.Gold
        Me.la.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.la.Location = New System.Drawing.Point(573, 129)
        Me.la.Name = "la"
        Me.la.Size = New System.Drawing.Size(47, 16)
        Me.la.TabIndex = 51
        Me.la.Text = "Altura"
        Me.la.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.la.Visible = False
        '
        'lepl
        '
        Me.lepl.BackColor = System.Drawing.Color.Gold
        Me.lepl.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lepl.Location = New System.Drawing.Point(533, 161)
        Me.lepl.Name = "lepl"
        Me.lepl.Size = New System.Drawing.Size(105, 23)
        Me.lepl.TabIndex = 50
        Me.lepl.Text = "Etiquetas por linha"
        Me.lepl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lepl.Visible = False
        '
        'ldv
        '
        Me.ldv.BackColor = System.Drawing.Color.Gold
        Me.ldv.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ldv.Location = New System.Drawing.Point(403, 115)
        Me.ldv.Name = "ldv"
        Me.ldv.Size = New System.Drawing.Size(99, 17)
        Me.ldv.TabIndex = 49
        Me.ldv.Text = "Distância vertical"
        Me.ldv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ldv.Visible = False
        '
        'lms
        '
        Me.lms.BackColor = System.Drawing.Color.Gold
        Me.lms.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lms.Location = New System.Drawing.Point(413, 47)
        Me.lms.Name = "lms"
        Me.lms.Size = New System.Drawing.Size(89, 17)
        Me.lms.TabIndex = 48
        Me.lms.Text = "Margem superior"
        Me.lms.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lms.Visible = False
        '
        'lml
        '
        Me.lml.BackColor = System.Drawing.Color.Gold
        Me.lml.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lml.Location = New System.Drawing.Point(475, 28)
        Me.lml.Name = "lml"
        Me.lml.Size = New System.Drawing.Size(86, 17)
        Me.lml.TabIndex = 47
        Me.lml.Text = "Margens laterais"
        Me.lml.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lml.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(376, 27)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(389, 164)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 46
        Me.PictureBox1.TabStop = False
        '
        'mskdistanciahorizontal
        '
        Me.mskdistanciahorizontal.Location = New System.Drawing.Point(125, 219)
        Me.mskdistanciahorizontal.Name = "mskdistanciahorizontal"
        Me.mskdistanciahorizontal.Size = New System.Drawing.Size(36, 20)
        Me.mskdistanciahorizontal.TabIndex = 33
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(12, 223)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(102, 13)
        Me.Label18.TabIndex = 32
        Me.Label18.Text = "Distância horizontal:"
        '
        'mskdistanciavertical
        '
        Me.mskdistanciavertical.Location = New System.Drawing.Point(125, 193)
        Me.mskdistanciavertical.Name = "mskdistanciavertical"
        Me.mskdistanciavertical.Size = New System.Drawing.Size(36, 20)
        Me.mskdistanciavertical.TabIndex = 28
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 197)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(91, 13)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "Distância vertical:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(346, 171)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 13)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "cm"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(164, 171)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(21, 13)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "cm"
        '
        'mskalturadaetiqueta
        '
        Me.mskalturadaetiqueta.Location = New System.Drawing.Point(125, 167)
        Me.mskalturadaetiqueta.Name = "mskalturadaetiqueta"
        Me.mskalturadaetiqueta.Size = New System.Drawing.Size(36, 20)
        Me.mskalturadaetiqueta.TabIndex = 22
        '
        'msklarguradaetiqueta
        '
        Me.msklarguradaetiqueta.Location = New System.Drawing.Point(307, 167)
        Me.msklarguradaetiqueta.Name = "msklarguradaetiqueta"
        Me.msklarguradaetiqueta.Size = New System.Drawing.Size(36, 20)
        Me.msklarguradaetiqueta.TabIndex = 25
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 171)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(78, 13)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Altura etiqueta:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(203, 171)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 13)
        Me.Label16.TabIndex = 24
        Me.Label16.Text = "Largura etiqueta:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(387, 272)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(13, 13)
        Me.Label13.TabIndex = 49
        Me.Label13.Text = "4"
        '
        'cboc4
        '
        Me.cboc4.FormattingEnabled = True
        Me.cboc4.Items.AddRange(New Object() {"0 - Nenhum", "1 - Código do produto", "2 - Descrição", "3 - Descrição reduzida", "4 - Código do fabricante", "5 - Código de barras", "6 - Unidade", "7 - Preço de venda", "8 - Barras do código do produto", "9 - Barras do código de barras", "10 - Barras"})
        Me.cboc4.Location = New System.Drawing.Point(406, 268)
        Me.cboc4.Name = "cboc4"
        Me.cboc4.Size = New System.Drawing.Size(195, 21)
        Me.cboc4.TabIndex = 50
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(14, 327)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(13, 13)
        Me.Label12.TabIndex = 47
        Me.Label12.Text = "3"
        '
        'cboc3
        '
        Me.cboc3.FormattingEnabled = True
        Me.cboc3.Items.AddRange(New Object() {"0 - Nenhum", "1 - Código do produto", "2 - Descrição", "3 - Descrição reduzida", "4 - Código do fabricante", "5 - Código de barras", "6 - Unidade", "7 - Preço de venda", "8 - Barras do código do produto", "9 - Barras do código de barras", "10 - Barras"})
        Me.cboc3.Location = New System.Drawing.Point(33, 323)
        Me.cboc3.Name = "cboc3"
        Me.cboc3.Size = New System.Drawing.Size(195, 21)
        Me.cboc3.TabIndex = 48
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(14, 299)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(13, 13)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "2"
        '
        'cboc2
        '
        Me.cboc2.FormattingEnabled = True
        Me.cboc2.Items.AddRange(New Object() {"0 - Nenhum", "1 - Código do produto", "2 - Descrição", "3 - Descrição reduzida", "4 - Código do fabricante", "5 - Código de barras", "6 - Unidade", "7 - Preço de venda", "8 - Barras do código do produto", "9 - Barras do código de barras", "10 - Barras"})
        Me.cboc2.Location = New System.Drawing.Point(33, 295)
        Me.cboc2.Name = "cboc2"
        Me.cboc2.Size = New System.Drawing.Size(195, 21)
        Me.cboc2.TabIndex = 46
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 272)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 13)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(164, 223)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(21, 13)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "cm"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(164, 197)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "cm"
        '
        'msketiquetaporlinha
        '
        Me.msketiquetaporlinha.Location = New System.Drawing.Point(307, 193)
        Me.msketiquetaporlinha.Name = "msketiquetaporlinha"
        Me.msketiquetaporlinha.Size = New System.Drawing.Size(36, 20)
        Me.msketiquetaporlinha.TabIndex = 31
        '
        'msklinhasporpagina
        '
        Me.msklinhasporpagina.Location = New System.Drawing.Point(307, 219)
        Me.msklinhasporpagina.Name = "msklinhasporpagina"
        Me.msklinhasporpagina.Size = New System.Drawing.Size(36, 20)
        Me.msklinhasporpagina.TabIndex = 36
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(203, 197)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 13)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Etiquetas por linha:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(203, 223)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(94, 13)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "Linhas por página:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(346, 121)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(21, 13)
        Me.Label37.TabIndex = 19
        Me.Label37.Text = "cm"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(164, 121)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(21, 13)
        Me.Label34.TabIndex = 16
        Me.Label34.Text = "cm"
        '
        'mskmargemlateral
        '
        Me.mskmargemlateral.Location = New System.Drawing.Point(307, 117)
        Me.mskmargemlateral.Name = "mskmargemlateral"
        Me.mskmargemlateral.Size = New System.Drawing.Size(36, 20)
        Me.mskmargemlateral.TabIndex = 18
        '
        'mskmargemsuperior
        '
        Me.mskmargemsuperior.Location = New System.Drawing.Point(125, 117)
        Me.mskmargemsuperior.Name = "mskmargemsuperior"
        Me.mskmargemsuperior.Size = New System.Drawing.Size(36, 20)
        Me.mskmargemsuperior.TabIndex = 15
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(203, 121)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(79, 13)
        Me.Label31.TabIndex = 17
        Me.Label31.Text = "Margem lateral:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(12, 121)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(88, 13)
        Me.Label30.TabIndex = 14
        Me.Label30.Text = "Margem superior:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 148)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(118, 13)
        Me.Label27.TabIndex = 20
        Me.Label27.Text = "Dimensões da etiqueta:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 250)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Conteúdo das linhas:"
        '
        'cboc1
        '
        Me.cboc1.FormattingEnabled = True
        Me.cboc1.Items.AddRange(New Object() {"0 - Nenhum", "1 - Código do produto", "2 - Descrição", "3 - Descrição reduzida", "4 - Código do fabricante", "5 - Código de barras", "6 - Unidade", "7 - Preço de venda", "8 - Barras do código do produto", "9 - Barras do código de barras", "10 - Barras"})
        Me.cboc1.Location = New System.Drawing.Point(33, 268)
        Me.cboc1.Name = "cboc1"
        Me.cboc1.Size = New System.Drawing.Size(195, 21)
        Me.cboc1.TabIndex = 44
        '
        'btnLog
        '
        Me.btnLog.ImageKey = "Private.ico"
        Me.btnLog.ImageList = Me.ImageList1
        Me.btnLog.Location = New System.Drawing.Point(346, 27)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(24, 25)
        Me.btnLog.TabIndex = 5
        Me.btnLog.TabStop = False
        Me.btnLog.UseVisualStyleBackColor = True
        Me.btnLog.Visible = False
        '
        'cmdAdd
        '
        Me.cmdAdd.ImageKey = "Add.ico"
        Me.cmdAdd.ImageList = Me.ImageList1
        Me.cmdAdd.Location = New System.Drawing.Point(90, 29)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(22, 20)
        Me.cmdAdd.TabIndex = 2
        Me.cmdAdd.TabStop = False
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.ImageKey = "Shutdown.ico"
        Me.btnSair.ImageList = Me.ImageList2
        Me.btnSair.Location = New System.Drawing.Point(730, 392)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(62, 51)
        Me.btnSair.TabIndex = 2
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(549, 379)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(116, 56)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 47
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'frmEtiquetas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(813, 451)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmEtiquetas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro/Configuração de Modelos de Etiquetas"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
