''' <summary>
''' Maps one row of the tbcep table to six string fields and moves it to and from the database
''' through clsDados. Callers set the cep property first, because buscar, editar and excluir all
''' find their row by the current cep value. gravar inserts the fields as a new row. pesquisar and
''' pesquisarLinhas return DataSets of matching rows instead of filling the fields. Every table name
''' is built as vNomeEsquema followed by tbcep, so any separator must already be part of that
''' prefix.
''' </summary>
Public Class clncep

  Dim mcep As String
  Dim mmunicipio As String
  Dim mdescricao As String
  Dim muf As String
  Dim mtipologra As String
  Dim mbairrosetor As String

  Property cep() As String
    Get
      Return mcep
    End Get
    Set(ByVal value As String)
      mcep = value
    End Set
  End Property
  Property municipio() As String
    Get
      Return mmunicipio
    End Get
    Set(ByVal value As String)
      mmunicipio = value
    End Set
  End Property
  Property descricao() As String
    Get
      Return mdescricao
    End Get
    Set(ByVal value As String)
      mdescricao = value
    End Set
  End Property
  Property uf() As String
    Get
      Return muf
    End Get
    Set(ByVal value As String)
      muf = value
    End Set
  End Property
  Property tipologra() As String
    Get
      Return mtipologra
    End Get
    Set(ByVal value As String)
      mtipologra = value
    End Set
  End Property
  Property bairrosetor() As String
    Get
      Return mbairrosetor
    End Get
    Set(ByVal value As String)
      mbairrosetor = value
    End Set
  End Property

  ''' <summary>
  ''' Doubles each single quote so a value keeps its apostrophes inside a quoted SQL literal:
  ''' D'Avila becomes D''Avila.
  ''' </summary>
  Private Shared Function Txt(ByVal valor As String) As String
    Return Replace(valor, "'", "''")
  End Function

  Sub buscar()
    Dim sql As String = "select * from " & vNomeEsquema & "tbcep" & " where cep='" & Txt(mcep) & "'"
    Dim Ds As DataSet
    Dim cDados As New clsDados()
    Ds = cDados.RetornarDataSet(sql)
    ' When no row matches, the fields keep whatever values they held before the call.
    If Ds.Tables(0).Rows.Count > 0 Then
      cep = CStr(Ds.Tables(0).Rows(0).Item("cep"))
      municipio = CStr(Ds.Tables(0).Rows(0).Item("municipio"))
      descricao = CStr(Ds.Tables(0).Rows(0).Item("descricao"))
      uf = CStr(Ds.Tables(0).Rows(0).Item("uf"))
      tipologra = CStr(Ds.Tables(0).Rows(0).Item("tipologra"))
      bairrosetor = CStr(Ds.Tables(0).Rows(0).Item("bairrosetor"))
    End If
  End Sub
  ''' <summary>
  ''' Orders cep descending and takes one row, so the result is the highest cep according to the
  ''' column's ordering.
  ''' </summary>
  Function buscarcep() As Integer
    Dim sql As String = "select  (cep) from " & vNomeEsquema & "tbcep order by cep desc limit 1"
    Dim Ds As Integer
    Dim cDados As New clsDados()
    Ds = cDados.RetornarIdNumerico(sql)
    ' A result of 0 is turned into 1, so callers never receive 0.
    If Ds = 0 Then Ds = 1
    Return Ds
  End Function

  Sub editar()
    Dim sql As New System.Text.StringBuilder()
    ' The SET clause writes cep back with the same value the WHERE clause matches on, so this
    ' method cannot change a row's cep.
    sql.Append("update " & vNomeEsquema & "tbcep ")
    sql.Append("set ")
    sql.Append("cep='")
    sql.Append(Txt(mcep))
    sql.Append("', municipio='")
    sql.Append(Txt(mmunicipio))
    sql.Append("', descricao='")
    sql.Append(Txt(mdescricao))
    sql.Append("', uf='")
    sql.Append(Txt(muf))
    sql.Append("', tipologra='")
    sql.Append(Txt(mtipologra))
    sql.Append("', bairrosetor='")
    sql.Append(Txt(mbairrosetor))
    sql.Append("'")
    sql.Append(" where cep='")
    sql.Append(Txt(mcep) & "';")
    Dim cDados As New clsDados()
    cDados.ExecutarComando(sql.ToString())
  End Sub

  Sub excluir()
    Dim sql As New System.Text.StringBuilder()
    ' Deletes every row whose cep equals the current cep value.
    sql.Append("delete from " & vNomeEsquema & "tbcep ")
    sql.Append("where cep='")
    sql.Append(Txt(mcep) & "';")
    Dim cDados As New clsDados()
    cDados.ExecutarComando(sql.ToString())
  End Sub

  Sub gravar()
    Dim sql As New System.Text.StringBuilder()
    ' The column order here must match the order of the values appended below.
    sql.Append("insert into " & vNomeEsquema & "tbcep ")
    sql.Append(" (")
    sql.Append("cep,")
    sql.Append("municipio,")
    sql.Append("descricao,")
    sql.Append("uf,")
    sql.Append("tipologra,")
    sql.Append("bairrosetor")
    sql.Append(") ")
    sql.Append(" values (")
    sql.Append("'" & Txt(mcep) & "'")
    sql.Append(", '" & Txt(mmunicipio) & "'")
    sql.Append(", '" & Txt(mdescricao) & "'")
    sql.Append(", '" & Txt(muf) & "'")
    sql.Append(", '" & Txt(mtipologra) & "'")
    sql.Append(", '" & Txt(mbairrosetor) & "'")
    sql.Append(");")
    Dim cDados As New clsDados()
    cDados.ExecutarComando(sql.ToString())
  End Sub

  Function pesquisar(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet
    Dim sql As New System.Text.StringBuilder()
    sql.Append("select * from " & vNomeEsquema & "tbcep ")
    ' campo, parametro and valor are joined as raw text, so valor must carry its own quoting: uf,
    ' = and 'SP' give where uf = 'SP'.
    sql.Append("where " & campo & " ")
    sql.Append(parametro & " ")
    sql.Append(valor)
    Dim cmd As String = sql.ToString()
    Dim ds As DataSet
    Dim cDados As New clsDados()
    ds = cDados.RetornarDataSet(sql.ToString())
    Return ds
  End Function
  Function pesquisarLinhas(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String, ByVal pLinhas As Integer) As DataSet
    Dim sql As New System.Text.StringBuilder()
    sql.Append("select * from " & vNomeEsquema & "tbcep ")
    sql.Append("where " & campo & " ")
    sql.Append(parametro & " ")
    ' Only valor is sent as the @p0 parameter; campo and parametro are still joined as text. uf, =
    ' and 10 give where uf = @p0 limit 10.
    sql.Append("@p0")
    sql.Append(" limit " & pLinhas & " ")
    Dim cmd As String = sql.ToString()
    Dim ds As DataSet
    Dim cDados As New clsDados()
    ds = cDados.RetornarDataSet(sql.ToString(), clsDados.ValorDoLiteral(valor))
    Return ds

  End Function
End Class
