<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmRepetirConta
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As Label
    Friend WithEvents lblIdcc As Label
    Friend WithEvents lbltipo As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtmeses As TextBox
    Friend WithEvents cmdOk As Button
    Friend WithEvents btnSair As Button

    Private Sub InitializeComponent()
        Label1 = Poe(New Label, Me, "Label1", 12, 15, 50, 18, "Conta:")
        lblIdcc = Poe(New Label, Me, "lblIdcc", 65, 15, 80, 18)
        lbltipo = Poe(New Label, Me, "lbltipo", 150, 15, 30, 18)
        lbltipo.Visible = False
        Label2 = Poe(New Label, Me, "Label2", 12, 45, 230, 18, "Repetir nos próximos meses (quantidade):")
        txtmeses = Poe(New TextBox, Me, "txtmeses", 245, 42, 45, 20, "1")
        cmdOk = Poe(New Button, Me, "cmdOk", 130, 80, 80, 28, "&Repetir")
        btnSair = Poe(New Button, Me, "btnSair", 215, 80, 75, 28, "&Sair")
        Me.ClientSize = New Size(305, 120)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Name = "frmRepetirConta"
        Me.Text = "Repetir a conta"
    End Sub
End Class
