<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTribpis
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Campo(Of TextBox)("txtcst", "CST:", 10, 100, 60)
        Campo(Of TextBox)("txttipo", "Tipo:", 80, 100, 60)
        Campo(Of CheckBox)("chkativo", "Ativo", 150, 100, 80)
        Campo(Of CheckBox)("chksimplesnacional", "Simples Nacional", 240, 100, 150)
        Dim Y As Integer = Marcas(150, "vBCPIS", "pPIS", "vPIS", "qBCProd", "vAliqProd")
        Campo(Of TextBox)("txtidfmlvbcpis", "Fórmula vBC:", 10, Y, 80)
        Campo(Of TextBox)("txtidfmlvpis", "Fórmula vPIS:", 100, Y, 80)
        Me.Name = "frmTribpis"
        Me.Tag = "TBTRIBPIS"
        Me.Text = "Tributação do PIS - CST"
    End Sub

End Class
