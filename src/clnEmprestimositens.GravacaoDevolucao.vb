''' <summary>The members the loans screen uses to lend a product and to take it back.</summary>
Partial Public Class clnEmprestimositens
    Public Property idemprestimoitem As Integer
    Public Property idemprestimo As Integer
    Public Property codproduto As Integer
    Public Property qtd As Decimal
    Public Property qtddevolvida As Decimal
    Public Property datadevolucao As Date

    Public Sub Gravar()
        Call New clsDados().ExecutarComando("insert into " & vNomeEsquema & "tbemprestimositens (idemprestimo, codproduto, qtd, qtddevolvida) values (@p0, @p1, @p2, 0)",
                                            idemprestimo, codproduto, qtd)
    End Sub

    ''' <summary>Records what came back of the item and when.</summary>
    Public Sub Devolver()
        Call New clsDados().ExecutarComando("update " & vNomeEsquema & "tbemprestimositens set qtddevolvida=@p0, datadevolucao=@p1 where idemprestimoitem=@p2",
                                            qtddevolvida, datadevolucao, idemprestimoitem)
    End Sub

    Public Sub Excluir()
        Call New clsDados().ExecutarComando("delete from " & vNomeEsquema & "tbemprestimositens where idemprestimoitem=@p0", idemprestimoitem)
    End Sub

    ''' <summary>The products of loan pIdEmprestimo with their descriptions, for the screen's grid.</summary>
    Public Function PesquisarGrid(ByVal pIdEmprestimo As Integer) As DataSet
        Return New clsDados().RetornarDataSet("select i.*, p.descricao from " & vNomeEsquema & "tbemprestimositens i left join " & vNomeEsquema & "tbprodutos p " &
                                              "on i.codproduto = p.codproduto where i.idemprestimo=@p0 order by i.idemprestimoitem", pIdEmprestimo)
    End Function
End Class
