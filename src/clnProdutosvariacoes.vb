''' <summary>A product's variation grid: each row crosses an item of the row variation with one of the column variation,
''' with its own stock and price (table tbprodutosvariacoes).</summary>
Public Class clnProdutosvariacoes

    Public Property idprodutovariacao As Integer
    Public Property valorunitarioitem As Decimal
    Public Property valorcustoitem As Decimal
    Public Property foto01 As Integer
    Public Property NumRegistros As Integer

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim dd As New clsDados
        Dim ds As DataSet = dd.RetornarDataSet("select * from " & vNomeEsquema & "tbprodutosvariacoes where " & Campo & "=@p0", ValorAProcurar)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros = 0 Then Exit Sub
        Dim r As DataRow = ds.Tables(0).Rows(0)
        idprodutovariacao = r("idprodutovariacao")
        If Not IsDBNull(r("valorunitarioitem")) Then valorunitarioitem = r("valorunitarioitem")
        If Not IsDBNull(r("valorcustoitem")) Then valorcustoitem = r("valorcustoitem")
        If Not IsDBNull(r("foto01")) Then foto01 = r("foto01")
    End Sub

    ' The grid's columns, with the names of the row and column items and those of the two variations (tlinha, tcoluna).
    Private Function SelectGrade() As String
        Return "select p.idprodutovariacao, p.idproduto, p.idvariacaoitemlinha, p.idvariacaoitemcoluna, itemlinha.descricao as linha, itemcoluna.descricao as coluna, " &
               "p.codigodebarras, p.referencia, p.estoqueatualitem, p.valorcustoitem, p.valorunitarioitem, linha.descricao as tlinha, coluna.descricao as tcoluna " &
               "from " & vNomeEsquema & "tbprodutosvariacoes as p " &
               "left join " & vNomeEsquema & "tbvariacoesitens as itemlinha on p.idvariacaoitemlinha = itemlinha.idvariacaoitem " &
               "left join " & vNomeEsquema & "tbvariacoesitens as itemcoluna on p.idvariacaoitemcoluna = itemcoluna.idvariacaoitem " &
               "left join " & vNomeEsquema & "tbvariacoes as linha on itemlinha.idvariacao = linha.idvariacao " &
               "left join " & vNomeEsquema & "tbvariacoes as coluna on itemcoluna.idvariacao = coluna.idvariacao"
    End Function

    Public Function PesquisarGrid(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from (" & SelectGrade() & ") as grade where " & Campo & " " & Parametro & " @p0 order by linha, coluna", clsDados.ValorDoLiteral(Valor))
    End Function

    ''' <summary>The grid of product pCodProduto filtered by any of its columns (including linha and coluna).</summary>
    Public Function PesquisarGridProduto(ByVal pCodProduto As String, ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from (" & SelectGrade() & ") as grade where idproduto=@p0 and " & Campo & " " & Parametro & " @p1 order by linha, coluna", Val(pCodProduto), clsDados.ValorDoLiteral(Valor))
    End Function

End Class
