''' <summary>
''' Maps rows of tbmarcamodelo to an object holding a model code, a manufacturer code and a
''' description. Most methods prefix the table with vNomeEsquema, while BuscarPorCampo and
''' BuscarPorFabricante use the fixed cat. schema. Each lookup builds SQL text, runs it through
''' clsDados, records the row count in numregistros and copies the first row's first three columns,
''' by position, into the fields. editar, excluir and gravar write those fields back, and gravar
''' includes the code column only when vGerarCodigo is true, typically after the caller has obtained
''' a code with buscarcod. pesquisar joins tbfabricante and returns the whole DataSet instead of
''' filling fields.
''' </summary>
Public Class clnmarcamodelo
    Private mcodmarcamodelo As Integer
    Private mcodfabricante As Integer
    Private mdescricao As String
    ''' <summary>
    ''' Stored as Double but exposed through the Integer property numregistros, so every get and set
    ''' converts.
    ''' </summary>
    Private mNumRegistros As Double
    Private mNomeFabricante As String

    ''' <summary>
    ''' Set by buscar, buscarModelo, BuscarPorCampo and BuscarPorFabricante; when it is 0, the other
    ''' properties still hold values from before the call.
    ''' </summary>
    Public Property numregistros() As Integer
        Get
            Return mNumRegistros
        End Get
        Set(ByVal value As Integer)
            mNumRegistros = value
        End Set
    End Property

    Public Property codmarcamodelo() As Integer
        Get
            Return mcodmarcamodelo
        End Get
        Set(ByVal value As Integer)
            mcodmarcamodelo = value
        End Set
    End Property
    Public Property codfabricante() As Integer
        Get
            Return mcodfabricante
        End Get
        Set(ByVal value As Integer)
            mcodfabricante = value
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

    Public Property nomefabricante() As String
        Get
            Return mNomeFabricante
        End Get
        Set(ByVal value As String)
            mNomeFabricante = value
        End Set
    End Property

    ''' <summary>
    ''' Looks up by the current mcodmarcamodelo, so codmarcamodelo must be set first. Item(0),
    ''' Item(1) and Item(2) are read by position, which assumes the columns are ordered
    ''' codmarcamodelo, codfabricante, descricao; a DBNull description makes CStr throw.
    ''' </summary>
    Public Sub buscar()
        Dim sql As String
        sql = "select * " _
          & "from " + vNomeEsquema + "tbmarcamodelo " _
          & "where codmarcamodelo=" & mcodmarcamodelo & ""
        Dim vdataset As DataSet
        Dim cdados As New clsDados
        vdataset = cdados.RetornarDataSet(sql)
        Me.numregistros = vdataset.Tables(0).Rows.Count

        If vdataset.Tables(0).Rows.Count > 0 Then
            Me.codmarcamodelo = CInt(vdataset.Tables(0).Rows(0).Item(0))
            Me.codfabricante = CInt(vdataset.Tables(0).Rows(0).Item(1))
            Me.descricao = CStr(vdataset.Tables(0).Rows(0).Item(2))
        End If
    End Sub
    ''' <summary>
    ''' Apostrophes in the value are doubled, so d'x is sent as 'd''x'; pCampo goes in as written
    ''' and must name a column.
    ''' </summary>
    Public Sub buscarModelo(ByVal pCampo As String, ByVal pValorAProcurar As String)
        Dim sql As String
        sql = "select * " _
          & "from " + vNomeEsquema + "tbmarcamodelo " _
          & "where " + pCampo + "='" + Replace(pValorAProcurar, "'", "''") + "';"
        Dim vdataset As DataSet
        Dim cdados As New clsDados
        vdataset = cdados.RetornarDataSet(sql)
        Me.numregistros = vdataset.Tables(0).Rows.Count

        If vdataset.Tables(0).Rows.Count > 0 Then
            Me.codmarcamodelo = CInt(vdataset.Tables(0).Rows(0).Item(0))
            Me.codfabricante = CInt(vdataset.Tables(0).Rows(0).Item(1))
            Me.descricao = CStr(vdataset.Tables(0).Rows(0).Item(2))
        End If
    End Sub
    ''' <summary>
    ''' Returns the current highest code, not the next free one: with codes 1, 2 and 5 it returns 5,
    ''' and it returns 1 when RetornarIdNumerico yields 0.
    ''' </summary>
    Public Function buscarcod() As Integer
        Dim sql As String
        sql = "select (codmarcamodelo) " _
          & "from " + vNomeEsquema + "tbmarcamodelo " _
          & "order by codmarcamodelo desc limit 1 "
        Dim cdados As New clsDados
        buscarcod = cdados.RetornarIdNumerico(sql)
        If buscarcod = 0 Then
            buscarcod = 1
        End If
    End Function
    ''' <summary>
    ''' codmarcamodelo is set to its own value and is also the WHERE key, so this method cannot
    ''' change a row's code; it rewrites codfabricante and descricao.
    ''' </summary>
    Public Sub editar()
        Dim sql As New System.Text.StringBuilder
        sql.Append("update " + vNomeEsquema + "tbmarcamodelo ")
        sql.Append("set ")
        sql.Append("codmarcamodelo=")
        sql.Append(Me.mcodmarcamodelo)
        sql.Append(", codfabricante=")
        sql.Append(Me.mcodfabricante)
        sql.Append(", descricao='")
        sql.Append(Replace(Me.mdescricao, "'", "''"))
        sql.Append("'")
        sql.Append(" where codmarcamodelo=")
        sql.Append(mcodmarcamodelo & ";")
        Dim vdados As New clsDados
        vdados.ExecutarComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' Deletes the row whose code equals mcodmarcamodelo.
    ''' </summary>
    Public Sub excluir()
        Dim sql As New System.Text.StringBuilder
        sql.Append("delete from " + vNomeEsquema + "tbmarcamodelo ")
        sql.Append("where codmarcamodelo=")
        sql.Append(Me.mcodmarcamodelo)
        Dim vdados As New clsDados
        vdados.ExecutarComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' The vGerarCodigo check appears in both the column list and the values list so the two stay
    ''' aligned. With it true, code 8, manufacturer 3 and description X, the values part reads
    ''' "values ( 8,  3, 'X');". With it false, the code column is left to the database.
    ''' </summary>
    Public Sub gravar()
        Dim sql As New System.Text.StringBuilder
        sql.Append("insert into " + vNomeEsquema + "tbmarcamodelo ")
        sql.Append(" (")
        If vGerarCodigo Then
            sql.Append("codmarcamodelo,")
        End If
        sql.Append("codfabricante, ")
        sql.Append("descricao")
        sql.Append(") ")
        sql.Append(" values (")
        If vGerarCodigo Then
            sql.Append(" " & mcodmarcamodelo & ", ")
        End If
        sql.Append(" " & mcodfabricante & "")
        sql.Append(", '" + Replace(mdescricao, "'", "''") + "'")
        sql.Append(");")
        Dim vdados As New clsDados
        vdados.ExecutarComando(sql.ToString)
    End Sub
    Public Function pesquisar(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet
        Dim sql As New System.Text.StringBuilder
        sql.Append("select ")
        sql.Append(" a.codmarcamodelo, ")
        sql.Append(" a.descricao, ")
        sql.Append(" b.nomefabricante ")
        sql.Append(" from ")
        sql.Append(vNomeEsquema + "tbmarcamodelo as a ")
        ' Because this is an inner join, models whose codfabricante has no matching row in
        ' tbfabricante are left out of the result.
        sql.Append(" inner join " & vNomeEsquema & " tbfabricante as b on a.codfabricante = b.codfabricante ")
        sql.Append("where " + campo + " ")
        sql.Append(parametro + " ")
        sql.Append("@p0")
        Dim SQLComando As String = sql.ToString
        Dim vdataset As DataSet
        Dim vdados As New clsDados
        vdataset = vdados.RetornarDataSet(sql.ToString, clsDados.ValorDoLiteral(valor))
        Return vdataset
    End Function

    ''' <summary>
    ''' Same as buscarModelo but against cat.tbmarcamodelo and with quoting chosen by type: a String
    ''' or Char is quoted with apostrophes doubled, while a number is appended bare, e.g.
    ''' ("codfabricante", 3) gives "Where codfabricante=3".
    ''' </summary>
    Public Sub BuscarPorCampo(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim vSql As String
        Dim vTipo As Type = ValorAProcurar.GetType
        If vTipo.ToString = "System.String" Or vTipo.ToString = "System.Char" Then
            vSql = "Select * From cat.tbmarcamodelo Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "'"
        Else
            vSql = "Select * From cat.tbmarcamodelo Where " & Campo & "=" & ValorAProcurar & ""
        End If
        Dim vdataset As DataSet
        Dim vdados As New clsDados
        vdataset = vdados.RetornarDataSet(vSql)
        Me.numregistros = vdataset.Tables(0).Rows.Count
        If Me.numregistros > 0 Then
            Me.codmarcamodelo = CInt(vdataset.Tables(0).Rows(0).Item(0))
            Me.codfabricante = CInt(vdataset.Tables(0).Rows(0).Item(1))
            Me.descricao = CStr(vdataset.Tables(0).Rows(0).Item(2))
        End If
    End Sub
    ''' <summary>
    ''' Adds a manufacturer filter to BuscarPorCampo: ("descricao", "X", 3) gives "Where
    ''' descricao='X' and codfabricante = 3". Only the first matching row is copied.
    ''' </summary>
    Public Sub BuscarPorFabricante(ByVal Campo As String, ByVal ValorAProcurar As Object, ByVal pCodFabricante As Integer)
        Dim vSql As String
        Dim vTipo As Type = ValorAProcurar.GetType
        If vTipo.ToString = "System.String" Or vTipo.ToString = "System.Char" Then
            vSql = "Select * From cat.tbmarcamodelo Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "' and codfabricante = " & pCodFabricante & ""
        Else
            vSql = "Select * From cat.tbmarcamodelo Where " & Campo & "=" & ValorAProcurar & " and codfabricante = " & pCodFabricante & ""
        End If
        Dim vdataset As DataSet
        Dim vdados As New clsDados
        vdataset = vdados.RetornarDataSet(vSql)
        Me.numregistros = vdataset.Tables(0).Rows.Count
        If Me.numregistros > 0 Then
            Me.codmarcamodelo = CInt(vdataset.Tables(0).Rows(0).Item(0))
            Me.codfabricante = CInt(vdataset.Tables(0).Rows(0).Item(1))
            Me.descricao = CStr(vdataset.Tables(0).Rows(0).Item(2))
        End If
    End Sub
End Class
