''' <summary>
''' Represents one department row of tbdepartamento, with the table name prefixed by vNomeEsquema,
''' and reads and writes it through clsDados using SQL built as text. buscar and buscarPorCampo load
''' the first matching row into coddepartamento and descricao and store the match count in
''' numregistros. editar and excluir act on the row whose coddepartamento is held at the time of the
''' call, so that field has to be loaded or set first. gravar inserts a new row and writes the code
''' itself only when vGerarCodigo is True. pesquisar returns the matching rows as a DataSet.
''' </summary>
Public Class clndepartamento

    Private mcoddepartamento As Integer
    Private mdescricao As String
    Private mNumRegistros As Double

    ''' <summary>
    ''' The property is exposed as Integer but kept in a Double field, so each get and set converts
    ''' between the two.
    ''' </summary>
    Public Property numregistros() As Integer
        Get
            Return mNumRegistros
        End Get
        Set(ByVal value As Integer)
            mNumRegistros = value
        End Set
    End Property

    Public Property coddepartamento() As Integer
        Get
            Return mcoddepartamento
        End Get
        Set(ByVal value As Integer)
            mcoddepartamento = value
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

    Public Sub buscar()
        Dim SQL As String
        SQL = "select * from " & vNomeEsquema & "tbdepartamento where coddepartamento=" & mcoddepartamento & ""

        Dim dt As DataSet
        Dim objDados As New clsDados
        dt = objDados.RetornarDataSet(SQL)
        numregistros = dt.Tables(0).Rows.Count

        If dt.Tables(0).Rows.Count > 0 Then
            ' Columns are read by position, so the first column must hold the code and the second
            ' the description.
            coddepartamento = CInt(dt.Tables(0).Rows(0)(0))
            descricao = CStr(dt.Tables(0).Rows(0)(1))
        End If
    End Sub
    Public Sub buscarPorCampo(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim SQL As String
        ' The value is upper-cased and its quotes doubled before being wrapped in quotes, so
        ' buscarPorCampo("descricao", "rh's") searches for descricao='RH''S'. The value is always
        ' compared as text, whatever its type.
        SQL = "select * from " & vNomeEsquema & "tbdepartamento where " & Campo & "='" & Replace(ValorAProcurar.ToString.ToUpper, "'", "''") & "'"
        Dim dt As DataSet
        Dim objDados As New clsDados
        dt = objDados.RetornarDataSet(SQL)
        numregistros = dt.Tables(0).Rows.Count
        If dt.Tables(0).Rows.Count > 0 Then
            coddepartamento = CInt(dt.Tables(0).Rows(0)(0))
            descricao = CStr(dt.Tables(0).Rows(0)(1))
        End If
    End Sub
    ''' <summary>
    ''' Follows the same rule as clnEcf.BuscarCod: it returns the highest stored code, or 1 when
    ''' clsDados returns 0.
    ''' </summary>
    Public Function buscarcod() As Integer
        Dim SQL As String
        SQL = "select (coddepartamento) from " & vNomeEsquema & "tbdepartamento order by coddepartamento desc limit 1 "
        Dim objDados As New clsDados

        buscarcod = objDados.RetornarIdNumerico(SQL)

        If buscarcod = 0 Then
            buscarcod = 1
        End If
    End Function

    Public Sub editar()
        Dim SQL As New Text.StringBuilder()

        SQL.Append("update " & vNomeEsquema & "tbdepartamento ")
        SQL.Append("set ")
        ' The code is written back to its own value, so in effect only descricao changes.
        SQL.Append("coddepartamento=")
        SQL.Append(mcoddepartamento)
        SQL.Append(", descricao='")
        SQL.Append(Replace(mdescricao, "'", "''"))
        SQL.Append("'")

        SQL.Append(" where coddepartamento=")
        SQL.Append("" & mcoddepartamento & ";")
        Dim objDados As New clsDados
        objDados.ExecutarComando(SQL.ToString)
    End Sub

    ''' <summary>
    ''' Deletes by the coddepartamento held on the object, so loading or setting it first selects
    ''' the target row.
    ''' </summary>
    Public Sub excluir()
        Dim SQL As New Text.StringBuilder()

        SQL.Append("delete from " & vNomeEsquema & "tbdepartamento ")
        SQL.Append("where coddepartamento=")
        SQL.Append(mcoddepartamento)

        Dim objDados As New clsDados
        objDados.ExecutarComando(SQL.ToString())
    End Sub

    Public Sub gravar()
        Dim SQL As New Text.StringBuilder()

        SQL.Append("insert into " & vNomeEsquema & "tbdepartamento ")
        SQL.Append(" (")
        ' When vGerarCodigo is True, the held mcoddepartamento is inserted explicitly. Otherwise
        ' the column is left out and the database fills it.
        If vGerarCodigo = True Then
            SQL.Append("coddepartamento,")
        End If
        SQL.Append("descricao")
        SQL.Append(") ")
        SQL.Append(" values (")
        If vGerarCodigo = True Then
            SQL.Append(" " & mcoddepartamento & ", ")
        End If
        ' Quotes in the description are doubled here, not stripped as in clnEcf, so the text is
        ' stored unchanged.
        SQL.Append(" '" & Replace(mdescricao, "'", "''") & "'")
        SQL.Append(");")

        Dim objDados As New clsDados
        objDados.ExecutarComando(SQL.ToString)

    End Sub

    Public Function pesquisar(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet
        Dim SQL As New Text.StringBuilder()

        ' As in clnEcf.Pesquisar, campo and parametro are spliced in as text, and only valor is
        ' sent as parameter @p0.
        SQL.Append("select * from " & vNomeEsquema & "tbdepartamento ")
        SQL.Append("where " & campo & " ")
        SQL.Append(parametro & " ")
        SQL.Append("@p0")
        Dim sql2 As String = SQL.ToString()

        Dim dt As DataSet
        Dim objDados As New clsDados
        dt = objDados.RetornarDataSet(SQL.ToString, clsDados.ValorDoLiteral(valor))
        Return dt
    End Function
End Class
