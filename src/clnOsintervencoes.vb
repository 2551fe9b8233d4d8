''' <summary>
''' Intervenções técnicas (atendimentos) de uma O.S. (tbosintervencoes): técnico, data e horários, defeito constatado,
''' solução e valor do serviço.
''' </summary>
Public Class clnOsintervencoes

    Private midos As Integer
    Private mcodtecnico As Integer
    Private mdata As Date
    Private mhorarioinicio As String = ""
    Private middefeitoconstatado As Integer
    Private mdescdefeitoconstatado As String = ""
    Private mdescsolucao As String = ""
    Private mvalor As Decimal
    Private mNumRegistros As Double

    Public Property idos() As Integer
        Get
            Return midos
        End Get
        Set(ByVal Value As Integer)
            midos = Value
        End Set
    End Property

    Public Property codtecnico() As Integer
        Get
            Return mcodtecnico
        End Get
        Set(ByVal Value As Integer)
            mcodtecnico = Value
        End Set
    End Property

    Public Property data() As Date
        Get
            Return mdata
        End Get
        Set(ByVal Value As Date)
            mdata = Value
        End Set
    End Property

    Public Property horarioinicio() As String
        Get
            Return mhorarioinicio
        End Get
        Set(ByVal Value As String)
            mhorarioinicio = Value
        End Set
    End Property

    Public Property iddefeitoconstatado() As Integer
        Get
            Return middefeitoconstatado
        End Get
        Set(ByVal Value As Integer)
            middefeitoconstatado = Value
        End Set
    End Property

    Public Property descdefeitoconstatado() As String
        Get
            Return mdescdefeitoconstatado
        End Get
        Set(ByVal Value As String)
            mdescdefeitoconstatado = Value
        End Set
    End Property

    Public Property descsolucao() As String
        Get
            Return mdescsolucao
        End Get
        Set(ByVal Value As String)
            mdescsolucao = Value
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
        If Not IsDBNull(Linha("codtecnico")) Then mcodtecnico = Linha("codtecnico")
        If Not IsDBNull(Linha("data")) Then mdata = Linha("data")
        If Not IsDBNull(Linha("horarioinicio")) Then mhorarioinicio = Linha("horarioinicio")
        If Not IsDBNull(Linha("iddefeitoconstatado")) Then middefeitoconstatado = Linha("iddefeitoconstatado")
        If Not IsDBNull(Linha("descdefeitoconstatado")) Then mdescdefeitoconstatado = Linha("descdefeitoconstatado")
        If Not IsDBNull(Linha("descsolucao")) Then mdescsolucao = Linha("descsolucao")
        If Not IsDBNull(Linha("valor")) Then mvalor = Linha("valor")
    End Sub

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim Dados As New clsDados
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tbosintervencoes Where " & Campo & " = @p0", clsDados.ValorDoLiteral(ValorAProcurar))
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet("Select * From cat.tbosintervencoes Where " & Campo & " " & Parametro & " @p0 Order By data, idosintervencoes", clsDados.ValorDoLiteral(Valor))
    End Function

    ''' <summary>Grava a intervenção (o serviço feito) e devolve o seu código (idosintervencoes).</summary>
    Public Function Gravar() As Integer
        Dim Dados As New clsDados
        Dados.ExecutarComando("Insert Into cat.tbosintervencoes (idos, codtecnico, data, horarioinicio, iddefeitoconstatado, descdefeitoconstatado, descsolucao, valor) " &
                              "Values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)", midos, mcodtecnico, mdata, mhorarioinicio, middefeitoconstatado, mdescdefeitoconstatado, mdescsolucao, mvalor)
        Return Dados.RetornarIdNumerico("Select max(idosintervencoes) From cat.tbosintervencoes Where idos = @p0", midos)
    End Function

    Public Sub Editar(ByVal pIdOsIntervencoes As Integer)
        Dim Dados As New clsDados
        Dados.ExecutarComando("Update cat.tbosintervencoes Set codtecnico = @p0, data = @p1, iddefeitoconstatado = @p2, descdefeitoconstatado = @p3, descsolucao = @p4, valor = @p5 " &
                              "Where idosintervencoes = @p6", mcodtecnico, mdata, middefeitoconstatado, mdescdefeitoconstatado, mdescsolucao, mvalor, pIdOsIntervencoes)
    End Sub

End Class
