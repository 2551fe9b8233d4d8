<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImpCaixa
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImpCaixa))
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.dtFinal = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtInicial = New System.Windows.Forms.DateTimePicker()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnSair = New System.Windows.Forms.Button()
        Me.cmdConfirma = New System.Windows.Forms.Button()
        Me.chkGrafico = New System.Windows.Forms.CheckBox()
        Me.chkContabil = New System.Windows.Forms.RadioButton()
        Me.chkFormaRec = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'lblTitulo
        '
        Me.lblTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(-3, 4)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(246, 24)
        Me.lblTitulo.TabIndex = 104
        Me.lblTitulo.Text = "RELATÓRIO"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(91, 194)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(60, 17)
        Me.RadioButton2.TabIndex = 103
        Me.RadioButton2.Text = "Imprimir"
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.RadioButton2.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(91, 168)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(69, 17)
        Me.RadioButton1.TabIndex = 102
        Me.RadioButton1.Text = "Visualizar"
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.RadioButton1.Visible = False
        '
        'dtFinal
        '
        Me.dtFinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFinal.Location = New System.Drawing.Point(143, 60)
        Me.dtFinal.MaxDate = New Date(2020, 12, 31, 0, 0, 0, 0)
        Me.dtFinal.MinDate = New Date(1995, 1, 1, 0, 0, 0, 0)
        Me.dtFinal.Name = "dtFinal"
        Me.dtFinal.Size = New System.Drawing.Size(86, 20)
        Me.dtFinal.TabIndex = 101
        Me.dtFinal.Value = New Date(2020, 12, 31, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(140, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "Data Final:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtInicial
        '
        Me.dtInicial.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicial.Location = New System.Drawing.Point(12, 59)
        Me.dtInicial.MaxDate = New Date(2020, 12, 31, 0, 0, 0, 0)
        Me.dtInicial.MinDate = New Date(1995, 1, 1, 0, 0, 0, 0)
        Me.dtInicial.Name = "dtInicial"
        Me.dtInicial.Size = New System.Drawing.Size(86, 20)
        Me.dtInicial.TabIndex = 99
        Me.dtInicial.Value = New Date(2020, 12, 31, 0, 0, 0, 0)
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(9, 44)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(63, 13)
        Me.Label39.TabIndex = 98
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
        'btnSair
        '
        Me.btnSair.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.ImageKey = "Shutdown.ico"
        Me.btnSair.ImageList = Me.ImageList2
        Me.btnSair.Location = New System.Drawing.Point(167, 160)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(62, 53)
        Me.btnSair.TabIndex = 106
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
        Me.cmdConfirma.Location = New System.Drawing.Point(12, 160)
        Me.cmdConfirma.Name = "cmdConfirma"
        Me.cmdConfirma.Size = New System.Drawing.Size(62, 53)
        Me.cmdConfirma.TabIndex = 105
        Me.cmdConfirma.Text = "&OK"
        Me.cmdConfirma.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdConfirma.UseVisualStyleBackColor = False
        '
        'chkGrafico
        '
        Me.chkGrafico.AutoSize = True
        Me.chkGrafico.Location = New System.Drawing.Point(167, 108)
        Me.chkGrafico.Name = "chkGrafico"
        Me.chkGrafico.Size = New System.Drawing.Size(60, 17)
        Me.chkGrafico.TabIndex = 108
        Me.chkGrafico.Text = "Gráfico"
        Me.chkGrafico.UseVisualStyleBackColor = True
        Me.chkGrafico.Visible = False
        '
        'chkContabil
        '
        Me.chkContabil.AutoSize = True
        Me.chkContabil.Location = New System.Drawing.Point(15, 108)
        Me.chkContabil.Name = "chkContabil"
        Me.chkContabil.Size = New System.Drawing.Size(146, 17)
        Me.chkContabil.TabIndex = 109
        Me.chkContabil.Text = "Agrupar por Cód. Contábil"
        Me.chkContabil.UseVisualStyleBackColor = True
        '
        'chkFormaRec
        '
        Me.chkFormaRec.AutoSize = True
        Me.chkFormaRec.Location = New System.Drawing.Point(15, 131)
        Me.chkFormaRec.Name = "chkFormaRec"
        Me.chkFormaRec.Size = New System.Drawing.Size(193, 17)
        Me.chkFormaRec.TabIndex = 110
        Me.chkFormaRec.Text = "Agrupar por Forma Receb./Espécie"
        Me.chkFormaRec.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Location = New System.Drawing.Point(15, 86)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(111, 17)
        Me.RadioButton3.TabIndex = 111
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Sem agrupamento"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'frmImpCaixa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(240, 232)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.chkFormaRec)
        Me.Controls.Add(Me.chkContabil)
        Me.Controls.Add(Me.chkGrafico)
        Me.Controls.Add(Me.lblTitulo)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.dtFinal)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtInicial)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.cmdConfirma)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImpCaixa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Impressão"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitulo As Label
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents dtFinal As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents dtInicial As DateTimePicker
    Friend WithEvents Label39 As Label
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents btnSair As Button
    Friend WithEvents cmdConfirma As Button
    Friend WithEvents chkGrafico As CheckBox
    Friend WithEvents chkContabil As RadioButton
    Friend WithEvents chkFormaRec As RadioButton
    Friend WithEvents RadioButton3 As RadioButton
End Class
