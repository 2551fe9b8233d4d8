<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTribcofins
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Campo(Of TextBox)("txtcst", "CST:", 10, 100, 60)
        Campo(Of TextBox)("txttipo", "Tipo:", 80, 100, 60)
        Campo(Of CheckBox)("chkativo", "Ativo", 150, 100, 80)
        Campo(Of CheckBox)("chksimplesnacional", "Simples Nacional", 240, 100, 150)
        Dim Y As Integer = Marcas(150, "vBCCOFINS", "pCOFINS", "vCOFINS", "qBCProd", "vAliqProd")
        Campo(Of TextBox)("txtidfmlvbccofins", "Fórmula vBC:", 10, Y, 80)
        Campo(Of TextBox)("txtidfmlvcofins", "Fórmula vCOFINS:", 100, Y, 80)
        Me.Name = "frmTribcofins"
        Me.Tag = "TBTRIBCOFINS"
        Me.Text = "Tributação do COFINS - CST"
    End Sub

End Class
