''' <summary>The product register (pesquisar, gravar, editar) and the inflows and outflows that change the stock:
''' purchases (tbentradaestoqueprodutos), sales (tborcamentositens), reservations and loans.</summary>
Partial Public Class clnprodutos

    Public Function pesquisar(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbprodutos where " & campo & " " & parametro & " @p0", clsDados.ValorDoLiteral(valor))
    End Function

    ''' <summary>The products with their grid variations (fields of a = product, b = variation); pCodProduto 0 searches all of them.</summary>
    Public Function pesquisarVariacao(ByVal pCodProduto As Integer, ByVal campo As String, ByVal parametro As String, ByVal valor As String) As DataSet
        Dim dd As New clsDados
        ' The inner join leaves out products that have no row in tbprodutosvariacoes, and a
        ' product with three variations comes back as three rows. pCodProduto is always passed as
        ' @p1, but the SQL only refers to it when it is greater than 0. A column in campo that
        ' exists in both tables must carry its alias, a. or b.
        Return dd.RetornarDataSet("select a.*, b.idprodutovariacao, b.valorunitarioitem, b.valorcustoitem, b.estoqueatualitem from " & vNomeEsquema & "tbprodutos a " &
                                  "inner join " & vNomeEsquema & "tbprodutosvariacoes b on a.codproduto = b.idproduto where " & campo & " " & parametro & " @p0" &
                                  If(pCodProduto > 0, " and a.codproduto = @p1", ""), clsDados.ValorDoLiteral(valor), pCodProduto)
    End Function

    ''' <summary>The next product code (the largest + 1; 1 when the table is empty).</summary>
    Public Function buscarcod() As Integer
        Dim dd As New clsDados
        ' The result is the largest code in use plus one, so codes 1, 2 and 7 give 8; gaps left by
        ' deleted products are not filled.
        Return dd.RetornarNumero("select max(codproduto) from " & vNomeEsquema & "tbprodutos") + 1
    End Function

    ' Columns of gravar and editar, in this order in Valores() (@p0 to @p74); @p75 is codproduto. The photos go afterwards, through GravarFotos.
    Private Const Colunas As String = "descricao, descricaoamp, descricaored, aliquotaicms, basecalcicms, coddepartamento, codgrupoproduto, idvariacaolinha, idvariacaocoluna, codigodebarras, " &
                                      "codmarcamodelo, codmetodoformpreco, codorigem, codsittributaria, codsubgrupo, codultimofornecedor, comissaomaxima, controlaritensunitarios, custoembalagemcompra, custoembalagemvenda, " &
                                      "customedioproduto, frete, markup, databloqueio, datadesbloqueio, datainclusao, dataprecovenda, dataultimaalteracao, descontomaximo, fatorconversao, " &
                                      "ipi, basecalcipi, reducaoipi, localizacaoestoque, margemdelucro, motivobloqueio, pesoliquido, pesoporbalanca, prazoreposicao, prazoreposicaoestoque, " &
                                      "precocusto, precodevenda, precopromocional, qtdestoqueatual, qtdestoquemaximo, qtdestoqueminimo, qtdestoquepa, reducaoicms, sazonalidade, statusproduto, " &
                                      "tipoestoque, tipotributacaoicms, undcompra, undvenda, usuarioinclusao, usuarioultimaalteracao, codfabricante, usaremos, perecivel, desabilitar, " &
                                      "naocontrolarestoque, loteeconomico, custoreposicao, produtoequivalente, giromedio, pontopedido, codprodfabricante, ncm, idalmoxarifado, infoadicionais, " &
                                      "tipoproduto, basecalcii, despesasaduaneiras, valorifoii, infoadicionaistrib"

    ''' <summary>
    ''' Builds the parameter array shared by gravar and editar. Positions 0 to 74 follow the column
    ''' order of Colunas, and position 75 is codproduto. A new column must go in the same place
    ''' here, in Colunas, in the values list of gravar and in the set list of editar.
    ''' </summary>
    Private Function Valores() As Object()
        Dim v() As Object = {descricao, descricaoamp, descricaored, aliquotaicms, basecalcicms, coddepartamento, codgrupoproduto, idvariacaolinha, idvariacaocoluna, codigodebarras,
                              codmarcamodelo, codmetodoformpreco, codorigem, codsittributaria, codsubgrupo, codultimofornecedor, comissaomaxima, controlaritensunitarios, custoembalagemcompra, custoembalagemvenda,
                              customedioproduto, frete, markup, databloqueio, datadesbloqueio, datainclusao, dataprecovenda, dataultimaalteracao, descontomaximo, fatorconversao,
                              ipi, basecalcipi, reducaoipi, localizacaoestoque, margemdelucro, motivobloqueio, pesoliquido, pesoporbalanca, prazoreposicao, prazoreposicaoestoque,
                              precocusto, precodevenda, precopromocional, qtdestoqueatual, qtdestoquemaximo, qtdestoqueminimo, qtdestoquepa, reducaoicms, sazonalidade, statusproduto,
                              tipoestoque, tipotributacaoicms, undcompra, undvenda, usuarioinclusao, usuarioultimaalteracao, codfabricante, usaremos, perecivel, desabilitar,
                              naocontrolarestoque, loteeconomico, custoreposicao, produtoequivalente, giromedio, pontopedido, codprodfabricante, ncm, idalmoxarifado, infoadicionais,
                              tipoproduto, basecalcii, despesasaduaneiras, valorifoii, infoadicionaistrib,
                              codproduto}
        ' Each Nothing becomes an empty string, so every one of the 76 positions carries a value
        ' when the parameters are bound. Fields that already hold a value, zeros and dates
        ' included, stay as they are.
        For i As Integer = 0 To v.Length - 1
            If v(i) Is Nothing Then v(i) = ""
        Next
        Return v
    End Function

    Public Sub gravar()
        Dim dd As New clsDados
        ' With vGerarCodigo, the code already in codproduto is inserted as @p75 and the closing
        ' select just returns it. Otherwise the column is omitted, the database generates it, and
        ' it is read back with lastval() when vSGBD is 0 or last_insert_id() for any other value.
        ' All 76 values are passed either way, and the returned number is stored in codproduto.
        codproduto = dd.RetornarNumero("insert into " & vNomeEsquema & "tbprodutos (" & Colunas & If(vGerarCodigo, ", codproduto", "") & ") values (" &
                                           "@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17, @p18, @p19, @p20, @p21, @p22, @p23, @p24, @p25, @p26, @p27, @p28, @p29, @p30, @p31, @p32, @p33, @p34, @p35, @p36, @p37, @p38, @p39, @p40, @p41, @p42, @p43, @p44, @p45, @p46, @p47, @p48, @p49, @p50, @p51, @p52, @p53, @p54, @p55, @p56, @p57, @p58, @p59, @p60, @p61, @p62, @p63, @p64, @p65, @p66, @p67, @p68, @p69, @p70, @p71, @p72, @p73, @p74" & If(vGerarCodigo, ", @p75", "") & "); select " &
                                           If(vGerarCodigo, "@p75", If(vSGBD = 0, "lastval()", "last_insert_id()")), Valores())
        ' Runs after the insert because it updates the foto columns of the row by codproduto,
        ' which only now holds the final code.
        GravarFotos()
    End Sub

    Public Sub editar()
        Dim dd As New clsDados
        ' The set list skips @p25 (datainclusao) and @p54 (usuarioinclusao), so an edit keeps the
        ' stored inclusion date and user even though Valores still passes those positions. The
        ' remaining @pN numbers must stay aligned with Colunas.
        dd.ExecutarComando("update " & vNomeEsquema & "tbprodutos set " &
                           "descricao=@p0, descricaoamp=@p1, descricaored=@p2, aliquotaicms=@p3, basecalcicms=@p4, coddepartamento=@p5, codgrupoproduto=@p6, idvariacaolinha=@p7, " &
                           "idvariacaocoluna=@p8, codigodebarras=@p9, codmarcamodelo=@p10, codmetodoformpreco=@p11, codorigem=@p12, codsittributaria=@p13, codsubgrupo=@p14, codultimofornecedor=@p15, " &
                           "comissaomaxima=@p16, controlaritensunitarios=@p17, custoembalagemcompra=@p18, custoembalagemvenda=@p19, customedioproduto=@p20, frete=@p21, markup=@p22, databloqueio=@p23, " &
                           "datadesbloqueio=@p24, dataprecovenda=@p26, dataultimaalteracao=@p27, descontomaximo=@p28, fatorconversao=@p29, ipi=@p30, basecalcipi=@p31, " &
                           "reducaoipi=@p32, localizacaoestoque=@p33, margemdelucro=@p34, motivobloqueio=@p35, pesoliquido=@p36, pesoporbalanca=@p37, prazoreposicao=@p38, prazoreposicaoestoque=@p39, " &
                           "precocusto=@p40, precodevenda=@p41, precopromocional=@p42, qtdestoqueatual=@p43, qtdestoquemaximo=@p44, qtdestoqueminimo=@p45, qtdestoquepa=@p46, reducaoicms=@p47, " &
                           "sazonalidade=@p48, statusproduto=@p49, tipoestoque=@p50, tipotributacaoicms=@p51, undcompra=@p52, undvenda=@p53, usuarioultimaalteracao=@p55, " &
                           "codfabricante=@p56, usaremos=@p57, perecivel=@p58, desabilitar=@p59, naocontrolarestoque=@p60, loteeconomico=@p61, custoreposicao=@p62, produtoequivalente=@p63, " &
                           "giromedio=@p64, pontopedido=@p65, codprodfabricante=@p66, ncm=@p67, idalmoxarifado=@p68, infoadicionais=@p69, tipoproduto=@p70, basecalcii=@p71, " &
                           "despesasaduaneiras=@p72, valorifoii=@p73, infoadicionaistrib=@p74" &
                           " where codproduto=@p75", Valores())
        ' The photos are processed after the row update, so the product's fields are already
        ' stored when the photo paths are handled.
        GravarFotos()
    End Sub

    ' The chosen photos (tmpfoto01 to 05, file paths) go to tbimagens and the product keeps the id of each.
    Private Sub GravarFotos()
        ' Position i - 1 of Fotos holds the photo of order i: tmpfoto01 is order 1 and goes to
        ' column foto01.
        Dim Fotos() As String = {tmpfoto01, tmpfoto02, tmpfoto03, tmpfoto04, tmpfoto05}
        Dim dd As New clsDados
        For i As Integer = 1 To 5
            ' A blank or Nothing path skips that order and keeps its stored photo, and a False
            ' from salvaimagemfoto leaves the foto column unchanged. AndAlso keeps Trim from
            ' running on Nothing and keeps salvaimagemfoto from running for blank paths.
            If Fotos(i - 1) IsNot Nothing AndAlso Fotos(i - 1).Trim <> "" AndAlso salvaimagemfoto(i, Fotos(i - 1)) Then
                ' The column name is built by concatenation, so i from 1 to 5 gives foto01 to
                ' foto05. The value stored is the image id that BuscaIdFoto reads back after the
                ' save.
                dd.ExecutarComando("update " & vNomeEsquema & "tbprodutos set foto0" & i & "=@p0 where codproduto=@p1", BuscaIdFoto(i), codproduto)
            End If
        Next
    End Sub

    ''' <summary>The stock of the product (or of variation pIdProdutoVariacao, when greater than 0): the current stock; the stock reserved in
    ''' quotes still valid; the stock lent and not returned; and the free stock, which is the current one less those two.</summary>
    Public Sub buscarestoque(ByVal pCodProduto As Integer, ByVal pIdProdutoVariacao As Integer)
        Dim SQL As New System.Text.StringBuilder
        ' Current stock comes from the variation row when a variation is given and from the
        ' product row otherwise. Both branches yield the first of three columns in a single row.
        If pIdProdutoVariacao > 0 Then
            SQL.Append("select (select estoqueatualitem from " & vNomeEsquema & "tbprodutosvariacoes where idprodutovariacao=@p1), ")
        Else
            SQL.Append("select (select qtdestoqueatual from " & vNomeEsquema & "tbprodutos where codproduto=@p0), ")
        End If
        SQL.Append("(select sum(i.qtd) from " & vNomeEsquema & "tborcamentositens i inner join " & vNomeEsquema & "tborcamentos o on o.idorcamento = i.idorcamento ")
        ' Reserved stock counts quote items with tipooperacao 1 whose validade is empty or not
        ' before today (@p2). With a variation, only that variation's items count; without one,
        ' the items of every variation of the product are added.
        SQL.Append("where i.codproduto=@p0 and o.tipooperacao = 1 and (o.validade is null or o.validade >= @p2)" & If(pIdProdutoVariacao > 0, " and i.idprodutovariacao=@p1", "") & "), ")
        ' Lent stock is what is still out, qtd less qtddevolvida, across all loan items of the
        ' product. This sum has no variation filter, so it is the same whichever variation is
        ' asked for.
        SQL.Append("(select sum(qtd - qtddevolvida) from " & vNomeEsquema & "tbemprestimositens where codproduto=@p0)")
        Dim dd As New clsDados
        ' All three parameters are always passed, even when the SQL for a product without a
        ' variation does not refer to @p1.
        Dim r As DataRow = dd.RetornarDataSet(SQL.ToString, pCodProduto, pIdProdutoVariacao, Date.Today).Tables(0).Rows(0)
        ' A sum over no rows, or a missing product or variation, comes back as DBNull, which
        ' becomes 0.
        qtdestoqueatual = If(IsDBNull(r(0)), 0, r(0))
        qtdestoquereservado = If(IsDBNull(r(1)), 0, r(1))
        qtdestoqueemprestado = If(IsDBNull(r(2)), 0, r(2))
        ' Example: current 50, reserved 8 and lent 2 give a free stock of 40. The result goes
        ' negative when reservations and loans together exceed the current stock.
        qtdestoquelivre = qtdestoqueatual - qtdestoquereservado - qtdestoqueemprestado
    End Sub

    ''' <summary>Posts to stock (pOperacao "+") or takes out of it ("-") the products of entry pIdEntradaEstoque and marks the date
    ''' the entry was posted. When bought in a unit other than the sale unit, the quantity is multiplied by the product's
    ''' conversion factor and the cost divided by it. On posting, the cost becomes the purchase cost, its supplier becomes
    ''' the last supplier, and, with pAtualizaPrecoVenda, the sale price changes in the same proportion as the cost.</summary>
    Public Sub atualizarEstoqueCompra(ByVal pIdEntradaEstoque As Integer, ByVal pOperacao As String, ByVal pAtualizaPrecoVenda As Boolean)
        Dim dd As New clsDados
        ' Returns one row per entry item. Each is joined to its product for units, conversion
        ' factor, cost and sale price, and to the entry header for the supplier. coalesce turns a
        ' missing factor, cost or price into 0.
        Dim ds As DataSet = dd.RetornarDataSet("select i.codproduto, i.qtd, i.unitario, i.undcompra, p.undvenda, coalesce(p.fatorconversao, 0) as fatorconversao, " &
                                               "coalesce(p.precocusto, 0) as precocusto, coalesce(p.precodevenda, 0) as precodevenda, e.codfornecedor " &
                                               "from " & vNomeEsquema & "tbentradaestoqueprodutos i " &
                                               "inner join " & vNomeEsquema & "tbprodutos p on i.codproduto = p.codproduto " &
                                               "inner join " & vNomeEsquema & "tbentradaestoque e on i.identradaestoque = e.identradaestoque " &
                                               "where i.identradaestoque=@p0", pIdEntradaEstoque)
        For Each r As DataRow In ds.Tables(0).Rows
            Dim Fator As Decimal = 1
            ' The factor applies only when a purchase unit is set, it differs from the sale unit
            ' and the product's factor is positive. In every other case quantity and cost are used
            ' as they are.
            If r("undcompra") <> 0 And r("undcompra") <> r("undvenda") And r("fatorconversao") > 0 Then Fator = r("fatorconversao")
            If pOperacao = "-" Then
                ' Taking an entry back out only lowers the quantity, in sale units; cost, sale
                ' price and last supplier are not restored.
                dd.ExecutarComando("update " & vNomeEsquema & "tbprodutos set qtdestoqueatual = qtdestoqueatual - @p0 where codproduto=@p1", r("qtd") * Fator, r("codproduto"))
            Else
                ' Gives the cost per sale unit. A box bought at 24.00 with factor 12 gives 2.00,
                ' and 3 boxes add 3 * 12 = 36 units to stock.
                Dim Custo As Decimal = r("unitario") / Fator
                Dim Venda As Decimal = r("precodevenda")
                ' The sale price keeps its ratio to cost: old cost 1.60, sale 3.00 and new cost
                ' 2.00 give round(3.00 * 2.00 / 1.60, 2) = 3.75. With an old cost of 0 the price
                ' is left as it is, which also avoids dividing by zero.
                If pAtualizaPrecoVenda And r("precocusto") > 0 Then Venda = Math.Round(Venda * Custo / r("precocusto"), 2)
                dd.ExecutarComando("update " & vNomeEsquema & "tbprodutos set qtdestoqueatual = qtdestoqueatual + @p0, precocusto=@p1, precodevenda=@p2, codultimofornecedor=@p3 " &
                                   "where codproduto=@p4", r("qtd") * Fator, Custo, Venda, r("codfornecedor"), r("codproduto"))
            End If
        Next
        ' Any pOperacao other than "-" counts as posting and writes today's date. "-" passes
        ' Nothing instead.
        dd.ExecutarComando("update " & vNomeEsquema & "tbentradaestoque set dataatualizacaoestoque=@p0 where identradaestoque=@p1",
                           If(pOperacao = "-", Nothing, CObj(Date.Today)), pIdEntradaEstoque)
    End Sub

    ''' <summary>Takes out of stock (pOperacao "-") or returns to it ("+") the products of sale pIdOrcamento: the product's stock, the stock of the
    ''' variation sold and, on the unit items reserved for the sale, the exit date.</summary>
    Public Sub atualizarEstoqueUsadoEmVenda(ByVal pIdOrcamento As Integer, ByVal pOperacao As String)
        ' Only "-" or "+" is ever placed into the SQL text, whatever pOperacao holds.
        Dim Sinal As String = If(pOperacao = "-", "-", "+")
        Dim dd As New clsDados
        Dim ds As DataSet = dd.RetornarDataSet("select codproduto, idprodutovariacao, qtd from " & vNomeEsquema & "tborcamentositens where idorcamento=@p0", pIdOrcamento)
        For Each r As DataRow In ds.Tables(0).Rows
            ' Each item moves the product's stock by its qtd as stored; no conversion factor is
            ' applied here, unlike in purchases.
            dd.ExecutarComando("update " & vNomeEsquema & "tbprodutos set qtdestoqueatual = qtdestoqueatual " & Sinal & " @p0 where codproduto=@p1", r("qtd"), r("codproduto"))
            ' For items whose idprodutovariacao is 0 or less, only the product row changes.
            If r("idprodutovariacao") > 0 Then
                dd.ExecutarComando("update " & vNomeEsquema & "tbprodutosvariacoes set estoqueatualitem = estoqueatualitem " & Sinal & " @p0 where idprodutovariacao=@p1", r("qtd"), r("idprodutovariacao"))
            End If
        Next
        ' On "-", every tbprodutosgrade row linked to the sale gets today's exit date. On return,
        ' Nothing is passed for that date.
        dd.ExecutarComando("update " & vNomeEsquema & "tbprodutosgrade set datasaida=@p0 where idorcamento=@p1", If(pOperacao = "-", CObj(Date.Today), Nothing), pIdOrcamento)
    End Sub

End Class
