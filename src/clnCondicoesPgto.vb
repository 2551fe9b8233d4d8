''' <summary>
''' Payment terms (tbcondicoespgto): maximum term and minimum amount, installments (number, interval, due date of the
''' first, fixed day of the month, down payment), surcharges and discounts on parts and labor, and the ledger account.
''' </summary>
Public Class clnCondicoesPgto

    Private mcodcondicoespgto As Integer
    Private mdescricao As String = ""
    ''' <summary>
    ''' The term and installment settings are stored, loaded and written as whole numbers; nothing
    ''' in this class calculates with them.
    ''' </summary>
    Private mprazomaximo As Integer
    Private mvalorminimo As Decimal
    Private mqtdparcelas As Integer
    Private mintervaloparcelas As Integer
    Private mvenctoparcela1 As Integer
    Private mdiafixomes As Integer
    ''' <summary>
    ''' mentrada is a yes/no flag written to and read from the entrada column as it stands.
    ''' </summary>
    Private mentrada As Boolean
    ''' <summary>
    ''' The surcharges and discounts for parts and for labor are Decimal values written as they
    ''' stand; this class does not apply them to any amount.
    ''' </summary>
    Private macrescimopecas As Decimal
    Private mdescontopecas As Decimal
    Private macrescimomaodeobra As Decimal
    Private mdescontomaodeobra As Decimal
    ''' <summary>
    ''' mcodcontabil links the terms to a tbcodcontabil row, whose description PesquisarRPT returns
    ''' as contabil.
    ''' </summary>
    Private mcodcontabil As Integer
    ''' <summary>
    ''' NumRegistros is the row count of the last Buscar, kept as a Double; zero means no terms were
    ''' found.
    ''' </summary>
    Private mNumRegistros As Double

    Public Property codcondicoespgto() As Integer
        Get
            Return mcodcondicoespgto
        End Get
        Set(ByVal Value As Integer)
            mcodcondicoespgto = Value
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

    Public Property prazomaximo() As Integer
        Get
            Return mprazomaximo
        End Get
        Set(ByVal Value As Integer)
            mprazomaximo = Value
        End Set
    End Property

    Public Property valorminimo() As Decimal
        Get
            Return mvalorminimo
        End Get
        Set(ByVal Value As Decimal)
            mvalorminimo = Value
        End Set
    End Property

    Public Property qtdparcelas() As Integer
        Get
            Return mqtdparcelas
        End Get
        Set(ByVal Value As Integer)
            mqtdparcelas = Value
        End Set
    End Property

    Public Property intervaloparcelas() As Integer
        Get
            Return mintervaloparcelas
        End Get
        Set(ByVal Value As Integer)
            mintervaloparcelas = Value
        End Set
    End Property

    Public Property venctoparcela1() As Integer
        Get
            Return mvenctoparcela1
        End Get
        Set(ByVal Value As Integer)
            mvenctoparcela1 = Value
        End Set
    End Property

    Public Property diafixomes() As Integer
        Get
            Return mdiafixomes
        End Get
        Set(ByVal Value As Integer)
            mdiafixomes = Value
        End Set
    End Property

    Public Property entrada() As Boolean
        Get
            Return mentrada
        End Get
        Set(ByVal Value As Boolean)
            mentrada = Value
        End Set
    End Property

    Public Property acrescimopecas() As Decimal
        Get
            Return macrescimopecas
        End Get
        Set(ByVal Value As Decimal)
            macrescimopecas = Value
        End Set
    End Property

    Public Property descontopecas() As Decimal
        Get
            Return mdescontopecas
        End Get
        Set(ByVal Value As Decimal)
            mdescontopecas = Value
        End Set
    End Property

    Public Property acrescimomaodeobra() As Decimal
        Get
            Return macrescimomaodeobra
        End Get
        Set(ByVal Value As Decimal)
            macrescimomaodeobra = Value
        End Set
    End Property

    Public Property descontomaodeobra() As Decimal
        Get
            Return mdescontomaodeobra
        End Get
        Set(ByVal Value As Decimal)
            mdescontomaodeobra = Value
        End Set
    End Property

    Public Property codcontabil() As Integer
        Get
            Return mcodcontabil
        End Get
        Set(ByVal Value As Integer)
            mcodcontabil = Value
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
    ''' Each column is copied only when it is not null, so a null leaves the field as it was. That
    ''' is 0, False or "" on a new object, or the value from an earlier Buscar when the same object
    ''' is reused for another search.
    ''' </summary>
    Private Sub CarregarLinha(ByVal Linha As DataRow)
        If Not IsDBNull(Linha("codcondicoespgto")) Then mcodcondicoespgto = Linha("codcondicoespgto")
        If Not IsDBNull(Linha("descricao")) Then mdescricao = Linha("descricao")
        If Not IsDBNull(Linha("prazomaximo")) Then mprazomaximo = Linha("prazomaximo")
        If Not IsDBNull(Linha("valorminimo")) Then mvalorminimo = Linha("valorminimo")
        If Not IsDBNull(Linha("qtdparcelas")) Then mqtdparcelas = Linha("qtdparcelas")
        If Not IsDBNull(Linha("intervaloparcelas")) Then mintervaloparcelas = Linha("intervaloparcelas")
        If Not IsDBNull(Linha("venctoparcela1")) Then mvenctoparcela1 = Linha("venctoparcela1")
        If Not IsDBNull(Linha("diafixomes")) Then mdiafixomes = Linha("diafixomes")
        ' The column value is converted to Boolean on assignment, so a numeric flag column gives
        ' False for 0 and True for any other number.
        If Not IsDBNull(Linha("entrada")) Then mentrada = Linha("entrada")
        If Not IsDBNull(Linha("acrescimopecas")) Then macrescimopecas = Linha("acrescimopecas")
        If Not IsDBNull(Linha("descontopecas")) Then mdescontopecas = Linha("descontopecas")
        If Not IsDBNull(Linha("acrescimomaodeobra")) Then macrescimomaodeobra = Linha("acrescimomaodeobra")
        If Not IsDBNull(Linha("descontomaodeobra")) Then mdescontomaodeobra = Linha("descontomaodeobra")
        If Not IsDBNull(Linha("codcontabil")) Then mcodcontabil = Linha("codcontabil")
    End Sub

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim Dados As New clsDados
        ' Campo goes into the SQL text as a column name; the searched value is converted by
        ' clsDados.ValorDoLiteral and sent as @p0. Example: Buscar("codcondicoespgto", 3) loads
        ' terms number 3, and Buscar("descricao", "A vista") loads the first terms with that
        ' description.
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tbcondicoespgto Where " & Campo & " = @p0", clsDados.ValorDoLiteral(ValorAProcurar))
        NumRegistros = ds.Tables(0).Rows.Count
        ' When several rows match, only the first is loaded; when none do, the fields are left
        ' untouched.
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

    Public Sub Gravar()
        Dim Dados As New clsDados
        ' The thirteen values follow the column list: @p0 for descricao through @p12 for
        ' codcontabil. Adding a column means adding it to the column list, the placeholders and
        ' the arguments at the same position.
        Dados.ExecutarComando("Insert Into cat.tbcondicoespgto (descricao, prazomaximo, valorminimo, qtdparcelas, intervaloparcelas, venctoparcela1, diafixomes, entrada, " & _
            "acrescimopecas, descontopecas, acrescimomaodeobra, descontomaodeobra, codcontabil) Values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12)",
            mdescricao, mprazomaximo, mvalorminimo, mqtdparcelas, mintervaloparcelas, mvenctoparcela1, mdiafixomes, mentrada,
            macrescimopecas, mdescontopecas, macrescimomaodeobra, mdescontomaodeobra, mcodcontabil)
    End Sub

    Public Sub Editar()
        Dim Dados As New clsDados
        ' The values use the same order as Gravar for @p0 to @p12, with the key last as @p13. A
        ' shift in either method writes values into the wrong columns.
        Dados.ExecutarComando("Update cat.tbcondicoespgto Set descricao = @p0, prazomaximo = @p1, valorminimo = @p2, qtdparcelas = @p3, intervaloparcelas = @p4, venctoparcela1 = @p5, " & _
            "diafixomes = @p6, entrada = @p7, acrescimopecas = @p8, descontopecas = @p9, acrescimomaodeobra = @p10, descontomaodeobra = @p11, codcontabil = @p12 Where codcondicoespgto = @p13",
            mdescricao, mprazomaximo, mvalorminimo, mqtdparcelas, mintervaloparcelas, mvenctoparcela1, mdiafixomes, mentrada,
            macrescimopecas, mdescontopecas, macrescimomaodeobra, mdescontomaodeobra, mcodcontabil, mcodcondicoespgto)
    End Sub

    Public Sub Excluir()
        Dim Dados As New clsDados
        ' The delete matches only the key; other tables that hold this code, such as
        ' tbclientecontratos, are not touched by this command.
        Dados.ExecutarComando("Delete From cat.tbcondicoespgto Where codcondicoespgto = @p0", mcodcondicoespgto)
    End Sub

    ''' <summary>The payment terms with the ledger account's description, for the printed table.</summary>
    Public Function PesquisarRPT(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim Dados As New clsDados
        ' Both tables have codcontabil and descricao columns, so Campo should carry its table
        ' name, for example tbcondicoespgto.descricao. The ledger description is aliased contabil
        ' so it does not collide with the terms' own descricao. The left join keeps terms without
        ' a ledger account, with contabil null, and the rows are ordered by the terms'
        ' description.
        Return Dados.RetornarDataSet("Select tbcondicoespgto.*, tbcodcontabil.descricao as contabil From cat.tbcondicoespgto tbcondicoespgto " & _
            "Left Join cat.tbcodcontabil tbcodcontabil On tbcodcontabil.codcontabil = tbcondicoespgto.codcontabil " & _
            "Where " & Campo & " " & Parametro & " @p0 Order By tbcondicoespgto.descricao", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
