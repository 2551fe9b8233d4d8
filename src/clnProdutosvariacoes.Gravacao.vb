''' <summary>Writing the rows of a product's grid; the product's stock is the sum of the rows' stock.</summary>
Partial Public Class clnProdutosvariacoes

    Public Property idproduto As Integer
    Public Property idvariacaoitemlinha As Integer
    Public Property idvariacaoitemcoluna As Integer
    Public Property codigodebarras As String = ""
    Public Property referencia As String = ""
    Public Property estoqueatualitem As Decimal

    Public Sub Gravar()
        ' Inserts a new grid row for idproduto, taking valorcustoitem and valorunitarioitem from
        ' the other part of the partial class; idprodutovariacao is not in the column list, so the
        ' insert does not write the row's own key.
        Call New clsDados().ExecutarComando("insert into " & vNomeEsquema & "tbprodutosvariacoes (idproduto, idvariacaoitemlinha, idvariacaoitemcoluna, codigodebarras, referencia, estoqueatualitem, valorcustoitem, valorunitarioitem) " &
                                            "values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)", idproduto, idvariacaoitemlinha, idvariacaoitemcoluna, codigodebarras, referencia, estoqueatualitem, valorcustoitem, valorunitarioitem)
        ' The product total is recomputed only after the insert, so the sum already includes the
        ' new row's estoqueatualitem.
        atualizaEstoqueProduto()
    End Sub

    Public Sub Editar()
        ' idproduto is not changed by the update but must still be set, because
        ' atualizaEstoqueProduto recomputes the total of that product and not of the row's real
        ' owner.
        Call New clsDados().ExecutarComando("update " & vNomeEsquema & "tbprodutosvariacoes set idvariacaoitemlinha=@p0, idvariacaoitemcoluna=@p1, codigodebarras=@p2, referencia=@p3, estoqueatualitem=@p4, valorcustoitem=@p5, valorunitarioitem=@p6 " &
                                            "where idprodutovariacao=@p7", idvariacaoitemlinha, idvariacaoitemcoluna, codigodebarras, referencia, estoqueatualitem, valorcustoitem, valorunitarioitem, idprodutovariacao)
        atualizaEstoqueProduto()
    End Sub

    Public Sub Excluir()
        ' The row is deleted by idprodutovariacao, but the total is recomputed for idproduto, so
        ' both must be set; Buscar loads idprodutovariacao but not idproduto.
        Call New clsDados().ExecutarComando("delete from " & vNomeEsquema & "tbprodutosvariacoes where idprodutovariacao=@p0", idprodutovariacao)
        atualizaEstoqueProduto()
    End Sub

    ''' <summary>Corrects only the stock of row idprodutovariacao (of product idproduto).</summary>
    Public Sub EditarEstoque()
        Call New clsDados().ExecutarComando("update " & vNomeEsquema & "tbprodutosvariacoes set estoqueatualitem=@p0 where idprodutovariacao=@p1", estoqueatualitem, idprodutovariacao)
        atualizaEstoqueProduto()
    End Sub

    Private Sub atualizaEstoqueProduto()
        ' @p0 is used twice with the same value. coalesce turns the null sum of a product with no
        ' rows left into 0; for example, rows with stock 3 and 5 give qtdestoqueatual 8, and
        ' deleting both gives 0.
        Call New clsDados().ExecutarComando("update " & vNomeEsquema & "tbprodutos set qtdestoqueatual = (select coalesce(sum(estoqueatualitem), 0) from " & vNomeEsquema & "tbprodutosvariacoes where idproduto=@p0) where codproduto=@p0", idproduto)
    End Sub

End Class
