''' <summary>
''' Maps one row of cat.tbnfevolumes onto the private fields behind the properties, and builds SQL
''' text that clsDados runs to read, insert, update, delete and search rows. Buscar fills the fields
''' from the first matching row and records how many rows matched, and Gravar, Editar and Excluir
''' write from those fields. Editar and Excluir pick their row by idvolume, so that field must be
''' set first, for example by a Buscar on idvolume or through the property. BuscarCod and Pesquisar
''' only read and leave the fields as they are.
''' </summary>
Public Class clnNfevolumes
    Private midvolume As Integer
    Private midnfe As Integer
    Private mitem As Integer
    Private mesp As String
    Private mmarca As String
    Private mnvol As String
    Private mpesol As Decimal
    Private mpesob As Decimal
    Private mnlacre As String
    Private mqvol As Integer
    ''' <summary>
    ''' Row count from the last Buscar call; it stays 0 until Buscar runs.
    ''' </summary>
    Private mNumRegistros As Double

    Public Property idvolume() As Integer
        Get
            Return midvolume
        End Get
        Set(ByVal Value As Integer)
            midvolume = Value
        End Set
    End Property
    Public Property idnfe() As Integer
        Get
            Return midnfe
        End Get
        Set(ByVal Value As Integer)
            midnfe = Value
        End Set
    End Property
    Public Property item() As Integer
        Get
            Return mitem
        End Get
        Set(ByVal Value As Integer)
            mitem = Value
        End Set
    End Property
    Public Property esp() As String
        Get
            Return mesp
        End Get
        Set(ByVal Value As String)
            mesp = Value
        End Set
    End Property
    Public Property marca() As String
        Get
            Return mmarca
        End Get
        Set(ByVal Value As String)
            mmarca = Value
        End Set
    End Property
    Public Property nvol() As String
        Get
            Return mnvol
        End Get
        Set(ByVal Value As String)
            mnvol = Value
        End Set
    End Property
    Public Property pesol() As Decimal
        Get
            Return mpesol
        End Get
        Set(ByVal Value As Decimal)
            mpesol = Value
        End Set
    End Property
    Public Property pesob() As Decimal
        Get
            Return mpesob
        End Get
        Set(ByVal Value As Decimal)
            mpesob = Value
        End Set
    End Property
    Public Property nlacre() As String
        Get
            Return mnlacre
        End Get
        Set(ByVal Value As String)
            mnlacre = Value
        End Set
    End Property
    Public Property qvol() As Integer
        Get
            Return mqvol
        End Get
        Set(ByVal Value As Integer)
            mqvol = Value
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
    ''' Sorts idvolume descending with limit 1, so the result is the largest existing idvolume, not
    ''' a new one.
    ''' </summary>
    Public Function BuscarCod() As Integer
        Dim strSQL As String
        strSQL = "Select idvolume From cat.tbnfevolumes order by idvolume desc limit 1"
        Dim objDados As New clsDados
        BuscarCod = objDados.RetornarIdNumerico(strSQL)
        ' A zero result from RetornarIdNumerico becomes 1, so callers never get 0 from this
        ' method.
        If BuscarCod = 0 Then
            BuscarCod = 1
        End If
    End Function

    ''' <summary>
    ''' Campo goes into the SQL text as a column name, and the quoting of the value depends on its
    ''' runtime type.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim SQL As String
        Dim vType As System.Type
        ' ValorAProcurar must not be Nothing, since GetType is called on it before any check.
        vType = ValorAProcurar.GetType
        ' Only String and Char values are quoted, with single quotes stripped, so "a'b" becomes
        ' esp='ab'. Numbers such as 7 are appended bare, giving idvolume=7.
        If vType.ToString = "System.String" Or vType.ToString = "System.Char" Then
            SQL = "Select * From cat.tbnfevolumes Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "") & "'"
        Else
            SQL = "Select * From cat.tbnfevolumes Where " & Campo & "=" & ValorAProcurar & ""
        End If
        ' Doubled quotes are collapsed to one, except when the SQL ends in '' because an empty
        ' string was searched for, where the empty literal must stay.
        If Not SQL.EndsWith("''") Then SQL = Replace(SQL, "''", "'")
        Dim tabela As DataSet
        Dim objDados As New clsDados
        tabela = objDados.RetornarDataSet(SQL)
        ' All matching rows are counted, but only row 0 is copied into the fields, so a search
        ' that matches several rows loads just the first.
        NumRegistros = tabela.Tables(0).Rows.Count
        If NumRegistros > 0 Then
            ' A DBNull column leaves its field as it was, so values from an earlier Buscar or
            ' assignment can remain.
            If Not IsDBNull(tabela.Tables(0).Rows(0).Item("idvolume")) Then idvolume = tabela.Tables(0).Rows(0).Item("idvolume")
            If Not IsDBNull(tabela.Tables(0).Rows(0).Item("idnfe")) Then idnfe = tabela.Tables(0).Rows(0).Item("idnfe")
            If Not IsDBNull(tabela.Tables(0).Rows(0).Item("item")) Then item = tabela.Tables(0).Rows(0).Item("item")
            If Not IsDBNull(tabela.Tables(0).Rows(0).Item("esp")) Then esp = tabela.Tables(0).Rows(0).Item("esp")
            If Not IsDBNull(tabela.Tables(0).Rows(0).Item("marca")) Then marca = tabela.Tables(0).Rows(0).Item("marca")
            If Not IsDBNull(tabela.Tables(0).Rows(0).Item("nvol")) Then nvol = tabela.Tables(0).Rows(0).Item("nvol")
            If Not IsDBNull(tabela.Tables(0).Rows(0).Item("pesol")) Then pesol = tabela.Tables(0).Rows(0).Item("pesol")
            If Not IsDBNull(tabela.Tables(0).Rows(0).Item("pesob")) Then pesob = tabela.Tables(0).Rows(0).Item("pesob")
            If Not IsDBNull(tabela.Tables(0).Rows(0).Item("nlacre")) Then nlacre = tabela.Tables(0).Rows(0).Item("nlacre")
            If Not IsDBNull(tabela.Tables(0).Rows(0).Item("qvol")) Then qvol = tabela.Tables(0).Rows(0).Item("qvol")
        End If
    End Sub

    ''' <summary>
    ''' Inserts the nine columns from idnfe through qvol. idvolume is not written, and the column
    ''' list must stay in the same order as the values appended below.
    ''' </summary>
    Public Sub Gravar()     'INSERT
        Dim strSQL As New System.Text.StringBuilder
        strSQL.Append("insert into cat.tbnfevolumes ")
        strSQL.Append(" (")
        strSQL.Append("idnfe")
        strSQL.Append(", ")
        strSQL.Append("item")
        strSQL.Append(", ")
        strSQL.Append("esp")
        strSQL.Append(", ")
        strSQL.Append("marca")
        strSQL.Append(", ")
        strSQL.Append("nvol")
        strSQL.Append(", ")
        strSQL.Append("pesol")
        strSQL.Append(", ")
        strSQL.Append("pesob")
        strSQL.Append(", ")
        strSQL.Append("nlacre")
        strSQL.Append(", ")
        strSQL.Append("qvol")
        strSQL.Append(") ")
        strSQL.Append(" VALUES (")
        strSQL.Append(midnfe & "")
        strSQL.Append(", ")
        strSQL.Append(mitem & "")
        strSQL.Append(", ")
        ' Text values are wrapped in single quotes after any single quote inside them is removed,
        ' so stored text can lose apostrophes.
        strSQL.Append("'" & Replace(mesp, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & Replace(mmarca, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & Replace(mnvol, "'", "") & "'")
        strSQL.Append(", ")
        ' The decimals go through FormatoDecimalSql and are appended without quotes, so its result
        ' must be a valid SQL numeric literal.
        Dim vpesol As String = mpesol.ToString
        vpesol = FormatoDecimalSql(vpesol)
        strSQL.Append(vpesol & "")
        strSQL.Append(", ")
        Dim vpesob As String = mpesob.ToString
        vpesob = FormatoDecimalSql(vpesob)
        strSQL.Append(vpesob & "")
        strSQL.Append(", ")
        strSQL.Append("'" & Replace(mnlacre, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append(mqvol & "")
        strSQL.Append(");")
        Dim objDados As New clsDados
        objDados.ExecutarComando(strSQL.ToString)
    End Sub

    ''' <summary>
    ''' Rewrites all nine data columns of one row from the current fields, so any field not loaded
    ''' or set beforehand overwrites the stored value with its default.
    ''' </summary>
    Public Sub Editar()     'UPDATE
        Dim strSQL As New System.Text.StringBuilder
        strSQL.Append("Update cat.tbnfevolumes ")
        strSQL.Append("set ")
        strSQL.Append("idnfe=")
        strSQL.Append(midnfe & "")
        strSQL.Append(", ")
        strSQL.Append("item=")
        strSQL.Append(mitem & "")
        strSQL.Append(", ")
        strSQL.Append("esp=")
        strSQL.Append("'" & Replace(mesp, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("marca=")
        strSQL.Append("'" & Replace(mmarca, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("nvol=")
        strSQL.Append("'" & Replace(mnvol, "'", "") & "'")
        strSQL.Append(", ")
        Dim vpesol As String = mpesol.ToString
        vpesol = FormatoDecimalSql(vpesol)
        strSQL.Append("pesol=")
        strSQL.Append(vpesol & "")
        strSQL.Append(", ")
        Dim vpesob As String = mpesob.ToString
        vpesob = FormatoDecimalSql(vpesob)
        strSQL.Append("pesob=")
        strSQL.Append(vpesob & "")
        strSQL.Append(", ")
        strSQL.Append("nlacre=")
        strSQL.Append("'" & Replace(mnlacre, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("qvol=")
        strSQL.Append(mqvol & "")
        ' The row is chosen only by midvolume. If no row has that idvolume, nothing is changed.
        strSQL.Append(" where idvolume=")
        strSQL.Append(midvolume & ";")
        Dim objDados As New clsDados
        objDados.ExecutarComando(strSQL.ToString)
    End Sub

    ''' <summary>
    ''' Deletes the row whose idvolume equals midvolume, which must be set before the call.
    ''' </summary>
    Public Sub Excluir()    'DELETE
        Dim strSQL As New System.Text.StringBuilder
        strSQL.Append("Delete From cat.tbnfevolumes ")
        strSQL.Append(" where idvolume=")
        strSQL.Append(midvolume & ";")
        Dim objDados As New clsDados
        objDados.ExecutarComando(strSQL.ToString)
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim strSQL As New System.Text.StringBuilder
        strSQL.Append("Select * From cat.tbnfevolumes ")
        strSQL.Append("where " & Campo & " ")
        strSQL.Append(Parametro & " ")
        strSQL.Append("@p0")
        Dim infoSql As String = strSQL.ToString
        Dim tabela As DataSet
        Dim objDados As New clsDados
        ' Valor is converted by clsDados.ValorDoLiteral and bound to @p0 instead of being
        ' concatenated, so quotes in it are not stripped as they are in Buscar.
        tabela = objDados.RetornarDataSet(strSQL.ToString, clsDados.ValorDoLiteral(Valor))
        Return tabela
    End Function

End Class
