<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFormapgtoitens
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2.Visible = False
        Me.txtDescricao.Visible = False
        Lista("Condição de pagamento:", 10, 58, 300, "tbcondicoespgto", "codcondicoespgto", "descricao")
        Lista("Forma de pagamento:", 10, 100, 300, "tbformaefetivapg", "idformaefetivapg", "descricao")
        Me.Name = "frmFormapgtoitens"
        Me.Tag = "TBFORMAPGTOITENS"
        Me.Text = "Formas de Pagamento de cada Condição"
    End Sub

End Class
