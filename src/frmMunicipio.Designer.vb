<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMunicipio
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1.Text = "Código IBGE:"
        Me.txtcoduf = Campo(Of TextBox)("txtcoduf", "Código UF:", 10, 100, 60)
        Campo(Of TextBox)("txtsiglauf", "UF:", 80, 100, 40)
        Campo(Of TextBox)("txtnomeuf", "Estado:", 130, 100, 250)
        Me.Name = "frmMunicipio"
        Me.Tag = "TBMUNICIPIO"
        Me.Text = "Municípios"
    End Sub

    Friend WithEvents txtcoduf As System.Windows.Forms.TextBox
End Class
