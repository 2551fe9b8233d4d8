<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCodServicos
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2.Visible = False
        Me.txtDescricao.Visible = False
        Lista("Defeito:", 10, 58, 400, "tbdefeitos", "iddefeito", "descricao")
        Lista("Causa:", 10, 100, 400, "tbcausas", "idcausa", "descricao")
        Lista("Solução:", 10, 142, 400, "tbsolucoes", "idsolucao", "descricao")
        Campo(Of TextBox)("txtvalormediosolucao", "Valor médio:", 10, 184, 100)
        Campo(Of TextBox)("txttempomediosolucao", "Tempo médio (hh:mm):", 120, 184, 100)
        Me.Name = "frmCodServicos"
        Me.Tag = "TBCODSERV"
        Me.Text = "Cadastro de Serviços (Defeito, Causa e Solução)"
    End Sub

End Class
