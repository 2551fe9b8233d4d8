''' <summary>
''' Payment methods received in a product sale (tborcamentosfpg): one row per method (codformapgto),
''' with the amount received and the change; for a cheque, number, bank, authorization and due date.
''' </summary>
Public Class clnOrcamentosformaspg

    ''' <summary>
    ''' Together with mcodformapgto, the key of the row: Buscar, Editar, EditaCheque and Excluir all
    ''' find a row by the pair (idorcamento, codformapgto). Buscar loads only the first match, so
    ''' one row per method per quote is what the lookups rely on.
    ''' </summary>
    Private midorcamento As Integer
    Private mcodformapgto As Integer
    ''' <summary>
    ''' valor is the amount received in this method and troco is stored beside it; TotalPago sums
    ''' valor alone, so change is not subtracted there.
    ''' </summary>
    Private mvalor As Decimal
    Private mtroco As Decimal
    ''' <summary>
    ''' The cheque fields start as "" and mvencimentoch as Date's default value, and Gravar writes
    ''' them as they are, so a row for a method that is not a cheque gets these values.
    ''' </summary>
    Private mnumch As String = ""
    Private mbanco As String = ""
    Private mnumautorizacao As String = ""
    Private msupervisor As Integer
    Private mvencimentoch As Date
    ''' <summary>
    ''' Row count of the last Buscar, 0 when nothing matched; check it before reading the other
    ''' properties, because a miss leaves them unchanged.
    ''' </summary>
    Private mNumRegistros As Double

    Public Property idorcamento() As Integer
        Get
            Return midorcamento
        End Get
        Set(ByVal Value As Integer)
            midorcamento = Value
        End Set
    End Property

    Public Property codformapgto() As Integer
        Get
            Return mcodformapgto
        End Get
        Set(ByVal Value As Integer)
            mcodformapgto = Value
        End Set
    End Property

    Public Property valor() As Decimal
        Get
            Return mvalor
        End Get
        Set(ByVal Value As Decimal)
            mvalor = Value
        End Set
    End Property

    Public Property troco() As Decimal
        Get
            Return mtroco
        End Get
        Set(ByVal Value As Decimal)
            mtroco = Value
        End Set
    End Property

    Public Property numch() As String
        Get
            Return mnumch
        End Get
        Set(ByVal Value As String)
            mnumch = Value
        End Set
    End Property

    Public Property banco() As String
        Get
            Return mbanco
        End Get
        Set(ByVal Value As String)
            mbanco = Value
        End Set
    End Property

    Public Property numautorizacao() As String
        Get
            Return mnumautorizacao
        End Get
        Set(ByVal Value As String)
            mnumautorizacao = Value
        End Set
    End Property

    Public Property supervisor() As Integer
        Get
            Return msupervisor
        End Get
        Set(ByVal Value As Integer)
            msupervisor = Value
        End Set
    End Property

    Public Property vencimentoch() As Date
        Get
            Return mvencimentoch
        End Get
        Set(ByVal Value As Date)
            mvencimentoch = Value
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

    ''' <summary>
    ''' Copies one result row into the fields. A DBNull column is skipped, so that field keeps
    ''' whatever it held before: its initial value, or one from an earlier load of the same object.
    ''' Each assignment converts the column value implicitly to the field's type.
    ''' </summary>
    Private Sub CarregarLinha(ByVal Linha As DataRow)
        If Not IsDBNull(Linha("idorcamento")) Then midorcamento = Linha("idorcamento")
        If Not IsDBNull(Linha("codformapgto")) Then mcodformapgto = Linha("codformapgto")
        If Not IsDBNull(Linha("valor")) Then mvalor = Linha("valor")
        If Not IsDBNull(Linha("troco")) Then mtroco = Linha("troco")
        If Not IsDBNull(Linha("numch")) Then mnumch = Linha("numch")
        If Not IsDBNull(Linha("banco")) Then mbanco = Linha("banco")
        If Not IsDBNull(Linha("numautorizacao")) Then mnumautorizacao = Linha("numautorizacao")
        If Not IsDBNull(Linha("supervisor")) Then msupervisor = Linha("supervisor")
        If Not IsDBNull(Linha("vencimentoch")) Then mvencimentoch = Linha("vencimentoch")
    End Sub

    Public Sub Gravar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Insert Into cat.tborcamentosfpg (")
        Sql.Append("idorcamento, codformapgto, valor, troco, numch, banco, ")
        Sql.Append("numautorizacao, supervisor, vencimentoch")
        Sql.Append(") Values (")
        Sql.Append("@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8")
        Sql.Append(")")
        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString, _
            midorcamento, mcodformapgto, mvalor, mtroco, mnumch, mbanco, _
            mnumautorizacao, msupervisor, mvencimentoch)
    End Sub

    Public Sub Buscar(ByVal pIdOrcamento As Integer, ByVal pCodFormaPgto As Integer)
        Dim Dados As New clsDados
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tborcamentosfpg Where idorcamento = @p0 And codformapgto = @p1", pIdOrcamento, pCodFormaPgto)
        NumRegistros = ds.Tables(0).Rows.Count
        ' Only the first matching row is loaded; with none, the fields are left as they were.
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

    ''' <summary>A cheque writes the same columns as Gravar.</summary>
    Public Sub GravarCheque()
        Gravar()
    End Sub

    Public Sub Editar(ByVal pIdOrcamento As Integer, ByVal pCodFormaPgto As Integer)
        Dim Dados As New clsDados
        ' pCodFormaPgto selects the existing row and mcodformapgto is its new code, so a payment
        ' can move to another method: with pCodFormaPgto 1 and codformapgto 2, row (quote, 1)
        ' becomes (quote, 2). Cheque columns are left untouched.
        Dados.ExecutarComando("Update cat.tborcamentosfpg Set codformapgto = @p0, valor = @p1, troco = @p2 Where idorcamento = @p3 And codformapgto = @p4", mcodformapgto, mvalor, mtroco, pIdOrcamento, pCodFormaPgto)
    End Sub

    ''' <summary>Writes the cheque's data and the amount in payment method pCodFormaPgto of quote idorcamento.</summary>
    Public Sub EditaCheque(ByVal pCodFormaPgto As Integer)
        Dim Dados As New clsDados
        ' The quote comes from the idorcamento field but the method comes from the parameter, and
        ' codformapgto itself is not changed; set idorcamento before calling.
        Dados.ExecutarComando("Update cat.tborcamentosfpg Set valor = @p0, troco = @p1, numch = @p2, banco = @p3, numautorizacao = @p4, " & _
            "supervisor = @p5, vencimentoch = @p6 Where idorcamento = @p7 And codformapgto = @p8", mvalor, mtroco, mnumch, mbanco, mnumautorizacao, msupervisor, mvencimentoch, midorcamento, pCodFormaPgto)
    End Sub

    ''' <summary>Deletes payment method pCodFormaPgto of the quote; with 0, all the quote's methods.</summary>
    Public Sub Excluir(ByVal pIdOrcamento As Integer, ByVal pCodFormaPgto As Integer)
        Dim Dados As New clsDados
        ' When @p1 is 0 the first test is true for every row, so the method filter drops out:
        ' Excluir(7, 0) deletes all of quote 7's rows, Excluir(7, 3) only those with code 3.
        Dados.ExecutarComando("Delete From cat.tborcamentosfpg Where idorcamento = @p0 And (@p1 = 0 Or codformapgto = @p1)", pIdOrcamento, pCodFormaPgto)
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim Dados As New clsDados
        ' Campo and Parametro go into the SQL text as written and only Valor travels as @p0: Campo
        ' "tborcamentosfpg.idorcamento" with Parametro "=" gives "Where
        ' tborcamentosfpg.idorcamento = @p0". The left join keeps rows whose method has no match
        ' in tbformaefetivapg, with descricao null.
        Return Dados.RetornarDataSet("Select tbformaefetivapg.descricao, tborcamentosfpg.* From cat.tborcamentosfpg tborcamentosfpg " & _
            "Left Join cat.tbformaefetivapg tbformaefetivapg On tbformaefetivapg.idformaefetivapg = tborcamentosfpg.codformapgto " & _
            "Where " & Campo & " " & Parametro & " @p0 Order By tborcamentosfpg.idorcamentosfpg", clsDados.ValorDoLiteral(Valor))
    End Function

    Public Function TotalPago(ByVal pIdOrcamento As Integer) As Decimal
        Dim Dados As New clsDados
        ' sum over no rows is null and coalesce turns it into 0; the aggregate always returns one
        ' row, which is why Rows(0) is read without a check. Payments of 50.00 and 30.50 give
        ' 80.50.
        Dim ds As DataSet = Dados.RetornarDataSet("Select coalesce(sum(valor), 0) as total From cat.tborcamentosfpg Where idorcamento = @p0", pIdOrcamento)
        Return CDec(ds.Tables(0).Rows(0)("total"))
    End Function

End Class
