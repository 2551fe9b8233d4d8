<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDefeitos
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Me.Name = "FrmDefeitos"
        Me.Tag = "TBDEFEITOS"
        Me.Text = "Defeitos Padrão"
    End Sub

End Class
