<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditorDeFormulas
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstPropriedades = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblexpressao = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblResultado = New System.Windows.Forms.Label()
        Me.lblidformula = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtExpressao = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnbs = New System.Windows.Forms.Button()
        Me.btnExpoente = New System.Windows.Forms.Button()
        Me.btnFechaP = New System.Windows.Forms.Button()
        Me.btnAbreP = New System.Windows.Forms.Button()
        Me.btnsoma = New System.Windows.Forms.Button()
        Me.btndecimal = New System.Windows.Forms.Button()
        Me.btnsubtracao = New System.Windows.Forms.Button()
        Me.btn3 = New System.Windows.Forms.Button()
        Me.btn2 = New System.Windows.Forms.Button()
        Me.btn0 = New System.Windows.Forms.Button()
        Me.btn1 = New System.Windows.Forms.Button()
        Me.btnmultiplicacao = New System.Windows.Forms.Button()
        Me.btn6 = New System.Windows.Forms.Button()
        Me.btn5 = New System.Windows.Forms.Button()
        Me.btn4 = New System.Windows.Forms.Button()
        Me.btndivisao = New System.Windows.Forms.Button()
        Me.btn9 = New System.Windows.Forms.Button()
        Me.btn8 = New System.Windows.Forms.Button()
        Me.btn7 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnAplicar = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.lbluso = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(381, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Propriedades"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstPropriedades
        '
        Me.lstPropriedades.FormattingEnabled = True
        Me.lstPropriedades.Location = New System.Drawing.Point(12, 30)
        Me.lstPropriedades.Name = "lstPropriedades"
        Me.lstPropriedades.Size = New System.Drawing.Size(381, 238)
        Me.lstPropriedades.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(614, 180)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(292, 20)
        Me.Label2.TabIndex = 102
        Me.Label2.Text = "Resultado utilizando valores teste"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblexpressao
        '
        Me.lblexpressao.BackColor = System.Drawing.Color.LightBlue
        Me.lblexpressao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblexpressao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblexpressao.Location = New System.Drawing.Point(399, 127)
        Me.lblexpressao.Name = "lblexpressao"
        Me.lblexpressao.Size = New System.Drawing.Size(507, 41)
        Me.lblexpressao.TabIndex = 101
        Me.lblexpressao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(399, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(507, 20)
        Me.Label4.TabIndex = 100
        Me.Label4.Text = "Expressão utilizando valores teste"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblResultado
        '
        Me.lblResultado.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblResultado.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultado.Location = New System.Drawing.Point(642, 202)
        Me.lblResultado.Name = "lblResultado"
        Me.lblResultado.Size = New System.Drawing.Size(264, 32)
        Me.lblResultado.TabIndex = 99
        Me.lblResultado.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblidformula
        '
        Me.lblidformula.BackColor = System.Drawing.Color.Transparent
        Me.lblidformula.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidformula.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidformula.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidformula.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidformula.ImageKey = "(none)"
        Me.lblidformula.Location = New System.Drawing.Point(563, 181)
        Me.lblidformula.Name = "lblidformula"
        Me.lblidformula.Size = New System.Drawing.Size(36, 13)
        Me.lblidformula.TabIndex = 98
        Me.lblidformula.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidformula.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(399, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(507, 20)
        Me.Label3.TabIndex = 97
        Me.Label3.Text = "Expressão"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtExpressao
        '
        Me.txtExpressao.Enabled = False
        Me.txtExpressao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExpressao.Location = New System.Drawing.Point(399, 32)
        Me.txtExpressao.Multiline = True
        Me.txtExpressao.Name = "txtExpressao"
        Me.txtExpressao.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtExpressao.Size = New System.Drawing.Size(507, 74)
        Me.txtExpressao.TabIndex = 96
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnbs)
        Me.GroupBox1.Controls.Add(Me.btnExpoente)
        Me.GroupBox1.Controls.Add(Me.btnFechaP)
        Me.GroupBox1.Controls.Add(Me.btnAbreP)
        Me.GroupBox1.Controls.Add(Me.btnsoma)
        Me.GroupBox1.Controls.Add(Me.btndecimal)
        Me.GroupBox1.Controls.Add(Me.btnsubtracao)
        Me.GroupBox1.Controls.Add(Me.btn3)
        Me.GroupBox1.Controls.Add(Me.btn2)
        Me.GroupBox1.Controls.Add(Me.btn0)
        Me.GroupBox1.Controls.Add(Me.btn1)
        Me.GroupBox1.Controls.Add(Me.btnmultiplicacao)
        Me.GroupBox1.Controls.Add(Me.btn6)
        Me.GroupBox1.Controls.Add(Me.btn5)
        Me.GroupBox1.Controls.Add(Me.btn4)
        Me.GroupBox1.Controls.Add(Me.btndivisao)
        Me.GroupBox1.Controls.Add(Me.btn9)
        Me.GroupBox1.Controls.Add(Me.btn8)
        Me.GroupBox1.Controls.Add(Me.btn7)
        Me.GroupBox1.Location = New System.Drawing.Point(399, 171)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(117, 92)
        Me.GroupBox1.TabIndex = 103
        Me.GroupBox1.TabStop = False
        '
        'btnbs
        '
        Me.btnbs.Location = New System.Drawing.Point(92, 9)
        Me.btnbs.Name = "btnbs"
        Me.btnbs.Size = New System.Drawing.Size(18, 21)
        Me.btnbs.TabIndex = 23
        Me.btnbs.Text = "<"
        Me.btnbs.UseVisualStyleBackColor = True
        '
        'btnExpoente
        '
        Me.btnExpoente.Location = New System.Drawing.Point(92, 69)
        Me.btnExpoente.Name = "btnExpoente"
        Me.btnExpoente.Size = New System.Drawing.Size(18, 21)
        Me.btnExpoente.TabIndex = 22
        Me.btnExpoente.Text = "^"
        Me.btnExpoente.UseVisualStyleBackColor = True
        '
        'btnFechaP
        '
        Me.btnFechaP.Location = New System.Drawing.Point(92, 49)
        Me.btnFechaP.Name = "btnFechaP"
        Me.btnFechaP.Size = New System.Drawing.Size(18, 21)
        Me.btnFechaP.TabIndex = 21
        Me.btnFechaP.Text = ")"
        Me.btnFechaP.UseVisualStyleBackColor = True
        '
        'btnAbreP
        '
        Me.btnAbreP.Location = New System.Drawing.Point(92, 28)
        Me.btnAbreP.Name = "btnAbreP"
        Me.btnAbreP.Size = New System.Drawing.Size(18, 21)
        Me.btnAbreP.TabIndex = 20
        Me.btnAbreP.Text = "("
        Me.btnAbreP.UseVisualStyleBackColor = True
        '
        'btnsoma
        '
        Me.btnsoma.Location = New System.Drawing.Point(70, 68)
        Me.btnsoma.Name = "btnsoma"
        Me.btnsoma.Size = New System.Drawing.Size(18, 21)
        Me.btnsoma.TabIndex = 15
        Me.btnsoma.Text = "+"
        Me.btnsoma.UseVisualStyleBackColor = True
        '
        'btndecimal
        '
        Me.btndecimal.Location = New System.Drawing.Point(49, 68)
        Me.btndecimal.Name = "btndecimal"
        Me.btndecimal.Size = New System.Drawing.Size(18, 21)
        Me.btndecimal.TabIndex = 14
        Me.btndecimal.Text = "."
        Me.btndecimal.UseVisualStyleBackColor = True
        '
        'btnsubtracao
        '
        Me.btnsubtracao.Location = New System.Drawing.Point(70, 48)
        Me.btnsubtracao.Name = "btnsubtracao"
        Me.btnsubtracao.Size = New System.Drawing.Size(18, 21)
        Me.btnsubtracao.TabIndex = 19
        Me.btnsubtracao.Text = "-"
        Me.btnsubtracao.UseVisualStyleBackColor = True
        '
        'btn3
        '
        Me.btn3.Location = New System.Drawing.Point(49, 48)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(18, 21)
        Me.btn3.TabIndex = 18
        Me.btn3.Text = "3"
        Me.btn3.UseVisualStyleBackColor = True
        '
        'btn2
        '
        Me.btn2.Location = New System.Drawing.Point(28, 48)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(18, 21)
        Me.btn2.TabIndex = 17
        Me.btn2.Text = "2"
        Me.btn2.UseVisualStyleBackColor = True
        '
        'btn0
        '
        Me.btn0.Location = New System.Drawing.Point(7, 68)
        Me.btn0.Name = "btn0"
        Me.btn0.Size = New System.Drawing.Size(39, 20)
        Me.btn0.TabIndex = 16
        Me.btn0.Text = "0"
        Me.btn0.UseVisualStyleBackColor = True
        '
        'btn1
        '
        Me.btn1.Location = New System.Drawing.Point(7, 48)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(18, 21)
        Me.btn1.TabIndex = 7
        Me.btn1.Text = "1"
        Me.btn1.UseVisualStyleBackColor = True
        '
        'btnmultiplicacao
        '
        Me.btnmultiplicacao.Location = New System.Drawing.Point(70, 28)
        Me.btnmultiplicacao.Name = "btnmultiplicacao"
        Me.btnmultiplicacao.Size = New System.Drawing.Size(18, 21)
        Me.btnmultiplicacao.TabIndex = 8
        Me.btnmultiplicacao.Text = "*"
        Me.btnmultiplicacao.UseVisualStyleBackColor = True
        '
        'btn6
        '
        Me.btn6.Location = New System.Drawing.Point(49, 28)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(18, 21)
        Me.btn6.TabIndex = 5
        Me.btn6.Text = "6"
        Me.btn6.UseVisualStyleBackColor = True
        '
        'btn5
        '
        Me.btn5.Location = New System.Drawing.Point(28, 28)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(18, 21)
        Me.btn5.TabIndex = 6
        Me.btn5.Text = "5"
        Me.btn5.UseVisualStyleBackColor = True
        '
        'btn4
        '
        Me.btn4.Location = New System.Drawing.Point(7, 28)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(18, 21)
        Me.btn4.TabIndex = 11
        Me.btn4.Text = "4"
        Me.btn4.UseVisualStyleBackColor = True
        '
        'btndivisao
        '
        Me.btndivisao.Location = New System.Drawing.Point(70, 8)
        Me.btndivisao.Name = "btndivisao"
        Me.btndivisao.Size = New System.Drawing.Size(18, 21)
        Me.btndivisao.TabIndex = 12
        Me.btndivisao.Text = "/"
        Me.btndivisao.UseVisualStyleBackColor = True
        '
        'btn9
        '
        Me.btn9.Location = New System.Drawing.Point(49, 8)
        Me.btn9.Name = "btn9"
        Me.btn9.Size = New System.Drawing.Size(18, 21)
        Me.btn9.TabIndex = 9
        Me.btn9.Text = "9"
        Me.btn9.UseVisualStyleBackColor = True
        '
        'btn8
        '
        Me.btn8.Location = New System.Drawing.Point(28, 8)
        Me.btn8.Name = "btn8"
        Me.btn8.Size = New System.Drawing.Size(18, 21)
        Me.btn8.TabIndex = 10
        Me.btn8.Text = "8"
        Me.btn8.UseVisualStyleBackColor = True
        '
        'btn7
        '
        Me.btn7.Location = New System.Drawing.Point(7, 8)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(18, 21)
        Me.btn7.TabIndex = 13
        Me.btn7.Text = "7"
        Me.btn7.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.Color.Transparent
        Me.Button2.Image = My.Resources.Resources.sair_36x26
        Me.Button2.Location = New System.Drawing.Point(876, 240)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(30, 32)
        Me.Button2.TabIndex = 107
        Me.Button2.TabStop = False
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnAplicar
        '
        Me.btnAplicar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAplicar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAplicar.ForeColor = System.Drawing.Color.Transparent
        Me.btnAplicar.Image = My.Resources.Resources.Igual_36x36
        Me.btnAplicar.Location = New System.Drawing.Point(606, 202)
        Me.btnAplicar.Name = "btnAplicar"
        Me.btnAplicar.Size = New System.Drawing.Size(30, 32)
        Me.btnAplicar.TabIndex = 106
        Me.btnAplicar.TabStop = False
        Me.btnAplicar.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.ForeColor = System.Drawing.Color.Transparent
        Me.btnOk.Image = My.Resources.Resources.Ok_36x36
        Me.btnOk.Location = New System.Drawing.Point(527, 231)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(30, 32)
        Me.btnOk.TabIndex = 105
        Me.btnOk.TabStop = False
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnLimpar
        '
        Me.btnLimpar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLimpar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimpar.ForeColor = System.Drawing.Color.Transparent
        Me.btnLimpar.Image = My.Resources.Resources.Excluir_36x36
        Me.btnLimpar.Location = New System.Drawing.Point(525, 178)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(30, 32)
        Me.btnLimpar.TabIndex = 104
        Me.btnLimpar.TabStop = False
        Me.btnLimpar.UseVisualStyleBackColor = True
        '
        'lbluso
        '
        Me.lbluso.BackColor = System.Drawing.Color.Transparent
        Me.lbluso.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbluso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbluso.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbluso.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lbluso.ImageKey = "(none)"
        Me.lbluso.Location = New System.Drawing.Point(564, 199)
        Me.lbluso.Name = "lbluso"
        Me.lbluso.Size = New System.Drawing.Size(36, 13)
        Me.lbluso.TabIndex = 108
        Me.lbluso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbluso.Visible = False
        '
        'frmEditorDeFormulas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ClientSize = New System.Drawing.Size(918, 276)
        Me.Controls.Add(Me.lbluso)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btnAplicar)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblexpressao)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblResultado)
        Me.Controls.Add(Me.lblidformula)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtExpressao)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstPropriedades)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmEditorDeFormulas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "  MileRo - Editor de Fórmulas"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstPropriedades As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblexpressao As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblResultado As System.Windows.Forms.Label
    Friend WithEvents lblidformula As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtExpressao As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnbs As System.Windows.Forms.Button
    Friend WithEvents btnExpoente As System.Windows.Forms.Button
    Friend WithEvents btnFechaP As System.Windows.Forms.Button
    Friend WithEvents btnAbreP As System.Windows.Forms.Button
    Friend WithEvents btnsoma As System.Windows.Forms.Button
    Friend WithEvents btndecimal As System.Windows.Forms.Button
    Friend WithEvents btnsubtracao As System.Windows.Forms.Button
    Friend WithEvents btn3 As System.Windows.Forms.Button
    Friend WithEvents btn2 As System.Windows.Forms.Button
    Friend WithEvents btn0 As System.Windows.Forms.Button
    Friend WithEvents btn1 As System.Windows.Forms.Button
    Friend WithEvents btnmultiplicacao As System.Windows.Forms.Button
    Friend WithEvents btn6 As System.Windows.Forms.Button
    Friend WithEvents btn5 As System.Windows.Forms.Button
    Friend WithEvents btn4 As System.Windows.Forms.Button
    Friend WithEvents btndivisao As System.Windows.Forms.Button
    Friend WithEvents btn9 As System.Windows.Forms.Button
    Friend WithEvents btn8 As System.Windows.Forms.Button
    Friend WithEvents btn7 As System.Windows.Forms.Button
    Friend WithEvents btnLimpar As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnAplicar As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents lbluso As Label
End Class
