<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTipodocumento
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Name = "frmTipodocumento"
        Me.Tag = "TBTIPODOCUMENTO"
        Me.Text = "Tipos de Documento"
    End Sub

End Class
