''' <summary>
''' Parts (products) of the service orders' technical interventions (tborcamentosservprod). desconto is per unit;
''' sucata marks a part removed from the equipment; estoquereservado, a part reserved in stock for the service order.
''' </summary>
Public Class clnOrcamentosservprods

    ''' <summary>
    ''' Key of the technical intervention the part belongs to; Pesquisar joins it to
    ''' cat.tbosintervencoes to reach the service order and that order's status.
    ''' </summary>
    Private midosintervencoes As Integer
    Private mitem As Integer
    Private mcodproduto As Integer
    Private mqtd As Decimal
    Private munitario As Decimal
    Private mdesconto As Decimal
    Private mcodund As Integer
    Private msucata As Boolean
    Private mestoquereservado As Boolean
    ''' <summary>
    ''' Row key assigned by the table on insert. Gravar does not write it, but Editar and Excluir
    ''' pick the row by it, so it must be loaded before either of them is called.
    ''' </summary>
    Private midorcamentosservprod As Integer
    Private mprecocusto As Decimal

    Public Property idorcamentosservprod() As Integer
        Get
            Return midorcamentosservprod
        End Get
        Set(ByVal Value As Integer)
            midorcamentosservprod = Value
        End Set
    End Property

    Public Property precocusto() As Decimal
        Get
            Return mprecocusto
        End Get
        Set(ByVal Value As Decimal)
            mprecocusto = Value
        End Set
    End Property

    Public Property idosintervencoes() As Integer
        Get
            Return midosintervencoes
        End Get
        Set(ByVal Value As Integer)
            midosintervencoes = Value
        End Set
    End Property

    Public Property item() As Integer
        Get
            Return mitem
        End Get
        Set(ByVal Value As Integer)
            mitem = Value
        End Set
    End Property

    Public Property codproduto() As Integer
        Get
            Return mcodproduto
        End Get
        Set(ByVal Value As Integer)
            mcodproduto = Value
        End Set
    End Property

    Public Property qtd() As Decimal
        Get
            Return mqtd
        End Get
        Set(ByVal Value As Decimal)
            mqtd = Value
        End Set
    End Property

    Public Property unitario() As Decimal
        Get
            Return munitario
        End Get
        Set(ByVal Value As Decimal)
            munitario = Value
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

    Public Property codund() As Integer
        Get
            Return mcodund
        End Get
        Set(ByVal Value As Integer)
            mcodund = Value
        End Set
    End Property

    Public Property sucata() As Boolean
        Get
            Return msucata
        End Get
        Set(ByVal Value As Boolean)
            msucata = Value
        End Set
    End Property

    Public Property estoquereservado() As Boolean
        Get
            Return mestoquereservado
        End Get
        Set(ByVal Value As Boolean)
            mestoquereservado = Value
        End Set
    End Property

    ''' <summary>The next code the table will give (AUTO_INCREMENT); after Gravar, the code written is BuscarCod - 1.</summary>
    Public Function BuscarCod() As Integer
        Dim Dados As New clsDados
        ' Reads the table's next AUTO_INCREMENT value for schema cat from information_schema. It
        ' is only a prediction: another insert between this call and Gravar takes that number
        ' first.
        Dim Cod As Integer = Dados.RetornarNumero("Select AUTO_INCREMENT From information_schema.tables Where table_schema = 'cat' And table_name = 'tborcamentosservprod'")
        ' A result of 0 is turned into 1, so the method never returns 0.
        If Cod = 0 Then Cod = 1
        Return Cod
    End Function

    Public Sub Gravar()
        Dim Sql As New System.Text.StringBuilder
        ' Parameters @p0 to @p9 are bound by position to the arguments passed to ExecutarComando,
        ' so a column added here needs its value at the same place in that argument list.
        Sql.Append("Insert Into cat.tborcamentosservprod (")
        Sql.Append("idosintervencoes, item, codproduto, qtd, unitario, desconto, ")
        Sql.Append("codund, sucata, estoquereservado, precocusto")
        Sql.Append(") Values (")
        Sql.Append("@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9")
        Sql.Append(")")
        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString, _
            midosintervencoes, mitem, mcodproduto, mqtd, munitario, mdesconto, _
            mcodund, msucata, mestoquereservado, mprecocusto)
    End Sub

    Public Sub Editar()
        Dim Dados As New clsDados
        ' item is not in the SET list, so an edit keeps the row's original position. The numbering
        ' is therefore shifted by one against Gravar, and @p9 here stands for the key
        ' idorcamentosservprod.
        Dados.ExecutarComando("Update cat.tborcamentosservprod Set idosintervencoes = @p0, codproduto = @p1, qtd = @p2, unitario = @p3, desconto = @p4, " &
            "codund = @p5, sucata = @p6, estoquereservado = @p7, precocusto = @p8 Where idorcamentosservprod = @p9",
            midosintervencoes, mcodproduto, mqtd, munitario, mdesconto, mcodund, msucata, mestoquereservado, mprecocusto, midorcamentosservprod)
    End Sub

    Public Sub Excluir()
        Dim Dados As New clsDados
        ' Only the row whose key equals idorcamentosservprod is deleted; with an unset key of 0,
        ' only a row with key 0 would match.
        Dados.ExecutarComando("Delete From cat.tborcamentosservprod Where idorcamentosservprod = @p0", midorcamentosservprod)
    End Sub

    ''' <summary>The parts with the intervention's service order (idos) and the service order's status (statusdaos).</summary>
    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim Dados As New clsDados
        ' Campo and Parametro are joined into the SQL text as given, and only Valor is bound, as
        ' @p0 after clsDados.ValorDoLiteral. Campo must name a column the query can resolve, such
        ' as tborcamentosservprod.idosintervencoes, because idosintervencoes exists in two joined
        ' tables; Parametro must be an operator such as "=". The left joins keep parts whose
        ' intervention or order row is missing, and then idos and statusdaos come back as DBNull.
        Return Dados.RetornarDataSet("Select tborcamentosservprod.*, tbosintervencoes.idos, tbos.statusdaos From cat.tborcamentosservprod tborcamentosservprod " & _
            "Left Join cat.tbosintervencoes tbosintervencoes On tbosintervencoes.idosintervencoes = tborcamentosservprod.idosintervencoes " & _
            "Left Join cat.tbos tbos On tbos.idos = tbosintervencoes.idos " & _
            "Where " & Campo & " " & Parametro & " @p0 Order By tborcamentosservprod.idorcamentosservprod", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
