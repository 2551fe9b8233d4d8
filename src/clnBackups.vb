''' <summary>
''' Maps rows of the cat.tbbackups table onto one object and back. The properties hold a backup's
''' id, date and location. Buscar and Buscar2 fill them from the first matching row, while Gravar,
''' Editar and Excluir write them out as SQL built by string concatenation. Every query goes through
''' a new clsDados instance, so no connection state is kept between calls. Paths are stored with
''' forward slashes and read back with backslashes. Editar and Excluir act on the id already held,
''' so that id must be set first, for instance by Buscar.
''' </summary>
Public Class clnBackups
    Private midbackup As Integer
    Public Property idbackup() As Integer
        Get
            Return midbackup
        End Get
        Set(ByVal Value As Integer)
            midbackup = Value
        End Set
    End Property

    Private mdata As Date
    Public Property data() As Date
        Get
            Return mdata
        End Get
        Set(ByVal Value As Date)
            mdata = Value
        End Set
    End Property

    Private mlocalbackup As String
    Public Property localbackup() As String
        Get
            Return mlocalbackup
        End Get
        Set(ByVal Value As String)
            mlocalbackup = Value
        End Set
    End Property

    ''' <summary>
    ''' Set by Buscar and Buscar2 to the row count of their last query, and left unchanged until one
    ''' of them runs again.
    ''' </summary>
    Private mNumRegistros As Double
    Public Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal Value As Double)
            mNumRegistros = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the highest idbackup already stored, not the next free one: with ids 3, 7 and 9 it
    ''' returns 9, and when the lookup gives 0 it returns 1.
    ''' </summary>
    Public Function BuscarCod() As Integer
        Dim vSql As String
        vSql = "Select idbackup From cat.tbbackups order by idbackup desc limit 1"
        Dim Idretorno As Integer
        Dim Obj As New clsDados
        Idretorno = Obj.RetornarIdNumerico(vSql)
        If Idretorno = 0 Then
            Idretorno = 1
        End If
        BuscarCod = Idretorno
    End Function

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim Sql As String
        ' ValorAProcurar must not be Nothing, since GetType is called on it before any query is
        ' built.
        Dim tipoparametro As Type = ValorAProcurar.GetType

        ' Strings and chars are quoted with each apostrophe doubled, so d'agua becomes 'd''agua'.
        ' Any other type is pasted in through its default string conversion. Campo is inserted as
        ' given in both branches.
        If tipoparametro.ToString = "System.String" Or tipoparametro.ToString = "System.Char" Then
            Sql = "Select * From cat.tbbackups Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "'"
        Else
            Sql = "Select * From cat.tbbackups Where " & Campo & "=" & ValorAProcurar & ""
        End If
        Dim Ds As DataSet
        Dim obj As New clsDados
        Ds = obj.RetornarDataSet(Sql)
        ' Only the first row is copied into the properties. A column that is null, or a data value
        ' that is not a valid date, leaves the earlier property value in place, so a search with
        ' no match keeps everything from the previous search.
        NumRegistros = Ds.Tables(0).Rows.Count
        If (NumRegistros > 0) Then
            If Not IsDBNull(Ds.Tables(0).Rows(0).Item("idbackup")) Then
                idbackup = Ds.Tables(0).Rows(0).Item("idbackup")
            End If
            If Not IsDBNull(Ds.Tables(0).Rows(0).Item("data")) Then
                If IsDate(Ds.Tables(0).Rows(0).Item("data").ToString) Then
                    ' The date is turned into text and back into a Date by implicit conversion,
                    ' which follows the current culture's date format.
                    data = Ds.Tables(0).Rows(0).Item("data").ToString
                End If
            End If
            If Not IsDBNull(Ds.Tables(0).Rows(0).Item("localbackup")) Then
                ' Reverses the slash swap done by Gravar and Editar, so a stored C:/bk/x.zip comes
                ' back as C:\bk\x.zip.
                localbackup = Replace(Ds.Tables(0).Rows(0).Item("localbackup"), "/", "\")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as Buscar, narrowed to the row whose idbackup equals pIdPk. pIdPk is compared as
    ''' a quoted string with its apostrophes doubled.
    ''' </summary>
    Public Sub Buscar2(ByVal Campo As String, ByVal ValorAProcurar As Object, pIdPk As String)
        Dim Sql As String
        Dim tipoparametro As Type = ValorAProcurar.GetType

        If tipoparametro.ToString = "System.String" Or tipoparametro.ToString = "System.Char" Then
            Sql = "Select * From cat.tbbackups Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "' and idbackup = '" & Replace(pIdPk, "'", "''") & "' "
        Else
            Sql = "Select * From cat.tbbackups Where " & Campo & "=" & ValorAProcurar & "  and idbackup = '" & Replace(pIdPk, "'", "''") & "' "
        End If
        Dim Ds As DataSet
        Dim obj As New clsDados
        Ds = obj.RetornarDataSet(Sql)
        NumRegistros = Ds.Tables(0).Rows.Count
        If (NumRegistros > 0) Then
            If Not IsDBNull(Ds.Tables(0).Rows(0).Item("idbackup")) Then
                idbackup = Ds.Tables(0).Rows(0).Item("idbackup")
            End If
            If Not IsDBNull(Ds.Tables(0).Rows(0).Item("data")) Then
                If IsDate(Ds.Tables(0).Rows(0).Item("data").ToString) Then
                    data = Ds.Tables(0).Rows(0).Item("data").ToString
                End If
            End If
            If Not IsDBNull(Ds.Tables(0).Rows(0).Item("localbackup")) Then
                localbackup = Replace(Ds.Tables(0).Rows(0).Item("localbackup"), "/", "\")
            End If
        End If
    End Sub

    Public Sub Gravar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("insert into cat.tbbackups ")
        Sql.Append(" (")
        Sql.Append("data")
        Sql.Append(", ")
        Sql.Append("localbackup")
        Sql.Append(") ")
        Sql.Append(" VALUES (")
        ' FormatoDataSql's result is appended without quotes, so it has to produce a complete SQL
        ' date literal. idbackup is not in the column list, so its value is left to the table.
        Sql.Append("" & FormatoDataSql(mdata) & "")
        Sql.Append(", ")
        ' Apostrophes are dropped rather than escaped, and backslashes become forward slashes, so
        ' C:\bk\o'x.zip is stored as C:/bk/ox.zip.
        Sql.Append("'" & Replace(Replace(mlocalbackup, "'", ""), "\", "/") & "'")
        Sql.Append(");")
        Dim Obj As New clsDados
        Obj.ExecutarComando(Sql.ToString)
    End Sub

    Public Sub Editar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Update cat.tbbackups ")
        Sql.Append("set ")
        Sql.Append("data=")
        Sql.Append(FormatoDataSql(mdata))
        Sql.Append(", ")
        Sql.Append("localbackup=")
        Sql.Append("'" & Replace(Replace(mlocalbackup, "'", ""), "\", "/") & "'")
        ' The row is picked by the id held in midbackup. With an id that matches nothing, the
        ' update changes no rows.
        Sql.Append(" where idbackup=")
        Sql.Append("" & midbackup & ";")
        Dim Obj As New clsDados
        Obj.ExecutarComando(Sql.ToString)
    End Sub

    Public Sub Excluir()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Delete From cat.tbbackups ")
        Sql.Append(" where idbackup=")
        Sql.Append("" & midbackup & ";")
        Dim Obj As New clsDados
        Obj.ExecutarComando(Sql.ToString)
    End Sub

    ''' <summary>
    ''' Valor is appended verbatim after Campo and Parametro, so the caller must supply any quotes.
    ''' For example, Campo idbackup, Parametro &gt; and Valor 5 give Select * From cat.tbbackups
    ''' where idbackup &gt; 5.
    ''' </summary>
    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, tipo As String) As DataSet
        Dim sql As New System.Text.StringBuilder
        sql.Append("Select * From cat.tbbackups ")
        sql.Append("where " & Campo & " ")
        sql.Append(Parametro & " ")
        sql.Append(Valor)
        Dim vSql As String
        vSql = sql.ToString
        Dim ds As DataSet
        Dim obj As New clsDados
        ds = obj.RetornarDataSet(vSql)
        Return ds
    End Function

    Public Function PesquisarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, tipo As String, pLinhas As Integer) As DataSet
        Dim sql As New System.Text.StringBuilder
        sql.Append("Select * From cat.tbbackups ")
        sql.Append("where " & Campo & " ")
        sql.Append(Parametro & " ")
        sql.Append(Valor)
        ' Caps the result at pLinhas rows after the same condition as Pesquisar. No ordering is
        ' given, so the database decides which rows come back.
        sql.Append(" limit " & pLinhas & " ")
        Dim vSql As String
        vSql = sql.ToString
        Dim ds As DataSet
        Dim obj As New clsDados
        ds = obj.RetornarDataSet(vSql)
        Return ds
    End Function

End Class
