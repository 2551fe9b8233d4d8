''' <summary>Client register (table tbclientes).</summary>
Public Class clnclientes

    Public Property codcliente As Integer
    Public Property naturezajuridica As String = ""
    Public Property cnpj As String = ""
    Public Property cpf As String = ""
    Public Property inscricaoestadual As String = ""
    Public Property inscricaomunicipal As String = ""
    Public Property nomerazao As String = ""
    Public Property nomefantasia As String = ""
    Public Property sexo As String = ""
    ''' <summary>
    ''' Date properties have no initializer, so until Carregar sets them they hold Date.MinValue,
    ''' and that is the value gravar or editar passes for any date that was never loaded or set.
    ''' </summary>
    Public Property datanascimento As Date
    Public Property nomemae As String = ""
    Public Property nomepai As String = ""
    ''' <summary>
    ''' The c, e and f suffixes mark three separate address groups with the same seven fields, plus
    ''' caixapostalc in the c group only; atualizaendereco writes the c and e groups and leaves the
    ''' f group as stored.
    ''' </summary>
    Public Property cepc As String = ""
    Public Property logradouroc As String = ""
    Public Property bairroc As String = ""
    Public Property numeroc As String = ""
    Public Property complementoc As String = ""
    Public Property ufc As String = ""
    Public Property cidadec As String = ""
    Public Property caixapostalc As String = ""
    Public Property cepe As String = ""
    Public Property logradouroe As String = ""
    Public Property bairroe As String = ""
    Public Property numeroe As String = ""
    Public Property complementoe As String = ""
    Public Property ufe As String = ""
    Public Property cidadee As String = ""
    Public Property cepf As String = ""
    Public Property logradourof As String = ""
    Public Property bairrof As String = ""
    Public Property numerof As String = ""
    Public Property complementof As String = ""
    Public Property uff As String = ""
    Public Property cidadef As String = ""
    Public Property telefonegeral As String = ""
    Public Property telefonefax As String = ""
    Public Property telefonecelular As String = ""
    Public Property codramoatuacao As Integer
    Public Property codtransportadorapref As Integer
    Public Property enderecoweb As String = ""
    Public Property emailgeral As String = ""
    Public Property observacoes As String = ""
    Public Property status As String = ""
    Public Property motivobloqueio As String = ""
    Public Property databloqueio As Date
    Public Property dataatucadastral As Date
    Public Property dataanalisecr As Date
    Public Property codusuarioanalisecr As Integer
    Public Property codcondicoespgto As Integer
    ''' <summary>
    ''' Decimal keeps the credit amounts exact; atualizalimiteusado writes limitecreditousado on its
    ''' own and never touches limitecredito.
    ''' </summary>
    Public Property limitecredito As Decimal
    Public Property limitecreditousado As Decimal
    Public Property usuarioinclusao As Integer
    Public Property datainclusao As Date
    Public Property dataultimaalteracao As Date
    Public Property enviartwitter As Boolean
    Public Property utilizachamados As Boolean
    Public Property tipoatendimento As String = ""
    Public Property suframa As String = ""
    Public Property codmunibge As String = ""
    Public Property diamesnascimento As String = ""
    Public Property chaveacessoos As String = ""
    Public Property idtipodocumento As Integer
    Public Property usuarioultimaalteracao As Integer
    ''' <summary>
    ''' Not a column of the table: buscar and procurar set it to the number of rows their query
    ''' returned, so 0 means nothing was found and every other property kept its previous value.
    ''' </summary>
    Public Property NumRegistros As Integer

    ''' <summary>
    ''' Copies one tbclientes row into the properties. A DBNull column is skipped, so that property
    ''' keeps whatever it held before; on a reused instance this can be the value from a previously
    ''' loaded client. Every column named here must exist in the row, or the DataRow indexer throws.
    ''' </summary>
    Private Sub Carregar(ByVal r As DataRow)
            ' Assigning from Object relies on implicit conversion to the property type; a value
            ' that cannot convert, such as non-numeric text going into an Integer property, throws
            ' InvalidCastException.
            If Not IsDBNull(r("codcliente")) Then codcliente = r("codcliente")
            If Not IsDBNull(r("naturezajuridica")) Then naturezajuridica = r("naturezajuridica")
            If Not IsDBNull(r("cnpj")) Then cnpj = r("cnpj")
            If Not IsDBNull(r("cpf")) Then cpf = r("cpf")
            If Not IsDBNull(r("inscricaoestadual")) Then inscricaoestadual = r("inscricaoestadual")
            If Not IsDBNull(r("inscricaomunicipal")) Then inscricaomunicipal = r("inscricaomunicipal")
            If Not IsDBNull(r("nomerazao")) Then nomerazao = r("nomerazao")
            If Not IsDBNull(r("nomefantasia")) Then nomefantasia = r("nomefantasia")
            If Not IsDBNull(r("sexo")) Then sexo = r("sexo")
            ' A null birth date leaves datanascimento unchanged, which is Date.MinValue on a fresh
            ' instance.
            If Not IsDBNull(r("datanascimento")) Then datanascimento = r("datanascimento")
            If Not IsDBNull(r("nomemae")) Then nomemae = r("nomemae")
            If Not IsDBNull(r("nomepai")) Then nomepai = r("nomepai")
            If Not IsDBNull(r("cepc")) Then cepc = r("cepc")
            If Not IsDBNull(r("logradouroc")) Then logradouroc = r("logradouroc")
            If Not IsDBNull(r("bairroc")) Then bairroc = r("bairroc")
            If Not IsDBNull(r("numeroc")) Then numeroc = r("numeroc")
            If Not IsDBNull(r("complementoc")) Then complementoc = r("complementoc")
            If Not IsDBNull(r("ufc")) Then ufc = r("ufc")
            If Not IsDBNull(r("cidadec")) Then cidadec = r("cidadec")
            If Not IsDBNull(r("caixapostalc")) Then caixapostalc = r("caixapostalc")
            If Not IsDBNull(r("cepe")) Then cepe = r("cepe")
            If Not IsDBNull(r("logradouroe")) Then logradouroe = r("logradouroe")
            If Not IsDBNull(r("bairroe")) Then bairroe = r("bairroe")
            If Not IsDBNull(r("numeroe")) Then numeroe = r("numeroe")
            If Not IsDBNull(r("complementoe")) Then complementoe = r("complementoe")
            If Not IsDBNull(r("ufe")) Then ufe = r("ufe")
            If Not IsDBNull(r("cidadee")) Then cidadee = r("cidadee")
            If Not IsDBNull(r("cepf")) Then cepf = r("cepf")
            If Not IsDBNull(r("logradourof")) Then logradourof = r("logradourof")
            If Not IsDBNull(r("bairrof")) Then bairrof = r("bairrof")
            If Not IsDBNull(r("numerof")) Then numerof = r("numerof")
            If Not IsDBNull(r("complementof")) Then complementof = r("complementof")
            If Not IsDBNull(r("uff")) Then uff = r("uff")
            If Not IsDBNull(r("cidadef")) Then cidadef = r("cidadef")
            If Not IsDBNull(r("telefonegeral")) Then telefonegeral = r("telefonegeral")
            If Not IsDBNull(r("telefonefax")) Then telefonefax = r("telefonefax")
            If Not IsDBNull(r("telefonecelular")) Then telefonecelular = r("telefonecelular")
            If Not IsDBNull(r("codramoatuacao")) Then codramoatuacao = r("codramoatuacao")
            If Not IsDBNull(r("codtransportadorapref")) Then codtransportadorapref = r("codtransportadorapref")
            If Not IsDBNull(r("enderecoweb")) Then enderecoweb = r("enderecoweb")
            If Not IsDBNull(r("emailgeral")) Then emailgeral = r("emailgeral")
            If Not IsDBNull(r("observacoes")) Then observacoes = r("observacoes")
            If Not IsDBNull(r("status")) Then status = r("status")
            If Not IsDBNull(r("motivobloqueio")) Then motivobloqueio = r("motivobloqueio")
            If Not IsDBNull(r("databloqueio")) Then databloqueio = r("databloqueio")
            If Not IsDBNull(r("dataatucadastral")) Then dataatucadastral = r("dataatucadastral")
            If Not IsDBNull(r("dataanalisecr")) Then dataanalisecr = r("dataanalisecr")
            If Not IsDBNull(r("codusuarioanalisecr")) Then codusuarioanalisecr = r("codusuarioanalisecr")
            If Not IsDBNull(r("codcondicoespgto")) Then codcondicoespgto = r("codcondicoespgto")
            If Not IsDBNull(r("limitecredito")) Then limitecredito = r("limitecredito")
            If Not IsDBNull(r("limitecreditousado")) Then limitecreditousado = r("limitecreditousado")
            If Not IsDBNull(r("usuarioinclusao")) Then usuarioinclusao = r("usuarioinclusao")
            If Not IsDBNull(r("datainclusao")) Then datainclusao = r("datainclusao")
            If Not IsDBNull(r("dataultimaalteracao")) Then dataultimaalteracao = r("dataultimaalteracao")
            ' Boolean properties take whatever the provider returns through the same implicit
            ' conversion, so a numeric 0 becomes False and any other number becomes True.
            If Not IsDBNull(r("enviartwitter")) Then enviartwitter = r("enviartwitter")
            If Not IsDBNull(r("utilizachamados")) Then utilizachamados = r("utilizachamados")
            If Not IsDBNull(r("tipoatendimento")) Then tipoatendimento = r("tipoatendimento")
            If Not IsDBNull(r("suframa")) Then suframa = r("suframa")
            If Not IsDBNull(r("codmunibge")) Then codmunibge = r("codmunibge")
            If Not IsDBNull(r("diamesnascimento")) Then diamesnascimento = r("diamesnascimento")
            If Not IsDBNull(r("chaveacessoos")) Then chaveacessoos = r("chaveacessoos")
            If Not IsDBNull(r("idtipodocumento")) Then idtipodocumento = r("idtipodocumento")
            If Not IsDBNull(r("usuarioultimaalteracao")) Then usuarioultimaalteracao = r("usuarioultimaalteracao")
    End Sub

    ''' <summary>Finds the client with codcliente; NumRegistros tells whether it was found.</summary>
    Public Sub buscar()
        Dim dd As New clsDados
        ' vNomeEsquema is placed directly in front of the table name, so when it is set it must
        ' carry its own separator. codcliente is the single value after the text and fills @p0.
        Dim ds As DataSet = dd.RetornarDataSet("select * from " & vNomeEsquema & "tbclientes where codcliente=@p0", codcliente)
        ' NumRegistros is updated even when no row matches, so callers must test it before
        ' trusting the other properties.
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then Carregar(ds.Tables(0).Rows(0))
    End Sub

    ''' <summary>Searches by one field (pValor already written as in SQL, e.g. 'NOME'); loads the first found and counts those found in NumRegistros.</summary>
    Public Sub procurar(ByVal pCampo As String, ByVal pOperador As String, ByVal pValor As String)
        Dim dd As New clsDados
        ' pCampo and pOperador are spliced into the SQL text exactly as given, so they must form a
        ' valid column name and operator such as = or like. Only the value travels as @p0, after
        ' passing through clsDados.ValorDoLiteral.
        Dim ds As DataSet = dd.RetornarDataSet("select * from " & vNomeEsquema & "tbclientes where " & pCampo & " " & pOperador & " @p0", clsDados.ValorDoLiteral(pValor))
        NumRegistros = ds.Tables(0).Rows.Count
        ' With several matches only the first row is loaded. The query has no order by, so which
        ' match comes first is not fixed by this code.
        If NumRegistros > 0 Then Carregar(ds.Tables(0).Rows(0))
    End Sub

    ''' <summary>The next client code (the largest + 1; 1 when the table is empty).</summary>
    Public Function buscarcod() As Integer
        Dim dd As New clsDados
        ' The next code is derived from the current maximum and is not reserved; it becomes a
        ' row's key only when gravar inserts it with vGerarCodigo set. Example: with codes 1, 2
        ' and 7 in the table, max is 7 and 8 is returned.
        Return dd.RetornarNumero("select max(codcliente) from " & vNomeEsquema & "tbclientes") + 1
    End Function

    ' Values of gravar and editar, in the columns' order; the last (@p62) is codcliente.
    Private Function Valores() As Object()
        ' Holds 63 values, filling @p0 to @p62 by position. naturezajuridica is cut to its first
        ' character with Mid, so "XY" becomes "X" and empty text stays empty. codcliente always
        ' comes last so editar can use it in its where clause. A new column must be added here and
        ' in both gravar and editar at the same position.
        Return New Object() {
                Mid(naturezajuridica, 1, 1), cnpj, cpf, inscricaoestadual, inscricaomunicipal, nomerazao, nomefantasia, sexo,
                datanascimento, nomemae, nomepai, cepc, logradouroc, bairroc, numeroc, complementoc,
                ufc, cidadec, caixapostalc, cepe, logradouroe, bairroe, numeroe, complementoe,
                ufe, cidadee, cepf, logradourof, bairrof, numerof, complementof, uff,
                cidadef, telefonegeral, telefonefax, telefonecelular, codramoatuacao, codtransportadorapref, enderecoweb, emailgeral,
                observacoes, status, motivobloqueio, databloqueio, dataatucadastral, dataanalisecr, codusuarioanalisecr, codcondicoespgto,
                limitecredito, limitecreditousado, usuarioinclusao, datainclusao, dataultimaalteracao, enviartwitter, utilizachamados, tipoatendimento,
                suframa, codmunibge, diamesnascimento, chaveacessoos, idtipodocumento, usuarioultimaalteracao,
                codcliente}
    End Function

    ''' <summary>
    ''' Inserts the current properties as a new tbclientes row, using the same value array as
    ''' editar.
    ''' </summary>
    Public Sub gravar()
        Dim SQL As New System.Text.StringBuilder
        SQL.Append("insert into " & vNomeEsquema & "tbclientes (")
        SQL.Append("naturezajuridica, cnpj, cpf, inscricaoestadual, inscricaomunicipal, nomerazao, nomefantasia, sexo, datanascimento, nomemae, ")
        SQL.Append("nomepai, cepc, logradouroc, bairroc, numeroc, complementoc, ufc, cidadec, caixapostalc, cepe, ")
        SQL.Append("logradouroe, bairroe, numeroe, complementoe, ufe, cidadee, cepf, logradourof, bairrof, numerof, ")
        SQL.Append("complementof, uff, cidadef, telefonegeral, telefonefax, telefonecelular, codramoatuacao, codtransportadorapref, enderecoweb, emailgeral, ")
        SQL.Append("observacoes, status, motivobloqueio, databloqueio, dataatucadastral, dataanalisecr, codusuarioanalisecr, codcondicoespgto, limitecredito, limitecreditousado, ")
        SQL.Append("usuarioinclusao, datainclusao, dataultimaalteracao, enviartwitter, utilizachamados, tipoatendimento, suframa, codmunibge, diamesnascimento, chaveacessoos, ")
        SQL.Append("idtipodocumento, usuarioultimaalteracao")
        ' When vGerarCodigo is set, codcliente (for example a value from buscarcod) is written
        ' explicitly through @p62. Otherwise the column is left out of the insert, and the last
        ' entry of Valores has no placeholder.
        If vGerarCodigo Then SQL.Append(", codcliente")
        ' Placeholders @p0 to @p61 pair one to one with the 62 columns listed above, and @pN takes
        ' entry N of Valores counting from 0. The column list and Valores must therefore keep
        ' exactly the same order.
        SQL.Append(") values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17, @p18, @p19, @p20, @p21, @p22, @p23, @p24, @p25, @p26, @p27, @p28, @p29, @p30, @p31, @p32, @p33, @p34, @p35, @p36, @p37, @p38, @p39, @p40, @p41, @p42, @p43, @p44, @p45, @p46, @p47, @p48, @p49, @p50, @p51, @p52, @p53, @p54, @p55, @p56, @p57, @p58, @p59, @p60, @p61")
        If vGerarCodigo Then SQL.Append(", @p62")
        SQL.Append(")")
        Dim dd As New clsDados
        dd.ExecutarComando(SQL.ToString, Valores())
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row with the current properties, including datainclusao and
    ''' usuarioinclusao. Load the client with buscar first and change only what is needed; otherwise
    ''' any unloaded field is written back as empty text, zero or Date.MinValue.
    ''' </summary>
    Public Sub editar()
        Dim SQL As New System.Text.StringBuilder
        SQL.Append("update " & vNomeEsquema & "tbclientes set ")
        SQL.Append("naturezajuridica=@p0, cnpj=@p1, cpf=@p2, inscricaoestadual=@p3, inscricaomunicipal=@p4, nomerazao=@p5, ")
        SQL.Append("nomefantasia=@p6, sexo=@p7, datanascimento=@p8, nomemae=@p9, nomepai=@p10, cepc=@p11, ")
        SQL.Append("logradouroc=@p12, bairroc=@p13, numeroc=@p14, complementoc=@p15, ufc=@p16, cidadec=@p17, ")
        SQL.Append("caixapostalc=@p18, cepe=@p19, logradouroe=@p20, bairroe=@p21, numeroe=@p22, complementoe=@p23, ")
        SQL.Append("ufe=@p24, cidadee=@p25, cepf=@p26, logradourof=@p27, bairrof=@p28, numerof=@p29, ")
        SQL.Append("complementof=@p30, uff=@p31, cidadef=@p32, telefonegeral=@p33, telefonefax=@p34, telefonecelular=@p35, ")
        SQL.Append("codramoatuacao=@p36, codtransportadorapref=@p37, enderecoweb=@p38, emailgeral=@p39, observacoes=@p40, status=@p41, ")
        SQL.Append("motivobloqueio=@p42, databloqueio=@p43, dataatucadastral=@p44, dataanalisecr=@p45, codusuarioanalisecr=@p46, codcondicoespgto=@p47, ")
        SQL.Append("limitecredito=@p48, limitecreditousado=@p49, usuarioinclusao=@p50, datainclusao=@p51, dataultimaalteracao=@p52, enviartwitter=@p53, ")
        SQL.Append("utilizachamados=@p54, tipoatendimento=@p55, suframa=@p56, codmunibge=@p57, diamesnascimento=@p58, chaveacessoos=@p59, ")
        SQL.Append("idtipodocumento=@p60, usuarioultimaalteracao=@p61")
        ' @p62 is the last entry of Valores, codcliente. If no row has that code, the update
        ' changes nothing.
        SQL.Append(" where codcliente=@p62")
        Dim dd As New clsDados
        dd.ExecutarComando(SQL.ToString, Valores())
    End Sub

    Public Sub excluir()
        Dim dd As New clsDados
        ' Removes only the row whose codcliente matches; rows in other tables that refer to this
        ' client are not touched here.
        dd.ExecutarComando("delete from " & vNomeEsquema & "tbclientes where codcliente=@p0", codcliente)
    End Sub

    ''' <summary>
    ''' Writes telefonecelular alone and leaves every other column as stored. It can therefore run
    ''' without loading the client first, as long as codcliente is set.
    ''' </summary>
    Public Sub EditarCelular()
        Dim dd As New clsDados
        dd.ExecutarComando("update " & vNomeEsquema & "tbclientes set telefonecelular=@p0 where codcliente=@p1", telefonecelular, codcliente)
    End Sub

    ''' <summary>
    ''' Same single-column pattern as EditarCelular, applied to chaveacessoos.
    ''' </summary>
    Public Sub EditarChaveAcesso()
        Dim dd As New clsDados
        dd.ExecutarComando("update " & vNomeEsquema & "tbclientes set chaveacessoos=@p0 where codcliente=@p1", chaveacessoos, codcliente)
    End Sub

    ''' <summary>
    ''' Stores limitecreditousado exactly as given; nothing here recomputes it or compares it with
    ''' limitecredito.
    ''' </summary>
    Public Sub atualizalimiteusado()
        Dim dd As New clsDados
        dd.ExecutarComando("update " & vNomeEsquema & "tbclientes set limitecreditousado=@p0 where codcliente=@p1", limitecreditousado, codcliente)
    End Sub

    ''' <summary>Writes only the billing address (c) and the delivery address (e).</summary>
    Public Sub atualizaendereco()
        Dim SQL As New System.Text.StringBuilder
        SQL.Append("update " & vNomeEsquema & "tbclientes set ")
        ' Eight billing fields come first, then seven delivery fields. caixapostalc has no
        ' delivery counterpart, which is why the e group ends at @p14 and codcliente falls on
        ' @p15.
        SQL.Append("cepc=@p0, logradouroc=@p1, bairroc=@p2, numeroc=@p3, complementoc=@p4, ufc=@p5, cidadec=@p6, caixapostalc=@p7, ")
        SQL.Append("cepe=@p8, logradouroe=@p9, bairroe=@p10, numeroe=@p11, complementoe=@p12, ufe=@p13, cidadee=@p14")
        SQL.Append(" where codcliente=@p15")
        Dim dd As New clsDados
        ' Arguments follow placeholder order, @p0 first and codcliente last as @p15.
        dd.ExecutarComando(SQL.ToString, cepc, logradouroc, bairroc, numeroc, complementoc, ufc, cidadec, caixapostalc,
                           cepe, logradouroe, bairroe, numeroe, complementoe, ufe, cidadee, codcliente)
    End Sub

    ' Searches: the screens pass campo, parametro and valor already written as in SQL.

    Public Function pesquisar(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        ' Returns every column of every match instead of loading the properties. The campo and
        ' parametro pieces are spliced into the text in the same way as in procurar.
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbclientes where " & campo & " " & parametro & " @p0", clsDados.ValorDoLiteral(valor))
    End Function

    Private Function Filtro(ByVal campo As String, ByVal parametro As String, ByVal valor As String) As String
        If campo.Trim = "" Then Return ""
        Return " where " & campo & " " & parametro & " @p0"
    End Function

    Public Function pesquisarGrid(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        ' Returns four columns for a lookup grid, sorted by nomerazao, with no limit, so an empty
        ' campo returns every client.
        Return dd.RetornarDataSet("select codcliente, nomerazao, cpf, cnpj from " & vNomeEsquema & "tbclientes" & Filtro(campo, parametro, valor) & " order by nomerazao", clsDados.ValorDoLiteral(valor))
    End Function

    ''' <summary>Page pPagina (1, 2, ...) of pRegistrosPorPagina clients.</summary>
    Public Function pesquisarGridPag(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String, ByVal pInverterOrdem As Boolean, ByVal pRegistrosPorPagina As Integer, ByVal pPagina As Integer) As DataSet
        ' Offset of the page's first row. For page 3 at 20 rows per page it is (3 - 1) * 20 = 40.
        ' Page 0 or a negative page would give a negative offset, which Math.Max clamps to 0, so
        ' the first page is returned.
        Dim RegInicial As Integer = Math.Max(0, (pPagina - 1) * pRegistrosPorPagina)
        ' The aliases become the grid's column headers.
        Dim SQL As String = "select codcliente as 'Codigo', nomerazao as 'Nome/Razao Social', cpf as 'CPF', cnpj as 'CNPJ' from " & vNomeEsquema & "tbclientes" & Filtro(campo, parametro, valor)
        ' Only the inverted order adds an order by, putting the highest code first. Otherwise rows
        ' come back in whatever order the database chooses, which is not guaranteed to stay the
        ' same from one page to the next.
        If pInverterOrdem Then SQL &= " order by codcliente desc"
        Dim dd As New clsDados
        ' Uses the limit offset, count form. With the example above, "limit 40, 20" returns rows
        ' 41 to 60 of the filtered set.
        Return dd.RetornarDataSet(SQL & " limit " & RegInicial & ", " & pRegistrosPorPagina, clsDados.ValorDoLiteral(valor))
    End Function

    Public Function pesquisarGridPagNumRegistros(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String, ByVal pInverterOrdem As Boolean, ByVal pRegistrosPorPagina As Integer, ByVal pPagina As Integer) As Integer
        Dim dd As New clsDados
        ' Counts the rows that pesquisarGridPag pages through, using the same filter and value;
        ' the paging arguments do not enter the count. With 45 matches and 20 per page, the pages
        ' hold 20, 20 and 5 rows.
        Return dd.RetornarNumero("select count(codcliente) from " & vNomeEsquema & "tbclientes" & Filtro(campo, parametro, valor), clsDados.ValorDoLiteral(valor))
    End Function

    ''' <summary>The list for the search screen (FrmConsulta), up to plimite rows.</summary>
    Public Function pesquisarGridGeral(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String, ByVal plimite As Integer) As DataSet
        Dim dd As New clsDados
        ' Sorting by nomerazao happens before the limit, so a plimite of 50 returns the 50
        ' alphabetically first matches.
        Return dd.RetornarDataSet("select codcliente, nomerazao, nomefantasia, cpf, cnpj, cidadec, telefonecelular, telefonegeral, emailgeral from " & vNomeEsquema & "tbclientes" &
                                  Filtro(campo, parametro, valor) & " order by nomerazao limit " & plimite, clsDados.ValorDoLiteral(valor))
    End Function

    Public Function pesquisarRPT(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String, ByVal plimite As Integer, ByVal pCampoAOrdenar As String, ByVal pInverterOrdem As Boolean) As DataSet
        ' pCampoAOrdenar goes into the order by exactly as written and must name a column;
        ' pInverterOrdem appends desc.
        Dim SQL As String = "select * from " & vNomeEsquema & "tbclientes" & Filtro(campo, parametro, valor) & " order by " & pCampoAOrdenar & If(pInverterOrdem, " desc", "")
        ' A plimite of 0 or less adds no limit, so the report receives every matching row.
        If plimite > 0 Then SQL &= " limit " & plimite
        Dim dd As New clsDados
        Return dd.RetornarDataSet(SQL, clsDados.ValorDoLiteral(valor))
    End Function

    ''' <summary>The client's service orders (O.S. tab of the register), 17 columns in this order.</summary>
    Public Function pesquisarGridOS(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet
        Dim SQL As New System.Text.StringBuilder
        SQL.Append("select tbos.idos, tbtipoequipamento.descricao as tipoequipamento, tbos.descfabricante, tbos.descmarca, tbos.nrserie, tbos.nrpatrimonio, ")
        SQL.Append("tbos.dataentrada, tbos.descdefeito, tbos.servicoexecutado, tbos.dataconclusao, tbos.totalservicos, tbos.totalpecas, ")
        ' totalgeral is computed in the query: services of 100 plus parts of 50 minus a discount
        ' of 10 gives 140. If any of the three is NULL, the whole sum is NULL.
        SQL.Append("tbos.totalservicos + tbos.totalpecas - tbos.desconto as totalgeral, tbos.aprovado, tbmotivosnaprov.descricao as motivonaoaprovacao, ")
        SQL.Append("tbos.datasaida, tbos.entreguepara ")
        SQL.Append("from " & vNomeEsquema & "tbos ")
        ' The left joins keep an order that has no equipment type or no refusal reason; the joined
        ' description is then NULL.
        SQL.Append("left join " & vNomeEsquema & "tbtipoequipamento on tbos.codtipoequipamento = tbtipoequipamento.codtipoequipamento ")
        SQL.Append("left join " & vNomeEsquema & "tbmotivosnaprov on tbos.motivonaoaprovacao = tbmotivosnaprov.idmotivonaprov ")
        ' campo is qualified with "tbos.", so it must be a column of tbos. The newest orders come
        ' first.
        SQL.Append("where tbos." & campo & " " & parametro & " @p0 order by tbos.idos desc")
        Dim dd As New clsDados
        Return dd.RetornarDataSet(SQL.ToString, clsDados.ValorDoLiteral(valor))
    End Function

    ''' <summary>The client's receivables (Financeiro tab of the register).</summary>
    Public Function pesquisarGridFinanceiro(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet
        Dim SQL As New System.Text.StringBuilder
        SQL.Append("select tbcontacorrente.vencimento, tbcontacorrente.numerodoc, tbcontacorrente.tipodoc, tbcontacorrente.datadoc, tbcontacorrente.parcela, ")
        SQL.Append("tbcontacorrente.valor, tbcontacorrente.historico, tbcodcontabil.descricao, tbcontacorrente.referencia, tbcontacorrente.multa, ")
        SQL.Append("tbcontacorrente.juros, tbcontacorrente.desconto, tbcontacorrente.atualizacao, tbcontacorrente.valorpago, tbcontacorrente.datapgamento ")
        SQL.Append("from " & vNomeEsquema & "tbcontacorrente ")
        SQL.Append("left join " & vNomeEsquema & "tbcodcontabil on tbcontacorrente.codcontabil = tbcodcontabil.codcontabil ")
        ' Only rows with tipo = 'R' are kept, and campo is qualified with "tbcontacorrente.".
        ' Results run from the earliest due date.
        SQL.Append("where tbcontacorrente.tipo = 'R' and tbcontacorrente." & campo & " " & parametro & " @p0 order by tbcontacorrente.vencimento")
        Dim dd As New clsDados
        Return dd.RetornarDataSet(SQL.ToString, clsDados.ValorDoLiteral(valor))
    End Function

    ''' <summary>The products sold to the client (Produtos tab of the register, and report), between the two dates when they are dates.</summary>
    Public Function pesquisarGridProdutos(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String, ByVal pDataInicial As String, ByVal pDataFinal As String) As DataSet
        Dim SQL As New System.Text.StringBuilder
        ' numserie and numlacre are constant empty columns, so they always come back blank.
        SQL.Append("select a.dataorcamento, a.idorcamento, b.codproduto, c.descricao, d.sigla as unidade, b.qtd, '' as numserie, '' as numlacre, ")
        SQL.Append("e.vencimento, e.datapgamento as datapagamento ")
        SQL.Append("from " & vNomeEsquema & "tborcamentos a ")
        ' The inner join drops budgets that have no items, and each item becomes its own row.
        SQL.Append("inner join " & vNomeEsquema & "tborcamentositens b on a.idorcamento = b.idorcamento ")
        SQL.Append("left join " & vNomeEsquema & "tbprodutos c on b.codproduto = c.codproduto ")
        SQL.Append("left join " & vNomeEsquema & "tbunidades d on c.undvenda = d.codunidade ")
        ' Only tipo 'R' entries are joined. A budget with several such entries repeats each item
        ' once per entry, and an item with no entry gets NULL due and payment dates.
        SQL.Append("left join " & vNomeEsquema & "tbcontacorrente e on e.idorcamento = a.idorcamento and e.tipo = 'R' ")
        ' campo is not qualified, so it must be a column name that is unambiguous across the
        ' joined tables, or carry a table alias such as "a.".
        SQL.Append("where " & campo & " " & parametro & " @p0")
        ' The date range is added only when both strings parse as dates, and between includes both
        ' ends. If either string fails to parse, neither date restricts the rows.
        If IsDate(pDataInicial) And IsDate(pDataFinal) Then SQL.Append(" and a.dataorcamento between @p1 and @p2")
        SQL.Append(" order by a.dataorcamento desc, a.idorcamento desc")
        Dim dd As New clsDados
        ' @p1 and @p2 are always passed, as Nothing when the text is not a date, so the argument
        ' positions stay fixed. CDate reads the text using the current culture.
        Return dd.RetornarDataSet(SQL.ToString, clsDados.ValorDoLiteral(valor), If(IsDate(pDataInicial), CDate(pDataInicial), Nothing), If(IsDate(pDataFinal), CDate(pDataFinal), Nothing))
    End Function

End Class
