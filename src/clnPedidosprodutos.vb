''' <summary>The products of each purchase quote (table tbpedidosprodutos).</summary>
Public Class clnPedidosprodutos
    ''' <summary>
    ''' Key used only by Excluir; Gravar leaves it out of the insert.
    ''' </summary>
    Public Property idpedidoproduto As Integer
    Public Property idpedido As Integer
    Public Property codproduto As Integer
    Public Property codprodfornecedor As String = ""
    Public Property qtd As Decimal
    Public Property unitario As Decimal

    Public Sub Gravar()
        ' idpedido ties the row to its quote in tbpedidos, and clnPedidos.Excluir removes product
        ' rows by that same value.
        Call New clsDados().ExecutarComando("insert into " & vNomeEsquema & "tbpedidosprodutos (idpedido, codproduto, codprodfornecedor, qtd, unitario) values (@p0, @p1, @p2, @p3, @p4)",
                                            idpedido, codproduto, codprodfornecedor, qtd, unitario)
    End Sub

    Public Sub Excluir()
        Call New clsDados().ExecutarComando("delete from " & vNomeEsquema & "tbpedidosprodutos where idpedidoproduto=@p0", idpedidoproduto)
    End Sub

    ''' <summary>The products of quote pIdPedido with their descriptions, for the screen's grid.</summary>
    Public Function PesquisarGrid(ByVal pIdPedido As Integer) As DataSet
        ' The left join keeps products missing from tbprodutos, with descricao NULL; rows come
        ' back in order of idpedidoproduto.
        Return New clsDados().RetornarDataSet("select i.*, p.descricao from " & vNomeEsquema & "tbpedidosprodutos i left join " & vNomeEsquema & "tbprodutos p " &
                                              "on i.codproduto = p.codproduto where i.idpedido=@p0 order by i.idpedidoproduto", pIdPedido)
    End Function
End Class
