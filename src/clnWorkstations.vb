''' <summary>
''' Keeps one row of cat.tbworkstations in private fields behind properties, and moves it to and
''' from the database through SQL text that a new clsDados runs on each call. Buscar copies the
''' first matching row into the fields. Gravar inserts the fields as a new row, while Editar and
''' Excluir act on the row whose id equals idworkstation, so that id must be set first, by Buscar or
''' by the property. Pesquisar returns a raw DataSet instead, and BuscaUsuariosAtivos counts
''' recently active stations into QtdUsuariosAtivos. Buscar and BuscaUsuariosAtivos both overwrite
''' NumRegistros with their row counts.
''' </summary>
Public Class clnWorkstations

    Private midworkstation As Integer
    Private mdescricao As String
    Private mipatual As String
    Private mecf As String
    Private mestacaocomecf As Boolean
    Private mdatacadastro As Date
    Private mdataultimoacesso As Date
    Private mhorarioultimoacesso As String
    Private mhorarioultimomovimento As String
    Private mNumRegistros As Double
    Private mQtdUsuariosAtivos As Integer

    Property idworkstation() As Integer
        Get
            Return midworkstation
        End Get
        Set(ByVal value As Integer)
            midworkstation = value
        End Set
    End Property

    Property QtdUsuariosAtivos() As Integer
        Get
            Return mQtdUsuariosAtivos
        End Get
        Set(ByVal value As Integer)
            mQtdUsuariosAtivos = value
        End Set
    End Property

    Property descricao() As String
        Get
            Return mdescricao
        End Get
        Set(ByVal Value As String)
            mdescricao = Value
        End Set
    End Property

    Property ipatual() As String
        Get
            Return mipatual
        End Get
        Set(ByVal Value As String)
            mipatual = Value
        End Set
    End Property

    Property ecf() As String
        Get
            Return mecf
        End Get
        Set(ByVal Value As String)
            mecf = Value
        End Set
    End Property

    Property estacaocomecf() As Boolean
        Get
            Return mestacaocomecf
        End Get
        Set(ByVal Value As Boolean)
            mestacaocomecf = Value
        End Set
    End Property
    Property datacadastro() As Date
        Get
            Return mdatacadastro
        End Get
        Set(ByVal value As Date)
            mdatacadastro = value
        End Set
    End Property

    Property dataultimoacesso() As Date
        Get
            Return mdataultimoacesso
        End Get
        Set(ByVal value As Date)
            mdataultimoacesso = value
        End Set
    End Property

    Property horarioultimoacesso() As String
        Get
            Return mhorarioultimoacesso
        End Get
        Set(ByVal Value As String)
            mhorarioultimoacesso = Value
        End Set
    End Property

    Property horarioultimomovimento() As String
        Get
            Return mhorarioultimomovimento
        End Get
        Set(ByVal Value As String)
            mhorarioultimomovimento = Value
        End Set
    End Property

    Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal value As Double)
            mNumRegistros = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the highest existing idworkstation, e.g. 7 when ids 1 to 7 exist, and returns it as it
    ''' is. A result of 0 from RetornarIdNumerico is replaced by 1.
    ''' </summary>
    Public Function BuscarCod() As Integer

        Dim str As String
        str = "Select idworkstation From cat.tbworkstations order by idworkstation desc limit 1"
        Dim D As New clsDados()
        BuscarCod = D.RetornarIdNumerico(str)
        If BuscarCod = 0 Then
            BuscarCod = 1
        End If

    End Function

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)

        Dim Str As String
        Dim t As Type
        t = ValorAProcurar.GetType()
        ' String and Char values are quoted, and any other type is inlined through its string
        ' form, e.g. 5 gives "idworkstation=5". Campo goes into the text as written.
        If t.ToString = "System.String" Or t.ToString = "System.Char" Then
            Str = "Select * From cat.tbworkstations Where " & Campo & "='" & ValorAProcurar & "'"
        Else
            Str = "Select * From cat.tbworkstations Where " & Campo & "=" & ValorAProcurar & ""
        End If
        ' This collapses every pair of adjacent single quotes into one, across the whole query
        ' text and not only the value.
        Str = Replace(Str, "''", "'")
        Dim dt As DataSet
        Dim D As New clsDados()
        dt = D.RetornarDataSet(Str)
        ' NumRegistros holds the row count. With zero rows, or with a DBNull column, the matching
        ' fields keep whatever values they had before the call.
        NumRegistros = dt.Tables(0).Rows.Count
        If NumRegistros > 0 Then
            ' Only row 0 is copied, even when the filter matches several rows.
            If Not IsDBNull(dt.Tables(0).Rows(0)("idworkstation")) Then idworkstation = dt.Tables(0).Rows(0)("idworkstation")
            If Not IsDBNull(dt.Tables(0).Rows(0)("descricao")) Then descricao = dt.Tables(0).Rows(0)("descricao")
            If Not IsDBNull(dt.Tables(0).Rows(0)("ipatual")) Then ipatual = dt.Tables(0).Rows(0)("ipatual")
            If Not IsDBNull(dt.Tables(0).Rows(0)("ecf")) Then ecf = dt.Tables(0).Rows(0)("ecf")
            If Not IsDBNull(dt.Tables(0).Rows(0)("estacaocomecf")) Then estacaocomecf = dt.Tables(0).Rows(0)("estacaocomecf")
            If Not IsDBNull(dt.Tables(0).Rows(0)("datacadastro")) Then datacadastro = dt.Tables(0).Rows(0)("datacadastro")
            If Not IsDBNull(dt.Tables(0).Rows(0)("dataultimoacesso")) Then dataultimoacesso = dt.Tables(0).Rows(0)("dataultimoacesso")
            If Not IsDBNull(dt.Tables(0).Rows(0)("horarioultimoacesso")) Then horarioultimoacesso = dt.Tables(0).Rows(0)("horarioultimoacesso")
            If Not IsDBNull(dt.Tables(0).Rows(0)("horarioultimomovimento")) Then horarioultimomovimento = dt.Tables(0).Rows(0)("horarioultimomovimento")
        End If

    End Sub

    Public Sub Gravar()

        ' idworkstation is not in the column list, so the insert does not write the value held in
        ' that field.
        Dim strSql As New System.Text.StringBuilder
        strSql.Append("insert into cat.tbworkstations ")
        strSql.Append(" (")
        strSql.Append("descricao")
        strSql.Append(", ")
        strSql.Append("ipatual")
        strSql.Append(", ")
        strSql.Append("ecf")
        strSql.Append(", ")
        strSql.Append("estacaocomecf")
        strSql.Append(", ")
        strSql.Append("datacadastro")
        strSql.Append(", ")
        strSql.Append("dataultimoacesso")
        strSql.Append(", ")
        strSql.Append("horarioultimoacesso")
        strSql.Append(", ")
        strSql.Append("horarioultimomovimento")
        strSql.Append(") ")
        strSql.Append(" VALUES (")
        ' Single quotes are removed rather than escaped, e.g. "Sala D'Ajuda" is stored as "Sala
        ' DAjuda". The same holds for every text column here and in Editar.
        strSql.Append("'" & Replace(mdescricao, "'", "") & "'")
        strSql.Append(", ")
        strSql.Append("'" & Replace(mipatual, "'", "") & "'")
        strSql.Append(", ")
        strSql.Append("'" & Replace(mecf, "'", "") & "'")
        strSql.Append(", ")
        ' The boolean goes through modMileRo.formatoBoleano and is quoted. The two dates below are
        ' appended without quotes, exactly as FormatoDataSql returns them.
        strSql.Append("'" & modMileRo.formatoBoleano(mestacaocomecf) & "'")
        strSql.Append(", ")
        strSql.Append("" & modMileRo.FormatoDataSql(mdatacadastro) & "")
        strSql.Append(", ")
        strSql.Append("" & modMileRo.FormatoDataSql(mdataultimoacesso) & "")
        strSql.Append(", ")
        strSql.Append("'" & Replace(mhorarioultimoacesso, "'", "") & "'")
        strSql.Append(", ")
        strSql.Append("'" & Replace(mhorarioultimomovimento, "'", "") & "'")
        strSql.Append(");")
        Dim D As New clsDados()
        D.ExecutarComando(strSql.ToString)

    End Sub

    Public Sub Editar()

        ' Every column except the key is written from the current fields, so the stored values are
        ' replaced by whatever those fields hold, even ones never set.
        Dim strSql As New System.Text.StringBuilder
        strSql.Append("Update cat.tbworkstations ")
        strSql.Append("set ")
        strSql.Append("descricao=")
        strSql.Append("'" & Replace(mdescricao, "'", "") & "'")
        strSql.Append(", ")
        strSql.Append("ipatual=")
        strSql.Append("'" & Replace(mipatual, "'", "") & "'")
        strSql.Append(", ")
        strSql.Append("ecf=")
        strSql.Append("'" & Replace(mecf, "'", "") & "'")
        strSql.Append(", ")
        strSql.Append("estacaocomecf=")
        strSql.Append("'" & modMileRo.formatoBoleano(mestacaocomecf) & "'")
        strSql.Append(", ")
        strSql.Append("datacadastro=")
        strSql.Append(FormatoDataSql(mdatacadastro))
        strSql.Append(", ")
        strSql.Append("dataultimoacesso=")
        strSql.Append(FormatoDataSql(mdataultimoacesso))
        strSql.Append(", ")
        strSql.Append("horarioultimoacesso=")
        strSql.Append("'" & Replace(mhorarioultimoacesso, "'", "") & "'")
        strSql.Append(", ")
        strSql.Append("horarioultimomovimento=")
        strSql.Append("'" & Replace(mhorarioultimomovimento, "'", "") & "'")
        strSql.Append(" where idworkstation=")
        strSql.Append("" & CStr(midworkstation) & ";")
        Dim D As New clsDados()
        D.ExecutarComando(strSql.ToString)

    End Sub

    Public Sub Excluir()

        Dim strSql As New System.Text.StringBuilder
        strSql.Append("Delete From cat.tbworkstations ")
        strSql.Append(" where idworkstation=")
        ' As in Editar, the target is the current midworkstation, which is 0 on a new instance
        ' until it is set.
        strSql.Append("" & CStr(midworkstation) & ";")
        Dim D As New clsDados()
        D.ExecutarComando(strSql.ToString)

    End Sub

    Public Function Pesquisar(Campo As String, Parametro As String, Valor As String, tipo As String) As DataSet
        Dim strSql As New Text.StringBuilder
        strSql.Append("Select * From cat.tbworkstations ")
        ' Campo and Parametro are spliced into the text, while only Valor is bound as @p0, after
        ' clsDados.ValorDoLiteral converts it. For example, "descricao" with "like" yields "where
        ' descricao like @p0".
        strSql.Append("where " & Campo & " ")
        strSql.Append(Parametro & " ")
        strSql.Append("@p0")
        Dim str1 As String
        str1 = strSql.ToString
        Dim ds As DataSet
        Dim D As New clsDados()
        ds = D.RetornarDataSet(strSql.ToString, clsDados.ValorDoLiteral(Valor))
        Pesquisar = ds
    End Function

    Public Sub BuscaUsuariosAtivos(ByVal pAData As String, ByVal pDelay As String)

        Dim Str As String
        Dim dt As DataSet
        Dim D As New clsDados()
        Dim i As Integer
        Dim pQtd As Integer
        pQtd = 0
        ' Only rows whose dataultimoacesso equals pAData, formatted by FormatoDataSql, are
        ' considered, and NumRegistros is overwritten with their count.
        Str = "Select * From cat.tbworkstations Where dataultimoacesso = " & FormatoDataSql(pAData) & ""
        dt = D.RetornarDataSet(Str)
        NumRegistros = dt.Tables(0).Rows.Count
        For i = 0 To NumRegistros - 1
            ' A station counts as active when its horarioultimomovimento is not null, not blank,
            ' and difTempo from that time to now is below pDelay.
            If Not IsDBNull(dt.Tables(0).Rows(i).Item("horarioultimomovimento")) Then
                If Not dt.Tables(0).Rows(i)("horarioultimomovimento").ToString.Trim = "" Then
                    ' Mid(..., 1, 8) keeps the hh:mm:ss part of the time of day, e.g.
                    ' "14:05:09.1234567" becomes "14:05:09".
                    If modMileRo.difTempo(dt.Tables(0).Rows(i)("horarioultimomovimento"),
                    Mid(DateTime.Now.TimeOfDay.ToString, 1, 8)) < pDelay Then
                        pQtd = pQtd + 1
                    End If
                End If
            End If
        Next
        ' The count is stored only here, so QtdUsuariosAtivos keeps its old value if the query
        ' throws.
        QtdUsuariosAtivos = pQtd
    End Sub

End Class
