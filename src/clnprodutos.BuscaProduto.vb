Partial Public Class clnprodutos
    ''' <summary>
    ''' Loads only codproduto, precocusto and precodevenda for one product; every other property
    ''' keeps its earlier value, so use buscaProduto when the full record is needed.
    ''' </summary>
    Public Sub buscarPrecos(pCodProduto As Integer)
        ' The integer code is concatenated into the text rather than bound as a parameter. Because
        ' it is an Integer, it can only contribute digits and a sign.
        Dim strsql = "select * from " & vNomeEsquema & "tbprodutos where codproduto=" & pCodProduto & ""
        Dim dsBuscarPrecos As DataSet
        Dim objDados As New clsDados
        dsBuscarPrecos = objDados.RetornarDataSet(strsql)
        ' NumRegistros is set even when nothing matches, so callers test it before reading the
        ' prices.
        NumRegistros = dsBuscarPrecos.Tables(0).Rows.Count

        ' The values below are read from the first row of the first table only.
        If NumRegistros > 0 Then

            ' Each value is copied only when it is not DBNull, and the assignment relies on
            ' implicit conversion from Object to the property type.
            If IsDBNull(dsBuscarPrecos.Tables(0).Rows(0).Item("codproduto")) = False Then codproduto = dsBuscarPrecos.Tables(0).Rows(0).Item("codproduto")


            ' A null cost or sale price leaves the earlier value in place, which matters when the
            ' same instance is reused for several products.
            If IsDBNull(dsBuscarPrecos.Tables(0).Rows(0).Item("precocusto")) = False Then precocusto = dsBuscarPrecos.Tables(0).Rows(0).Item("precocusto")
            If IsDBNull(dsBuscarPrecos.Tables(0).Rows(0).Item("precodevenda")) = False Then precodevenda = dsBuscarPrecos.Tables(0).Rows(0).Item("precodevenda")

        End If
        ' The DataSet is disposed here because only the copied values are kept.
        dsBuscarPrecos.Dispose()
    End Sub

    ''' <summary>
    ''' Loads the first product that matches one field condition into the properties and counts all
    ''' matches in NumRegistros, following the same pattern as clnclientes.procurar.
    ''' </summary>
    Public Sub buscaProduto(pCampo As String, pOperador As String, pValorAProcurar As String)
        ' pCampo and pOperador become part of the SQL text exactly as written; only the value is
        ' bound to @p0, after passing through clsDados.ValorDoLiteral.
        Dim strsql = "select * from " & vNomeEsquema & "tbprodutos where " & pCampo & " " & pOperador & " @p0"
        Dim dsBuscarCliente As DataSet
        Dim objDados As New clsDados
        dsBuscarCliente = objDados.RetornarDataSet(strsql, clsDados.ValorDoLiteral(pValorAProcurar))
        ' With several matches only the first returned row is loaded, and no order by decides
        ' which row that is.
        NumRegistros = dsBuscarCliente.Tables(0).Rows.Count

        ' Every column named below must exist in tbprodutos, or the DataRow indexer throws before
        ' any later field is read.
        If NumRegistros > 0 Then

            ' From here down to usuarioultimaalteracao, a null column leaves the property
            ' unchanged. Further down, most fields receive an explicit default instead.
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("codproduto")) = False Then codproduto = dsBuscarCliente.Tables(0).Rows(0).Item("codproduto")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("descricao")) = False Then descricao = dsBuscarCliente.Tables(0).Rows(0).Item("descricao")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("descricaoamp")) = False Then descricaoamp = dsBuscarCliente.Tables(0).Rows(0).Item("descricaoamp")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("descricaored")) = False Then descricaored = dsBuscarCliente.Tables(0).Rows(0).Item("descricaored")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("aliquotaicms")) = False Then aliquotaicms = dsBuscarCliente.Tables(0).Rows(0).Item("aliquotaicms")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("coddepartamento")) = False Then coddepartamento = dsBuscarCliente.Tables(0).Rows(0).Item("coddepartamento")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("codgrupoproduto")) = False Then codgrupoproduto = dsBuscarCliente.Tables(0).Rows(0).Item("codgrupoproduto")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("idvariacaolinha")) = False Then idvariacaolinha = dsBuscarCliente.Tables(0).Rows(0).Item("idvariacaolinha")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("idvariacaocoluna")) = False Then idvariacaocoluna = dsBuscarCliente.Tables(0).Rows(0).Item("idvariacaocoluna")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("codigodebarras")) = False Then codigodebarras = dsBuscarCliente.Tables(0).Rows(0).Item("codigodebarras")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("codmarcamodelo")) = False Then codmarcamodelo = dsBuscarCliente.Tables(0).Rows(0).Item("codmarcamodelo")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("codmetodoformpreco")) = False Then codmetodoformpreco = dsBuscarCliente.Tables(0).Rows(0).Item("codmetodoformpreco")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("codorigem")) = False Then codorigem = dsBuscarCliente.Tables(0).Rows(0).Item("codorigem")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("codsittributaria")) = False Then codsittributaria = dsBuscarCliente.Tables(0).Rows(0).Item("codsittributaria")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("codsubgrupo")) = False Then codsubgrupo = dsBuscarCliente.Tables(0).Rows(0).Item("codsubgrupo")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("codultimofornecedor")) = False Then codultimofornecedor = dsBuscarCliente.Tables(0).Rows(0).Item("codultimofornecedor")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("comissaomaxima")) = False Then comissaomaxima = dsBuscarCliente.Tables(0).Rows(0).Item("comissaomaxima")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("descontomaximo")) = False Then descontomaximo = dsBuscarCliente.Tables(0).Rows(0).Item("descontomaximo")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("fatorconversao")) = False Then fatorconversao = dsBuscarCliente.Tables(0).Rows(0).Item("fatorconversao")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("ipi")) = False Then ipi = dsBuscarCliente.Tables(0).Rows(0).Item("ipi")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("localizacaoestoque")) = False Then localizacaoestoque = dsBuscarCliente.Tables(0).Rows(0).Item("localizacaoestoque")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("margemdelucro")) = False Then margemdelucro = dsBuscarCliente.Tables(0).Rows(0).Item("margemdelucro")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("markup")) = False Then markup = dsBuscarCliente.Tables(0).Rows(0).Item("markup")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("motivobloqueio")) = False Then motivobloqueio = dsBuscarCliente.Tables(0).Rows(0).Item("motivobloqueio")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("pesoliquido")) = False Then pesoliquido = dsBuscarCliente.Tables(0).Rows(0).Item("pesoliquido")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("prazoreposicao")) = False Then prazoreposicao = dsBuscarCliente.Tables(0).Rows(0).Item("prazoreposicao")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("prazoreposicaoestoque")) = False Then prazoreposicaoestoque = dsBuscarCliente.Tables(0).Rows(0).Item("prazoreposicaoestoque")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("precocusto")) = False Then precocusto = dsBuscarCliente.Tables(0).Rows(0).Item("precocusto")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("precodevenda")) = False Then precodevenda = dsBuscarCliente.Tables(0).Rows(0).Item("precodevenda")
            ' Stock quantities are copied as stored; nothing here recomputes or checks them
            ' against the minimum or maximum.
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("qtdestoqueatual")) = False Then qtdestoqueatual = dsBuscarCliente.Tables(0).Rows(0).Item("qtdestoqueatual")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("qtdestoquemaximo")) = False Then qtdestoquemaximo = dsBuscarCliente.Tables(0).Rows(0).Item("qtdestoquemaximo")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("qtdestoqueminimo")) = False Then qtdestoqueminimo = dsBuscarCliente.Tables(0).Rows(0).Item("qtdestoqueminimo")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("qtdestoquepa")) = False Then qtdestoquepa = dsBuscarCliente.Tables(0).Rows(0).Item("qtdestoquepa")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("reducaoicms")) = False Then reducaoicms = dsBuscarCliente.Tables(0).Rows(0).Item("reducaoicms")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("sazonalidade")) = False Then sazonalidade = dsBuscarCliente.Tables(0).Rows(0).Item("sazonalidade")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("statusproduto")) = False Then statusproduto = dsBuscarCliente.Tables(0).Rows(0).Item("statusproduto")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("tipoestoque")) = False Then tipoestoque = dsBuscarCliente.Tables(0).Rows(0).Item("tipoestoque")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("tipotributacaoicms")) = False Then tipotributacaoicms = dsBuscarCliente.Tables(0).Rows(0).Item("tipotributacaoicms")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("undcompra")) = False Then undcompra = dsBuscarCliente.Tables(0).Rows(0).Item("undcompra")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("pesoporbalanca")) = False Then pesoporbalanca = dsBuscarCliente.Tables(0).Rows(0).Item("pesoporbalanca")
            ' controlaritensunitarios is read here and again in the block below, where a null sets
            ' it to False, so the later block decides its final value.
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("controlaritensunitarios")) = False Then controlaritensunitarios = dsBuscarCliente.Tables(0).Rows(0).Item("controlaritensunitarios")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("precopromocional")) = False Then precopromocional = dsBuscarCliente.Tables(0).Rows(0).Item("precopromocional")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("basecalcicms")) = False Then basecalcicms = dsBuscarCliente.Tables(0).Rows(0).Item("basecalcicms")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("basecalcipi")) = False Then basecalcipi = dsBuscarCliente.Tables(0).Rows(0).Item("basecalcipi")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("reducaoipi")) = False Then reducaoipi = dsBuscarCliente.Tables(0).Rows(0).Item("reducaoipi")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("usuarioinclusao")) = False Then usuarioinclusao = dsBuscarCliente.Tables(0).Rows(0).Item("usuarioinclusao")
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("usuarioultimaalteracao")) = False Then usuarioultimaalteracao = dsBuscarCliente.Tables(0).Rows(0).Item("usuarioultimaalteracao")
            ' The flag is set to True first, so a null usaremos ends up True instead of keeping an
            ' earlier product's value. perecivel, desabilitar and naocontrolarestoque follow the
            ' same rule.
            usaremos = True
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("usaremos")) = False Then usaremos = dsBuscarCliente.Tables(0).Rows(0).Item("usaremos")
            perecivel = True
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("perecivel")) = False Then perecivel = dsBuscarCliente.Tables(0).Rows(0).Item("perecivel")
            desabilitar = True
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("desabilitar")) = False Then desabilitar = dsBuscarCliente.Tables(0).Rows(0).Item("desabilitar")
            naocontrolarestoque = True
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("naocontrolarestoque")) = False Then naocontrolarestoque = dsBuscarCliente.Tables(0).Rows(0).Item("naocontrolarestoque")
            ' Unlike the four flags above, a null here gives False.
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("controlaritensunitarios")) = False Then
                controlaritensunitarios = dsBuscarCliente.Tables(0).Rows(0).Item("controlaritensunitarios")
            Else
                controlaritensunitarios = False
            End If
            ' From here on, each else branch resets a null column to 0, 0.00 or empty text, so
            ' values from a previously loaded product do not survive in these fields.
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("codfabricante")) = False Then
                codfabricante = dsBuscarCliente.Tables(0).Rows(0).Item("codfabricante")
            Else
                codfabricante = 0
            End If
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("custoembalagemcompra")) = False Then
                custoembalagemcompra = dsBuscarCliente.Tables(0).Rows(0).Item("custoembalagemcompra")
            Else
                ' 0.00 is a Double literal and is converted to the property's type when assigned.
                custoembalagemcompra = 0.00
            End If
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("custoembalagemvenda")) = False Then
                custoembalagemvenda = dsBuscarCliente.Tables(0).Rows(0).Item("custoembalagemvenda")
            Else
                custoembalagemvenda = 0.00
            End If
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("customedioproduto")) = False Then
                customedioproduto = dsBuscarCliente.Tables(0).Rows(0).Item("customedioproduto")
            Else
                customedioproduto = 0.00
            End If
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("frete")) = False Then
                frete = dsBuscarCliente.Tables(0).Rows(0).Item("frete")
            Else
                frete = 0.00
            End If
            ' The date columns are tested through ToString: a null cell gives empty text, so a
            ' null date is skipped and the property keeps its earlier value, just as with the
            ' IsDBNull checks above.
            If dsBuscarCliente.Tables(0).Rows(0).Item("databloqueio").ToString <> "" Then databloqueio = dsBuscarCliente.Tables(0).Rows(0).Item("databloqueio")
            If dsBuscarCliente.Tables(0).Rows(0).Item("datadesbloqueio").ToString <> "" Then datadesbloqueio = dsBuscarCliente.Tables(0).Rows(0).Item("datadesbloqueio")
            If dsBuscarCliente.Tables(0).Rows(0).Item("datainclusao").ToString <> "" Then datainclusao = dsBuscarCliente.Tables(0).Rows(0).Item("datainclusao")
            If dsBuscarCliente.Tables(0).Rows(0).Item("dataprecovenda").ToString <> "" Then dataprecovenda = dsBuscarCliente.Tables(0).Rows(0).Item("dataprecovenda")
            If dsBuscarCliente.Tables(0).Rows(0).Item("dataultimaalteracao").ToString <> "" Then dataultimaalteracao = dsBuscarCliente.Tables(0).Rows(0).Item("dataultimaalteracao")
            ' An empty or null sale unit falls back to the text "1"; a stored value such as "3" is
            ' used as it is.
            If dsBuscarCliente.Tables(0).Rows(0).Item("undvenda").ToString = "" Then
                undvenda = "1"
            Else
                undvenda = dsBuscarCliente.Tables(0).Rows(0).Item("undvenda")
            End If
            ' loteeconomico, custoreposicao, giromedio and pontopedido each become 0.00 when null.
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("loteeconomico")) = False Then
                loteeconomico = dsBuscarCliente.Tables(0).Rows(0).Item("loteeconomico")
            Else
                loteeconomico = 0.00
            End If
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("custoreposicao")) = False Then
                custoreposicao = dsBuscarCliente.Tables(0).Rows(0).Item("custoreposicao")
            Else
                custoreposicao = 0.00
            End If
            ' A null produtoequivalente becomes empty text.
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("produtoequivalente")) = False Then
                produtoequivalente = dsBuscarCliente.Tables(0).Rows(0).Item("produtoequivalente")
            Else
                produtoequivalente = ""
            End If
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("giromedio")) = False Then
                giromedio = dsBuscarCliente.Tables(0).Rows(0).Item("giromedio")
            Else
                giromedio = 0.00
            End If
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("pontopedido")) = False Then
                pontopedido = dsBuscarCliente.Tables(0).Rows(0).Item("pontopedido")
            Else
                pontopedido = 0.00
            End If
            ' Each of the five foto columns becomes 0 when null.
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("foto01")) = False Then
                foto01 = dsBuscarCliente.Tables(0).Rows(0).Item("foto01")
            Else
                foto01 = 0
            End If
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("foto02")) = False Then
                foto02 = dsBuscarCliente.Tables(0).Rows(0).Item("foto02")
            Else
                foto02 = 0
            End If
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("foto03")) = False Then
                foto03 = dsBuscarCliente.Tables(0).Rows(0).Item("foto03")
            Else
                foto03 = 0
            End If
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("foto04")) = False Then
                foto04 = dsBuscarCliente.Tables(0).Rows(0).Item("foto04")
            Else
                foto04 = 0
            End If
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("foto05")) = False Then
                foto05 = dsBuscarCliente.Tables(0).Rows(0).Item("foto05")
            Else
                foto05 = 0
            End If
            ' A null codprodfabricante becomes empty text.
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("codprodfabricante")) = False Then
                codprodfabricante = dsBuscarCliente.Tables(0).Rows(0).Item("codprodfabricante")
            Else
                codprodfabricante = ""
            End If
            ' idalmoxarifado, tipoproduto and infoadicionais are reset before their checks, so a
            ' null column yields 0 or empty text rather than an earlier product's value.
            idalmoxarifado = 0
            tipoproduto = 0
            infoadicionais = ""
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("idalmoxarifado")) = False Then
                idalmoxarifado = dsBuscarCliente.Tables(0).Rows(0).Item("idalmoxarifado")
            End If
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("tipoproduto")) = False Then
                tipoproduto = dsBuscarCliente.Tables(0).Rows(0).Item("tipoproduto")
            End If
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("infoadicionais")) = False Then
                infoadicionais = dsBuscarCliente.Tables(0).Rows(0).Item("infoadicionais")
            End If
            ' infoadicionaistrib is reset as well, but basecalcii, despesasaduaneiras and
            ' valorifoii are not, so a null in any of those three keeps the earlier value.
            infoadicionaistrib = ""
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("basecalcii")) = False Then
                basecalcii = dsBuscarCliente.Tables(0).Rows(0).Item("basecalcii")
            End If
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("despesasaduaneiras")) = False Then
                despesasaduaneiras = dsBuscarCliente.Tables(0).Rows(0).Item("despesasaduaneiras")
            End If
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("valorifoii")) = False Then
                valorifoii = dsBuscarCliente.Tables(0).Rows(0).Item("valorifoii")
            End If
            If IsDBNull(dsBuscarCliente.Tables(0).Rows(0).Item("infoadicionaistrib")) = False Then
                infoadicionaistrib = dsBuscarCliente.Tables(0).Rows(0).Item("infoadicionaistrib")
            End If

        End If
        ' Disposed after every value has been copied into the properties.
        dsBuscarCliente.Dispose()
    End Sub


End Class
