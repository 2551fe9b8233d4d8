Imports MySql.Data.MySqlClient
Imports Npgsql

''' <summary>
''' Access to the cat database: MariaDB/MySQL (MySql.Data) when vSGBD = 1, PostgreSQL (Npgsql) when vSGBD = 0,
''' always through the connection string strConexao.
''' </summary>
Public Class clsDados

    Private Function NovaConexao() As Common.DbConnection
        If vSGBD = 0 Then
            Return New NpgsqlConnection(strConexao)
        End If
        Return New MySqlConnection(strConexao)
    End Function

    ''' <summary>The values go as parameters @p0, @p1, ... in the given order; Nothing and an empty date (Date.MinValue) go as null.</summary>
    Private Function NovoComando(ByVal SQL As String, ByVal Conexao As Common.DbConnection, ByVal Valores() As Object) As Common.DbCommand
        Dim Comando As Common.DbCommand = Conexao.CreateCommand()
        Comando.CommandText = SQL
        For i As Integer = 0 To If(Valores Is Nothing, 0, Valores.Length) - 1
            Dim Parametro As Common.DbParameter = Comando.CreateParameter()
            Parametro.ParameterName = "@p" & i
            Parametro.Value = If(Valores(i) Is Nothing OrElse (TypeOf Valores(i) Is Date AndAlso CDate(Valores(i)) = Date.MinValue), DBNull.Value, Valores(i))
            Comando.Parameters.Add(Parametro)
        Next
        Return Comando
    End Function

    Public Function RetornarDataSet(ByVal SQL As String, ByVal ParamArray Valores() As Object) As DataSet
        Dim ds As New DataSet
        Using Conexao As Common.DbConnection = NovaConexao()
            Conexao.Open()
            ' Filled without keys: DataTable.Load keyed the rows on the table's primary key and merged
            ' the lines of a join that repeat it (an order with several interventions came back as one).
            Using Comando As Common.DbCommand = NovoComando(SQL, Conexao, Valores),
                  Adaptador As Common.DbDataAdapter = Common.DbProviderFactories.GetFactory(Conexao).CreateDataAdapter()
                Adaptador.SelectCommand = Comando
                Adaptador.Fill(ds)
            End Using
        End Using
        If ds.Tables.Count = 0 Then ds.Tables.Add(New DataTable)
        ' The first table takes the name of the From table, as FrmCep reads it: ds.Tables("TbMunicipio").
        Dim Origem As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(SQL, "\bfrom\s+(?:\w+\.)?(\w+)", Text.RegularExpressions.RegexOptions.IgnoreCase)
        If Origem.Success AndAlso Not ds.Tables.Contains(Origem.Groups(1).Value) Then ds.Tables(0).TableName = Origem.Groups(1).Value
        Return ds
    End Function

    Public Function ExecutarComando(ByVal SQL As String, ByVal ParamArray Valores() As Object) As Integer
        Using Conexao As Common.DbConnection = NovaConexao()
            Conexao.Open()
            Using Comando As Common.DbCommand = NovoComando(SQL, Conexao, Valores)
                Return Comando.ExecuteNonQuery()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' The new code: one more than the number the query returns (the last code, "order by ... desc
    ''' limit 1"); 1 when there is no row. After writing, the code written is the new code less one.
    ''' </summary>
    Public Function RetornarIdNumerico(ByVal SQL As String, ByVal ParamArray Valores() As Object) As Integer
        Return RetornarNumero(SQL, Valores) + 1
    End Function

    ''' <summary>The first field of the first row the query returns, as a number; 0 when there is no row.</summary>
    Public Function RetornarNumero(ByVal SQL As String, ByVal ParamArray Valores() As Object) As Integer
        Using Conexao As Common.DbConnection = NovaConexao()
            Conexao.Open()
            Using Comando As Common.DbCommand = NovoComando(SQL, Conexao, Valores)
                Dim Valor As Object = Comando.ExecuteScalar()
                If Valor Is Nothing OrElse IsDBNull(Valor) Then Return 0
                Return CInt(Valor)
            End Using
        End Using
    End Function

    ''' <summary>An open connection to MariaDB/MySQL, for callers that build their own MySqlCommand.</summary>
    Public Function AbrirBancoMy() As MySqlConnection
        Dim Conexao As New MySqlConnection(strConexao)
        Conexao.Open()
        Return Conexao
    End Function

    ''' <summary>
    ''' Writes the file's content into the blob field of record pValorChave of pTabela; when given,
    ''' pCampoArquivo receives the file's path and pCampoTamanho its size in bytes. Returns False,
    ''' without writing, when the file does not exist, exceeds vTamanhoMaximoImagens or the path exceeds 254 characters;
    ''' with no file (empty path: no image chosen) it writes nothing and returns True.
    ''' </summary>
    Public Function gravaBlobDeArquivoMy(ByVal pTabela As String, ByVal pCampoChave As String, ByVal pCampoBlob As String,
                                         ByVal pCampoArquivo As String, ByVal pCampoTamanho As String,
                                         ByVal pValorChave As Object, ByVal pArquivo As String) As Boolean
        If pArquivo Is Nothing OrElse pArquivo.Trim = "" Then Return True
        Dim Conteudo() As Byte = LerArquivo(pArquivo)
        If Conteudo Is Nothing Then Return False
        Dim SQL As String = "update " & vNomeEsquema & pTabela & " set " & pCampoBlob & " = @p0"
        If pCampoArquivo <> "" Then SQL &= ", " & pCampoArquivo & " = @p2"
        If pCampoTamanho <> "" Then SQL &= ", " & pCampoTamanho & " = @p3"
        ExecutarComando(SQL & " where " & pCampoChave & " = @p1", Conteudo, pValorChave, pArquivo, Conteudo.Length)
        Return True
    End Function

    ''' <summary>
    ''' Writes the file as an image in tbimagens (field logo): with pImagemId = 0 it creates image pOrdem of the
    ''' entity (pEntidade, pIdEntidade); otherwise it replaces the image of row pImagemId.
    ''' </summary>
    Public Function gravaBlobDeArquivoMyTbImagens(ByVal pLegenda As String, ByVal pMomento As Integer, ByVal pImagemId As Integer,
                                                  ByVal pEntidade As String, ByVal pIdEntidade As Object, ByVal pOrdem As Object,
                                                  ByVal pArquivo As String) As Boolean
        Dim Conteudo() As Byte = LerArquivo(pArquivo)
        If Conteudo Is Nothing Then Return False
        If pImagemId = 0 Then
            ExecutarComando("insert into " & vNomeEsquema & "tbimagens (legenda, momento, entidade, identidade, ordem, arquivoimagem, logo) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6)",
                            pLegenda, pMomento, pEntidade, pIdEntidade, pOrdem, pArquivo, Conteudo)
        Else
            ExecutarComando("update " & vNomeEsquema & "tbimagens set legenda = @p0, momento = @p1, arquivoimagem = @p2, logo = @p3 where imagemid = @p4",
                            pLegenda, pMomento, pArquivo, Conteudo, pImagemId)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Shows in pImagem the image stored in the blob field: that of record pValorChave of pTabela or, with
    ''' pOrdem, the image with order pOrdem that tbimagens stores for entity pTabela. False when there is no image.
    ''' </summary>
    Public Function retornaBlobDeArquivoMy(ByVal pTabela As String, ByVal pCampoChave As String, ByVal pValorChave As Object,
                                           ByVal pCampoBlob As String, Optional ByVal pOrdem As String = "",
                                           Optional ByVal pImagem As PictureBox = Nothing) As Boolean
        Dim Fluxo As IO.MemoryStream = retornaBlobDeArquivoImagemMyEmStream(pTabela, pCampoChave, pValorChave, pCampoBlob, pOrdem)
        If Fluxo Is Nothing Then Return False
        Try
            If pImagem IsNot Nothing Then pImagem.Image = Image.FromStream(Fluxo)
        Catch ex As ArgumentException
            Return False
        End Try
        Return True
    End Function

    ''' <summary>The blob's image (as in retornaBlobDeArquivoMy) in a MemoryStream; Nothing when there is no image.</summary>
    Public Function retornaBlobDeArquivoImagemMyEmStream(ByVal pTabela As String, ByVal pCampoChave As String, ByVal pValorChave As Object,
                                                         ByVal pCampoBlob As String, Optional ByVal pOrdem As String = "") As IO.MemoryStream
        Dim ds As DataSet
        If pOrdem = "" Then
            ds = RetornarDataSet("select " & pCampoBlob & " from " & vNomeEsquema & pTabela & " where " & pCampoChave & " = @p0", pValorChave)
        Else
            ds = RetornarDataSet("select " & pCampoBlob & " from " & vNomeEsquema & "tbimagens where entidade = @p0 and " & pCampoChave & " = @p1 and ordem = @p2 order by imagemid desc",
                                 pTabela, pValorChave, pOrdem)
        End If
        If ds.Tables(0).Rows.Count = 0 OrElse Not TypeOf ds.Tables(0).Rows(0)(0) Is Byte() Then Return Nothing
        Dim Conteudo() As Byte = CType(ds.Tables(0).Rows(0)(0), Byte())
        If Conteudo.Length = 0 Then Return Nothing
        Return New IO.MemoryStream(Conteudo)
    End Function

    Private Function LerArquivo(ByVal pArquivo As String) As Byte()
        If pArquivo Is Nothing OrElse pArquivo.Length > 254 OrElse Not IO.File.Exists(pArquivo) Then Return Nothing
        If vTamanhoMaximoImagens > 0 AndAlso New IO.FileInfo(pArquivo).Length > vTamanhoMaximoImagens Then Return Nothing
        Return IO.File.ReadAllBytes(pArquivo)
    End Function

    ''' <summary>A value the caller already wrote as an SQL literal ('text', '%text%', 'yyyy-mm-dd', 10, null), returned as a parameter value.</summary>
    Public Shared Function ValorDoLiteral(ByVal Literal As Object) As Object
        If Literal Is Nothing OrElse IsDBNull(Literal) Then Return DBNull.Value
        If Not TypeOf Literal Is String Then Return Literal
        Dim Texto As String = CStr(Literal).Trim
        If Texto.ToLower = "null" Then Return DBNull.Value
        If Texto.Length >= 2 AndAlso Texto.StartsWith("'") AndAlso Texto.EndsWith("'") Then Return Texto.Substring(1, Texto.Length - 2).Replace("''", "'")
        Return Texto
    End Function

End Class
