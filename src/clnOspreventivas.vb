''' <summary>
''' Preventive maintenance planned from a service order (tbospreventivas): the service to do, the next date or
''' mileage and the date of the alert to the client, with the dates of the last e-mail and SMS sent.
''' </summary>
Public Class clnOspreventivas

    ''' <summary>
    ''' Key of the row: Gravar leaves it out of the insert column list, while Editar and Excluir use
    ''' it to pick the row, so it has to be loaded by Buscar or set by the caller before either of
    ''' those two runs.
    ''' </summary>
    Private midospreventiva As Integer
    Private midos As Integer
    ''' <summary>
    ''' Starts as an empty string, so Gravar and Editar send an empty text rather than Nothing
    ''' unless a caller assigns Nothing.
    ''' </summary>
    Private mservicoarealizar As String = ""
    Private mvalorestimado As Decimal
    Private mtipoprazo As Integer
    ''' <summary>
    ''' Date fields default to Date.MinValue (1 January of year 1); when never set, or left alone by
    ''' CarregarLinha because the column was NULL, that is the value Gravar and Editar write.
    ''' </summary>
    Private mproximadata As Date
    Private mqtdmediadia As Decimal
    Private mproximokm As Integer
    Private mdataalerta As Date
    Private mdataultimoemail As Date
    Private mdataultimosms As Date
    ''' <summary>
    ''' Row count from the last Buscar; CarregarLinha never touches it, and Gravar, Editar and
    ''' Excluir neither read nor reset it.
    ''' </summary>
    Private mNumRegistros As Double

    Public Property idospreventiva() As Integer
        Get
            Return midospreventiva
        End Get
        Set(ByVal Value As Integer)
            midospreventiva = Value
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

    Public Property servicoarealizar() As String
        Get
            Return mservicoarealizar
        End Get
        Set(ByVal Value As String)
            mservicoarealizar = Value
        End Set
    End Property

    Public Property valorestimado() As Decimal
        Get
            Return mvalorestimado
        End Get
        Set(ByVal Value As Decimal)
            mvalorestimado = Value
        End Set
    End Property

    Public Property tipoprazo() As Integer
        Get
            Return mtipoprazo
        End Get
        Set(ByVal Value As Integer)
            mtipoprazo = Value
        End Set
    End Property

    Public Property proximadata() As Date
        Get
            Return mproximadata
        End Get
        Set(ByVal Value As Date)
            mproximadata = Value
        End Set
    End Property

    Public Property qtdmediadia() As Decimal
        Get
            Return mqtdmediadia
        End Get
        Set(ByVal Value As Decimal)
            mqtdmediadia = Value
        End Set
    End Property

    Public Property proximokm() As Integer
        Get
            Return mproximokm
        End Get
        Set(ByVal Value As Integer)
            mproximokm = Value
        End Set
    End Property

    Public Property dataalerta() As Date
        Get
            Return mdataalerta
        End Get
        Set(ByVal Value As Date)
            mdataalerta = Value
        End Set
    End Property

    Public Property dataultimoemail() As Date
        Get
            Return mdataultimoemail
        End Get
        Set(ByVal Value As Date)
            mdataultimoemail = Value
        End Set
    End Property

    Public Property dataultimosms() As Date
        Get
            Return mdataultimosms
        End Get
        Set(ByVal Value As Date)
            mdataultimosms = Value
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
    ''' Copies each non-NULL column into its field with implicit conversion; a NULL column leaves
    ''' the field as it was, so on a reused object a value from an earlier load survives. Every
    ''' named column has to exist in the row, or the DataRow indexer throws.
    ''' </summary>
    Private Sub CarregarLinha(ByVal Linha As DataRow)
        If Not IsDBNull(Linha("idospreventiva")) Then midospreventiva = Linha("idospreventiva")
        If Not IsDBNull(Linha("idos")) Then midos = Linha("idos")
        If Not IsDBNull(Linha("servicoarealizar")) Then mservicoarealizar = Linha("servicoarealizar")
        If Not IsDBNull(Linha("valorestimado")) Then mvalorestimado = Linha("valorestimado")
        If Not IsDBNull(Linha("tipoprazo")) Then mtipoprazo = Linha("tipoprazo")
        If Not IsDBNull(Linha("proximadata")) Then mproximadata = Linha("proximadata")
        If Not IsDBNull(Linha("qtdmediadia")) Then mqtdmediadia = Linha("qtdmediadia")
        If Not IsDBNull(Linha("proximokm")) Then mproximokm = Linha("proximokm")
        If Not IsDBNull(Linha("dataalerta")) Then mdataalerta = Linha("dataalerta")
        If Not IsDBNull(Linha("dataultimoemail")) Then mdataultimoemail = Linha("dataultimoemail")
        If Not IsDBNull(Linha("dataultimosms")) Then mdataultimosms = Linha("dataultimosms")
    End Sub

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim Dados As New clsDados
        ' Campo is placed into the SQL text as a column name, while the value travels as parameter
        ' @p0 after clsDados.ValorDoLiteral.
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tbospreventivas Where " & Campo & " = @p0", clsDados.ValorDoLiteral(ValorAProcurar))
        NumRegistros = ds.Tables(0).Rows.Count
        ' Only the first row is loaded: with three matches NumRegistros is 3 but the fields hold
        ' row 0; with none they keep their previous values.
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

    Public Sub Gravar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Insert Into cat.tbospreventivas (")
        Sql.Append("idos, servicoarealizar, valorestimado, tipoprazo, proximadata, qtdmediadia, ")
        Sql.Append("proximokm, dataalerta, dataultimoemail, dataultimosms")
        Sql.Append(") Values (")
        ' Parameters are positional: @p0 to @p9 take the ten field arguments below in the same
        ' order as the column list, so a column added to one list needs the same place in the
        ' other.
        Sql.Append("@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9")
        Sql.Append(")")
        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString, _
            midos, mservicoarealizar, mvalorestimado, mtipoprazo, mproximadata, mqtdmediadia, _
            mproximokm, mdataalerta, mdataultimoemail, mdataultimosms)
    End Sub

    Public Sub Editar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Update cat.tbospreventivas Set ")
        Sql.Append("idos = @p0, servicoarealizar = @p1, valorestimado = @p2, tipoprazo = @p3, proximadata = @p4, ")
        Sql.Append("qtdmediadia = @p5, proximokm = @p6, dataalerta = @p7, dataultimoemail = @p8, dataultimosms = @p9")
        ' idospreventiva is the eleventh argument, @p10; when it matches no row the update changes
        ' nothing.
        Sql.Append(" Where idospreventiva = @p10")
        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString, _
            midos, mservicoarealizar, mvalorestimado, mtipoprazo, mproximadata, mqtdmediadia, _
            mproximokm, mdataalerta, mdataultimoemail, mdataultimosms, midospreventiva)
    End Sub

    Public Sub Excluir()
        Dim Dados As New clsDados
        ' Deletes only the row whose key is in midospreventiva.
        Dados.ExecutarComando("Delete From cat.tbospreventivas Where idospreventiva = @p0", midospreventiva)
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim Dados As New clsDados
        ' Campo and Parametro are joined into the text, Parametro being the comparison: Campo
        ' "idos" with Parametro "=" gives "Where idos = @p0 Order By proximadata, idospreventiva",
        ' earliest next date first.
        Return Dados.RetornarDataSet("Select * From cat.tbospreventivas Where " & Campo & " " & Parametro & " @p0 Order By proximadata, idospreventiva", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
