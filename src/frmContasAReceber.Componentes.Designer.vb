Partial Class frmContasAReceber
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The account (GroupBox1), its payment (GroupBox3, shown by cmdPgto) and the register buttons
    ''' (GroupBox2, anchored to the bottom, so they follow the height the code gives the form).
    ''' </summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        ' The size comes first: the buttons anchored to the bottom keep their distance to it.
        Me.ClientSize = New Size(610, 330)
        ImageList1 = New ImageList(Me.components)
        ImageList2 = New ImageList(Me.components)
        ToolTip1 = New ToolTip(Me.components)
        GroupBox1 = Poe(New GroupBox, Me, "GroupBox1", 25, 3, 576, 240)
        Label1 = Poe(New Label, GroupBox1, "Label1", 6, 10, 60, 15, "Código:")
        txtCodigo = Poe(New TextBox, GroupBox1, "txtCodigo", 9, 26, 60, 20)
        cmdAdd = Poe(New Button, GroupBox1, "cmdAdd", 72, 24, 24, 24, "+")
        Label30 = Poe(New Label, GroupBox1, "Label30", 102, 10, 60, 15, "Cliente:")
        txtcodcliente = Poe(New TextBox, GroupBox1, "txtcodcliente", 104, 26, 60, 20)
        Button5 = Poe(New Button, GroupBox1, "Button5", 167, 24, 24, 24, "...")
        lblNomeRazao = Poe(New Label, GroupBox1, "lblNomeRazao", 195, 29, 300, 17)
        lblcodcliente = Poe(New Label, GroupBox1, "lblcodcliente", 498, 29, 36, 17)
        btnLog = Poe(New Button, GroupBox1, "btnLog", 540, 24, 26, 24, "Log")
        Label6 = Poe(New Label, GroupBox1, "Label6", 8, 47, 120, 15, "Tipo documento:")
        cbotipodoc = Poe(New ComboBox, GroupBox1, "cbotipodoc", 10, 63, 146, 21)
        cbotipodoc.Items.AddRange(New Object() {"0 - Outros", "1 - Nota Fiscal", "2 - Cupom", "3 - DANFE/NFE", "4 - OS", "5 - Vale", "6 - Acerto de comissões", "7 - Boleto"})
        Label18 = Poe(New Label, GroupBox1, "Label18", 160, 47, 110, 15, "Número Documento:")
        txtnumerodoc = Poe(New TextBox, GroupBox1, "txtnumerodoc", 160, 63, 110, 20)
        Label10 = Poe(New Label, GroupBox1, "Label10", 275, 47, 80, 15, "Data Doc.")
        mskdatadoc = Poe(New DateTimePicker, GroupBox1, "mskdatadoc", 275, 63, 86, 20)
        Label19 = Poe(New Label, GroupBox1, "Label19", 366, 47, 100, 15, "Nosso Número:")
        txtnossonumero = Poe(New TextBox, GroupBox1, "txtnossonumero", 366, 63, 110, 20)
        Label7 = Poe(New Label, GroupBox1, "Label7", 480, 47, 40, 15, "OS:")
        lblidos = Poe(New Label, GroupBox1, "lblidos", 480, 63, 40, 20)
        Label12 = Poe(New Label, GroupBox1, "Label12", 524, 47, 45, 15, "Venda:")
        lblidorcamento = Poe(New Label, GroupBox1, "lblidorcamento", 524, 63, 45, 20)
        Label15 = Poe(New Label, GroupBox1, "Label15", 8, 84, 260, 15, "Código Contábil associado ao movimento:")
        cboCodContabil = Poe(New ComboBox, GroupBox1, "cboCodContabil", 10, 100, 420, 21)
        lblCodContabil = Poe(New Label, GroupBox1, "lblCodContabil", 435, 103, 40, 15)
        Label13 = Poe(New Label, GroupBox1, "Label13", 500, 84, 70, 15, "Referência:")
        mskreferencia = Poe(New MaskedTextBox, GroupBox1, "mskreferencia", 500, 100, 65, 20)
        mskreferencia.Mask = "00/0000"
        Label3 = Poe(New Label, GroupBox1, "Label3", 6, 121, 80, 15, "Histórico:")
        txthistorico = Poe(New TextBox, GroupBox1, "txthistorico", 9, 137, 390, 20)
        chksomar = Poe(New CheckBox, GroupBox1, "chksomar", 405, 137, 62, 20, "Somar")
        chkAgrupamento = Poe(New CheckBox, GroupBox1, "chkAgrupamento", 468, 137, 100, 20, "Agrupamento")
        lblidccunica = Poe(New Label, GroupBox1, "lblidccunica", 405, 121, 40, 15)
        lblidaviso = Poe(New Label, GroupBox1, "lblidaviso", 450, 121, 40, 15)
        Label16 = Poe(New Label, GroupBox1, "Label16", 8, 158, 76, 15, "Desconto (%):")
        mskdescontoperc = Poe(New MaskedTextBox, GroupBox1, "mskdescontoperc", 10, 174, 70, 20)
        Label5 = Poe(New Label, GroupBox1, "Label5", 84, 158, 76, 15, "Multa (%):")
        mskmultaperc = Poe(New MaskedTextBox, GroupBox1, "mskmultaperc", 86, 174, 70, 20)
        Label4 = Poe(New Label, GroupBox1, "Label4", 160, 158, 76, 15, "Juros a.m. (%):")
        mskjurosperc = Poe(New MaskedTextBox, GroupBox1, "mskjurosperc", 162, 174, 70, 20)
        Label17 = Poe(New Label, GroupBox1, "Label17", 236, 158, 76, 15, "Encargos (%):")
        mskencargosperc = Poe(New MaskedTextBox, GroupBox1, "mskencargosperc", 238, 174, 70, 20)
        Label14 = Poe(New Label, GroupBox1, "Label14", 312, 158, 46, 15, "Parcela:")
        mskparcela = Poe(New MaskedTextBox, GroupBox1, "mskparcela", 314, 174, 40, 20)
        Label9 = Poe(New Label, GroupBox1, "Label9", 358, 158, 120, 15, "Forma de Cobrança:")
        cboformacobranca = Poe(New ComboBox, GroupBox1, "cboformacobranca", 358, 174, 120, 21)
        cboformacobranca.Items.AddRange(New Object() {"0 - Carteira", "1 - Boleto s/ aceite", "2 - Boleto c/ aceite", "3 - Cheque pré", "4 - Carnê", "5 - Nota Promissória", "6 - Título", "7 - Fatura", "8 - Débito em C/C", "9 - Outra"})
        Label2 = Poe(New Label, GroupBox1, "Label2", 482, 158, 80, 15, "Vencimento:")
        mskvencimento = Poe(New DateTimePicker, GroupBox1, "mskvencimento", 482, 174, 86, 20)
        Label20 = Poe(New Label, GroupBox1, "Label20", 8, 195, 230, 15, "Banco relacionado à forma de cobrança:")
        cboidbanco = Poe(New ComboBox, GroupBox1, "cboidbanco", 10, 211, 230, 21)
        lblidbanco = Poe(New Label, GroupBox1, "lblidbanco", 244, 214, 32, 15)
        Label32 = Poe(New Label, GroupBox1, "Label32", 280, 195, 80, 15, "Encargos R$:")
        mskEncargos = Poe(New MaskedTextBox, GroupBox1, "mskEncargos", 280, 211, 80, 20)
        Label8 = Poe(New Label, GroupBox1, "Label8", 365, 195, 90, 15, "Valor:")
        mskvalor = Poe(New MaskedTextBox, GroupBox1, "mskvalor", 365, 211, 90, 20)
        Label31 = Poe(New Label, GroupBox1, "Label31", 460, 195, 80, 15, "Total:")
        lblMontante = Poe(New Label, GroupBox1, "lblMontante", 460, 211, 80, 20, "0,00")
        lblMontante.BorderStyle = BorderStyle.FixedSingle
        btnSoma = Poe(New Button, GroupBox1, "btnSoma", 544, 208, 26, 26, "=")

        GroupBox3 = Poe(New GroupBox, Me, "GroupBox3", 25, 245, 576, 97)
        GroupBox3.Visible = False
        Label25 = Poe(New Label, GroupBox3, "Label25", 7, 13, 80, 15, "Tipo baixa:")
        cbotipobaixa = Poe(New ComboBox, GroupBox3, "cbotipobaixa", 9, 29, 80, 21)
        cbotipobaixa.Items.AddRange(New Object() {"0 - Total", "1 - Parcial"})
        Label11 = Poe(New Label, GroupBox3, "Label11", 92, 13, 95, 15, "Data Pagamento:")
        mskdatapgamento = Poe(New DateTimePicker, GroupBox3, "mskdatapgamento", 95, 29, 86, 20)
        Label22 = Poe(New Label, GroupBox3, "Label22", 188, 13, 90, 15, "Desconto R$:")
        mskdesconto = Poe(New MaskedTextBox, GroupBox3, "mskdesconto", 190, 29, 90, 20)
        Label24 = Poe(New Label, GroupBox3, "Label24", 282, 13, 95, 15, "Multa atraso R$:")
        mskmulta = Poe(New MaskedTextBox, GroupBox3, "mskmulta", 284, 29, 90, 20)
        Label23 = Poe(New Label, GroupBox3, "Label23", 377, 13, 95, 15, "Juros de mora R$:")
        mskjuros = Poe(New MaskedTextBox, GroupBox3, "mskjuros", 378, 29, 90, 20)
        Label21 = Poe(New Label, GroupBox3, "Label21", 471, 13, 95, 15, "Valor Recebido:")
        mskvalorpago = Poe(New MaskedTextBox, GroupBox3, "mskvalorpago", 472, 29, 90, 20)
        Label26 = Poe(New Label, GroupBox3, "Label26", 8, 54, 170, 15, "Forma de Recebimento:")
        cboformapagamento = Poe(New ComboBox, GroupBox3, "cboformapagamento", 10, 70, 171, 21)
        cboformapagamento.Items.AddRange(New Object() {"0 - Caixa da Empresa", "1 - Boleto", "2 - Cheque pré compensado", "3 - Em C/C", "4 - Outra"})
        Label27 = Poe(New Label, GroupBox3, "Label27", 188, 56, 60, 15, "Espécie:")
        cboespecie = Poe(New ComboBox, GroupBox3, "cboespecie", 191, 70, 150, 21)
        lblIdformaefetivapg = Poe(New Label, GroupBox3, "lblIdformaefetivapg", 345, 73, 30, 15)
        Label28 = Poe(New Label, GroupBox3, "Label28", 378, 56, 60, 15, "Nº Ch.")
        txtnumcheque = Poe(New TextBox, GroupBox3, "txtnumcheque", 380, 70, 87, 20)
        Label29 = Poe(New Label, GroupBox3, "Label29", 469, 56, 70, 15, "Nº Banco:")
        cboNumBanco = Poe(New ComboBox, GroupBox3, "cboNumBanco", 473, 70, 90, 21)
        For Each Campo As Control In New Control() {mskdatadoc, mskvencimento, mskdatapgamento}
            CType(Campo, DateTimePicker).Format = DateTimePickerFormat.Short
        Next
        For Each Campo As Control In New Control() {mskdescontoperc, mskmultaperc, mskjurosperc, mskencargosperc, mskEncargos, mskvalor, mskdesconto, mskmulta, mskjuros, mskvalorpago}
            CType(Campo, MaskedTextBox).TextAlign = HorizontalAlignment.Right
        Next

        GroupBox2 = Poe(New GroupBox, Me, "GroupBox2", 25, 258, 405, 69)
        GroupBox2.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        cmdIncluir = Poe(New Button, GroupBox2, "cmdIncluir", 9, 12, 62, 51, "&Incluir")
        cmdAlterar = Poe(New Button, GroupBox2, "cmdAlterar", 75, 12, 62, 51, "&Alterar")
        cmdExcluir = Poe(New Button, GroupBox2, "cmdExcluir", 141, 12, 62, 51, "&Excluir")
        cmdCancelar = Poe(New Button, GroupBox2, "cmdCancelar", 207, 12, 62, 51, "&Voltar")
        cmdPesquisar = Poe(New Button, GroupBox2, "cmdPesquisar", 273, 12, 62, 51, "&Pesquisar")
        cmdPgto = Poe(New Button, GroupBox2, "cmdPgto", 339, 12, 62, 51, "Rece&ber")
        btnPromissoria = Poe(New Button, Me, "btnPromissoria", 436, 270, 40, 51, "Nota Prom.")
        cmdBoleto = Poe(New Button, Me, "cmdBoleto", 478, 270, 40, 51, "Bole&to")
        btnRepetir = Poe(New Button, Me, "btnRepetir", 520, 270, 40, 51, "&Repetir")
        btnSair = Poe(New Button, Me, "btnSair", 562, 270, 40, 51, "&Sair")
        For Each Botao As Control In New Control() {btnPromissoria, cmdBoleto, btnRepetir, btnSair}
            Botao.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
            Botao.Font = New Font(Botao.Font.FontFamily, 7)
        Next
        ToolTip1.SetToolTip(btnSoma, "Calcula o total")
        ToolTip1.SetToolTip(btnLog, "Log de alterações")
        ToolTip1.SetToolTip(btnRepetir, "Repete a conta nos próximos meses")

        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Name = "frmContasAReceber"
        Me.Text = "Contas a Receber"
    End Sub

End Class
