' Loads one product record into the members of the clnprodutos partial class, looked up by its
' key. buscar reads the key from mcodproduto, has clsDados.RetornarDataSet run a select on
' tbprodutos in the schema named by vNomeEsquema, stores the row count in NumRegistros and, when a
' row came back, copies its columns one by one into the class's members. Callers set mcodproduto
' first and test NumRegistros afterwards, because no return value or exception reports a missing
' product. Columns differ in how they handle database nulls: some leave the member's earlier value
' in place, and others get a fixed default.
Imports Npgsql
Imports System.Data.Common

Partial Public Class clnprodutos

#Region "Cadastro"

    ''' <summary>
    ''' Fills the members from the first row of the result, and any further rows are ignored.
    ''' Nothing is cleared beforehand, so a member whose column is null keeps the value from an
    ''' earlier call or assignment unless a default is set below. When no row is found, every member
    ''' is left as it was and only NumRegistros changes, to 0.
    ''' </summary>
    Sub buscar()
        ' The key is joined into the text unquoted: if mcodproduto is 42, the filter reads "where
        ' codproduto=42". vNomeEsquema sits directly in front of the table name, so it must carry
        ' its own separator; "loja." gives "loja.tbprodutos". The trailing & "" adds nothing to
        ' the string.
        Dim sql As String = "select * from " & vNomeEsquema & "tbprodutos where codproduto=" & mcodproduto & ""
        Dim ds As DataSet
        Dim obj As New clsDados
        ' Running the query and building the DataSet are left to clsDados; this method only reads
        ' Tables(0) from what comes back.
        ds = obj.RetornarDataSet(sql)
        ' NumRegistros is the only signal of success that callers get: 0 means no product has that
        ' key, and the members are not touched.
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then
            ' Each Item lookup by name throws ArgumentException if the select result has no such
            ' column, so every column named in this method must exist in tbprodutos. Item returns
            ' Object, and each assignment converts it to the type of the member that receives it.
            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("codproduto"))) Then
                codproduto = ds.Tables(0).Rows.Item(0).Item("codproduto")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("descricao"))) Then
                descricao = ds.Tables(0).Rows.Item(0).Item("descricao")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("descricaoamp"))) Then
                descricaoamp = ds.Tables(0).Rows.Item(0).Item("descricaoamp")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("descricaored"))) Then
                descricaored = ds.Tables(0).Rows.Item(0).Item("descricaored")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("aliquotaicms"))) Then
                aliquotaicms = ds.Tables(0).Rows.Item(0).Item("aliquotaicms")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("coddepartamento"))) Then
                coddepartamento = ds.Tables(0).Rows.Item(0).Item("coddepartamento")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("codgrupoproduto"))) Then
                codgrupoproduto = ds.Tables(0).Rows.Item(0).Item("codgrupoproduto")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("idvariacaolinha"))) Then
                idvariacaolinha = ds.Tables(0).Rows.Item(0).Item("idvariacaolinha")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("idvariacaocoluna"))) Then
                idvariacaocoluna = ds.Tables(0).Rows.Item(0).Item("idvariacaocoluna")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("codigodebarras"))) Then
                codigodebarras = ds.Tables(0).Rows.Item(0).Item("codigodebarras")
            End If


            ' From here down to usuarioultimaalteracao, every block follows the same pattern: a
            ' null column leaves the member's earlier value untouched rather than resetting it.
            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("codmarcamodelo"))) Then
                codmarcamodelo = ds.Tables(0).Rows.Item(0).Item("codmarcamodelo")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("codmetodoformpreco"))) Then
                codmetodoformpreco = ds.Tables(0).Rows.Item(0).Item("codmetodoformpreco")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("codorigem"))) Then
                codorigem = ds.Tables(0).Rows.Item(0).Item("codorigem")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("codsittributaria"))) Then
                codsittributaria = ds.Tables(0).Rows.Item(0).Item("codsittributaria")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("codsubgrupo"))) Then
                codsubgrupo = ds.Tables(0).Rows.Item(0).Item("codsubgrupo")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("codultimofornecedor"))) Then
                codultimofornecedor = ds.Tables(0).Rows.Item(0).Item("codultimofornecedor")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("comissaomaxima"))) Then
                comissaomaxima = ds.Tables(0).Rows.Item(0).Item("comissaomaxima")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("descontomaximo"))) Then
                descontomaximo = ds.Tables(0).Rows.Item(0).Item("descontomaximo")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("fatorconversao"))) Then
                fatorconversao = ds.Tables(0).Rows.Item(0).Item("fatorconversao")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("ipi"))) Then
                ipi = ds.Tables(0).Rows.Item(0).Item("ipi")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("localizacaoestoque"))) Then
                localizacaoestoque = ds.Tables(0).Rows.Item(0).Item("localizacaoestoque")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("margemdelucro"))) Then
                margemdelucro = ds.Tables(0).Rows.Item(0).Item("margemdelucro")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("markup"))) Then
                markup = ds.Tables(0).Rows.Item(0).Item("markup")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("motivobloqueio"))) Then
                motivobloqueio = ds.Tables(0).Rows.Item(0).Item("motivobloqueio")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("pesoliquido"))) Then
                pesoliquido = ds.Tables(0).Rows.Item(0).Item("pesoliquido")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("prazoreposicao"))) Then
                prazoreposicao = ds.Tables(0).Rows.Item(0).Item("prazoreposicao")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("prazoreposicaoestoque"))) Then
                prazoreposicaoestoque = ds.Tables(0).Rows.Item(0).Item("prazoreposicaoestoque")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("precocusto"))) Then
                precocusto = ds.Tables(0).Rows.Item(0).Item("precocusto")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("precodevenda"))) Then
                precodevenda = ds.Tables(0).Rows.Item(0).Item("precodevenda")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("qtdestoqueatual"))) Then
                qtdestoqueatual = ds.Tables(0).Rows.Item(0).Item("qtdestoqueatual")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("qtdestoquemaximo"))) Then
                qtdestoquemaximo = ds.Tables(0).Rows.Item(0).Item("qtdestoquemaximo")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("qtdestoqueminimo"))) Then
                qtdestoqueminimo = ds.Tables(0).Rows.Item(0).Item("qtdestoqueminimo")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("qtdestoquepa"))) Then
                qtdestoquepa = ds.Tables(0).Rows.Item(0).Item("qtdestoquepa")
            End If


            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("reducaoicms"))) Then
                reducaoicms = ds.Tables(0).Rows.Item(0).Item("reducaoicms")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("sazonalidade"))) Then
                sazonalidade = ds.Tables(0).Rows.Item(0).Item("sazonalidade")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("statusproduto"))) Then
                statusproduto = ds.Tables(0).Rows.Item(0).Item("statusproduto")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("tipoestoque"))) Then
                tipoestoque = ds.Tables(0).Rows.Item(0).Item("tipoestoque")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("tipotributacaoicms"))) Then
                tipotributacaoicms = ds.Tables(0).Rows.Item(0).Item("tipotributacaoicms")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("undcompra"))) Then
                undcompra = ds.Tables(0).Rows.Item(0).Item("undcompra")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("pesoporbalanca"))) Then
                pesoporbalanca = ds.Tables(0).Rows.Item(0).Item("pesoporbalanca")
            End If

            ' controlaritensunitarios is read again further down, and that later read runs second,
            ' so its null-to-False rule is the one that decides the final value.
            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("controlaritensunitarios"))) Then
                controlaritensunitarios = ds.Tables(0).Rows.Item(0).Item("controlaritensunitarios")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("precopromocional"))) Then
                precopromocional = ds.Tables(0).Rows.Item(0).Item("precopromocional")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("basecalcicms"))) Then
                basecalcicms = ds.Tables(0).Rows.Item(0).Item("basecalcicms")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("basecalcipi"))) Then
                basecalcipi = ds.Tables(0).Rows.Item(0).Item("basecalcipi")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("reducaoipi"))) Then
                reducaoipi = ds.Tables(0).Rows.Item(0).Item("reducaoipi")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("usuarioinclusao"))) Then
                usuarioinclusao = ds.Tables(0).Rows.Item(0).Item("usuarioinclusao")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("usuarioultimaalteracao"))) Then
                usuarioultimaalteracao = ds.Tables(0).Rows.Item(0).Item("usuarioultimaalteracao")
            End If

            ' The four flags that follow are set to True first, so a null column leaves them True.
            ' This differs from the columns above, where a null keeps the earlier value.
            usaremos = True

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("usaremos"))) Then
                usaremos = ds.Tables(0).Rows.Item(0).Item("usaremos")
            End If
            ' Same as usaremos: a null perecivel column gives True.
            perecivel = True
            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("perecivel"))) Then
                perecivel = ds.Tables(0).Rows.Item(0).Item("perecivel")
            End If

            ' A null desabilitar column also gives True, so a product with no stored value here
            ' comes out with desabilitar set.
            desabilitar = True
            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("desabilitar"))) Then
                desabilitar = ds.Tables(0).Rows.Item(0).Item("desabilitar")
            End If

            ' A null naocontrolarestoque column gives True, matching the three flags above.
            naocontrolarestoque = True
            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("naocontrolarestoque"))) Then
                naocontrolarestoque = ds.Tables(0).Rows.Item(0).Item("naocontrolarestoque")
            End If

            ' Second read of controlaritensunitarios. It overwrites the earlier assignment and,
            ' unlike that one, sets False when the column is null.
            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("controlaritensunitarios"))) Then
                controlaritensunitarios = ds.Tables(0).Rows.Item(0).Item("controlaritensunitarios")
            Else
                controlaritensunitarios = False
            End If

            ' From here the numeric and text columns take an explicit default on null, 0 or "".
            ' This way a record loaded after another one does not carry stale values into these
            ' members.
            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("codfabricante"))) Then
                codfabricante = ds.Tables(0).Rows.Item(0).Item("codfabricante")
            Else
                codfabricante = 0
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("custoembalagemcompra"))) Then
                custoembalagemcompra = ds.Tables(0).Rows.Item(0).Item("custoembalagemcompra")
            Else
                custoembalagemcompra = 0
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("custoembalagemvenda"))) Then
                custoembalagemvenda = ds.Tables(0).Rows.Item(0).Item("custoembalagemvenda")
            Else
                custoembalagemvenda = 0
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("customedioproduto"))) Then
                customedioproduto = ds.Tables(0).Rows.Item(0).Item("customedioproduto")
            Else
                customedioproduto = 0
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("frete"))) Then
                frete = ds.Tables(0).Rows.Item(0).Item("frete")
            Else
                frete = 0
            End If

            ' The date columns are tested by their string form instead of IsDBNull.
            ' DBNull.ToString returns an empty string, so a null date is skipped and the member
            ' keeps its earlier value. Any non-null value is assigned.
            If ds.Tables(0).Rows.Item(0).Item("databloqueio").ToString <> "" Then
                databloqueio = ds.Tables(0).Rows.Item(0).Item("databloqueio")
            End If

            If ds.Tables(0).Rows.Item(0).Item("datadesbloqueio").ToString <> "" Then
                datadesbloqueio = ds.Tables(0).Rows.Item(0).Item("datadesbloqueio")
            End If

            If ds.Tables(0).Rows.Item(0).Item("datainclusao").ToString <> "" Then
                datainclusao = ds.Tables(0).Rows.Item(0).Item("datainclusao")
            End If

            If ds.Tables(0).Rows.Item(0).Item("dataprecovenda").ToString <> "" Then
                dataprecovenda = ds.Tables(0).Rows.Item(0).Item("dataprecovenda")
            End If
            ' Same string-based null test as the dates above; a null dataultimaalteracao leaves
            ' the member unchanged.
            If ds.Tables(0).Rows.Item(0).Item("dataultimaalteracao").ToString <> "" Then
                dataultimaalteracao = ds.Tables(0).Rows.Item(0).Item("dataultimaalteracao")
            End If

            ' undvenda falls back to "1" when the column is null (DBNull converts to "") or holds
            ' an empty string. A stored value such as "CX" is copied as it is.
            If ds.Tables(0).Rows.Item(0).Item("undvenda").ToString = "" Then
                undvenda = "1"
            Else
                undvenda = ds.Tables(0).Rows.Item(0).Item("undvenda")
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("loteeconomico"))) Then
                loteeconomico = ds.Tables(0).Rows.Item(0).Item("loteeconomico")
            Else
                loteeconomico = 0
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("custoreposicao"))) Then
                custoreposicao = ds.Tables(0).Rows.Item(0).Item("custoreposicao")
            Else
                custoreposicao = 0
            End If

            ' produtoequivalente is reset to an empty string on null, so later string use of it
            ' never sees Nothing left from this method.
            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("produtoequivalente"))) Then
                produtoequivalente = ds.Tables(0).Rows.Item(0).Item("produtoequivalente")
            Else
                produtoequivalente = ""
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("giromedio"))) Then
                giromedio = ds.Tables(0).Rows.Item(0).Item("giromedio")
            Else
                giromedio = 0
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("pontopedido"))) Then
                pontopedido = ds.Tables(0).Rows.Item(0).Item("pontopedido")
            Else
                pontopedido = 0
            End If

            ' Each of the five photo columns is set to 0 when null and to the stored value
            ' otherwise, following the same rule as the numeric columns above.
            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("foto01"))) Then
                foto01 = ds.Tables(0).Rows.Item(0).Item("foto01")
            Else
                foto01 = 0
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("foto02"))) Then
                foto02 = ds.Tables(0).Rows.Item(0).Item("foto02")
            Else
                foto02 = 0
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("foto03"))) Then
                foto03 = ds.Tables(0).Rows.Item(0).Item("foto03")
            Else
                foto03 = 0
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("foto04"))) Then
                foto04 = ds.Tables(0).Rows.Item(0).Item("foto04")
            Else
                foto04 = 0
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("foto05"))) Then
                foto05 = ds.Tables(0).Rows.Item(0).Item("foto05")
            Else
                foto05 = 0
            End If

            ' codprodfabricante and ncm use "" as the null default, like produtoequivalente.
            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("codprodfabricante"))) Then
                codprodfabricante = ds.Tables(0).Rows.Item(0).Item("codprodfabricante")
            Else
                codprodfabricante = ""
            End If

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("ncm"))) Then
                ncm = ds.Tables(0).Rows.Item(0).Item("ncm")
            Else
                ncm = ""
            End If
            ' These three members are reset before their columns are read, which has the same
            ' effect as an Else branch: 0, "" or 0 stays in place whenever the matching column is
            ' null.
            idalmoxarifado = 0
            infoadicionais = ""
            tipoproduto = 0

            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("idalmoxarifado"))) Then
                idalmoxarifado = ds.Tables(0).Rows.Item(0).Item("idalmoxarifado")
            End If
            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("tipoproduto"))) Then
                tipoproduto = ds.Tables(0).Rows.Item(0).Item("tipoproduto")
            End If
            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("infoadicionais"))) Then
                infoadicionais = ds.Tables(0).Rows.Item(0).Item("infoadicionais")
            End If
            ' infoadicionaistrib is reset here but read only after the three import-related
            ' columns below, so a null value leaves it as "".
            infoadicionaistrib = ""
            ' basecalcii, despesasaduaneiras and valorifoii get no default, so a null in any of
            ' them keeps the member's earlier value, as in the first group of columns.
            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("basecalcii"))) Then
                basecalcii = ds.Tables(0).Rows.Item(0).Item("basecalcii")
            End If
            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("despesasaduaneiras"))) Then
                despesasaduaneiras = ds.Tables(0).Rows.Item(0).Item("despesasaduaneiras")
            End If
            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("valorifoii"))) Then
                valorifoii = ds.Tables(0).Rows.Item(0).Item("valorifoii")
            End If
            If Not (IsDBNull(ds.Tables(0).Rows.Item(0).Item("infoadicionaistrib"))) Then
                infoadicionaistrib = ds.Tables(0).Rows.Item(0).Item("infoadicionaistrib")
            End If
        End If

        ' Runs whether or not a row was found, releasing the DataSet once the values have been
        ' copied into members. Nothing in the class keeps a reference to ds.
        ds.Dispose()
    End Sub

#End Region

End Class
