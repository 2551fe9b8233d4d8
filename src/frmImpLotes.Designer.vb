<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImpLotes
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImpLotes))
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.dtFinal = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtInicial = New System.Windows.Forms.DateTimePicker()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.chkAtivo = New System.Windows.Forms.CheckBox()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.cmdConfirma = New System.Windows.Forms.Button()
        Me.chkSoVencidos = New System.Windows.Forms.CheckBox()
        Me.rbDataVencto = New System.Windows.Forms.RadioButton()
        Me.rbDataAquisicao = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lblTitulo
        '
        Me.lblTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(3, 3)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(298, 24)
        Me.lblTitulo.TabIndex = 117
        Me.lblTitulo.Text = "RELATÓRIO"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtFinal
        '
        Me.dtFinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFinal.Location = New System.Drawing.Point(143, 54)
        Me.dtFinal.MaxDate = New Date(2020, 12, 31, 0, 0, 0, 0)
        Me.dtFinal.MinDate = New Date(1995, 1, 1, 0, 0, 0, 0)
        Me.dtFinal.Name = "dtFinal"
        Me.dtFinal.Size = New System.Drawing.Size(86, 20)
        Me.dtFinal.TabIndex = 114
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(140, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 113
        Me.Label1.Text = "Data Final:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtInicial
        '
        Me.dtInicial.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicial.Location = New System.Drawing.Point(8, 53)
        Me.dtInicial.MaxDate = New Date(2020, 12, 31, 0, 0, 0, 0)
        Me.dtInicial.MinDate = New Date(1995, 1, 1, 0, 0, 0, 0)
        Me.dtInicial.Name = "dtInicial"
        Me.dtInicial.Size = New System.Drawing.Size(86, 20)
        Me.dtInicial.TabIndex = 112
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(5, 38)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(63, 13)
        Me.Label39.TabIndex = 111
        Me.Label39.Text = "Data Inicial:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'chkAtivo
        '
        Me.chkAtivo.AutoSize = True
        Me.chkAtivo.Checked = True
        Me.chkAtivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAtivo.Location = New System.Drawing.Point(12, 115)
        Me.chkAtivo.Name = "chkAtivo"
        Me.chkAtivo.Size = New System.Drawing.Size(125, 17)
        Me.chkAtivo.TabIndex = 120
        Me.chkAtivo.Text = "Somente lotes Ativos"
        Me.ToolTip1.SetToolTip(Me.chkAtivo, "Deixe marcado para imprimir somente os lotes ativos")
        Me.chkAtivo.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.ImageKey = "Shutdown.ico"
        Me.btnSair.ImageList = Me.ImageList2
        Me.btnSair.Location = New System.Drawing.Point(234, 153)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(62, 53)
        Me.btnSair.TabIndex = 119
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnSair, "Fecha a tela atual")
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'cmdConfirma
        '
        Me.cmdConfirma.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdConfirma.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdConfirma.ImageKey = "Symbol-Check.ico"
        Me.cmdConfirma.ImageList = Me.ImageList2
        Me.cmdConfirma.Location = New System.Drawing.Point(12, 153)
        Me.cmdConfirma.Name = "cmdConfirma"
        Me.cmdConfirma.Size = New System.Drawing.Size(62, 53)
        Me.cmdConfirma.TabIndex = 118
        Me.cmdConfirma.Text = "&OK"
        Me.cmdConfirma.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdConfirma, "Imprime ")
        Me.cmdConfirma.UseVisualStyleBackColor = False
        '
        'chkSoVencidos
        '
        Me.chkSoVencidos.AutoSize = True
        Me.chkSoVencidos.Location = New System.Drawing.Point(143, 115)
        Me.chkSoVencidos.Name = "chkSoVencidos"
        Me.chkSoVencidos.Size = New System.Drawing.Size(158, 17)
        Me.chkSoVencidos.TabIndex = 121
        Me.chkSoVencidos.Text = "Somente produtos vencidos"
        Me.chkSoVencidos.UseVisualStyleBackColor = True
        Me.chkSoVencidos.Visible = False
        '
        'rbDataVencto
        '
        Me.rbDataVencto.AutoSize = True
        Me.rbDataVencto.Checked = True
        Me.rbDataVencto.Location = New System.Drawing.Point(11, 80)
        Me.rbDataVencto.Name = "rbDataVencto"
        Me.rbDataVencto.Size = New System.Drawing.Size(107, 17)
        Me.rbDataVencto.TabIndex = 122
        Me.rbDataVencto.TabStop = True
        Me.rbDataVencto.Text = "Data Vencimento"
        Me.ToolTip1.SetToolTip(Me.rbDataVencto, "Usa a data de vencimento como parâmetro")
        Me.rbDataVencto.UseVisualStyleBackColor = True
        '
        'rbDataAquisicao
        '
        Me.rbDataAquisicao.AutoSize = True
        Me.rbDataAquisicao.Location = New System.Drawing.Point(143, 80)
        Me.rbDataAquisicao.Name = "rbDataAquisicao"
        Me.rbDataAquisicao.Size = New System.Drawing.Size(97, 17)
        Me.rbDataAquisicao.TabIndex = 123
        Me.rbDataAquisicao.Text = "Data Aquisição"
        Me.ToolTip1.SetToolTip(Me.rbDataAquisicao, "Usa a data de aquisição como parâmetro")
        Me.rbDataAquisicao.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'frmImpLotes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(308, 212)
        Me.Controls.Add(Me.rbDataAquisicao)
        Me.Controls.Add(Me.rbDataVencto)
        Me.Controls.Add(Me.chkSoVencidos)
        Me.Controls.Add(Me.lblTitulo)
        Me.Controls.Add(Me.dtFinal)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtInicial)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.chkAtivo)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.cmdConfirma)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImpLotes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Imprime Lotes de Produtos"
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub
    Friend WithEvents lblTitulo As Label
    Friend WithEvents dtFinal As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents dtInicial As DateTimePicker
    Friend WithEvents Label39 As Label
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents btnSair As Button
    Friend WithEvents cmdConfirma As Button
    Friend WithEvents chkAtivo As CheckBox
    Friend WithEvents chkSoVencidos As CheckBox
    Friend WithEvents rbDataVencto As RadioButton
    Friend WithEvents rbDataAquisicao As RadioButton
    Friend WithEvents ToolTip1 As ToolTip
End Class
