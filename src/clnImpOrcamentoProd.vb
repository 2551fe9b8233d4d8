''' <summary>
''' Dados do relatório de produtos vendidos e lucro obtido num período, geral ou de um cliente, vendedor, produto,
''' departamento ou grupo.
''' </summary>
Public Class clnImpOrcamentoProd


    ''' <summary>
    ''' Os itens das vendas (tipooperacao 2) do período com o custo e o lucro de cada item. pSelecao filtra pelo nome do
    ''' cliente (pTipo C), vendedor (V), produto (P), departamento (D) ou grupo (G); vazio ou TODOS, todas as vendas.
    ''' </summary>
    Public Function PesquisarRPTLucro(ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pSelecao As String, ByVal pTipo As String) As DataSet
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Select o.idorcamento, o.dataorcamento, c.nomerazao as cliente, u.nome as vendedor, d.descricao as departamento, g.descricao as grupo, ")
        Sql.Append("i.codproduto, p.descricao, i.qtd, i.unitario, i.desconto, i.precocusto, (i.qtd * (i.unitario - i.desconto)) as total, ")
        Sql.Append("(i.qtd * i.precocusto) as custo, (i.qtd * (i.unitario - i.desconto - i.precocusto)) as lucro ")
        Sql.Append("From cat.tborcamentositens i Inner Join cat.tborcamentos o On o.idorcamento = i.idorcamento ")
        Sql.Append("Left Join cat.tbprodutos p On p.codproduto = i.codproduto Left Join cat.tbclientes c On c.codcliente = o.codcliente ")
        Sql.Append("Left Join cat.tbusuario u On u.codusuario = o.codvendedor Left Join cat.tbdepartamento d On d.coddepartamento = p.coddepartamento ")
        Sql.Append("Left Join cat.tbgrupoproduto g On g.codgrupoproduto = p.codgrupoproduto ")
        Sql.Append("Where o.tipooperacao = 2 And o.dataorcamento Between @p0 And @p1")
        If pSelecao.Trim <> "" And pSelecao.Trim <> "TODOS" Then
            Select Case pTipo
                Case "C" : Sql.Append(" And c.nomerazao = @p2")
                Case "V" : Sql.Append(" And u.nome = @p2")
                Case "P" : Sql.Append(" And p.descricao = @p2")
                Case "D" : Sql.Append(" And d.descricao = @p2")
                Case "G" : Sql.Append(" And g.descricao = @p2")
            End Select
        End If
        Sql.Append(" Order By o.dataorcamento, o.idorcamento, i.item")
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet(Sql.ToString, CDate(pDataInicial).Date, CDate(pDataFinal).Date, pSelecao.Trim)
    End Function

End Class
