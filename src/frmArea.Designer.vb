<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArea
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.mskAltura = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.mskLargura = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblArea = New System.Windows.Forms.Label()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.Text = "Altura:"
        Me.mskAltura.Location = New System.Drawing.Point(90, 12)
        Me.mskAltura.Name = "mskAltura"
        Me.mskAltura.Size = New System.Drawing.Size(90, 20)
        Me.mskAltura.TabIndex = 0
        Me.mskAltura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Size = New System.Drawing.Size(70, 20)
        Me.Label2.Text = "Largura:"
        Me.mskLargura.Location = New System.Drawing.Point(90, 38)
        Me.mskLargura.Name = "mskLargura"
        Me.mskLargura.Size = New System.Drawing.Size(90, 20)
        Me.mskLargura.TabIndex = 1
        Me.mskLargura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Size = New System.Drawing.Size(70, 20)
        Me.Label3.Text = "Área:"
        Me.lblArea.Location = New System.Drawing.Point(90, 67)
        Me.lblArea.Name = "lblArea"
        Me.lblArea.Size = New System.Drawing.Size(90, 20)
        Me.lblArea.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOk.Location = New System.Drawing.Point(12, 96)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(80, 27)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "&Ok"
        Me.btnSair.Location = New System.Drawing.Point(100, 96)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(80, 27)
        Me.btnSair.TabIndex = 3
        Me.btnSair.Text = "&Sair"
        Me.ClientSize = New System.Drawing.Size(194, 135)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.mskAltura, Me.Label2, Me.mskLargura, Me.Label3, Me.lblArea, Me.btnOk, Me.btnSair})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmArea"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Área (altura x largura)"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mskAltura As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents mskLargura As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblArea As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class
