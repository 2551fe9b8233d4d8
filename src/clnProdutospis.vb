''' <summary>A product's PIS: the tax situation from tbtribpis and its base and rate (table tbprodutospis), as COFINS in clnProdutoscofins.</summary>
Public Class clnProdutospis

    Public Property idprodutospis As Integer
    Public Property codproduto As Integer
    Public Property idtribpis As Integer
    Public Property tipocalcpisprod As Integer
    Public Property tipocalcsttribt As Integer
    Public Property vbcpis As Decimal
    Public Property ppis As Decimal
    Public Property qbcprod As Decimal
    Public Property valiqprod As Decimal
    Public Property NumRegistros As Integer

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        ' Campo enters the SQL text as a column name; only the first matching row is loaded.
        Dim ds As DataSet = New clsDados().RetornarDataSet("select * from " & vNomeEsquema & "tbprodutospis where " & Campo & "=@p0", ValorAProcurar)
        NumRegistros = ds.Tables(0).Rows.Count
        ' With no match the properties keep their previous values.
        If NumRegistros = 0 Then Exit Sub
        Dim r As DataRow = ds.Tables(0).Rows(0)
        ' Every column is assigned without a NULL check, so a NULL in any of them raises a cast
        ' error and leaves the object partly loaded.
        idprodutospis = r("idprodutospis")
        codproduto = r("codproduto")
        idtribpis = r("idtribpis")
        tipocalcpisprod = r("tipocalcpisprod")
        tipocalcsttribt = r("tipocalcsttribt")
        vbcpis = r("vbcpis")
        ppis = r("ppis")
        qbcprod = r("qbcprod")
        valiqprod = r("valiqprod")
    End Sub

    Public Sub Gravar()
        ' The eight values bind in order to @p0 through @p7, matching the column list.
        Call New clsDados().ExecutarComando("insert into " & vNomeEsquema & "tbprodutospis (codproduto, idtribpis, tipocalcpisprod, tipocalcsttribt, vbcpis, ppis, qbcprod, valiqprod) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)",
                                       codproduto, idtribpis, tipocalcpisprod, tipocalcsttribt, vbcpis, ppis, qbcprod, valiqprod)
    End Sub

    Public Sub Editar()
        ' codproduto is rewritten as well, so Editar can move the row to another product.
        Call New clsDados().ExecutarComando("update " & vNomeEsquema & "tbprodutospis set codproduto=@p0, idtribpis=@p1, tipocalcpisprod=@p2, tipocalcsttribt=@p3, vbcpis=@p4, ppis=@p5, qbcprod=@p6, valiqprod=@p7 where idprodutospis=@p8",
                                       codproduto, idtribpis, tipocalcpisprod, tipocalcsttribt, vbcpis, ppis, qbcprod, valiqprod, idprodutospis)
    End Sub

End Class
