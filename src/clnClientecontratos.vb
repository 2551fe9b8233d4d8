''' <summary>
''' The clients' maintenance contracts (tbclientecontratos): number, validity period and payment terms.
''' </summary>
Public Class clnClientecontratos

    ''' <summary>
    ''' idclientecontrato is the key that Editar and Excluir match in their Where clause; Buscar
    ''' fills it from the row it finds, and Gravar does not set it.
    ''' </summary>
    Public Property idclientecontrato As Integer
    Public Property numerocontrato As String = ""
    Public Property codcliente As Integer
    Public Property datainicio As Date
    Public Property datafinal As Date
    Public Property codcondicoespgto As Integer
    ''' <summary>
    ''' NumRegistros holds the row count of the last Buscar; callers test it for zero to know
    ''' whether a contract was loaded.
    ''' </summary>
    Public Property NumRegistros As Integer

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        ' Campo is joined into the SQL text as a column name, and only the value travels as
        ' parameter @p0. Unlike the other Buscar methods here, the value is sent without
        ' clsDados.ValorDoLiteral.
        Dim ds As DataSet = New clsDados().RetornarDataSet("Select * From cat.tbclientecontratos Where " & Campo & " = @p0", ValorAProcurar)
        NumRegistros = ds.Tables(0).Rows.Count
        ' When nothing matches, Buscar returns before touching any property, so the object keeps
        ' whatever values it already held.
        If NumRegistros = 0 Then Exit Sub
        Dim r As DataRow = ds.Tables(0).Rows(0)
        idclientecontrato = r("idclientecontrato")
        numerocontrato = r("numerocontrato").ToString
        codcliente = r("codcliente")
        ' A null date is skipped, so the property keeps its earlier value; on a new object that is
        ' the default Date.
        If Not IsDBNull(r("datainicio")) Then datainicio = r("datainicio")
        If Not IsDBNull(r("datafinal")) Then datafinal = r("datafinal")
        ' When several rows match, only the first is read.
        codcondicoespgto = r("codcondicoespgto")
    End Sub

    ''' <summary>Writes the contract and returns its code.</summary>
    Public Function Gravar() As Integer
        Dim Dados As New clsDados
        Dados.ExecutarComando("Insert Into cat.tbclientecontratos (numerocontrato, codcliente, datainicio, datafinal, codcondicoespgto) Values (@p0, @p1, @p2, @p3, @p4)",
                              numerocontrato, codcliente, datainicio, datafinal, codcondicoespgto)
        ' The returned code comes from a second query: the largest idclientecontrato in the table
        ' once the insert has run.
        Return Dados.RetornarNumero("Select max(idclientecontrato) From cat.tbclientecontratos")
    End Function

    Public Sub Editar()
        Call New clsDados().ExecutarComando("Update cat.tbclientecontratos Set numerocontrato = @p0, codcliente = @p1, datainicio = @p2, datafinal = @p3, codcondicoespgto = @p4 " &
                                            "Where idclientecontrato = @p5", numerocontrato, codcliente, datainicio, datafinal, codcondicoespgto, idclientecontrato)
    End Sub

    ''' <summary>Removes the contract with its items.</summary>
    Public Sub Excluir()
        ' Both deletes run in one command, items first, so the contract's item rows in
        ' tbclientecontratoitens go with it.
        Call New clsDados().ExecutarComando("Delete From cat.tbclientecontratoitens Where idclientecontrato = @p0; Delete From cat.tbclientecontratos Where idclientecontrato = @p0", idclientecontrato)
    End Sub

    Public Function PesquisarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pLimite As Integer) As DataSet
        Dim Dados As New clsDados
        ' Results are newest first, and pLimite is appended to Limit as text. For example, Campo
        ' "b.nomerazao" with Parametro "Like" searches by client name through the left join; a
        ' contract without a client row still appears, with nomerazao null.
        Return Dados.RetornarDataSet("Select a.idclientecontrato, a.numerocontrato, b.nomerazao, a.datainicio, a.datafinal, a.codcliente " & _
            "From cat.tbclientecontratos a Left Join cat.tbclientes b On b.codcliente = a.codcliente " & _
            "Where " & Campo & " " & Parametro & " @p0 Order By a.idclientecontrato Desc Limit " & pLimite, clsDados.ValorDoLiteral(Valor))
    End Function

End Class
