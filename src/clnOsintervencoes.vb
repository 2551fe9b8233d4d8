''' <summary>
''' Technical interventions (service visits) of a service order (tbosintervencoes): technician, date and times, defect found,
''' solution and the service's amount.
''' </summary>
Public Class clnOsintervencoes

    ''' <summary>
    ''' The service order the intervention belongs to. Gravar uses it again to read back the new
    ''' key.
    ''' </summary>
    Private midos As Integer
    Private mcodtecnico As Integer
    Private mdata As Date
    Private mhorarioinicio As String = ""
    Private middefeitoconstatado As Integer
    Private mdescdefeitoconstatado As String = ""
    Private mdescsolucao As String = ""
    Private mvalor As Decimal
    Private mNumRegistros As Double
    ''' <summary>
    ''' Row key, which Gravar does not set. It must be stored from Gravar's return value or loaded
    ''' by Buscar before Editar() or Excluir(), both of which match on it alone.
    ''' </summary>
    Private midosintervencoes As Integer
    ''' <summary>
    ''' Start time, end time and time spent are all strings. Nothing here computes tempogasto from
    ''' the other two.
    ''' </summary>
    Private mhorariofim As String = ""
    Private mtempogasto As String = ""
    ''' <summary>
    ''' Starts at 1, so a new intervention counts as one unit unless set. A NULL qtd column keeps 1
    ''' on a fresh object.
    ''' </summary>
    Private mqtd As Decimal = 1
    ''' <summary>
    ''' valor is written as given; nothing in this class derives it from qtd and unitario.
    ''' </summary>
    Private munitario As Decimal
    Private mpendente As Boolean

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

    Public Property idosintervencoes() As Integer
        Get
            Return midosintervencoes
        End Get
        Set(ByVal Value As Integer)
            midosintervencoes = Value
        End Set
    End Property

    Public Property horariofim() As String
        Get
            Return mhorariofim
        End Get
        Set(ByVal Value As String)
            mhorariofim = Value
        End Set
    End Property

    Public Property tempogasto() As String
        Get
            Return mtempogasto
        End Get
        Set(ByVal Value As String)
            mtempogasto = Value
        End Set
    End Property

    Public Property qtd() As Decimal
        Get
            Return mqtd
        End Get
        Set(ByVal Value As Decimal)
            mqtd = Value
        End Set
    End Property

    Public Property unitario() As Decimal
        Get
            Return munitario
        End Get
        Set(ByVal Value As Decimal)
            munitario = Value
        End Set
    End Property

    Public Property pendente() As Boolean
        Get
            Return mpendente
        End Get
        Set(ByVal Value As Boolean)
            mpendente = Value
        End Set
    End Property

    ''' <summary>Writes all the fields of intervention idosintervencoes (the service quote screen).</summary>
    Public Sub Editar()
        Dim Dados As New clsDados
        Dados.ExecutarComando("Update cat.tbosintervencoes Set codtecnico = @p0, data = @p1, horarioinicio = @p2, iddefeitoconstatado = @p3, descdefeitoconstatado = @p4, " &
            "descsolucao = @p5, valor = @p6, horariofim = @p7, tempogasto = @p8, qtd = @p9, unitario = @p10, pendente = @p11 Where idosintervencoes = @p12",
            mcodtecnico, mdata, mhorarioinicio, middefeitoconstatado, mdescdefeitoconstatado, mdescsolucao, mvalor, mhorariofim, mtempogasto, mqtd, munitario, mpendente, midosintervencoes)
    End Sub

    ''' <summary>Deletes intervention idosintervencoes and its parts.</summary>
    Public Sub Excluir()
        Dim Dados As New clsDados
        ' The parts (tborcamentosservprod rows with the same idosintervencoes) are removed before
        ' the intervention itself, so none is left pointing at a removed row.
        Dados.ExecutarComando("Delete From cat.tborcamentosservprod Where idosintervencoes = @p0", midosintervencoes)
        Dados.ExecutarComando("Delete From cat.tbosintervencoes Where idosintervencoes = @p0", midosintervencoes)
    End Sub

    ''' <summary>
    ''' A NULL column leaves its field unchanged, except for the three assignments that follow,
    ''' which handle NULL differently.
    ''' </summary>
    Private Sub CarregarLinha(ByVal Linha As DataRow)
        If Not IsDBNull(Linha("idos")) Then midos = Linha("idos")
        If Not IsDBNull(Linha("codtecnico")) Then mcodtecnico = Linha("codtecnico")
        If Not IsDBNull(Linha("data")) Then mdata = Linha("data")
        If Not IsDBNull(Linha("horarioinicio")) Then mhorarioinicio = Linha("horarioinicio")
        If Not IsDBNull(Linha("iddefeitoconstatado")) Then middefeitoconstatado = Linha("iddefeitoconstatado")
        If Not IsDBNull(Linha("descdefeitoconstatado")) Then mdescdefeitoconstatado = Linha("descdefeitoconstatado")
        If Not IsDBNull(Linha("descsolucao")) Then mdescsolucao = Linha("descsolucao")
        If Not IsDBNull(Linha("valor")) Then mvalor = Linha("valor")
        ' No DBNull check here; the key is expected in every row.
        midosintervencoes = Linha("idosintervencoes")
        ' & "" turns a NULL horariofim or tempogasto into "" rather than failing on DBNull.
        mhorariofim = Linha("horariofim") & ""
        mtempogasto = Linha("tempogasto") & ""
        If Not IsDBNull(Linha("qtd")) Then mqtd = Linha("qtd")
        If Not IsDBNull(Linha("unitario")) Then munitario = Linha("unitario")
        If Not IsDBNull(Linha("pendente")) Then mpendente = Linha("pendente")
    End Sub

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim Dados As New clsDados
        ' Campo is put into the SQL as the column name, and the value is bound as @p0 after
        ' clsDados.ValorDoLiteral. There is no Order By, so when several rows match, which one
        ' CarregarLinha loads is not fixed. An example is Campo "idos" for an order with three
        ' interventions.
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tbosintervencoes Where " & Campo & " = @p0", clsDados.ValorDoLiteral(ValorAProcurar))
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim Dados As New clsDados
        ' Interventions on the same date come out in idosintervencoes order.
        Return Dados.RetornarDataSet("Select * From cat.tbosintervencoes Where " & Campo & " " & Parametro & " @p0 Order By data, idosintervencoes", clsDados.ValorDoLiteral(Valor))
    End Function

    ''' <summary>Writes the intervention (the service done) and returns its code (idosintervencoes).</summary>
    Public Function Gravar() As Integer
        Dim Dados As New clsDados
        ' Thirteen values for @p0 to @p12, in column order. idosintervencoes is not part of the
        ' insert.
        Dados.ExecutarComando("Insert Into cat.tbosintervencoes (idos, codtecnico, data, horarioinicio, iddefeitoconstatado, descdefeitoconstatado, descsolucao, valor, " &
                              "horariofim, tempogasto, qtd, unitario, pendente) Values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12)",
                              midos, mcodtecnico, mdata, mhorarioinicio, middefeitoconstatado, mdescdefeitoconstatado, mdescsolucao, mvalor, mhorariofim, mtempogasto, mqtd, munitario, mpendente)
        ' Reads the highest idosintervencoes of this order after the insert, which is the new row
        ' when keys grow with each insert. For example, existing rows 40 and 41 plus a new row 42
        ' return 42. The result is not stored in midosintervencoes.
        Return Dados.RetornarNumero("Select max(idosintervencoes) From cat.tbosintervencoes Where idos = @p0", midos)
    End Function

    Public Sub Editar(ByVal pIdOsIntervencoes As Integer)
        Dim Dados As New clsDados
        ' Unlike Editar(), this overload takes the key as an argument and writes only six fields.
        ' horarioinicio, horariofim, tempogasto, qtd, unitario and pendente keep their stored
        ' values.
        Dados.ExecutarComando("Update cat.tbosintervencoes Set codtecnico = @p0, data = @p1, iddefeitoconstatado = @p2, descdefeitoconstatado = @p3, descsolucao = @p4, valor = @p5 " &
                              "Where idosintervencoes = @p6", mcodtecnico, mdata, middefeitoconstatado, mdescdefeitoconstatado, mdescsolucao, mvalor, pIdOsIntervencoes)
    End Sub

End Class
