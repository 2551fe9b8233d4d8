<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFormulas
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtuso = Campo(Of TextBox)("txtuso", "Uso:", 10, 100, 60)
        Me.txtformula = Campo(Of TextBox)("txtformula", "Fórmula:", 10, 142, 430)
        Me.btnEditor = New System.Windows.Forms.Button With {.Name = "btnEditor", .Text = "&Editor", .Location = New System.Drawing.Point(446, 156), .Size = New System.Drawing.Size(75, 23)}
        Me.GroupBox1.Controls.Add(Me.btnEditor)
        Me.Name = "frmFormulas"
        Me.Tag = "TBFORMULAS"
        Me.Text = "Fórmulas para Cálculo"
    End Sub

    Friend WithEvents txtuso As System.Windows.Forms.TextBox
    Friend WithEvents txtformula As System.Windows.Forms.TextBox
    Friend WithEvents btnEditor As System.Windows.Forms.Button
End Class
