Public Class clnbancos
    Private mcodbanco As Integer
    Public Property codbanco() As Integer
        Get
            Return mcodbanco
        End Get
        Set(ByVal value As Integer)
            mcodbanco = value
        End Set
    End Property

    Private mdescricao As String
    Public Property descricao() As String
        Get
            Return mdescricao
        End Get
        Set(ByVal value As String)
            mdescricao = value
        End Set
    End Property

    Private mnumbanco As String
    Public Property numbanco() As String
        Get
            Return mnumbanco
        End Get
        Set(ByVal value As String)
            mnumbanco = value
        End Set
    End Property

    ' How many rows the last search found.
    Public Property numregistros As Integer

    Public Sub buscar()
        Dim sql As String
        ' vNomeEsquema is joined straight onto tbbancos, so any schema name it holds must carry
        ' its own trailing dot.
        sql = "select * from " & vNomeEsquema & "tbbancos where codbanco=" & mcodbanco & ""
        Dim ds As DataSet
        Dim obj As New clsDados
        ds = obj.RetornarDataSet(sql)
        numregistros = ds.Tables(0).Rows.Count
        ' descricao is cleared first, so a code with no matching row leaves it empty, while
        ' codbanco and numbanco keep their previous values.
        descricao = ""
        If (ds.Tables(0).Rows.Count > 0) Then
            ' Columns are read by position, so this relies on the table's column order being
            ' codbanco, numbanco, descricao.
            codbanco = ds.Tables(0).Rows(0).Item(0)
            numbanco = ds.Tables(0).Rows(0).Item(1)
            descricao = ds.Tables(0).Rows(0).Item(2)
        End If
    End Sub
    ''' <summary>
    ''' Looks up by bank number instead of code and reads columns by name. Unlike buscar, it does
    ''' not update numregistros.
    ''' </summary>
    Public Sub buscarnum()
        Dim sql As String
        sql = "select * from " & vNomeEsquema & "tbbancos where numbanco='" & Replace(mnumbanco, "'", "''") & "'"
        Dim ds As DataSet
        Dim obj As New clsDados
        ds = obj.RetornarDataSet(sql)
        descricao = ""
        If (ds.Tables(0).Rows.Count > 0) Then
            codbanco = ds.Tables(0).Rows(0).Item("codbanco")
            numbanco = ds.Tables(0).Rows(0).Item("numbanco")
            descricao = ds.Tables(0).Rows(0).Item("descricao")
        End If
    End Sub
    ''' <summary>
    ''' Gives the highest stored codbanco, or 1 when the lookup returns 0. With codes 1, 2 and 5 the
    ''' result is 5.
    ''' </summary>
    Public Function buscarcod() As Integer
        Dim sql As String
        sql = "select (codbanco) from " & vNomeEsquema & "tbbancos order by codbanco desc limit 1"
        Dim idretorno As Integer
        Dim obj As New clsDados
        idretorno = obj.RetornarIdNumerico(sql)
        If idretorno = 0 Then
            idretorno = 1
        End If
        Return idretorno
    End Function

    Public Sub editar()
        Dim sql As New System.Text.StringBuilder
        sql.Append("update " & vNomeEsquema & "tbbancos ")
        sql.Append("set ")
        ' codbanco is written back with its own value, since the where clause matches on that same
        ' field.
        sql.Append("codbanco=")
        sql.Append("" & mcodbanco)
        sql.Append(", descricao='")
        sql.Append("" & Replace(mdescricao, "'", "''") & "'")
        sql.Append(", numbanco='")
        sql.Append("" & Replace(mnumbanco, "'", "''") & "'")
        sql.Append(" where codbanco=")
        sql.Append("" & mcodbanco & ";")
        Dim obj As New clsDados
        obj.ExecutarComando(sql.ToString)
    End Sub

    Public Sub excluir()
        Dim sql As New System.Text.StringBuilder
        sql.Append("delete from " & vNomeEsquema & "tbbancos ")
        sql.Append("where codbanco=")
        sql.Append("" & mcodbanco)
        Dim obj As New clsDados
        obj.ExecutarComando(sql.ToString)
    End Sub

    Public Sub gravar()
        Dim sql As New System.Text.StringBuilder
        sql.Append("insert into " & vNomeEsquema & "tbbancos ")
        sql.Append(" (")
        ' When vGerarCodigo is set, mcodbanco is inserted explicitly, giving for example values (
        ' 12, 'Central', '001'). Otherwise codbanco is left out of both the column list and the
        ' values.
        If vGerarCodigo Then
            sql.Append("codbanco, ")
        End If
        sql.Append("descricao, ")
        sql.Append("numbanco")
        sql.Append(") ")
        sql.Append(" values (")
        If vGerarCodigo Then
            sql.Append(" " & mcodbanco & ",")
        End If
        sql.Append(" '" & Replace(mdescricao, "'", "''") & "', ")
        sql.Append(" '" & Replace(mnumbanco, "'", "''") & "'")
        sql.Append(");")
        Dim obj As New clsDados
        obj.ExecutarComando(sql.ToString)
    End Sub

    Public Function pesquisar(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet
        Dim sql As New System.Text.StringBuilder
        sql.Append("select * from " & vNomeEsquema & "tbbancos ")
        sql.Append("where " & campo & " ")
        sql.Append(parametro & " ")
        ' The search value goes in as parameter @p0 after conversion by clsDados.ValorDoLiteral,
        ' while campo and parametro are still pasted into the text. For example, campo numbanco
        ' and parametro = give where numbanco = @p0.
        sql.Append("@p0")
        Dim vsql As String
        vsql = sql.ToString
        Dim ds As DataSet
        Dim obj As New clsDados
        ds = obj.RetornarDataSet(sql.ToString, clsDados.ValorDoLiteral(valor))
        Return ds
    End Function

End Class
