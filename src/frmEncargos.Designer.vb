<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEncargos
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Campo(Of TextBox)("txttipo", "Tipo:", 10, 100, 60)
        Campo(Of TextBox)("txttipovencimento", "Tipo de vencimento:", 80, 100, 110)
        Campo(Of TextBox)("txtdiavencimento", "Dia do vencimento:", 200, 100, 100)
        Campo(Of TextBox)("txtmesvencimento", "Mês do vencimento:", 310, 100, 100)
        Campo(Of CheckBox)("chkreembolsavel", "Reembolsável", 420, 100, 100)
        Me.Name = "frmEncargos"
        Me.Tag = "TBENCARGOS"
        Me.Text = "Encargos/Custos"
    End Sub

End Class
