Partial Class frmcaixaabertura
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The opening (GroupBox1): day, time, cash number and computer, operator and supervisor with
    ''' their passwords, opening balances, the last cash's closing balances and the balances by form
    ''' of payment (dgvtbcaixadetalhes, edited through the boxes above it); the buttons below.
    ''' </summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        ImageList1 = New ImageList(Me.components)
        ImageList2 = New ImageList(Me.components)
        ImageList3 = New ImageList(Me.components)
        ImageList4 = New ImageList(Me.components)
        GroupBox1 = Poe(New GroupBox, Me, "GroupBox1", 10, 5, 680, 300)
        Label17 = Poe(New Label, GroupBox1, "Label17", 8, 9, 60, 15, "Código:")
        txtCodigo = Poe(New TextBox, GroupBox1, "txtCodigo", 10, 25, 60, 20)
        cmdAdd = Poe(New Button, GroupBox1, "cmdAdd", 73, 23, 24, 24, "+")
        Label16 = Poe(New Label, GroupBox1, "Label16", 105, 9, 95, 15, "Data abertura:")
        dtpdataabertura = Poe(New DateTimePicker, GroupBox1, "dtpdataabertura", 105, 25, 95, 20)
        dtpdataabertura.Format = DateTimePickerFormat.Short
        Label15 = Poe(New Label, GroupBox1, "Label15", 205, 9, 55, 15, "Horário:")
        mskhorarioabertura = Poe(New MaskedTextBox, GroupBox1, "mskhorarioabertura", 205, 25, 50, 20)
        mskhorarioabertura.Mask = "00:00"
        Label14 = Poe(New Label, GroupBox1, "Label14", 262, 9, 55, 15, "Nº Caixa:")
        txtnumerocaixa = Poe(New TextBox, GroupBox1, "txtnumerocaixa", 262, 25, 50, 20)
        Label3 = Poe(New Label, GroupBox1, "Label3", 318, 9, 80, 15, "Computador:")
        txtidcomputador = Poe(New TextBox, GroupBox1, "txtidcomputador", 318, 25, 150, 20)
        btnLog = Poe(New Button, GroupBox1, "btnLog", 640, 23, 32, 24, "Log")
        Label4 = Poe(New Label, GroupBox1, "Label4", 8, 49, 80, 15, "Operador:")
        cbooperadorabertura = Poe(New ComboBox, GroupBox1, "cbooperadorabertura", 10, 65, 180, 21)
        lbloperadorabertura = Poe(New Label, GroupBox1, "lbloperadorabertura", 193, 68, 35, 15)
        Label6 = Poe(New Label, GroupBox1, "Label6", 235, 49, 120, 15, "Senha do operador:")
        txtsenhaoperador = Poe(New TextBox, GroupBox1, "txtsenhaoperador", 235, 65, 110, 20)
        Label1 = Poe(New Label, GroupBox1, "Label1", 8, 89, 80, 15, "Supervisor:")
        cbosupervisorabertura = Poe(New ComboBox, GroupBox1, "cbosupervisorabertura", 10, 105, 180, 21)
        lblsupervisorabertura = Poe(New Label, GroupBox1, "lblsupervisorabertura", 193, 108, 35, 15)
        Label2 = Poe(New Label, GroupBox1, "Label2", 235, 89, 120, 15, "Senha do supervisor:")
        txtsenhasupervisor = Poe(New TextBox, GroupBox1, "txtsenhasupervisor", 235, 105, 110, 20)
        txtsenhaoperador.PasswordChar = "*"c
        txtsenhasupervisor.PasswordChar = "*"c
        Label5 = Poe(New Label, GroupBox1, "Label5", 8, 132, 120, 15, "Saldo inicial")
        Label74 = Poe(New Label, GroupBox1, "Label74", 8, 148, 90, 15, "Dinheiro:")
        msksaldoinicialdinheiro = Poe(New MaskedTextBox, GroupBox1, "msksaldoinicialdinheiro", 10, 164, 90, 20)
        Label75 = Poe(New Label, GroupBox1, "Label75", 103, 148, 90, 15, "Cheque:")
        msksaldoinicialcheque = Poe(New MaskedTextBox, GroupBox1, "msksaldoinicialcheque", 105, 164, 90, 20)
        Label7 = Poe(New Label, GroupBox1, "Label7", 198, 148, 90, 15, "Outros:")
        msksaldoinicialoutros = Poe(New MaskedTextBox, GroupBox1, "msksaldoinicialoutros", 200, 164, 90, 20)
        Label8 = Poe(New Label, GroupBox1, "Label8", 293, 148, 90, 15, "Total:")
        lblsaldoinicialtotal = Poe(New Label, GroupBox1, "lblsaldoinicialtotal", 295, 166, 90, 17, "0,00")
        Label12 = Poe(New Label, GroupBox1, "Label12", 400, 49, 175, 15, "Saldo final do caixa anterior:")
        lblDataAnterior = Poe(New Label, GroupBox1, "lblDataAnterior", 580, 49, 90, 15)
        lblSaldoFinalDinheiro = Poe(New Label, GroupBox1, "lblSaldoFinalDinheiro", 400, 68, 85, 15, "0,00")
        lblSaldoFinalCheque = Poe(New Label, GroupBox1, "lblSaldoFinalCheque", 490, 68, 85, 15, "0,00")
        lblSaldoFinalOutros = Poe(New Label, GroupBox1, "lblSaldoFinalOutros", 580, 68, 85, 15, "0,00")
        lblsaldofinalanterior = Poe(New Label, GroupBox1, "lblsaldofinalanterior", 580, 86, 85, 15, "0,00")
        lblSaldoAnterior = Poe(New Label, GroupBox1, "lblSaldoAnterior", 400, 86, 175, 15, "Por forma de pagamento:")
        dgvsaldoanterior = Poe(New DataGridView, GroupBox1, "dgvsaldoanterior", 400, 104, 270, 80)
        DataGridViewTextBoxColumn1 = New DataGridViewTextBoxColumn With {.Name = "DataGridViewTextBoxColumn1", .Visible = False}
        DataGridViewTextBoxColumn2 = New DataGridViewTextBoxColumn With {.Name = "DataGridViewTextBoxColumn2", .Visible = False}
        DataGridViewTextBoxColumn3 = New DataGridViewTextBoxColumn With {.Name = "DataGridViewTextBoxColumn3", .Visible = False}
        DataGridViewComboBoxColumn1 = New DataGridViewTextBoxColumn With {.Name = "DataGridViewComboBoxColumn1", .HeaderText = "Forma de pagamento", .Width = 140}
        DataGridViewTextBoxColumn4 = New DataGridViewTextBoxColumn With {.Name = "DataGridViewTextBoxColumn4", .Visible = False}
        saldoanteriorfinal = New DataGridViewTextBoxColumn With {.Name = "saldoanteriorfinal", .HeaderText = "Saldo final", .Width = 80}
        dgvsaldoanterior.Columns.AddRange(New DataGridViewColumn() {DataGridViewTextBoxColumn1, DataGridViewTextBoxColumn2, DataGridViewTextBoxColumn3, DataGridViewComboBoxColumn1, DataGridViewTextBoxColumn4, saldoanteriorfinal})
        dgvsaldoanterior.ReadOnly = True
        dgvsaldoanterior.AllowUserToAddRows = False
        dgvsaldoanterior.RowHeadersVisible = False
        Label10 = Poe(New Label, GroupBox1, "Label10", 8, 190, 150, 15, "Forma de pagamento:")
        cboidformaefetivapg = Poe(New ComboBox, GroupBox1, "cboidformaefetivapg", 10, 206, 180, 21)
        lblidformaefetivapg = Poe(New Label, GroupBox1, "lblidformaefetivapg", 193, 209, 30, 15)
        Label11 = Poe(New Label, GroupBox1, "Label11", 228, 190, 80, 15, "Saldo inicial:")
        msksaldoinicial = Poe(New MaskedTextBox, GroupBox1, "msksaldoinicial", 230, 206, 80, 20)
        Label18 = Poe(New Label, GroupBox1, "Label18", 313, 190, 80, 15, "Saldo final:")
        msksaldofinal = Poe(New MaskedTextBox, GroupBox1, "msksaldofinal", 315, 206, 80, 20)
        lblidcaixadetalhes = Poe(New Label, GroupBox1, "lblidcaixadetalhes", 400, 209, 30, 15)
        lblidcaixa = Poe(New Label, GroupBox1, "lblidcaixa", 433, 209, 30, 15)
        btnAddtbcaixadetalhes = Poe(New Button, GroupBox1, "btnAddtbcaixadetalhes", 470, 204, 26, 24, "+")
        btnSavetbcaixadetalhes = Poe(New Button, GroupBox1, "btnSavetbcaixadetalhes", 500, 204, 26, 24, "S")
        btnRemovetbcaixadetalhes = Poe(New Button, GroupBox1, "btnRemovetbcaixadetalhes", 530, 204, 26, 24, "-")
        dgvtbcaixadetalhes = Poe(New DataGridView, GroupBox1, "dgvtbcaixadetalhes", 10, 232, 660, 62)
        idcaixadetalhes = New DataGridViewTextBoxColumn With {.Name = "idcaixadetalhes", .Visible = False}
        idcaixa = New DataGridViewTextBoxColumn With {.Name = "idcaixa", .Visible = False}
        idformaefetivapg = New DataGridViewTextBoxColumn With {.Name = "idformaefetivapg", .Visible = False}
        descricao = New DataGridViewComboBoxColumn With {.Name = "descricao", .HeaderText = "Forma de pagamento", .Width = 250}
        saldoinicial = New DataGridViewTextBoxColumn With {.Name = "saldoinicial", .HeaderText = "Saldo inicial", .Width = 120}
        saldofinal = New DataGridViewTextBoxColumn With {.Name = "saldofinal", .HeaderText = "Saldo final", .Width = 120}
        dgvtbcaixadetalhes.Columns.AddRange(New DataGridViewColumn() {idcaixadetalhes, idcaixa, idformaefetivapg, descricao, saldoinicial, saldofinal})
        dgvtbcaixadetalhes.AllowUserToAddRows = False
        For Each Campo As MaskedTextBox In {msksaldoinicialdinheiro, msksaldoinicialcheque, msksaldoinicialoutros, msksaldoinicial, msksaldofinal}
            Campo.TextAlign = HorizontalAlignment.Right
        Next
        cmdIncluir = Poe(New Button, Me, "cmdIncluir", 10, 310, 80, 45, "&Abrir caixa")
        cmdAlterar = Poe(New Button, Me, "cmdAlterar", 94, 310, 80, 45, "A&lterar")
        cmdExcluir = Poe(New Button, Me, "cmdExcluir", 178, 310, 80, 45, "&Excluir")
        cmdCancelar = Poe(New Button, Me, "cmdCancelar", 262, 310, 80, 45, "&Voltar")
        cmdPesquisar = Poe(New Button, Me, "cmdPesquisar", 346, 310, 80, 45, "&Pesquisar")
        cmdreabrir = Poe(New Button, Me, "cmdreabrir", 430, 310, 80, 45, "&Reabrir")
        btnSair = Poe(New Button, Me, "btnSair", 610, 310, 80, 45, "&Sair")
        Me.ClientSize = New Size(700, 362)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Name = "frmcaixaabertura"
        Me.Text = "Abertura do Caixa"
    End Sub

End Class
