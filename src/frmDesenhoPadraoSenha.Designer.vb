<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDesenhoPadraoSenha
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDesenhoPadraoSenha))
        Me.btnSair = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtpindesbloqueio = New System.Windows.Forms.MaskedTextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblordem = New System.Windows.Forms.Label()
        Me.lblidimagem = New System.Windows.Forms.Label()
        Me.txtFoto1 = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSair
        '
        Me.btnSair.FlatAppearance.BorderSize = 0
        Me.btnSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.ImageIndex = 4
        Me.btnSair.ImageList = Me.ImageList2
        Me.btnSair.Location = New System.Drawing.Point(194, 335)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(66, 39)
        Me.btnSair.TabIndex = 1
        Me.btnSair.Text = "Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnSair, "Fecha a tela atual e retorna para a OS")
        Me.btnSair.UseVisualStyleBackColor = True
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
        Me.ImageList2.Images.SetKeyName(9, "Vista (31).png")
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.ImageIndex = 1
        Me.Button1.ImageList = Me.ImageList2
        Me.Button1.Location = New System.Drawing.Point(18, 335)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(79, 39)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Salvar"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button1, "Grava o padrão atual e retorna para a OS")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.padrao
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(327, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(242, 276)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(19, 301)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(65, 13)
        Me.Label55.TabIndex = 79
        Me.Label55.Text = "Senha (Pin):"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtpindesbloqueio
        '
        Me.txtpindesbloqueio.Location = New System.Drawing.Point(90, 298)
        Me.txtpindesbloqueio.Name = "txtpindesbloqueio"
        Me.txtpindesbloqueio.Size = New System.Drawing.Size(137, 20)
        Me.txtpindesbloqueio.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "01.png")
        Me.ImageList1.Images.SetKeyName(1, "02.png")
        Me.ImageList1.Images.SetKeyName(2, "03.png")
        Me.ImageList1.Images.SetKeyName(3, "04.png")
        Me.ImageList1.Images.SetKeyName(4, "05.png")
        Me.ImageList1.Images.SetKeyName(5, "06.png")
        Me.ImageList1.Images.SetKeyName(6, "07.png")
        Me.ImageList1.Images.SetKeyName(7, "08.png")
        Me.ImageList1.Images.SetKeyName(8, "09.png")
        Me.ImageList1.Images.SetKeyName(9, "10.png")
        Me.ImageList1.Images.SetKeyName(10, "11.png")
        Me.ImageList1.Images.SetKeyName(11, "12.png")
        Me.ImageList1.Images.SetKeyName(12, "01b.png")
        Me.ImageList1.Images.SetKeyName(13, "02b.png")
        Me.ImageList1.Images.SetKeyName(14, "03b.png")
        Me.ImageList1.Images.SetKeyName(15, "04b.png")
        Me.ImageList1.Images.SetKeyName(16, "05b.png")
        Me.ImageList1.Images.SetKeyName(17, "06b.png")
        Me.ImageList1.Images.SetKeyName(18, "07b.png")
        Me.ImageList1.Images.SetKeyName(19, "08b.png")
        Me.ImageList1.Images.SetKeyName(20, "09b.png")
        Me.ImageList1.Images.SetKeyName(21, "10b.png")
        Me.ImageList1.Images.SetKeyName(22, "11b.png")
        Me.ImageList1.Images.SetKeyName(23, "12b.png")
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatAppearance.BorderSize = 0
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Image = My.Resources.Resources.refresh_24X24
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefresh.Location = New System.Drawing.Point(233, 295)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(27, 25)
        Me.btnRefresh.TabIndex = 80
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "Limpa o padrão e senha (Pin) informados")
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'btnImprimir
        '
        Me.btnImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImprimir.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnImprimir.FlatAppearance.BorderSize = 0
        Me.btnImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprimir.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnImprimir.Image = My.Resources.Resources.Print_32
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImprimir.Location = New System.Drawing.Point(123, 335)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(41, 38)
        Me.btnImprimir.TabIndex = 199
        Me.ToolTip1.SetToolTip(Me.btnImprimir, "Imprime o checklist")
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(28, 380)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(95, 17)
        Me.CheckBox1.TabIndex = 81
        Me.CheckBox1.Text = "Linha contínua"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.padrao
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Location = New System.Drawing.Point(28, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(232, 280)
        Me.PictureBox1.TabIndex = 82
        Me.PictureBox1.TabStop = False
        '
        'lblordem
        '
        Me.lblordem.BackColor = System.Drawing.Color.Transparent
        Me.lblordem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblordem.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblordem.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblordem.ImageKey = "(none)"
        Me.lblordem.Location = New System.Drawing.Point(0, 26)
        Me.lblordem.Name = "lblordem"
        Me.lblordem.Size = New System.Drawing.Size(33, 14)
        Me.lblordem.TabIndex = 154
        Me.lblordem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblordem.Visible = False
        '
        'lblidimagem
        '
        Me.lblidimagem.BackColor = System.Drawing.Color.Transparent
        Me.lblidimagem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidimagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidimagem.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidimagem.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidimagem.ImageKey = "(none)"
        Me.lblidimagem.Location = New System.Drawing.Point(0, 12)
        Me.lblidimagem.Name = "lblidimagem"
        Me.lblidimagem.Size = New System.Drawing.Size(33, 14)
        Me.lblidimagem.TabIndex = 153
        Me.lblidimagem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidimagem.Visible = False
        '
        'txtFoto1
        '
        Me.txtFoto1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFoto1.Location = New System.Drawing.Point(112, 188)
        Me.txtFoto1.Name = "txtFoto1"
        Me.txtFoto1.Size = New System.Drawing.Size(66, 20)
        Me.txtFoto1.TabIndex = 155
        Me.txtFoto1.Visible = False
        '
        'frmDesenhoPadraoSenha
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(290, 397)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.lblordem)
        Me.Controls.Add(Me.lblidimagem)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.txtpindesbloqueio)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.txtFoto1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDesenhoPadraoSenha"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Padrão de desbloqueio"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txtpindesbloqueio As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblordem As System.Windows.Forms.Label
    Friend WithEvents lblidimagem As System.Windows.Forms.Label
    Friend WithEvents txtFoto1 As System.Windows.Forms.TextBox
    Friend WithEvents btnImprimir As System.Windows.Forms.Button
End Class
