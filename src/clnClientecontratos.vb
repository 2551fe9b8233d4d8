''' <summary>
''' Contratos de manutenção dos clientes (tbclientecontratos): número, vigência e condição de pagamento.
''' </summary>
Public Class clnClientecontratos


    Public Function PesquisarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pLimite As Integer) As DataSet
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet("Select a.idclientecontrato, a.numerocontrato, b.nomerazao, a.datainicio, a.datafinal, a.codcliente " & _
            "From cat.tbclientecontratos a Left Join cat.tbclientes b On b.codcliente = a.codcliente " & _
            "Where " & Campo & " " & Parametro & " @p0 Order By a.idclientecontrato Desc Limit " & pLimite, clsDados.ValorDoLiteral(Valor))
    End Function

End Class
