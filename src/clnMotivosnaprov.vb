Imports MileRo.clsDados


Public Class clnMotivosnaprov

    ''' <summary>
    ''' These fields mirror the columns of cat.tbmotivosnaprov: Buscar and Buscar2 fill them from
    ''' the first matching row, and Gravar, Editar and Excluir read them to build their SQL.
    ''' </summary>
    Private midmotivonaprov As Integer
    Private mdescricao As String
    Private minviavel As Integer

    ''' <summary>
    ''' Holds the row count of the last Buscar or Buscar2 call; the other fields are meaningful only
    ''' while this is above zero.
    ''' </summary>
    Private mNumRegistros As Double
    Public Property idmotivonaprov() As Integer
        Get
            Return midmotivonaprov
        End Get
        Set(ByVal value As Integer)
            midmotivonaprov = value
        End Set
    End Property
    Public Property descricao() As String
        Get
            Return mdescricao
        End Get
        Set(ByVal value As String)
            mdescricao = value
        End Set
    End Property
    Public Property inviavel() As Integer
        Get
            Return minviavel
        End Get
        Set(ByVal value As Integer)
            minviavel = value
        End Set
    End Property

    ''' <summary>
    ''' Orders ids descending and takes one row, so with ids 3, 7 and 12 the query yields 12; a
    ''' result of 0 from RetornarIdNumerico is turned into 1, so this method never returns 0.
    ''' </summary>
    Public Function BuscarCod() As Integer
        Dim vSql As String = "Select idmotivonaprov From cat.tbmotivosnaprov order by idmotivonaprov desc limit 1"
        Dim vdados As New clsDados
        BuscarCod = vdados.RetornarIdNumerico(vSql)
        If BuscarCod = 0 Then BuscarCod = 1
    End Function
    ''' <summary>
    ''' Builds an equality filter on Campo, which is spliced in as written and so must be a real
    ''' column name. Only the first row is copied, and a column that is DBNull leaves its property
    ''' unchanged. When no row matches, every property keeps its earlier value, so callers should
    ''' check NumRegistros. A Nothing value fails at GetType before any query runs.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim vSql As String
        Dim vTipo As Type = ValorAProcurar.GetType
        ' Char is grouped with String so that both get quoted: Buscar("idmotivonaprov", 5) gives
        ' "Where idmotivonaprov=5", while a string value is wrapped in quotes after passing
        ' through TratarTexto.
        If vTipo.ToString = "System.String" Or vTipo.ToString = "System.Char" Then
            vSql = "Select * From cat.tbmotivosnaprov Where " & Campo & "='" & TratarTexto(CStr(ValorAProcurar)) & "'"
        Else
            vSql = "Select * From cat.tbmotivosnaprov Where " & Campo & "=" & ValorAProcurar & ""
        End If
        Dim vdataset As DataSet
        Dim vdados As New clsDados
        vdataset = vdados.RetornarDataSet(vSql)
        Me.NumRegistros = vdataset.Tables(0).Rows.Count
        If Me.NumRegistros > 0 Then
            If Not IsDBNull(vdataset.Tables(0).Rows(0)("idmotivonaprov")) Then Me.idmotivonaprov = CInt(vdataset.Tables(0).Rows(0)("idmotivonaprov"))
            If Not IsDBNull(vdataset.Tables(0).Rows(0)("descricao")) Then Me.descricao = CStr(vdataset.Tables(0).Rows(0)("descricao"))
            ' Unlike the two lines above, the value is assigned without CInt and relies on
            ' implicit conversion to Integer.
            If Not IsDBNull(vdataset.Tables(0).Rows(0)("inviavel")) Then Me.inviavel = vdataset.Tables(0).Rows(0)("inviavel")
        End If
    End Sub
    ''' <summary>
    ''' Same lookup as Buscar, plus a restriction to one key; pIdPk is appended unquoted, so it must
    ''' hold numeric text, e.g. Buscar2("descricao", "X", "4") ends with "and idmotivonaprov = 4".
    ''' </summary>
    Public Sub Buscar2(ByVal Campo As String, ByVal ValorAProcurar As Object, ByVal pIdPk As String)
        Dim vSql As String
        Dim vTipo As Type = ValorAProcurar.GetType
        If vTipo.ToString = "System.String" Or vTipo.ToString = "System.Char" Then
            vSql = "Select * From cat.tbmotivosnaprov Where " & Campo & "='" & TratarTexto(CStr(ValorAProcurar)) & "' and idmotivonaprov = " & pIdPk & " "
        Else
            vSql = "Select * From cat.tbmotivosnaprov Where " & Campo & "=" & ValorAProcurar & "  and idmotivonaprov = " & pIdPk & " "
        End If
        Dim vdataset As DataSet
        Dim vdados As New clsDados
        vdataset = vdados.RetornarDataSet(vSql)
        Me.NumRegistros = vdataset.Tables(0).Rows.Count
        If Me.NumRegistros > 0 Then
            If Not IsDBNull(vdataset.Tables(0).Rows(0)("idmotivonaprov")) Then Me.idmotivonaprov = CInt(vdataset.Tables(0).Rows(0)("idmotivonaprov"))
            If Not IsDBNull(vdataset.Tables(0).Rows(0)("descricao")) Then Me.descricao = CStr(vdataset.Tables(0).Rows(0)("descricao"))
            If Not IsDBNull(vdataset.Tables(0).Rows(0)("inviavel")) Then Me.inviavel = vdataset.Tables(0).Rows(0)("inviavel")
        End If
    End Sub
    ''' <summary>
    ''' Inserts only descricao and inviavel, leaving idmotivonaprov to the database, then reads the
    ''' first cell of "Select last_insert_id()" through the same clsDados object. The new id is
    ''' returned but not stored in midmotivonaprov, so the caller must set it before calling Editar
    ''' or Excluir.
    ''' </summary>
    Public Function Gravar() As Integer
        Dim sql As New System.Text.StringBuilder
        sql.Append("insert into cat.tbmotivosnaprov ")
        sql.Append(" (")
        sql.Append("descricao")
        sql.Append(", ")
        sql.Append("inviavel")
        sql.Append(") ")

        sql.Append(" VALUES (")
        ' Apostrophes are stripped from the description before TratarTexto runs, so "can't" is
        ' stored as "cant".
        sql.Append("'" & TratarTexto(Replace(mdescricao, "'", "")) & "'")
        sql.Append(", ")
        sql.Append("" & minviavel & "")
        sql.Append(");")

        Dim db As New clsDados
        db.ExecutarComando(sql.ToString)
        Dim dsRetorno As DataSet
        dsRetorno = db.RetornarDataSet("Select last_insert_id()")
        Dim vId As Integer
        vId = dsRetorno.Tables(0).Rows(0)(0)
        dsRetorno = Nothing
        Return vId

    End Function
    ''' <summary>
    ''' Rewrites descricao and inviavel on the row whose key equals midmotivonaprov; that key must
    ''' be set first, and if no row matches, nothing changes.
    ''' </summary>
    Public Sub Editar()
        Dim sql As New System.Text.StringBuilder
        sql.Append("Update cat.tbmotivosnaprov ")
        sql.Append("set ")
        sql.Append("descricao=")
        sql.Append("'" & TratarTexto(Replace(mdescricao, "'", "")) & "'")
        sql.Append(", ")
        sql.Append("inviavel=")
        sql.Append("" & minviavel & "")
        sql.Append(" where idmotivonaprov=")
        sql.Append(midmotivonaprov & ";")
        Dim vdados As New clsDados
        vdados.ExecutarComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' Deletes by midmotivonaprov alone; with the field never set it targets id 0.
    ''' </summary>
    Public Sub Excluir()
        Dim sql As New System.Text.StringBuilder
        sql.Append("Delete From cat.tbmotivosnaprov ")
        sql.Append(" where idmotivonaprov=")
        sql.Append("" & midmotivonaprov & ";")
        Dim vdados As New clsDados
        vdados.ExecutarComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' Campo, Parametro and Valor are concatenated as written, so Valor must already be an SQL
    ''' literal: ("descricao", "like", "'%a%'") gives "where descricao like '%a%'".
    ''' </summary>
    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim sql As New System.Text.StringBuilder
        sql.Append("Select * From cat.tbmotivosnaprov ")
        sql.Append("where " + Campo + " ")
        sql.Append(Parametro + " ")
        sql.Append(Valor)
        Dim SQLComando As String = sql.ToString
        Dim vdataset As DataSet
        Dim vdados As New clsDados
        vdataset = vdados.RetornarDataSet(SQLComando)
        Return vdataset
    End Function
    Public Function PesquisarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pLinhas As Integer) As DataSet
        Dim sql As New System.Text.StringBuilder
        sql.Append("Select * From cat.tbmotivosnaprov ")
        sql.Append("where " + Campo + " ")
        sql.Append(Parametro + " ")
        sql.Append("@p0")
        sql.Append(" limit " & pLinhas & " ")
        Dim SQLComando As String = sql.ToString
        Dim vdataset As DataSet
        Dim vdados As New clsDados
        vdataset = vdados.RetornarDataSet(SQLComando, clsDados.ValorDoLiteral(Valor))
        Return vdataset
    End Function

    Public Property NumRegistros As Double
        Get
            Return mNumRegistros
        End Get
        Set(value As Double)
            mNumRegistros = value
        End Set
    End Property
End Class
