''' <summary>
''' Status of the service orders published for the clients to look up (tboscliente): one row per service order (idos) of each company (idempresa),
''' with the equipment data, the status and the delivery, and the date and time of the last sync.
''' </summary>
Public Class clnOscliente

    ''' <summary>
    ''' Row key. Gravar leaves it out of the insert, so after Gravar this object does not know the
    ''' new row's value until BuscarOS loads it. Editar uses it alone in its Where.
    ''' </summary>
    Private midoscliente As Integer
    ''' <summary>
    ''' idempresa and idos together are the pair BuscarOS looks a row up by.
    ''' </summary>
    Private midempresa As Integer
    Private midos As Integer
    ''' <summary>
    ''' String fields start as "". A field never set is passed to Gravar and Editar as an empty
    ''' string, and CarregarLinha keeps "" for a NULL column on a fresh object.
    ''' </summary>
    Private mnomecliente As String = ""
    Private mstatus As String = ""
    Private mcpf As String = ""
    Private mcnpj As String = ""
    Private mchaveacessoos As String = ""
    Private mdesctipoequipamento As String = ""
    Private mdescfabricante As String = ""
    Private mdescmarca As String = ""
    Private mnrserie As String = ""
    Private mnrpatrimonio As String = ""
    Private mdescdefeito As String = ""
    ''' <summary>
    ''' Date fields that are not set or loaded hold Date's default value, and that value is passed
    ''' to the database as is.
    ''' </summary>
    Private mdataentrada As Date
    ''' <summary>
    ''' Times are kept as text, apart from their dates: horarioentrada with dataentrada,
    ''' horarioentrega with dataentrega, horariosinc with datasinc. Nothing here checks their
    ''' format.
    ''' </summary>
    Private mhorarioentrada As String = ""
    Private mprometidopara As Date
    ''' <summary>
    ''' Booleans default to False. A NULL column leaves them at False on a fresh object, or at the
    ''' earlier value otherwise.
    ''' </summary>
    Private maprovado As Boolean
    Private mdataaprovacao As Date
    Private mdataconclusao As Date
    Private mentreguenocampo As Boolean
    ''' <summary>
    ''' entreguepor is a number, while entreguepara is free text.
    ''' </summary>
    Private mentreguepor As Integer
    Private mentreguepara As String = ""
    Private mpagonaentrega As Boolean
    Private mtotalservicos As Decimal
    Private mservicoexecutado As String = ""
    Private mgarantiaemdias As Integer
    Private mdataentrega As Date
    Private mhorarioentrega As String = ""
    Private mplaca As String = ""
    Private mavarias As String = ""
    ''' <summary>
    ''' horimetro is Decimal, so fractional readings are kept.
    ''' </summary>
    Private mhorimetro As Decimal
    ''' <summary>
    ''' datasinc and horariosinc are written like any other field. Nothing in this class fills them,
    ''' so the caller sets them before Gravar or Editar.
    ''' </summary>
    Private mdatasinc As Date
    Private mhorariosinc As String = ""
    ''' <summary>
    ''' Row count of the last BuscarOS. Above 0 means the first matching row was loaded into the
    ''' fields.
    ''' </summary>
    Private mNumRegistros As Double

    ''' <summary>
    ''' Must hold the key of an existing row before Editar, for example as loaded by BuscarOS, since
    ''' that update matches on it alone.
    ''' </summary>
    Public Property idoscliente() As Integer
        Get
            Return midoscliente
        End Get
        Set(ByVal Value As Integer)
            midoscliente = Value
        End Set
    End Property

    ''' <summary>
    ''' Set together with idos before Gravar, because BuscarOS finds a row by this pair.
    ''' </summary>
    Public Property idempresa() As Integer
        Get
            Return midempresa
        End Get
        Set(ByVal Value As Integer)
            midempresa = Value
        End Set
    End Property

    Public Property idos() As Integer
        Get
            Return midos
        End Get
        Set(ByVal Value As Integer)
            midos = Value
        End Set
    End Property

    Public Property nomecliente() As String
        Get
            Return mnomecliente
        End Get
        Set(ByVal Value As String)
            mnomecliente = Value
        End Set
    End Property

    Public Property status() As String
        Get
            Return mstatus
        End Get
        Set(ByVal Value As String)
            mstatus = Value
        End Set
    End Property

    Public Property cpf() As String
        Get
            Return mcpf
        End Get
        Set(ByVal Value As String)
            mcpf = Value
        End Set
    End Property

    Public Property cnpj() As String
        Get
            Return mcnpj
        End Get
        Set(ByVal Value As String)
            mcnpj = Value
        End Set
    End Property

    Public Property chaveacessoos() As String
        Get
            Return mchaveacessoos
        End Get
        Set(ByVal Value As String)
            mchaveacessoos = Value
        End Set
    End Property

    Public Property desctipoequipamento() As String
        Get
            Return mdesctipoequipamento
        End Get
        Set(ByVal Value As String)
            mdesctipoequipamento = Value
        End Set
    End Property

    Public Property descfabricante() As String
        Get
            Return mdescfabricante
        End Get
        Set(ByVal Value As String)
            mdescfabricante = Value
        End Set
    End Property

    Public Property descmarca() As String
        Get
            Return mdescmarca
        End Get
        Set(ByVal Value As String)
            mdescmarca = Value
        End Set
    End Property

    Public Property nrserie() As String
        Get
            Return mnrserie
        End Get
        Set(ByVal Value As String)
            mnrserie = Value
        End Set
    End Property

    Public Property nrpatrimonio() As String
        Get
            Return mnrpatrimonio
        End Get
        Set(ByVal Value As String)
            mnrpatrimonio = Value
        End Set
    End Property

    Public Property descdefeito() As String
        Get
            Return mdescdefeito
        End Get
        Set(ByVal Value As String)
            mdescdefeito = Value
        End Set
    End Property

    Public Property dataentrada() As Date
        Get
            Return mdataentrada
        End Get
        Set(ByVal Value As Date)
            mdataentrada = Value
        End Set
    End Property

    Public Property horarioentrada() As String
        Get
            Return mhorarioentrada
        End Get
        Set(ByVal Value As String)
            mhorarioentrada = Value
        End Set
    End Property

    Public Property prometidopara() As Date
        Get
            Return mprometidopara
        End Get
        Set(ByVal Value As Date)
            mprometidopara = Value
        End Set
    End Property

    Public Property aprovado() As Boolean
        Get
            Return maprovado
        End Get
        Set(ByVal Value As Boolean)
            maprovado = Value
        End Set
    End Property

    Public Property dataaprovacao() As Date
        Get
            Return mdataaprovacao
        End Get
        Set(ByVal Value As Date)
            mdataaprovacao = Value
        End Set
    End Property

    Public Property dataconclusao() As Date
        Get
            Return mdataconclusao
        End Get
        Set(ByVal Value As Date)
            mdataconclusao = Value
        End Set
    End Property

    Public Property entreguenocampo() As Boolean
        Get
            Return mentreguenocampo
        End Get
        Set(ByVal Value As Boolean)
            mentreguenocampo = Value
        End Set
    End Property

    Public Property entreguepor() As Integer
        Get
            Return mentreguepor
        End Get
        Set(ByVal Value As Integer)
            mentreguepor = Value
        End Set
    End Property

    Public Property entreguepara() As String
        Get
            Return mentreguepara
        End Get
        Set(ByVal Value As String)
            mentreguepara = Value
        End Set
    End Property

    Public Property pagonaentrega() As Boolean
        Get
            Return mpagonaentrega
        End Get
        Set(ByVal Value As Boolean)
            mpagonaentrega = Value
        End Set
    End Property

    Public Property totalservicos() As Decimal
        Get
            Return mtotalservicos
        End Get
        Set(ByVal Value As Decimal)
            mtotalservicos = Value
        End Set
    End Property

    Public Property servicoexecutado() As String
        Get
            Return mservicoexecutado
        End Get
        Set(ByVal Value As String)
            mservicoexecutado = Value
        End Set
    End Property

    Public Property garantiaemdias() As Integer
        Get
            Return mgarantiaemdias
        End Get
        Set(ByVal Value As Integer)
            mgarantiaemdias = Value
        End Set
    End Property

    Public Property dataentrega() As Date
        Get
            Return mdataentrega
        End Get
        Set(ByVal Value As Date)
            mdataentrega = Value
        End Set
    End Property

    Public Property horarioentrega() As String
        Get
            Return mhorarioentrega
        End Get
        Set(ByVal Value As String)
            mhorarioentrega = Value
        End Set
    End Property

    Public Property placa() As String
        Get
            Return mplaca
        End Get
        Set(ByVal Value As String)
            mplaca = Value
        End Set
    End Property

    Public Property avarias() As String
        Get
            Return mavarias
        End Get
        Set(ByVal Value As String)
            mavarias = Value
        End Set
    End Property

    Public Property horimetro() As Decimal
        Get
            Return mhorimetro
        End Get
        Set(ByVal Value As Decimal)
            mhorimetro = Value
        End Set
    End Property

    Public Property datasinc() As Date
        Get
            Return mdatasinc
        End Get
        Set(ByVal Value As Date)
            mdatasinc = Value
        End Set
    End Property

    Public Property horariosinc() As String
        Get
            Return mhorariosinc
        End Get
        Set(ByVal Value As String)
            mhorariosinc = Value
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
    ''' Reads every column by name, so the row must contain all of them. A NULL column leaves its
    ''' field as it was; for example, a NULL dataconclusao on a fresh object stays at Date's
    ''' default.
    ''' </summary>
    Private Sub CarregarLinha(ByVal Linha As DataRow)
        ' Loading idoscliente here is what makes a later Editar target this same row.
        If Not IsDBNull(Linha("idoscliente")) Then midoscliente = Linha("idoscliente")
        If Not IsDBNull(Linha("idempresa")) Then midempresa = Linha("idempresa")
        If Not IsDBNull(Linha("idos")) Then midos = Linha("idos")
        If Not IsDBNull(Linha("nomecliente")) Then mnomecliente = Linha("nomecliente")
        If Not IsDBNull(Linha("status")) Then mstatus = Linha("status")
        If Not IsDBNull(Linha("cpf")) Then mcpf = Linha("cpf")
        If Not IsDBNull(Linha("cnpj")) Then mcnpj = Linha("cnpj")
        If Not IsDBNull(Linha("chaveacessoos")) Then mchaveacessoos = Linha("chaveacessoos")
        If Not IsDBNull(Linha("desctipoequipamento")) Then mdesctipoequipamento = Linha("desctipoequipamento")
        If Not IsDBNull(Linha("descfabricante")) Then mdescfabricante = Linha("descfabricante")
        If Not IsDBNull(Linha("descmarca")) Then mdescmarca = Linha("descmarca")
        If Not IsDBNull(Linha("nrserie")) Then mnrserie = Linha("nrserie")
        If Not IsDBNull(Linha("nrpatrimonio")) Then mnrpatrimonio = Linha("nrpatrimonio")
        If Not IsDBNull(Linha("descdefeito")) Then mdescdefeito = Linha("descdefeito")
        If Not IsDBNull(Linha("dataentrada")) Then mdataentrada = Linha("dataentrada")
        If Not IsDBNull(Linha("horarioentrada")) Then mhorarioentrada = Linha("horarioentrada")
        If Not IsDBNull(Linha("prometidopara")) Then mprometidopara = Linha("prometidopara")
        If Not IsDBNull(Linha("aprovado")) Then maprovado = Linha("aprovado")
        If Not IsDBNull(Linha("dataaprovacao")) Then mdataaprovacao = Linha("dataaprovacao")
        If Not IsDBNull(Linha("dataconclusao")) Then mdataconclusao = Linha("dataconclusao")
        If Not IsDBNull(Linha("entreguenocampo")) Then mentreguenocampo = Linha("entreguenocampo")
        If Not IsDBNull(Linha("entreguepor")) Then mentreguepor = Linha("entreguepor")
        If Not IsDBNull(Linha("entreguepara")) Then mentreguepara = Linha("entreguepara")
        If Not IsDBNull(Linha("pagonaentrega")) Then mpagonaentrega = Linha("pagonaentrega")
        If Not IsDBNull(Linha("totalservicos")) Then mtotalservicos = Linha("totalservicos")
        If Not IsDBNull(Linha("servicoexecutado")) Then mservicoexecutado = Linha("servicoexecutado")
        If Not IsDBNull(Linha("garantiaemdias")) Then mgarantiaemdias = Linha("garantiaemdias")
        If Not IsDBNull(Linha("dataentrega")) Then mdataentrega = Linha("dataentrega")
        If Not IsDBNull(Linha("horarioentrega")) Then mhorarioentrega = Linha("horarioentrega")
        If Not IsDBNull(Linha("placa")) Then mplaca = Linha("placa")
        If Not IsDBNull(Linha("avarias")) Then mavarias = Linha("avarias")
        If Not IsDBNull(Linha("horimetro")) Then mhorimetro = Linha("horimetro")
        If Not IsDBNull(Linha("datasinc")) Then mdatasinc = Linha("datasinc")
        If Not IsDBNull(Linha("horariosinc")) Then mhorariosinc = Linha("horariosinc")
    End Sub

    ''' <summary>
    ''' Inserts a new row on every call. Nothing in this method looks for an existing row with the
    ''' same idos and idempresa; BuscarOS is the lookup.
    ''' </summary>
    Public Sub Gravar()
        Dim Sql As New System.Text.StringBuilder
        ' Every column except idoscliente is written.
        Sql.Append("Insert Into cat.tboscliente (")
        Sql.Append("idempresa, idos, nomecliente, status, cpf, cnpj, ")
        Sql.Append("chaveacessoos, desctipoequipamento, descfabricante, descmarca, nrserie, nrpatrimonio, ")
        Sql.Append("descdefeito, dataentrada, horarioentrada, prometidopara, aprovado, dataaprovacao, ")
        Sql.Append("dataconclusao, entreguenocampo, entreguepor, entreguepara, pagonaentrega, totalservicos, ")
        Sql.Append("servicoexecutado, garantiaemdias, dataentrega, horarioentrega, placa, avarias, ")
        Sql.Append("horimetro, datasinc, horariosinc")
        Sql.Append(") Values (")
        ' 33 placeholders, @p0 to @p32, one per column listed above and in the same order.
        Sql.Append("@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, ")
        Sql.Append("@p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17, @p18, @p19, ")
        Sql.Append("@p20, @p21, @p22, @p23, @p24, @p25, @p26, @p27, @p28, @p29, ")
        Sql.Append("@p30, @p31, @p32")
        Sql.Append(")")
        Dim Dados As New clsDados
        ' The value order must mirror the column list: midempresa is @p0, midos @p1 and so on, up
        ' to mhorariosinc at @p32. Adding a column means adding it to the column list, the
        ' placeholders and this list.
        Dados.ExecutarComando(Sql.ToString, _
            midempresa, midos, mnomecliente, mstatus, mcpf, mcnpj, _
            mchaveacessoos, mdesctipoequipamento, mdescfabricante, mdescmarca, mnrserie, mnrpatrimonio, _
            mdescdefeito, mdataentrada, mhorarioentrada, mprometidopara, maprovado, mdataaprovacao, _
            mdataconclusao, mentreguenocampo, mentreguepor, mentreguepara, mpagonaentrega, mtotalservicos, _
            mservicoexecutado, mgarantiaemdias, mdataentrega, mhorarioentrega, mplaca, mavarias, _
            mhorimetro, mdatasinc, mhorariosinc)
    End Sub

    Public Sub Editar()
        Dim Sql As New System.Text.StringBuilder
        ' Overwrites all 33 data columns, idempresa and idos included, with the object's current
        ' values. A field never set or loaded writes its default.
        Sql.Append("Update cat.tboscliente Set ")
        Sql.Append("idempresa = @p0, idos = @p1, nomecliente = @p2, status = @p3, cpf = @p4, ")
        Sql.Append("cnpj = @p5, chaveacessoos = @p6, desctipoequipamento = @p7, descfabricante = @p8, descmarca = @p9, ")
        Sql.Append("nrserie = @p10, nrpatrimonio = @p11, descdefeito = @p12, dataentrada = @p13, horarioentrada = @p14, ")
        Sql.Append("prometidopara = @p15, aprovado = @p16, dataaprovacao = @p17, dataconclusao = @p18, entreguenocampo = @p19, ")
        Sql.Append("entreguepor = @p20, entreguepara = @p21, pagonaentrega = @p22, totalservicos = @p23, servicoexecutado = @p24, ")
        Sql.Append("garantiaemdias = @p25, dataentrega = @p26, horarioentrega = @p27, placa = @p28, avarias = @p29, ")
        Sql.Append("horimetro = @p30, datasinc = @p31, horariosinc = @p32")
        ' @p33 is the 34th value, midoscliente, passed last below. If it is 0 or belongs to
        ' another row, that row or no row is updated.
        Sql.Append(" Where idoscliente = @p33")
        Dim Dados As New clsDados
        ' Same value order as Gravar with midoscliente appended, so the two lists must change
        ' together.
        Dados.ExecutarComando(Sql.ToString, _
            midempresa, midos, mnomecliente, mstatus, mcpf, mcnpj, _
            mchaveacessoos, mdesctipoequipamento, mdescfabricante, mdescmarca, mnrserie, mnrpatrimonio, _
            mdescdefeito, mdataentrada, mhorarioentrada, mprometidopara, maprovado, mdataaprovacao, _
            mdataconclusao, mentreguenocampo, mentreguepor, mentreguepara, mpagonaentrega, mtotalservicos, _
            mservicoexecutado, mgarantiaemdias, mdataentrega, mhorarioentrega, mplaca, mavarias, _
            mhorimetro, mdatasinc, mhorariosinc, midoscliente)
    End Sub

    ''' <summary>Finds service order pIdOs published by company pIdEmpresa.</summary>
    Public Sub BuscarOS(ByVal pIdOs As Integer, ByVal pIdEmpresa As Integer)
        Dim Dados As New clsDados
        ' Only the first match is loaded. With NumRegistros at 0 every field keeps its prior
        ' value, so a caller reusing the object should check the count before reading the fields.
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tboscliente Where idos = @p0 And idempresa = @p1", pIdOs, pIdEmpresa)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

End Class
