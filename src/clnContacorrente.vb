''' <summary>
''' Accounts receivable (tipo R, idpessoa = client) and payable (tipo P, idpessoa = supplier) in tbcontacorrente.
''' An account's total is valor + multa + juros + atualizacao + encargos - desconto; it is paid when valorpago > 0.
''' </summary>
Public Class clnContacorrente

    Private midcc As Integer
    ''' <summary>
    ''' mtipo is "R" or "P". Buscar requires it to match, ConsultaContas uses it to choose the
    ''' client or supplier table, and atualizaContas changes only "R" rows.
    ''' </summary>
    Private mtipo As String = ""
    ''' <summary>
    ''' midpessoa holds a client code on receivables and a supplier code on payables; ConsultaContas
    ''' joins it to tbclientes or tbfornecedores depending on the type.
    ''' </summary>
    Private midpessoa As Integer
    Private mdatalancamento As Date
    Private mhoralancamento As String = ""
    Private mtipodoc As String = ""
    Private mnumerodoc As String = ""
    Private mdatadoc As Date
    Private mhistorico As String = ""
    Private mreferencia As String = ""
    Private mparcela As Integer
    Private mvencimento As Date
    ''' <summary>
    ''' mvalor is the base amount. Buscar adds multa, juros, atualizacao and encargos to it and
    ''' subtracts desconto to get mmontante, and FluxoDeCaixa sums it as the expected value.
    ''' </summary>
    Private mvalor As Decimal
    ''' <summary>
    ''' Each amount below has a companion percentage. Only atualizaContas derives amounts from
    ''' percentages here (multa and juros, in the database); everything else is stored as set.
    ''' </summary>
    Private mdescontoperc As Decimal
    Private mdesconto As Decimal
    Private mmultaperc As Decimal
    Private mmulta As Decimal
    Private mjurosperc As Decimal
    Private mjuros As Decimal
    Private matualizacao As Decimal
    Private mencargosperc As Decimal
    Private mencargos As Decimal
    ''' <summary>
    ''' mvalorpago is zero while the account is open. atualizaContas only touches rows with
    ''' valorpago = 0, and the realized cash flow counts only rows above zero.
    ''' </summary>
    Private mvalorpago As Decimal
    Private mdatapgamento As Date
    Private mtipobaixa As Integer
    Private mformapagamento As Integer
    Private mformacobranca As Integer
    Private mespecie As String = ""
    Private midformaefetivapg As Integer
    Private mnumcheque As String = ""
    Private mbanco As String = ""
    Private mcodbanco As Integer
    Private mnossonumero As String = ""
    Private mcodcontabil As Integer
    ''' <summary>
    ''' msomar decides whether the account counts in FluxoDeCaixa, where rows with somar = 0 are
    ''' left out; EditaAviso writes it together with idaviso.
    ''' </summary>
    Private msomar As Boolean
    ''' <summary>
    ''' midorcamento, midos and midchamado link the account to a sale, a service order or a call;
    ''' ExcluirMvAutomatico deletes accounts by one of these columns.
    ''' </summary>
    Private midorcamento As Integer
    Private midos As Integer
    Private midchamado As Integer
    Private midaviso As Integer
    Private midccunica As Integer
    Private moperacao As String = ""
    Private mobservacao As String = ""
    ''' <summary>
    ''' mtotalentradas and mtotalsaidas are not table columns; only CalcularFluxoDeCaixa sets them.
    ''' </summary>
    Private mtotalentradas As Decimal
    Private mtotalsaidas As Decimal
    ''' <summary>
    ''' mmontante is not a table column either; Buscar computes it after loading a row.
    ''' </summary>
    Private mmontante As Decimal
    ''' <summary>
    ''' NumRegistros is the row count of the last Buscar; zero means no account was loaded and
    ''' mmontante was not recalculated.
    ''' </summary>
    Private mNumRegistros As Double

    Public Property idcc() As Integer
        Get
            Return midcc
        End Get
        Set(ByVal Value As Integer)
            midcc = Value
        End Set
    End Property

    Public Property tipo() As String
        Get
            Return mtipo
        End Get
        Set(ByVal Value As String)
            mtipo = Value
        End Set
    End Property

    Public Property idpessoa() As Integer
        Get
            Return midpessoa
        End Get
        Set(ByVal Value As Integer)
            midpessoa = Value
        End Set
    End Property

    Public Property datalancamento() As Date
        Get
            Return mdatalancamento
        End Get
        Set(ByVal Value As Date)
            mdatalancamento = Value
        End Set
    End Property

    Public Property horalancamento() As String
        Get
            Return mhoralancamento
        End Get
        Set(ByVal Value As String)
            mhoralancamento = Value
        End Set
    End Property

    Public Property tipodoc() As String
        Get
            Return mtipodoc
        End Get
        Set(ByVal Value As String)
            mtipodoc = Value
        End Set
    End Property

    Public Property numerodoc() As String
        Get
            Return mnumerodoc
        End Get
        Set(ByVal Value As String)
            mnumerodoc = Value
        End Set
    End Property

    Public Property datadoc() As Date
        Get
            Return mdatadoc
        End Get
        Set(ByVal Value As Date)
            mdatadoc = Value
        End Set
    End Property

    Public Property historico() As String
        Get
            Return mhistorico
        End Get
        Set(ByVal Value As String)
            mhistorico = Value
        End Set
    End Property

    Public Property referencia() As String
        Get
            Return mreferencia
        End Get
        Set(ByVal Value As String)
            mreferencia = Value
        End Set
    End Property

    Public Property parcela() As Integer
        Get
            Return mparcela
        End Get
        Set(ByVal Value As Integer)
            mparcela = Value
        End Set
    End Property

    Public Property vencimento() As Date
        Get
            Return mvencimento
        End Get
        Set(ByVal Value As Date)
            mvencimento = Value
        End Set
    End Property

    Public Property valor() As Decimal
        Get
            Return mvalor
        End Get
        Set(ByVal Value As Decimal)
            mvalor = Value
        End Set
    End Property

    Public Property descontoperc() As Decimal
        Get
            Return mdescontoperc
        End Get
        Set(ByVal Value As Decimal)
            mdescontoperc = Value
        End Set
    End Property

    Public Property desconto() As Decimal
        Get
            Return mdesconto
        End Get
        Set(ByVal Value As Decimal)
            mdesconto = Value
        End Set
    End Property

    Public Property multaperc() As Decimal
        Get
            Return mmultaperc
        End Get
        Set(ByVal Value As Decimal)
            mmultaperc = Value
        End Set
    End Property

    Public Property multa() As Decimal
        Get
            Return mmulta
        End Get
        Set(ByVal Value As Decimal)
            mmulta = Value
        End Set
    End Property

    Public Property jurosperc() As Decimal
        Get
            Return mjurosperc
        End Get
        Set(ByVal Value As Decimal)
            mjurosperc = Value
        End Set
    End Property

    Public Property juros() As Decimal
        Get
            Return mjuros
        End Get
        Set(ByVal Value As Decimal)
            mjuros = Value
        End Set
    End Property

    Public Property atualizacao() As Decimal
        Get
            Return matualizacao
        End Get
        Set(ByVal Value As Decimal)
            matualizacao = Value
        End Set
    End Property

    Public Property encargosperc() As Decimal
        Get
            Return mencargosperc
        End Get
        Set(ByVal Value As Decimal)
            mencargosperc = Value
        End Set
    End Property

    Public Property encargos() As Decimal
        Get
            Return mencargos
        End Get
        Set(ByVal Value As Decimal)
            mencargos = Value
        End Set
    End Property

    Public Property valorpago() As Decimal
        Get
            Return mvalorpago
        End Get
        Set(ByVal Value As Decimal)
            mvalorpago = Value
        End Set
    End Property

    Public Property datapgamento() As Date
        Get
            Return mdatapgamento
        End Get
        Set(ByVal Value As Date)
            mdatapgamento = Value
        End Set
    End Property

    Public Property tipobaixa() As Integer
        Get
            Return mtipobaixa
        End Get
        Set(ByVal Value As Integer)
            mtipobaixa = Value
        End Set
    End Property

    Public Property formapagamento() As Integer
        Get
            Return mformapagamento
        End Get
        Set(ByVal Value As Integer)
            mformapagamento = Value
        End Set
    End Property

    Public Property formacobranca() As Integer
        Get
            Return mformacobranca
        End Get
        Set(ByVal Value As Integer)
            mformacobranca = Value
        End Set
    End Property

    Public Property especie() As String
        Get
            Return mespecie
        End Get
        Set(ByVal Value As String)
            mespecie = Value
        End Set
    End Property

    Public Property idformaefetivapg() As Integer
        Get
            Return midformaefetivapg
        End Get
        Set(ByVal Value As Integer)
            midformaefetivapg = Value
        End Set
    End Property

    Public Property numcheque() As String
        Get
            Return mnumcheque
        End Get
        Set(ByVal Value As String)
            mnumcheque = Value
        End Set
    End Property

    Public Property banco() As String
        Get
            Return mbanco
        End Get
        Set(ByVal Value As String)
            mbanco = Value
        End Set
    End Property

    Public Property codbanco() As Integer
        Get
            Return mcodbanco
        End Get
        Set(ByVal Value As Integer)
            mcodbanco = Value
        End Set
    End Property

    Public Property nossonumero() As String
        Get
            Return mnossonumero
        End Get
        Set(ByVal Value As String)
            mnossonumero = Value
        End Set
    End Property

    Public Property codcontabil() As Integer
        Get
            Return mcodcontabil
        End Get
        Set(ByVal Value As Integer)
            mcodcontabil = Value
        End Set
    End Property

    Public Property somar() As Boolean
        Get
            Return msomar
        End Get
        Set(ByVal Value As Boolean)
            msomar = Value
        End Set
    End Property

    Public Property idorcamento() As Integer
        Get
            Return midorcamento
        End Get
        Set(ByVal Value As Integer)
            midorcamento = Value
        End Set
    End Property

    Public Property idos() As Integer
        Get
            Return midos
        End Get
        Set(ByVal Value As Integer)
            midos = Value
        End Set
    End Property

    Public Property idchamado() As Integer
        Get
            Return midchamado
        End Get
        Set(ByVal Value As Integer)
            midchamado = Value
        End Set
    End Property

    Public Property idaviso() As Integer
        Get
            Return midaviso
        End Get
        Set(ByVal Value As Integer)
            midaviso = Value
        End Set
    End Property

    Public Property idccunica() As Integer
        Get
            Return midccunica
        End Get
        Set(ByVal Value As Integer)
            midccunica = Value
        End Set
    End Property

    Public Property operacao() As String
        Get
            Return moperacao
        End Get
        Set(ByVal Value As String)
            moperacao = Value
        End Set
    End Property

    Public Property observacao() As String
        Get
            Return mobservacao
        End Get
        Set(ByVal Value As String)
            mobservacao = Value
        End Set
    End Property

    Public Property totalentradas() As Decimal
        Get
            Return mtotalentradas
        End Get
        Set(ByVal Value As Decimal)
            mtotalentradas = Value
        End Set
    End Property

    Public Property totalsaidas() As Decimal
        Get
            Return mtotalsaidas
        End Get
        Set(ByVal Value As Decimal)
            mtotalsaidas = Value
        End Set
    End Property

    Public Property montante() As Decimal
        Get
            Return mmontante
        End Get
        Set(ByVal Value As Decimal)
            mmontante = Value
        End Set
    End Property

    Public Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal Value As Double)
            mNumRegistros = Value
        End Set
    End Property

    ''' <summary>
    ''' Each column is copied only when it is not null, so a null leaves the field as it was. For
    ''' example, an unpaid account with a null datapgamento keeps the default Date on a new object,
    ''' or the previous account's date on a reused one.
    ''' </summary>
    Private Sub CarregarLinha(ByVal Linha As DataRow)
        If Not IsDBNull(Linha("idcc")) Then midcc = Linha("idcc")
        If Not IsDBNull(Linha("tipo")) Then mtipo = Linha("tipo")
        If Not IsDBNull(Linha("idpessoa")) Then midpessoa = Linha("idpessoa")
        If Not IsDBNull(Linha("datalancamento")) Then mdatalancamento = Linha("datalancamento")
        If Not IsDBNull(Linha("horalancamento")) Then mhoralancamento = Linha("horalancamento")
        If Not IsDBNull(Linha("tipodoc")) Then mtipodoc = Linha("tipodoc")
        If Not IsDBNull(Linha("numerodoc")) Then mnumerodoc = Linha("numerodoc")
        If Not IsDBNull(Linha("datadoc")) Then mdatadoc = Linha("datadoc")
        If Not IsDBNull(Linha("historico")) Then mhistorico = Linha("historico")
        If Not IsDBNull(Linha("referencia")) Then mreferencia = Linha("referencia")
        If Not IsDBNull(Linha("parcela")) Then mparcela = Linha("parcela")
        If Not IsDBNull(Linha("vencimento")) Then mvencimento = Linha("vencimento")
        If Not IsDBNull(Linha("valor")) Then mvalor = Linha("valor")
        If Not IsDBNull(Linha("descontoperc")) Then mdescontoperc = Linha("descontoperc")
        If Not IsDBNull(Linha("desconto")) Then mdesconto = Linha("desconto")
        If Not IsDBNull(Linha("multaperc")) Then mmultaperc = Linha("multaperc")
        If Not IsDBNull(Linha("multa")) Then mmulta = Linha("multa")
        If Not IsDBNull(Linha("jurosperc")) Then mjurosperc = Linha("jurosperc")
        If Not IsDBNull(Linha("juros")) Then mjuros = Linha("juros")
        If Not IsDBNull(Linha("atualizacao")) Then matualizacao = Linha("atualizacao")
        If Not IsDBNull(Linha("encargosperc")) Then mencargosperc = Linha("encargosperc")
        If Not IsDBNull(Linha("encargos")) Then mencargos = Linha("encargos")
        If Not IsDBNull(Linha("valorpago")) Then mvalorpago = Linha("valorpago")
        If Not IsDBNull(Linha("datapgamento")) Then mdatapgamento = Linha("datapgamento")
        If Not IsDBNull(Linha("tipobaixa")) Then mtipobaixa = Linha("tipobaixa")
        If Not IsDBNull(Linha("formapagamento")) Then mformapagamento = Linha("formapagamento")
        If Not IsDBNull(Linha("formacobranca")) Then mformacobranca = Linha("formacobranca")
        If Not IsDBNull(Linha("especie")) Then mespecie = Linha("especie")
        If Not IsDBNull(Linha("idformaefetivapg")) Then midformaefetivapg = Linha("idformaefetivapg")
        If Not IsDBNull(Linha("numcheque")) Then mnumcheque = Linha("numcheque")
        If Not IsDBNull(Linha("banco")) Then mbanco = Linha("banco")
        If Not IsDBNull(Linha("codbanco")) Then mcodbanco = Linha("codbanco")
        If Not IsDBNull(Linha("nossonumero")) Then mnossonumero = Linha("nossonumero")
        If Not IsDBNull(Linha("codcontabil")) Then mcodcontabil = Linha("codcontabil")
        If Not IsDBNull(Linha("somar")) Then msomar = Linha("somar")
        If Not IsDBNull(Linha("idorcamento")) Then midorcamento = Linha("idorcamento")
        If Not IsDBNull(Linha("idos")) Then midos = Linha("idos")
        If Not IsDBNull(Linha("idchamado")) Then midchamado = Linha("idchamado")
        If Not IsDBNull(Linha("idaviso")) Then midaviso = Linha("idaviso")
        If Not IsDBNull(Linha("idccunica")) Then midccunica = Linha("idccunica")
        If Not IsDBNull(Linha("operacao")) Then moperacao = Linha("operacao")
        If Not IsDBNull(Linha("observacao")) Then mobservacao = Linha("observacao")
    End Sub

    ''' <summary>The next code the table will give (AUTO_INCREMENT); after Gravar, the code written is BuscarCod - 1.</summary>
    Public Function BuscarCod() As Integer
        Dim Dados As New clsDados
        ' Reads the next AUTO_INCREMENT value MySQL keeps for cat.tbcontacorrente in
        ' information_schema.tables; nothing is reserved, so another insert can take that code
        ' first.
        Dim Cod As Integer = Dados.RetornarNumero("Select AUTO_INCREMENT From information_schema.tables Where table_schema = 'cat' And table_name = 'tbcontacorrente'")
        ' A result of 0 is turned into 1, the first code an empty auto-increment table hands out.
        If Cod = 0 Then Cod = 1
        Return Cod
    End Function

    Public Sub Gravar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Insert Into cat.tbcontacorrente (")
        Sql.Append("tipo, idpessoa, datalancamento, horalancamento, tipodoc, numerodoc, ")
        Sql.Append("datadoc, historico, referencia, parcela, vencimento, valor, ")
        Sql.Append("descontoperc, desconto, multaperc, multa, jurosperc, juros, ")
        Sql.Append("atualizacao, encargosperc, encargos, valorpago, datapgamento, tipobaixa, ")
        Sql.Append("formapagamento, formacobranca, especie, idformaefetivapg, numcheque, banco, ")
        Sql.Append("codbanco, nossonumero, codcontabil, somar, idorcamento, idos, ")
        Sql.Append("idchamado, idaviso, idccunica, operacao, observacao")
        ' When vGerarCodigo is true, idcc joins the column list and @p41 carries midcc, so the row
        ' is stored under that code instead of one the table assigns.
        If vGerarCodigo Then Sql.Append(", idcc")
        Sql.Append(") Values (")
        Sql.Append("@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, ")
        Sql.Append("@p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17, @p18, @p19, ")
        Sql.Append("@p20, @p21, @p22, @p23, @p24, @p25, @p26, @p27, @p28, @p29, ")
        Sql.Append("@p30, @p31, @p32, @p33, @p34, @p35, @p36, @p37, @p38, @p39, ")
        ' Without vGerarCodigo there are 41 placeholders, @p0 to @p40, while 42 values are still
        ' passed; midcc is the 42nd and is then not referenced.
        Sql.Append("@p40")
        If vGerarCodigo Then Sql.Append(", @p41")
        Sql.Append(")")
        Dim Dados As New clsDados
        ' The argument order must match the column list position by position: mtipo is @p0,
        ' mobservacao is @p40 and midcc is @p41.
        Dados.ExecutarComando(Sql.ToString, _
            mtipo, midpessoa, mdatalancamento, mhoralancamento, mtipodoc, mnumerodoc, _
            mdatadoc, mhistorico, mreferencia, mparcela, mvencimento, mvalor, _
            mdescontoperc, mdesconto, mmultaperc, mmulta, mjurosperc, mjuros, _
            matualizacao, mencargosperc, mencargos, mvalorpago, mdatapgamento, mtipobaixa, _
            mformapagamento, mformacobranca, mespecie, midformaefetivapg, mnumcheque, mbanco, _
            mcodbanco, mnossonumero, mcodcontabil, msomar, midorcamento, midos, _
            midchamado, midaviso, midccunica, moperacao, mobservacao, midcc)
    End Sub

    Public Sub Editar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Update cat.tbcontacorrente Set ")
        ' The posting date and time (@p2, @p3) stay as Gravar wrote them: the payables form edits with a fresh object.
        Sql.Append("tipo = @p0, idpessoa = @p1, tipodoc = @p4, ")
        Sql.Append("numerodoc = @p5, datadoc = @p6, historico = @p7, referencia = @p8, parcela = @p9, ")
        Sql.Append("vencimento = @p10, valor = @p11, descontoperc = @p12, desconto = @p13, multaperc = @p14, ")
        Sql.Append("multa = @p15, jurosperc = @p16, juros = @p17, atualizacao = @p18, encargosperc = @p19, ")
        Sql.Append("encargos = @p20, valorpago = @p21, datapgamento = @p22, tipobaixa = @p23, formapagamento = @p24, ")
        Sql.Append("formacobranca = @p25, especie = @p26, idformaefetivapg = @p27, numcheque = @p28, banco = @p29, ")
        Sql.Append("codbanco = @p30, nossonumero = @p31, codcontabil = @p32, somar = @p33, idorcamento = @p34, ")
        Sql.Append("idos = @p35, idchamado = @p36, idaviso = @p37, idccunica = @p38, operacao = @p39, ")
        Sql.Append("observacao = @p40")
        ' The key is @p41, bound to midcc, the last argument. The values are passed in the same
        ' order as in Gravar so that each @pN refers to the same field in both methods.
        Sql.Append(" Where idcc = @p41")
        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString, _
            mtipo, midpessoa, mdatalancamento, mhoralancamento, mtipodoc, mnumerodoc, _
            mdatadoc, mhistorico, mreferencia, mparcela, mvencimento, mvalor, _
            mdescontoperc, mdesconto, mmultaperc, mmulta, mjurosperc, mjuros, _
            matualizacao, mencargosperc, mencargos, mvalorpago, mdatapgamento, mtipobaixa, _
            mformapagamento, mformacobranca, mespecie, midformaefetivapg, mnumcheque, mbanco, _
            mcodbanco, mnossonumero, mcodcontabil, msomar, midorcamento, midos, _
            midchamado, midaviso, midccunica, moperacao, mobservacao, midcc)
    End Sub

    Public Sub Excluir()
        Dim Dados As New clsDados
        ' Deletes the one row whose idcc matches; no type check is applied here.
        Dados.ExecutarComando("Delete From cat.tbcontacorrente Where idcc = @p0", midcc)
    End Sub

    ''' <summary>Finds the account of type pTipo (R or P) where Campo = ValorAProcurar.</summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object, ByVal pTipo As String)
        Dim Dados As New clsDados
        ' Both the field and the type must match. For example, Buscar("idcc", 15, "P") finds
        ' nothing when account 15 is a receivable, and NumRegistros is then 0.
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tbcontacorrente Where " & Campo & " = @p0 And tipo = @p1", clsDados.ValorDoLiteral(ValorAProcurar), pTipo)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then
            CarregarLinha(ds.Tables(0).Rows(0))
            ' Example: valor 100, multa 2, juros 1.50, atualizacao 0, encargos 0 and desconto 5
            ' give montante 98.50. The percentage fields play no part here; only the stored
            ' amounts are used.
            mmontante = mvalor + mmulta + mjuros + matualizacao + mencargos - mdesconto
        End If
    End Sub

    ''' <summary>Writes the payment (or the receipt) of account idcc.</summary>
    Public Sub GravaPagamento()
        Dim Dados As New clsDados
        ' Writes only the payment fields plus atualizacao, juros and multa, which may change when
        ' the payment is made. Every other column, including desconto and encargos, keeps its
        ' stored value.
        Dados.ExecutarComando("Update cat.tbcontacorrente Set valorpago = @p0, datapgamento = @p1, banco = @p2, tipobaixa = @p3, " & _
            "formapagamento = @p4, especie = @p5, numcheque = @p6, atualizacao = @p7, juros = @p8, multa = @p9, " & _
            "idformaefetivapg = @p10 Where idcc = @p11", mvalorpago, mdatapgamento, mbanco, mtipobaixa, mformapagamento, mespecie, mnumcheque, matualizacao, mjuros, mmulta, midformaefetivapg, midcc)
    End Sub

    ''' <summary>Puts account idcc in settlement notice idaviso (0 takes it out) and writes somar.</summary>
    Public Sub EditaAviso()
        Dim Dados As New clsDados
        ' Writes only these two columns. Setting idaviso to 0 before the call detaches the account
        ' from its notice.
        Dados.ExecutarComando("Update cat.tbcontacorrente Set idaviso = @p0, somar = @p1 Where idcc = @p2", midaviso, msomar, midcc)
    End Sub

    ''' <summary>Deletes the accounts of type pTipo posted automatically for the sale, service order or call (Campo = Valor, other than 0).</summary>
    Public Sub ExcluirMvAutomatico(ByVal Campo As String, ByVal Valor As Object, ByVal pTipo As String)
        Dim Dados As New clsDados
        ' Campo is joined into the text twice. The "<> 0" test stops a value of 0 from matching
        ' unlinked rows: for example, ExcluirMvAutomatico("idos", 0, "R") deletes nothing, instead
        ' of every receivable without a service order.
        Dados.ExecutarComando("Delete From cat.tbcontacorrente Where " & Campo & " = @p0 And " & Campo & " <> 0 And tipo = @p1", Valor, pTipo)
    End Sub

    ''' <summary>
    ''' Recalculates the fine and the interest of the overdue unpaid receivables: multa = valor x multaperc %,
    ''' juros = valor x jurosperc % a month, prorated by the days overdue.
    ''' </summary>
    Public Sub atualizaContas()
        Dim Dados As New clsDados
        ' Example: valor 200, multaperc 2 and jurosperc 3, due 10 days before today. multa =
        ' round(200*2/100, 2) = 4.00, a flat amount that is not prorated. juros =
        ' round(200*3/100/30*10, 2) = 2.00, because MySQL's datediff(today, vencimento) counts
        ' days. Both amounts are recomputed from today on every run rather than accumulated, so
        ' running twice on the same day gives the same values.
        Dados.ExecutarComando("Update cat.tbcontacorrente Set multa = round(valor * multaperc / 100, 2), " & _
            "juros = round(valor * jurosperc / 100 / 30 * datediff(@p0, vencimento), 2) " & _
            "Where tipo = 'R' And valorpago = 0 And vencimento < @p0", Date.Today)
    End Sub

    Private Function ValorDaBusca(ByVal Valor As String, ByVal tipo As String) As Object
        ' A search on a date field sends a parseable text as a Date with its time part dropped, so
        ' a value typed with a time still compares as midnight. Any other type, or text that is
        ' not a date, goes through clsDados.ValorDoLiteral.
        If tipo = "System.DateTime" AndAlso IsDate(Valor) Then Return CDate(Valor).Date
        Return clsDados.ValorDoLiteral(Valor)
    End Function

    ''' <summary>
    ''' The accounts of type pTipo with the person's name, documents and contacts and the ledger account's description.
    ''' Filters: Campo Parametro Valor, Campo1 Parametro1 Valor1 (optional), the period of pCampoData
    ''' (vencimento or datapgamento) when pDataInicial is given; ordered by pCampoOrdem (Vencimento, Valor, Cliente or a field).
    ''' </summary>
    Private Function ConsultaContas(ByVal pTipo As String, ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, _
                                    ByVal Campo1 As String, ByVal Parametro1 As String, ByVal Valor1 As String, ByVal tipo1 As String, _
                                    ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pCampoData As String, _
                                    ByVal pCampoOrdem As String, ByVal pOrdem As Boolean, ByVal pLimite As Integer) As DataSet
        Dim Sql As New System.Text.StringBuilder
        ' Every account column is returned, plus the ledger description and the person columns of
        ' whichever table the type selects.
        Sql.Append("Select tbcontacorrente.*, tbcodcontabil.descricao, ")
        ' "P" joins the suppliers. Any other type joins the clients, which also supply the mobile
        ' phone and e-mail.
        If pTipo = "P" Then
            Sql.Append("tbfornecedores.nomerazao, tbfornecedores.cpf, tbfornecedores.cnpj, tbfornecedores.codfornecedor ")
            Sql.Append("From cat.tbcontacorrente tbcontacorrente Left Join cat.tbfornecedores tbfornecedores On tbcontacorrente.idpessoa = tbfornecedores.codfornecedor ")
        Else
            Sql.Append("tbclientes.nomerazao, tbclientes.cpf, tbclientes.cnpj, tbclientes.telefonecelular, tbclientes.emailgeral, tbclientes.codcliente ")
            Sql.Append("From cat.tbcontacorrente tbcontacorrente Left Join cat.tbclientes tbclientes On tbcontacorrente.idpessoa = tbclientes.codcliente ")
        End If
        Sql.Append("Left Join cat.tbcodcontabil tbcodcontabil On tbcontacorrente.codcontabil = tbcodcontabil.codcontabil ")
        ' The type is always @p0 and the main filter @p1. Campo should carry a table prefix where
        ' a name exists in more than one joined table, for example tbcontacorrente.codcontabil.
        Sql.Append("Where tbcontacorrente.tipo = @p0 And " & Campo & " " & Parametro & " @p1")
        ' An empty Campo1 leaves the second filter out, but its value is still passed as @p2, so
        ' the later placeholders keep their positions.
        If Campo1 <> "" Then Sql.Append(" And " & Campo1 & " " & Parametro1 & " @p2")
        ' Inicio and Fim start as DBNull and are passed as @p3 and @p4 even when no period is
        ' added, keeping the argument list fixed.
        Dim Inicio As Object = DBNull.Value, Fim As Object = DBNull.Value
        ' The period is added only when both texts parse as dates; if either is empty or invalid,
        ' no date filter is applied.
        If IsDate(pDataInicial) And IsDate(pDataFinal) Then
            ' Both ends are inclusive, and the dates are sent without a time. Example: 01/03 to
            ' 31/03 on vencimento covers every account due in that span.
            Sql.Append(" And tbcontacorrente." & pCampoData & " Between @p3 And @p4")
            Inicio = CDate(pDataInicial).Date
            Fim = CDate(pDataFinal).Date
        End If
        ' The keywords are matched case-insensitively. Any other value is used as given as the
        ' order column, for example "tbcontacorrente.datapgamento"; "CLIENTE" sorts by nomerazao
        ' from the joined client or supplier table.
        Select Case pCampoOrdem.ToUpper
            Case "" : pCampoOrdem = "tbcontacorrente.idcc"
            Case "VENCIMENTO" : pCampoOrdem = "tbcontacorrente.vencimento"
            Case "VALOR" : pCampoOrdem = "tbcontacorrente.valor"
            Case "CLIENTE" : pCampoOrdem = "nomerazao"
        End Select
        Sql.Append(" Order By " & pCampoOrdem)
        If pOrdem Then Sql.Append(" Desc")
        ' A pLimite of 0 or less returns every matching row.
        If pLimite > 0 Then Sql.Append(" Limit " & pLimite)
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet(Sql.ToString, pTipo, ValorDaBusca(Valor, tipo), ValorDaBusca(Valor1, tipo1), Inicio, Fim)
    End Function

    Public Function PesquisarAReceber(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pCampoOrdem As String, ByVal pOrdem As Boolean) As DataSet
        ' Receivables filtered by due date, with no second filter and no row limit.
        Return ConsultaContas("R", Campo, Parametro, Valor, tipo, "", "", "", "", pDataInicial, pDataFinal, "vencimento", pCampoOrdem, pOrdem, 0)
    End Function

    Public Function PesquisarAReceberLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pCampoOrdem As String, ByVal pOrdem As Boolean, ByVal pLimite As Integer) As DataSet
        ' The same as PesquisarAReceber, capped at pLimite rows.
        Return ConsultaContas("R", Campo, Parametro, Valor, tipo, "", "", "", "", pDataInicial, pDataFinal, "vencimento", pCampoOrdem, pOrdem, pLimite)
    End Function

    Public Function PesquisarGridAReceber(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, _
                                          ByVal Campo1 As String, ByVal Parametro1 As String, ByVal Valor1 As String, ByVal tipo1 As String, _
                                          ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pCampoOrdem As String, ByVal pOrdem As Boolean) As DataSet
        ' Receivables with an optional second filter, the period on the due date and no limit.
        Return ConsultaContas("R", Campo, Parametro, Valor, tipo, Campo1, Parametro1, Valor1, tipo1, pDataInicial, pDataFinal, "vencimento", pCampoOrdem, pOrdem, 0)
    End Function

    ''' <summary>Like PesquisarGridAReceber, with the period on the due date or, with pReferencia "Pagamento", on the payment date.</summary>
    Public Function PesquisarAReceber2(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, _
                                       ByVal Campo1 As String, ByVal Parametro1 As String, ByVal Valor1 As String, ByVal tipo1 As String, _
                                       ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pCampoOrdem As String, ByVal pOrdem As Boolean, ByVal pReferencia As String) As DataSet
        ' The comparison ignores case; any value other than "Pagamento", including an empty one,
        ' uses the due date.
        Dim CampoData As String = IIf(pReferencia.ToUpper = "PAGAMENTO", "datapgamento", "vencimento")
        Return ConsultaContas("R", Campo, Parametro, Valor, tipo, Campo1, Parametro1, Valor1, tipo1, pDataInicial, pDataFinal, CampoData, pCampoOrdem, pOrdem, 0)
    End Function

    Public Function PesquisarAPagar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pDataInicial As String, ByVal pDataFinal As String) As DataSet
        ' Payables ordered by idcc, newest first, since an empty order becomes idcc and pOrdem is
        ' True.
        Return ConsultaContas("P", Campo, Parametro, Valor, tipo, "", "", "", "", pDataInicial, pDataFinal, "vencimento", "", True, 0)
    End Function

    Public Function PesquisarAPagarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pLimite As Integer) As DataSet
        ' The same as PesquisarAPagar, capped at pLimite rows.
        Return ConsultaContas("P", Campo, Parametro, Valor, tipo, "", "", "", "", pDataInicial, pDataFinal, "vencimento", "", True, pLimite)
    End Function

    ''' <summary>
    ''' Cash flow by ledger account and month: tipo (RECEITAS for the receivables, DESPESAS for the payables),
    ''' conta, retirada, ano, mes, valor (expected, by due date) and valorpago (actual, by payment date).
    ''' </summary>
    Private Function FluxoDeCaixa(ByVal pRealizado As Boolean, ByVal Campo As String, ByVal Parametro As String, ByVal Valor As Object) As DataSet
        ' The actual flow groups by payment date and the expected flow by due date.
        Dim CampoData As String = IIf(pRealizado, "datapgamento", "vencimento")
        Dim Sql As New System.Text.StringBuilder
        ' The inner query makes one row per type, ledger account, retirada, year and month.
        ' Accounts without a ledger account fall under conta "" with retirada 0.
        Sql.Append("Select * From (Select case when cc.tipo = 'R' then 'RECEITAS' else 'DESPESAS' end as tipo, coalesce(cd.descricao, '') as conta, ")
        Sql.Append("coalesce(cd.retirada, 0) as retirada, year(cc." & CampoData & ") as ano, month(cc." & CampoData & ") as mes, ")
        Sql.Append("sum(cc.valor) as valor, sum(cc.valorpago) as valorpago ")
        Sql.Append("From cat.tbcontacorrente cc Left Join cat.tbcodcontabil cd On cd.codcontabil = cc.codcontabil ")
        ' Rows with somar = 0 and rows with no date in the chosen column are left out, so the
        ' actual flow never counts an account with no payment date.
        Sql.Append("Where cc.somar <> 0 And cc." & CampoData & " Is Not Null")
        ' Only the actual flow adds this test; the expected flow sums every row that has a due
        ' date, paid or not.
        If pRealizado Then Sql.Append(" And cc.valorpago > 0")
        ' Group By 1 to 5 refers to the first five select columns. The outer Where filters on
        ' their aliases, for example Campo "ano", Parametro "=", Valor a year. Tipo Desc puts
        ' RECEITAS before DESPESAS.
        Sql.Append(" Group By 1, 2, 3, 4, 5) fluxo Where " & Campo & " " & Parametro & " @p0 Order By tipo Desc, conta, mes")
        Dim Dados As New clsDados
        ' Valor is converted by clsDados.ValorDoLiteral before it becomes @p0.
        Return Dados.RetornarDataSet(Sql.ToString, clsDados.ValorDoLiteral(Valor))
    End Function

    ''' <summary>
    ''' Expected flow: amounts grouped by due date, paid or not.
    ''' </summary>
    Public Function PesquisarFluxoDeCaixaPrevisto(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As Object) As DataSet
        Return FluxoDeCaixa(False, Campo, Parametro, Valor)
    End Function

    ''' <summary>
    ''' Actual flow: paid amounts grouped by payment date.
    ''' </summary>
    Public Function PesquisarFluxoDeCaixaRealizado(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As Object) As DataSet
        Return FluxoDeCaixa(True, Campo, Parametro, Valor)
    End Function

    ''' <summary>The total of group pGrupo (RECEITAS in totalentradas, DESPESAS in totalsaidas).</summary>
    Private Sub CalcularFluxoDeCaixa(ByVal pRealizado As Boolean, ByVal Campo As String, ByVal Parametro As String, ByVal Valor As Object, ByVal pGrupo As String)
        ' Sums valorpago for the actual flow or valor for the expected flow over the rows of
        ' pGrupo only. Example: RECEITAS rows of 300 and 200 and a DESPESAS row of 150, with
        ' pGrupo "RECEITAS", give totalentradas 500. No rows gives 0.
        Dim Total As Decimal = 0
        For Each Linha As DataRow In FluxoDeCaixa(pRealizado, Campo, Parametro, Valor).Tables(0).Rows
            If Linha("tipo") = pGrupo Then Total += IIf(pRealizado, Linha("valorpago"), Linha("valor"))
        Next
        ' Any group other than "RECEITAS" stores its total in totalsaidas.
        If pGrupo = "RECEITAS" Then mtotalentradas = Total Else mtotalsaidas = Total
    End Sub

    Public Sub CalcularFluxoDeCaixaPrevisto(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As Object, ByVal pGrupo As String)
        ' Sets totalentradas or totalsaidas from the expected flow, by due date.
        CalcularFluxoDeCaixa(False, Campo, Parametro, Valor, pGrupo)
    End Sub

    Public Sub CalcularFluxoDeCaixaRealizado(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As Object, ByVal pGrupo As String)
        ' Sets totalentradas or totalsaidas from the actual flow, by payment date.
        CalcularFluxoDeCaixa(True, Campo, Parametro, Valor, pGrupo)
    End Sub

End Class
