<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTipi
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Campo(Of TextBox)("txtncm", "NCM:", 10, 100, 100)
        Campo(Of TextBox)("txtaliquota", "Alíquota (%):", 120, 100, 80)
        Me.Name = "frmTipi"
        Me.Tag = "TBTIPI"
        Me.Text = "Tabela de Incidência do IPI (TIPI)"
    End Sub

End Class
