''' <summary>The products of each stock entry, with the invoice's taxes (table tbentradaestoqueprodutos).</summary>
Public Class clnEntradaestoqueprodutos

    Public Property identradaestoque As Integer
    Public Property codproduto As Integer
    Public Property descricao As String = ""
    Public Property codprodfornecedor As String = ""
    Public Property undcompra As Integer
    Public Property ncmsh As String = ""
    Public Property cfop As String = ""
    Public Property qtd As Decimal
    Public Property unitario As Decimal
    Public Property desconto As Decimal
    Public Property total As Decimal
    Public Property bcalcicms As Decimal
    Public Property aliqicms As Decimal
    Public Property valoricms As Decimal
    Public Property bcalcipi As Decimal
    Public Property aliqipi As Decimal
    Public Property valoripi As Decimal

    ''' <summary>
    ''' Neither the key identradaestoqueprodutos nor cst is written here. cst can only be stored
    ''' later through Editar. identradaestoque must point to the entry the product belongs to.
    ''' </summary>
    Public Sub Gravar()
        Dim dd As New clsDados
        dd.ExecutarComando("insert into " & vNomeEsquema & "tbentradaestoqueprodutos (identradaestoque, codproduto, descricao, codprodfornecedor, undcompra, ncmsh, cfop, " &
                           "qtd, unitario, desconto, total, bcalcicms, aliqicms, valoricms, bcalcipi, aliqipi, valoripi) " &
                           "values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16)",
                           identradaestoque, codproduto, descricao, codprodfornecedor, undcompra, ncmsh, cfop,
                           qtd, unitario, desconto, total, bcalcicms, aliqicms, valoricms, bcalcipi, aliqipi, valoripi)
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        ' Campo and Parametro are part of the SQL text, and Valor goes through ValorDoLiteral as
        ' @p0. Rows are sorted by entry, so the products of one entry come together.
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbentradaestoqueprodutos where " & Campo & " " & Parametro & " @p0 order by identradaestoque", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
