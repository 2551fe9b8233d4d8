''' <summary>O que o cadastro de produtos usa além da leitura e gravação: exclusão, imagens e reservas.</summary>
Partial Public Class clnprodutos

    Public Sub excluir()
        Call New clsDados().ExecutarComando("delete from " & vNomeEsquema & "tbprodutos where codproduto=@p0", mcodproduto)
    End Sub

    ''' <summary>Apaga a imagem pOrdem (1 a 5) do produto em tbimagens e o seu número em tbprodutos.</summary>
    Public Sub removeimagemfoto(pOrdem As Integer)
        Dim dd As New clsDados
        dd.ExecutarComando("delete from " & vNomeEsquema & "tbimagens where entidade='tbprodutos' and identidade=@p0 and ordem=@p1", mcodproduto, pOrdem)
        dd.ExecutarComando("update " & vNomeEsquema & "tbprodutos set foto0" & pOrdem & "=0 where codproduto=@p0", mcodproduto)
    End Sub

    ''' <summary>As peças do produto reservadas em ordens de serviço (idorcamento é o número da O.S.).</summary>
    Public Function pesquisarReservas(pCodProduto As Integer) As DataSet
        Return New clsDados().RetornarDataSet("select i.idos as idorcamento, i.data, p.qtd from " & vNomeEsquema & "tborcamentosservprods as p " &
                                              "join " & vNomeEsquema & "tbosintervencoes as i on i.idosintervencoes = p.idosintervencoes " &
                                              "where p.codproduto=@p0 and p.estoquereservado = 1 and p.sucata = 0 order by i.data", pCodProduto)
    End Function

    ''' <summary>Reajusta em pPercentual o preço de venda do produto, com a data do preço de hoje.</summary>
    Public Sub reajustaPreco(pCodProduto As Integer, pPercentual As Decimal)
        Call New clsDados().ExecutarComando("update " & vNomeEsquema & "tbprodutos set precodevenda = round(precodevenda * (1 + @p0 / 100), 2), dataprecovenda = @p1 where codproduto=@p2",
                                            pPercentual, Today, pCodProduto)
    End Sub

    ''' <summary>Acerta a quantidade em estoque do produto (atualização manual do estoque).</summary>
    Public Sub atualizaEstoque(pCodProduto As Integer, pQtd As Decimal)
        Call New clsDados().ExecutarComando("update " & vNomeEsquema & "tbprodutos set qtdestoqueatual=@p0 where codproduto=@p1", pQtd, pCodProduto)
    End Sub

End Class
