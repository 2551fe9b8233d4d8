Partial Class frmUsuario
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUsuario))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdPesquisar = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdExcluir = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAlterar = New System.Windows.Forms.Button()
        Me.cmdIncluir = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblNomeForm = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.mskDataExpiraracaoSenha = New System.Windows.Forms.MaskedTextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtEndereco = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTelefone = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDepartamento = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btn_help_email = New System.Windows.Forms.Button()
        Me.chkComissaoProdOS = New System.Windows.Forms.CheckBox()
        Me.cboMomentoComissaoProd = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cboMomentoComissaoServ = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cboCodFornecedor = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.mskComissaoOutros = New System.Windows.Forms.MaskedTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.mskComissaoServicos = New System.Windows.Forms.MaskedTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.mskComissaoVendas = New System.Windows.Forms.MaskedTextBox()
        Me.lblCodFornecedor = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.chkpodedesconto = New System.Windows.Forms.CheckBox()
        Me.lblidgrupousuario = New System.Windows.Forms.Label()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.Dgv2 = New System.Windows.Forms.DataGridView()
        Me.idalcada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idusuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idformulario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descricaoform = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.acessar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.incluir = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.alterar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.excluir = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.imprimir = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.outro = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.descricaooutro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cboidgrupousuario = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnCapturar = New System.Windows.Forms.Button()
        Me.txtFoto01 = New System.Windows.Forms.TextBox()
        Me.cmdRemoveFoto01 = New System.Windows.Forms.Button()
        Me.cmdAdicionaFoto01 = New System.Windows.Forms.Button()
        Me.picFoto01 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtConfirmaSenha = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtSenhaUsuario = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.mskDataAtivacao = New System.Windows.Forms.MaskedTextBox()
        Me.cboPerfilEmpresa = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.mskDataBloqueio = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.cboPerfilSistema = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMotivoBloqueio = New System.Windows.Forms.TextBox()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtUsuario = New System.Windows.Forms.TextBox()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.picCaptura = New System.Windows.Forms.PictureBox()
        Me.lstDispositivos = New System.Windows.Forms.ListBox()
        Me.lblDevice = New System.Windows.Forms.Label()
        Me.btnParar = New System.Windows.Forms.Button()
        Me.btnSalvar = New System.Windows.Forms.Button()
        Me.btnIniciar = New System.Windows.Forms.Button()
        Me.sfdImage = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.Dgv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFoto01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.picCaptura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.GroupBox2.Location = New System.Drawing.Point(20, 478)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(343, 67)
        Me.GroupBox2.TabIndex = 41
        Me.GroupBox2.TabStop = False
        '
        'cmdPesquisar
        '
        Me.cmdPesquisar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPesquisar.ImageKey = "Find.ico"
        Me.cmdPesquisar.ImageList = Me.ImageList2
        Me.cmdPesquisar.Location = New System.Drawing.Point(274, 10)
        Me.cmdPesquisar.Name = "cmdPesquisar"
        Me.cmdPesquisar.Size = New System.Drawing.Size(62, 51)
        Me.cmdPesquisar.TabIndex = 46
        Me.cmdPesquisar.Text = "&Pesquisar"
        Me.cmdPesquisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPesquisar.UseVisualStyleBackColor = True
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
        Me.ImageList2.Images.SetKeyName(8, "Alpha Dista Icon 30.png")
        Me.ImageList2.Images.SetKeyName(9, "Symbol-Stop.png")
        Me.ImageList2.Images.SetKeyName(10, "lente.jpg")
        Me.ImageList2.Images.SetKeyName(11, "User_32x32.png")
        Me.ImageList2.Images.SetKeyName(12, "cifrao_32_32.png")
        Me.ImageList2.Images.SetKeyName(13, "Login_32_32.png")
        '
        'cmdExcluir
        '
        Me.cmdExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdExcluir.ImageKey = "Symbol-Delete.ico"
        Me.cmdExcluir.ImageList = Me.ImageList2
        Me.cmdExcluir.Location = New System.Drawing.Point(140, 10)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.Size = New System.Drawing.Size(62, 51)
        Me.cmdExcluir.TabIndex = 44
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
        Me.cmdCancelar.Location = New System.Drawing.Point(207, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(62, 51)
        Me.cmdCancelar.TabIndex = 45
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAlterar
        '
        Me.cmdAlterar.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdAlterar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdAlterar.ImageKey = "Symbol-Check.ico"
        Me.cmdAlterar.ImageList = Me.ImageList2
        Me.cmdAlterar.Location = New System.Drawing.Point(73, 10)
        Me.cmdAlterar.Name = "cmdAlterar"
        Me.cmdAlterar.Size = New System.Drawing.Size(62, 51)
        Me.cmdAlterar.TabIndex = 43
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
        Me.cmdIncluir.Location = New System.Drawing.Point(6, 10)
        Me.cmdIncluir.Name = "cmdIncluir"
        Me.cmdIncluir.Size = New System.Drawing.Size(62, 51)
        Me.cmdIncluir.TabIndex = 42
        Me.cmdIncluir.Text = "&Incluir"
        Me.cmdIncluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdIncluir.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Add.ico")
        Me.ImageList1.Images.SetKeyName(1, "Fleche Droite 2.png")
        Me.ImageList1.Images.SetKeyName(2, "Remove.ico")
        Me.ImageList1.Images.SetKeyName(3, "Fleche Gauche 2.png")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblNomeForm)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.mskDataExpiraracaoSenha)
        Me.GroupBox1.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Controls.Add(Me.btnCapturar)
        Me.GroupBox1.Controls.Add(Me.txtFoto01)
        Me.GroupBox1.Controls.Add(Me.cmdRemoveFoto01)
        Me.GroupBox1.Controls.Add(Me.cmdAdicionaFoto01)
        Me.GroupBox1.Controls.Add(Me.picFoto01)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtConfirmaSenha)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtSenhaUsuario)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.mskDataAtivacao)
        Me.GroupBox1.Controls.Add(Me.cboPerfilEmpresa)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label94)
        Me.GroupBox1.Controls.Add(Me.mskDataBloqueio)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtNome)
        Me.GroupBox1.Controls.Add(Me.cboPerfilSistema)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtMotivoBloqueio)
        Me.GroupBox1.Controls.Add(Me.cmdAdd)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtUsuario)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(563, 470)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'lblNomeForm
        '
        Me.lblNomeForm.Location = New System.Drawing.Point(196, 23)
        Me.lblNomeForm.Name = "lblNomeForm"
        Me.lblNomeForm.Size = New System.Drawing.Size(72, 23)
        Me.lblNomeForm.TabIndex = 137
        Me.lblNomeForm.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(335, 425)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(82, 13)
        Me.Label20.TabIndex = 50
        Me.Label20.Text = "Data expiração:"
        '
        'mskDataExpiraracaoSenha
        '
        Me.mskDataExpiraracaoSenha.Location = New System.Drawing.Point(339, 441)
        Me.mskDataExpiraracaoSenha.Mask = "00/00/0000"
        Me.mskDataExpiraracaoSenha.Name = "mskDataExpiraracaoSenha"
        Me.mskDataExpiraracaoSenha.Size = New System.Drawing.Size(75, 20)
        Me.mskDataExpiraracaoSenha.TabIndex = 51
        Me.mskDataExpiraracaoSenha.ValidatingType = GetType(Date)
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.ImageList = Me.ImageList2
        Me.TabControl1.Location = New System.Drawing.Point(9, 169)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(548, 214)
        Me.TabControl1.TabIndex = 136
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.txtEndereco)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtEmail)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.txtTelefone)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtDepartamento)
        Me.TabPage1.ImageKey = "User_32x32.png"
        Me.TabPage1.Location = New System.Drawing.Point(4, 39)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(540, 171)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Contato   "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 49)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Endereço:"
        '
        'txtEndereco
        '
        Me.txtEndereco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEndereco.Location = New System.Drawing.Point(6, 66)
        Me.txtEndereco.MaxLength = 70
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.Size = New System.Drawing.Size(387, 20)
        Me.txtEndereco.TabIndex = 23
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(173, 91)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "E-mail:"
        '
        'txtEmail
        '
        Me.txtEmail.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEmail.Location = New System.Drawing.Point(176, 107)
        Me.txtEmail.MaxLength = 80
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(217, 20)
        Me.txtEmail.TabIndex = 27
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 91)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 13)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Telefone:"
        '
        'txtTelefone
        '
        Me.txtTelefone.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTelefone.Location = New System.Drawing.Point(7, 107)
        Me.txtTelefone.MaxLength = 40
        Me.txtTelefone.Name = "txtTelefone"
        Me.txtTelefone.Size = New System.Drawing.Size(163, 20)
        Me.txtTelefone.TabIndex = 25
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(164, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Departamento/Local de trabalho:"
        '
        'txtDepartamento
        '
        Me.txtDepartamento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDepartamento.Location = New System.Drawing.Point(6, 25)
        Me.txtDepartamento.MaxLength = 70
        Me.txtDepartamento.Name = "txtDepartamento"
        Me.txtDepartamento.Size = New System.Drawing.Size(387, 20)
        Me.txtDepartamento.TabIndex = 21
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btn_help_email)
        Me.TabPage2.Controls.Add(Me.chkComissaoProdOS)
        Me.TabPage2.Controls.Add(Me.cboMomentoComissaoProd)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.cboMomentoComissaoServ)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.cboCodFornecedor)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.mskComissaoOutros)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.mskComissaoServicos)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.mskComissaoVendas)
        Me.TabPage2.Controls.Add(Me.lblCodFornecedor)
        Me.TabPage2.ImageKey = "cifrao_32_32.png"
        Me.TabPage2.Location = New System.Drawing.Point(4, 39)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(540, 171)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Comissões"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btn_help_email
        '
        Me.btn_help_email.Image = My.Resources.Resources.icons8_Help_24
        Me.btn_help_email.Location = New System.Drawing.Point(482, 24)
        Me.btn_help_email.Name = "btn_help_email"
        Me.btn_help_email.Size = New System.Drawing.Size(22, 22)
        Me.btn_help_email.TabIndex = 199
        Me.btn_help_email.Text = " "
        Me.ToolTip1.SetToolTip(Me.btn_help_email, "Dicas sobre a geração de comissões")
        Me.btn_help_email.UseVisualStyleBackColor = True
        '
        'chkComissaoProdOS
        '
        Me.chkComissaoProdOS.AutoSize = True
        Me.chkComissaoProdOS.Location = New System.Drawing.Point(6, 65)
        Me.chkComissaoProdOS.Name = "chkComissaoProdOS"
        Me.chkComissaoProdOS.Size = New System.Drawing.Size(177, 17)
        Me.chkComissaoProdOS.TabIndex = 8
        Me.chkComissaoProdOS.TabStop = False
        Me.chkComissaoProdOS.Text = "Comissão sobre produtos da OS"
        Me.ToolTip1.SetToolTip(Me.chkComissaoProdOS, "Deixe marcado caso queira pagar comissão sobre os produtos usados nas Ordens de S" &
        "erviço")
        Me.chkComissaoProdOS.UseVisualStyleBackColor = True
        '
        'cboMomentoComissaoProd
        '
        Me.cboMomentoComissaoProd.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboMomentoComissaoProd.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboMomentoComissaoProd.FormattingEnabled = True
        Me.cboMomentoComissaoProd.Items.AddRange(New Object() {"0 - Não se aplica", "1 - Conclusão da venda", "2 - Pagamento total", "3 - Pagamento da parcela", "4 - Nunca (controle manual)"})
        Me.cboMomentoComissaoProd.Location = New System.Drawing.Point(198, 26)
        Me.cboMomentoComissaoProd.Name = "cboMomentoComissaoProd"
        Me.cboMomentoComissaoProd.Size = New System.Drawing.Size(255, 21)
        Me.cboMomentoComissaoProd.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(198, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(183, 13)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Momento da comissão sobre vendas:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboMomentoComissaoServ
        '
        Me.cboMomentoComissaoServ.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboMomentoComissaoServ.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboMomentoComissaoServ.FormattingEnabled = True
        Me.cboMomentoComissaoServ.Items.AddRange(New Object() {"0 - Não se aplica", "1 - Conclusão do serviço aprovado pelo cliente", "2 - Entrega do bem consertado", "3 - Pagamento total do serviço", "4 - Pagamento da parcela", "5 - Nunca (controle manual)"})
        Me.cboMomentoComissaoServ.Location = New System.Drawing.Point(198, 69)
        Me.cboMomentoComissaoServ.Name = "cboMomentoComissaoServ"
        Me.cboMomentoComissaoServ.Size = New System.Drawing.Size(255, 21)
        Me.cboMomentoComissaoServ.TabIndex = 10
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(198, 53)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(187, 13)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "Momento da comissão sobre serviços:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboCodFornecedor
        '
        Me.cboCodFornecedor.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboCodFornecedor.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCodFornecedor.FormattingEnabled = True
        Me.cboCodFornecedor.Items.AddRange(New Object() {"Débito", "Crédito"})
        Me.cboCodFornecedor.Location = New System.Drawing.Point(6, 108)
        Me.cboCodFornecedor.Name = "cboCodFornecedor"
        Me.cboCodFornecedor.Size = New System.Drawing.Size(447, 21)
        Me.cboCodFornecedor.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 93)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(334, 13)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "Fornecedor relacionado para controle de contas a pagar (comissões):"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(139, 10)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Outros:"
        Me.Label18.Visible = False
        '
        'mskComissaoOutros
        '
        Me.mskComissaoOutros.Location = New System.Drawing.Point(140, 26)
        Me.mskComissaoOutros.Name = "mskComissaoOutros"
        Me.mskComissaoOutros.Size = New System.Drawing.Size(52, 20)
        Me.mskComissaoOutros.TabIndex = 6
        Me.mskComissaoOutros.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskComissaoOutros.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(71, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(51, 13)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Serviços:"
        '
        'mskComissaoServicos
        '
        Me.mskComissaoServicos.Location = New System.Drawing.Point(72, 26)
        Me.mskComissaoServicos.Name = "mskComissaoServicos"
        Me.mskComissaoServicos.Size = New System.Drawing.Size(52, 20)
        Me.mskComissaoServicos.TabIndex = 5
        Me.mskComissaoServicos.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 10)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(52, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Produtos:"
        '
        'mskComissaoVendas
        '
        Me.mskComissaoVendas.Location = New System.Drawing.Point(6, 26)
        Me.mskComissaoVendas.Name = "mskComissaoVendas"
        Me.mskComissaoVendas.Size = New System.Drawing.Size(52, 20)
        Me.mskComissaoVendas.TabIndex = 4
        Me.mskComissaoVendas.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblCodFornecedor
        '
        Me.lblCodFornecedor.BackColor = System.Drawing.Color.Transparent
        Me.lblCodFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodFornecedor.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodFornecedor.Location = New System.Drawing.Point(347, 93)
        Me.lblCodFornecedor.Name = "lblCodFornecedor"
        Me.lblCodFornecedor.Size = New System.Drawing.Size(43, 13)
        Me.lblCodFornecedor.TabIndex = 13
        Me.lblCodFornecedor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.chkpodedesconto)
        Me.TabPage3.Controls.Add(Me.lblidgrupousuario)
        Me.TabPage3.Controls.Add(Me.btnGravar)
        Me.TabPage3.Controls.Add(Me.Dgv2)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.cboidgrupousuario)
        Me.TabPage3.Controls.Add(Me.Button1)
        Me.TabPage3.ImageKey = "Login_32_32.png"
        Me.TabPage3.Location = New System.Drawing.Point(4, 39)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(540, 171)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Permissões"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'chkpodedesconto
        '
        Me.chkpodedesconto.AutoSize = True
        Me.chkpodedesconto.Location = New System.Drawing.Point(7, 150)
        Me.chkpodedesconto.Name = "chkpodedesconto"
        Me.chkpodedesconto.Size = New System.Drawing.Size(121, 17)
        Me.chkpodedesconto.TabIndex = 78
        Me.chkpodedesconto.TabStop = False
        Me.chkpodedesconto.Text = "Pode dar descontos"
        Me.chkpodedesconto.UseVisualStyleBackColor = True
        '
        'lblidgrupousuario
        '
        Me.lblidgrupousuario.Location = New System.Drawing.Point(191, 4)
        Me.lblidgrupousuario.Name = "lblidgrupousuario"
        Me.lblidgrupousuario.Size = New System.Drawing.Size(30, 12)
        Me.lblidgrupousuario.TabIndex = 77
        Me.lblidgrupousuario.Text = " "
        '
        'btnGravar
        '
        Me.btnGravar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnGravar.FlatAppearance.BorderSize = 0
        Me.btnGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravar.Image = My.Resources.Resources.Save_24x24
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.Location = New System.Drawing.Point(454, 7)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(83, 32)
        Me.btnGravar.TabIndex = 76
        Me.btnGravar.TabStop = False
        Me.btnGravar.Text = "Gravar"
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnGravar, "Grava as permissões abaixo listadas para o usuário")
        Me.btnGravar.UseVisualStyleBackColor = True
        '
        'Dgv2
        '
        Me.Dgv2.AllowUserToAddRows = False
        Me.Dgv2.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.Dgv2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Dgv2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgv2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Dgv2.ColumnHeadersHeight = 20
        Me.Dgv2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Dgv2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idalcada, Me.idusuario, Me.idformulario, Me.descricaoform, Me.acessar, Me.incluir, Me.alterar, Me.excluir, Me.imprimir, Me.outro, Me.descricaooutro})
        Me.Dgv2.Location = New System.Drawing.Point(3, 45)
        Me.Dgv2.Name = "Dgv2"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgv2.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Dgv2.RowHeadersWidth = 10
        Me.Dgv2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Dgv2.RowTemplate.Height = 18
        Me.Dgv2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dgv2.Size = New System.Drawing.Size(534, 102)
        Me.Dgv2.TabIndex = 75
        Me.Dgv2.TabStop = False
        '
        'idalcada
        '
        Me.idalcada.HeaderText = "ID"
        Me.idalcada.Name = "idalcada"
        Me.idalcada.Visible = False
        '
        'idusuario
        '
        Me.idusuario.HeaderText = "IDUsuario"
        Me.idusuario.Name = "idusuario"
        Me.idusuario.Visible = False
        '
        'idformulario
        '
        Me.idformulario.HeaderText = "IdFormulario"
        Me.idformulario.Name = "idformulario"
        Me.idformulario.Visible = False
        '
        'descricaoform
        '
        Me.descricaoform.HeaderText = "Tela/Formulário"
        Me.descricaoform.Name = "descricaoform"
        Me.descricaoform.ReadOnly = True
        Me.descricaoform.Width = 280
        '
        'acessar
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle4.NullValue = False
        Me.acessar.DefaultCellStyle = DataGridViewCellStyle4
        Me.acessar.HeaderText = "Acessar"
        Me.acessar.Name = "acessar"
        Me.acessar.Width = 50
        '
        'incluir
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle5.NullValue = False
        Me.incluir.DefaultCellStyle = DataGridViewCellStyle5
        Me.incluir.HeaderText = "Incluir"
        Me.incluir.Name = "incluir"
        Me.incluir.Width = 50
        '
        'alterar
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle6.NullValue = False
        Me.alterar.DefaultCellStyle = DataGridViewCellStyle6
        Me.alterar.HeaderText = "Alterar"
        Me.alterar.Name = "alterar"
        Me.alterar.Width = 50
        '
        'excluir
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle7.NullValue = False
        Me.excluir.DefaultCellStyle = DataGridViewCellStyle7
        Me.excluir.HeaderText = "Excluir"
        Me.excluir.Name = "excluir"
        Me.excluir.Width = 50
        '
        'imprimir
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle8.NullValue = False
        Me.imprimir.DefaultCellStyle = DataGridViewCellStyle8
        Me.imprimir.HeaderText = "Imprimir"
        Me.imprimir.Name = "imprimir"
        Me.imprimir.Width = 50
        '
        'outro
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle9.NullValue = False
        Me.outro.DefaultCellStyle = DataGridViewCellStyle9
        Me.outro.HeaderText = "Outro"
        Me.outro.Name = "outro"
        Me.outro.Width = 50
        '
        'descricaooutro
        '
        Me.descricaooutro.HeaderText = "Outra função"
        Me.descricaooutro.Name = "descricaooutro"
        Me.descricaooutro.ReadOnly = True
        Me.descricaooutro.Width = 150
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(4, 4)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(181, 13)
        Me.Label21.TabIndex = 25
        Me.Label21.Text = "Grupo de Usuários ao qual pertence:"
        '
        'cboidgrupousuario
        '
        Me.cboidgrupousuario.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboidgrupousuario.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboidgrupousuario.FormattingEnabled = True
        Me.cboidgrupousuario.Location = New System.Drawing.Point(3, 20)
        Me.cboidgrupousuario.Name = "cboidgrupousuario"
        Me.cboidgrupousuario.Size = New System.Drawing.Size(251, 21)
        Me.cboidgrupousuario.TabIndex = 24
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = My.Resources.Resources.Check_24x24
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(253, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(131, 32)
        Me.Button1.TabIndex = 74
        Me.Button1.TabStop = False
        Me.Button1.Text = "Aplicar permissões"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button1, "Aplica as permissões do grupo para esse usuário")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnCapturar
        '
        Me.btnCapturar.ImageIndex = 1
        Me.btnCapturar.ImageList = Me.ImageList1
        Me.btnCapturar.Location = New System.Drawing.Point(389, 41)
        Me.btnCapturar.Name = "btnCapturar"
        Me.btnCapturar.Size = New System.Drawing.Size(22, 21)
        Me.btnCapturar.TabIndex = 135
        Me.btnCapturar.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnCapturar, "Digitalizar de um scanner ou capturar a foto da Web Cam")
        Me.btnCapturar.UseVisualStyleBackColor = True
        '
        'txtFoto01
        '
        Me.txtFoto01.Location = New System.Drawing.Point(452, 10)
        Me.txtFoto01.Name = "txtFoto01"
        Me.txtFoto01.Size = New System.Drawing.Size(55, 20)
        Me.txtFoto01.TabIndex = 134
        Me.txtFoto01.Visible = False
        '
        'cmdRemoveFoto01
        '
        Me.cmdRemoveFoto01.ImageIndex = 2
        Me.cmdRemoveFoto01.ImageList = Me.ImageList1
        Me.cmdRemoveFoto01.Location = New System.Drawing.Point(389, 66)
        Me.cmdRemoveFoto01.Name = "cmdRemoveFoto01"
        Me.cmdRemoveFoto01.Size = New System.Drawing.Size(22, 21)
        Me.cmdRemoveFoto01.TabIndex = 133
        Me.cmdRemoveFoto01.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdRemoveFoto01, "Remover a foto atual")
        Me.cmdRemoveFoto01.UseVisualStyleBackColor = True
        '
        'cmdAdicionaFoto01
        '
        Me.cmdAdicionaFoto01.ImageIndex = 0
        Me.cmdAdicionaFoto01.ImageList = Me.ImageList1
        Me.cmdAdicionaFoto01.Location = New System.Drawing.Point(389, 15)
        Me.cmdAdicionaFoto01.Name = "cmdAdicionaFoto01"
        Me.cmdAdicionaFoto01.Size = New System.Drawing.Size(22, 21)
        Me.cmdAdicionaFoto01.TabIndex = 132
        Me.cmdAdicionaFoto01.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdAdicionaFoto01, "Buscar uma foto salva no computador")
        Me.cmdAdicionaFoto01.UseVisualStyleBackColor = True
        '
        'picFoto01
        '
        Me.picFoto01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFoto01.Location = New System.Drawing.Point(417, 6)
        Me.picFoto01.Name = "picFoto01"
        Me.picFoto01.Size = New System.Drawing.Size(140, 157)
        Me.picFoto01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFoto01.TabIndex = 131
        Me.picFoto01.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(248, 386)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 13)
        Me.Label13.TabIndex = 44
        Me.Label13.Text = "Confirmar senha:"
        Me.Label13.Visible = False
        '
        'txtConfirmaSenha
        '
        Me.txtConfirmaSenha.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtConfirmaSenha.Location = New System.Drawing.Point(251, 402)
        Me.txtConfirmaSenha.MaxLength = 10
        Me.txtConfirmaSenha.Name = "txtConfirmaSenha"
        Me.txtConfirmaSenha.Size = New System.Drawing.Size(162, 20)
        Me.txtConfirmaSenha.TabIndex = 45
        Me.txtConfirmaSenha.UseSystemPasswordChar = True
        Me.txtConfirmaSenha.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(90, 386)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(93, 13)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "Senha de acesso:"
        '
        'txtSenhaUsuario
        '
        Me.txtSenhaUsuario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSenhaUsuario.Location = New System.Drawing.Point(93, 402)
        Me.txtSenhaUsuario.MaxLength = 10
        Me.txtSenhaUsuario.Name = "txtSenhaUsuario"
        Me.txtSenhaUsuario.Size = New System.Drawing.Size(152, 20)
        Me.txtSenhaUsuario.TabIndex = 43
        Me.txtSenhaUsuario.UseSystemPasswordChar = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(7, 386)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 13)
        Me.Label11.TabIndex = 40
        Me.Label11.Text = "Data ativação:"
        '
        'mskDataAtivacao
        '
        Me.mskDataAtivacao.Location = New System.Drawing.Point(10, 402)
        Me.mskDataAtivacao.Mask = "00/00/0000"
        Me.mskDataAtivacao.Name = "mskDataAtivacao"
        Me.mskDataAtivacao.Size = New System.Drawing.Size(69, 20)
        Me.mskDataAtivacao.TabIndex = 41
        Me.mskDataAtivacao.ValidatingType = GetType(Date)
        '
        'cboPerfilEmpresa
        '
        Me.cboPerfilEmpresa.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboPerfilEmpresa.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPerfilEmpresa.FormattingEnabled = True
        Me.cboPerfilEmpresa.Items.AddRange(New Object() {"0 - Operador do sistema", "1 - Vendedor", "2 - Técnico", "3 - Supervisor/gerente de vendas", "4 - Supervisor/gerente técnico"})
        Me.cboPerfilEmpresa.Location = New System.Drawing.Point(205, 142)
        Me.cboPerfilEmpresa.Name = "cboPerfilEmpresa"
        Me.cboPerfilEmpresa.Size = New System.Drawing.Size(209, 21)
        Me.cboPerfilEmpresa.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(202, 125)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(91, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Perfil na empresa:"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(7, 425)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(76, 13)
        Me.Label94.TabIndex = 46
        Me.Label94.Text = "Data bloqueio:"
        '
        'mskDataBloqueio
        '
        Me.mskDataBloqueio.Location = New System.Drawing.Point(10, 441)
        Me.mskDataBloqueio.Mask = "00/00/0000"
        Me.mskDataBloqueio.Name = "mskDataBloqueio"
        Me.mskDataBloqueio.Size = New System.Drawing.Size(69, 20)
        Me.mskDataBloqueio.TabIndex = 47
        Me.mskDataBloqueio.ValidatingType = GetType(Date)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Nome:"
        '
        'txtNome
        '
        Me.txtNome.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNome.Location = New System.Drawing.Point(9, 104)
        Me.txtNome.MaxLength = 70
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(405, 20)
        Me.txtNome.TabIndex = 7
        '
        'cboPerfilSistema
        '
        Me.cboPerfilSistema.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboPerfilSistema.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPerfilSistema.FormattingEnabled = True
        Me.cboPerfilSistema.Items.AddRange(New Object() {"0 - Usuário", "1 - Supervisor", "2 - Gerente", "3 - Administrador"})
        Me.cboPerfilSistema.Location = New System.Drawing.Point(10, 142)
        Me.cboPerfilSistema.Name = "cboPerfilSistema"
        Me.cboPerfilSistema.Size = New System.Drawing.Size(188, 21)
        Me.cboPerfilSistema.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(87, 425)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "Motivo bloqueio:"
        '
        'txtMotivoBloqueio
        '
        Me.txtMotivoBloqueio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMotivoBloqueio.Location = New System.Drawing.Point(90, 441)
        Me.txtMotivoBloqueio.MaxLength = 70
        Me.txtMotivoBloqueio.Name = "txtMotivoBloqueio"
        Me.txtMotivoBloqueio.Size = New System.Drawing.Size(244, 20)
        Me.txtMotivoBloqueio.TabIndex = 49
        '
        'cmdAdd
        '
        Me.cmdAdd.ImageKey = "Add.ico"
        Me.cmdAdd.ImageList = Me.ImageList1
        Me.cmdAdd.Location = New System.Drawing.Point(90, 27)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(22, 20)
        Me.cmdAdd.TabIndex = 3
        Me.cmdAdd.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdAdd, "Iniciar a digitação dos dados de um novo usuário")
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Perfil no sistema:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Login do usuário:"
        '
        'txtUsuario
        '
        Me.txtUsuario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUsuario.Location = New System.Drawing.Point(9, 65)
        Me.txtUsuario.MaxLength = 20
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(190, 20)
        Me.txtUsuario.TabIndex = 5
        '
        'txtCodigo
        '
        Me.txtCodigo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigo.Location = New System.Drawing.Point(9, 26)
        Me.txtCodigo.MaxLength = 8
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(77, 20)
        Me.txtCodigo.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Código:"
        '
        'btnSair
        '
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.ImageKey = "Shutdown.ico"
        Me.btnSair.ImageList = Me.ImageList2
        Me.btnSair.Location = New System.Drawing.Point(512, 490)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(62, 51)
        Me.btnSair.TabIndex = 47
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button3)
        Me.GroupBox3.Controls.Add(Me.picCaptura)
        Me.GroupBox3.Controls.Add(Me.lstDispositivos)
        Me.GroupBox3.Controls.Add(Me.lblDevice)
        Me.GroupBox3.Location = New System.Drawing.Point(586, 1)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(328, 423)
        Me.GroupBox3.TabIndex = 52
        Me.GroupBox3.TabStop = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Image = My.Resources.Resources.Camera_24px
        Me.Button3.Location = New System.Drawing.Point(6, 352)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(41, 36)
        Me.Button3.TabIndex = 155
        Me.Button3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Button3, "Captura uma foto a partir da Webcam ou Scanner")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'picCaptura
        '
        Me.picCaptura.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCaptura.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picCaptura.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picCaptura.InitialImage = Nothing
        Me.picCaptura.Location = New System.Drawing.Point(6, 6)
        Me.picCaptura.Name = "picCaptura"
        Me.picCaptura.Size = New System.Drawing.Size(308, 334)
        Me.picCaptura.TabIndex = 1
        Me.picCaptura.TabStop = False
        '
        'lstDispositivos
        '
        Me.lstDispositivos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDispositivos.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lstDispositivos.Location = New System.Drawing.Point(6, 26)
        Me.lstDispositivos.Name = "lstDispositivos"
        Me.lstDispositivos.Size = New System.Drawing.Size(308, 43)
        Me.lstDispositivos.TabIndex = 3
        Me.lstDispositivos.Visible = False
        '
        'lblDevice
        '
        Me.lblDevice.Location = New System.Drawing.Point(6, 5)
        Me.lblDevice.Name = "lblDevice"
        Me.lblDevice.Size = New System.Drawing.Size(167, 18)
        Me.lblDevice.TabIndex = 4
        Me.lblDevice.Text = "Escolha a Webcam ou Scanner:"
        Me.lblDevice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDevice.Visible = False
        '
        'btnParar
        '
        Me.btnParar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnParar.ImageKey = "Symbol-Stop.png"
        Me.btnParar.ImageList = Me.ImageList2
        Me.btnParar.Location = New System.Drawing.Point(734, 488)
        Me.btnParar.Name = "btnParar"
        Me.btnParar.Size = New System.Drawing.Size(70, 51)
        Me.btnParar.TabIndex = 50
        Me.btnParar.Text = "Parar"
        Me.btnParar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnParar.Visible = False
        '
        'btnSalvar
        '
        Me.btnSalvar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSalvar.ImageKey = "Save.ico"
        Me.btnSalvar.ImageList = Me.ImageList2
        Me.btnSalvar.Location = New System.Drawing.Point(810, 488)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(62, 51)
        Me.btnSalvar.TabIndex = 49
        Me.btnSalvar.Text = "Salvar"
        Me.btnSalvar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSalvar.Visible = False
        '
        'btnIniciar
        '
        Me.btnIniciar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnIniciar.ImageKey = "lente.jpg"
        Me.btnIniciar.ImageList = Me.ImageList2
        Me.btnIniciar.Location = New System.Drawing.Point(595, 488)
        Me.btnIniciar.Name = "btnIniciar"
        Me.btnIniciar.Size = New System.Drawing.Size(114, 51)
        Me.btnIniciar.TabIndex = 48
        Me.btnIniciar.Text = "Iniciar Visualização"
        Me.btnIniciar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnIniciar.Visible = False
        '
        'sfdImage
        '
        Me.sfdImage.FileName = "Webcam1"
        Me.sfdImage.Filter = "Bitmap|*.bmp"
        '
        'frmUsuario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.ClientSize = New System.Drawing.Size(910, 546)
        Me.Controls.Add(Me.btnParar)
        Me.Controls.Add(Me.btnSalvar)
        Me.Controls.Add(Me.btnIniciar)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmUsuario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Usuários/Funcionários"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.Dgv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFoto01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.picCaptura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
