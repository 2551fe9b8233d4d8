<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmcondicoespgto
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Campo(Of TextBox)("txtqtdparcelas", "Parcelas:", 10, 100, 70)
        Campo(Of TextBox)("txtintervaloparcelas", "Intervalo (dias):", 90, 100, 90)
        Campo(Of TextBox)("txtvenctoparcela1", "1º vencimento (dias):", 190, 100, 110)
        Campo(Of TextBox)("txtdiafixomes", "Dia fixo do mês:", 310, 100, 90)
        Campo(Of CheckBox)("chkentrada", "Com entrada", 410, 100, 110)
        Campo(Of TextBox)("txtprazomaximo", "Prazo máximo (dias):", 10, 142, 110)
        Campo(Of TextBox)("txtvalorminimo", "Valor mínimo:", 130, 142, 100)
        Lista("Código contábil:", 240, 142, 240, "tbcodcontabil", "codcontabil", "descricao")
        Campo(Of TextBox)("txtacrescimopecas", "% Acréscimo peças:", 10, 184, 110)
        Campo(Of TextBox)("txtdescontopecas", "% Desconto peças:", 130, 184, 110)
        Campo(Of TextBox)("txtacrescimomaodeobra", "% Acréscimo serviços:", 250, 184, 120)
        Campo(Of TextBox)("txtdescontomaodeobra", "% Desconto serviços:", 380, 184, 120)
        Me.Name = "frmcondicoespgto"
        Me.Tag = "TBCONDICOESPGTO"
        Me.Text = "Condições de Pagamento"
    End Sub

End Class
