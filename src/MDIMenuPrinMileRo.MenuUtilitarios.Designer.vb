Partial Class MDIMenuPrinMileRo
    Inherits System.Windows.Forms.Form

    Friend WithEvents VídeosTutoriaisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AtalhosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RotinasEspeciaisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlterarParâmetrosDeAcessoAoServidorDeDadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgendaDeServiçosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfiguraçãoDeEtiquetasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabelaDePreçosDeServiçosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsComprar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApagarDadosDeAuditorialogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimentoDoCaixaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProdutosPendentesEmOSsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MotivosDeNãoAprovaçãoOrçamentoServiçosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestaurarCópiaDeSegurançaCuidadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tstChk As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChecklistToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PromoçãoMaquininhaMercadoPagoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaudosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VendasLucroObtidoPorClienteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VendasLucroObtidoPorProdutoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrdensDeServiçoPorClienteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TelasDoSistemaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GruposDeUsuáriosPermissõesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcertarReservasDeProdutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CadastroDeServiçosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotasDeVersãoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AtualizarDadosWebMAPOSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCentralToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LotesDeProdutosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LotesDeProdutosvalidadeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContasAPagarReceberToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ConsultarLogDeAuditoriaToolStripMenuItem As ToolStripMenuItem
End Class
