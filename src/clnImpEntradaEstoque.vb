''' <summary>
''' Data for the report of product entries into stock: the detail sheet of one entry and the list of the entries of a period.
''' </summary>
Public Class clnImpEntradaEstoque


    ''' <summary>
    ''' The products of the entries with the entry's and the supplier's data; filter Campo Parametro Valor (when Campo is given)
    ''' and, with the dates, the period of the document date; pOrdemProduto orders by the product's description.
    ''' </summary>
    Private Function Consulta(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pOrdemProduto As Boolean) As DataSet
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Select tbentradaestoque.identradaestoque, tbentradaestoque.numdocumento, tbentradaestoque.datadocumento, tbentradaestoque.valortotal, ")
        Sql.Append("tbentradaestoque.valorfrete, tbentradaestoque.qtditens, tbfornecedores.nomerazao, tbfornecedores.cnpj, tbfornecedores.cpf, ")
        Sql.Append("tbentradaestoqueprodutos.codproduto, tbentradaestoqueprodutos.descricao, tbentradaestoqueprodutos.codprodfornecedor, tbunidades.sigla, ")
        Sql.Append("tbentradaestoqueprodutos.qtd, tbentradaestoqueprodutos.unitario, tbentradaestoqueprodutos.desconto, tbentradaestoqueprodutos.total ")
        Sql.Append("From cat.tbentradaestoque tbentradaestoque ")
        Sql.Append("Inner Join cat.tbentradaestoqueprodutos tbentradaestoqueprodutos On tbentradaestoqueprodutos.identradaestoque = tbentradaestoque.identradaestoque ")
        Sql.Append("Left Join cat.tbfornecedores tbfornecedores On tbfornecedores.codfornecedor = tbentradaestoque.codfornecedor ")
        Sql.Append("Left Join cat.tbunidades tbunidades On tbunidades.codunidade = tbentradaestoqueprodutos.undcompra Where 1 = 1")
        If Campo <> "" Then Sql.Append(" And " & Campo & " " & Parametro & " @p0")
        Dim Inicio As Object = DBNull.Value, Fim As Object = DBNull.Value
        If IsDate(pDataInicial) And IsDate(pDataFinal) Then
            Sql.Append(" And tbentradaestoque.datadocumento Between @p1 And @p2")
            Inicio = CDate(pDataInicial).Date
            Fim = CDate(pDataFinal).Date
        End If
        If pOrdemProduto Then
            Sql.Append(" Order By tbentradaestoqueprodutos.descricao, tbentradaestoque.datadocumento")
        Else
            Sql.Append(" Order By tbentradaestoque.datadocumento, tbentradaestoque.identradaestoque, tbentradaestoqueprodutos.identradaestoqueprodutos")
        End If
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet(Sql.ToString, clsDados.ValorDoLiteral(Valor), Inicio, Fim)
    End Function

    Public Function PesquisarRPTEntradaEstoque(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pOrdemProduto As Boolean) As DataSet
        Return Consulta(Campo, Parametro, Valor, pDataInicial, pDataFinal, pOrdemProduto)
    End Function

    Public Function PesquisarRPTEntradaEstoqueRel(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pOrdemProduto As Boolean) As DataSet
        Return Consulta(Campo, Parametro, Valor, pDataInicial, pDataFinal, pOrdemProduto)
    End Function

End Class
