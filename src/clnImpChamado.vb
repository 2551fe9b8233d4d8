''' <summary>
''' Data for the report of the technical service calls of a period.
''' </summary>
Public Class clnImpChamado


    ''' <summary>The calls of the period (by call date) with the client and the technician; filter Campo Parametro Valor when Campo is given.</summary>
    Public Function PesquisarRPTChamadosPeriodo(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal pDataInicial As String, ByVal pDataFinal As String) As DataSet
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Select tbchamados.*, tbclientes.nomerazao, tbclientes.telefonecelular, tbusuario.nome as tecnico ")
        Sql.Append("From cat.tbchamados tbchamados Left Join cat.tbclientes tbclientes On tbclientes.codcliente = tbchamados.codcliente ")
        Sql.Append("Left Join cat.tbusuario tbusuario On tbusuario.codusuario = tbchamados.codtecnico ")
        Sql.Append("Where tbchamados.data Between @p1 And @p2")
        If Campo <> "" Then Sql.Append(" And " & Campo & " " & Parametro & " @p0")
        Sql.Append(" Order By tbchamados.data, tbchamados.horario, tbchamados.idchamado")
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet(Sql.ToString, clsDados.ValorDoLiteral(Valor), CDate(pDataInicial).Date, CDate(pDataFinal).Date)
    End Function

End Class
