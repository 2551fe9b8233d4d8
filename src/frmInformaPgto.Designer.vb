<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInformaPgto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInformaPgto))
        Me.v = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.msktotal = New System.Windows.Forms.MaskedTextBox()
        Me.mskdata = New System.Windows.Forms.DateTimePicker()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblArquivo = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtemail = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtdetalhamento = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboBanco = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.v.SuspendLayout()
        Me.SuspendLayout()
        '
        'v
        '
        Me.v.Controls.Add(Me.Label4)
        Me.v.Controls.Add(Me.Label20)
        Me.v.Controls.Add(Me.msktotal)
        Me.v.Controls.Add(Me.mskdata)
        Me.v.Controls.Add(Me.btnSair)
        Me.v.Controls.Add(Me.cmdOK)
        Me.v.Controls.Add(Me.Button1)
        Me.v.Controls.Add(Me.lblArquivo)
        Me.v.Controls.Add(Me.Label43)
        Me.v.Controls.Add(Me.txtemail)
        Me.v.Controls.Add(Me.Label3)
        Me.v.Controls.Add(Me.txtdetalhamento)
        Me.v.Controls.Add(Me.Label2)
        Me.v.Controls.Add(Me.cboBanco)
        Me.v.Controls.Add(Me.Label1)
        Me.v.Location = New System.Drawing.Point(12, 12)
        Me.v.Name = "v"
        Me.v.Size = New System.Drawing.Size(499, 277)
        Me.v.TabIndex = 0
        Me.v.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 258)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(355, 12)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Nota: O envio do comprovante é opcional, mas facilitará a identificação do pagame" & _
    "nto"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(107, 132)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(51, 13)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "Valor R$:"
        '
        'msktotal
        '
        Me.msktotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.msktotal.Location = New System.Drawing.Point(110, 148)
        Me.msktotal.Name = "msktotal"
        Me.msktotal.Size = New System.Drawing.Size(106, 20)
        Me.msktotal.TabIndex = 7
        Me.msktotal.TabStop = False
        Me.msktotal.Text = "0,00"
        Me.msktotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.msktotal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskdata
        '
        Me.mskdata.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mskdata.Location = New System.Drawing.Point(14, 148)
        Me.mskdata.MaxDate = New Date(2090, 12, 31, 0, 0, 0, 0)
        Me.mskdata.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.mskdata.Name = "mskdata"
        Me.mskdata.Size = New System.Drawing.Size(82, 20)
        Me.mskdata.TabIndex = 5
        Me.mskdata.Value = New Date(2021, 1, 4, 0, 0, 0, 0)
        '
        'btnSair
        '
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSair.FlatAppearance.BorderSize = 0
        Me.btnSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSair.Image = My.Resources.Resources.sair_36x26
        Me.btnSair.Location = New System.Drawing.Point(453, 224)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(43, 40)
        Me.btnSair.TabIndex = 14
        Me.btnSair.TabStop = False
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdOK.FlatAppearance.BorderSize = 0
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOK.Image = My.Resources.Resources.Ok_36x36
        Me.cmdOK.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdOK.Location = New System.Drawing.Point(449, 139)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(47, 66)
        Me.cmdOK.TabIndex = 13
        Me.cmdOK.Text = "&Enviar"
        Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(11, 215)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(133, 21)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Anexar comprovante"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblArquivo
        '
        Me.lblArquivo.BackColor = System.Drawing.Color.Transparent
        Me.lblArquivo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblArquivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArquivo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblArquivo.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblArquivo.ImageKey = "(none)"
        Me.lblArquivo.Location = New System.Drawing.Point(11, 238)
        Me.lblArquivo.Name = "lblArquivo"
        Me.lblArquivo.Size = New System.Drawing.Size(428, 20)
        Me.lblArquivo.TabIndex = 11
        Me.lblArquivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(11, 171)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(101, 13)
        Me.Label43.TabIndex = 8
        Me.Label43.Text = "E-mail para contato:"
        '
        'txtemail
        '
        Me.txtemail.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtemail.Location = New System.Drawing.Point(11, 187)
        Me.txtemail.MaxLength = 40
        Me.txtemail.Name = "txtemail"
        Me.txtemail.Size = New System.Drawing.Size(428, 20)
        Me.txtemail.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(402, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Observações (ref. aquisição licença, criação de funcionalidade, suporte especial." & _
    "..):"
        '
        'txtdetalhamento
        '
        Me.txtdetalhamento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtdetalhamento.Location = New System.Drawing.Point(11, 72)
        Me.txtdetalhamento.MaxLength = 256
        Me.txtdetalhamento.Multiline = True
        Me.txtdetalhamento.Name = "txtdetalhamento"
        Me.txtdetalhamento.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtdetalhamento.Size = New System.Drawing.Size(482, 48)
        Me.txtdetalhamento.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Informe como foi feito o pagamento:"
        '
        'cboBanco
        '
        Me.cboBanco.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBanco.FormattingEnabled = True
        Me.cboBanco.Items.AddRange(New Object() {"Mercado Livre (informar o número da venda nas observações)", "Depósito na Caixa Econômica Federal", "Depósito no Bradesco", "Outra forma (detalhar nas observações)"})
        Me.cboBanco.Location = New System.Drawing.Point(11, 32)
        Me.cboBanco.Name = "cboBanco"
        Me.cboBanco.Size = New System.Drawing.Size(482, 21)
        Me.cboBanco.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 132)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Data Pagamento:"
        '
        'frmInformaPgto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(518, 301)
        Me.Controls.Add(Me.v)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmInformaPgto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informar pagamento do software"
        Me.v.ResumeLayout(False)
        Me.v.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents v As System.Windows.Forms.GroupBox
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblArquivo As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtemail As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtdetalhamento As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboBanco As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mskdata As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents msktotal As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label4 As Label
End Class
