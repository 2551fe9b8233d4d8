<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImpressoraCupom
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImpressoraCupom))
        Me.Label153 = New System.Windows.Forms.Label()
        Me.cboImpCupom = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbodescricao = New System.Windows.Forms.ComboBox()
        Me.txtnomecompimpcupom = New System.Windows.Forms.TextBox()
        Me.txtComando1 = New System.Windows.Forms.TextBox()
        Me.txtComando2 = New System.Windows.Forms.TextBox()
        Me.txtComando3 = New System.Windows.Forms.TextBox()
        Me.txtComando4 = New System.Windows.Forms.TextBox()
        Me.txtComando5 = New System.Windows.Forms.TextBox()
        Me.txtComando6 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdSair = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Location = New System.Drawing.Point(12, 18)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(114, 13)
        Me.Label153.TabIndex = 0
        Me.Label153.Text = "Impressora de cupons:"
        '
        'cboImpCupom
        '
        Me.cboImpCupom.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboImpCupom.FormattingEnabled = True
        Me.cboImpCupom.Location = New System.Drawing.Point(15, 34)
        Me.cboImpCupom.Name = "cboImpCupom"
        Me.cboImpCupom.Size = New System.Drawing.Size(266, 20)
        Me.cboImpCupom.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(169, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Nome do compartilhamento (rede):"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(179, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Comandos para abertura de Gaveta:"
        '
        'cbodescricao
        '
        Me.cbodescricao.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbodescricao.FormattingEnabled = True
        Me.cbodescricao.Location = New System.Drawing.Point(15, 122)
        Me.cbodescricao.Name = "cbodescricao"
        Me.cbodescricao.Size = New System.Drawing.Size(266, 20)
        Me.cbodescricao.TabIndex = 5
        '
        'txtnomecompimpcupom
        '
        Me.txtnomecompimpcupom.Location = New System.Drawing.Point(15, 76)
        Me.txtnomecompimpcupom.Name = "txtnomecompimpcupom"
        Me.txtnomecompimpcupom.Size = New System.Drawing.Size(375, 20)
        Me.txtnomecompimpcupom.TabIndex = 3
        '
        'txtComando1
        '
        Me.txtComando1.Location = New System.Drawing.Point(15, 148)
        Me.txtComando1.Name = "txtComando1"
        Me.txtComando1.Size = New System.Drawing.Size(39, 20)
        Me.txtComando1.TabIndex = 6
        '
        'txtComando2
        '
        Me.txtComando2.Location = New System.Drawing.Point(60, 148)
        Me.txtComando2.Name = "txtComando2"
        Me.txtComando2.Size = New System.Drawing.Size(39, 20)
        Me.txtComando2.TabIndex = 7
        '
        'txtComando3
        '
        Me.txtComando3.Location = New System.Drawing.Point(105, 148)
        Me.txtComando3.Name = "txtComando3"
        Me.txtComando3.Size = New System.Drawing.Size(39, 20)
        Me.txtComando3.TabIndex = 8
        '
        'txtComando4
        '
        Me.txtComando4.Location = New System.Drawing.Point(152, 148)
        Me.txtComando4.Name = "txtComando4"
        Me.txtComando4.Size = New System.Drawing.Size(39, 20)
        Me.txtComando4.TabIndex = 9
        '
        'txtComando5
        '
        Me.txtComando5.Location = New System.Drawing.Point(197, 148)
        Me.txtComando5.Name = "txtComando5"
        Me.txtComando5.Size = New System.Drawing.Size(39, 20)
        Me.txtComando5.TabIndex = 10
        '
        'txtComando6
        '
        Me.txtComando6.Location = New System.Drawing.Point(242, 148)
        Me.txtComando6.Name = "txtComando6"
        Me.txtComando6.Size = New System.Drawing.Size(39, 20)
        Me.txtComando6.TabIndex = 11
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.alterar_36x361
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(297, 140)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 28)
        Me.Button1.TabIndex = 12
        Me.Button1.TabStop = False
        Me.Button1.Text = "&Testar"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmdSair
        '
        Me.cmdSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSair.Image = My.Resources.Resources.fechar_36x36
        Me.cmdSair.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSair.Location = New System.Drawing.Point(311, 190)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.Size = New System.Drawing.Size(91, 28)
        Me.cmdSair.TabIndex = 14
        Me.cmdSair.TabStop = False
        Me.cmdSair.Text = "&Fechar"
        Me.cmdSair.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSair.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = My.Resources.Resources.Ok_36x361
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(9, 190)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(79, 28)
        Me.Button2.TabIndex = 13
        Me.Button2.TabStop = False
        Me.Button2.Text = "&Gravar"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'frmImpressoraCupom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(405, 223)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtComando6)
        Me.Controls.Add(Me.txtComando5)
        Me.Controls.Add(Me.txtComando4)
        Me.Controls.Add(Me.txtComando3)
        Me.Controls.Add(Me.txtComando2)
        Me.Controls.Add(Me.txtComando1)
        Me.Controls.Add(Me.txtnomecompimpcupom)
        Me.Controls.Add(Me.cmdSair)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbodescricao)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label153)
        Me.Controls.Add(Me.cboImpCupom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmImpressoraCupom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuração Adicional"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents cboImpCupom As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbodescricao As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSair As System.Windows.Forms.Button
    Friend WithEvents txtnomecompimpcupom As System.Windows.Forms.TextBox
    Friend WithEvents txtComando1 As System.Windows.Forms.TextBox
    Friend WithEvents txtComando2 As System.Windows.Forms.TextBox
    Friend WithEvents txtComando3 As System.Windows.Forms.TextBox
    Friend WithEvents txtComando4 As System.Windows.Forms.TextBox
    Friend WithEvents txtComando5 As System.Windows.Forms.TextBox
    Friend WithEvents txtComando6 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
