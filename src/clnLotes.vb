''' <summary>Batches of perishable products, with manufacture date, expiry date and a warning before expiry (table tblotes). The batch
''' sold is kept on the sale item (tborcamentositens.idlote).</summary>
Public Class clnLotes

    Public Property idlote As Integer
    Public Property numerolote As String = ""
    Public Property codproduto As Integer
    Public Property codfornecedor As Integer
    Public Property dataaquisicao As Date
    Public Property datafabricacao As Date
    Public Property datavalidade As Date
    Public Property numeronfe As String = ""
    Public Property localizacao As String = ""
    Public Property qtdadquirida As Decimal
    ''' <summary>
    ''' Days before datavalidade at which the batch starts to appear in PesquisarGridVencidosPrazo.
    ''' </summary>
    Public Property prazoaviso As Integer
    Public Property ativo As Boolean
    Public Property NumRegistros As Integer

    ''' <summary>
    ''' Shared by Buscar and BuscarAtivo. It loads only the first row and sets NumRegistros to the
    ''' row count. With no row every property keeps its previous value, and a null column leaves its
    ''' property untouched.
    ''' </summary>
    Private Sub Carregar(ByVal ds As DataSet)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros = 0 Then Exit Sub
        Dim r As DataRow = ds.Tables(0).Rows(0)
        idlote = r("idlote")
        If Not IsDBNull(r("numerolote")) Then numerolote = r("numerolote")
        If Not IsDBNull(r("codproduto")) Then codproduto = r("codproduto")
        If Not IsDBNull(r("codfornecedor")) Then codfornecedor = r("codfornecedor")
        If Not IsDBNull(r("dataaquisicao")) Then dataaquisicao = r("dataaquisicao")
        If Not IsDBNull(r("datafabricacao")) Then datafabricacao = r("datafabricacao")
        If Not IsDBNull(r("datavalidade")) Then datavalidade = r("datavalidade")
        If Not IsDBNull(r("numeronfe")) Then numeronfe = r("numeronfe")
        If Not IsDBNull(r("localizacao")) Then localizacao = r("localizacao")
        If Not IsDBNull(r("qtdadquirida")) Then qtdadquirida = r("qtdadquirida")
        If Not IsDBNull(r("prazoaviso")) Then prazoaviso = r("prazoaviso")
        If Not IsDBNull(r("ativo")) Then ativo = r("ativo")
    End Sub

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim dd As New clsDados
        Carregar(dd.RetornarDataSet("select * from " & vNomeEsquema & "tblotes where " & Campo & "=@p0", ValorAProcurar))
    End Sub

    ''' <summary>Like Buscar, only among the active batches.</summary>
    Public Sub BuscarAtivo(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim dd As New clsDados
        ' The order by datavalidade makes the first row, the one loaded, the active batch that
        ' expires soonest.
        Carregar(dd.RetornarDataSet("select * from " & vNomeEsquema & "tblotes where " & Campo & "=@p0 and ativo=1 order by datavalidade", ValorAProcurar))
    End Sub

    ''' <summary>The next code (the largest + 1; 1 when the table is empty).</summary>
    Public Function BuscarCod() As Integer
        Dim dd As New clsDados
        ' Example: with 41 as the largest idlote this returns 42.
        Return dd.RetornarNumero("select max(idlote) from " & vNomeEsquema & "tblotes") + 1
    End Function

    Private Function Valores() As Object()
        ' The order matches @p0 to @p11 in Gravar and Editar. idlote is last so both statements
        ' share the array, and a new column must go before it with the placeholders renumbered.
        Return New Object() {numerolote, codproduto, codfornecedor, dataaquisicao, datafabricacao, datavalidade, numeronfe, localizacao, qtdadquirida, prazoaviso, ativo, idlote}
    End Function

    ''' <summary>Writes the new batch and returns its code.</summary>
    Public Function Gravar() As Integer
        Dim dd As New clsDados
        ' When vGerarCodigo is set, idlote is inserted from @p11 and selected back as given.
        ' Otherwise the column is left out and the code is read back in the same command with
        ' lastval() when vSGBD is 0, or last_insert_id() for any other value.
        Return dd.RetornarNumero("insert into " & vNomeEsquema & "tblotes (numerolote, codproduto, codfornecedor, dataaquisicao, datafabricacao, datavalidade, numeronfe, " &
                                     "localizacao, qtdadquirida, prazoaviso, ativo" & If(vGerarCodigo, ", idlote", "") & ") values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10" &
                                     If(vGerarCodigo, ", @p11", "") & "); select " & If(vGerarCodigo, "@p11", If(vSGBD = 0, "lastval()", "last_insert_id()")), Valores())
    End Function

    Public Sub Editar()
        Dim dd As New clsDados
        ' Every column but idlote is overwritten from the properties, so load the batch first.
        ' idlote only selects the row.
        dd.ExecutarComando("update " & vNomeEsquema & "tblotes set numerolote=@p0, codproduto=@p1, codfornecedor=@p2, dataaquisicao=@p3, datafabricacao=@p4, datavalidade=@p5, " &
                           "numeronfe=@p6, localizacao=@p7, qtdadquirida=@p8, prazoaviso=@p9, ativo=@p10 where idlote=@p11", Valores())
    End Sub

    Public Sub Excluir()
        Dim dd As New clsDados
        dd.ExecutarComando("delete from " & vNomeEsquema & "tblotes where idlote=@p0", idlote)
    End Sub

    ''' <summary>The batch's quantity still available: the quantity acquired less the quantity sold from it.</summary>
    Public Function estoqueAtual(ByVal pIdLote As Integer) As Decimal
        Dim dd As New clsDados
        ' The subquery adds the qtd of every sale item pointing at this batch, and coalesce turns
        ' no sale into 0. Example: 50 acquired and items of 12 and 8 give 30; with no sales, 50.
        Dim ds As DataSet = dd.RetornarDataSet("select l.qtdadquirida - coalesce((select sum(i.qtd) from " & vNomeEsquema & "tborcamentositens i where i.idlote = l.idlote), 0) " &
                                               "from " & vNomeEsquema & "tblotes l where l.idlote=@p0", pIdLote)
        ' An unknown pIdLote gives no row and a null qtdadquirida gives null; both return 0.
        If ds.Tables(0).Rows.Count = 0 OrElse IsDBNull(ds.Tables(0).Rows(0)(0)) Then Return 0
        Return ds.Tables(0).Rows(0)(0)
    End Function

    Public Function PesquisarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pLinhas As Integer) As DataSet
        Dim dd As New clsDados
        ' pLinhas is appended to the limit clause and caps the number of rows returned.
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tblotes where " & Campo & " " & Parametro & " @p0 limit " & pLinhas, clsDados.ValorDoLiteral(Valor))
    End Function

    ' The batches (a) with the product's description (b) and the supplier's name (c), for the reports.
    Private Function SelectRelatorio() As String
        ' Left joins keep a batch whose product or supplier is missing, with null produto or
        ' fornecedor. The trailing space lets callers append where.
        Return "select a.*, b.descricao as produto, c.nomerazao as fornecedor from " & vNomeEsquema & "tblotes a " &
               "left join " & vNomeEsquema & "tbprodutos b on a.codproduto = b.codproduto " &
               "left join " & vNomeEsquema & "tbfornecedores c on a.codfornecedor = c.codfornecedor "
    End Function

    Public Function PesquisarRDP(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet(SelectRelatorio() & "where " & Campo & " " & Parametro & " @p0", clsDados.ValorDoLiteral(Valor))
    End Function

    ''' <summary>The batches with pCampoData between the two dates; only the active ones and/or only the expired ones when asked.</summary>
    Public Function PesquisarRDP2(ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pSoAtivos As Boolean, ByVal pSoVencidos As Boolean, ByVal pCampoData As String) As DataSet
        ' pCampoData is placed as written in both the where and the order by, so it must name a
        ' column of the joined query, such as a.datavalidade.
        Dim SQL As String = SelectRelatorio() & "where " & pCampoData & " between @p0 and @p1"
        If pSoAtivos Then SQL &= " and a.ativo = 1"
        ' Strictly before today: a batch expiring today is not yet counted as expired. Date.Today
        ' is passed as @p2 even when this filter is off.
        If pSoVencidos Then SQL &= " and a.datavalidade < @p2"
        Dim dd As New clsDados
        Return dd.RetornarDataSet(SQL & " order by " & pCampoData, CDate(pDataInicial), CDate(pDataFinal), Date.Today)
    End Function

    ''' <summary>The batches expired or prazoaviso days (or fewer) from expiring.</summary>
    Public Function PesquisarGridVencidosPrazo(ByVal pSoAtivos As Boolean) As DataSet
        Dim dd As New clsDados
        ' Subtracts prazoaviso days from the expiry date and compares the result with today.
        ' Example: a batch expiring in 10 days appears today with prazoaviso 10 but not with 9.
        ' Expired batches with a prazoaviso of 0 or more also appear.
        Return dd.RetornarDataSet(SelectRelatorio() & "where a.datavalidade is not null and date_sub(a.datavalidade, interval a.prazoaviso day) <= @p0" &
                                  If(pSoAtivos, " and a.ativo = 1", "") & " order by a.datavalidade", Date.Today)
    End Function

End Class
