''' <summary>The members the stock-entry screen uses to show, change and remove one product of an entry.</summary>
Partial Public Class clnEntradaestoqueprodutos
    Public Property identradaestoqueprodutos As Integer
    Public Property cst As String = ""
    Public Property NumRegistros As Double

    ''' <summary>
    ''' Loads the first matching product row and counts matches in NumRegistros. Text columns are
    ''' joined with an empty string so that a null becomes "". codproduto, undcompra and the numeric
    ''' columns are read without a null check.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim ds As DataSet = New clsDados().RetornarDataSet("select * from " & vNomeEsquema & "tbentradaestoqueprodutos where " & Campo & "=@p0", ValorAProcurar)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros = 0 Then Exit Sub
        Dim r As DataRow = ds.Tables(0).Rows(0)
        identradaestoqueprodutos = r("identradaestoqueprodutos")
        identradaestoque = r("identradaestoque")
        codproduto = r("codproduto")
        descricao = r("descricao") & ""
        codprodfornecedor = r("codprodfornecedor") & ""
        undcompra = r("undcompra")
        ncmsh = r("ncmsh") & ""
        ' cst is declared only in this partial. Editar writes it, but the insert in Gravar leaves
        ' it out.
        cst = r("cst") & ""
        cfop = r("cfop") & ""
        qtd = r("qtd")
        unitario = r("unitario")
        desconto = r("desconto")
        total = r("total")
        bcalcicms = r("bcalcicms")
        aliqicms = r("aliqicms")
        valoricms = r("valoricms")
        bcalcipi = r("bcalcipi")
        aliqipi = r("aliqipi")
        valoripi = r("valoripi")
    End Sub

    ''' <summary>
    ''' Every column is overwritten from the properties, located by identradaestoqueprodutos, so the
    ''' row should be loaded with Buscar or fully set before this call. identradaestoque is not
    ''' changed.
    ''' </summary>
    Public Sub Editar()
        Call New clsDados().ExecutarComando("update " & vNomeEsquema & "tbentradaestoqueprodutos set codproduto=@p0, descricao=@p1, codprodfornecedor=@p2, undcompra=@p3, " &
                                            "ncmsh=@p4, cst=@p5, cfop=@p6, qtd=@p7, unitario=@p8, desconto=@p9, total=@p10, bcalcicms=@p11, aliqicms=@p12, valoricms=@p13, " &
                                            "bcalcipi=@p14, aliqipi=@p15, valoripi=@p16 where identradaestoqueprodutos=@p17",
                                            codproduto, descricao, codprodfornecedor, undcompra, ncmsh, cst, cfop, qtd, unitario, desconto, total,
                                            bcalcicms, aliqicms, valoricms, bcalcipi, aliqipi, valoripi, identradaestoqueprodutos)
    End Sub

    Public Sub Excluir()
        Call New clsDados().ExecutarComando("delete from " & vNomeEsquema & "tbentradaestoqueprodutos where identradaestoqueprodutos=@p0", identradaestoqueprodutos)
    End Sub

    ''' <summary>The products of entry pIdEntrada for the screen's grid, with whether each controls unit items.</summary>
    Public Function PesquisarGrid(ByVal pIdEntrada As Integer) As DataSet
        ' The left join keeps products with no matching row in tbprodutos, and coalesce reports 0
        ' for them instead of null. Rows come in key order.
        Return New clsDados().RetornarDataSet("select i.*, coalesce(p.controlaritensunitarios, 0) as controlaritensunitarios from " & vNomeEsquema & "tbentradaestoqueprodutos i " &
                                              "left join " & vNomeEsquema & "tbprodutos p on i.codproduto = p.codproduto where i.identradaestoque=@p0 order by i.identradaestoqueprodutos", pIdEntrada)
    End Function
End Class
