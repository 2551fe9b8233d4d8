<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCores
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Campo(Of TextBox)("txtrgb", "Cor (RGB):", 10, 100, 100)
        Me.Name = "frmCores"
        Me.Tag = "TBCORES"
        Me.Text = "Cores"
    End Sub

End Class
