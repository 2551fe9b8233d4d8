Partial Class MDIMenuPrinMileRo
    Inherits System.Windows.Forms.Form

    Friend WithEvents IntegraçãoFiscalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabelaDeCFOPToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabelaDeEstadosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabelaDeIncidênciaDoIPIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabelaDePaísesBACENToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabelaDeGênerosDeProdutosServiçosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButtonMonitora As System.Windows.Forms.ToolStripButton
    Friend WithEvents FormulasParaCalculoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabelaDeTributaçãoDoICMSCSTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabelaDeTributaçãoDoIPICSTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabelaDeTributaçãoDoPISCSTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabelaDeTributaçãoDoCOFINSCSTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlmoxarifadosLocaisDeArmazenamentoDeProdutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsStVerOs As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsStSgbd As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents SolicitarSuporteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZerarBaseDeDados As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripBtnPDV As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComissõesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ValesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FluxoDeCaixaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportaçãoDeArquivosExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportaçãoDeArquivosExcelToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReciboAvulsoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChamadosNoPeríodoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VendasOrçamentosPorPeríodoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MunicípiosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlertasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsAgenda As System.Windows.Forms.ToolStripButton
    Friend WithEvents HoráriosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EtiquetasComCódigoDeBarrasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbCalc As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RegistrarSeuSistemaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VendasLucroObtidoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SegurançaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CadastroToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
End Class
