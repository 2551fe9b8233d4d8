<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRelatorios
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtDescricao.Name = "txtds_relatorio"
        Campo(Of TextBox)("txtnm_rpt", "Arquivo do relatório:", 10, 100, 250)
        Campo(Of TextBox)("txtgp_relatorio", "Grupo:", 270, 100, 60)
        Campo(Of TextBox)("txttp_selecao", "Seleção:", 340, 100, 60)
        Campo(Of CheckBox)("chkbl_ativo", "Ativo", 410, 100, 80)
        For i As Integer = 1 To 10
            Campo(Of TextBox)("txtnm_param" & Format(i, "00"), "Parâmetro " & i & " (campo):", 10, 100 + 42 * i, 150)
            Campo(Of TextBox)("txtds_param" & Format(i, "00"), "Nome:", 170, 100 + 42 * i, 250)
            Campo(Of TextBox)("txttp_param" & Format(i, "00"), "Tipo:", 430, 100 + 42 * i, 90)
        Next
        Me.Name = "FrmRelatorios"
        Me.Tag = "TBRELATORIOS"
        Me.Text = "Cadastro de Listagens e Relatórios"
    End Sub

End Class
