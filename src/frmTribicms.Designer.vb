<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTribicms
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Campo(Of TextBox)("txtcst", "CST:", 10, 100, 60)
        Campo(Of TextBox)("txttipo", "Tipo:", 80, 100, 60)
        Campo(Of CheckBox)("chkativo", "Ativo", 150, 100, 80)
        Campo(Of CheckBox)("chksimplesnacional", "Simples Nacional", 240, 100, 150)
        Dim Y As Integer = Marcas(150, "modBC", "vBC", "pRedBC", "pICMS", "vICMS", "modBCST", "pMVAST", "pRedBCST", "vBCST", "pICMSST", "vICMSST", "motDesICMS", "pBCOp", "UFST", "vBCSTRet", "vICMSSTRet", "vBCSTDest", "vICMSSTDest", "pCredSN", "vCredICMSSN")
        Campo(Of TextBox)("txtidfmlvbc", "Fórmula vBC:", 10, Y, 80)
        Campo(Of TextBox)("txtidfmlvicms", "Fórmula vICMS:", 138, Y, 80)
        Campo(Of TextBox)("txtidfmlvbcst", "Fórmula vBCST:", 266, Y, 80)
        Campo(Of TextBox)("txtidfmlvicmss", "Fórmula vICMSST:", 394, Y, 80)
        Campo(Of TextBox)("txtidfmlvbcstret", "Fórmula vBCSTRet:", 10, Y + 42, 80)
        Campo(Of TextBox)("txtidfmlvicmsstret", "Fórmula vICMSSTRet:", 138, Y + 42, 80)
        Campo(Of TextBox)("txtidfmlvbcstdest", "Fórmula vBCSTDest:", 266, Y + 42, 80)
        Campo(Of TextBox)("txtidfmlvicmsstdest", "Fórmula vICMSSTDest:", 394, Y + 42, 80)
        Campo(Of TextBox)("txtidfmlvcredicmssn", "Fórmula vCredICMSSN:", 10, Y + 84, 80)
        Me.Name = "frmTribicms"
        Me.Tag = "TBTRIBICMS"
        Me.Text = "Tributação do ICMS - CST"
    End Sub

End Class
