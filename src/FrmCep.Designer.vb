<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCep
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
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCep))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImgLstBandeiras = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtBairroSetor = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboTipoLogra = New System.Windows.Forms.ComboBox()
        Me.cboMunicipio = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblUF = New System.Windows.Forms.Label()
        Me.txtDescricao = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboUF = New System.Windows.Forms.ComboBox()
        Me.txtCEP = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdPesquisar = New System.Windows.Forms.Button()
        Me.cmdExcluir = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAlterar = New System.Windows.Forms.Button()
        Me.cmdIncluir = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Add_24x24.png")
        Me.ImageList1.Images.SetKeyName(1, "Log Out_24x24.png")
        Me.ImageList1.Images.SetKeyName(2, "Check.ico")
        Me.ImageList1.Images.SetKeyName(3, "Search.ico")
        Me.ImageList1.Images.SetKeyName(4, "Remove.ico")
        Me.ImageList1.Images.SetKeyName(5, "Save.ico")
        Me.ImageList1.Images.SetKeyName(6, "Add.ico")
        Me.ImageList1.Images.SetKeyName(7, "Cancel.ico")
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtBairroSetor)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cboTipoLogra)
        Me.GroupBox1.Controls.Add(Me.cboMunicipio)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.LblUF)
        Me.GroupBox1.Controls.Add(Me.txtDescricao)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cboUF)
        Me.GroupBox1.Controls.Add(Me.txtCEP)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(26, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(420, 215)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 133)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Bairro/Setor"
        '
        'txtBairroSetor
        '
        Me.txtBairroSetor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBairroSetor.Location = New System.Drawing.Point(8, 149)
        Me.txtBairroSetor.MaxLength = 70
        Me.txtBairroSetor.Name = "txtBairroSetor"
        Me.txtBairroSetor.Size = New System.Drawing.Size(270, 20)
        Me.txtBairroSetor.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 172)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(127, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Descrição do Logradouro"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(281, 133)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Tipo Logradouro"
        '
        'cboTipoLogra
        '
        Me.cboTipoLogra.FormattingEnabled = True
        Me.cboTipoLogra.Location = New System.Drawing.Point(284, 149)
        Me.cboTipoLogra.Name = "cboTipoLogra"
        Me.cboTipoLogra.Size = New System.Drawing.Size(120, 21)
        Me.cboTipoLogra.Sorted = True
        Me.cboTipoLogra.TabIndex = 10
        '
        'cboMunicipio
        '
        Me.cboMunicipio.FormattingEnabled = True
        Me.cboMunicipio.Location = New System.Drawing.Point(9, 109)
        Me.cboMunicipio.Name = "cboMunicipio"
        Me.cboMunicipio.Size = New System.Drawing.Size(396, 21)
        Me.cboMunicipio.Sorted = True
        Me.cboMunicipio.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Município"
        '
        'LblUF
        '
        Me.LblUF.BackColor = System.Drawing.Color.Transparent
        Me.LblUF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUF.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LblUF.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.LblUF.ImageKey = "(none)"
        Me.LblUF.ImageList = Me.ImgLstBandeiras
        Me.LblUF.Location = New System.Drawing.Point(70, 69)
        Me.LblUF.Name = "LblUF"
        Me.LblUF.Size = New System.Drawing.Size(335, 21)
        Me.LblUF.TabIndex = 4
        Me.LblUF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescricao
        '
        Me.txtDescricao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescricao.Location = New System.Drawing.Point(9, 188)
        Me.txtDescricao.MaxLength = 135
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(396, 20)
        Me.txtDescricao.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "UF"
        '
        'cboUF
        '
        Me.cboUF.FormattingEnabled = True
        Me.cboUF.Location = New System.Drawing.Point(9, 69)
        Me.cboUF.MaxLength = 2
        Me.cboUF.Name = "cboUF"
        Me.cboUF.Size = New System.Drawing.Size(55, 21)
        Me.cboUF.Sorted = True
        Me.cboUF.TabIndex = 3
        '
        'txtCEP
        '
        Me.txtCEP.BackColor = System.Drawing.SystemColors.Window
        Me.txtCEP.Location = New System.Drawing.Point(9, 28)
        Me.txtCEP.MaxLength = 8
        Me.txtCEP.Name = "txtCEP"
        Me.txtCEP.Size = New System.Drawing.Size(100, 20)
        Me.txtCEP.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "CEP"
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
        Me.GroupBox2.Location = New System.Drawing.Point(452, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(75, 272)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'cmdPesquisar
        '
        Me.cmdPesquisar.ImageKey = "Search.ico"
        Me.cmdPesquisar.ImageList = Me.ImageList1
        Me.cmdPesquisar.Location = New System.Drawing.Point(6, 216)
        Me.cmdPesquisar.Name = "cmdPesquisar"
        Me.cmdPesquisar.Size = New System.Drawing.Size(62, 47)
        Me.cmdPesquisar.TabIndex = 15
        Me.cmdPesquisar.Text = "&Pesquisar"
        Me.cmdPesquisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPesquisar.UseVisualStyleBackColor = True
        '
        'cmdExcluir
        '
        Me.cmdExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdExcluir.ImageKey = "Remove.ico"
        Me.cmdExcluir.ImageList = Me.ImageList1
        Me.cmdExcluir.Location = New System.Drawing.Point(6, 114)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.Size = New System.Drawing.Size(62, 47)
        Me.cmdExcluir.TabIndex = 14
        Me.cmdExcluir.TabStop = False
        Me.cmdExcluir.Text = "&Excluir"
        Me.cmdExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdExcluir.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCancelar.ImageKey = "Cancel.ico"
        Me.cmdCancelar.ImageList = Me.ImageList1
        Me.cmdCancelar.Location = New System.Drawing.Point(6, 165)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(62, 47)
        Me.cmdCancelar.TabIndex = 13
        Me.cmdCancelar.Text = "&Voltar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAlterar
        '
        Me.cmdAlterar.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdAlterar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdAlterar.ImageKey = "Check.ico"
        Me.cmdAlterar.ImageList = Me.ImageList1
        Me.cmdAlterar.Location = New System.Drawing.Point(6, 69)
        Me.cmdAlterar.Name = "cmdAlterar"
        Me.cmdAlterar.Size = New System.Drawing.Size(62, 47)
        Me.cmdAlterar.TabIndex = 12
        Me.cmdAlterar.Text = "&Alterar"
        Me.cmdAlterar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdAlterar.UseVisualStyleBackColor = False
        '
        'cmdIncluir
        '
        Me.cmdIncluir.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdIncluir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdIncluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdIncluir.ImageKey = "Add.ico"
        Me.cmdIncluir.ImageList = Me.ImageList1
        Me.cmdIncluir.Location = New System.Drawing.Point(6, 12)
        Me.cmdIncluir.Name = "cmdIncluir"
        Me.cmdIncluir.Size = New System.Drawing.Size(62, 54)
        Me.cmdIncluir.TabIndex = 11
        Me.cmdIncluir.Text = "&Incluir"
        Me.cmdIncluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdIncluir.UseVisualStyleBackColor = False
        '
        'btnSair
        '
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.ImageKey = "Log Out_24x24.png"
        Me.btnSair.ImageList = Me.ImageList1
        Me.btnSair.Location = New System.Drawing.Point(35, 231)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(62, 47)
        Me.btnSair.TabIndex = 16
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'FrmCep
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(535, 290)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmCep"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tabela de CEP"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ImgLstBandeiras As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtBairroSetor As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboTipoLogra As System.Windows.Forms.ComboBox
    Friend WithEvents cboMunicipio As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblUF As System.Windows.Forms.Label
    Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboUF As System.Windows.Forms.ComboBox
    Friend WithEvents txtCEP As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdExcluir As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAlterar As System.Windows.Forms.Button
    Friend WithEvents cmdIncluir As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents cmdPesquisar As Button
    Friend WithEvents BindingSource1 As BindingSource
End Class
