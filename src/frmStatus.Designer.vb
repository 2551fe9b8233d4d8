<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStatus
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Name = "frmStatus"
        Me.Tag = "TBSTATUS"
        Me.Text = "Status das Ordens de Serviço"
    End Sub

End Class
