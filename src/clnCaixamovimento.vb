''' <summary>
''' Movements of the daily cash register (tbcaixamovimento): inflows (operacao C) and outflows (operacao D) by kind (DI cash,
''' CH cheque, OU other), linked to the sale (idorcamento), service order (idos), call (idchamado) or account (idcc) that posted them.
''' </summary>
Public Class clnCaixamovimento

    ''' <summary>
    ''' Key of the movement. Editar and Excluir address the row by it, while Gravar leaves it out of
    ''' the insert, so the table assigns it (BuscarCod reads the value the table will give).
    ''' </summary>
    Private midcaixamovimento As Integer
    Private mdatamovimento As Date
    Private mtipodoc As String = ""
    Private mnumerodoc As String = ""
    Private mhistorico As String = ""
    Private mvalor As Decimal
    ''' <summary>
    ''' Consulta and ResumoDoDia compare this with 'C' (inflow) and 'D' (outflow). Any other value
    ''' counts as neither and gives 0 in vlentrada/vlsaida and in entradas/saidas.
    ''' </summary>
    Private moperacao As String = ""
    Private mcodcontabil As Integer
    Private mespecie As String = ""
    Private midformaefetivapg As Integer
    Private mcodbanco As Integer
    Private mnumcheque As String = ""
    Private mvenctoch As Date
    Private mfavorecido As String = ""
    ''' <summary>
    ''' ResumoDoDia sums only rows where this is false (estornado = 0). A reversed movement stays in
    ''' the table and in the listings but drops out of the day's totals.
    ''' </summary>
    Private mestornado As Boolean
    Private mmotivoestorno As String = ""
    Private midcc As Integer
    Private midorcamento As Integer
    Private midos As Integer
    Private midchamado As Integer
    Private midosadiantamento As Integer
    ''' <summary>
    ''' Row count of the last Buscar or BuscarTipoDoc. When it is 0, nothing was loaded and the
    ''' fields still hold their earlier values.
    ''' </summary>
    Private mNumRegistros As Double

    Public Property idcaixamovimento() As Integer
        Get
            Return midcaixamovimento
        End Get
        Set(ByVal Value As Integer)
            midcaixamovimento = Value
        End Set
    End Property

    Public Property datamovimento() As Date
        Get
            Return mdatamovimento
        End Get
        Set(ByVal Value As Date)
            mdatamovimento = Value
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

    Public Property historico() As String
        Get
            Return mhistorico
        End Get
        Set(ByVal Value As String)
            mhistorico = Value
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

    Public Property operacao() As String
        Get
            Return moperacao
        End Get
        Set(ByVal Value As String)
            moperacao = Value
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

    Public Property codbanco() As Integer
        Get
            Return mcodbanco
        End Get
        Set(ByVal Value As Integer)
            mcodbanco = Value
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

    Public Property venctoch() As Date
        Get
            Return mvenctoch
        End Get
        Set(ByVal Value As Date)
            mvenctoch = Value
        End Set
    End Property

    Public Property favorecido() As String
        Get
            Return mfavorecido
        End Get
        Set(ByVal Value As String)
            mfavorecido = Value
        End Set
    End Property

    Public Property estornado() As Boolean
        Get
            Return mestornado
        End Get
        Set(ByVal Value As Boolean)
            mestornado = Value
        End Set
    End Property

    Public Property motivoestorno() As String
        Get
            Return mmotivoestorno
        End Get
        Set(ByVal Value As String)
            mmotivoestorno = Value
        End Set
    End Property

    Public Property idcc() As Integer
        Get
            Return midcc
        End Get
        Set(ByVal Value As Integer)
            midcc = Value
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

    Public Property idosadiantamento() As Integer
        Get
            Return midosadiantamento
        End Get
        Set(ByVal Value As Integer)
            midosadiantamento = Value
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
    ''' Copies one row of tbcaixamovimento into the fields. A DBNull column leaves its field
    ''' untouched instead of resetting it, so an instance reused across searches keeps the previous
    ''' row's value (or the initial empty string, 0 or default date) wherever the new row holds
    ''' null. Each assignment relies on the language's implicit conversion from Object to the
    ''' field's type.
    ''' </summary>
    Private Sub CarregarLinha(ByVal Linha As DataRow)
        If Not IsDBNull(Linha("idcaixamovimento")) Then midcaixamovimento = Linha("idcaixamovimento")
        If Not IsDBNull(Linha("datamovimento")) Then mdatamovimento = Linha("datamovimento")
        If Not IsDBNull(Linha("tipodoc")) Then mtipodoc = Linha("tipodoc")
        If Not IsDBNull(Linha("numerodoc")) Then mnumerodoc = Linha("numerodoc")
        If Not IsDBNull(Linha("historico")) Then mhistorico = Linha("historico")
        If Not IsDBNull(Linha("valor")) Then mvalor = Linha("valor")
        If Not IsDBNull(Linha("operacao")) Then moperacao = Linha("operacao")
        If Not IsDBNull(Linha("codcontabil")) Then mcodcontabil = Linha("codcontabil")
        If Not IsDBNull(Linha("especie")) Then mespecie = Linha("especie")
        If Not IsDBNull(Linha("idformaefetivapg")) Then midformaefetivapg = Linha("idformaefetivapg")
        If Not IsDBNull(Linha("codbanco")) Then mcodbanco = Linha("codbanco")
        If Not IsDBNull(Linha("numcheque")) Then mnumcheque = Linha("numcheque")
        If Not IsDBNull(Linha("venctoch")) Then mvenctoch = Linha("venctoch")
        If Not IsDBNull(Linha("favorecido")) Then mfavorecido = Linha("favorecido")
        If Not IsDBNull(Linha("estornado")) Then mestornado = Linha("estornado")
        If Not IsDBNull(Linha("motivoestorno")) Then mmotivoestorno = Linha("motivoestorno")
        If Not IsDBNull(Linha("idcc")) Then midcc = Linha("idcc")
        If Not IsDBNull(Linha("idorcamento")) Then midorcamento = Linha("idorcamento")
        If Not IsDBNull(Linha("idos")) Then midos = Linha("idos")
        If Not IsDBNull(Linha("idchamado")) Then midchamado = Linha("idchamado")
        If Not IsDBNull(Linha("idosadiantamento")) Then midosadiantamento = Linha("idosadiantamento")
    End Sub

    ''' <summary>
    ''' Loads the first row whose column Campo equals the value. Campo goes into the SQL text as
    ''' written, so it must be a column of tbcaixamovimento. When several rows match, only the first
    ''' one the database returns is loaded, since no order is imposed.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim Dados As New clsDados
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tbcaixamovimento Where " & Campo & " = @p0", clsDados.ValorDoLiteral(ValorAProcurar))
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

    ''' <summary>The next code the table will give (AUTO_INCREMENT); after Gravar, the code written is BuscarCod - 1.</summary>
    Public Function BuscarCod() As Integer
        Dim Dados As New clsDados
        Dim Cod As Integer = Dados.RetornarNumero("Select AUTO_INCREMENT From information_schema.tables Where table_schema = 'cat' And table_name = 'tbcaixamovimento'")
        ' A lookup result of 0 becomes 1, so the caller never receives 0 as the next code.
        If Cod = 0 Then Cod = 1
        Return Cod
    End Function

    Public Sub Gravar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Insert Into cat.tbcaixamovimento (")
        Sql.Append("datamovimento, tipodoc, numerodoc, historico, valor, operacao, ")
        Sql.Append("codcontabil, especie, idformaefetivapg, codbanco, numcheque, venctoch, ")
        Sql.Append("favorecido, estornado, motivoestorno, idcc, idorcamento, idos, ")
        Sql.Append("idchamado, idosadiantamento")
        Sql.Append(") Values (")
        Sql.Append("@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, ")
        Sql.Append("@p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17, @p18, @p19")
        Sql.Append(")")
        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString, _
            mdatamovimento, mtipodoc, mnumerodoc, mhistorico, mvalor, moperacao, _
            mcodcontabil, mespecie, midformaefetivapg, mcodbanco, mnumcheque, mvenctoch, _
            mfavorecido, mestornado, mmotivoestorno, midcc, midorcamento, midos, _
            midchamado, midosadiantamento)
    End Sub

    Public Sub Editar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Update cat.tbcaixamovimento Set ")
        Sql.Append("datamovimento = @p0, tipodoc = @p1, numerodoc = @p2, historico = @p3, valor = @p4, ")
        Sql.Append("operacao = @p5, codcontabil = @p6, especie = @p7, idformaefetivapg = @p8, codbanco = @p9, ")
        Sql.Append("numcheque = @p10, venctoch = @p11, favorecido = @p12, estornado = @p13, motivoestorno = @p14, ")
        Sql.Append("idcc = @p15, idorcamento = @p16, idos = @p17, idchamado = @p18, idosadiantamento = @p19")
        Sql.Append(" Where idcaixamovimento = @p20")
        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString, _
            mdatamovimento, mtipodoc, mnumerodoc, mhistorico, mvalor, moperacao, _
            mcodcontabil, mespecie, midformaefetivapg, mcodbanco, mnumcheque, mvenctoch, _
            mfavorecido, mestornado, mmotivoestorno, midcc, midorcamento, midos, _
            midchamado, midosadiantamento, midcaixamovimento)
    End Sub

    ''' <summary>
    ''' Deletes by midcaixamovimento alone, so the movement must be loaded, or its key set, before
    ''' this call.
    ''' </summary>
    Public Sub Excluir()
        Dim Dados As New clsDados
        Dados.ExecutarComando("Delete From cat.tbcaixamovimento Where idcaixamovimento = @p0", midcaixamovimento)
    End Sub

    ''' <summary>Finds the movement of the document (Campo = Valor) with the given document type and operation.</summary>
    Public Sub BuscarTipoDoc(ByVal Campo As String, ByVal ValorAProcurar As Object, ByVal pTipoDoc As String, ByVal pOperacao As String)
        Dim Dados As New clsDados
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tbcaixamovimento Where " & Campo & " = @p0 And tipodoc = @p1 And operacao = @p2", clsDados.ValorDoLiteral(ValorAProcurar), pTipoDoc, pOperacao)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

    ''' <summary>
    ''' Deletes the movements posted automatically for the sale, service order or call (Campo = Valor, other than 0).
    ''' Returns False, deleting nothing, when any of them is from a day whose cash register is already closed.
    ''' </summary>
    Public Function ExcluirMvAutomatico(ByVal Campo As String, ByVal Valor As Object) As Boolean
        ' Counts the document's movements that fall on a closed day first. Each movement is
        ' matched to the cash register whose dataabertura equals its datamovimento, and that
        ' register counts as closed when datafechamento is set. Example: Campo idos and Valor 8,
        ' with one movement on a day whose register has a closing date, gives Fechados = 1 and
        ' returns False before anything is deleted.
        Dim Dados As New clsDados
        Dim Fechados As Integer = Dados.RetornarNumero("Select count(*) From cat.tbcaixamovimento m Inner Join cat.tbcaixa c On c.dataabertura = m.datamovimento " & _
            "Where m." & Campo & " = @p0 And m." & Campo & " <> 0 And c.datafechamento Is Not Null", Valor)
        If Fechados > 0 Then Return False
        ' Campo appears here without the alias m, so it must be a column of tbcaixamovimento in
        ' both statements. The <> 0 condition means a Valor of 0 deletes nothing, so movements
        ' linked to no document are never touched.
        Dados.ExecutarComando("Delete From cat.tbcaixamovimento Where " & Campo & " = @p0 And " & Campo & " <> 0", Valor)
        Return True
    End Function

    Private Function Consulta(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal Filtro As String, ByVal Limite As Integer, ByVal ParamArray Parametros() As Object) As DataSet
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Select tbcaixamovimento.*, tbformaefetivapg.descricao as especiedescricao, tbcodcontabil.descricao as contabil, ")
        ' vlentrada and vlsaida split the single valor column by operation. A movement with
        ' operacao C and valor 50 gives vlentrada 50 and vlsaida 0, and D gives the reverse, so
        ' each row has 0 in at least one of them.
        Sql.Append("case when tbcaixamovimento.operacao = 'C' then tbcaixamovimento.valor else 0 end as vlentrada, ")
        Sql.Append("case when tbcaixamovimento.operacao = 'D' then tbcaixamovimento.valor else 0 end as vlsaida ")
        Sql.Append("From cat.tbcaixamovimento tbcaixamovimento ")
        Sql.Append("Left Join cat.tbformaefetivapg tbformaefetivapg On tbformaefetivapg.idformaefetivapg = tbcaixamovimento.idformaefetivapg ")
        Sql.Append("Left Join cat.tbcodcontabil tbcodcontabil On tbcodcontabil.codcontabil = tbcaixamovimento.codcontabil ")
        ' This join adds no columns to the select, but it lets Campo or Filtro refer to the day's
        ' cash register, such as tbcaixa.idcaixa, matched by its opening date.
        Sql.Append("Left Join cat.tbcaixa tbcaixa On tbcaixa.dataabertura = tbcaixamovimento.datamovimento ")
        ' Campo and Parametro go into the SQL text as written, so Parametro must be an operator
        ' such as =, >= or Like, and Campo a column of one of the joined tables. A non-empty
        ' Filtro must begin with its own And.
        Sql.Append("Where " & Campo & " " & Parametro & " @p0" & Filtro)
        Sql.Append(" Order By tbcaixamovimento.datamovimento, tbcaixamovimento.idcaixamovimento")
        If Limite > 0 Then Sql.Append(" Limit " & Limite)
        Dim Todos As New List(Of Object)({clsDados.ValorDoLiteral(Valor)})
        Todos.AddRange(Parametros)
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet(Sql.ToString, Todos.ToArray)
    End Function

    ''' <summary>
    ''' Lists every matching movement through Consulta, with no extra filter and no row limit.
    ''' </summary>
    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Return Consulta(Campo, Parametro, Valor, "", 0)
    End Function

    ''' <summary>
    ''' Same listing, capped at pLimite rows; a pLimite of 0 or less returns all of them.
    ''' </summary>
    Public Function PesquisarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pLimite As Integer) As DataSet
        Return Consulta(Campo, Parametro, Valor, "", pLimite)
    End Function

    ''' <summary>The movements from pDataInicial to pDataFinal (dates as the user writes them).</summary>
    Public Function PesquisarRpt(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal pDataInicial As String, ByVal pDataFinal As String) As DataSet
        ' Both strings must be parseable by CDate in the current culture, or the conversion
        ' throws. The time part is dropped, and Between includes both ends of the period.
        Return Consulta(Campo, Parametro, Valor, " And tbcaixamovimento.datamovimento Between @p1 And @p2", 0, CDate(pDataInicial).Date, CDate(pDataFinal).Date)
    End Function

    ''' <summary>The movements for the daily cash register and the sale receipt, with the kind's description and the columns vlentrada and vlsaida.</summary>
    Public Function impressaoCaixaDiario(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        ' Same query as Pesquisar, with no extra filter and no limit.
        Return Consulta(Campo, Parametro, Valor, "", 0)
    End Function

    ''' <summary>
    ''' The inflows (operation C) and outflows (D) of day pData by kind and payment method, leaving out
    ''' reversed movements.
    ''' </summary>
    Public Function ResumoDoDia(ByVal pData As Date) As DataSet
        ' Returns one row for each pair of kind and payment method on the day; entradas sums the C
        ' values and saidas the D values. Example: C 100 and C 20 plus D 30, all in the same pair,
        ' give entradas 120 and saidas 30. pData.Date drops the time before the comparison.
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet("Select especie, idformaefetivapg, sum(case when operacao = 'C' then valor else 0 end) as entradas, " & _
            "sum(case when operacao = 'D' then valor else 0 end) as saidas From cat.tbcaixamovimento Where datamovimento = @p0 And estornado = 0 " & _
            "Group By especie, idformaefetivapg", pData.Date)
    End Function

End Class
