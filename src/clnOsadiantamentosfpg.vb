''' <summary>
''' Formas de pagamento dos adiantamentos recebidos numa O.S. (tbosadiantamentosfpg): uma linha por forma (codformapgto),
''' com o valor recebido e o troco; para cheque, número, banco, autorização e vencimento.
''' </summary>
Public Class clnOsadiantamentosfpg

    Private midos As Integer
    Private mcodformapgto As Integer
    Private mvalor As Decimal
    Private mtroco As Decimal
    Private mnumch As String = ""
    Private mbanco As String = ""
    Private mnumautorizacao As String = ""
    Private msupervisor As Integer
    Private mvencimentoch As Date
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
        Sql.Append("@idos, @codformapgto, @valor, @troco, @numch, @banco, ")
        Sql.Append("@numautorizacao, @supervisor, @vencimentoch")
        Sql.Append(")")
        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString, _
            "@idos", midos, "@codformapgto", mcodformapgto, "@valor", mvalor, "@troco", mtroco, _
            "@numch", mnumch, "@banco", mbanco, "@numautorizacao", mnumautorizacao, "@supervisor", msupervisor, _
            "@vencimentoch", mvencimentoch)
    End Sub

    Public Sub Buscar(ByVal pIdOs As Integer, ByVal pCodFormaPgto As Integer)
        Dim Dados As New clsDados
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tbosadiantamentosfpg Where idos = @idos And codformapgto = @codformapgto", _
            "@idos", pIdOs, "@codformapgto", pCodFormaPgto)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

    ''' <summary>Busca o cheque pNumch do banco pBanco recebido na forma pCodFormaPgto da O.S.</summary>
    Public Sub BuscarCheque(ByVal pIdOs As Integer, ByVal pCodFormaPgto As Integer, ByVal pBanco As String, ByVal pNumch As String)
        Dim Dados As New clsDados
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tbosadiantamentosfpg Where idos = @idos And codformapgto = @codformapgto And numch = @numch And banco = @banco", _
            "@idos", pIdOs, "@codformapgto", pCodFormaPgto, "@numch", pNumch, "@banco", pBanco)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

    ''' <summary>O cheque grava as mesmas colunas que Gravar.</summary>
    Public Sub GravarCheque()
        Gravar()
    End Sub

    Public Sub Editar(ByVal pIdOs As Integer, ByVal pCodFormaPgto As Integer)
        Dim Dados As New clsDados
        Dados.ExecutarComando("Update cat.tbosadiantamentosfpg Set codformapgto = @codformapgto, valor = @valor, troco = @troco Where idos = @idos And codformapgto = @formaatual", _
            "@codformapgto", mcodformapgto, "@valor", mvalor, "@troco", mtroco, "@idos", pIdOs, "@formaatual", pCodFormaPgto)
    End Sub

    ''' <summary>Grava o valor, a autorização e o vencimento do cheque pNumch do banco pBanco.</summary>
    Public Sub EditaCheque(ByVal pIdOs As Integer, ByVal pCodFormaPgto As Integer, ByVal pBanco As String, ByVal pNumch As String)
        Dim Dados As New clsDados
        Dados.ExecutarComando("Update cat.tbosadiantamentosfpg Set valor = @valor, troco = @troco, numautorizacao = @numautorizacao, supervisor = @supervisor, " & _
            "vencimentoch = @vencimentoch Where idos = @idos And codformapgto = @codformapgto And numch = @numch And banco = @banco", _
            "@valor", mvalor, "@troco", mtroco, "@numautorizacao", mnumautorizacao, "@supervisor", msupervisor, "@vencimentoch", mvencimentoch, _
            "@idos", pIdOs, "@codformapgto", pCodFormaPgto, "@numch", pNumch, "@banco", pBanco)
    End Sub

    ''' <summary>Apaga a forma pCodFormaPgto do adiantamento da O.S.; com 0, todas.</summary>
    Public Sub Excluir(ByVal pIdOs As Integer, ByVal pCodFormaPgto As Integer)
        Dim Dados As New clsDados
        Dados.ExecutarComando("Delete From cat.tbosadiantamentosfpg Where idos = @idos And (@codformapgto = 0 Or codformapgto = @codformapgto)", _
            "@idos", pIdOs, "@codformapgto", pCodFormaPgto)
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet("Select tbformaefetivapg.descricao, tbosadiantamentosfpg.* From cat.tbosadiantamentosfpg tbosadiantamentosfpg " & _
            "Left Join cat.tbformaefetivapg tbformaefetivapg On tbformaefetivapg.idformaefetivapg = tbosadiantamentosfpg.codformapgto " & _
            "Where " & Campo & " " & Parametro & " @valor Order By tbosadiantamentosfpg.idosadiantamentosfpg", "@valor", clsDados.ValorDoLiteral(Valor))
    End Function

    Public Function TotalPago(ByVal pIdOs As Integer) As Decimal
        Dim Dados As New clsDados
        Dim ds As DataSet = Dados.RetornarDataSet("Select coalesce(sum(valor), 0) as total From cat.tbosadiantamentosfpg Where idos = @idos", "@idos", pIdOs)
        Return CDec(ds.Tables(0).Rows(0)("total"))
    End Function

End Class
