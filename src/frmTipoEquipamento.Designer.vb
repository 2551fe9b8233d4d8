<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTipoEquipamento
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Campo(Of TextBox)("txtvalor_hora", "Valor da hora:", 10, 100, 100)
        Campo(Of TextBox)("txttempo_medio", "Tempo médio:", 120, 100, 100)
        Campo(Of TextBox)("txttempo", "Tempo:", 230, 100, 80)
        Me.Name = "frmTipoEquipamento"
        Me.Tag = "TBTIPOEQUIPAMENTO"
        Me.Text = "Tipos de Equipamento"
    End Sub

End Class
