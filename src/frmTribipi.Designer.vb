<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTribipi
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Campo(Of TextBox)("txtcst", "CST:", 10, 100, 60)
        Campo(Of TextBox)("txttipo", "Tipo:", 80, 100, 60)
        Campo(Of CheckBox)("chkativo", "Ativo", 150, 100, 80)
        Campo(Of CheckBox)("chksimplesnacional", "Simples Nacional", 240, 100, 150)
        Dim Y As Integer = Marcas(150, "clEnq", "CNPJProd", "cSelo", "qSelo", "cEnq", "vBC", "pIPI", "qUnid", "vUnid", "vIPI")
        Campo(Of TextBox)("txtidfmlvbc", "Fórmula vBC:", 10, Y, 80)
        Campo(Of TextBox)("txtidfmlvunid", "Fórmula vUnid:", 100, Y, 80)
        Campo(Of TextBox)("txtidflmvipi", "Fórmula vIPI:", 190, Y, 80)
        Me.Name = "frmTribipi"
        Me.Tag = "TBTRIBIPI"
        Me.Text = "Tributação do IPI - CST"
    End Sub

End Class
