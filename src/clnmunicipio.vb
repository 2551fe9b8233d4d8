''' <summary>
''' Maps a municipality record to a tbmunicipio table row and handles its lookup, insert, update,
''' delete and search through clsDados. Each lookup method runs a query, stores the row count in
''' NumRegistros and copies the first row's columns into the five string fields. Callers must check
''' NumRegistros, since a lookup with no rows leaves the earlier field values in place. editar,
''' excluir and gravar build their statements from the current field values, so the fields must be
''' set or loaded before calling them, and editar and excluir locate the row by codmunibge.
''' </summary>
Public Class clnmunicipio

    ''' <summary>
    ''' Key column; buscar, editar and excluir all match rows on this value.
    ''' </summary>
    Private mcodmunibge As String
    Public Property codmunibge() As String
        Get
            Return Me.mcodmunibge
        End Get
        Set(ByVal value As String)
            Me.mcodmunibge = value
        End Set
    End Property
    Private mdescricao As String
    Public Property descricao() As String
        Get
            Return Me.mdescricao
        End Get
        Set(ByVal value As String)
            Me.mdescricao = value
        End Set
    End Property
    Private mcoduf As String
    Public Property coduf() As String
        Get
            Return Me.mcoduf
        End Get
        Set(ByVal value As String)
            Me.mcoduf = value
        End Set
    End Property
    Private mnomeuf As String
    Public Property nomeuf() As String
        Get
            Return Me.mnomeuf
        End Get
        Set(ByVal value As String)
            Me.mnomeuf = value
        End Set
    End Property
    Private msiglauf As String
    Public Property siglauf() As String
        Get
            Return Me.msiglauf
        End Get
        Set(ByVal value As String)
            Me.msiglauf = value
        End Set
    End Property
    ''' <summary>
    ''' Row count of the last lookup; 0 means nothing was loaded and the fields still hold their
    ''' previous values.
    ''' </summary>
    Private mNumRegistros As Double
    Public Property NumRegistros() As Double
        Get
            Return Me.mNumRegistros
        End Get
        Set(ByVal value As Double)
            Me.mNumRegistros = value
        End Set
    End Property
    ''' <summary>
    ''' Loads the row whose codmunibge equals the current codmunibge field, so that field must be
    ''' set first.
    ''' </summary>
    Sub buscar()
        Dim Str_sql As String
        ' Single quotes are doubled so a value such as O'X becomes 'O''X' inside the literal; the
        ' table is prefixed with vNomeEsquema.
        Str_sql = "select * from " & vNomeEsquema & "tbmunicipio where codmunibge='" & Replace(Me.mcodmunibge, "'", "''") & "'"
        Dim objRs As DataSet
        Dim ocldados As New clsDados
        objRs = ocldados.RetornarDataSet(Str_sql)
        Me.NumRegistros = objRs.Tables(0).Rows.Count
        If objRs.Tables(0).Rows.Count > 0 Then
            Me.codmunibge = objRs.Tables(0).Rows(0)("codmunibge")
            Me.descricao = objRs.Tables(0).Rows(0)("descricao")
            Me.coduf = objRs.Tables(0).Rows(0)("coduf")
            Me.nomeuf = objRs.Tables(0).Rows(0)("nomeuf")
            Me.siglauf = objRs.Tables(0).Rows(0)("siglauf")

        End If
    End Sub
    ''' <summary>
    ''' Campo is pasted into the SQL as is, so it must be a column name; ValorAProcurar must not be
    ''' Nothing, because GetType is called on it.
    ''' </summary>
    Public Sub Buscar2(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim strsql As String
        Dim objtipo As System.Type = ValorAProcurar.GetType
        ' Strings and chars are quoted and escaped, while any other type is written as its text
        ' form, e.g. an Integer 42 gives "codmunibge=42".
        If objtipo.ToString = "System.String" Or _
            objtipo.ToString = "System.Char" Then
            strsql = "Select * From cat.tbmunicipio Where " & _
                Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "'"
        Else
            strsql = "Select * From cat.tbmunicipio Where " & _
                Campo & "=" & ValorAProcurar & ""
        End If
        Dim ors As DataSet
        Dim ocldados As New clsDados
        ors = ocldados.RetornarDataSet(strsql)
        Me.NumRegistros = ors.Tables(0).Rows.Count
        ' Columns holding DBNull are skipped, so those fields keep whatever they held before this
        ' call.
        If Me.NumRegistros > 0 Then
            If Not IsDBNull(ors.Tables(0).Rows(0)("codmunibge")) Then
                Me.codmunibge = ors.Tables(0).Rows(0)("codmunibge")
            End If
            If Not IsDBNull(ors.Tables(0).Rows(0)("descricao")) Then
                Me.descricao = ors.Tables(0).Rows(0)("descricao")
            End If
            If Not IsDBNull(ors.Tables(0).Rows(0)("coduf")) Then
                Me.coduf = ors.Tables(0).Rows(0)("coduf")
            End If
            If Not IsDBNull(ors.Tables(0).Rows(0)("nomeuf")) Then
                Me.nomeuf = ors.Tables(0).Rows(0)("nomeuf")
            End If
            If Not IsDBNull(ors.Tables(0).Rows(0)("siglauf")) Then
                Me.siglauf = ors.Tables(0).Rows(0)("siglauf")
            End If

        End If
    End Sub
    ''' <summary>
    ''' Returns the highest codmunibge found by ordering descending with LIMIT 1, not the next free
    ''' one; a zero result is turned into 1.
    ''' </summary>
    Function BuscarCod() As Integer

        Dim Codigo As Integer
        Dim strsql As String
        ' This query has no schema prefix, unlike the other methods.
        strsql = "select codmunibge from tbmunicipio order by codmunibge desc limit 1"
        Dim ocldados As New clsDados
        Codigo = ocldados.RetornarIdNumerico(strsql)
        If Codigo = 0 Then
            Codigo = 1
        End If
        BuscarCod = Codigo
    End Function

    ''' <summary>
    ''' pCodUf may be either a numeric state code or a state abbreviation; the abbreviation is first
    ''' resolved to its coduf.
    ''' </summary>
    Public Sub BuscarMun(ByVal Campo As String, ByVal ValorAProcurar As Object, ByVal pCodUf As String)

        Dim strsql As String
        Dim objtipo As System.Type = ValorAProcurar.GetType
        Dim objrs As DataSet
        Dim ocldados As New clsDados
        ' A non-numeric value such as "SP" is looked up in siglauf and replaced by the coduf of
        ' any one matching row; if none match, the abbreviation itself is compared with coduf
        ' below.
        If Not IsNumeric(pCodUf) Then
            strsql = "select coduf from cat.tbmunicipio where siglauf='" & Replace(pCodUf, "'", "''") & "' limit 1"
            objrs = ocldados.RetornarDataSet(strsql)
            If objrs.Tables(0).Rows.Count > 0 Then
                pCodUf = objrs.Tables(0).Rows(0)("coduf")
            End If
            objrs = Nothing
        End If
        ' Same quoting rule as Buscar2, with the coduf filter added so only that state's
        ' municipalities can match.
        If objtipo.ToString = "System.String" Or _
            objtipo.ToString = "System.Char" Then
            strsql = "Select * From cat.tbmunicipio Where " & _
                Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "' and coduf = '" & Replace(pCodUf, "'", "''") & "'"
        Else
            strsql = "Select * From cat.tbmunicipio Where " & _
                Campo & "=" & ValorAProcurar & " and coduf = '" & Replace(pCodUf, "'", "''") & "'"
        End If
        objrs = ocldados.RetornarDataSet(strsql)
        Me.NumRegistros = objrs.Tables(0).Rows.Count
        If Me.NumRegistros > 0 Then
            If Not IsDBNull(objrs.Tables(0).Rows(0)("codmunibge")) Then
                Me.codmunibge = objrs.Tables(0).Rows(0)("codmunibge")
            End If
            If Not IsDBNull(objrs.Tables(0).Rows(0)("descricao")) Then
                Me.descricao = objrs.Tables(0).Rows(0)("descricao")
            End If
            If Not IsDBNull(objrs.Tables(0).Rows(0)("coduf")) Then
                Me.coduf = objrs.Tables(0).Rows(0)("coduf")
            End If
            If Not IsDBNull(objrs.Tables(0).Rows(0)("nomeuf")) Then
                Me.nomeuf = objrs.Tables(0).Rows(0)("nomeuf")
            End If
            If Not IsDBNull(objrs.Tables(0).Rows(0)("siglauf")) Then
                Me.siglauf = objrs.Tables(0).Rows(0)("siglauf")
            End If

        End If
    End Sub


    ''' <summary>
    ''' Looks up a municipality by any text column within a state given by its abbreviation.
    ''' </summary>
    Public Sub buscarMunicipio(ByVal pcampo As String, _
     ByVal pvalor As String, _
     ByVal psiglauf As String)

        ' In VB an empty string equals Nothing, so both return at once without touching
        ' NumRegistros, which keeps its previous count.
        If psiglauf = "" Then
            Exit Sub
        End If

        Dim Str_sql As String
        ' pcampo is a raw column name; pvalor is always quoted as text, whatever the column's
        ' type.
        Str_sql = "select * from " & vNomeEsquema & "tbmunicipio where " & pcampo & "='" & Replace(pvalor, "'", "''") & "' AND siglauf = '" & Replace(psiglauf, "'", "''") & "'"
        Dim objRs As DataSet
        Dim ocldados As New clsDados
        objRs = ocldados.RetornarDataSet(Str_sql)
        Me.NumRegistros = objRs.Tables(0).Rows.Count
        If objRs.Tables(0).Rows.Count > 0 Then
            Me.codmunibge = objRs.Tables(0).Rows(0)("codmunibge")
            Me.descricao = objRs.Tables(0).Rows(0)("descricao")
            Me.coduf = objRs.Tables(0).Rows(0)("coduf")
            Me.nomeuf = objRs.Tables(0).Rows(0)("nomeuf")
            Me.siglauf = objRs.Tables(0).Rows(0)("siglauf")

        End If
    End Sub
    ''' <summary>
    ''' Rewrites every column except codmunibge on the row matching codmunibge, so the key itself
    ''' cannot be changed here.
    ''' </summary>
    Sub editar()
        Dim strSQL As New System.Text.StringBuilder
        strSQL.Append("Update cat.tbmunicipio ")
        strSQL.Append("set ")
        strSQL.Append("descricao=")
        ' descricao has its quotes doubled, keeping apostrophes in the stored name.
        strSQL.Append("'" & Replace(Me.mdescricao, "'", "''") & "'")
        strSQL.Append(", ")
        strSQL.Append("coduf=")
        ' For coduf, nomeuf and siglauf quotes are removed instead of doubled, so a value like D'X
        ' is stored as DX.
        strSQL.Append("'" & Replace(Me.mcoduf, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("nomeuf=")
        strSQL.Append("'" & Replace(Me.mnomeuf, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("siglauf=")
        strSQL.Append("'" & Replace(Me.msiglauf, "'", "") & "'")

        strSQL.Append(" where codmunibge='")
        strSQL.Append(Replace(Me.mcodmunibge, "'", "''") & "';")
        Dim ocldados As New clsDados
        ocldados.ExecutarComando(strSQL.ToString)

    End Sub
    ''' <summary>
    ''' Deletes the row whose codmunibge equals the current field; the other fields play no part.
    ''' </summary>
    Sub excluir()
        Dim strSQL As New System.Text.StringBuilder
        strSQL.Append("delete from " & vNomeEsquema & "tbmunicipio")
        strSQL.Append(" where codmunibge='")
        strSQL.Append(Replace(Me.mcodmunibge, "'", "''") & "';")
        Dim ocldados As New clsDados
        ocldados.ExecutarComando(strSQL.ToString)
    End Sub
    ''' <summary>
    ''' Inserts all five fields as text literals, using the same quote handling as editar.
    ''' </summary>
    Sub gravar()
        Dim strSQL As New System.Text.StringBuilder
        strSQL.Append("insert into cat.tbmunicipio ")
        strSQL.Append(" (")

        strSQL.Append("codmunibge")
        strSQL.Append(", ")
        strSQL.Append("descricao")
        strSQL.Append(", ")
        strSQL.Append("coduf")
        strSQL.Append(", ")
        strSQL.Append("nomeuf")
        strSQL.Append(", ")
        strSQL.Append("siglauf")
        strSQL.Append(") ")


        strSQL.Append(" VALUES (")

        strSQL.Append("'" & Replace(Me.mcodmunibge, "'", "''") & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & Replace(Me.mdescricao, "'", "''") & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & Replace(Me.mcoduf, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & Replace(Me.mnomeuf, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & Replace(Me.msiglauf, "'", "") & "'")
        strSQL.Append(");")
        Dim ocldados As New clsDados
        ocldados.ExecutarComando(strSQL.ToString)
    End Sub
    Function pesquisar(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet
        Dim strSQL As New System.Text.StringBuilder
        strSQL.Append("select * from " & vNomeEsquema & "tbmunicipio ")
        strSQL.Append("where " & campo & " ")
        strSQL.Append(parametro & " ")
        ' For campo "descricao" and parametro "like" this gives "select * from <schema>tbmunicipio
        ' where descricao like @p0".
        strSQL.Append("@p0")

        Dim strx As String = strSQL.ToString
        Dim objrs As DataSet
        Dim ocldados As New clsDados
        ' ValorDoLiteral turns the text into the value bound to @p0.
        objrs = ocldados.RetornarDataSet(strSQL.ToString, clsDados.ValorDoLiteral(valor))
        Return objrs
    End Function
    ''' <summary>
    ''' Runs a query on any table named by nometabela and returns the result set.
    ''' </summary>
    Function populacombo(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String, ByVal nometabela As String, ByVal camporetorno As String, ByVal combo As ComboBox) As DataSet
        Dim strSQL As New System.Text.StringBuilder
        strSQL.Append("select * from " & nometabela & " ")
        strSQL.Append("where " & campo & " ")
        strSQL.Append(parametro & " ")
        ' valor is appended with no quoting, so callers must supply a ready SQL literal, e.g.
        ' "'SP'" to get siglauf = 'SP'.
        strSQL.Append(valor)
        Dim strx As String = strSQL.ToString
        Dim objrs As New DataSet
        Dim ocldados As New clsDados
        objrs = ocldados.RetornarDataSet(strSQL.ToString)
        Return objrs

    End Function

End Class
