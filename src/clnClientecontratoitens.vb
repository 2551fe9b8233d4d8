''' <summary>
''' Equipamentos cobertos pelos contratos dos clientes (tbclientecontratoitens).
''' </summary>
Public Class clnClientecontratoitens


    ''' <summary>Os itens (a) com o contrato (b), o cliente (d) e a descrição do tipo de equipamento (c).</summary>
    Private Function Consulta(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal pLimite As Integer) As DataSet
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Select a.idclientecontratoitem, a.idclientecontrato, a.codtipoequipamento, c.descricao as tipoequipamento, a.descfabricante, a.descmarca, a.cor, ")
        Sql.Append("a.imei, a.placa, a.operadora, a.nrserie, a.tensao, a.codfabricante, a.codmarcamodelo, a.nrpatrimonio, a.hodometro, a.horimetro, ")
        Sql.Append("a.estadoconservacao, a.localizacao, a.ultimapreventiva, a.proximapreventiva, b.numerocontrato, b.datainicio, b.datafinal, b.codcliente, d.nomerazao ")
        Sql.Append("From cat.tbclientecontratoitens a Inner Join cat.tbclientecontratos b On b.idclientecontrato = a.idclientecontrato ")
        Sql.Append("Left Join cat.tbtipoequipamento c On c.codtipoequipamento = a.codtipoequipamento Left Join cat.tbclientes d On d.codcliente = b.codcliente ")
        Sql.Append("Where " & Campo & " " & Parametro & " @p0 Order By a.idclientecontrato, a.idclientecontratoitem")
        If pLimite > 0 Then Sql.Append(" Limit " & pLimite)
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet(Sql.ToString, clsDados.ValorDoLiteral(Valor))
    End Function

    Public Function PesquisarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pLimite As Integer) As DataSet
        Return Consulta(Campo, Parametro, Valor, pLimite)
    End Function

    Public Function PesquisarRpt(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Return Consulta(Campo, Parametro, Valor, 0)
    End Function

End Class
