<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImporta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImporta))
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chk2003 = New System.Windows.Forms.CheckBox()
        Me.btnLeiaute = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cbotipo = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNomeArquivo = New System.Windows.Forms.TextBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSair = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.lblDetalhe = New System.Windows.Forms.Label()
        Me.lblQtd = New System.Windows.Forms.Label()
        Me.lblAtual = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkValTelefone = New System.Windows.Forms.CheckBox()
        Me.chkValCelular = New System.Windows.Forms.CheckBox()
        Me.chkValEmal = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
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
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Remove.ico")
        Me.ImageList1.Images.SetKeyName(1, "Add-peq.png")
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.chkValEmal)
        Me.GroupBox1.Controls.Add(Me.chkValCelular)
        Me.GroupBox1.Controls.Add(Me.chkValTelefone)
        Me.GroupBox1.Controls.Add(Me.chk2003)
        Me.GroupBox1.Controls.Add(Me.btnLeiaute)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.cbotipo)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtNomeArquivo)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(681, 129)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'chk2003
        '
        Me.chk2003.AutoSize = True
        Me.chk2003.Location = New System.Drawing.Point(525, 104)
        Me.chk2003.Name = "chk2003"
        Me.chk2003.Size = New System.Drawing.Size(79, 17)
        Me.chk2003.TabIndex = 141
        Me.chk2003.Text = "Excel 2003"
        Me.chk2003.UseVisualStyleBackColor = True
        Me.chk2003.Visible = False
        '
        'btnLeiaute
        '
        Me.btnLeiaute.Location = New System.Drawing.Point(647, 10)
        Me.btnLeiaute.Name = "btnLeiaute"
        Me.btnLeiaute.Size = New System.Drawing.Size(28, 23)
        Me.btnLeiaute.TabIndex = 140
        Me.btnLeiaute.Text = "?"
        Me.ToolTip1.SetToolTip(Me.btnLeiaute, "Detalhes do leiaute do arquivo Excel")
        Me.btnLeiaute.UseVisualStyleBackColor = True
        Me.btnLeiaute.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(175, 13)
        Me.Label18.TabIndex = 138
        Me.Label18.Text = "Selecione a tabela a ser atualizada:"
        '
        'cbotipo
        '
        Me.cbotipo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbotipo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbotipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotipo.FormattingEnabled = True
        Me.cbotipo.Items.AddRange(New Object() {"Tabela de  Modelos e Fabricantes (Marca, Modelo)", "Tipos de Bens/Equipamentos/Veículos x Fabricantes (Tipo, Marca, Valor hora)", "Tabela de Clientes (Nome, Fantasia, CPF, CNPJ, IE, IM, Telefone, Fax, Celular, Nascimento, Sexo, email, CEP, Bairro, Logradouro...)", "Tabela de Produtos (Descrição, unidade, fabricante, modelo, estoque, preco_venda)"})
        Me.cbotipo.Location = New System.Drawing.Point(12, 35)
        Me.cbotipo.MaxLength = 2
        Me.cbotipo.Name = "cbotipo"
        Me.cbotipo.Size = New System.Drawing.Size(663, 21)
        Me.cbotipo.TabIndex = 139
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = My.Resources.Resources.Microsoft_Excel_48
        Me.Button1.Location = New System.Drawing.Point(625, 62)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(50, 55)
        Me.Button1.TabIndex = 137
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button1, "Seleciona o arquivo Excel")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(170, 13)
        Me.Label1.TabIndex = 136
        Me.Label1.Text = "Arquivo a importar (Excel xls/xlsx): "
        '
        'txtNomeArquivo
        '
        Me.txtNomeArquivo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNomeArquivo.Location = New System.Drawing.Point(12, 81)
        Me.txtNomeArquivo.Name = "txtNomeArquivo"
        Me.txtNomeArquivo.Size = New System.Drawing.Size(596, 20)
        Me.txtNomeArquivo.TabIndex = 135
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ForeColor = System.Drawing.Color.Red
        Me.ProgressBar1.Location = New System.Drawing.Point(9, 146)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(608, 24)
        Me.ProgressBar1.TabIndex = 10
        Me.ProgressBar1.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'btnSair
        '
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSair.FlatAppearance.BorderSize = 0
        Me.btnSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSair.Image = My.Resources.Resources.sair_48x48
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.Location = New System.Drawing.Point(696, 102)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(66, 68)
        Me.btnSair.TabIndex = 12
        Me.btnSair.TabStop = False
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnSair, "Fecha a tela")
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdOK.FlatAppearance.BorderSize = 0
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOK.Image = My.Resources.Resources.alterar_48x48
        Me.cmdOK.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdOK.Location = New System.Drawing.Point(696, 10)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(66, 68)
        Me.cmdOK.TabIndex = 11
        Me.cmdOK.Text = "&Confirmar"
        Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdOK, "Inicia a importação")
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'lblDetalhe
        '
        Me.lblDetalhe.Location = New System.Drawing.Point(12, 182)
        Me.lblDetalhe.Name = "lblDetalhe"
        Me.lblDetalhe.Size = New System.Drawing.Size(686, 148)
        Me.lblDetalhe.TabIndex = 13
        Me.lblDetalhe.Text = "..."
        '
        'lblQtd
        '
        Me.lblQtd.AutoSize = True
        Me.lblQtd.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQtd.Location = New System.Drawing.Point(660, 152)
        Me.lblQtd.Name = "lblQtd"
        Me.lblQtd.Size = New System.Drawing.Size(11, 13)
        Me.lblQtd.TabIndex = 142
        Me.lblQtd.Text = "0"
        Me.lblQtd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAtual
        '
        Me.lblAtual.AutoSize = True
        Me.lblAtual.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAtual.Location = New System.Drawing.Point(620, 152)
        Me.lblAtual.Name = "lblAtual"
        Me.lblAtual.Size = New System.Drawing.Size(11, 13)
        Me.lblAtual.TabIndex = 143
        Me.lblAtual.Text = "0"
        Me.lblAtual.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(647, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 13)
        Me.Label4.TabIndex = 144
        Me.Label4.Text = "/"
        '
        'chkValTelefone
        '
        Me.chkValTelefone.AutoSize = True
        Me.chkValTelefone.Location = New System.Drawing.Point(12, 106)
        Me.chkValTelefone.Name = "chkValTelefone"
        Me.chkValTelefone.Size = New System.Drawing.Size(128, 17)
        Me.chkValTelefone.TabIndex = 142
        Me.chkValTelefone.Text = "Validar telefones fixos"
        Me.chkValTelefone.UseVisualStyleBackColor = True
        '
        'chkValCelular
        '
        Me.chkValCelular.AutoSize = True
        Me.chkValCelular.Location = New System.Drawing.Point(158, 106)
        Me.chkValCelular.Name = "chkValCelular"
        Me.chkValCelular.Size = New System.Drawing.Size(149, 17)
        Me.chkValCelular.TabIndex = 143
        Me.chkValCelular.Text = "Validar telefones celulares"
        Me.chkValCelular.UseVisualStyleBackColor = True
        '
        'chkValEmal
        '
        Me.chkValEmal.AutoSize = True
        Me.chkValEmal.Location = New System.Drawing.Point(313, 106)
        Me.chkValEmal.Name = "chkValEmal"
        Me.chkValEmal.Size = New System.Drawing.Size(88, 17)
        Me.chkValEmal.TabIndex = 144
        Me.chkValEmal.Text = "Validar e-mail"
        Me.chkValEmal.UseVisualStyleBackColor = True
        '
        'frmImporta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 337)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblAtual)
        Me.Controls.Add(Me.lblQtd)
        Me.Controls.Add(Me.lblDetalhe)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImporta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importação de arquivos:"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label18 As Label
    Friend WithEvents cbotipo As ComboBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents txtNomeArquivo As TextBox
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents btnSair As Button
    Friend WithEvents cmdOK As Button
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnLeiaute As Button
    Friend WithEvents lblDetalhe As Label
    Friend WithEvents chk2003 As CheckBox
    Friend WithEvents lblQtd As Label
    Friend WithEvents lblAtual As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents chkValCelular As CheckBox
    Friend WithEvents chkValTelefone As CheckBox
    Friend WithEvents chkValEmal As CheckBox
End Class
