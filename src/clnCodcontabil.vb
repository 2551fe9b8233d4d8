''' <summary>
''' Accounting codes (ledger accounts) (tbcodcontabil) that classify the receivables and payables and the cash register movements.
''' </summary>
Public Class clnCodcontabil

    Private mcodcontabil As Integer
    Private mdescricao As String = ""
    Private mtipo As String = ""
    ''' <summary>
    ''' NumRegistros holds the row count of the last Buscar in a Double; zero means no account was
    ''' found.
    ''' </summary>
    Private mNumRegistros As Double

    Public Property codcontabil() As Integer
        Get
            Return mcodcontabil
        End Get
        Set(ByVal Value As Integer)
            mcodcontabil = Value
        End Set
    End Property

    Public Property descricao() As String
        Get
            Return mdescricao
        End Get
        Set(ByVal Value As String)
            mdescricao = Value
        End Set
    End Property

    ' C: credit (accounts receivable); D: debit (accounts payable).
    Public Property tipo() As String
        Get
            Return mtipo
        End Get
        Set(ByVal Value As String)
            mtipo = Value
        End Set
    End Property

    Public Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal Value As Double)
            mNumRegistros = Value
        End Set
    End Property

    ' The account is for withdrawals (money taken out of the cash register).
    Public Property retirada As Boolean

    ''' <summary>
    ''' Each column is copied only when it is not null, so a null leaves the field as it was: 0, ""
    ''' or False on a new object, or the value from an earlier Buscar on a reused one.
    ''' </summary>
    Private Sub CarregarLinha(ByVal Linha As DataRow)
        If Not IsDBNull(Linha("codcontabil")) Then mcodcontabil = Linha("codcontabil")
        If Not IsDBNull(Linha("descricao")) Then mdescricao = Linha("descricao")
        If Not IsDBNull(Linha("retirada")) Then retirada = Linha("retirada")
        If Not IsDBNull(Linha("tipo")) Then mtipo = Linha("tipo")
    End Sub

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim Dados As New clsDados
        ' Campo goes into the SQL text as a column name. The searched value is converted by
        ' clsDados.ValorDoLiteral and sent as @p0.
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tbcodcontabil Where " & Campo & " = @p0", clsDados.ValorDoLiteral(ValorAProcurar))
        NumRegistros = ds.Tables(0).Rows.Count
        ' Only the first matching row is loaded, and with no match the fields keep their values.
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

    Public Sub Gravar()
        Dim Dados As New clsDados
        ' codcontabil is left out of the insert, so the table assigns it; Gravar does not read the
        ' new code back into mcodcontabil.
        Dados.ExecutarComando("Insert Into cat.tbcodcontabil (descricao, retirada, tipo) Values (@p0, @p1, @p2)", mdescricao, retirada, mtipo)
    End Sub

    Public Sub Editar()
        Dim Dados As New clsDados
        ' The key is the last argument, @p3, after the three values in the same order as Gravar.
        Dados.ExecutarComando("Update cat.tbcodcontabil Set descricao = @p0, retirada = @p1, tipo = @p2 Where codcontabil = @p3", mdescricao, retirada, mtipo, mcodcontabil)
    End Sub

    Public Sub Excluir()
        Dim Dados As New clsDados
        Dados.ExecutarComando("Delete From cat.tbcodcontabil Where codcontabil = @p0", mcodcontabil)
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim Dados As New clsDados
        ' Returns only the code and description, ordered by code, as a list to pick an account
        ' from.
        Return Dados.RetornarDataSet("Select codcontabil, descricao From cat.tbcodcontabil Where " & Campo & " " & Parametro & " @p0 Order By codcontabil", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
