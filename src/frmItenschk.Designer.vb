<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItenschk
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Lista("Tipo de equipamento:", 10, 100, 300, "tbtipoequipamento", "codtipoequipamento", "descricao")
        Me.Name = "frmItenschk"
        Me.Tag = "TBITENSCHK"
        Me.Text = "Itens de Checagem (Check-list) por Tipo de Equipamento"
    End Sub

End Class
