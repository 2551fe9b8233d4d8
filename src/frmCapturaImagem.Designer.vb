<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCapturaImagem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapturaImagem))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.webCameraControl1 = New WebEye.Controls.WinForms.WebCameraControl.WebCameraControl()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.txtFoto01 = New System.Windows.Forms.TextBox()
        Me.picFoto01 = New System.Windows.Forms.PictureBox()
        Me.lblDevice = New System.Windows.Forms.Label()
        Me.sfdImage = New System.Windows.Forms.SaveFileDialog()
        Me.btnSalvar = New System.Windows.Forms.Button()
        Me.btnCapturar = New System.Windows.Forms.Button()
        Me.btnParar = New System.Windows.Forms.Button()
        Me.btnIniciar = New System.Windows.Forms.Button()
        Me.lbltamanho = New System.Windows.Forms.Label()
        Me.GroupBox3.SuspendLayout()
        CType(Me.picFoto01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.webCameraControl1)
        Me.GroupBox3.Controls.Add(Me.ComboBox1)
        Me.GroupBox3.Controls.Add(Me.txtFoto01)
        Me.GroupBox3.Controls.Add(Me.picFoto01)
        Me.GroupBox3.Controls.Add(Me.lblDevice)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(624, 328)
        Me.GroupBox3.TabIndex = 56
        Me.GroupBox3.TabStop = False
        '
        'webCameraControl1
        '
        Me.webCameraControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.webCameraControl1.Location = New System.Drawing.Point(321, 68)
        Me.webCameraControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.webCameraControl1.Name = "webCameraControl1"
        Me.webCameraControl1.Size = New System.Drawing.Size(282, 246)
        Me.webCameraControl1.TabIndex = 61
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(6, 28)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(281, 21)
        Me.ComboBox1.TabIndex = 137
        '
        'txtFoto01
        '
        Me.txtFoto01.Location = New System.Drawing.Point(45, 68)
        Me.txtFoto01.Name = "txtFoto01"
        Me.txtFoto01.Size = New System.Drawing.Size(55, 20)
        Me.txtFoto01.TabIndex = 136
        Me.txtFoto01.Visible = False
        '
        'picFoto01
        '
        Me.picFoto01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFoto01.Location = New System.Drawing.Point(6, 64)
        Me.picFoto01.Name = "picFoto01"
        Me.picFoto01.Size = New System.Drawing.Size(282, 246)
        Me.picFoto01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFoto01.TabIndex = 135
        Me.picFoto01.TabStop = False
        '
        'lblDevice
        '
        Me.lblDevice.Location = New System.Drawing.Point(6, 7)
        Me.lblDevice.Name = "lblDevice"
        Me.lblDevice.Size = New System.Drawing.Size(167, 18)
        Me.lblDevice.TabIndex = 4
        Me.lblDevice.Text = "Escolha a Webcam ou Scanner:"
        Me.lblDevice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sfdImage
        '
        Me.sfdImage.FileName = "Webcam1"
        Me.sfdImage.Filter = "JPEG Compressed Image(*.jpg)|*.jpg"
        '
        'btnSalvar
        '
        Me.btnSalvar.Image = My.Resources.Resources.Save_48
        Me.btnSalvar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSalvar.Location = New System.Drawing.Point(547, 346)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(75, 69)
        Me.btnSalvar.TabIndex = 60
        Me.btnSalvar.Text = "Sair/Salvar"
        Me.btnSalvar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSalvar.UseVisualStyleBackColor = True
        '
        'btnCapturar
        '
        Me.btnCapturar.Enabled = False
        Me.btnCapturar.Image = My.Resources.Resources.Screenshot_48px
        Me.btnCapturar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCapturar.Location = New System.Drawing.Point(224, 346)
        Me.btnCapturar.Name = "btnCapturar"
        Me.btnCapturar.Size = New System.Drawing.Size(75, 69)
        Me.btnCapturar.TabIndex = 59
        Me.btnCapturar.Text = "Capturar"
        Me.btnCapturar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCapturar.UseVisualStyleBackColor = True
        '
        'btnParar
        '
        Me.btnParar.Enabled = False
        Me.btnParar.Image = My.Resources.Resources.Parar_48px
        Me.btnParar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnParar.Location = New System.Drawing.Point(118, 346)
        Me.btnParar.Name = "btnParar"
        Me.btnParar.Size = New System.Drawing.Size(75, 69)
        Me.btnParar.TabIndex = 58
        Me.btnParar.Text = "Parar"
        Me.btnParar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnParar.UseVisualStyleBackColor = True
        '
        'btnIniciar
        '
        Me.btnIniciar.Enabled = False
        Me.btnIniciar.Image = My.Resources.Resources.Dome_Camera_48px
        Me.btnIniciar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnIniciar.Location = New System.Drawing.Point(12, 346)
        Me.btnIniciar.Name = "btnIniciar"
        Me.btnIniciar.Size = New System.Drawing.Size(75, 69)
        Me.btnIniciar.TabIndex = 57
        Me.btnIniciar.Text = "Iniciar"
        Me.btnIniciar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnIniciar.UseVisualStyleBackColor = True
        '
        'lbltamanho
        '
        Me.lbltamanho.AutoSize = True
        Me.lbltamanho.Location = New System.Drawing.Point(381, 376)
        Me.lbltamanho.Name = "lbltamanho"
        Me.lbltamanho.Size = New System.Drawing.Size(29, 13)
        Me.lbltamanho.TabIndex = 138
        Me.lbltamanho.Text = "0 kB"
        '
        'frmCapturaImagem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(647, 427)
        Me.Controls.Add(Me.lbltamanho)
        Me.Controls.Add(Me.btnSalvar)
        Me.Controls.Add(Me.btnCapturar)
        Me.Controls.Add(Me.btnParar)
        Me.Controls.Add(Me.btnIniciar)
        Me.Controls.Add(Me.GroupBox3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCapturaImagem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Capturar Imagem"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.picFoto01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDevice As System.Windows.Forms.Label
    Friend WithEvents btnIniciar As System.Windows.Forms.Button
    Friend WithEvents btnParar As System.Windows.Forms.Button
    Friend WithEvents btnCapturar As System.Windows.Forms.Button
    Friend WithEvents txtFoto01 As System.Windows.Forms.TextBox
    Friend WithEvents picFoto01 As System.Windows.Forms.PictureBox
    Friend WithEvents sfdImage As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnSalvar As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Private WithEvents webCameraControl1 As WebEye.Controls.WinForms.WebCameraControl.WebCameraControl
    Friend WithEvents lbltamanho As System.Windows.Forms.Label
End Class
