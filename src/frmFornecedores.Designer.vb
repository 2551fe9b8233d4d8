Partial Class frmFornecedores
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFornecedores))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.mskTelefoneCelular = New System.Windows.Forms.MaskedTextBox()
        Me.mskTelefoneFax = New System.Windows.Forms.MaskedTextBox()
        Me.mskTelefoneGeral = New System.Windows.Forms.MaskedTextBox()
        Me.lblcodibge = New System.Windows.Forms.Label()
        Me.ImgLstBandeiras = New System.Windows.Forms.ImageList(Me.components)
        Me.btnLog = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.chkTransportadora = New System.Windows.Forms.CheckBox()
        Me.btnHoje = New System.Windows.Forms.Button()
        Me.btnPesquisaPessoa = New System.Windows.Forms.Button()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtInscricaoMunicipal = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtMotivoBloqueio = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.mskDataBloqueio = New System.Windows.Forms.MaskedTextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.cboCidadeC = New System.Windows.Forms.ComboBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.lblEstadoC = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboUFC = New System.Windows.Forms.ComboBox()
        Me.txtComplementoC = New System.Windows.Forms.TextBox()
        Me.txtNumeroC = New System.Windows.Forms.TextBox()
        Me.txtLogradouroC = New System.Windows.Forms.TextBox()
        Me.txtBairroC = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.mskCEPC = New System.Windows.Forms.MaskedTextBox()
        Me.lblCodRamoAtuacao = New System.Windows.Forms.Label()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.mskDataAtuCadastral = New System.Windows.Forms.MaskedTextBox()
        Me.txtInscricaoEstadual = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtNomeFantasia = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.cboCodRamoAtuacao = New System.Windows.Forms.ComboBox()
        Me.mskCPF = New System.Windows.Forms.MaskedTextBox()
        Me.mskCNPJ = New System.Windows.Forms.MaskedTextBox()
        Me.txtEnderecoWeb = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtEmailGeral = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtNomeRazao = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.cboNaturezaJuridica = New System.Windows.Forms.ComboBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtCodFornecedor = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lblCodTransportadoraPref = New System.Windows.Forms.Label()
        Me.cboCodTransportadoraPref = New System.Windows.Forms.ComboBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.msksuframa = New System.Windows.Forms.MaskedTextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblCodFornecedorContato = New System.Windows.Forms.Label()
        Me.txtApelido = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.dgvContatos = New System.Windows.Forms.DataGridView()
        Me.CodFornecedorContato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NomeFornecedorCont = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DepartamentoCont = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TelefoneCont = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CargoCont = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EmailCont = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Apelido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.txtEmailTbCont = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.txtTelefoneTbCont = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.txtCargoTbCont = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.TxtDepartamentoTbCont = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.txtNomeContatoTbCont = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.txtCodTransportadoraPref = New System.Windows.Forms.TextBox()
        Me.lblNomeTransportadora = New System.Windows.Forms.Label()
        Me.lblNomeFornecedor = New System.Windows.Forms.Label()
        Me.lblCodcondicoespgto = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.cboCodcondicoespgto = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.mskJurosMedioAtraso = New System.Windows.Forms.MaskedTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.mskMultaMediaAtraso = New System.Windows.Forms.MaskedTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.mskComissaoMediaConsig = New System.Windows.Forms.MaskedTextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.mskPrazoMedioEntrega = New System.Windows.Forms.MaskedTextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdPesquisar = New System.Windows.Forms.Button()
        Me.cmdExcluir = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAlterar = New System.Windows.Forms.Button()
        Me.cmdIncluir = New System.Windows.Forms.Button()
        Me.cmdImprimir = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvContatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Location = New System.Drawing.Point(24, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(723, 442)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(6, 10)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(715, 429)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.mskTelefoneCelular)
        Me.TabPage1.Controls.Add(Me.mskTelefoneFax)
        Me.TabPage1.Controls.Add(Me.mskTelefoneGeral)
        Me.TabPage1.Controls.Add(Me.lblcodibge)
        Me.TabPage1.Controls.Add(Me.btnLog)
        Me.TabPage1.Controls.Add(Me.chkTransportadora)
        Me.TabPage1.Controls.Add(Me.btnHoje)
        Me.TabPage1.Controls.Add(Me.btnPesquisaPessoa)
        Me.TabPage1.Controls.Add(Me.txtObservacao)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.txtInscricaoMunicipal)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.txtMotivoBloqueio)
        Me.TabPage1.Controls.Add(Me.Label95)
        Me.TabPage1.Controls.Add(Me.Label94)
        Me.TabPage1.Controls.Add(Me.mskDataBloqueio)
        Me.TabPage1.Controls.Add(Me.Label92)
        Me.TabPage1.Controls.Add(Me.cboStatus)
        Me.TabPage1.Controls.Add(Me.cboCidadeC)
        Me.TabPage1.Controls.Add(Me.Label98)
        Me.TabPage1.Controls.Add(Me.lblEstadoC)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.cboUFC)
        Me.TabPage1.Controls.Add(Me.txtComplementoC)
        Me.TabPage1.Controls.Add(Me.txtNumeroC)
        Me.TabPage1.Controls.Add(Me.txtLogradouroC)
        Me.TabPage1.Controls.Add(Me.txtBairroC)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label49)
        Me.TabPage1.Controls.Add(Me.mskCEPC)
        Me.TabPage1.Controls.Add(Me.lblCodRamoAtuacao)
        Me.TabPage1.Controls.Add(Me.cmdAdd)
        Me.TabPage1.Controls.Add(Me.Label97)
        Me.TabPage1.Controls.Add(Me.mskDataAtuCadastral)
        Me.TabPage1.Controls.Add(Me.txtInscricaoEstadual)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Controls.Add(Me.txtNomeFantasia)
        Me.TabPage1.Controls.Add(Me.Label46)
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.cboCodRamoAtuacao)
        Me.TabPage1.Controls.Add(Me.mskCPF)
        Me.TabPage1.Controls.Add(Me.mskCNPJ)
        Me.TabPage1.Controls.Add(Me.txtEnderecoWeb)
        Me.TabPage1.Controls.Add(Me.Label44)
        Me.TabPage1.Controls.Add(Me.txtEmailGeral)
        Me.TabPage1.Controls.Add(Me.Label43)
        Me.TabPage1.Controls.Add(Me.Label42)
        Me.TabPage1.Controls.Add(Me.Label41)
        Me.TabPage1.Controls.Add(Me.Label64)
        Me.TabPage1.Controls.Add(Me.Label66)
        Me.TabPage1.Controls.Add(Me.txtNomeRazao)
        Me.TabPage1.Controls.Add(Me.Label67)
        Me.TabPage1.Controls.Add(Me.Label68)
        Me.TabPage1.Controls.Add(Me.cboNaturezaJuridica)
        Me.TabPage1.Controls.Add(Me.Label69)
        Me.TabPage1.Controls.Add(Me.txtCodFornecedor)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(707, 403)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Informações Cadastrais:"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'mskTelefoneCelular
        '
        Me.mskTelefoneCelular.Location = New System.Drawing.Point(310, 165)
        Me.mskTelefoneCelular.Mask = "(99) 00000-0000"
        Me.mskTelefoneCelular.Name = "mskTelefoneCelular"
        Me.mskTelefoneCelular.Size = New System.Drawing.Size(106, 20)
        Me.mskTelefoneCelular.TabIndex = 26
        '
        'mskTelefoneFax
        '
        Me.mskTelefoneFax.Location = New System.Drawing.Point(130, 163)
        Me.mskTelefoneFax.Mask = "(99) 0000-0000"
        Me.mskTelefoneFax.Name = "mskTelefoneFax"
        Me.mskTelefoneFax.Size = New System.Drawing.Size(106, 20)
        Me.mskTelefoneFax.TabIndex = 24
        '
        'mskTelefoneGeral
        '
        Me.mskTelefoneGeral.Location = New System.Drawing.Point(6, 162)
        Me.mskTelefoneGeral.Mask = "(99) 0000-0000"
        Me.mskTelefoneGeral.Name = "mskTelefoneGeral"
        Me.mskTelefoneGeral.Size = New System.Drawing.Size(106, 20)
        Me.mskTelefoneGeral.TabIndex = 22
        '
        'lblcodibge
        '
        Me.lblcodibge.BackColor = System.Drawing.Color.Transparent
        Me.lblcodibge.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcodibge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodibge.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblcodibge.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblcodibge.ImageKey = "(none)"
        Me.lblcodibge.ImageList = Me.ImgLstBandeiras
        Me.lblcodibge.Location = New System.Drawing.Point(637, 262)
        Me.lblcodibge.Name = "lblcodibge"
        Me.lblcodibge.Size = New System.Drawing.Size(60, 13)
        Me.lblcodibge.TabIndex = 47
        Me.lblcodibge.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImgLstBandeiras
        '
        Me.ImgLstBandeiras.ImageStream = CType(resources.GetObject("ImgLstBandeiras.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLstBandeiras.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgLstBandeiras.Images.SetKeyName(0, "acre.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(1, "alagoas.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(2, "amapa.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(3, "amazonas.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(4, "bahia.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(5, "ceara.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(6, "goias.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(7, "maranhao.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(8, "mato_grosso.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(9, "mato_grosso_do_sul.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(10, "minas_gerais.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(11, "para.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(12, "paraiba.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(13, "parana.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(14, "pernambuco.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(15, "piaui.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(16, "rio_de_janeiro.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(17, "rio_grande_do_norte.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(18, "rio_grande_do_sul.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(19, "rondonia.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(20, "roraima.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(21, "santa_catarina.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(22, "sao_paulo.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(23, "tocantins.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(24, "tondonia.gif")
        '
        'btnLog
        '
        Me.btnLog.ImageKey = "Private.ico"
        Me.btnLog.ImageList = Me.ImageList1
        Me.btnLog.Location = New System.Drawing.Point(677, 6)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(22, 20)
        Me.btnLog.TabIndex = 9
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
        Me.ImageList1.Images.SetKeyName(3, "Private.ico")
        '
        'chkTransportadora
        '
        Me.chkTransportadora.AutoSize = True
        Me.chkTransportadora.Location = New System.Drawing.Point(605, 165)
        Me.chkTransportadora.Name = "chkTransportadora"
        Me.chkTransportadora.Size = New System.Drawing.Size(98, 17)
        Me.chkTransportadora.TabIndex = 27
        Me.chkTransportadora.Text = "Transportadora"
        Me.chkTransportadora.UseVisualStyleBackColor = True
        '
        'btnHoje
        '
        Me.btnHoje.Image = My.Resources.Resources.calendario_16
        Me.btnHoje.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHoje.Location = New System.Drawing.Point(80, 315)
        Me.btnHoje.Name = "btnHoje"
        Me.btnHoje.Size = New System.Drawing.Size(58, 23)
        Me.btnHoje.TabIndex = 50
        Me.btnHoje.TabStop = False
        Me.btnHoje.Text = "Hoje"
        Me.btnHoje.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHoje.UseVisualStyleBackColor = True
        '
        'btnPesquisaPessoa
        '
        Me.btnPesquisaPessoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesquisaPessoa.ImageKey = "procurar_24x24.png"
        Me.btnPesquisaPessoa.ImageList = Me.ImageList1
        Me.btnPesquisaPessoa.Location = New System.Drawing.Point(100, 31)
        Me.btnPesquisaPessoa.Name = "btnPesquisaPessoa"
        Me.btnPesquisaPessoa.Size = New System.Drawing.Size(25, 22)
        Me.btnPesquisaPessoa.TabIndex = 3
        Me.btnPesquisaPessoa.TabStop = False
        Me.btnPesquisaPessoa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPesquisaPessoa.UseVisualStyleBackColor = True
        '
        'txtObservacao
        '
        Me.txtObservacao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObservacao.Location = New System.Drawing.Point(6, 358)
        Me.txtObservacao.Multiline = True
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtObservacao.Size = New System.Drawing.Size(693, 39)
        Me.txtObservacao.TabIndex = 58
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 342)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 13)
        Me.Label13.TabIndex = 57
        Me.Label13.Text = "Observações:"
        '
        'txtInscricaoMunicipal
        '
        Me.txtInscricaoMunicipal.Location = New System.Drawing.Point(581, 120)
        Me.txtInscricaoMunicipal.MaxLength = 15
        Me.txtInscricaoMunicipal.Name = "txtInscricaoMunicipal"
        Me.txtInscricaoMunicipal.Size = New System.Drawing.Size(115, 20)
        Me.txtInscricaoMunicipal.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(578, 104)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(101, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "Inscrição Municipal:"
        '
        'txtMotivoBloqueio
        '
        Me.txtMotivoBloqueio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMotivoBloqueio.Location = New System.Drawing.Point(383, 318)
        Me.txtMotivoBloqueio.MaxLength = 70
        Me.txtMotivoBloqueio.Name = "txtMotivoBloqueio"
        Me.txtMotivoBloqueio.Size = New System.Drawing.Size(316, 20)
        Me.txtMotivoBloqueio.TabIndex = 56
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(380, 297)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(42, 13)
        Me.Label95.TabIndex = 55
        Me.Label95.Text = "Motivo:"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(300, 301)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(33, 13)
        Me.Label94.TabIndex = 53
        Me.Label94.Text = "Data:"
        '
        'mskDataBloqueio
        '
        Me.mskDataBloqueio.Location = New System.Drawing.Point(300, 318)
        Me.mskDataBloqueio.Mask = "00/00/0000"
        Me.mskDataBloqueio.Name = "mskDataBloqueio"
        Me.mskDataBloqueio.Size = New System.Drawing.Size(80, 20)
        Me.mskDataBloqueio.TabIndex = 54
        Me.mskDataBloqueio.ValidatingType = GetType(Date)
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(141, 301)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(118, 13)
        Me.Label92.TabIndex = 51
        Me.Label92.Text = "Status do cadastro:"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"1 – Ativo", "2 – Inativo", "3 – Bloqueado"})
        Me.cboStatus.Location = New System.Drawing.Point(144, 317)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(150, 21)
        Me.cboStatus.TabIndex = 52
        '
        'cboCidadeC
        '
        Me.cboCidadeC.FormattingEnabled = True
        Me.cboCidadeC.Location = New System.Drawing.Point(465, 278)
        Me.cboCidadeC.Name = "cboCidadeC"
        Me.cboCidadeC.Size = New System.Drawing.Size(234, 21)
        Me.cboCidadeC.Sorted = True
        Me.cboCidadeC.TabIndex = 46
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(462, 263)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(43, 13)
        Me.Label98.TabIndex = 45
        Me.Label98.Text = "Cidade:"
        '
        'lblEstadoC
        '
        Me.lblEstadoC.BackColor = System.Drawing.Color.Transparent
        Me.lblEstadoC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEstadoC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstadoC.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblEstadoC.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblEstadoC.ImageKey = "(none)"
        Me.lblEstadoC.ImageList = Me.ImgLstBandeiras
        Me.lblEstadoC.Location = New System.Drawing.Point(301, 277)
        Me.lblEstadoC.Name = "lblEstadoC"
        Me.lblEstadoC.Size = New System.Drawing.Size(158, 20)
        Me.lblEstadoC.TabIndex = 44
        Me.lblEstadoC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(237, 262)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "UF"
        '
        'cboUFC
        '
        Me.cboUFC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUFC.FormattingEnabled = True
        Me.cboUFC.Location = New System.Drawing.Point(240, 277)
        Me.cboUFC.MaxLength = 2
        Me.cboUFC.Name = "cboUFC"
        Me.cboUFC.Size = New System.Drawing.Size(55, 21)
        Me.cboUFC.Sorted = True
        Me.cboUFC.TabIndex = 43
        '
        'txtComplementoC
        '
        Me.txtComplementoC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtComplementoC.Location = New System.Drawing.Point(83, 278)
        Me.txtComplementoC.Name = "txtComplementoC"
        Me.txtComplementoC.Size = New System.Drawing.Size(151, 20)
        Me.txtComplementoC.TabIndex = 41
        '
        'txtNumeroC
        '
        Me.txtNumeroC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNumeroC.Location = New System.Drawing.Point(6, 278)
        Me.txtNumeroC.Name = "txtNumeroC"
        Me.txtNumeroC.Size = New System.Drawing.Size(66, 20)
        Me.txtNumeroC.TabIndex = 39
        '
        'txtLogradouroC
        '
        Me.txtLogradouroC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLogradouroC.Location = New System.Drawing.Point(375, 240)
        Me.txtLogradouroC.Name = "txtLogradouroC"
        Me.txtLogradouroC.Size = New System.Drawing.Size(324, 20)
        Me.txtLogradouroC.TabIndex = 37
        '
        'txtBairroC
        '
        Me.txtBairroC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBairroC.Location = New System.Drawing.Point(83, 240)
        Me.txtBairroC.Name = "txtBairroC"
        Me.txtBairroC.Size = New System.Drawing.Size(286, 20)
        Me.txtBairroC.TabIndex = 35
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(80, 263)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(154, 13)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Complemento (Apto, sala, etc.):"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 263)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 13)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "Nº:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(372, 225)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "Logradouro:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(80, 225)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Bairro:"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(6, 225)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(28, 13)
        Me.Label49.TabIndex = 32
        Me.Label49.Text = "CEP"
        '
        'mskCEPC
        '
        Me.mskCEPC.Location = New System.Drawing.Point(6, 240)
        Me.mskCEPC.Mask = "99,999-999"
        Me.mskCEPC.Name = "mskCEPC"
        Me.mskCEPC.Size = New System.Drawing.Size(68, 20)
        Me.mskCEPC.TabIndex = 33
        Me.mskCEPC.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblCodRamoAtuacao
        '
        Me.lblCodRamoAtuacao.BackColor = System.Drawing.Color.Transparent
        Me.lblCodRamoAtuacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodRamoAtuacao.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodRamoAtuacao.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodRamoAtuacao.ImageKey = "(none)"
        Me.lblCodRamoAtuacao.Location = New System.Drawing.Point(607, 9)
        Me.lblCodRamoAtuacao.Name = "lblCodRamoAtuacao"
        Me.lblCodRamoAtuacao.Size = New System.Drawing.Size(42, 20)
        Me.lblCodRamoAtuacao.TabIndex = 8
        Me.lblCodRamoAtuacao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdAdd
        '
        Me.cmdAdd.Image = CType(resources.GetObject("cmdAdd.Image"), System.Drawing.Image)
        Me.cmdAdd.Location = New System.Drawing.Point(77, 32)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(22, 20)
        Me.cmdAdd.TabIndex = 2
        Me.cmdAdd.TabStop = False
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(6, 301)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(107, 13)
        Me.Label97.TabIndex = 48
        Me.Label97.Text = "Data atualização:"
        '
        'mskDataAtuCadastral
        '
        Me.mskDataAtuCadastral.Location = New System.Drawing.Point(6, 317)
        Me.mskDataAtuCadastral.Mask = "00/00/0000"
        Me.mskDataAtuCadastral.Name = "mskDataAtuCadastral"
        Me.mskDataAtuCadastral.Size = New System.Drawing.Size(71, 20)
        Me.mskDataAtuCadastral.TabIndex = 49
        Me.mskDataAtuCadastral.ValidatingType = GetType(Date)
        '
        'txtInscricaoEstadual
        '
        Me.txtInscricaoEstadual.Location = New System.Drawing.Point(414, 120)
        Me.txtInscricaoEstadual.MaxLength = 15
        Me.txtInscricaoEstadual.Name = "txtInscricaoEstadual"
        Me.txtInscricaoEstadual.Size = New System.Drawing.Size(159, 20)
        Me.txtInscricaoEstadual.TabIndex = 18
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(411, 104)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(118, 13)
        Me.Label47.TabIndex = 17
        Me.Label47.Text = "RG/Inscrição Estadual:"
        '
        'txtNomeFantasia
        '
        Me.txtNomeFantasia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomeFantasia.Location = New System.Drawing.Point(6, 120)
        Me.txtNomeFantasia.MaxLength = 70
        Me.txtNomeFantasia.Name = "txtNomeFantasia"
        Me.txtNomeFantasia.Size = New System.Drawing.Size(396, 20)
        Me.txtNomeFantasia.TabIndex = 16
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(6, 101)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(93, 13)
        Me.Label46.TabIndex = 15
        Me.Label46.Text = "Nome de fantasia:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(310, 13)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(95, 13)
        Me.Label45.TabIndex = 6
        Me.Label45.Text = "Ramo de atuação:"
        '
        'cboCodRamoAtuacao
        '
        Me.cboCodRamoAtuacao.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboCodRamoAtuacao.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCodRamoAtuacao.FormattingEnabled = True
        Me.cboCodRamoAtuacao.Location = New System.Drawing.Point(310, 32)
        Me.cboCodRamoAtuacao.Name = "cboCodRamoAtuacao"
        Me.cboCodRamoAtuacao.Size = New System.Drawing.Size(389, 21)
        Me.cboCodRamoAtuacao.TabIndex = 7
        '
        'mskCPF
        '
        Me.mskCPF.Location = New System.Drawing.Point(514, 78)
        Me.mskCPF.Mask = "999,999,999-99"
        Me.mskCPF.Name = "mskCPF"
        Me.mskCPF.Size = New System.Drawing.Size(85, 20)
        Me.mskCPF.TabIndex = 13
        Me.mskCPF.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCPF.Visible = False
        '
        'mskCNPJ
        '
        Me.mskCNPJ.Location = New System.Drawing.Point(514, 78)
        Me.mskCNPJ.Mask = "99,999,999/9999-99"
        Me.mskCNPJ.Name = "mskCNPJ"
        Me.mskCNPJ.Size = New System.Drawing.Size(115, 20)
        Me.mskCNPJ.TabIndex = 14
        Me.mskCNPJ.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txtEnderecoWeb
        '
        Me.txtEnderecoWeb.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEnderecoWeb.Location = New System.Drawing.Point(310, 202)
        Me.txtEnderecoWeb.MaxLength = 40
        Me.txtEnderecoWeb.Name = "txtEnderecoWeb"
        Me.txtEnderecoWeb.Size = New System.Drawing.Size(389, 20)
        Me.txtEnderecoWeb.TabIndex = 31
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(307, 186)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(28, 13)
        Me.Label44.TabIndex = 30
        Me.Label44.Text = "Site:"
        '
        'txtEmailGeral
        '
        Me.txtEmailGeral.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEmailGeral.Location = New System.Drawing.Point(6, 202)
        Me.txtEmailGeral.MaxLength = 80
        Me.txtEmailGeral.Name = "txtEmailGeral"
        Me.txtEmailGeral.Size = New System.Drawing.Size(287, 20)
        Me.txtEmailGeral.TabIndex = 29
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(6, 186)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(38, 13)
        Me.Label43.TabIndex = 28
        Me.Label43.Text = "E-mail:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(310, 149)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(42, 13)
        Me.Label42.TabIndex = 25
        Me.Label42.Text = "Celular:"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(128, 147)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(27, 13)
        Me.Label41.TabIndex = 23
        Me.Label41.Text = "Fax:"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(6, 147)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(85, 13)
        Me.Label64.TabIndex = 21
        Me.Label64.Text = "Telefone fixo:"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(511, 59)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(71, 13)
        Me.Label66.TabIndex = 12
        Me.Label66.Text = "CPF/CNPJ:"
        '
        'txtNomeRazao
        '
        Me.txtNomeRazao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomeRazao.Location = New System.Drawing.Point(6, 78)
        Me.txtNomeRazao.MaxLength = 70
        Me.txtNomeRazao.Name = "txtNomeRazao"
        Me.txtNomeRazao.Size = New System.Drawing.Size(498, 20)
        Me.txtNomeRazao.TabIndex = 11
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(6, 59)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(124, 13)
        Me.Label67.TabIndex = 10
        Me.Label67.Text = "Nome/Razão Social:"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(127, 11)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(112, 13)
        Me.Label68.TabIndex = 4
        Me.Label68.Text = "Natureza Jurídica:"
        '
        'cboNaturezaJuridica
        '
        Me.cboNaturezaJuridica.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNaturezaJuridica.FormattingEnabled = True
        Me.cboNaturezaJuridica.Items.AddRange(New Object() {"1 – Pessoa Jurídica", "2 – Pessoa Física"})
        Me.cboNaturezaJuridica.Location = New System.Drawing.Point(130, 32)
        Me.cboNaturezaJuridica.Name = "cboNaturezaJuridica"
        Me.cboNaturezaJuridica.Size = New System.Drawing.Size(174, 21)
        Me.cboNaturezaJuridica.TabIndex = 5
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(6, 13)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(105, 13)
        Me.Label69.TabIndex = 0
        Me.Label69.Text = "Cód. Fornecedor:"
        '
        'txtCodFornecedor
        '
        Me.txtCodFornecedor.Location = New System.Drawing.Point(6, 32)
        Me.txtCodFornecedor.Name = "txtCodFornecedor"
        Me.txtCodFornecedor.Size = New System.Drawing.Size(67, 20)
        Me.txtCodFornecedor.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lblCodTransportadoraPref)
        Me.TabPage2.Controls.Add(Me.cboCodTransportadoraPref)
        Me.TabPage2.Controls.Add(Me.Label65)
        Me.TabPage2.Controls.Add(Me.msksuframa)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.lblNomeFornecedor)
        Me.TabPage2.Controls.Add(Me.lblCodcondicoespgto)
        Me.TabPage2.Controls.Add(Me.Label96)
        Me.TabPage2.Controls.Add(Me.cboCodcondicoespgto)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.mskJurosMedioAtraso)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.mskMultaMediaAtraso)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.Label75)
        Me.TabPage2.Controls.Add(Me.mskComissaoMediaConsig)
        Me.TabPage2.Controls.Add(Me.Label74)
        Me.TabPage2.Controls.Add(Me.mskPrazoMedioEntrega)
        Me.TabPage2.Controls.Add(Me.Label71)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(707, 403)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Contatos/Outros:"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lblCodTransportadoraPref
        '
        Me.lblCodTransportadoraPref.BackColor = System.Drawing.Color.Transparent
        Me.lblCodTransportadoraPref.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodTransportadoraPref.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodTransportadoraPref.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodTransportadoraPref.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodTransportadoraPref.ImageKey = "(none)"
        Me.lblCodTransportadoraPref.Location = New System.Drawing.Point(328, 34)
        Me.lblCodTransportadoraPref.Name = "lblCodTransportadoraPref"
        Me.lblCodTransportadoraPref.Size = New System.Drawing.Size(33, 14)
        Me.lblCodTransportadoraPref.TabIndex = 53
        Me.lblCodTransportadoraPref.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCodTransportadoraPref
        '
        Me.cboCodTransportadoraPref.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCodTransportadoraPref.FormattingEnabled = True
        Me.cboCodTransportadoraPref.ItemHeight = 13
        Me.cboCodTransportadoraPref.Location = New System.Drawing.Point(9, 50)
        Me.cboCodTransportadoraPref.Name = "cboCodTransportadoraPref"
        Me.cboCodTransportadoraPref.Size = New System.Drawing.Size(352, 21)
        Me.cboCodTransportadoraPref.TabIndex = 52
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(554, 86)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(108, 13)
        Me.Label65.TabIndex = 102
        Me.Label65.Text = "Inscrição SUFRAMA:"
        '
        'msksuframa
        '
        Me.msksuframa.Location = New System.Drawing.Point(557, 102)
        Me.msksuframa.Mask = "999999999"
        Me.msksuframa.Name = "msksuframa"
        Me.msksuframa.Size = New System.Drawing.Size(105, 20)
        Me.msksuframa.TabIndex = 101
        Me.msksuframa.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.lblCodFornecedorContato)
        Me.GroupBox3.Controls.Add(Me.txtApelido)
        Me.GroupBox3.Controls.Add(Me.Label93)
        Me.GroupBox3.Controls.Add(Me.dgvContatos)
        Me.GroupBox3.Controls.Add(Me.Button3)
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Controls.Add(Me.txtEmailTbCont)
        Me.GroupBox3.Controls.Add(Me.Label87)
        Me.GroupBox3.Controls.Add(Me.txtTelefoneTbCont)
        Me.GroupBox3.Controls.Add(Me.Label88)
        Me.GroupBox3.Controls.Add(Me.txtCargoTbCont)
        Me.GroupBox3.Controls.Add(Me.Label89)
        Me.GroupBox3.Controls.Add(Me.TxtDepartamentoTbCont)
        Me.GroupBox3.Controls.Add(Me.Label90)
        Me.GroupBox3.Controls.Add(Me.txtNomeContatoTbCont)
        Me.GroupBox3.Controls.Add(Me.Label91)
        Me.GroupBox3.Controls.Add(Me.txtCodTransportadoraPref)
        Me.GroupBox3.Controls.Add(Me.lblNomeTransportadora)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 125)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(695, 272)
        Me.GroupBox3.TabIndex = 69
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Contatos:"
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(344, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(22, 20)
        Me.Button1.TabIndex = 91
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblCodFornecedorContato
        '
        Me.lblCodFornecedorContato.BackColor = System.Drawing.Color.Transparent
        Me.lblCodFornecedorContato.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodFornecedorContato.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodFornecedorContato.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodFornecedorContato.ImageKey = "(none)"
        Me.lblCodFornecedorContato.Location = New System.Drawing.Point(647, 8)
        Me.lblCodFornecedorContato.Name = "lblCodFornecedorContato"
        Me.lblCodFornecedorContato.Size = New System.Drawing.Size(33, 20)
        Me.lblCodFornecedorContato.TabIndex = 90
        Me.lblCodFornecedorContato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtApelido
        '
        Me.txtApelido.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtApelido.Location = New System.Drawing.Point(8, 110)
        Me.txtApelido.MaxLength = 70
        Me.txtApelido.Name = "txtApelido"
        Me.txtApelido.Size = New System.Drawing.Size(356, 20)
        Me.txtApelido.TabIndex = 80
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(5, 94)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(45, 13)
        Me.Label93.TabIndex = 79
        Me.Label93.Text = "Apelido:"
        '
        'dgvContatos
        '
        Me.dgvContatos.AllowUserToAddRows = False
        Me.dgvContatos.AllowUserToDeleteRows = False
        Me.dgvContatos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvContatos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvContatos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvContatos.ColumnHeadersHeight = 20
        Me.dgvContatos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvContatos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodFornecedorContato, Me.NomeFornecedorCont, Me.DepartamentoCont, Me.TelefoneCont, Me.CargoCont, Me.EmailCont, Me.Apelido})
        Me.dgvContatos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvContatos.Location = New System.Drawing.Point(6, 136)
        Me.dgvContatos.Name = "dgvContatos"
        Me.dgvContatos.RowHeadersWidth = 20
        Me.dgvContatos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvContatos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvContatos.Size = New System.Drawing.Size(674, 130)
        Me.dgvContatos.TabIndex = 83
        '
        'CodFornecedorContato
        '
        Me.CodFornecedorContato.HeaderText = "Código"
        Me.CodFornecedorContato.Name = "CodFornecedorContato"
        Me.CodFornecedorContato.Visible = False
        Me.CodFornecedorContato.Width = 65
        '
        'NomeFornecedorCont
        '
        Me.NomeFornecedorCont.HeaderText = "Nome Contato"
        Me.NomeFornecedorCont.Name = "NomeFornecedorCont"
        '
        'DepartamentoCont
        '
        Me.DepartamentoCont.HeaderText = "Departamento"
        Me.DepartamentoCont.Name = "DepartamentoCont"
        Me.DepartamentoCont.Width = 99
        '
        'TelefoneCont
        '
        Me.TelefoneCont.HeaderText = "Telefone"
        Me.TelefoneCont.Name = "TelefoneCont"
        Me.TelefoneCont.Width = 74
        '
        'CargoCont
        '
        Me.CargoCont.HeaderText = "Cargo"
        Me.CargoCont.Name = "CargoCont"
        Me.CargoCont.Width = 60
        '
        'EmailCont
        '
        Me.EmailCont.HeaderText = "E-mail"
        Me.EmailCont.Name = "EmailCont"
        Me.EmailCont.Width = 60
        '
        'Apelido
        '
        Me.Apelido.HeaderText = "Apelido"
        Me.Apelido.Name = "Apelido"
        Me.Apelido.Width = 67
        '
        'Button3
        '
        Me.Button3.Image = My.Resources.Resources.recycle_bin_24
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(605, 104)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 26)
        Me.Button3.TabIndex = 82
        Me.Button3.Text = "Remover"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Image = My.Resources.Resources.salvar_24
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.Location = New System.Drawing.Point(524, 105)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 26)
        Me.Button4.TabIndex = 81
        Me.Button4.Text = "Gravar"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.UseVisualStyleBackColor = True
        '
        'txtEmailTbCont
        '
        Me.txtEmailTbCont.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEmailTbCont.Location = New System.Drawing.Point(373, 68)
        Me.txtEmailTbCont.MaxLength = 80
        Me.txtEmailTbCont.Name = "txtEmailTbCont"
        Me.txtEmailTbCont.Size = New System.Drawing.Size(307, 20)
        Me.txtEmailTbCont.TabIndex = 78
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(370, 52)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(38, 13)
        Me.Label87.TabIndex = 77
        Me.Label87.Text = "E-mail:"
        '
        'txtTelefoneTbCont
        '
        Me.txtTelefoneTbCont.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTelefoneTbCont.Location = New System.Drawing.Point(191, 67)
        Me.txtTelefoneTbCont.MaxLength = 70
        Me.txtTelefoneTbCont.Name = "txtTelefoneTbCont"
        Me.txtTelefoneTbCont.Size = New System.Drawing.Size(173, 20)
        Me.txtTelefoneTbCont.TabIndex = 76
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(188, 51)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(52, 13)
        Me.Label88.TabIndex = 75
        Me.Label88.Text = "Telefone:"
        '
        'txtCargoTbCont
        '
        Me.txtCargoTbCont.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCargoTbCont.Location = New System.Drawing.Point(8, 67)
        Me.txtCargoTbCont.MaxLength = 70
        Me.txtCargoTbCont.Name = "txtCargoTbCont"
        Me.txtCargoTbCont.Size = New System.Drawing.Size(177, 20)
        Me.txtCargoTbCont.TabIndex = 74
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(5, 51)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(38, 13)
        Me.Label89.TabIndex = 73
        Me.Label89.Text = "Cargo:"
        '
        'TxtDepartamentoTbCont
        '
        Me.TxtDepartamentoTbCont.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDepartamentoTbCont.Location = New System.Drawing.Point(373, 28)
        Me.TxtDepartamentoTbCont.MaxLength = 70
        Me.TxtDepartamentoTbCont.Name = "TxtDepartamentoTbCont"
        Me.TxtDepartamentoTbCont.Size = New System.Drawing.Size(307, 20)
        Me.TxtDepartamentoTbCont.TabIndex = 73
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(370, 12)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(77, 13)
        Me.Label90.TabIndex = 72
        Me.Label90.Text = "Departamento:"
        '
        'txtNomeContatoTbCont
        '
        Me.txtNomeContatoTbCont.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomeContatoTbCont.Location = New System.Drawing.Point(8, 28)
        Me.txtNomeContatoTbCont.MaxLength = 70
        Me.txtNomeContatoTbCont.Name = "txtNomeContatoTbCont"
        Me.txtNomeContatoTbCont.Size = New System.Drawing.Size(356, 20)
        Me.txtNomeContatoTbCont.TabIndex = 71
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(5, 12)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(77, 13)
        Me.Label91.TabIndex = 70
        Me.Label91.Text = "Nome contato:"
        '
        'txtCodTransportadoraPref
        '
        Me.txtCodTransportadoraPref.Location = New System.Drawing.Point(383, 91)
        Me.txtCodTransportadoraPref.MaxLength = 4
        Me.txtCodTransportadoraPref.Name = "txtCodTransportadoraPref"
        Me.txtCodTransportadoraPref.Size = New System.Drawing.Size(25, 20)
        Me.txtCodTransportadoraPref.TabIndex = 52
        Me.txtCodTransportadoraPref.Visible = False
        '
        'lblNomeTransportadora
        '
        Me.lblNomeTransportadora.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNomeTransportadora.Location = New System.Drawing.Point(414, 94)
        Me.lblNomeTransportadora.Name = "lblNomeTransportadora"
        Me.lblNomeTransportadora.Size = New System.Drawing.Size(79, 20)
        Me.lblNomeTransportadora.TabIndex = 53
        Me.lblNomeTransportadora.Text = "NOME TRANSPORTADORA - TELEFONE"
        Me.lblNomeTransportadora.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNomeTransportadora.Visible = False
        '
        'lblNomeFornecedor
        '
        Me.lblNomeFornecedor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNomeFornecedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeFornecedor.ForeColor = System.Drawing.Color.Green
        Me.lblNomeFornecedor.Location = New System.Drawing.Point(4, 9)
        Me.lblNomeFornecedor.Name = "lblNomeFornecedor"
        Me.lblNomeFornecedor.Size = New System.Drawing.Size(695, 22)
        Me.lblNomeFornecedor.TabIndex = 50
        Me.lblNomeFornecedor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCodcondicoespgto
        '
        Me.lblCodcondicoespgto.BackColor = System.Drawing.Color.Transparent
        Me.lblCodcondicoespgto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodcondicoespgto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodcondicoespgto.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodcondicoespgto.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodcondicoespgto.ImageKey = "(none)"
        Me.lblCodcondicoespgto.Location = New System.Drawing.Point(512, 83)
        Me.lblCodcondicoespgto.Name = "lblCodcondicoespgto"
        Me.lblCodcondicoespgto.Size = New System.Drawing.Size(33, 14)
        Me.lblCodcondicoespgto.TabIndex = 68
        Me.lblCodcondicoespgto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(204, 82)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(184, 13)
        Me.Label96.TabIndex = 66
        Me.Label96.Text = "Condição de pagamento preferencial:"
        '
        'cboCodcondicoespgto
        '
        Me.cboCodcondicoespgto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCodcondicoespgto.FormattingEnabled = True
        Me.cboCodcondicoespgto.Location = New System.Drawing.Point(207, 99)
        Me.cboCodcondicoespgto.Name = "cboCodcondicoespgto"
        Me.cboCodcondicoespgto.Size = New System.Drawing.Size(338, 21)
        Me.cboCodcondicoespgto.TabIndex = 67
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(167, 102)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 13)
        Me.Label11.TabIndex = 65
        Me.Label11.Text = "(%)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(69, 102)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(21, 13)
        Me.Label10.TabIndex = 62
        Me.Label10.Text = "(%)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(102, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 13)
        Me.Label8.TabIndex = 63
        Me.Label8.Text = "Média juros atraso:"
        '
        'mskJurosMedioAtraso
        '
        Me.mskJurosMedioAtraso.Location = New System.Drawing.Point(105, 98)
        Me.mskJurosMedioAtraso.Name = "mskJurosMedioAtraso"
        Me.mskJurosMedioAtraso.Size = New System.Drawing.Size(56, 20)
        Me.mskJurosMedioAtraso.TabIndex = 64
        Me.mskJurosMedioAtraso.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 82)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(99, 13)
        Me.Label9.TabIndex = 60
        Me.Label9.Text = "Média multa atraso:"
        '
        'mskMultaMediaAtraso
        '
        Me.mskMultaMediaAtraso.Location = New System.Drawing.Point(9, 98)
        Me.mskMultaMediaAtraso.Name = "mskMultaMediaAtraso"
        Me.mskMultaMediaAtraso.Size = New System.Drawing.Size(54, 20)
        Me.mskMultaMediaAtraso.TabIndex = 61
        Me.mskMultaMediaAtraso.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(652, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 13)
        Me.Label7.TabIndex = 59
        Me.Label7.Text = "(%)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(519, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 13)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "dias"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(554, 35)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(150, 13)
        Me.Label75.TabIndex = 57
        Me.Label75.Text = "Comissão média consignação:"
        '
        'mskComissaoMediaConsig
        '
        Me.mskComissaoMediaConsig.Location = New System.Drawing.Point(557, 51)
        Me.mskComissaoMediaConsig.Name = "mskComissaoMediaConsig"
        Me.mskComissaoMediaConsig.Size = New System.Drawing.Size(89, 20)
        Me.mskComissaoMediaConsig.TabIndex = 58
        Me.mskComissaoMediaConsig.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(449, 35)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(107, 13)
        Me.Label74.TabIndex = 54
        Me.Label74.Text = "Prazo médio entrega:"
        '
        'mskPrazoMedioEntrega
        '
        Me.mskPrazoMedioEntrega.Location = New System.Drawing.Point(452, 51)
        Me.mskPrazoMedioEntrega.Name = "mskPrazoMedioEntrega"
        Me.mskPrazoMedioEntrega.Size = New System.Drawing.Size(61, 20)
        Me.mskPrazoMedioEntrega.TabIndex = 55
        Me.mskPrazoMedioEntrega.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(6, 35)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(140, 13)
        Me.Label71.TabIndex = 51
        Me.Label71.Text = "Transportadora preferencial:"
        '
        'btnSair
        '
        Me.btnSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSair.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.ImageKey = "Shutdown.ico"
        Me.btnSair.ImageList = Me.ImageList2
        Me.btnSair.Location = New System.Drawing.Point(684, 467)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(62, 51)
        Me.btnSair.TabIndex = 3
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
        Me.GroupBox2.Location = New System.Drawing.Point(24, 451)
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
        Me.cmdPesquisar.Location = New System.Drawing.Point(274, 12)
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
        Me.cmdExcluir.Location = New System.Drawing.Point(140, 12)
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
        Me.cmdCancelar.Location = New System.Drawing.Point(207, 12)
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
        Me.cmdAlterar.Location = New System.Drawing.Point(73, 12)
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
        'cmdImprimir
        '
        Me.cmdImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdImprimir.ImageKey = "imprimir1.png"
        Me.cmdImprimir.ImageList = Me.ImageList2
        Me.cmdImprimir.Location = New System.Drawing.Point(610, 467)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.Size = New System.Drawing.Size(62, 51)
        Me.cmdImprimir.TabIndex = 2
        Me.cmdImprimir.TabStop = False
        Me.cmdImprimir.Text = "Imprimir"
        Me.cmdImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdImprimir.UseVisualStyleBackColor = True
        Me.cmdImprimir.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'frmFornecedores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnSair
        Me.ClientSize = New System.Drawing.Size(754, 525)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdImprimir)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmFornecedores"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Fornecedores"
        Me.GroupBox1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dgvContatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
