''' <summary>
''' Items (products) of the quotes and sales (tborcamentositens). item numbers the items within the quote;
''' desconto is per unit, and the item's total is qtd x (unitario - desconto).
''' </summary>
Public Class clnOrcamentositens

    ''' <summary>
    ''' Together with mitem, this is the key that Editar and Excluir use to find the row. BuscarCod
    ''' also reads it, so it must be set before any of them.
    ''' </summary>
    Private midorcamento As Integer
    ''' <summary>
    ''' Position of the item inside its quote, not a table-wide id; BuscarCod gives the next value.
    ''' </summary>
    Private mitem As Integer
    Private mcodproduto As Integer
    Private mqtd As Decimal
    Private munitario As Decimal
    ''' <summary>
    ''' Discount per unit, so every total multiplies it by qtd: qtd 2, unitario 10.00 and desconto
    ''' 1.50 give 2 x 8.50 = 17.00.
    ''' </summary>
    Private mdesconto As Decimal
    Private mprecocusto As Decimal
    Private mcodund As Integer
    Private midlote As Integer
    Private maltura As Decimal
    Private mlargura As Decimal
    Private mcodprodutograde As Integer
    Private midprodutovariacao As Integer

    Public Property idorcamento() As Integer
        Get
            Return midorcamento
        End Get
        Set(ByVal Value As Integer)
            midorcamento = Value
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

    Public Property precocusto() As Decimal
        Get
            Return mprecocusto
        End Get
        Set(ByVal Value As Decimal)
            mprecocusto = Value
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

    Public Property idlote() As Integer
        Get
            Return midlote
        End Get
        Set(ByVal Value As Integer)
            midlote = Value
        End Set
    End Property

    Public Property altura() As Decimal
        Get
            Return maltura
        End Get
        Set(ByVal Value As Decimal)
            maltura = Value
        End Set
    End Property

    Public Property largura() As Decimal
        Get
            Return mlargura
        End Get
        Set(ByVal Value As Decimal)
            mlargura = Value
        End Set
    End Property

    Public Property codprodutograde() As Integer
        Get
            Return mcodprodutograde
        End Get
        Set(ByVal Value As Integer)
            mcodprodutograde = Value
        End Set
    End Property

    Public Property idprodutovariacao() As Integer
        Get
            Return midprodutovariacao
        End Get
        Set(ByVal Value As Integer)
            midprodutovariacao = Value
        End Set
    End Property

    Public Sub Gravar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Insert Into cat.tborcamentositens (")
        Sql.Append("idorcamento, item, codproduto, qtd, unitario, desconto, ")
        Sql.Append("precocusto, codund, idlote, altura, largura, codprodutograde, ")
        Sql.Append("idprodutovariacao")
        Sql.Append(") Values (")
        Sql.Append("@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, ")
        Sql.Append("@p10, @p11, @p12")
        Sql.Append(")")
        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString, _
            midorcamento, mitem, mcodproduto, mqtd, munitario, mdesconto, _
            mprecocusto, mcodund, midlote, maltura, mlargura, mcodprodutograde, _
            midprodutovariacao)
    End Sub

    ''' <summary>The number of the next item of quote idorcamento.</summary>
    Public Function BuscarCod() As Integer
        Dim Dados As New clsDados
        ' Returns max(item) + 1 over the quote's items; with no items coalesce gives 0 and the
        ' result is 1. Gaps are not reused: items 1, 2 and 5 give 6. Deleting the highest item
        ' frees its number because the max drops: after deleting 5 of items 1 to 5, the next is 5
        ' again.
        Return Dados.RetornarNumero("Select coalesce(max(item), 0) + 1 From cat.tborcamentositens Where idorcamento = @p0", midorcamento)
    End Function

    ''' <summary>The table's next code (AUTO_INCREMENT); after Gravar, the code of the item written is BuscarUltimoId - 1.</summary>
    Public Function BuscarUltimoId() As Integer
        Dim Dados As New clsDados
        ' Reads the MySQL table metadata for the next generated value, not a row of the table
        ' itself.
        Dim Cod As Integer = Dados.RetornarNumero("Select AUTO_INCREMENT From information_schema.tables Where table_schema = 'cat' And table_name = 'tborcamentositens'")
        ' A result of 0 is replaced by 1, so callers never receive 0.
        If Cod = 0 Then Cod = 1
        Return Cod
    End Function

    ''' <summary>Changes the item (idorcamento, item): quantity, amounts, unit, batch and variation.</summary>
    Public Sub Editar()
        Dim Dados As New clsDados
        ' Only quantity, prices, unit, batch, cost and variation change; codproduto, altura,
        ' largura and codprodutograde keep the values written by Gravar.
        Dados.ExecutarComando("Update cat.tborcamentositens Set qtd = @p0, desconto = @p1, unitario = @p2, codund = @p3, idlote = @p4, " & _
            "precocusto = @p5, idprodutovariacao = @p6 Where idorcamento = @p7 And item = @p8", mqtd, mdesconto, munitario, mcodund, midlote, mprecocusto, midprodutovariacao, midorcamento, mitem)
    End Sub

    Public Sub Excluir()
        Dim Dados As New clsDados
        ' Removes one item. The others keep their numbers, so a gap appears unless the deleted
        ' item was the highest.
        Dados.ExecutarComando("Delete From cat.tborcamentositens Where idorcamento = @p0 And item = @p1", midorcamento, mitem)
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim Dados As New clsDados
        ' Campo and Parametro go into the SQL text as given and only Valor is a parameter; results
        ' are ordered by quote, then by item.
        Return Dados.RetornarDataSet("Select * From cat.tborcamentositens Where " & Campo & " " & Parametro & " @p0 Order By idorcamento, item", clsDados.ValorDoLiteral(Valor))
    End Function

    ''' <summary>The items of quote pIdOrcamento for the point-of-sale (PDV) grid, with each item's description, unit and total.</summary>
    Public Function PesquisarGridProdutos(ByVal pIdOrcamento As String, ByVal pFiltro As String, ByVal pOrdem As Boolean) As DataSet
        Dim Sql As New System.Text.StringBuilder
        ' total uses the same formula per row as totalOrcamento, but totalOrcamento also counts
        ' items that the inner join below drops, so the two can differ.
        Sql.Append("Select a.item, b.descricao, a.qtd, c.sigla as und, c.casasdecimais, a.desconto, a.unitario, (a.qtd * (a.unitario - a.desconto)) as total, ")
        Sql.Append("a.codproduto, b.codigodebarras, b.descricaoamp, b.undvenda, b.foto01, a.precocusto, b.perecivel, a.idprodutovariacao, a.idlote ")
        ' The inner join drops items whose codproduto has no product row. The left join keeps
        ' items with no matching unit, with und and casasdecimais null.
        Sql.Append("From cat.tborcamentositens a Inner Join cat.tbprodutos b On a.codproduto = b.codproduto ")
        Sql.Append("Left Join cat.tbunidades c On a.codund = c.codunidade ")
        Sql.Append("Where a.idorcamento = @p0 Order By a.item")
        ' pOrdem True lists item 1 first; False appends Desc, so the highest item number comes
        ' first.
        If Not pOrdem Then Sql.Append(" Desc")
        Dim Dados As New clsDados
        ' Val turns the string into a number: "12" gives 12, and text that does not start with
        ' digits gives 0, so the query then looks for quote 0.
        Return Dados.RetornarDataSet(Sql.ToString, Val(pIdOrcamento))
    End Function

    ''' <summary>The sum of the quote's items: qtd x (unitario - desconto).</summary>
    Public Function totalOrcamento(ByVal pIdOrcamento As Integer) As Decimal
        Dim Dados As New clsDados
        ' coalesce yields 0 for a quote with no items, and the aggregate always returns one row.
        ' Items (2, 10.00, 1.50) and (1, 5.00, 0) total 17.00 + 5.00 = 22.00.
        Dim ds As DataSet = Dados.RetornarDataSet("Select coalesce(sum(qtd * (unitario - desconto)), 0) as total From cat.tborcamentositens Where idorcamento = @p0", pIdOrcamento)
        Return CDec(ds.Tables(0).Rows(0)("total"))
    End Function

End Class
