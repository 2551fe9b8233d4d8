<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQrcodePix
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQrcodePix))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PicturePix = New System.Windows.Forms.PictureBox()
        Me.lblidformaefetivapg = New System.Windows.Forms.Label()
        CType(Me.PicturePix, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 284)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(267, 30)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "&Fechar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(267, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Pagamento via PIX"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicturePix
        '
        Me.PicturePix.Location = New System.Drawing.Point(12, 38)
        Me.PicturePix.Name = "PicturePix"
        Me.PicturePix.Size = New System.Drawing.Size(268, 240)
        Me.PicturePix.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicturePix.TabIndex = 0
        Me.PicturePix.TabStop = False
        '
        'lblidformaefetivapg
        '
        Me.lblidformaefetivapg.AutoSize = True
        Me.lblidformaefetivapg.Location = New System.Drawing.Point(251, -1)
        Me.lblidformaefetivapg.Name = "lblidformaefetivapg"
        Me.lblidformaefetivapg.Size = New System.Drawing.Size(10, 13)
        Me.lblidformaefetivapg.TabIndex = 3
        Me.lblidformaefetivapg.Text = "."
        Me.lblidformaefetivapg.Visible = False
        '
        'frmQrcodePix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 323)
        Me.Controls.Add(Me.lblidformaefetivapg)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PicturePix)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmQrcodePix"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pix QR Code"
        CType(Me.PicturePix, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PicturePix As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As Label
    Friend WithEvents lblidformaefetivapg As Label
End Class
