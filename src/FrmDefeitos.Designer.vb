<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDefeitos
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Lista("Tipo de equipamento:", 10, 100, 300, "tbtipoequipamento", "codtipoequipamento", "descricao")
        Me.Name = "FrmDefeitos"
        Me.Tag = "TBDEFEITOS"
        Me.Text = "Defeitos Padrão"
    End Sub

End Class
