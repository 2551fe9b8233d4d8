''' <summary>
''' Opening and closing of the daily cash register (table tbcaixa, one row per cash day).
''' A day's cash register is open when the day's row exists and has no closing date.
''' </summary>
Public Class clnCaixaAbertura

    Private midcaixa As Integer
    Private mnumerocaixa As String = ""
    Private midcomputador As String = ""
    Private mdataabertura As Date
    Private mhorarioabertura As String = ""
    Private moperadorabertura As Integer
    Private msupervisorabertura As Integer
    Private msaldoinicialdinheiro As Decimal
    Private msaldoinicialcheque As Decimal
    Private msaldoinicialoutros As Decimal
    Private msaldoinicialtotal As Decimal
    Private msaldofinaldinheiro As Decimal
    Private msaldofinalcheque As Decimal
    Private msaldofinaloutros As Decimal
    Private msaldofinaltotal As Decimal
    ''' <summary>
    ''' Kept as text and filled only by CarregarLinha. Gravar and Editar never write it, and the
    ''' closing is written only by FecharCaixa.
    ''' </summary>
    Private mdatafechamento As String = ""
    ''' <summary>
    ''' Row count of the last Buscar. It is 0 when nothing matched, and then the fields keep their
    ''' earlier values.
    ''' </summary>
    Private mNumRegistros As Double

    Public Property idcaixa() As Integer
        Get
            Return midcaixa
        End Get
        Set(ByVal Value As Integer)
            midcaixa = Value
        End Set
    End Property

    Public Property numerocaixa() As String
        Get
            Return mnumerocaixa
        End Get
        Set(ByVal Value As String)
            mnumerocaixa = Value
        End Set
    End Property

    Public Property idcomputador() As String
        Get
            Return midcomputador
        End Get
        Set(ByVal Value As String)
            midcomputador = Value
        End Set
    End Property

    ''' <summary>
    ''' FecharCaixa also uses this field as the closing date, so before closing it must hold the
    ''' closing date.
    ''' </summary>
    Public Property dataabertura() As Date
        Get
            Return mdataabertura
        End Get
        Set(ByVal Value As Date)
            mdataabertura = Value
        End Set
    End Property

    ''' <summary>
    ''' FecharCaixa also writes this field into horariofechamento.
    ''' </summary>
    Public Property horarioabertura() As String
        Get
            Return mhorarioabertura
        End Get
        Set(ByVal Value As String)
            mhorarioabertura = Value
        End Set
    End Property

    ''' <summary>
    ''' FecharCaixa also writes this field into operadorfechamento.
    ''' </summary>
    Public Property operadorabertura() As Integer
        Get
            Return moperadorabertura
        End Get
        Set(ByVal Value As Integer)
            moperadorabertura = Value
        End Set
    End Property

    ''' <summary>
    ''' FecharCaixa also writes this field into supervisorfechamento.
    ''' </summary>
    Public Property supervisorabertura() As Integer
        Get
            Return msupervisorabertura
        End Get
        Set(ByVal Value As Integer)
            msupervisorabertura = Value
        End Set
    End Property

    Public Property saldoinicialdinheiro() As Decimal
        Get
            Return msaldoinicialdinheiro
        End Get
        Set(ByVal Value As Decimal)
            msaldoinicialdinheiro = Value
        End Set
    End Property

    Public Property saldoinicialcheque() As Decimal
        Get
            Return msaldoinicialcheque
        End Get
        Set(ByVal Value As Decimal)
            msaldoinicialcheque = Value
        End Set
    End Property

    Public Property saldoinicialoutros() As Decimal
        Get
            Return msaldoinicialoutros
        End Get
        Set(ByVal Value As Decimal)
            msaldoinicialoutros = Value
        End Set
    End Property

    Public Property saldoinicialtotal() As Decimal
        Get
            Return msaldoinicialtotal
        End Get
        Set(ByVal Value As Decimal)
            msaldoinicialtotal = Value
        End Set
    End Property

    Public Property saldofinaldinheiro() As Decimal
        Get
            Return msaldofinaldinheiro
        End Get
        Set(ByVal Value As Decimal)
            msaldofinaldinheiro = Value
        End Set
    End Property

    Public Property saldofinalcheque() As Decimal
        Get
            Return msaldofinalcheque
        End Get
        Set(ByVal Value As Decimal)
            msaldofinalcheque = Value
        End Set
    End Property

    Public Property saldofinaloutros() As Decimal
        Get
            Return msaldofinaloutros
        End Get
        Set(ByVal Value As Decimal)
            msaldofinaloutros = Value
        End Set
    End Property

    Public Property saldofinaltotal() As Decimal
        Get
            Return msaldofinaltotal
        End Get
        Set(ByVal Value As Decimal)
            msaldofinaltotal = Value
        End Set
    End Property

    Public Property datafechamento() As String
        Get
            Return mdatafechamento
        End Get
        Set(ByVal Value As String)
            mdatafechamento = Value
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
    ''' Each column is copied only when not null. A null column leaves the field's previous value in
    ''' place, including the defaults "" and 0 of a new instance.
    ''' </summary>
    Private Sub CarregarLinha(ByVal Linha As DataRow)
        If Not IsDBNull(Linha("idcaixa")) Then midcaixa = Linha("idcaixa")
        If Not IsDBNull(Linha("numerocaixa")) Then mnumerocaixa = Linha("numerocaixa")
        If Not IsDBNull(Linha("idcomputador")) Then midcomputador = Linha("idcomputador")
        If Not IsDBNull(Linha("dataabertura")) Then mdataabertura = Linha("dataabertura")
        If Not IsDBNull(Linha("horarioabertura")) Then mhorarioabertura = Linha("horarioabertura")
        If Not IsDBNull(Linha("operadorabertura")) Then moperadorabertura = Linha("operadorabertura")
        If Not IsDBNull(Linha("supervisorabertura")) Then msupervisorabertura = Linha("supervisorabertura")
        If Not IsDBNull(Linha("saldoinicialdinheiro")) Then msaldoinicialdinheiro = Linha("saldoinicialdinheiro")
        If Not IsDBNull(Linha("saldoinicialcheque")) Then msaldoinicialcheque = Linha("saldoinicialcheque")
        If Not IsDBNull(Linha("saldoinicialoutros")) Then msaldoinicialoutros = Linha("saldoinicialoutros")
        If Not IsDBNull(Linha("saldoinicialtotal")) Then msaldoinicialtotal = Linha("saldoinicialtotal")
        If Not IsDBNull(Linha("saldofinaldinheiro")) Then msaldofinaldinheiro = Linha("saldofinaldinheiro")
        If Not IsDBNull(Linha("saldofinalcheque")) Then msaldofinalcheque = Linha("saldofinalcheque")
        If Not IsDBNull(Linha("saldofinaloutros")) Then msaldofinaloutros = Linha("saldofinaloutros")
        If Not IsDBNull(Linha("saldofinaltotal")) Then msaldofinaltotal = Linha("saldofinaltotal")
        If Not IsDBNull(Linha("datafechamento")) Then mdatafechamento = Linha("datafechamento")
    End Sub

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim Dados As New clsDados
        ' The schema is written here as cat rather than taken from a variable. Campo goes into the
        ' SQL text as a column name, while the value goes through clsDados.ValorDoLiteral as @p0.
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tbcaixa Where " & Campo & " = @p0", clsDados.ValorDoLiteral(ValorAProcurar))
        NumRegistros = ds.Tables(0).Rows.Count
        ' Only the first matching row is loaded when several match.
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

    ''' <summary>The next code the table will give (AUTO_INCREMENT); after Gravar, the code written is BuscarCod - 1.</summary>
    Public Function BuscarCod() As Integer
        Dim Dados As New clsDados
        ' AUTO_INCREMENT in information_schema.tables is the counter of the MySQL table. The value
        ' is read, not reserved, so it matches the row Gravar writes only if no other insert into
        ' tbcaixa happens in between.
        Dim Cod As Integer = Dados.RetornarNumero("Select AUTO_INCREMENT From information_schema.tables Where table_schema = 'cat' And table_name = 'tbcaixa'")
        ' A result of 0 is turned into 1, the first code of an empty table.
        If Cod = 0 Then Cod = 1
        Return Cod
    End Function

    Public Sub Gravar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Insert Into cat.tbcaixa (")
        Sql.Append("numerocaixa, idcomputador, dataabertura, horarioabertura, operadorabertura, supervisorabertura, ")
        Sql.Append("saldoinicialdinheiro, saldoinicialcheque, saldoinicialoutros, saldoinicialtotal, saldofinaldinheiro, saldofinalcheque, ")
        Sql.Append("saldofinaloutros, saldofinaltotal")
        Sql.Append(") Values (")
        Sql.Append("@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, ")
        Sql.Append("@p10, @p11, @p12, @p13")
        Sql.Append(")")
        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString, _
            mnumerocaixa, midcomputador, mdataabertura, mhorarioabertura, moperadorabertura, msupervisorabertura, _
            msaldoinicialdinheiro, msaldoinicialcheque, msaldoinicialoutros, msaldoinicialtotal, msaldofinaldinheiro, msaldofinalcheque, _
            msaldofinaloutros, msaldofinaltotal)
    End Sub

    Public Sub Editar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Update cat.tbcaixa Set ")
        Sql.Append("numerocaixa = @p0, idcomputador = @p1, dataabertura = @p2, horarioabertura = @p3, operadorabertura = @p4, ")
        Sql.Append("supervisorabertura = @p5, saldoinicialdinheiro = @p6, saldoinicialcheque = @p7, saldoinicialoutros = @p8, saldoinicialtotal = @p9, ")
        Sql.Append("saldofinaldinheiro = @p10, saldofinalcheque = @p11, saldofinaloutros = @p12, saldofinaltotal = @p13")
        Sql.Append(" Where idcaixa = @p14")
        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString, _
            mnumerocaixa, midcomputador, mdataabertura, mhorarioabertura, moperadorabertura, msupervisorabertura, _
            msaldoinicialdinheiro, msaldoinicialcheque, msaldoinicialoutros, msaldoinicialtotal, msaldofinaldinheiro, msaldofinalcheque, _
            msaldofinaloutros, msaldofinaltotal, midcaixa)
    End Sub

    ''' <summary>True when the cash register of day pData was opened and not yet closed.</summary>
    Public Function CaixaAberto(ByVal pData As String) As Boolean
        ' Text that is not a date returns False before CDate could throw, so it reads as a closed
        ' cash register.
        If Not IsDate(pData) Then Return False
        Dim Dados As New clsDados
        ' .Date drops the time part, so a row matches only when its stored dataabertura equals
        ' that midnight value. Several open rows for one day still give True.
        Dim ds As DataSet = Dados.RetornarDataSet("Select idcaixa From cat.tbcaixa Where dataabertura = @p0 And datafechamento Is Null", CDate(pData).Date)
        Return ds.Tables(0).Rows.Count > 0
    End Function

    ''' <summary>
    ''' Writes the closing of cash register idcaixa with the closing balances; the closing date, time, operator and
    ''' supervisor come from dataabertura, horarioabertura, operadorabertura and supervisorabertura. A date up to 1900
    ''' (reopening) clears the closing, and the day's cash register is open again.
    ''' </summary>
    Public Sub FecharCaixa()
        ' Starts as null. A dataabertura never set has year 1, so it writes null just as an
        ' explicit reopening date up to 1900 does.
        Dim DataFechamento As Object = DBNull.Value
        If Year(mdataabertura) > 1900 Then DataFechamento = mdataabertura
        Dim Dados As New clsDados
        ' The closing values come from the opening fields, so the caller must put the closing
        ' date, time, operator and supervisor into them before calling. idcaixa binds last as @p8.
        Dados.ExecutarComando("Update cat.tbcaixa Set datafechamento = @p0, horariofechamento = @p1, operadorfechamento = @p2, supervisorfechamento = @p3, " & _
            "saldofinaldinheiro = @p4, saldofinalcheque = @p5, saldofinaloutros = @p6, saldofinaltotal = @p7 Where idcaixa = @p8", DataFechamento, mhorarioabertura, moperadorabertura, msupervisorabertura, msaldofinaldinheiro, msaldofinalcheque, msaldofinaloutros, msaldofinaltotal, midcaixa)
    End Sub

    ''' <summary>Deletes the opening of cash register idcaixa with its balances per payment method.</summary>
    Public Sub Excluir()
        Dim Dados As New clsDados
        ' The rows of tbcaixadetalhes are removed first so that none is left pointing to an
        ' idcaixa already removed from tbcaixa. The two commands run separately.
        Dados.ExecutarComando("Delete From cat.tbcaixadetalhes Where idcaixa = @p0", midcaixa)
        Dados.ExecutarComando("Delete From cat.tbcaixa Where idcaixa = @p0", midcaixa)
    End Sub

End Class
