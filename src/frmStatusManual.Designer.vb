<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStatusManual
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStatusManual))
        Me.lblidstatus = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.cbostatus = New System.Windows.Forms.ComboBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.lblOS = New System.Windows.Forms.Label()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAlterar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblidstatus
        '
        Me.lblidstatus.BackColor = System.Drawing.Color.Transparent
        Me.lblidstatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidstatus.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidstatus.Location = New System.Drawing.Point(277, 56)
        Me.lblidstatus.Name = "lblidstatus"
        Me.lblidstatus.Size = New System.Drawing.Size(33, 14)
        Me.lblidstatus.TabIndex = 89
        Me.lblidstatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidstatus.Visible = False
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(23, 56)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(153, 13)
        Me.Label57.TabIndex = 87
        Me.Label57.Text = "Posição/Status manual da OS:"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbostatus
        '
        Me.cbostatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbostatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbostatus.FormattingEnabled = True
        Me.cbostatus.Location = New System.Drawing.Point(26, 71)
        Me.cbostatus.Name = "cbostatus"
        Me.cbostatus.Size = New System.Drawing.Size(284, 21)
        Me.cbostatus.TabIndex = 0
        Me.cbostatus.TabStop = False
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(23, 9)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(110, 13)
        Me.Label69.TabIndex = 90
        Me.Label69.Text = "Nº Ordem de Serviço:"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOS
        '
        Me.lblOS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOS.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblOS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOS.ForeColor = System.Drawing.Color.White
        Me.lblOS.Location = New System.Drawing.Point(26, 24)
        Me.lblOS.Name = "lblOS"
        Me.lblOS.Size = New System.Drawing.Size(89, 28)
        Me.lblOS.TabIndex = 143
        Me.lblOS.Text = "999999"
        Me.lblOS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdCancelar.FlatAppearance.BorderSize = 0
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Image = My.Resources.Resources.fechar_36x361
        Me.cmdCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancelar.Location = New System.Drawing.Point(317, 60)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(74, 40)
        Me.cmdCancelar.TabIndex = 2
        Me.cmdCancelar.TabStop = False
        Me.cmdCancelar.Text = "&Voltar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAlterar
        '
        Me.cmdAlterar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdAlterar.FlatAppearance.BorderSize = 0
        Me.cmdAlterar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAlterar.Image = My.Resources.Resources.confirmar_36x36
        Me.cmdAlterar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAlterar.Location = New System.Drawing.Point(317, 14)
        Me.cmdAlterar.Name = "cmdAlterar"
        Me.cmdAlterar.Size = New System.Drawing.Size(74, 40)
        Me.cmdAlterar.TabIndex = 1
        Me.cmdAlterar.Text = "&Ok"
        Me.cmdAlterar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAlterar.UseVisualStyleBackColor = True
        '
        'frmStatusManual
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(403, 103)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAlterar)
        Me.Controls.Add(Me.lblOS)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.lblidstatus)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.cbostatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStatusManual"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Status Manual da OS"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblidstatus As Label
    Friend WithEvents Label57 As Label
    Friend WithEvents cbostatus As ComboBox
    Friend WithEvents Label69 As Label
    Friend WithEvents lblOS As Label
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents cmdAlterar As Button
End Class
