<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmcaixafechamento
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As Label
    Friend WithEvents txtCodigo As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents dtpdataabertura As DateTimePicker
    Friend WithEvents lblSituacao As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cbooperador As ComboBox
    Friend WithEvents lbloperador As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtsenhaoperador As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cbosupervisor As ComboBox
    Friend WithEvents lblsupervisor As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents txtsenhasupervisor As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents lblsaldoinicialdinheiro As Label
    Friend WithEvents lblsaldoinicialcheque As Label
    Friend WithEvents lblsaldoinicialoutros As Label
    Friend WithEvents lblsaldoinicialtotal As Label
    Friend WithEvents msksaldofinaldinheiro As MaskedTextBox
    Friend WithEvents msksaldofinalcheque As MaskedTextBox
    Friend WithEvents msksaldofinaloutros As MaskedTextBox
    Friend WithEvents lblsaldofinaltotal As Label
    Friend WithEvents cmdFechar As Button
    Friend WithEvents btnLog As Button
    Friend WithEvents btnSair As Button

    Private Sub InitializeComponent()
        Label1 = Poe(New Label, Me, "Label1", 12, 12, 60, 15, "Código:")
        txtCodigo = Poe(New TextBox, Me, "txtCodigo", 12, 28, 60, 20)
        txtCodigo.ReadOnly = True
        Label2 = Poe(New Label, Me, "Label2", 80, 12, 100, 15, "Caixa do dia:")
        dtpdataabertura = Poe(New DateTimePicker, Me, "dtpdataabertura", 80, 28, 100, 20)
        dtpdataabertura.Format = DateTimePickerFormat.Short
        lblSituacao = Poe(New Label, Me, "lblSituacao", 190, 31, 300, 15)
        Label3 = Poe(New Label, Me, "Label3", 12, 55, 80, 15, "Operador:")
        cbooperador = Poe(New ComboBox, Me, "cbooperador", 12, 71, 180, 21)
        lbloperador = Poe(New Label, Me, "lbloperador", 195, 74, 35, 15)
        Label4 = Poe(New Label, Me, "Label4", 235, 55, 120, 15, "Senha do operador:")
        txtsenhaoperador = Poe(New TextBox, Me, "txtsenhaoperador", 235, 71, 110, 20)
        Label5 = Poe(New Label, Me, "Label5", 12, 97, 80, 15, "Supervisor:")
        cbosupervisor = Poe(New ComboBox, Me, "cbosupervisor", 12, 113, 180, 21)
        lblsupervisor = Poe(New Label, Me, "lblsupervisor", 195, 116, 35, 15)
        Label6 = Poe(New Label, Me, "Label6", 235, 97, 120, 15, "Senha do supervisor:")
        txtsenhasupervisor = Poe(New TextBox, Me, "txtsenhasupervisor", 235, 113, 110, 20)
        txtsenhaoperador.PasswordChar = "*"c
        txtsenhasupervisor.PasswordChar = "*"c
        Label7 = Poe(New Label, Me, "Label7", 100, 145, 90, 15, "Dinheiro")
        Label8 = Poe(New Label, Me, "Label8", 195, 145, 90, 15, "Cheque")
        Label9 = Poe(New Label, Me, "Label9", 290, 145, 90, 15, "Outros")
        Label10 = Poe(New Label, Me, "Label10", 385, 145, 90, 15, "Total")
        Label11 = Poe(New Label, Me, "Label11", 12, 163, 85, 15, "Saldo inicial:")
        lblsaldoinicialdinheiro = Poe(New Label, Me, "lblsaldoinicialdinheiro", 100, 163, 90, 15, "0,00")
        lblsaldoinicialcheque = Poe(New Label, Me, "lblsaldoinicialcheque", 195, 163, 90, 15, "0,00")
        lblsaldoinicialoutros = Poe(New Label, Me, "lblsaldoinicialoutros", 290, 163, 90, 15, "0,00")
        lblsaldoinicialtotal = Poe(New Label, Me, "lblsaldoinicialtotal", 385, 163, 90, 15, "0,00")
        Label12 = Poe(New Label, Me, "Label12", 12, 187, 85, 15, "Saldo final:")
        msksaldofinaldinheiro = Poe(New MaskedTextBox, Me, "msksaldofinaldinheiro", 100, 184, 90, 20)
        msksaldofinalcheque = Poe(New MaskedTextBox, Me, "msksaldofinalcheque", 195, 184, 90, 20)
        msksaldofinaloutros = Poe(New MaskedTextBox, Me, "msksaldofinaloutros", 290, 184, 90, 20)
        lblsaldofinaltotal = Poe(New Label, Me, "lblsaldofinaltotal", 385, 187, 90, 15, "0,00")
        For Each Campo As MaskedTextBox In {msksaldofinaldinheiro, msksaldofinalcheque, msksaldofinaloutros}
            Campo.TextAlign = HorizontalAlignment.Right
        Next
        cmdFechar = Poe(New Button, Me, "cmdFechar", 225, 220, 95, 32, "&Fechar caixa")
        btnLog = Poe(New Button, Me, "btnLog", 325, 220, 70, 32, "&Log")
        btnSair = Poe(New Button, Me, "btnSair", 400, 220, 75, 32, "&Sair")
        Me.ClientSize = New Size(490, 262)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Name = "frmcaixafechamento"
        Me.Text = "Fechamento do Caixa"
    End Sub
End Class
