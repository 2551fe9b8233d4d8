Imports System.Globalization
Imports System.Threading

''' <summary>Finance (issue 12): receivables, payables, cash, vouchers and commissions driven as a user would, against MariaDB.</summary>
Public Class FinancasTests

    ''' <summary>Answers the message boxes a form shows meanwhile (the button starting with pResposta, else the first) and keeps their texts.</summary>
    Private Class Respostas
        Implements IDisposable
        Public ReadOnly Textos As New List(Of String)
        Private ReadOnly Resposta As String
        Private WithEvents Relogio As New System.Windows.Forms.Timer With {.Interval = 50}

        Public Sub New(Optional ByVal pResposta As String = "")
            Resposta = pResposta
            Relogio.Start()
        End Sub

        Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
            For Each Caixa As Form In Application.OpenForms.Cast(Of Form).ToList
                If Caixa.GetType.Name = "MessageBoxForm" AndAlso Caixa.Visible Then
                    Textos.Add(CStr(Caixa.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Caixa)))
                    Dim Botoes As List(Of Button) = Caixa.Controls.OfType(Of Button).ToList
                    Dim Botao As Button = Botoes.FirstOrDefault(Function(b) Resposta <> "" AndAlso b.Text.Replace("&", "").StartsWith(Resposta))
                    If Botao Is Nothing Then Botao = Botoes.First
                    Botao.PerformClick()
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

    ''' <summary>Runs pAcao once on the form named pNome when it shows (a dialog that a button opens).</summary>
    Private Class QuandoAbrir
        Implements IDisposable
        Private ReadOnly Nome As String
        Private ReadOnly Acao As Action(Of Form)
        Private WithEvents Relogio As New System.Windows.Forms.Timer With {.Interval = 100}

        Public Sub New(ByVal pNome As String, ByVal pAcao As Action(Of Form))
            Nome = pNome
            Acao = pAcao
            Relogio.Start()
        End Sub

        Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
            Dim Janela As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = Nome AndAlso f.Visible)
            If Janela Is Nothing Then Exit Sub
            Relogio.Stop()
            Acao(Janela)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

    Public Sub New()
        Conectar()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        vAdmin = "3"
        varCodUsuario = 1
        vUsuario = "TESTE"
        vOperador = "Teste"
        vcaixaobrigatorio = False
        vGerarCodigo = False
    End Sub

    Private Shared Function Abre(ByVal pForm As Form) As Form
        pForm.Show()
        Application.DoEvents()
        Return pForm
    End Function

    ''' <summary>The form's default instance (the one the program's forms reach by the class name).</summary>
    Private Shared Function Padrao(ByVal pNome As String) As Form
        Dim Formularios As Object = GetType(clsDados).Assembly.GetType("MileRo.My.MyProject").GetProperty("Forms", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        Return CType(Formularios.GetType.GetProperty(pNome).GetValue(Formularios), Form)
    End Function

    ''' <summary>The control named pNome on the form (late bound: the form's fields are Friend).</summary>
    Private Shared Function Campo(ByVal pForm As Form, ByVal pNome As String) As Object
        Return pForm.Controls.Find(pNome, True)(0)
    End Function

    Private Shared Sub Clica(ByVal pForm As Form, ByVal pNome As String)
        Dim Botao As Button = Campo(pForm, pNome)
        Botao.Focus()
        Application.DoEvents()
        Botao.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Types pTexto in the box and leaves it as the user does (focus in, then out to pProximo).</summary>
    Private Shared Sub Digita(ByVal pForm As Form, ByVal pNome As String, ByVal pTexto As String, ByVal pProximo As String)
        Dim Caixa As Control = Campo(pForm, pNome)
        Caixa.Focus()
        Application.DoEvents()
        Caixa.Text = pTexto
        CType(Campo(pForm, pProximo), Control).Focus()
        Application.DoEvents()
    End Sub

    ''' <summary>Chooses the item pTexto of a combo box.</summary>
    Private Shared Sub Escolhe(ByVal pForm As Form, ByVal pNome As String, ByVal pTexto As String)
        Dim Lista As ComboBox = Campo(pForm, pNome)
        Lista.SelectedIndex = Lista.FindStringExact(pTexto)
        Application.DoEvents()
    End Sub

    Private Shared Function Novo(ByVal pTabela As String, ByVal pCampos As String, ByVal pValores As String, ByVal pChave As String) As Integer
        Executar("insert into cat." & pTabela & " (" & pCampos & ") values (" & pValores & ")")
        Return CInt(Valor("select max(" & pChave & ") from cat." & pTabela))
    End Function

    Private Shared Function Marca() As String
        Return Guid.NewGuid.ToString("N").Substring(0, 8).ToUpper
    End Function

    ''' <summary>A client, a receivables accounting code and the money form of payment, each with its own name.</summary>
    Private Shared Function Cadastros(ByRef pCliente As Integer, ByRef pContabil As String, ByRef pEspecie As String) As String
        Dim m As String = Marca()
        pCliente = Novo("tbclientes", "naturezajuridica, nomerazao, status", "'2', 'CLIENTE " & m & "', '1'", "codcliente")
        pContabil = "RECEITA " & m
        Novo("tbcodcontabil", "descricao, tipo", "'" & pContabil & "', 'C'", "codcontabil")
        pEspecie = "DINHEIRO " & m
        Novo("tbformaefetivapg", "descricao", "'" & pEspecie & "'", "idformaefetivapg")
        Return m
    End Function

    <Fact>
    Public Sub Conta_a_receber_incluida_com_encargos_e_recebida_no_caixa()
        Dim cliente As Integer, contabil As String = "", especie As String = ""
        Dim m As String = Cadastros(cliente, contabil, especie)
        Dim tela As Form = Abre(New frmContasAReceber)
        Clica(tela, "cmdAdd")
        Assert.Equal("<AUT>", Campo(tela, "txtCodigo").Text)
        Digita(tela, "txtcodcliente", cliente.ToString, "txthistorico")
        Assert.Equal("CLIENTE " & m, Campo(tela, "lblNomeRazao").Text)
        Escolhe(tela, "cboCodContabil", contabil)
        Escolhe(tela, "cboformacobranca", "0 - Carteira")
        Campo(tela, "txthistorico").Text = "MENSALIDADE " & m
        Campo(tela, "mskvencimento").Value = Date.Today.AddDays(-10)
        Campo(tela, "mskvalor").Text = "100,00"
        Campo(tela, "mskmultaperc").Text = "2,00"
        Campo(tela, "mskjurosperc").Text = "3,00"
        Campo(tela, "mskencargosperc").Text = "1,00"
        Using msg As New Respostas
            Clica(tela, "cmdIncluir")
            Assert.Equal({"Registro cadastrado com sucesso"}, msg.Textos)
        End Using
        Dim idcc As Integer = CInt(Valor("select idcc from cat.tbcontacorrente where historico = 'MENSALIDADE " & m & "'"))
        Assert.Equal(idcc.ToString, Campo(tela, "txtCodigo").Text)
        ' Loaded back: 10 days late, 2% fine, 3% a month of interest (1/30 a day) and 1% of charges.
        Assert.Equal("2,00", Campo(tela, "mskmulta").Text)
        Assert.Equal("1,00", Campo(tela, "mskjuros").Text)
        Assert.Equal("104,00", Campo(tela, "lblMontante").Text)

        Clica(tela, "cmdPgto")
        Assert.True(Campo(tela, "GroupBox3").Visible)
        Assert.Equal("104,00", Campo(tela, "mskvalorpago").Text)
        Escolhe(tela, "cbotipobaixa", "0 - Total")
        Escolhe(tela, "cboformapagamento", "0 - Caixa da Empresa")
        Escolhe(tela, "cboespecie", especie)
        Using msg As New Respostas
            Clica(tela, "cmdAlterar")
            Assert.Equal({"Cadastro Alterado com Sucesso"}, msg.Textos)
        End Using
        tela.Close()

        Assert.Equal(104D, CDec(Valor("select valorpago from cat.tbcontacorrente where idcc = " & idcc)))
        Assert.Equal(3D, CDec(Valor("select multa + juros from cat.tbcontacorrente where idcc = " & idcc)))
        Assert.Equal(Date.Today, CDate(Valor("select datapgamento from cat.tbcontacorrente where idcc = " & idcc)))
        Assert.Equal("C 104.00", Valor("select concat(operacao, ' ', valor) from cat.tbcaixamovimento where idcc = " & idcc).ToString)
    End Sub

    ''' <summary>An account of the person due pDias from today (and, with pPago, paid today).</summary>
    Private Shared Function NovaConta(ByVal pTipo As String, ByVal pPessoa As Integer, ByVal pHistorico As String, ByVal pValor As Decimal, ByVal pDias As Integer, Optional ByVal pPago As Decimal = 0) As Integer
        Return Novo("tbcontacorrente", "tipo, tipodoc, idpessoa, historico, valor, vencimento, datadoc, valorpago, datapgamento, somar, parcela",
                    "'" & pTipo & "', '0', " & pPessoa & ", '" & pHistorico & "', " & Str(pValor) & ", current_date + interval " & pDias & " day, current_date, " & Str(pPago) & ", " &
                    If(pPago > 0, "current_date", "null") & ", 1, 1", "idcc")
    End Function

    <Fact>
    Public Sub Total_a_receber_calcula_desconto_multa_juros_e_encargos_pelos_percentuais_e_pelo_vencimento()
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
        Assert.Equal({"20,00", "0,00", "0,00", "180,00"}, {Campo(tela, "mskdesconto").Text, Campo(tela, "mskmulta").Text, Campo(tela, "mskjuros").Text, Campo(tela, "lblMontante").Text})
        ' Due today: still no fine nor interest.
        Campo(tela, "mskvencimento").Value = Date.Today
        Clica(tela, "btnSoma")
        Assert.Equal("180,00", Campo(tela, "lblMontante").Text)
        ' 45 days late: 2% of fine and 3% a month for 45 days (4,5%), charges of 5%.
        Campo(tela, "mskvencimento").Value = Date.Today.AddDays(-45)
        Campo(tela, "mskencargosperc").Text = "5,00"
        Clica(tela, "btnSoma")
        Assert.Equal({"4,00", "9,00", "10,00", "203,00"}, {Campo(tela, "mskmulta").Text, Campo(tela, "mskjuros").Text, Campo(tela, "mskEncargos").Text, Campo(tela, "lblMontante").Text})
        tela.Close()
    End Sub

    <Fact>
    Public Sub Recebimento_parcial_deixa_o_saldo_numa_nova_parcela()
        Dim cliente As Integer, contabil As String = "", especie As String = ""
        Dim m As String = Cadastros(cliente, contabil, especie)
        Dim idcc As Integer = NovaConta("R", cliente, "CARNE " & m, 100, 20)
        Executar("update cat.tbcontacorrente set codcontabil = (select codcontabil from cat.tbcodcontabil where descricao = '" & contabil & "') where idcc = " & idcc)
        Dim tela As Form = Abre(New frmContasAReceber)
        Digita(tela, "txtCodigo", idcc.ToString, "txthistorico")
        Assert.Equal("CLIENTE " & m, Campo(tela, "lblNomeRazao").Text)
        Clica(tela, "cmdPgto")
        Escolhe(tela, "cbotipobaixa", "1 - Parcial")
        Escolhe(tela, "cboformapagamento", "1 - Boleto")
        Escolhe(tela, "cboespecie", especie)
        Campo(tela, "mskvalorpago").Text = "40,00"
        Using msg As New Respostas
            Clica(tela, "cmdAlterar")
            Assert.Equal(2, msg.Textos.Count)
            Assert.StartsWith("Foi criado um novo lançamento relativo ao saldo a receber!", msg.Textos(0))
        End Using
        tela.Close()
        Assert.Equal("40.00 40.00 1", Valor("select concat(valor, ' ', valorpago, ' ', parcela) from cat.tbcontacorrente where idcc = " & idcc).ToString)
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
            Assert.Contains("Cliente é obrigatório", msg.Textos(0))
        End Using
        tela.Close()
        Assert.Null(Valor("select idcc from cat.tbcontacorrente where historico = 'SEM CLIENTE " & m & "'"))
    End Sub

    ''' <summary>The SMS service at the address of the settings (urlServicoSMS): keeps each message posted and answers OK.</summary>
    Private Class ServicoSMS
        Implements IDisposable
        Public ReadOnly Recebidos As New List(Of Specialized.NameValueCollection)
        Private ReadOnly Escuta As New Net.HttpListener

        Public Sub New()
            Escuta.Prefixes.Add("http://localhost:8095/sms/")
            Escuta.Start()
            Escuta.BeginGetContext(AddressOf Atende, Nothing)
        End Sub

        Private Sub Atende(ByVal pResultado As IAsyncResult)
            If Not Escuta.IsListening Then Exit Sub
            Dim Contexto As Net.HttpListenerContext = Escuta.EndGetContext(pResultado)
            Using Leitor As New IO.StreamReader(Contexto.Request.InputStream)
                SyncLock Recebidos
                    Recebidos.Add(Web.HttpUtility.ParseQueryString(Leitor.ReadToEnd))
                End SyncLock
            End Using
            Dim Resposta As Byte() = Text.Encoding.UTF8.GetBytes("OK")
            Contexto.Response.OutputStream.Write(Resposta, 0, Resposta.Length)
            Contexto.Response.Close()
            Escuta.BeginGetContext(AddressOf Atende, Nothing)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Escuta.Close()
        End Sub
    End Class

    <Fact>
    Public Sub Consulta_de_contas_a_receber_totaliza_e_envia_lembretes_por_SMS_uma_vez_ao_dia()
        Dim cliente As Integer, contabil As String = "", especie As String = ""
        Dim m As String = Cadastros(cliente, contabil, especie)
        Executar("update cat.tbclientes set telefonecelular = '(11) 98765-4321' where codcliente = " & cliente)
        NovaConta("R", cliente, "VENCIDA " & m, 100, -5)
        NovaConta("R", cliente, "A VENCER " & m, 30, 5)
        NovaConta("R", cliente, "PAGA " & m, 50, -1, 50)
        vSMS = True
        Dim tela As Form = Abre(New frmConsultaContasAReceber)
        Campo(tela, "mskvencimentoinicial").Value = Date.Today.AddDays(-30)
        Campo(tela, "mskvencimentofinal").Value = Date.Today.AddDays(30)
        Escolhe(tela, "cmbCampo", "Cliente")
        Campo(tela, "TxtBusca").Text = "CLIENTE " & m
        Clica(tela, "cmdFiltrar")
        Dim grade As DataGridView = Campo(tela, "Dgv1")
        Assert.Equal(3, grade.RowCount)
        Assert.Equal({"100,00", "30,00", "50,00", "180,00"}, {Campo(tela, "lblVencido").Text, Campo(tela, "lblAVencer").Text, Campo(tela, "lblRecebido").Text, Campo(tela, "lblTotalAReceber").Text})

        ' Reminder of the overdue account through the SMS service of method 1, twice on the same day.
        Dim antes As DataRow = New clsDados().RetornarDataSet("select metodoenviosms, chavesms1, smscobranca from cat.tbparametros where idparametro = 1").Tables(0).Rows(0)
        Executar("update cat.tbparametros set metodoenviosms = 1, chavesms1 = 'CHAVE', smscobranca = '#Cliente#, seu debito de #Total# venceu em #Vencimento#' where idparametro = 1")
        For Each Linha As DataGridViewRow In grade.Rows
            Linha.Cells("selecao").Value = Linha.Cells("historico").Value.ToString.StartsWith("VENCIDA")
        Next
        Try
            Using servico As New ServicoSMS
                For vez As Integer = 1 To 2
                    Using msg As New Respostas
                        Clica(tela, "btnSMS")
                        Assert.Equal({"Procedimento concluído!"}, msg.Textos)
                    End Using
                Next
                Assert.Equal(1, servico.Recebidos.Count)
                Assert.Equal("11987654321", servico.Recebidos(0)("numero"))
                Assert.StartsWith("CLIENTE " & m & ", seu debito de 100,00 venceu em", servico.Recebidos(0)("mensagem"))
            End Using
        Finally
            Call New clsDados().ExecutarComando("update cat.tbparametros set metodoenviosms = @p0, chavesms1 = @p1, smscobranca = @p2 where idparametro = 1", antes(0), antes(1), antes(2))
        End Try
        tela.Close()
        Assert.Equal(1, CInt(Valor("select count(*) from cat.tblog where idregistro = " & cliente & " and descoutraacao like 'Envio SMS - Lembrete de Cobrança%'")))
    End Sub

End Class
