<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLancarComissoes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLancarComissoes))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbocodusuario = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.mskDataFinal = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mskDataInicial = New System.Windows.Forms.DateTimePicker()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.cmdPesquisar = New System.Windows.Forms.Button()
        Me.lblcodusuario = New System.Windows.Forms.Label()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rbVendas = New System.Windows.Forms.RadioButton()
        Me.rbServicos = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.rbServicos)
        Me.GroupBox1.Controls.Add(Me.rbVendas)
        Me.GroupBox1.Controls.Add(Me.lblcodusuario)
        Me.GroupBox1.Controls.Add(Me.cmdPesquisar)
        Me.GroupBox1.Controls.Add(Me.cbocodusuario)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.mskDataFinal)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.mskDataInicial)
        Me.GroupBox1.Controls.Add(Me.Label85)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(766, 87)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'cbocodusuario
        '
        Me.cbocodusuario.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbocodusuario.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbocodusuario.FormattingEnabled = True
        Me.cbocodusuario.Location = New System.Drawing.Point(226, 34)
        Me.cbocodusuario.Name = "cbocodusuario"
        Me.cbocodusuario.Size = New System.Drawing.Size(334, 21)
        Me.cbocodusuario.TabIndex = 166
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(223, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 13)
        Me.Label11.TabIndex = 165
        Me.Label11.Text = "Profissional:"
        '
        'mskDataFinal
        '
        Me.mskDataFinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mskDataFinal.Location = New System.Drawing.Point(122, 35)
        Me.mskDataFinal.Name = "mskDataFinal"
        Me.mskDataFinal.Size = New System.Drawing.Size(98, 20)
        Me.mskDataFinal.TabIndex = 164
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(119, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 163
        Me.Label4.Text = "Data Final:"
        '
        'mskDataInicial
        '
        Me.mskDataInicial.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mskDataInicial.Location = New System.Drawing.Point(9, 35)
        Me.mskDataInicial.Name = "mskDataInicial"
        Me.mskDataInicial.Size = New System.Drawing.Size(102, 20)
        Me.mskDataInicial.TabIndex = 162
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(6, 19)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(63, 13)
        Me.Label85.TabIndex = 161
        Me.Label85.Text = "Data Inicial:"
        '
        'cmdPesquisar
        '
        Me.cmdPesquisar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdPesquisar.FlatAppearance.BorderSize = 0
        Me.cmdPesquisar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPesquisar.Image = My.Resources.Resources.Search_24x24
        Me.cmdPesquisar.Location = New System.Drawing.Point(707, 30)
        Me.cmdPesquisar.Name = "cmdPesquisar"
        Me.cmdPesquisar.Size = New System.Drawing.Size(31, 26)
        Me.cmdPesquisar.TabIndex = 167
        Me.cmdPesquisar.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdPesquisar, "Clique para procurar por comissões no período  informado")
        Me.cmdPesquisar.UseVisualStyleBackColor = True
        '
        'lblcodusuario
        '
        Me.lblcodusuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodusuario.Location = New System.Drawing.Point(530, 17)
        Me.lblcodusuario.Name = "lblcodusuario"
        Me.lblcodusuario.Size = New System.Drawing.Size(30, 12)
        Me.lblcodusuario.TabIndex = 168
        Me.lblcodusuario.Text = " "
        Me.lblcodusuario.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSair
        '
        Me.btnSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSair.FlatAppearance.BorderSize = 0
        Me.btnSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSair.Image = My.Resources.Resources.sair_48x48
        Me.btnSair.Location = New System.Drawing.Point(730, 119)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(43, 40)
        Me.btnSair.TabIndex = 8
        Me.btnSair.TabStop = False
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSair, "Sair")
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'rbVendas
        '
        Me.rbVendas.AutoSize = True
        Me.rbVendas.Checked = True
        Me.rbVendas.Location = New System.Drawing.Point(577, 20)
        Me.rbVendas.Name = "rbVendas"
        Me.rbVendas.Size = New System.Drawing.Size(61, 17)
        Me.rbVendas.TabIndex = 171
        Me.rbVendas.TabStop = True
        Me.rbVendas.Text = "Vendas"
        Me.rbVendas.UseVisualStyleBackColor = True
        '
        'rbServicos
        '
        Me.rbServicos.AutoSize = True
        Me.rbServicos.Location = New System.Drawing.Point(577, 39)
        Me.rbServicos.Name = "rbServicos"
        Me.rbServicos.Size = New System.Drawing.Size(66, 17)
        Me.rbServicos.TabIndex = 172
        Me.rbServicos.Text = "Serviços"
        Me.rbServicos.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(29, 119)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(650, 56)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'frmLancarComissoes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 184)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLancarComissoes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lançar comissões não detectadas automaticamente"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdPesquisar As Button
    Friend WithEvents cbocodusuario As ComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents mskDataFinal As DateTimePicker
    Friend WithEvents Label4 As Label
    Friend WithEvents mskDataInicial As DateTimePicker
    Friend WithEvents Label85 As Label
    Friend WithEvents lblcodusuario As Label
    Friend WithEvents btnSair As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents rbServicos As RadioButton
    Friend WithEvents rbVendas As RadioButton
    Friend WithEvents Label1 As Label
End Class
