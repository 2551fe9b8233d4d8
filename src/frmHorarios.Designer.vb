<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHorarios
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2.Text = "Horário (hh:mm):"
        Me.txtDescricao.Name = "txthorario"
        Me.txtDescricao.MaxLength = 5
        Campo(Of TextBox)("txtvigenciainicial", "Vigência inicial:", 10, 100, 100)
        Campo(Of TextBox)("txtvigenciafinal", "Vigência final:", 120, 100, 100)
        Me.Name = "frmHorarios"
        Me.Tag = "TBHORARIOS"
        Me.Text = "Horários de Atendimento"
    End Sub

End Class
