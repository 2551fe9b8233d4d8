<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItensencontrados
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Lista("Tipo de equipamento:", 10, 100, 300, "tbtipoequipamento", "codtipoequipamento", "descricao")
        Me.Name = "frmItensencontrados"
        Me.Tag = "TBITENSENCONTRADOS"
        Me.Text = "Itens Encontrados por Tipo de Equipamento"
    End Sub

End Class
