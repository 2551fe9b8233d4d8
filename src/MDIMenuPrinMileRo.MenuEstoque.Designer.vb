Partial Class MDIMenuPrinMileRo
    Inherits System.Windows.Forms.Form

    Friend WithEvents CadastroDeSistemaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportaçãoCATMSDOSToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As ToolStripSeparator
    Friend WithEvents ChamadosACampoHelpDeskToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContratosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EstoqueToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProdutosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EntradasComprasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaídasVendasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator20 As ToolStripSeparator
    Friend WithEvents PedidoCotaçãoDePreçosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReajusteDePreçosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As ToolStripSeparator
    Friend WithEvents ChamadosACampoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As ToolStripSeparator
    Friend WithEvents ToolStripButton5 As ToolStripButton
    Friend WithEvents EncargosCustosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ConsultaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CadastroToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProdutosToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents EstoqueToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AtualizaçãoDeEstoqueToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TabelaDePreçosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TabelaDePreçosGeralToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents GráficoEntradasXSaídasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ConsultaToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents CadastroToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AtualizaVersãoDoBDToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripButton6 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents EmpréstimosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DevoluçãoDeItensToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tsStLQtdLicencas As ToolStripStatusLabel
    Friend WithEvents tsStLEmUso As ToolStripStatusLabel
    Friend WithEvents ToolStripButton7 As ToolStripButton
    Friend WithEvents ToolStripButton8 As ToolStripButton
    Friend WithEvents ConversãoDeBancoDeDadosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProdutosToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents AtualiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CoresToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TamanhosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As ToolStripSeparator
End Class
