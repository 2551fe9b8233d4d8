''' <summary>
''' Data for the report of products sold and profit made in a period, overall or for one client, salesperson, product,
''' department or group.
''' </summary>
Public Class clnImpOrcamentoProd


    ''' <summary>
    ''' The items of the period's sales (tipooperacao 2) with the cost and profit of each item. pSelecao filters by the name of the
    ''' client (pTipo C), salesperson (V), product (P), department (D) or group (G); empty or TODOS, all sales.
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
