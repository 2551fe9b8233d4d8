<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFormaefetivapg
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Campo(Of CheckBox)("chkboleto", "Boleto", 10, 100, 80)
        Campo(Of CheckBox)("chkpix", "Pix", 100, 100, 80)
        Campo(Of TextBox)("txtnumbanco", "Banco:", 190, 100, 60)
        Campo(Of TextBox)("txtagencia", "Agência:", 260, 100, 80)
        Campo(Of TextBox)("txtcarteira", "Carteira:", 350, 100, 80)
        Campo(Of TextBox)("txtidleiauteboleto", "Leiaute:", 440, 100, 80)
        Campo(Of TextBox)("txtnumconvenio", "Convênio:", 10, 142, 150)
        Campo(Of TextBox)("txtcodempresa", "Código da empresa:", 170, 142, 150)
        Campo(Of TextBox)("txtinstrucoes", "Instruções do boleto:", 10, 184, 510)
        Me.Name = "frmFormaefetivapg"
        Me.Tag = "TBFORMAEFETIVAPG"
        Me.Text = "Formas Efetivas de Pagamento"
    End Sub

End Class
