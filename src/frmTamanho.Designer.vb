<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTamanho
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2.Text = "Tamanho:"
        Me.txtDescricao.Name = "txttamanho"
        Me.txtDescricao.MaxLength = 20
        Me.Name = "frmTamanho"
        Me.Tag = "TBTAMANHO"
        Me.Text = "Tamanhos"
    End Sub

End Class
