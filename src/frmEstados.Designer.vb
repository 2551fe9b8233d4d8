<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEstados
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtuf = Campo(Of TextBox)("txtuf", "UF:", 10, 100, 40)
        Me.txtuf.MaxLength = 2
        Me.txtuf.CharacterCasing = CharacterCasing.Upper
        Me.Name = "frmEstados"
        Me.Tag = "TBESTADOS"
        Me.Text = "Tabela de Estados"
    End Sub

    Friend WithEvents txtuf As System.Windows.Forms.TextBox
End Class
