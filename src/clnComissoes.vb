''' <summary>
''' The professionals' commissions (tbcomissoes, from sql/modulos.sql, written by the global module) on sales (idorcamento),
''' service orders (idos) and calls (idchamado), with the document and posting dates and the payment (acerto).
''' </summary>
Public Class clnComissoes


    ''' <summary>
    ''' The commissions of professionals pCodInicial to pCodFinal (only pCodInicial when pCodFinal is not a number) in the period,
    ''' by document date (pDataDoc 0) or posting date (1); without pVerTodos, only those not yet paid.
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
