''' <summary>The finance tests of the forms that call forms outside finance.</summary>
Partial Public Class FinancasTests

    ''' <summary>A client, a receivables accounting code and the money form of payment, each with its own name.</summary>
    Private Shared Function Cadastros(ByRef pCliente As Integer, ByRef pContabil As String, ByRef pEspecie As String) As String
        ' Marca returns the text that every name created below ends with, and the tests later find
        ' their rows by those names. Each created row carries it, so a lookup by name matches only
        ' what this call made.
        Dim m As String = Marca()
        ' Novo gets the table, the column list, the SQL values and the key column, and its integer
        ' result is used throughout as the new row's key. Here it becomes the client code that the
        ' tests type into the forms.
        pCliente = Novo("tbclientes", "naturezajuridica, nomerazao, status", "'2', 'CLIENTE " & m & "', '1'", "codcliente")
        pContabil = "RECEITA " & m
        ' The accounting code is of type 'C', the kind the receivables combo lists (the credit and
        ' debit code test checks this). Only its description goes back to the caller, because the
        ' forms are driven by the visible combo text.
        Novo("tbcodcontabil", "descricao, tipo", "'" & pContabil & "', 'C'", "codcontabil")
        pEspecie = "DINHEIRO " & m
        ' The species description is returned rather than the key, because the tests choose it by
        ' text in cboespecie when settling an account.
        Novo("tbformaefetivapg", "descricao", "'" & pEspecie & "'", "idformaefetivapg")
        Return m
    End Function

    <Fact>
    Public Sub Conta_a_receber_incluida_com_encargos_e_recebida_no_caixa()
        ' The three ByRef outputs need variables to write into. The strings start empty only so
        ' they are assigned before being passed.
        Dim cliente As Integer, contabil As String = "", especie As String = ""
        Dim m As String = Cadastros(cliente, contabil, especie)
        Dim tela As Form = Abre(New frmContasAReceber)
        ' Until cmdIncluir saves the record, cmdAdd leaves the code box holding "<AUT>" instead of
        ' a number.
        Clica(tela, "cmdAdd")
        Assert.Equal("<AUT>", Campo(tela, "txtCodigo").Text)
        ' Digita takes the next control as its last argument. The assertion that follows shows the
        ' client's name is filled in once the code is typed and focus moves to txthistorico.
        Digita(tela, "txtcodcliente", cliente.ToString, "txthistorico")
        Assert.Equal("CLIENTE " & m, Campo(tela, "lblNomeRazao").Text)
        Escolhe(tela, "cboCodContabil", contabil)
        Escolhe(tela, "cboformacobranca", "0 - Carteira")
        Campo(tela, "txthistorico").Text = "MENSALIDADE " & m
        ' The account is due ten days ago. Those ten days drive the fine and the daily interest
        ' that are checked after the save.
        Campo(tela, "mskvencimento").Value = Date.Today.AddDays(-10)
        ' The amounts are typed with a decimal comma, the same way the form shows them back (for
        ' example "104,00").
        Campo(tela, "mskvalor").Text = "100,00"
        Campo(tela, "mskmultaperc").Text = "2,00"
        Campo(tela, "mskjurosperc").Text = "3,00"
        Campo(tela, "mskencargosperc").Text = "1,00"
        ' Respostas gathers the texts of the messages shown while it is open. The assertion
        ' requires exactly this one message and nothing else.
        Using msg As New Respostas
            Clica(tela, "cmdIncluir")
            Assert.Equal({"Registro cadastrado com sucesso"}, msg.Textos)
        End Using
        ' The form only shows "<AUT>" before saving, so the new idcc is read back by its history,
        ' which is unique through the mark. The next assertion then checks that the form shows the
        ' same id.
        Dim idcc As Integer = CInt(Valor("select idcc from cat.tbcontacorrente where historico = 'MENSALIDADE " & m & "'"))
        Assert.Equal(idcc.ToString, Campo(tela, "txtCodigo").Text)
        ' Loaded back: 10 days late, 2% fine, 3% a month of interest (1/30 a day) and 1% of charges.
        Assert.Equal("2,00", Campo(tela, "mskmulta").Text)
        Assert.Equal("1,00", Campo(tela, "mskjuros").Text)
        ' 104,00 = 100 + 2 (2% fine) + 1 (3% a month × 10/30 days) + 1 (1% of charges).
        Assert.Equal("104,00", Campo(tela, "lblMontante").Text)

        ' cmdPgto makes the payment group visible and pre-fills the amount paid with the total of
        ' 104,00.
        Clica(tela, "cmdPgto")
        Assert.True(Campo(tela, "GroupBox3").Visible)
        Assert.Equal("104,00", Campo(tela, "mskvalorpago").Text)
        Escolhe(tela, "cbotipobaixa", "0 - Total")
        ' Paying through the company cash is what makes a cash movement appear below. In the
        ' partial receipt test, paid by bank slip, no cash movement is written.
        Escolhe(tela, "cboformapagamento", "0 - Caixa da Empresa")
        Escolhe(tela, "cboespecie", especie)
        Using msg As New Respostas
            Clica(tela, "cmdAlterar")
            Assert.Equal({"Cadastro Alterado com Sucesso"}, msg.Textos)
        End Using
        ' The form is closed before the database checks, so the asserts below read only what the
        ' save committed.
        tela.Close()

        Assert.Equal(104D, CDec(Valor("select valorpago from cat.tbcontacorrente where idcc = " & idcc)))
        ' Fine 2 plus interest 1 gives 3. The 1,00 of charges is not counted in these two columns,
        ' yet it is part of the 104 paid.
        Assert.Equal(3D, CDec(Valor("select multa + juros from cat.tbcontacorrente where idcc = " & idcc)))
        Assert.Equal(Date.Today, CDate(Valor("select datapgamento from cat.tbcontacorrente where idcc = " & idcc)))
        ' MySQL's concat renders the decimal with a period, unlike the comma the form uses. The
        ' 'C' operation is a credit into the cash.
        Assert.Equal("C 104.00", Valor("select concat(operacao, ' ', valor) from cat.tbcaixamovimento where idcc = " & idcc).ToString)
    End Sub

    ''' <summary>An account of the person due pDias from today (and, with pPago, paid today).</summary>
    Private Shared Function NovaConta(ByVal pTipo As String, ByVal pPessoa As Integer, ByVal pHistorico As String, ByVal pValor As Decimal, ByVal pDias As Integer, Optional ByVal pPago As Decimal = 0) As Integer
        ' Str always writes a period as the decimal point whatever the culture, which the SQL
        ' needs. The due date is computed by MySQL, so a negative pDias gives an overdue account
        ' (-5 means five days late). datapgamento is set only when pPago > 0, and every account is
        ' created as instalment 1.
        Return Novo("tbcontacorrente", "tipo, tipodoc, idpessoa, historico, valor, vencimento, datadoc, valorpago, datapgamento, somar, parcela",
                    "'" & pTipo & "', '0', " & pPessoa & ", '" & pHistorico & "', " & Str(pValor) & ", current_date + interval " & pDias & " day, current_date, " & Str(pPago) & ", " &
                    If(pPago > 0, "current_date", "null") & ", 1, 1", "idcc")
    End Function

    <Fact>
    Public Sub Total_a_receber_calcula_desconto_multa_juros_e_encargos_pelos_percentuais_e_pelo_vencimento()
        ' Only the btnSoma calculation is tested here. No client is chosen and nothing is saved.
        Dim tela As Form = Abre(New frmContasAReceber)
        Clica(tela, "cmdAdd")
        Campo(tela, "mskvalor").Text = "200,00"
        Campo(tela, "mskdescontoperc").Text = "10,00"
        Campo(tela, "mskmultaperc").Text = "2,00"
        Campo(tela, "mskjurosperc").Text = "3,00"
        Campo(tela, "mskencargosperc").Text = "0,00"
        ' Not due yet: the discount only.
        Campo(tela, "mskvencimento").Value = Date.Today.AddDays(5)
        Clica(tela, "btnSoma")
        ' The 10% discount on 200 is 20, leaving 180. The fine and interest stay at zero before
        ' the due date.
        Assert.Equal({"20,00", "0,00", "0,00", "180,00"}, {Campo(tela, "mskdesconto").Text, Campo(tela, "mskmulta").Text, Campo(tela, "mskjuros").Text, Campo(tela, "lblMontante").Text})
        ' Due today: still no fine nor interest.
        Campo(tela, "mskvencimento").Value = Date.Today
        Clica(tela, "btnSoma")
        ' An account due today counts as not yet late, so the total stays 180 and the discount
        ' still applies.
        Assert.Equal("180,00", Campo(tela, "lblMontante").Text)
        ' 45 days late: 2% of fine and 3% a month for 45 days (4,5%), charges of 5%.
        Campo(tela, "mskvencimento").Value = Date.Today.AddDays(-45)
        Campo(tela, "mskencargosperc").Text = "5,00"
        Clica(tela, "btnSoma")
        ' 2% of 200 = 4; 3% × 45/30 = 4,5% of 200 = 9; 5% of 200 = 10. The discount still applies,
        ' so 200 − 20 + 4 + 9 + 10 = 203.
        Assert.Equal({"4,00", "9,00", "10,00", "203,00"}, {Campo(tela, "mskmulta").Text, Campo(tela, "mskjuros").Text, Campo(tela, "mskEncargos").Text, Campo(tela, "lblMontante").Text})
        tela.Close()
    End Sub

    <Fact>
    Public Sub Recebimento_parcial_deixa_o_saldo_numa_nova_parcela()
        Dim cliente As Integer, contabil As String = "", especie As String = ""
        Dim m As String = Cadastros(cliente, contabil, especie)
        ' A receivable of 100 for the test's client, due in twenty days and unpaid.
        Dim idcc As Integer = NovaConta("R", cliente, "CARNE " & m, 100, 20)
        ' NovaConta leaves codcontabil unset. This links the account to the code Cadastros made,
        ' found by its description, before the form loads it.
        Executar("update cat.tbcontacorrente set codcontabil = (select codcontabil from cat.tbcodcontabil where descricao = '" & contabil & "') where idcc = " & idcc)
        Dim tela As Form = Abre(New frmContasAReceber)
        ' An existing account is loaded by typing its id and moving focus on. The client name
        ' shown proves the load.
        Digita(tela, "txtCodigo", idcc.ToString, "txthistorico")
        Assert.Equal("CLIENTE " & m, Campo(tela, "lblNomeRazao").Text)
        Clica(tela, "cmdPgto")
        Escolhe(tela, "cbotipobaixa", "1 - Parcial")
        Escolhe(tela, "cboformapagamento", "1 - Boleto")
        Escolhe(tela, "cboespecie", especie)
        ' 40 is paid out of 100, so 60 must be left open.
        Campo(tela, "mskvalorpago").Text = "40,00"
        Using msg As New Respostas
            Clica(tela, "cmdAlterar")
            ' The save shows two messages. Only the first, announcing the new balance entry, is
            ' checked by its opening text.
            Assert.Equal(2, msg.Textos.Count)
            Assert.StartsWith("Foi criado um novo lançamento relativo ao saldo a receber!", msg.Textos(0))
        End Using
        tela.Close()
        ' The original account is cut down to what was paid (40 of 40) and stays instalment 1.
        Assert.Equal("40.00 40.00 1", Valor("select concat(valor, ' ', valorpago, ' ', parcela) from cat.tbcontacorrente where idcc = " & idcc).ToString)
        ' The balance of 60 becomes instalment 2, unpaid, and its history is the original history
        ' with a fixed suffix appended. The lookup relies on that suffix.
        Assert.Equal("60.00 0.00 2", Valor("select concat(valor, ' ', valorpago, ' ', parcela) from cat.tbcontacorrente where historico = 'CARNE " & m & ". SALDO A RECEBER DE DÉBITO ANTERIOR'").ToString)
        ' A receipt by bank slip does not go into the cash.
        Assert.Null(Valor("select idcaixamovimento from cat.tbcaixamovimento where idcc = " & idcc))
    End Sub

    <Fact>
    Public Sub Conta_a_receber_sem_cliente_nao_e_gravada()
        Dim m As String = Marca()
        Dim tela As Form = Abre(New frmContasAReceber)
        Clica(tela, "cmdAdd")
        Campo(tela, "txthistorico").Text = "SEM CLIENTE " & m
        Campo(tela, "mskvalor").Text = "10,00"
        Using msg As New Respostas
            Clica(tela, "cmdIncluir")
            ' Contains is used because only the required-client wording is fixed. The test needs
            ' just the first message.
            Assert.Contains("Cliente é obrigatório", msg.Textos(0))
        End Using
        tela.Close()
        ' A refused save must leave no row, so the unique history must not be found.
        Assert.Null(Valor("select idcc from cat.tbcontacorrente where historico = 'SEM CLIENTE " & m & "'"))
    End Sub

    <Fact>
    Public Sub Nova_conta_a_receber_comeca_vazia_mesmo_com_a_conta_99999_gravada()
        Dim m As String = Marca()
        ' The row is inserted with a fixed idcc of 99999. The Finally block deletes it even when
        ' an assertion fails, because a leftover row with this id would make the same insert fail
        ' on the next run.
        Executar("insert into cat.tbcontacorrente (idcc, tipo, tipodoc, historico, valor, vencimento, datadoc, parcela, somar) values (99999, 'R', '0', 'CONTA 99999 " & m & "', 10, current_date, current_date, 1, 1)")
        Try
            Dim tela As Form = Abre(New frmContasAReceber)
            Clica(tela, "cmdAdd")
            ' With that row present, a new record must still start with the placeholder and an
            ' empty history, not with the stored account's data.
            Assert.Equal("<AUT>", Campo(tela, "txtCodigo").Text)
            Assert.Equal("", Campo(tela, "txthistorico").Text)
            tela.Close()
        Finally
            Executar("delete from cat.tbcontacorrente where idcc = 99999")
        End Try
    End Sub

    <Fact>
    Public Sub Codigos_contabeis_de_credito_e_de_debito_entram_nas_listas_de_contas_a_receber_e_a_pagar()
        Dim m As String = Marca()
        Dim cadastro As Form = Abre(New frmcodcontabil)
        ' Each pair is a description and its type: 'C' for the revenue code, 'D' for the expense
        ' code.
        For Each Conta As String() In {New String() {"RECEITA " & m, "C"}, New String() {"DESPESA " & m, "D"}}
            Clica(cadastro, "cmdAdd")
            Campo(cadastro, "txtDescricao").Text = Conta(0)
            Campo(cadastro, "txttipo").Text = Conta(1)
            ' No Respostas is opened here, so the loop relies on the inclusions showing no message
            ' that needs capturing.
            Clica(cadastro, "cmdIncluir")
        Next
        cadastro.Close()
        ' Ordering by codcontabil puts the codes in creation order, so "C D" proves both saved
        ' with their types. The like pattern matches descriptions that end in a space and the
        ' mark.
        Assert.Equal("C D", Valor("select group_concat(tipo order by codcontabil separator ' ') from cat.tbcodcontabil where descricao like '% " & m & "'").ToString)
        Dim receber As Form = Abre(New frmContasAReceber)
        ' The payables form gets this Tag before it opens, here and in the payables test.
        Dim pagar As Form = Abre(New frmContasAPagar With {.Tag = "TBCONTASAPAGAR"})
        ' Contas reads a form's accounting combo and keeps only the items ending with this test's
        ' mark, so codes created by other tests do not affect the comparison.
        Dim Contas = Function(f As Form) CType(Campo(f, "cboCodContabil"), ComboBox).Items.Cast(Of Object).Select(Function(i) i.ToString).Where(Function(i) i.EndsWith(m)).ToArray
        Assert.Equal({"RECEITA " & m}, Contas(receber))
        ' Each list holds just its own type: the credit code for receivables and the debit code
        ' for payables.
        Assert.Equal({"DESPESA " & m}, Contas(pagar))
        receber.Close()
        pagar.Close()
    End Sub

    <Fact>
    Public Sub Pesquisas_de_cliente_da_conta_a_receber_e_do_recibo_listam_clientes()
        Dim cliente As Integer, contabil As String = "", especie As String = ""
        Dim m As String = Cadastros(cliente, contabil, especie)
        ' A supplier with the same mark is created. If the searches also listed suppliers, its
        ' name would appear in listados and break the final assertion.
        Novo("tbfornecedores", "naturezajuridica, nomerazao", "'1', 'FORNECEDOR " & m & "'", "codfornecedor")
        Dim listados As New List(Of String)
        ' Pesquisa drives the person search when it opens: it searches for the mark, records
        ' column 1 of every row, selects the first row and confirms with cmdOk.
        Dim Pesquisa As Action(Of Form) = Sub(f)
                                              Campo(f, "txtPesquisaPessoa").Text = m
                                              Clica(f, "btnPesquisaPessoa")
                                              Dim grade As DataGridView = Campo(f, "dtvPessoas")
                                              ' Joining the rows with ", " turns a search with two
                                              ' hits into one string, so the final comparison also
                                              ' catches extra rows.
                                              listados.Add(String.Join(", ", grade.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value.ToString)))
                                              ' A current cell has to be set before cmdOk, so
                                              ' there is a chosen row to return.
                                              grade.CurrentCell = grade.Rows(0).Cells(0)
                                              Clica(f, "cmdOk")
                                          End Sub
        ' The search writes the chosen code into the default instances.
        Dim receber As Form = Abre(Padrao("frmContasAReceber"))
        Clica(receber, "cmdAdd")
        ' QuandoAbrir is given a form name and the handler to run on it. Here Pesquisa works the
        ' search that Button5 opens.
        Using pessoas As New QuandoAbrir("frmConsultaPessoas", Pesquisa), msg As New Respostas
            Clica(receber, "Button5")
        End Using
        ' Once the search closes, the client chosen there must show in the receivable's name
        ' label.
        Assert.Equal("CLIENTE " & m, Campo(receber, "lblNomeRazao").Text)
        receber.Close()
        Dim recibo As Form = Abre(Padrao("frmImpRecibo"))
        Using pessoas As New QuandoAbrir("frmConsultaPessoas", Pesquisa)
            Clica(recibo, "btnPesquisar")
        End Using
        ' The receipt form takes the same chosen client into txtNome.
        Assert.Equal("CLIENTE " & m, Campo(recibo, "txtNome").Text)
        recibo.Close()
        ' Each of the two searches listed exactly one row, the client, and never the supplier with
        ' the same mark.
        Assert.Equal({"CLIENTE " & m, "CLIENTE " & m}, listados)
    End Sub

    ''' <summary>The SMS service at the address of the settings (urlServicoSMS): keeps each message posted and answers OK.</summary>
    Private Class ServicoSMS
        Implements IDisposable
        ''' <summary>
        ''' One entry per request, each holding the form fields of the posted body. The test reads
        ''' "numero" and "mensagem" from it.
        ''' </summary>
        Public ReadOnly Recebidos As New List(Of Specialized.NameValueCollection)
        ''' <summary>
        ''' The HttpListener serves the /sms/ prefix on localhost for as long as an instance is
        ''' alive.
        ''' </summary>
        Private ReadOnly Escuta As New Net.HttpListener

        ''' <summary>
        ''' The listener is started and the first asynchronous accept is posted at construction, so
        ''' it is ready before any click that sends a message.
        ''' </summary>
        Public Sub New()
            Escuta.Prefixes.Add("http://localhost:8095/sms/")
            Escuta.Start()
            Escuta.BeginGetContext(AddressOf Atende, Nothing)
        End Sub

        ''' <summary>
        ''' Runs on a thread-pool thread for each request received, and again once when the listener
        ''' is closed.
        ''' </summary>
        Private Sub Atende(ByVal pResultado As IAsyncResult)
            ' When Dispose closes the listener, the pending accept still calls back. Returning
            ' here avoids calling EndGetContext on a closed listener.
            If Not Escuta.IsListening Then Exit Sub
            Dim Contexto As Net.HttpListenerContext = Escuta.EndGetContext(pResultado)
            Using Leitor As New IO.StreamReader(Contexto.Request.InputStream)
                ' The lock guards the list because this callback runs on another thread than the
                ' test that reads it.
                SyncLock Recebidos
                    ' The body is parsed as URL-encoded form data, which turns
                    ' "numero=...&mensagem=..." into named values.
                    Recebidos.Add(Web.HttpUtility.ParseQueryString(Leitor.ReadToEnd))
                End SyncLock
            End Using
            Dim Resposta As Byte() = Text.Encoding.UTF8.GetBytes("OK")
            Contexto.Response.OutputStream.Write(Resposta, 0, Resposta.Length)
            ' Closing the response sends the "OK" body and ends the request for the caller.
            Contexto.Response.Close()
            ' Each request posts the next accept, so a second message would also be received. A
            ' count of 1 therefore shows the form did not send again, not that the listener
            ' stopped listening.
            Escuta.BeginGetContext(AddressOf Atende, Nothing)
        End Sub

        ''' <summary>
        ''' Closing the listener stops it, and the pending callback exits at the IsListening check.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Escuta.Close()
        End Sub
    End Class

    <Fact>
    Public Sub Consulta_de_contas_a_receber_totaliza_e_envia_lembretes_por_SMS_uma_vez_ao_dia()
        Dim cliente As Integer, contabil As String = "", especie As String = ""
        Dim m As String = Cadastros(cliente, contabil, especie)
        ' The mobile number is stored with punctuation. The message received shows it sent as
        ' digits only.
        Executar("update cat.tbclientes set telefonecelular = '(11) 98765-4321' where codcliente = " & cliente)
        ' Overdue by five days with 100 open: the only account selected for the reminder.
        NovaConta("R", cliente, "VENCIDA " & m, 100, -5)
        NovaConta("R", cliente, "A VENCER " & m, 30, 5)
        ' Paid in full today, so it counts as received and not as due.
        NovaConta("R", cliente, "PAGA " & m, 50, -1, 50)
        vSMS = True
        Dim tela As Form = Abre(New frmConsultaContasAReceber)
        Campo(tela, "mskvencimentoinicial").Value = Date.Today.AddDays(-30)
        Campo(tela, "mskvencimentofinal").Value = Date.Today.AddDays(30)
        Escolhe(tela, "cmbCampo", "Cliente")
        Campo(tela, "TxtBusca").Text = "CLIENTE " & m
        Clica(tela, "cmdFiltrar")
        Dim grade As DataGridView = Campo(tela, "Dgv1")
        ' The paid account is still listed, since all three fall inside the thirty-day window on
        ' either side of today.
        Assert.Equal(3, grade.RowCount)
        Assert.Equal("Total de Reg.: 3", Campo(tela, "lblTotRegistros").Text)
        ' Overdue 100, due later 30, received 50. The total 180 is all three values summed: 100 +
        ' 30 + 50.
        Assert.Equal({"100,00", "30,00", "50,00", "180,00"}, {Campo(tela, "lblVencido").Text, Campo(tela, "lblAVencer").Text, Campo(tela, "lblRecebido").Text, Campo(tela, "lblTotalAReceber").Text})

        ' Reminder of the overdue account through the SMS service of method 1, twice on the same day,
        ' in the words of the model a new database ships (the column's default).
        Dim antes As DataRow = New clsDados().RetornarDataSet("select metodoenviosms, chavesms1, smscobranca from cat.tbparametros where idparametro = 1").Tables(0).Rows(0)
        ' The earlier values of these parameters are read first so the Finally block can put them
        ' back. Method 1 with the key sends through the HTTP service, and "default" restores the
        ' column's own message text.
        Executar("update cat.tbparametros set metodoenviosms = 1, chavesms1 = 'CHAVE', smscobranca = default where idparametro = 1")
        ' Only the overdue row is ticked, so exactly one reminder can be sent.
        For Each Linha As DataGridViewRow In grade.Rows
            Linha.Cells("selecao").Value = Linha.Cells("historico").Value.ToString.StartsWith("VENCIDA")
        Next
        Try
            Using servico As New ServicoSMS
                ' The same reminder is sent twice on the same day. Both runs must end with the
                ' same single message, although only the first one sends.
                For vez As Integer = 1 To 2
                    Using msg As New Respostas
                        Clica(tela, "btnSMS")
                        Assert.Equal({"Procedimento concluído!"}, msg.Textos)
                    End Using
                Next
                ' One post after two clicks is the once-a-day rule.
                Assert.Equal(1, servico.Recebidos.Count)
                ' Every non-digit is stripped from "(11) 98765-4321".
                Assert.Equal("11987654321", servico.Recebidos(0)("numero"))
                ' Only the start of the message is compared, because the due date follows it in a
                ' format the test does not fix.
                Assert.StartsWith("CLIENTE " & m & ", lembramos a conta de R$ 100,00, vencimento ", servico.Recebidos(0)("mensagem"))
            End Using
        Finally
            ' The values are passed as parameters, so whatever was saved, including a null, goes
            ' back unchanged even if an assertion failed.
            Call New clsDados().ExecutarComando("update cat.tbparametros set metodoenviosms = @p0, chavesms1 = @p1, smscobranca = @p2 where idparametro = 1", antes(0), antes(1), antes(2))
        End Try
        tela.Close()
        ' The log gets a single reminder entry for the client, matching the one message sent.
        Assert.Equal(1, CInt(Valor("select count(*) from cat.tblog where idregistro = " & cliente & " and descoutraacao like 'Envio SMS - Lembrete de Cobrança%'")))
    End Sub

    <Fact>
    Public Sub Conta_a_pagar_incluida_repetida_nos_meses_seguintes_paga_e_achada_na_consulta()
        Dim m As String = Marca()
        ' The supplier, the expense code ('D') and the species are made directly. Their names,
        ' carrying the mark, are what the combos are chosen by.
        Novo("tbfornecedores", "naturezajuridica, nomerazao", "'1', 'FORNECEDOR " & m & "'", "codfornecedor")
        Novo("tbcodcontabil", "descricao, tipo", "'DESPESA " & m & "', 'D'", "codcontabil")
        Novo("tbformaefetivapg", "descricao", "'DINHEIRO " & m & "'", "idformaefetivapg")
        ' Due three days ahead. The repeated instalments keep the same day in the following
        ' months.
        Dim vencimento As Date = Date.Today.AddDays(3)
        Dim tela As Form = New frmContasAPagar With {.Tag = "TBCONTASAPAGAR"}
        Abre(tela)
        Clica(tela, "cmdAdd")
        Escolhe(tela, "cbocodfornecedor", "FORNECEDOR " & m)
        Escolhe(tela, "cboCodContabil", "DESPESA " & m)
        Escolhe(tela, "cboformacobranca", "0 - Carteira")
        Campo(tela, "txthistorico").Text = "ALUGUEL " & m
        ' The value is typed with both separators, "1.500,00", as the form formats amounts.
        Campo(tela, "mskvalor").Text = "1.500,00"
        Campo(tela, "mskparcela").Text = "1"
        Campo(tela, "mskvencimento").Value = vencimento
        Using msg As New Respostas
            Clica(tela, "cmdIncluir")
            Assert.Equal({"Registro cadastrado com sucesso"}, msg.Textos)
        End Using
        ' Filtering on tipo 'P' picks out the payable, since receivables share this table.
        Dim idcc As Integer = CInt(Valor("select idcc from cat.tbcontacorrente where tipo = 'P' and historico = 'ALUGUEL " & m & "'"))

        ' When frmRepetirConta opens, it is told to repeat for 2 months and confirmed.
        Using repetir As New QuandoAbrir("frmRepetirConta", Sub(f)
                                                                 Campo(f, "txtmeses").Text = "2"
                                                                 Clica(f, "cmdOk")
                                                             End Sub), msg As New Respostas
            Clica(tela, "btnRepetir")
            Assert.Equal({"Conta repetida em 2 mes(es)"}, msg.Textos)
        End Using
        Dim parcelas As DataTable = New clsDados().RetornarDataSet("select parcela, vencimento, valor from cat.tbcontacorrente where tipo = 'P' and historico = 'ALUGUEL " & m & "' order by parcela").Tables(0)
        ' Repeating twice adds instalments 2 and 3 to the original instalment 1.
        Assert.Equal({1, 2, 3}, parcelas.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("parcela"))).ToArray)
        ' Each copy is due one calendar month after the previous one: vencimento, +1 month, +2
        ' months.
        Assert.Equal({vencimento, vencimento.AddMonths(1), vencimento.AddMonths(2)}, parcelas.Rows.Cast(Of DataRow).Select(Function(r) CDate(r("vencimento"))).ToArray)

        ' The form is still on the original instalment, so the payment below settles instalment 1
        ' only.
        Clica(tela, "cmdPgto")
        Escolhe(tela, "cbotipobaixa", "0 - Total")
        Escolhe(tela, "cboformapagamento", "0 - Caixa da Empresa")
        Escolhe(tela, "cboespecie", "DINHEIRO " & m)
        Campo(tela, "mskvalorpago").Text = "1.500,00"
        Using msg As New Respostas
            Clica(tela, "cmdAlterar")
            Assert.Equal({"Cadastro Alterado com Sucesso"}, msg.Textos)
        End Using
        tela.Close()
        Assert.Equal(1500D, CDec(Valor("select valorpago from cat.tbcontacorrente where idcc = " & idcc)))
        ' For a payable, the check uses datalancamento as the date of payment, whereas the
        ' receivable test checks datapgamento.
        Assert.Equal(Date.Today, CDate(Valor("select datalancamento from cat.tbcontacorrente where idcc = " & idcc)))
        ' Paying from the company cash writes a debit ('D') of the full value.
        Assert.Equal("D 1500.00", Valor("select concat(operacao, ' ', valor) from cat.tbcaixamovimento where idcc = " & idcc).ToString)

        Dim consulta As Form = Abre(New frmConsultaContasAPagar)
        Campo(consulta, "mskvencimentoinicial").Value = Date.Today
        ' The window runs from today to three months and five days ahead, wide enough to hold the
        ' instalment due at about +2 months and three days.
        Campo(consulta, "mskvencimentofinal").Value = Date.Today.AddMonths(3).AddDays(5)
        Campo(consulta, "TxtBusca").Text = "FORNECEDOR " & m
        Clica(consulta, "cmdFiltrar")
        Assert.Equal(3, CType(Campo(consulta, "Dgv1"), DataGridView).RowCount)
        ' Two unpaid instalments of 1.500 give 3.000 to pay, and the one paid gives 1.500 paid.
        Assert.Equal({"3.000,00", "1.500,00"}, {Campo(consulta, "lblAPagar").Text, Campo(consulta, "lblPago").Text})
        Escolhe(consulta, "cboStatus", "Pagas")
        ' The assertion counts the rows right after the status choice, so choosing "Pagas" must
        ' refilter the grid with no further click, leaving the paid instalment alone.
        Assert.Equal(1, CType(Campo(consulta, "Dgv1"), DataGridView).RowCount)
        consulta.Close()
    End Sub

    ''' <summary>A user with its login and password, stored as the login screen keeps it.</summary>
    Private Shared Function NovoUsuario(ByVal pUsuario As String, ByVal pSenha As String, Optional ByVal pPerfil As String = "0") As Integer
        ' The password is stored already passed through ClsCrypto with the login as an argument.
        ' The tests give perfil "1" to the users they choose as supervisors.
        Return Novo("tbusuario", "usuario, nome, perfilsistema, perfilempresa, senhausuario", "'" & pUsuario & "', 'NOME " & pUsuario & "', '" & pPerfil & "', '0', '" &
                    New ClsCrypto().clsCrypto(pSenha, True, pUsuario, True) & "'", "codusuario")
    End Function

    ''' <summary>
    ''' A single shared generator is used, because Random objects created in quick succession can
    ''' get the same time-based seed and draw the same days.
    ''' </summary>
    Private Shared ReadOnly Sorteio As New Random

    ''' <summary>A day of its own, long past (the movement screen takes days up to 2030), for a cash no other test touches: no cash within three days.</summary>
    Private Shared Function DiaDoCaixa() As Date
        ' The draw covers the 6900 days that start at the fixed literal date.
        Dim Dia As Date
        Do
            Dia = #1/1/1996#.AddDays(Sorteio.Next(0, 6900))
        Loop While CInt(Valor("select count(*) from cat.tbcaixa where dataabertura between '" & Format(Dia.AddDays(-3), "yyyy-MM-dd") & "' and '" & Format(Dia.AddDays(3), "yyyy-MM-dd") & "'")) > 0
        Return Dia
    End Function

    Private Shared Function NovoCaixa(ByVal pDia As Date, ByVal pDinheiro As Decimal, Optional ByVal pFechado As Boolean = False) As Integer
        ' A closed register closes on its own opening day with final balances 100, 50, 10 and
        ' total 160 (100 + 50 + 10). An open one has no closing date and zero final balances. Its
        ' opening cash and opening total are both pDinheiro.
        Return Novo("tbcaixa", "dataabertura, saldoinicialdinheiro, saldoinicialtotal, datafechamento, saldofinaldinheiro, saldofinalcheque, saldofinaloutros, saldofinaltotal",
                    "'" & Format(pDia, "yyyy-MM-dd") & "', " & Str(pDinheiro) & ", " & Str(pDinheiro) & ", " & If(pFechado, "'" & Format(pDia, "yyyy-MM-dd") & "', 100, 50, 10, 160", "null, 0, 0, 0, 0"), "idcaixa")
    End Function

    <Fact>
    Public Sub Caixa_aberto_com_as_senhas_do_operador_e_do_supervisor_e_os_saldos_do_ultimo_fechamento()
        Dim m As String = Marca()
        ' The operator gets the password "abc". The right password is later typed as "ABC" and
        ' accepted, so the check shown here ignores case.
        Dim operador As Integer = NovoUsuario("OPE" & m, "abc")
        Dim supervisor As Integer = NovoUsuario("SUP" & m, "xyz", "1")
        Dim forma As Integer = Novo("tbformaefetivapg", "descricao", "'DINHEIRO " & m & "'", "idformaefetivapg")
        Dim dia As Date = DiaDoCaixa()
        ' The previous day's register is closed, and its 100/50/10/160 final balances are what the
        ' new opening must take as initial balances.
        Dim anterior As Integer = NovoCaixa(dia.AddDays(-1), 90, True)
        ' The previous register's detail for this form of payment closes at 100. The new opening's
        ' detail row must start from that 100.
        Executar("insert into cat.tbcaixadetalhes (idcaixa, idformaefetivapg, saldoinicial, saldofinal) values (" & anterior & ", " & forma & ", 90, 100)")
        ' With 1 the operator can be chosen in the combo, in contrast to the reopening test, which
        ' sets 0.
        vAberturaCaixa = 1
        Dim tela As Form = Abre(New frmcaixaabertura)
        Campo(tela, "dtpdataabertura").Value = dia
        ' The opening balances shown are the previous closing ones, not the previous opening 90.
        Assert.Equal({"100,00", "50,00", "10,00", "160,00"}, {Campo(tela, "msksaldoinicialdinheiro").Text, Campo(tela, "msksaldoinicialcheque").Text, Campo(tela, "msksaldoinicialoutros").Text, Campo(tela, "lblsaldoinicialtotal").Text})
        Assert.Equal("DINHEIRO " & m & " 100,00", Campo(tela, "dgvtbcaixadetalhes").Rows(0).Cells("descricao").Value & " " & Campo(tela, "dgvtbcaixadetalhes").Rows(0).Cells("saldoinicial").Value)
        Escolhe(tela, "cbooperadorabertura", "OPE" & m)
        Escolhe(tela, "cbosupervisorabertura", "SUP" & m)
        ' The labels show the users' codes once they are chosen by login.
        Assert.Equal({operador.ToString, supervisor.ToString}, {Campo(tela, "lbloperadorabertura").Text, Campo(tela, "lblsupervisorabertura").Text})
        ' A wrong password is refused and cleared; the right ones stay.
        Using msg As New Respostas
            ' A wrong password shows one message and clears the box, which the next assertion
            ' checks.
            Digita(tela, "txtsenhaoperador", "errada", "txtsenhasupervisor")
            Assert.Equal({"Senha incorreta!"}, msg.Textos)
        End Using
        Assert.Equal("", Campo(tela, "txtsenhaoperador").Text)
        Digita(tela, "txtsenhaoperador", "ABC", "txtsenhasupervisor")
        Digita(tela, "txtsenhasupervisor", "xyz", "txtnumerocaixa")
        Campo(tela, "txtnumerocaixa").Text = "2"
        Using msg As New Respostas
            ' The save succeeds only after both passwords have been accepted and a register number
            ' has been given.
            Clica(tela, "cmdIncluir")
            Assert.Equal({"Caixa aberto com sucesso"}, msg.Textos)
        End Using
        tela.Close()
        ' The day drawn is unique in the table within three days, so the register is found by its
        ' opening date.
        Dim caixa As DataRow = New clsDados().RetornarDataSet("select * from cat.tbcaixa where dataabertura = @p0", dia).Tables(0).Rows(0)
        Assert.Equal({operador, supervisor}, {CInt(caixa("operadorabertura")), CInt(caixa("supervisorabertura"))})
        Assert.Equal({100D, 50D, 10D, 160D}, {CDec(caixa("saldoinicialdinheiro")), CDec(caixa("saldoinicialcheque")), CDec(caixa("saldoinicialoutros")), CDec(caixa("saldoinicialtotal"))})
        ' The register opens with no closing date.
        Assert.True(IsDBNull(caixa("datafechamento")))
        ' The detail row was copied into the new register with the previous closing 100 as its
        ' opening balance.
        Assert.Equal(100D, CDec(Valor("select saldoinicial from cat.tbcaixadetalhes where idcaixa = " & caixa("idcaixa") & " and idformaefetivapg = " & forma)))
    End Sub

    <Fact>
    Public Sub Caixa_nao_abre_com_o_caixa_anterior_ainda_aberto()
        Dim m As String = Marca()
        NovoUsuario("OPE" & m, "abc")
        NovoUsuario("SUP" & m, "xyz", "1")
        Dim dia As Date = DiaDoCaixa()
        ' The register two days earlier is left open, which blocks a new opening.
        NovoCaixa(dia.AddDays(-2), 10)
        vAberturaCaixa = 1
        Dim tela As Form = Abre(New frmcaixaabertura)
        Campo(tela, "dtpdataabertura").Value = dia
        Escolhe(tela, "cbooperadorabertura", "OPE" & m)
        Escolhe(tela, "cbosupervisorabertura", "SUP" & m)
        Digita(tela, "txtsenhaoperador", "abc", "txtsenhasupervisor")
        Digita(tela, "txtsenhasupervisor", "xyz", "txtnumerocaixa")
        Using msg As New Respostas
            Clica(tela, "cmdIncluir")
            ' The message names that register's date in the current culture's short format, and
            ' Single requires that it is the only message.
            Assert.StartsWith("O caixa de " & dia.AddDays(-2).ToShortDateString & " ainda não foi fechado.", msg.Textos.Single)
        End Using
        tela.Close()
        ' No register is written for the day drawn.
        Assert.Null(Valor("select idcaixa from cat.tbcaixa where dataabertura = '" & Format(dia, "yyyy-MM-dd") & "'"))
    End Sub

    <Fact>
    Public Sub Caixa_fechado_reaberto_com_a_senha_do_supervisor()
        Dim m As String = Marca()
        NovoUsuario("SUP" & m, "xyz", "1")
        Dim dia As Date = DiaDoCaixa()
        ' The register of the day is created already closed. Reopening it must clear its closing
        ' date.
        Dim idcaixa As Integer = NovoCaixa(dia, 10, True)
        ' The operator can't be chosen: the user logged in is the operator.
        vAberturaCaixa = 0
        Dim tela As Form = Abre(New frmcaixaabertura)
        Campo(tela, "dtpdataabertura").Value = dia
        ' The register reopened is the day's, whatever the code box holds.
        Campo(tela, "txtCodigo").Text = "999999"
        Escolhe(tela, "cbosupervisorabertura", "SUP" & m)
        Digita(tela, "txtsenhasupervisor", "xyz", "txtnumerocaixa")
        Using msg As New Respostas
            ' Only the supervisor and the supervisor's password are given before cmdreabrir.
            Clica(tela, "cmdreabrir")
            Assert.Equal({"Caixa reaberto com sucesso"}, msg.Textos)
        End Using
        Assert.True(IsDBNull(Valor("select datafechamento from cat.tbcaixa where idcaixa = " & idcaixa)))
        ' MySQL's count(*) comes back as a 64-bit integer, hence the Long 1L. Exactly one log
        ' entry marks the reopening.
        Assert.Equal(1L, Valor("select count(*) from cat.tblog where idregistro = " & idcaixa & " and descoutraacao like 'REABRIU O CAIXA%'"))
    End Sub

    <Fact>
    Public Sub Saldo_da_abertura_com_saldo_final_nao_sai_da_grade()
        Dim m As String = Marca()
        ' Two forms of payment named with the mark, added to the grid by their descriptions.
        Dim forma As String() = {"DINHEIRO " & m, "CHEQUE " & m}
        For Each Descricao As String In forma
            Novo("tbformaefetivapg", "descricao", "'" & Descricao & "'", "idformaefetivapg")
        Next
        vAberturaCaixa = 1
        Dim tela As Form = Abre(New frmcaixaabertura)
        Dim Grade As DataGridView = Campo(tela, "dgvtbcaixadetalhes")
        Using msg As New Respostas
            ' The grid is emptied first, so the rows it holds are exactly the two added below.
            Grade.Rows.Clear()
            For i As Integer = 0 To 1
                Campo(tela, "cboidformaefetivapg").Text = forma(i)
                Campo(tela, "msksaldoinicial").Text = "10,00"
                ' The first row gets no final balance and the second gets 15,00, so one row may be
                ' removed and the other may not.
                Campo(tela, "msksaldofinal").Text = If(i = 0, "", "15,00")
                Clica(tela, "btnAddtbcaixadetalhes")
            Next
            ' The row without a final balance goes, even with one that has it below.
            Grade.CurrentCell = Grade.Rows(0).Cells("descricao")
            ' Removing the row without a final balance works and shows no message, even though the
            ' row below it has one.
            Clica(tela, "btnRemovetbcaixadetalhes")
            Assert.Empty(msg.Textos)
            Assert.Equal({forma(1)}, Grade.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("descricao").Value)))
            ' The Del key on the row with a final balance is refused (as .NET's grid announces it; Mono's doesn't).
            Dim Exclusao As New DataGridViewRowCancelEventArgs(Grade.Rows(0))
            ' OnUserDeletingRow is protected, so it is called by reflection. It raises the event
            ' the form handles on a Del key, passing the args whose Cancel flag the handler sets.
            GetType(DataGridView).GetMethod("OnUserDeletingRow", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Grade, {Exclusao})
            Assert.True(Exclusao.Cancel)
            Assert.Equal({"Existe um saldo final informado para esse item. Remoção não permitida!"}, msg.Textos)
        End Using
        tela.Close()
    End Sub

    ''' <summary>A movement of the cash of pDia.</summary>
    Private Shared Sub NovoMovimento(ByVal pDia As Date, ByVal pOperacao As String, ByVal pEspecie As String, ByVal pForma As Integer, ByVal pValor As Decimal, Optional ByVal pEstornado As Integer = 0)
        ' Amounts are written with Str for a period decimal. estornado defaults to 0; passing 1
        ' marks the movement as reversed.
        Executar("insert into cat.tbcaixamovimento (datamovimento, operacao, especie, idformaefetivapg, valor, historico, estornado) values ('" & Format(pDia, "yyyy-MM-dd") & "', '" &
                 pOperacao & "', '" & pEspecie & "', " & pForma & ", " & Str(pValor) & ", 'TESTE', " & pEstornado & ")")
    End Sub

    <Fact>
    Public Sub Caixa_fechado_com_o_saldo_inicial_mais_entradas_menos_saidas_de_cada_especie()
        Dim m As String = Marca()
        Dim operador As Integer = NovoUsuario("OPE" & m, "abc")
        NovoUsuario("SUP" & m, "xyz", "1")
        Dim dinheiro As Integer = Novo("tbformaefetivapg", "descricao", "'DINHEIRO " & m & "'", "idformaefetivapg")
        Dim cheque As Integer = Novo("tbformaefetivapg", "descricao", "'CHEQUE " & m & "'", "idformaefetivapg")
        Dim dia As Date = DiaDoCaixa()
        Dim idcaixa As Integer = NovoCaixa(dia, 100)
        ' The register's cash detail starts at 100, matching its opening cash.
        Executar("insert into cat.tbcaixadetalhes (idcaixa, idformaefetivapg, saldoinicial) values (" & idcaixa & ", " & dinheiro & ", 100)")
        ' Cash: 100 + 50 − 20 = 130.
        NovoMovimento(dia, "C", "DI", dinheiro, 50)
        NovoMovimento(dia, "D", "DI", dinheiro, 20)
        ' Cheque: 30 in and 40 out.
        NovoMovimento(dia, "C", "CH", cheque, 30)
        ' More cheques out than in: a negative closing balance.
        NovoMovimento(dia, "D", "CH", cheque, 40)
        ' A movement with species PI and form 0 lands in the "others" balance as 5.
        NovoMovimento(dia, "C", "PI", 0, 5)
        ' A reversed movement does not count.
        NovoMovimento(dia, "D", "DI", dinheiro, 999, 1)
        Dim tela As Form = Abre(New frmcaixafechamento)
        Campo(tela, "dtpdataabertura").Value = dia
        ' The closing balances are cash 130, cheque −10, others 5, and the total 130 − 10 + 5 =
        ' 125. The reversed 999 is left out of all of them.
        Assert.Equal({"130,00", "-10,00", "5,00", "125,00"}, {Campo(tela, "msksaldofinaldinheiro").Text, Campo(tela, "msksaldofinalcheque").Text, Campo(tela, "msksaldofinaloutros").Text, Campo(tela, "lblsaldofinaltotal").Text})
        Escolhe(tela, "cbooperador", "OPE" & m)
        Escolhe(tela, "cbosupervisor", "SUP" & m)
        Digita(tela, "txtsenhaoperador", "abc", "txtsenhasupervisor")
        ' Focus moves on to msksaldofinaldinheiro after the supervisor's password.
        Digita(tela, "txtsenhasupervisor", "xyz", "msksaldofinaldinheiro")
        Using msg As New Respostas
            Clica(tela, "cmdFechar")
            Assert.Equal({"Caixa fechado com sucesso"}, msg.Textos)
        End Using
        ' After closing, cmdFechar is disabled, so the same register cannot be closed twice from
        ' this form.
        Assert.False(Campo(tela, "cmdFechar").Enabled)
        tela.Close()
        Dim caixa As DataRow = New clsDados().RetornarDataSet("select * from cat.tbcaixa where idcaixa = @p0", idcaixa).Tables(0).Rows(0)
        ' The closing date is today, not the register's day drawn in the past.
        Assert.Equal(Date.Today, CDate(caixa("datafechamento")))
        Assert.Equal(operador, CInt(caixa("operadorfechamento")))
        Assert.Equal({130D, -10D, 5D, 125D}, {CDec(caixa("saldofinaldinheiro")), CDec(caixa("saldofinalcheque")), CDec(caixa("saldofinaloutros")), CDec(caixa("saldofinaltotal"))})
        ' Each form of payment's closing balance is kept for the next opening.
        Assert.Equal(130D, CDec(Valor("select saldofinal from cat.tbcaixadetalhes where idcaixa = " & idcaixa & " and idformaefetivapg = " & dinheiro)))
        ' The cheque detail is written with its negative closing balance, even though the register
        ' was given no detail row for cheques.
        Assert.Equal(-10D, CDec(Valor("select saldofinal from cat.tbcaixadetalhes where idcaixa = " & idcaixa & " and idformaefetivapg = " & cheque)))
    End Sub

    <Fact>
    Public Sub Movimento_manual_do_caixa_entra_na_grade_e_no_saldo_do_dia()
        Dim cliente As Integer, contabil As String = "", especie As String = ""
        Dim m As String = Cadastros(cliente, contabil, especie)
        Dim dia As Date = DiaDoCaixa()
        ' An open register for the day drawn is needed before a manual movement can be saved.
        NovoCaixa(dia, 100)
        Dim tela As Form = Abre(New frmcaixamovimento)
        Campo(tela, "dtpdatamovimento").Value = dia
        Clica(tela, "cmdAdd")
        Assert.Equal("<AUT>", Campo(tela, "txtCodigo").Text)
        Escolhe(tela, "cbotipodoc", "0 - Outros")
        ' A credit adds to the day's cash.
        Escolhe(tela, "cbooperacao", "CRÉDITO")
        Escolhe(tela, "cbocodcontabil", contabil)
        Escolhe(tela, "cboespecie", especie)
        Campo(tela, "txthistorico").Text = "SUPRIMENTO " & m
        Campo(tela, "mskvalor").Text = "25,00"
        Using msg As New Respostas
            Clica(tela, "cmdIncluir")
            Assert.Equal({"Movimento do caixa cadastrado com sucesso"}, msg.Textos)
        End Using
        Dim grade As DataGridView = Campo(tela, "dtvMovimentoCaixa")
        Assert.Equal("SUPRIMENTO " & m, grade.Rows.Cast(Of DataGridViewRow).Single.Cells("historico").Value)
        ' Inflows 25 and outflows 0, so cash ends at 100 + 25 = 125.
        Assert.Equal({"25,00", "0,00", "125,00"}, {Campo(tela, "lblentradas").Text, Campo(tela, "lblsaidas").Text, Campo(tela, "lblSaldoFinalDinheiro").Text})
        tela.Close()
        ' The species chosen by its description is stored as the code DI.
        Assert.Equal("C DI 25.00", Valor("select concat(operacao, ' ', especie, ' ', valor) from cat.tbcaixamovimento where historico = 'SUPRIMENTO " & m & "'").ToString)
    End Sub

    <Fact>
    Public Sub Movimento_manual_so_entra_em_caixa_aberto()
        Dim cliente As Integer, contabil As String = "", especie As String = ""
        Dim m As String = Cadastros(cliente, contabil, especie)
        Dim dia As Date = DiaDoCaixa()
        ' The register of the day is already closed, so the movement is refused.
        NovoCaixa(dia, 100, True)
        Dim tela As Form = Abre(New frmcaixamovimento)
        Campo(tela, "dtpdatamovimento").Value = dia
        Clica(tela, "cmdAdd")
        Escolhe(tela, "cbotipodoc", "0 - Outros")
        Escolhe(tela, "cbooperacao", "DÉBITO")
        Escolhe(tela, "cbocodcontabil", contabil)
        Escolhe(tela, "cboespecie", especie)
        Campo(tela, "txthistorico").Text = "SANGRIA " & m
        Campo(tela, "mskvalor").Text = "5,00"
        Using msg As New Respostas
            Clica(tela, "cmdIncluir")
            ' The refusal names the day in the current culture's short date format.
            Assert.Equal({"O caixa de " & dia.ToShortDateString & " não está aberto"}, msg.Textos)
        End Using
        tela.Close()
        ' No movement is written with the refused history.
        Assert.Null(Valor("select idcaixamovimento from cat.tbcaixamovimento where historico = 'SANGRIA " & m & "'"))
    End Sub


    ''' <summary>
    ''' A voucher of pValor to a new professional on pDia, with what saving it left: the cash exit
    ''' (idcaixamovimento) and the receivable of the professional's internal client (idcc).
    ''' </summary>
    Private Shared Function NovoVale(ByVal pDia As Date, ByVal pValor As Decimal, ByRef pEspecie As String, ByRef pIdcc As Integer, ByRef pProfissional As Integer) As Integer
        ' The voucher needs an A VISTA payment condition tied to the species. Its key goes into
        ' the global vCodCondicaoPgtoAVista.
        Dim m As String = Marca()
        pEspecie = "DINHEIRO " & m
        Dim forma As Integer = Novo("tbformaefetivapg", "descricao", "'" & pEspecie & "'", "idformaefetivapg")
        vCodCondicaoPgtoAVista = Novo("tbcondicoespgto", "descricao", "'A VISTA " & m & "'", "codcondicoespgto")
        Executar("insert into cat.tbformapgtoitens (codcondicoespgto, idformaefetivapg) values (" & vCodCondicaoPgtoAVista & ", " & forma & ")")
        ' The professional is a user. The receivable belongs to a separate client named after it,
        ' with " (USO INTERNO)" appended.
        pProfissional = Novo("tbusuario", "usuario, nome", "'P" & m & "', 'PROFISSIONAL " & m & "'", "codusuario")
        Dim cliente As Integer = Novo("tbclientes", "naturezajuridica, nomerazao", "'2', 'PROFISSIONAL " & m & " (USO INTERNO)'", "codcliente")
        Dim dia As String = "'" & Format(pDia, "yyyy-MM-dd") & "'"
        ' The cash exit is a debit of type '5' in species DI, dated pDia.
        Dim movimento As Integer = Novo("tbcaixamovimento", "datamovimento, tipodoc, operacao, especie, idformaefetivapg, valor, historico", dia & ", '5', 'D', 'DI', " & forma & ", " & Str(pValor) & ", 'VALE'", "idcaixamovimento")
        ' The receivable is also of type '5', unpaid and due thirty days from today. Its id goes
        ' back through pIdcc.
        pIdcc = Novo("tbcontacorrente", "tipo, tipodoc, idpessoa, historico, valor, vencimento, somar", "'R', '5', " & cliente & ", 'REF. VALE', " & Str(pValor) & ", current_date + interval 30 day, 1", "idcc")
        ' The voucher starts with status 0 and holds both ids, so a later change or deletion can
        ' reach them. Its own id is returned.
        Return Novo("tbvales", "data, status, valor, idprofissional, idcaixamovimento, idcc", dia & ", 0, " & Str(pValor) & ", " & pProfissional & ", " & movimento & ", " & pIdcc, "idvale")
    End Function

    <Fact>
    Public Sub Vale_compensado_quita_a_conta_a_receber_e_entra_no_caixa()
        Dim especie As String = "", idcc, profissional As Integer
        Dim idvale As Integer = NovoVale(Date.Today, 150, especie, idcc, profissional)
        ' The accounting code used when settling a voucher is read from this global, so each test
        ' gives it a fresh code.
        vcodcontabilcompensacaovale = Novo("tbcodcontabil", "descricao", "'COMPENSACAO " & Marca() & "'", "codcontabil")
        ' The global marks the day's register as open, so settling is allowed.
        vCaixaAberto = True
        Dim vales As Form = Padrao("frmVales")
        ' The code is filled in before the form is shown, and the assertions after Abre show it
        ' was loaded.
        Campo(vales, "txtCodigo").Text = idvale.ToString
        Abre(vales)
        Assert.Equal("150,00", Campo(vales, "mskvalor").Text)
        Assert.Equal(idcc.ToString, Campo(vales, "lblidcc").Text)
        ' When frmValesAcerto opens, the voucher's species is chosen and the settlement is saved.
        Using acerto As New QuandoAbrir("frmValesAcerto", Sub(f)
                                                             Escolhe(f, "cboespecie", especie)
                                                             Clica(f, "cmdAlterar")
                                                         End Sub)
            Clica(vales, "btnDescontar")
        End Using
        vales.Close()
        Assert.Equal(150D, CDec(Valor("select valorpago from cat.tbcontacorrente where idcc = " & idcc)))
        Assert.Equal(Date.Today, CDate(Valor("select datapgamento from cat.tbcontacorrente where idcc = " & idcc)))
        ' The settlement writes a credit of 150 of type '5', with the voucher id as the document
        ' number and the receivable's idcc.
        Assert.Equal("C 150.00 " & idcc, Valor("select concat(operacao, ' ', valor, ' ', idcc) from cat.tbcaixamovimento where tipodoc = '5' and numerodoc = '" & idvale & "'").ToString)
        ' The voucher goes from status 0 to 1 and is dated today as settled.
        Assert.Equal(1, CInt(Valor("select status from cat.tbvales where idvale = " & idvale)))
        Assert.Equal(Date.Today, CDate(Valor("select datacompensacao from cat.tbvales where idvale = " & idvale)))
    End Sub

    <Fact>
    Public Sub Vale_nao_se_compensa_com_o_caixa_do_dia_fechado()
        Dim especie As String = "", idcc, profissional As Integer
        Dim idvale As Integer = NovoVale(Date.Today, 70, especie, idcc, profissional)
        vcodcontabilcompensacaovale = Novo("tbcodcontabil", "descricao", "'COMPENSACAO " & Marca() & "'", "codcontabil")
        ' With the register marked closed, the settlement is refused.
        vCaixaAberto = False
        Dim vales As Form = Padrao("frmVales")
        Campo(vales, "txtCodigo").Text = idvale.ToString
        Abre(vales)
        Using acerto As New QuandoAbrir("frmValesAcerto", Sub(f)
                                                             Escolhe(f, "cboespecie", especie)
                                                             Clica(f, "cmdAlterar")
                                                             ' After the refused save the handler also clicks
                                                             ' cmdCancelar, so the dialog is closed before
                                                             ' btnDescontar returns.
                                                             Clica(f, "cmdCancelar")
                                                         End Sub), msg As New Respostas
            Clica(vales, "btnDescontar")
            Assert.StartsWith("O caixa diário não está aberto.", msg.Textos.Single)
        End Using
        vales.Close()
        ' Nothing is paid and the voucher stays at status 0.
        Assert.Equal(0D, CDec(Valor("select valorpago from cat.tbcontacorrente where idcc = " & idcc)))
        Assert.Equal(0, CInt(Valor("select status from cat.tbvales where idvale = " & idvale)))
    End Sub

    <Fact>
    Public Sub Vale_novo_so_na_versao_PRO()
        Dim m As String = Marca()
        Novo("tbusuario", "usuario, nome", "'P" & m & "', 'PROFISSIONAL " & m & "'", "codusuario")
        ' A new voucher is started on a fresh form, with no code given.
        Dim vales As Form = Abre(New frmVales)
        Escolhe(vales, "cboidprofissional", "PROFISSIONAL " & m)
        Campo(vales, "mskvalor").Text = "40,00"
        Using msg As New Respostas
            Clica(vales, "cmdIncluir")
            ' The inclusion is refused with a single message, and no voucher row is written for
            ' that professional.
            Assert.StartsWith("Desculpe, opção disponível apenas para versão PRO.", msg.Textos.Single)
        End Using
        vales.Close()
        Assert.Equal(0, CInt(Valor("select count(*) from cat.tbvales v join cat.tbusuario u on u.codusuario = v.idprofissional where u.usuario = 'P" & m & "'")))
    End Sub

    <Fact>
    Public Sub Vale_alterado_e_excluido_leva_a_saida_do_caixa_e_a_conta_a_receber()
        Dim especie As String = "", idcc, profissional As Integer
        Dim dia As Date = DiaDoCaixa()
        ' An open register with no money on the day drawn, where the movement the alteration posts
        ' can go.
        NovoCaixa(dia, 0)
        Dim idvale As Integer = NovoVale(dia, 90, especie, idcc, profissional)
        Dim pessoa As Object = Valor("select idpessoa from cat.tbcontacorrente where idcc = " & idcc)
        ' The voucher's cash movement went unrecorded: the first alter posts one and keeps it.
        Executar("update cat.tbvales set idcaixamovimento = 0 where idvale = " & idvale)
        Dim vales As Form = Padrao("frmVales")
        Campo(vales, "txtCodigo").Text = idvale.ToString
        Abre(vales)
        Escolhe(vales, "cboespecie", especie)
        ' An altered voucher changes its own receivable; it adds none.
        Campo(vales, "mskvalor").Text = "120,00"
        ' Saving twice checks that the second save neither adds a movement nor a receivable.
        For Each vez As Integer In {1, 2}
            Using msg As New Respostas
                Clica(vales, "cmdAlterar")
                Assert.Equal({"Vale alterado com Sucesso"}, msg.Textos)
            End Using
        Next
        ' The client still has one receivable, the same idcc, now at 120.
        Assert.Equal("1 120.00 " & idcc, Valor("select concat(count(*), ' ', max(valor), ' ', max(idcc)) from cat.tbcontacorrente where idpessoa = " & pessoa).ToString)
        ' The movement created by the first save is kept, so the deletion can be checked against
        ' it.
        Dim movimento As Object = Valor("select idcaixamovimento from cat.tbvales where idvale = " & idvale)
        ' One movement of type '5' for this voucher, carrying the new value of 120.
        Assert.Equal("1 120.00", Valor("select concat(count(*), ' ', max(valor)) from cat.tbcaixamovimento where tipodoc = '5' and numerodoc = '" & idvale & "'").ToString)
        ' The answer "Yes" is given to the confirmation, whose text is the first message
        ' collected.
        Using msg As New Respostas("Yes")
            Clica(vales, "cmdExcluir")
            Assert.Equal({"Confirma ?", "Registro Excluído com Sucesso"}, msg.Textos)
        End Using
        vales.Close()
        Assert.Null(Valor("select idvale from cat.tbvales where idvale = " & idvale))
        Assert.Null(Valor("select idcaixamovimento from cat.tbcaixamovimento where idcaixamovimento = " & movimento))
        ' Deleting the voucher also removes its cash movement and its receivable.
        Assert.Null(Valor("select idcc from cat.tbcontacorrente where idcc = " & idcc))
    End Sub


    <Fact>
    Public Sub Lembrete_por_SMS_pelo_modem_GPRS_na_porta_dos_parametros()
        Dim cliente As Integer, contabil As String = "", especie As String = ""
        Dim m As String = Cadastros(cliente, contabil, especie)
        Executar("update cat.tbclientes set telefonecelular = '(11) 91234-5678' where codcliente = " & cliente)
        ' An account of 80, three days overdue, is the only row of this client. It is ticked just
        ' below.
        NovaConta("R", cliente, "VENCIDA " & m, 80, -3)
        vSMS = True
        Dim tela As Form = Abre(New frmConsultaContasAReceber)
        Campo(tela, "mskvencimentoinicial").Value = Date.Today.AddDays(-30)
        Escolhe(tela, "cmbCampo", "Cliente")
        Campo(tela, "TxtBusca").Text = "CLIENTE " & m
        Clica(tela, "cmdFiltrar")
        CType(Campo(tela, "Dgv1"), DataGridView).Rows(0).Cells("selecao").Value = True
        Dim antes As DataRow = New clsDados().RetornarDataSet("select metodoenviosms, smscobranca from cat.tbparametros where idparametro = 1").Tables(0).Rows(0)
        ' Method 0 sends through the modem. The template's #Cliente# and #Total# placeholders
        ' become the client's name and "80,00".
        Executar("update cat.tbparametros set metodoenviosms = 0, smscobranca = '#Cliente#: #Total# vencido' where idparametro = 1")
        Dim modem As New ModemGPRS
        ' The port name carries the mark and is given both to the global setting and to
        ' DispositivoSerial.Conectar with the modem object, so the form's port resolves to this
        ' modem.
        vPortaModemSMS = "MODEM " & m
        DispositivoSerial.Conectar(vPortaModemSMS, modem)
        Try
            Using msg As New Respostas
                Clica(tela, "btnSMS")
                Assert.Equal({"Procedimento concluído!"}, msg.Textos)
            End Using
        Finally
            ' The earlier method and template are restored even if the sending failed.
            Call New clsDados().ExecutarComando("update cat.tbparametros set metodoenviosms = @p0, smscobranca = @p1 where idparametro = 1", antes(0), antes(1))
        End Try
        tela.Close()
        ' AT+CMGF=1 is the standard command that puts a GSM modem into SMS text mode.
        Assert.Contains("AT+CMGF=1", modem.Recebido.ToString)
        ' Exactly one message is sent, to the digits-only number, with the filled template.
        Assert.Equal({New KeyValuePair(Of String, String)("11912345678", "CLIENTE " & m & ": 80,00 vencido")}, modem.Enviadas)
    End Sub

    <Fact>
    Public Sub Comissoes_do_profissional_listadas_com_os_seus_vales()
        Dim m As String = Marca()
        Dim vendedor As Integer = Novo("tbusuario", "usuario, nome", "'V" & m & "', 'VENDEDOR " & m & "'", "codusuario")
        ' Commission A (10, unpaid) and commission B (5, already paid) are both based on 5%.
        Executar("insert into cat.tbcomissoes (idprofissional, datadoc, datalancamento, historico, valorbase, percentual, valor, pago) values " &
                 "(" & vendedor & ", current_date, current_date, 'Venda A', 200, 5, 10, 0), (" & vendedor & ", current_date, current_date, 'Venda B', 100, 5, 5, 1)")
        ' Voucher of 3 open (status 0) and voucher of 2 settled (status 1).
        Executar("insert into cat.tbvales (data, status, valor, idprofissional) values (current_date, 0, 3, " & vendedor & "), (current_date, 1, 2, " & vendedor & ")")
        ' The settled voucher is given its settlement date, as a settlement sets it.
        Executar("update cat.tbvales set datacompensacao = current_date where status = 1 and idprofissional = " & vendedor)
        Dim lista As Form = Abre(New frmComissoes)
        Escolhe(lista, "cboprofissional", "VENDEDOR " & m)
        Clica(lista, "cmdPesquisar")
        ' Only the commissions still to pay, unless those paid are asked for too.
        Assert.Equal("Venda A", CType(Campo(lista, "dgvComissoes"), DataGridView).Rows.Cast(Of DataGridViewRow).Single.Cells("historico").Value)
        ' Commissions due 10, vouchers 3 + 2 = 5, settled 2, vouchers still open 5 − 2 = 3, and
        ' the professional's balance 10 − 3 = 7.
        Assert.Equal({"10,00", "5,00", "2,00", "3,00", "7,00"}, {Campo(lista, "lblsaldocomissoes").Text, Campo(lista, "lbltotalvales").Text, Campo(lista, "lblvalorcompensad").Text,
                                                              Campo(lista, "lblsaldovales").Text, Campo(lista, "lblsaldoprofissional").Text})
        Campo(lista, "chkTodos").Checked = True
        Clica(lista, "cmdPesquisar")
        ' With chkTodos checked, the paid commission B is listed as well.
        Assert.Equal(2, CType(Campo(lista, "dgvComissoes"), DataGridView).RowCount)
        lista.Close()
    End Sub

End Class
