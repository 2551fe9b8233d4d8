''' <summary>What the product register uses besides reading and writing: removal, images, reservations, price adjustment and stock correction.</summary>
Partial Public Class clnprodutos

    Public Sub excluir()
        Call New clsDados().ExecutarComando("delete from " & vNomeEsquema & "tbprodutos where codproduto=@p0", mcodproduto)
    End Sub

    ''' <summary>Deletes the product's image pOrdem (1 to 5) in tbimagens and its number in tbprodutos.</summary>
    Public Sub removeimagemfoto(pOrdem As Integer)
        Dim dd As New clsDados
        dd.ExecutarComando("delete from " & vNomeEsquema & "tbimagens where entidade='tbprodutos' and identidade=@p0 and ordem=@p1", mcodproduto, pOrdem)
        dd.ExecutarComando("update " & vNomeEsquema & "tbprodutos set foto0" & pOrdem & "=0 where codproduto=@p0", mcodproduto)
    End Sub

    ''' <summary>The quotes still valid that reserve the product (those that buscarestoque adds up as reserved).</summary>
    Public Function pesquisarReservas(pCodProduto As Integer) As DataSet
        Return New clsDados().RetornarDataSet("select o.idorcamento, o.dataorcamento as data, i.qtd from " & vNomeEsquema & "tborcamentositens as i " &
                                              "join " & vNomeEsquema & "tborcamentos as o on o.idorcamento = i.idorcamento " &
                                              "where i.codproduto=@p0 and o.tipooperacao = 1 and (o.validade is null or o.validade >= @p1) order by o.dataorcamento", pCodProduto, Today)
    End Function

    ''' <summary>Adjusts the product's sale price by pPercentual, with today as the price date.</summary>
    Public Sub reajustaPreco(pCodProduto As Integer, pPercentual As Decimal)
        Call New clsDados().ExecutarComando("update " & vNomeEsquema & "tbprodutos set precodevenda = round(precodevenda * (1 + @p0 / 100), 2), dataprecovenda = @p1 where codproduto=@p2",
                                            pPercentual, Today, pCodProduto)
    End Sub

    ''' <summary>Corrects the product's quantity in stock (manual stock update).</summary>
    Public Sub atualizaEstoque(pCodProduto As Integer, pQtd As Decimal)
        Call New clsDados().ExecutarComando("update " & vNomeEsquema & "tbprodutos set qtdestoqueatual=@p0 where codproduto=@p1", pQtd, pCodProduto)
    End Sub

End Class
