<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConsultaPessoas
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConsultaPessoas))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblFantasia = New System.Windows.Forms.Label()
        Me.lblTabela = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblInscricaoEstadual = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.lblTelefone = New System.Windows.Forms.Label()
        Me.lblUf = New System.Windows.Forms.Label()
        Me.lblCidade = New System.Windows.Forms.Label()
        Me.lblCep = New System.Windows.Forms.Label()
        Me.lblbairro = New System.Windows.Forms.Label()
        Me.lblEndereco = New System.Windows.Forms.Label()
        Me.lblCpfCnpj = New System.Windows.Forms.Label()
        Me.lblNomeRazao = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.btnPesquisaPessoa = New System.Windows.Forms.Button()
        Me.txtPesquisaPessoa = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.dtvPessoas = New System.Windows.Forms.DataGridView()
        Me.pbConsulta = New System.Windows.Forms.ProgressBar()
        Me.lblQtd = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnProximo = New System.Windows.Forms.Button()
        Me.btnAnterior = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mskRegistrosPorPagina = New System.Windows.Forms.MaskedTextBox()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dtvPessoas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSair
        '
        Me.btnSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSair.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSair.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.ImageKey = "Shutdown_24x24.png"
        Me.btnSair.ImageList = Me.ImageList1
        Me.btnSair.Location = New System.Drawing.Point(903, 336)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(57, 26)
        Me.btnSair.TabIndex = 11
        Me.btnSair.Text = "Sai&r"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "procurar_24x24.png")
        Me.ImageList1.Images.SetKeyName(1, "check_24x24.png")
        Me.ImageList1.Images.SetKeyName(2, "Shutdown_24x24.png")
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.ImageKey = "check_24x24.png"
        Me.cmdOk.ImageList = Me.ImageList1
        Me.cmdOk.Location = New System.Drawing.Point(809, 336)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(89, 26)
        Me.cmdOk.TabIndex = 10
        Me.cmdOk.Text = "&Selecionar"
        Me.cmdOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.lblFantasia)
        Me.GroupBox2.Controls.Add(Me.lblTabela)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.lblInscricaoEstadual)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.lblEmail)
        Me.GroupBox2.Controls.Add(Me.lblTelefone)
        Me.GroupBox2.Controls.Add(Me.lblUf)
        Me.GroupBox2.Controls.Add(Me.lblCidade)
        Me.GroupBox2.Controls.Add(Me.lblCep)
        Me.GroupBox2.Controls.Add(Me.lblbairro)
        Me.GroupBox2.Controls.Add(Me.lblEndereco)
        Me.GroupBox2.Controls.Add(Me.lblCpfCnpj)
        Me.GroupBox2.Controls.Add(Me.lblNomeRazao)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Location = New System.Drawing.Point(659, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(298, 277)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        '
        'lblFantasia
        '
        Me.lblFantasia.BackColor = System.Drawing.Color.Transparent
        Me.lblFantasia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFantasia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFantasia.ForeColor = System.Drawing.Color.Black
        Me.lblFantasia.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblFantasia.ImageKey = "(none)"
        Me.lblFantasia.Location = New System.Drawing.Point(4, 70)
        Me.lblFantasia.Name = "lblFantasia"
        Me.lblFantasia.Size = New System.Drawing.Size(282, 17)
        Me.lblFantasia.TabIndex = 147
        Me.lblFantasia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTabela
        '
        Me.lblTabela.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTabela.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabela.Location = New System.Drawing.Point(244, 10)
        Me.lblTabela.Name = "lblTabela"
        Me.lblTabela.Size = New System.Drawing.Size(42, 19)
        Me.lblTabela.TabIndex = 148
        Me.lblTabela.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 146
        Me.Label5.Text = "Nome Fantasia:"
        '
        'lblInscricaoEstadual
        '
        Me.lblInscricaoEstadual.BackColor = System.Drawing.Color.Transparent
        Me.lblInscricaoEstadual.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInscricaoEstadual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInscricaoEstadual.ForeColor = System.Drawing.Color.Black
        Me.lblInscricaoEstadual.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblInscricaoEstadual.ImageKey = "(none)"
        Me.lblInscricaoEstadual.Location = New System.Drawing.Point(205, 108)
        Me.lblInscricaoEstadual.Name = "lblInscricaoEstadual"
        Me.lblInscricaoEstadual.Size = New System.Drawing.Size(82, 17)
        Me.lblInscricaoEstadual.TabIndex = 145
        Me.lblInscricaoEstadual.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(205, 92)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(63, 13)
        Me.Label32.TabIndex = 144
        Me.Label32.Text = "Insc.Estad.:"
        '
        'lblEmail
        '
        Me.lblEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblEmail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.ForeColor = System.Drawing.Color.Black
        Me.lblEmail.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblEmail.ImageKey = "(none)"
        Me.lblEmail.Location = New System.Drawing.Point(5, 252)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(282, 17)
        Me.lblEmail.TabIndex = 143
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTelefone
        '
        Me.lblTelefone.BackColor = System.Drawing.Color.Transparent
        Me.lblTelefone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTelefone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelefone.ForeColor = System.Drawing.Color.Black
        Me.lblTelefone.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblTelefone.ImageKey = "(none)"
        Me.lblTelefone.Location = New System.Drawing.Point(201, 213)
        Me.lblTelefone.Name = "lblTelefone"
        Me.lblTelefone.Size = New System.Drawing.Size(86, 17)
        Me.lblTelefone.TabIndex = 142
        Me.lblTelefone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUf
        '
        Me.lblUf.BackColor = System.Drawing.Color.Transparent
        Me.lblUf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUf.ForeColor = System.Drawing.Color.Black
        Me.lblUf.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblUf.ImageKey = "(none)"
        Me.lblUf.Location = New System.Drawing.Point(134, 216)
        Me.lblUf.Name = "lblUf"
        Me.lblUf.Size = New System.Drawing.Size(30, 17)
        Me.lblUf.TabIndex = 141
        Me.lblUf.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCidade
        '
        Me.lblCidade.BackColor = System.Drawing.Color.Transparent
        Me.lblCidade.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCidade.ForeColor = System.Drawing.Color.Black
        Me.lblCidade.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCidade.ImageKey = "(none)"
        Me.lblCidade.Location = New System.Drawing.Point(5, 216)
        Me.lblCidade.Name = "lblCidade"
        Me.lblCidade.Size = New System.Drawing.Size(109, 17)
        Me.lblCidade.TabIndex = 140
        Me.lblCidade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCep
        '
        Me.lblCep.BackColor = System.Drawing.Color.Transparent
        Me.lblCep.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCep.ForeColor = System.Drawing.Color.Black
        Me.lblCep.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCep.ImageKey = "(none)"
        Me.lblCep.Location = New System.Drawing.Point(219, 180)
        Me.lblCep.Name = "lblCep"
        Me.lblCep.Size = New System.Drawing.Size(68, 17)
        Me.lblCep.TabIndex = 139
        Me.lblCep.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblbairro
        '
        Me.lblbairro.BackColor = System.Drawing.Color.Transparent
        Me.lblbairro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblbairro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbairro.ForeColor = System.Drawing.Color.Black
        Me.lblbairro.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblbairro.ImageKey = "(none)"
        Me.lblbairro.Location = New System.Drawing.Point(5, 180)
        Me.lblbairro.Name = "lblbairro"
        Me.lblbairro.Size = New System.Drawing.Size(196, 17)
        Me.lblbairro.TabIndex = 138
        Me.lblbairro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEndereco
        '
        Me.lblEndereco.BackColor = System.Drawing.Color.Transparent
        Me.lblEndereco.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEndereco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndereco.ForeColor = System.Drawing.Color.Black
        Me.lblEndereco.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblEndereco.ImageKey = "(none)"
        Me.lblEndereco.Location = New System.Drawing.Point(5, 144)
        Me.lblEndereco.Name = "lblEndereco"
        Me.lblEndereco.Size = New System.Drawing.Size(282, 20)
        Me.lblEndereco.TabIndex = 137
        Me.lblEndereco.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCpfCnpj
        '
        Me.lblCpfCnpj.BackColor = System.Drawing.Color.Transparent
        Me.lblCpfCnpj.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCpfCnpj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCpfCnpj.ForeColor = System.Drawing.Color.Black
        Me.lblCpfCnpj.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCpfCnpj.ImageKey = "(none)"
        Me.lblCpfCnpj.Location = New System.Drawing.Point(5, 108)
        Me.lblCpfCnpj.Name = "lblCpfCnpj"
        Me.lblCpfCnpj.Size = New System.Drawing.Size(133, 17)
        Me.lblCpfCnpj.TabIndex = 136
        Me.lblCpfCnpj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNomeRazao
        '
        Me.lblNomeRazao.BackColor = System.Drawing.Color.Transparent
        Me.lblNomeRazao.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNomeRazao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeRazao.ForeColor = System.Drawing.Color.Black
        Me.lblNomeRazao.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblNomeRazao.ImageKey = "(none)"
        Me.lblNomeRazao.Location = New System.Drawing.Point(5, 32)
        Me.lblNomeRazao.Name = "lblNomeRazao"
        Me.lblNomeRazao.Size = New System.Drawing.Size(282, 17)
        Me.lblNomeRazao.TabIndex = 135
        Me.lblNomeRazao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(134, 200)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(27, 13)
        Me.Label23.TabIndex = 134
        Me.Label23.Text = "UF: "
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(205, 200)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(34, 13)
        Me.Label22.TabIndex = 133
        Me.Label22.Text = "Fone:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(219, 164)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(31, 13)
        Me.Label21.TabIndex = 132
        Me.Label21.Text = "CEP:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(5, 236)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 13)
        Me.Label16.TabIndex = 131
        Me.Label16.Text = "E-mail:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(5, 200)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 13)
        Me.Label15.TabIndex = 130
        Me.Label15.Text = "Cidade:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(5, 164)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 13)
        Me.Label14.TabIndex = 129
        Me.Label14.Text = "Bairro:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 128
        Me.Label1.Text = "Endereço:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "CPF/CNPJ:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 126
        Me.Label7.Text = "Nome:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblCodigo)
        Me.GroupBox1.Controls.Add(Me.btnPesquisaPessoa)
        Me.GroupBox1.Controls.Add(Me.txtPesquisaPessoa)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(24, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(558, 51)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        '
        'lblCodigo
        '
        Me.lblCodigo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodigo.Location = New System.Drawing.Point(500, 9)
        Me.lblCodigo.Name = "lblCodigo"
        Me.lblCodigo.Size = New System.Drawing.Size(52, 13)
        Me.lblCodigo.TabIndex = 126
        '
        'btnPesquisaPessoa
        '
        Me.btnPesquisaPessoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesquisaPessoa.ImageKey = "procurar_24x24.png"
        Me.btnPesquisaPessoa.ImageList = Me.ImageList1
        Me.btnPesquisaPessoa.Location = New System.Drawing.Point(527, 25)
        Me.btnPesquisaPessoa.Name = "btnPesquisaPessoa"
        Me.btnPesquisaPessoa.Size = New System.Drawing.Size(25, 22)
        Me.btnPesquisaPessoa.TabIndex = 13
        Me.btnPesquisaPessoa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPesquisaPessoa.UseVisualStyleBackColor = True
        '
        'txtPesquisaPessoa
        '
        Me.txtPesquisaPessoa.BackColor = System.Drawing.SystemColors.Window
        Me.txtPesquisaPessoa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPesquisaPessoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPesquisaPessoa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPesquisaPessoa.Location = New System.Drawing.Point(6, 26)
        Me.txtPesquisaPessoa.MaxLength = 70
        Me.txtPesquisaPessoa.Name = "txtPesquisaPessoa"
        Me.txtPesquisaPessoa.Size = New System.Drawing.Size(515, 20)
        Me.txtPesquisaPessoa.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(315, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Informe o nome ou fantasia ou código ou CPF/CNPJ a pesquisar:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.dtvPessoas)
        Me.GroupBox3.Location = New System.Drawing.Point(24, 60)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(629, 277)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Resultado da consulta"
        '
        'dtvPessoas
        '
        Me.dtvPessoas.AllowUserToAddRows = False
        Me.dtvPessoas.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.dtvPessoas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dtvPessoas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtvPessoas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtvPessoas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dtvPessoas.ColumnHeadersHeight = 20
        Me.dtvPessoas.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dtvPessoas.Location = New System.Drawing.Point(6, 19)
        Me.dtvPessoas.Name = "dtvPessoas"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtvPessoas.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dtvPessoas.RowHeadersWidth = 20
        Me.dtvPessoas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtvPessoas.Size = New System.Drawing.Size(617, 252)
        Me.dtvPessoas.TabIndex = 0
        '
        'pbConsulta
        '
        Me.pbConsulta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbConsulta.Location = New System.Drawing.Point(659, 309)
        Me.pbConsulta.Name = "pbConsulta"
        Me.pbConsulta.Size = New System.Drawing.Size(298, 18)
        Me.pbConsulta.TabIndex = 149
        Me.pbConsulta.Visible = False
        '
        'lblQtd
        '
        Me.lblQtd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQtd.Location = New System.Drawing.Point(663, 332)
        Me.lblQtd.Name = "lblQtd"
        Me.lblQtd.Size = New System.Drawing.Size(100, 18)
        Me.lblQtd.TabIndex = 150
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.Black
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button2.Location = New System.Drawing.Point(30, 339)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(71, 23)
        Me.Button2.TabIndex = 154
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
        Me.Button1.Location = New System.Drawing.Point(424, 339)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(71, 23)
        Me.Button1.TabIndex = 153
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
        Me.btnProximo.Location = New System.Drawing.Point(352, 339)
        Me.btnProximo.Name = "btnProximo"
        Me.btnProximo.Size = New System.Drawing.Size(71, 23)
        Me.btnProximo.TabIndex = 151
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
        Me.btnAnterior.Location = New System.Drawing.Point(102, 339)
        Me.btnAnterior.Name = "btnAnterior"
        Me.btnAnterior.Size = New System.Drawing.Size(71, 23)
        Me.btnAnterior.TabIndex = 152
        Me.btnAnterior.Text = "<< Anterior"
        Me.ToolTip1.SetToolTip(Me.btnAnterior, "Vai para a página anterior")
        Me.btnAnterior.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(496, 343)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 13)
        Me.Label4.TabIndex = 156
        Me.Label4.Text = "Registros por página:"
        '
        'mskRegistrosPorPagina
        '
        Me.mskRegistrosPorPagina.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mskRegistrosPorPagina.Location = New System.Drawing.Point(607, 340)
        Me.mskRegistrosPorPagina.Name = "mskRegistrosPorPagina"
        Me.mskRegistrosPorPagina.Size = New System.Drawing.Size(40, 20)
        Me.mskRegistrosPorPagina.TabIndex = 155
        Me.mskRegistrosPorPagina.Text = "20"
        Me.mskRegistrosPorPagina.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskRegistrosPorPagina.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.mskRegistrosPorPagina, "Informe a quantidade de registros que deseja mostrar por página")
        '
        'TrackBar1
        '
        Me.TrackBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBar1.LargeChange = 1
        Me.TrackBar1.Location = New System.Drawing.Point(179, 336)
        Me.TrackBar1.Maximum = 0
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(167, 45)
        Me.TrackBar1.TabIndex = 157
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ToolTip1.SetToolTip(Me.TrackBar1, "Deslize para navegar entre as páginas")
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'frmConsultaPessoas
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(967, 368)
        Me.Controls.Add(Me.TrackBar1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.mskRegistrosPorPagina)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnProximo)
        Me.Controls.Add(Me.btnAnterior)
        Me.Controls.Add(Me.lblQtd)
        Me.Controls.Add(Me.pbConsulta)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmConsultaPessoas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Consulta Pessoas"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dtvPessoas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCodigo As System.Windows.Forms.Label
    Friend WithEvents btnPesquisaPessoa As System.Windows.Forms.Button
    Friend WithEvents txtPesquisaPessoa As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dtvPessoas As System.Windows.Forms.DataGridView
    Friend WithEvents lblInscricaoEstadual As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblTelefone As System.Windows.Forms.Label
    Friend WithEvents lblUf As System.Windows.Forms.Label
    Friend WithEvents lblCidade As System.Windows.Forms.Label
    Friend WithEvents lblCep As System.Windows.Forms.Label
    Friend WithEvents lblbairro As System.Windows.Forms.Label
    Friend WithEvents lblEndereco As System.Windows.Forms.Label
    Friend WithEvents lblCpfCnpj As System.Windows.Forms.Label
    Friend WithEvents lblNomeRazao As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblFantasia As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblTabela As System.Windows.Forms.Label
    Friend WithEvents pbConsulta As System.Windows.Forms.ProgressBar
    Friend WithEvents lblQtd As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnProximo As System.Windows.Forms.Button
    Friend WithEvents btnAnterior As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mskRegistrosPorPagina As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
