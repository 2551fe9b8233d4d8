<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmValesAcerto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmValesAcerto))
        Me.cboNumBanco = New System.Windows.Forms.ComboBox()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAlterar = New System.Windows.Forms.Button()
        Me.lblIdespecie = New System.Windows.Forms.Label()
        Me.cboespecie = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtnumcheque = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cboformapagamento = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.mskvalorpago = New System.Windows.Forms.MaskedTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.mskdatapgamento = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblidbanco = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboNumBanco
        '
        Me.cboNumBanco.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboNumBanco.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboNumBanco.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNumBanco.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNumBanco.FormattingEnabled = True
        Me.cboNumBanco.Location = New System.Drawing.Point(270, 64)
        Me.cboNumBanco.Name = "cboNumBanco"
        Me.cboNumBanco.Size = New System.Drawing.Size(83, 24)
        Me.cboNumBanco.TabIndex = 12
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdCancelar.FlatAppearance.BorderSize = 0
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Image = My.Resources.Resources.fechar_36x361
        Me.cmdCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.Location = New System.Drawing.Point(448, 53)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(86, 40)
        Me.cmdCancelar.TabIndex = 14
        Me.cmdCancelar.TabStop = False
        Me.cmdCancelar.Text = "&Voltar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAlterar
        '
        Me.cmdAlterar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdAlterar.FlatAppearance.BorderSize = 0
        Me.cmdAlterar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAlterar.Image = My.Resources.Resources.confirmar_36x36
        Me.cmdAlterar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAlterar.Location = New System.Drawing.Point(359, 51)
        Me.cmdAlterar.Name = "cmdAlterar"
        Me.cmdAlterar.Size = New System.Drawing.Size(76, 40)
        Me.cmdAlterar.TabIndex = 13
        Me.cmdAlterar.Text = "&Ok"
        Me.cmdAlterar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAlterar.UseVisualStyleBackColor = True
        '
        'lblIdespecie
        '
        Me.lblIdespecie.BackColor = System.Drawing.Color.Transparent
        Me.lblIdespecie.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIdespecie.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdespecie.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblIdespecie.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIdespecie.ImageKey = "(none)"
        Me.lblIdespecie.Location = New System.Drawing.Point(132, 52)
        Me.lblIdespecie.Name = "lblIdespecie"
        Me.lblIdespecie.Size = New System.Drawing.Size(33, 13)
        Me.lblIdespecie.TabIndex = 8
        Me.lblIdespecie.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIdespecie.Visible = False
        '
        'cboespecie
        '
        Me.cboespecie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboespecie.FormattingEnabled = True
        Me.cboespecie.Items.AddRange(New Object() {"DINHEIRO", "CHEQUE", "OUTROS"})
        Me.cboespecie.Location = New System.Drawing.Point(11, 66)
        Me.cboespecie.Name = "cboespecie"
        Me.cboespecie.Size = New System.Drawing.Size(154, 21)
        Me.cboespecie.TabIndex = 7
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(267, 52)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(56, 13)
        Me.Label29.TabIndex = 11
        Me.Label29.Text = "Nº Banco:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(171, 52)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(38, 13)
        Me.Label28.TabIndex = 9
        Me.Label28.Text = "Nº Ch."
        '
        'txtnumcheque
        '
        Me.txtnumcheque.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnumcheque.Location = New System.Drawing.Point(171, 66)
        Me.txtnumcheque.MaxLength = 6
        Me.txtnumcheque.Name = "txtnumcheque"
        Me.txtnumcheque.Size = New System.Drawing.Size(87, 20)
        Me.txtnumcheque.TabIndex = 10
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 52)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(48, 13)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "Espécie:"
        '
        'cboformapagamento
        '
        Me.cboformapagamento.Enabled = False
        Me.cboformapagamento.FormattingEnabled = True
        Me.cboformapagamento.Items.AddRange(New Object() {"0 - Caixa da Empresa", "1 - Boleto", "2 - Cheque pré compensado", "3 - Em C/C", "4 - Outra"})
        Me.cboformapagamento.Location = New System.Drawing.Point(267, 26)
        Me.cboformapagamento.Name = "cboformapagamento"
        Me.cboformapagamento.Size = New System.Drawing.Size(269, 21)
        Me.cboformapagamento.TabIndex = 5
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(265, 10)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(120, 13)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "Forma de Recebimento:"
        '
        'mskvalorpago
        '
        Me.mskvalorpago.Enabled = False
        Me.mskvalorpago.Location = New System.Drawing.Point(171, 26)
        Me.mskvalorpago.Name = "mskvalorpago"
        Me.mskvalorpago.Size = New System.Drawing.Size(90, 20)
        Me.mskvalorpago.TabIndex = 3
        Me.mskvalorpago.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvalorpago.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(171, 10)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(83, 13)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "Total Recebido:"
        '
        'mskdatapgamento
        '
        Me.mskdatapgamento.Enabled = False
        Me.mskdatapgamento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mskdatapgamento.Location = New System.Drawing.Point(11, 26)
        Me.mskdatapgamento.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.mskdatapgamento.MinDate = New Date(1995, 1, 1, 0, 0, 0, 0)
        Me.mskdatapgamento.Name = "mskdatapgamento"
        Me.mskdatapgamento.Size = New System.Drawing.Size(86, 20)
        Me.mskdatapgamento.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(104, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Data Compensação:"
        '
        'lblidbanco
        '
        Me.lblidbanco.BackColor = System.Drawing.Color.Transparent
        Me.lblidbanco.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidbanco.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidbanco.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidbanco.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidbanco.ImageKey = "(none)"
        Me.lblidbanco.Location = New System.Drawing.Point(320, 84)
        Me.lblidbanco.Name = "lblidbanco"
        Me.lblidbanco.Size = New System.Drawing.Size(33, 13)
        Me.lblidbanco.TabIndex = 69
        Me.lblidbanco.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidbanco.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cboNumBanco)
        Me.GroupBox3.Controls.Add(Me.cmdCancelar)
        Me.GroupBox3.Controls.Add(Me.cmdAlterar)
        Me.GroupBox3.Controls.Add(Me.lblIdespecie)
        Me.GroupBox3.Controls.Add(Me.cboespecie)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.txtnumcheque)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.cboformapagamento)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.mskvalorpago)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.mskdatapgamento)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.lblidbanco)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 9)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(542, 97)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'frmValesAcerto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(557, 114)
        Me.Controls.Add(Me.GroupBox3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmValesAcerto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Desconto/Compensação de Vales/Adiantamentos feitos à funcionários"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboNumBanco As System.Windows.Forms.ComboBox
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAlterar As System.Windows.Forms.Button
    Friend WithEvents lblIdespecie As System.Windows.Forms.Label
    Friend WithEvents cboespecie As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtnumcheque As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cboformapagamento As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents mskvalorpago As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents mskdatapgamento As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblidbanco As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
End Class
