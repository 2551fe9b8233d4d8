''' <summary>
''' Comissões dos profissionais (tbcomissoes, de sql/modulos.sql, que o módulo global grava) sobre vendas (idorcamento),
''' O.S. (idos) e chamados (idchamado), com as datas do documento e do lançamento e o pagamento (acerto).
''' </summary>
Public Class clnComissoes


    ''' <summary>
    ''' As comissões dos profissionais pCodInicial a pCodFinal (só pCodInicial quando pCodFinal não é número) no período,
    ''' pela data do documento (pDataDoc 0) ou do lançamento (1); sem pVerTodos, só as ainda não pagas.
    ''' </summary>
    Public Function PesquisarRDLC(ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pCodInicial As String, ByVal pCodFinal As String, ByVal pVerTodos As Boolean, ByVal pDataDoc As Integer) As DataSet
        Dim CampoData As String = IIf(pDataDoc = 0, "a.datadoc", "a.datalancamento")
        If Not IsNumeric(pCodFinal) Then pCodFinal = pCodInicial
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Select a.*, b.nome From cat.tbcomissoes a Left Join cat.tbusuario b On b.codusuario = a.idprofissional ")
        Sql.Append("Where " & CampoData & " Between @p0 And @p1")
        If IsNumeric(pCodInicial) Then Sql.Append(" And a.idprofissional Between @p2 And @p3")
        If Not pVerTodos Then Sql.Append(" And a.pago = 0")
        Sql.Append(" Order By b.nome, " & CampoData & ", a.idcomissao")
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet(Sql.ToString, CDate(pDataInicial).Date, CDate(pDataFinal).Date, Val(pCodInicial), Val(pCodFinal))
    End Function

End Class
