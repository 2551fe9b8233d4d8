<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImprimeVenda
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
        Me.lblidorcamento = New System.Windows.Forms.Label()
        Me.rbCupom = New System.Windows.Forms.RadioButton()
        Me.rbFolha = New System.Windows.Forms.RadioButton()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.Text = "Operação nº"
        Me.lblidorcamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblidorcamento.Location = New System.Drawing.Point(88, 12)
        Me.lblidorcamento.Name = "lblidorcamento"
        Me.lblidorcamento.Size = New System.Drawing.Size(100, 20)
        Me.rbCupom.Checked = True
        Me.rbCupom.Location = New System.Drawing.Point(15, 40)
        Me.rbCupom.Name = "rbCupom"
        Me.rbCupom.Size = New System.Drawing.Size(200, 22)
        Me.rbCupom.TabIndex = 0
        Me.rbCupom.TabStop = True
        Me.rbCupom.Text = "Cupom (impressora de cupom)"
        Me.rbFolha.Location = New System.Drawing.Point(15, 64)
        Me.rbFolha.Name = "rbFolha"
        Me.rbFolha.Size = New System.Drawing.Size(200, 22)
        Me.rbFolha.TabIndex = 1
        Me.rbFolha.Text = "Folha"
        Me.btnImprimir.Location = New System.Drawing.Point(12, 96)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(90, 27)
        Me.btnImprimir.TabIndex = 2
        Me.btnImprimir.Text = "&Imprimir"
        Me.btnSair.Location = New System.Drawing.Point(130, 96)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(90, 27)
        Me.btnSair.TabIndex = 3
        Me.btnSair.Text = "&Sair"
        Me.ClientSize = New System.Drawing.Size(232, 135)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.lblidorcamento, Me.rbCupom, Me.rbFolha, Me.btnImprimir, Me.btnSair})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmImprimeVenda"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Imprimir"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblidorcamento As System.Windows.Forms.Label
    Friend WithEvents rbCupom As System.Windows.Forms.RadioButton
    Friend WithEvents rbFolha As System.Windows.Forms.RadioButton
    Friend WithEvents btnImprimir As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class
