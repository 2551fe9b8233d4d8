<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFluxodeCaixa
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFluxodeCaixa))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblsaidas = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblentradas = New System.Windows.Forms.Label()
        Me.rbRealizado = New System.Windows.Forms.RadioButton()
        Me.rbPrevisto = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboAno = New System.Windows.Forms.ComboBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnHelpEstoque = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblsaidas)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.lblentradas)
        Me.GroupBox1.Controls.Add(Me.rbRealizado)
        Me.GroupBox1.Controls.Add(Me.rbPrevisto)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cboAno)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(491, 62)
        Me.GroupBox1.TabIndex = 53
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(417, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Total Saídas"
        '
        'lblsaidas
        '
        Me.lblsaidas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsaidas.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblsaidas.Location = New System.Drawing.Point(406, 31)
        Me.lblsaidas.Name = "lblsaidas"
        Me.lblsaidas.Size = New System.Drawing.Size(79, 17)
        Me.lblsaidas.TabIndex = 36
        Me.lblsaidas.Text = "0,00"
        Me.lblsaidas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(300, 13)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 13)
        Me.Label18.TabIndex = 35
        Me.Label18.Text = "Total Entradas"
        '
        'lblentradas
        '
        Me.lblentradas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblentradas.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblentradas.Location = New System.Drawing.Point(289, 31)
        Me.lblentradas.Name = "lblentradas"
        Me.lblentradas.Size = New System.Drawing.Size(79, 17)
        Me.lblentradas.TabIndex = 34
        Me.lblentradas.Text = "0,00"
        Me.lblentradas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbRealizado
        '
        Me.rbRealizado.AutoSize = True
        Me.rbRealizado.Location = New System.Drawing.Point(162, 27)
        Me.rbRealizado.Name = "rbRealizado"
        Me.rbRealizado.Size = New System.Drawing.Size(72, 17)
        Me.rbRealizado.TabIndex = 21
        Me.rbRealizado.Text = "Realizado"
        Me.rbRealizado.UseVisualStyleBackColor = True
        '
        'rbPrevisto
        '
        Me.rbPrevisto.AutoSize = True
        Me.rbPrevisto.Checked = True
        Me.rbPrevisto.Location = New System.Drawing.Point(87, 27)
        Me.rbPrevisto.Name = "rbPrevisto"
        Me.rbPrevisto.Size = New System.Drawing.Size(63, 17)
        Me.rbPrevisto.TabIndex = 20
        Me.rbPrevisto.TabStop = True
        Me.rbPrevisto.Text = "Previsto"
        Me.rbPrevisto.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Ano"
        '
        'cboAno
        '
        Me.cboAno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAno.FormattingEnabled = True
        Me.cboAno.Location = New System.Drawing.Point(6, 27)
        Me.cboAno.Name = "cboAno"
        Me.cboAno.Size = New System.Drawing.Size(62, 21)
        Me.cboAno.TabIndex = 19
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint.FlatAppearance.BorderSize = 0
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Image = My.Resources.Resources.imprimir_48x48
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(17, 71)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(99, 40)
        Me.btnPrint.TabIndex = 55
        Me.btnPrint.TabStop = False
        Me.btnPrint.Text = "&Imprimir"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSair.FlatAppearance.BorderSize = 0
        Me.btnSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSair.Image = My.Resources.Resources.sair_48x48
        Me.btnSair.Location = New System.Drawing.Point(469, 71)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(43, 40)
        Me.btnSair.TabIndex = 54
        Me.btnSair.TabStop = False
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'btnHelpEstoque
        '
        Me.btnHelpEstoque.Image = My.Resources.Resources.icons8_Help_24
        Me.btnHelpEstoque.Location = New System.Drawing.Point(412, 85)
        Me.btnHelpEstoque.Name = "btnHelpEstoque"
        Me.btnHelpEstoque.Size = New System.Drawing.Size(22, 22)
        Me.btnHelpEstoque.TabIndex = 56
        Me.btnHelpEstoque.UseVisualStyleBackColor = True
        '
        'frmFluxodeCaixa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(516, 119)
        Me.Controls.Add(Me.btnHelpEstoque)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnSair)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFluxodeCaixa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fluxo de Caixa"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents lblsaidas As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents lblentradas As Label
    Friend WithEvents rbRealizado As System.Windows.Forms.RadioButton
    Friend WithEvents rbPrevisto As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboAno As System.Windows.Forms.ComboBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents btnHelpEstoque As System.Windows.Forms.Button
End Class
