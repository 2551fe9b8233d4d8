<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImpContas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImpContas))
        Me.mskvencimentofinal = New System.Windows.Forms.DateTimePicker()
        Me.mskvencimentoinicial = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cboReferencia = New System.Windows.Forms.ComboBox()
        Me.rbAReceber = New System.Windows.Forms.RadioButton()
        Me.rbAPagar = New System.Windows.Forms.RadioButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnSair = New System.Windows.Forms.Button()
        Me.cmdConfirma = New System.Windows.Forms.Button()
        Me.chkAgrupar = New System.Windows.Forms.CheckBox()
        Me.lblCodContabil = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cboCodContabil = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'mskvencimentofinal
        '
        Me.mskvencimentofinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mskvencimentofinal.Location = New System.Drawing.Point(142, 59)
        Me.mskvencimentofinal.MaxDate = New Date(2040, 12, 31, 0, 0, 0, 0)
        Me.mskvencimentofinal.MinDate = New Date(1995, 1, 1, 0, 0, 0, 0)
        Me.mskvencimentofinal.Name = "mskvencimentofinal"
        Me.mskvencimentofinal.Size = New System.Drawing.Size(98, 20)
        Me.mskvencimentofinal.TabIndex = 10
        '
        'mskvencimentoinicial
        '
        Me.mskvencimentoinicial.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mskvencimentoinicial.Location = New System.Drawing.Point(12, 59)
        Me.mskvencimentoinicial.MaxDate = New Date(2040, 12, 31, 0, 0, 0, 0)
        Me.mskvencimentoinicial.MinDate = New Date(1995, 1, 1, 0, 0, 0, 0)
        Me.mskvencimentoinicial.Name = "mskvencimentoinicial"
        Me.mskvencimentoinicial.Size = New System.Drawing.Size(98, 20)
        Me.mskvencimentoinicial.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(118, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "a"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Período de Vencimento:"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"Todos", "A Receber", "Recebidos"})
        Me.cboStatus.Location = New System.Drawing.Point(12, 97)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(228, 21)
        Me.cboStatus.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Status"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 163)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 50
        Me.Label10.Text = "Referência:"
        '
        'cboReferencia
        '
        Me.cboReferencia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReferencia.FormattingEnabled = True
        Me.cboReferencia.Items.AddRange(New Object() {"Vencimento", "Pagamento"})
        Me.cboReferencia.Location = New System.Drawing.Point(12, 177)
        Me.cboReferencia.Name = "cboReferencia"
        Me.cboReferencia.Size = New System.Drawing.Size(98, 21)
        Me.cboReferencia.TabIndex = 51
        '
        'rbAReceber
        '
        Me.rbAReceber.AutoSize = True
        Me.rbAReceber.Checked = True
        Me.rbAReceber.Location = New System.Drawing.Point(13, 13)
        Me.rbAReceber.Name = "rbAReceber"
        Me.rbAReceber.Size = New System.Drawing.Size(111, 17)
        Me.rbAReceber.TabIndex = 52
        Me.rbAReceber.TabStop = True
        Me.rbAReceber.Text = "Contas a Receber"
        Me.rbAReceber.UseVisualStyleBackColor = True
        '
        'rbAPagar
        '
        Me.rbAPagar.AutoSize = True
        Me.rbAPagar.Location = New System.Drawing.Point(142, 12)
        Me.rbAPagar.Name = "rbAPagar"
        Me.rbAPagar.Size = New System.Drawing.Size(98, 17)
        Me.rbAPagar.TabIndex = 53
        Me.rbAPagar.Text = "Contas a Pagar"
        Me.rbAPagar.UseVisualStyleBackColor = True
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
        'btnSair
        '
        Me.btnSair.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.ImageKey = "Shutdown.ico"
        Me.btnSair.ImageList = Me.ImageList2
        Me.btnSair.Location = New System.Drawing.Point(358, 209)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(62, 53)
        Me.btnSair.TabIndex = 108
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'cmdConfirma
        '
        Me.cmdConfirma.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdConfirma.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdConfirma.ImageKey = "Symbol-Check.ico"
        Me.cmdConfirma.ImageList = Me.ImageList2
        Me.cmdConfirma.Location = New System.Drawing.Point(10, 209)
        Me.cmdConfirma.Name = "cmdConfirma"
        Me.cmdConfirma.Size = New System.Drawing.Size(62, 53)
        Me.cmdConfirma.TabIndex = 107
        Me.cmdConfirma.Text = "&OK"
        Me.cmdConfirma.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdConfirma.UseVisualStyleBackColor = False
        '
        'chkAgrupar
        '
        Me.chkAgrupar.AutoSize = True
        Me.chkAgrupar.Location = New System.Drawing.Point(126, 179)
        Me.chkAgrupar.Name = "chkAgrupar"
        Me.chkAgrupar.Size = New System.Drawing.Size(63, 17)
        Me.chkAgrupar.TabIndex = 109
        Me.chkAgrupar.Text = "Agrupar"
        Me.chkAgrupar.UseVisualStyleBackColor = True
        '
        'lblCodContabil
        '
        Me.lblCodContabil.BackColor = System.Drawing.Color.Transparent
        Me.lblCodContabil.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodContabil.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodContabil.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodContabil.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodContabil.ImageKey = "(none)"
        Me.lblCodContabil.Location = New System.Drawing.Point(394, 124)
        Me.lblCodContabil.Name = "lblCodContabil"
        Me.lblCodContabil.Size = New System.Drawing.Size(33, 14)
        Me.lblCodContabil.TabIndex = 112
        Me.lblCodContabil.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(11, 123)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(204, 13)
        Me.Label15.TabIndex = 110
        Me.Label15.Text = "Código Contábil associado ao movimento:"
        '
        'cboCodContabil
        '
        Me.cboCodContabil.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboCodContabil.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCodContabil.FormattingEnabled = True
        Me.cboCodContabil.Location = New System.Drawing.Point(13, 139)
        Me.cboCodContabil.Name = "cboCodContabil"
        Me.cboCodContabil.Size = New System.Drawing.Size(414, 21)
        Me.cboCodContabil.TabIndex = 111
        '
        'frmImpContas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(432, 274)
        Me.Controls.Add(Me.lblCodContabil)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cboCodContabil)
        Me.Controls.Add(Me.chkAgrupar)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.cmdConfirma)
        Me.Controls.Add(Me.rbAPagar)
        Me.Controls.Add(Me.rbAReceber)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cboReferencia)
        Me.Controls.Add(Me.mskvencimentofinal)
        Me.Controls.Add(Me.mskvencimentoinicial)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboStatus)
        Me.Controls.Add(Me.Label2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImpContas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Impressão"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mskvencimentofinal As DateTimePicker
    Friend WithEvents mskvencimentoinicial As DateTimePicker
    Friend WithEvents Label6 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents cboStatus As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents cboReferencia As ComboBox
    Friend WithEvents rbAReceber As RadioButton
    Friend WithEvents rbAPagar As RadioButton
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents btnSair As Button
    Friend WithEvents cmdConfirma As Button
    Friend WithEvents chkAgrupar As CheckBox
    Friend WithEvents lblCodContabil As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents cboCodContabil As ComboBox
End Class
