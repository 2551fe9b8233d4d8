<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmcodcontabil
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Campo(Of CheckBox)("chkretirada", "Retirada", 10, 100, 100)
        Campo(Of TextBox)("txttipo", "Tipo (C: crédito, D: débito):", 120, 100, 60)
        Me.Name = "frmcodcontabil"
        Me.Tag = "TBCODCONTABIL"
        Me.Text = "Códigos Contábeis (Plano de Contas)"
    End Sub

End Class
