<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCfop
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtcfop = Campo(Of TextBox)("txtcfop", "CFOP:", 10, 100, 60)
        Me.txtcfop.MaxLength = 5
        Me.Name = "frmCfop"
        Me.Tag = "TBCFOP"
        Me.Text = "Tabela de CFOP - Códigos Fiscais de Operações e Prestações"
    End Sub

    Friend WithEvents txtcfop As System.Windows.Forms.TextBox
End Class
