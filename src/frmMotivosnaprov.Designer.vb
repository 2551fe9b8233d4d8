<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMotivosnaprov
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Campo(Of CheckBox)("chkinviavel", "Serviço inviável", 10, 100, 200)
        Me.Name = "frmMotivosnaprov"
        Me.Tag = "TBMOTIVOSNAPROV"
        Me.Text = "Motivos de Não Aprovação de Orçamentos de Serviços"
    End Sub

End Class
