''' <summary>
''' Payment methods of the advance payments received on a service order (tbosadiantamentosfpg): one row per method (codformapgto),
''' with the amount received and the change; for a cheque, number, bank, authorization and due date.
''' </summary>
Public Class clnOsadiantamentosfpg

    ''' <summary>
    ''' Key of the service order these payment rows belong to. Together with mcodformapgto, it is
    ''' what Buscar, Editar and Excluir match on.
    ''' </summary>
    Private midos As Integer
    Private mcodformapgto As Integer
    Private mvalor As Decimal
    Private mtroco As Decimal
    ''' <summary>
    ''' The cheque fields start as empty strings. A row that is not a cheque therefore passes "" to
    ''' Gravar, and CarregarLinha keeps "" when the column is NULL.
    ''' </summary>
    Private mnumch As String = ""
    Private mbanco As String = ""
    Private mnumautorizacao As String = ""
    Private msupervisor As Integer
    ''' <summary>
    ''' If never set or loaded, this holds Date's default value, and that is what Gravar passes for
    ''' vencimentoch.
    ''' </summary>
    Private mvencimentoch As Date
    ''' <summary>
    ''' Row count of the last Buscar or BuscarCheque. At 0 nothing was loaded, and the fields still
    ''' hold whatever they had before.
    ''' </summary>
    Private mNumRegistros As Double

    Public Property idos() As Integer
        Get
            Return midos
        End Get
        Set(ByVal Value As Integer)
            midos = Value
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
    ''' Copies one row into the fields, and a NULL column leaves its field unchanged. For example, a
    ''' row with banco NULL keeps mbanco at "" or at the bank of a row loaded earlier into the same
    ''' object.
    ''' </summary>
    Private Sub CarregarLinha(ByVal Linha As DataRow)
        If Not IsDBNull(Linha("idos")) Then midos = Linha("idos")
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
        Sql.Append("Insert Into cat.tbosadiantamentosfpg (")
        Sql.Append("idos, codformapgto, valor, troco, numch, banco, ")
        Sql.Append("numautorizacao, supervisor, vencimentoch")
        Sql.Append(") Values (")
        ' The placeholders follow the column list one to one, and the values below must come in
        ' that same order: @p0 is midos and @p8 is mvencimentoch.
        Sql.Append("@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8")
        Sql.Append(")")
        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString, _
            midos, mcodformapgto, mvalor, mtroco, mnumch, mbanco, _
            mnumautorizacao, msupervisor, mvencimentoch)
    End Sub

    Public Sub Buscar(ByVal pIdOs As Integer, ByVal pCodFormaPgto As Integer)
        Dim Dados As New clsDados
        ' Only the first matching row is loaded. If the order has two rows with the same
        ' codformapgto, the second is not seen here.
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tbosadiantamentosfpg Where idos = @p0 And codformapgto = @p1", pIdOs, pCodFormaPgto)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

    ''' <summary>Finds cheque pNumch of bank pBanco received in payment method pCodFormaPgto of the service order.</summary>
    Public Sub BuscarCheque(ByVal pIdOs As Integer, ByVal pCodFormaPgto As Integer, ByVal pBanco As String, ByVal pNumch As String)
        Dim Dados As New clsDados
        ' The values go in placeholder order, not signature order. pNumch is @p2 (numch) and
        ' pBanco is @p3 (banco), although the method takes the bank first.
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tbosadiantamentosfpg Where idos = @p0 And codformapgto = @p1 And numch = @p2 And banco = @p3", pIdOs, pCodFormaPgto, pNumch, pBanco)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

    ''' <summary>A cheque writes the same columns as Gravar.</summary>
    Public Sub GravarCheque()
        Gravar()
    End Sub

    Public Sub Editar(ByVal pIdOs As Integer, ByVal pCodFormaPgto As Integer)
        Dim Dados As New clsDados
        ' The Where uses the old key pCodFormaPgto while Set writes mcodformapgto, so a row can
        ' move to another method. With pCodFormaPgto 2 and mcodformapgto 5, the order's method-2
        ' rows become method 5. The cheque fields are not touched.
        Dados.ExecutarComando("Update cat.tbosadiantamentosfpg Set codformapgto = @p0, valor = @p1, troco = @p2 Where idos = @p3 And codformapgto = @p4", mcodformapgto, mvalor, mtroco, pIdOs, pCodFormaPgto)
    End Sub

    ''' <summary>Writes the amount, authorization and due date of cheque pNumch of bank pBanco.</summary>
    Public Sub EditaCheque(ByVal pIdOs As Integer, ByVal pCodFormaPgto As Integer, ByVal pBanco As String, ByVal pNumch As String)
        Dim Dados As New clsDados
        ' numch, banco and codformapgto only select the row and are not changed here. In this
        ' class, changing a cheque's number or bank means Excluir and then Gravar.
        Dados.ExecutarComando("Update cat.tbosadiantamentosfpg Set valor = @p0, troco = @p1, numautorizacao = @p2, supervisor = @p3, " & _
            "vencimentoch = @p4 Where idos = @p5 And codformapgto = @p6 And numch = @p7 And banco = @p8", mvalor, mtroco, mnumautorizacao, msupervisor, mvencimentoch, pIdOs, pCodFormaPgto, pNumch, pBanco)
    End Sub

    ''' <summary>Deletes payment method pCodFormaPgto of the service order's advance payment; with 0, all of them.</summary>
    Public Sub Excluir(ByVal pIdOs As Integer, ByVal pCodFormaPgto As Integer)
        Dim Dados As New clsDados
        ' The same @p1 is tested twice. When it is 0, the first test is true for every row of the
        ' order; otherwise only codformapgto = @p1 can match.
        Dados.ExecutarComando("Delete From cat.tbosadiantamentosfpg Where idos = @p0 And (@p1 = 0 Or codformapgto = @p1)", pIdOs, pCodFormaPgto)
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim Dados As New clsDados
        ' Campo and Parametro go into the SQL text as a column and an operator, for example
        ' "tbosadiantamentosfpg.idos" and "=". Valor is bound as @p0 after
        ' clsDados.ValorDoLiteral. The left join keeps rows whose method has no tbformaefetivapg
        ' entry, with descricao NULL.
        Return Dados.RetornarDataSet("Select tbformaefetivapg.descricao, tbosadiantamentosfpg.* From cat.tbosadiantamentosfpg tbosadiantamentosfpg " & _
            "Left Join cat.tbformaefetivapg tbformaefetivapg On tbformaefetivapg.idformaefetivapg = tbosadiantamentosfpg.codformapgto " & _
            "Where " & Campo & " " & Parametro & " @p0 Order By tbosadiantamentosfpg.idosadiantamentosfpg", clsDados.ValorDoLiteral(Valor))
    End Function

    Public Function TotalPago(ByVal pIdOs As Integer) As Decimal
        Dim Dados As New clsDados
        ' coalesce turns the NULL sum of an order with no rows into 0, so CDec gets a number.
        ' troco is not subtracted: rows of 50 and 30 give 80 whatever their change.
        Dim ds As DataSet = Dados.RetornarDataSet("Select coalesce(sum(valor), 0) as total From cat.tbosadiantamentosfpg Where idos = @p0", pIdOs)
        Return CDec(ds.Tables(0).Rows(0)("total"))
    End Function

End Class
