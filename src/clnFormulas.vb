Imports MileRo.EvalExpression

''' <summary>
''' Each instance holds one row of cat.tbformulas in its backing fields. The same instance also
''' drives formula evaluation through calculaValor, whose lookups overwrite NumRegistros and the
''' placeholder arrays.
''' </summary>
Public Class clnFormulas

    Private midformula As Integer
    Private mdescricao As String
    Private muso As Integer
    Private mformula As String


    Public Property idformula() As Integer
        Get
            Return midformula
        End Get
        Set(ByVal value As Integer)
            midformula = value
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
    Public Property uso() As Integer
        Get
            Return muso
        End Get
        Set(ByVal value As Integer)
            muso = value
        End Set
    End Property
    Public Property formula() As String
        Get
            Return mformula
        End Get
        Set(ByVal value As String)
            mformula = value
        End Set
    End Property

    ''' <summary>
    ''' Row count of the latest Buscar or BuscarValor call on this instance. Callers test it against
    ''' 0 or 1 before trusting the other properties.
    ''' </summary>
    Private mNumRegistros As Double
    Public Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal value As Double)
            mNumRegistros = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the largest idformula already stored, because the query sorts descending and keeps
    ''' one row. When the helper yields 0 the result becomes 1. Example: stored ids 3, 7 and 12 give
    ''' 12.
    ''' </summary>
    Public Function BuscarCod() As Integer
        Dim sSQL As String
        sSQL = "Select idformula From cat.tbformulas order by idformula desc limit 1"
        Dim clsD As New clsDados
        BuscarCod = clsD.RetornarIdNumerico(sSQL)
        If BuscarCod = 0 Then BuscarCod = 1
    End Function
    ''' <summary>
    ''' Loads the first row whose Campo equals ValorAProcurar, which must not be Nothing because
    ''' GetType is called on it. String and Char values are quoted with apostrophes doubled, so
    ''' O'Neil becomes 'O''Neil'. Any other type is concatenated as its text form.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)

        Dim sSql As String
        Dim t As Type

        t = ValorAProcurar.GetType

        If t.ToString = "System.String" Or t.ToString = "System.Char" Then
            sSql = "Select * From cat.tbformulas Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "'"
        Else
            sSql = "Select * From cat.tbformulas Where " & Campo & "=" & ValorAProcurar & ""
        End If

        Dim objDs As DataSet

        Dim clsD As New clsDados
        objDs = clsD.RetornarDataSet(sSql)
        ' Set even when no row comes back, so a failed search shows here while the other
        ' properties keep their earlier values.
        Me.NumRegistros = objDs.Tables(0).Rows.Count
        If Me.NumRegistros > 0 Then
            ' A null column leaves the matching property unchanged instead of clearing it.
            If Not IsDBNull(objDs.Tables(0).Rows(0).Item("idformula")) Then
                Me.idformula = CInt(objDs.Tables(0).Rows(0).Item("idformula"))
            End If
            If Not IsDBNull(objDs.Tables(0).Rows(0).Item("descricao")) Then
                Me.descricao = CStr(objDs.Tables(0).Rows(0).Item("descricao"))
            End If
            If Not IsDBNull(objDs.Tables(0).Rows(0).Item("uso")) Then
                Me.uso = CInt(objDs.Tables(0).Rows(0).Item("uso"))
            End If
            If Not IsDBNull(objDs.Tables(0).Rows(0).Item("formula")) Then
                Me.formula = CStr(objDs.Tables(0).Rows(0).Item("formula"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts descricao, uso and formula; idformula is not part of the statement. Apostrophes are
    ''' stripped, not doubled, so text typed as 'a' is stored as a.
    ''' </summary>
    Public Sub Gravar()
        Dim vSql As New System.Text.StringBuilder
        vSql.Append("insert into cat.tbformulas ")
        vSql.Append(" (")
        vSql.Append("descricao")
        vSql.Append(", ")
        vSql.Append("uso")
        vSql.Append(", ")
        vSql.Append("formula")
        vSql.Append(") ")
        vSql.Append(" VALUES (")
        vSql.Append("'" & Replace(mdescricao, "'", "") & "'")
        vSql.Append(", ")
        vSql.Append("" & muso & "")
        vSql.Append(", ")
        vSql.Append("'" & Replace(mformula, "'", "") & "'")
        vSql.Append(");")
        Dim clsD As New clsDados
        clsD.ExecutarComando(vSql.ToString)
    End Sub

    ''' <summary>
    ''' Rewrites all three columns of the row whose idformula equals the current idformula. That
    ''' field must be set first, for example by Buscar.
    ''' </summary>
    Public Sub Editar()
        Dim vSql As New System.Text.StringBuilder
        vSql.Append("Update cat.tbformulas ")
        vSql.Append("set ")
        vSql.Append("descricao=")
        vSql.Append("'" & Replace(mdescricao, "'", "") & "'")
        vSql.Append(", ")
        vSql.Append("uso=")
        vSql.Append("" & muso & "")
        vSql.Append(", ")
        vSql.Append("formula=")
        vSql.Append("'" & Replace(mformula, "'", "") & "'")
        vSql.Append(" where idformula=")
        vSql.Append("" & midformula & ";")
        Dim clsD As New clsDados
        clsD.ExecutarComando(vSql.ToString)
    End Sub
    ''' <summary>
    ''' Deletes by the current idformula; with the default 0 it targets idformula 0.
    ''' </summary>
    Public Sub Excluir()
        Dim vSql As New System.Text.StringBuilder
        vSql.Append("Delete From cat.tbformulas ")
        vSql.Append(" where idformula=")
        vSql.Append("" & midformula & ";")
        Dim clsD As New clsDados
        clsD.ExecutarComando(vSql.ToString)
    End Sub
    Public Function Pesquisar(Campo As String, Parametro As String, Valor As String, tipo As String) As DataSet
        Dim vSql As New System.Text.StringBuilder
        vSql.Append("Select * From cat.tbformulas ")
        vSql.Append("where " & Campo & " ")
        vSql.Append(Parametro & " ")
        vSql.Append("@p0")
        Dim vConsulta As String = vSql.ToString

        Dim objDs As DataSet
        Dim clsD As New clsDados
        objDs = clsD.RetornarDataSet(vSql.ToString, clsDados.ValorDoLiteral(Valor))
        Return objDs
    End Function
    ''' <summary>
    ''' Reads one numeric column. pPropriedade is table.column, and its table part names the source
    ''' table in schema cat. The first column of the first row is returned as Double, or 0 when no
    ''' row matches or the value is null. Also overwrites NumRegistros with this query's row count.
    ''' </summary>
    Public Function BuscarValor(ByVal pPropriedade As String, ByVal pCampo As String, ByVal pOperador As String, ByVal pValorAProcurar As Object, pIdItemNfe As Integer, pIdCupom As Integer) As Double
        Dim nValor As Double = 0
        Dim t As Type
        Dim sSql As String

        Dim sTabela As String
        Dim sCampo As String

        Dim nLocal As Integer
        nLocal = InStr(pPropriedade, ".")
        Dim vTamanho As Integer
        vTamanho = pPropriedade.Length
        ' Keeps the text before the first dot, since the length argument reduces to nLocal - 1.
        ' Example: tbprodutosicms.picms has length 20 and its dot at 15, so 20 - (20 - 15 + 1) =
        ' 14 characters, tbprodutosicms. pPropriedade must contain a dot: with nLocal 0 the length
        ' becomes -1 and Mid raises an error.
        sTabela = Mid(pPropriedade, 1, vTamanho - (vTamanho - nLocal + 1))
        ' tbnfeitens rows are keyed by item, so a product-code lookup against it is redirected to
        ' idnfeitens with pIdItemNfe as the value. This serves index 13 of the origin 2 columns
        ' set in criaMatriz.
        If sTabela = "tbnfeitens" And pCampo = "codproduto" Then
            pCampo = "idnfeitens"
            pValorAProcurar = pIdItemNfe
        End If
        t = pValorAProcurar.GetType

        ' Same quoting rule as Buscar: text is quoted with apostrophes doubled, other types go in
        ' unquoted, and pOperador sits between column and value.
        If t.ToString = "System.String" Or t.ToString = "System.Char" Then
            sSql = "Select " + pPropriedade + " from cat." & sTabela & " Where " & pCampo & " " & pOperador & " '" & Replace(CStr(pValorAProcurar), "'", "''") & "'"
        Else
            sSql = "Select " + pPropriedade + " from cat." & sTabela & " Where " & pCampo & " " & pOperador & " " & pValorAProcurar & ""
        End If
        Dim objDs As DataSet
        Dim clsD As New clsDados
        objDs = clsD.RetornarDataSet(sSql)
        Me.NumRegistros = objDs.Tables(0).Rows.Count
        If Me.NumRegistros > 0 Then
            If Not IsDBNull(objDs.Tables(0).Rows(0).Item(0)) Then
                nValor = CDbl(objDs.Tables(0).Rows(0).Item(0))
            End If
        End If
        BuscarValor = nValor
    End Function
    ''' <summary>
    ''' Picks a formula for an ICMS value and evaluates it. pOrigem 1 starts from the product ICMS
    ''' record found by codproduto, and pOrigem 2 from the item ICMS record found by iditemnfeicms;
    ''' both keys arrive in pCodProduto. Any other origin leaves the expression as 0. Each lookup
    ''' must return exactly one row, or the expression stays 0.
    ''' </summary>
    Public Function calculaValor(pOrigem As Integer, pCodProduto As Integer, pPropriedade As Integer, pIdItemNfe As Integer, pIdCupom As Integer) As Double

        Dim nValor As Double = 0
        Dim vExpressao As String = "0"


        Select Case pOrigem
            Case 1
                Dim vProduto As New clnProdutosicms
                vProduto.Buscar("codproduto", pCodProduto)
                If vProduto.NumRegistros = 1 Then
                    Dim vTribicms As New clnTribicms
                    ' Fallback id kept when pPropriedade is outside 1 to 9. It is still passed to
                    ' Buscar, and the formula is used only if a row with that id exists.
                    Dim vIdFormula As Integer = 9999
                    vTribicms.Buscar("idtribicms", vProduto.ididtribicms)
                    If vTribicms.NumRegistros = 1 Then
                        Dim vFormula As New clnFormulas
                        ' pPropriedade selects which of the nine formula ids on the tax record
                        ' applies; for example, 2 reads idfmlvicms.
                        Select Case pPropriedade
                            Case 1
                                vIdFormula = vTribicms.idfmlvbc
                            Case 2
                                vIdFormula = vTribicms.idfmlvicms
                            Case 3
                                vIdFormula = vTribicms.idfmlvbcst
                            Case 4
                                vIdFormula = vTribicms.idfmlvicmss
                            Case 5
                                vIdFormula = vTribicms.idfmlvbcstret
                            Case 6
                                vIdFormula = vTribicms.idfmlvicmsstret
                            Case 7
                                vIdFormula = vTribicms.idfmlvbcstdest
                            Case 8
                                vIdFormula = vTribicms.idfmlvicmsstdest
                            Case 9
                                vIdFormula = vTribicms.idfmlvcredicmssn
                        End Select

                        vFormula.Buscar("idformula", vIdFormula)
                        If vFormula.NumRegistros = 1 Then
                            ' criaMatriz must run before montaExpressaoPadrao, because it fills
                            ' the placeholder arrays the substitution loop reads. It runs on this
                            ' instance, not on vFormula.
                            criaMatriz(CStr(vFormula.uso), pOrigem, pIdItemNfe, pIdCupom)
                            ' Placeholders are resolved with codproduto as the column and
                            ' pCodProduto as the key.
                            vExpressao = montaExpressaoPadrao(vFormula.formula, "codproduto", pCodProduto, pOrigem, pIdItemNfe, pIdCupom)

                        End If
                    End If

                End If
                vProduto = Nothing
            Case 2
                Dim vItemNfe As New clnItemnfeicms
                ' Here pCodProduto carries an iditemnfeicms key, not a product code, yet the
                ' placeholders below are still resolved against codproduto.
                vItemNfe.Buscar("iditemnfeicms", pCodProduto)
                If vItemNfe.NumRegistros = 1 Then
                    Dim vTribicms As New clnTribicms
                    Dim vIdFormula As Integer = 9999
                    vTribicms.Buscar("idtribicms", vItemNfe.ididtribicms)
                    If vTribicms.NumRegistros = 1 Then
                        Dim vFormula As New clnFormulas
                        Select Case pPropriedade
                            Case 1
                                vIdFormula = vTribicms.idfmlvbc
                            Case 2
                                vIdFormula = vTribicms.idfmlvicms
                            Case 3
                                vIdFormula = vTribicms.idfmlvbcst
                            Case 4
                                vIdFormula = vTribicms.idfmlvicmss
                            Case 5
                                vIdFormula = vTribicms.idfmlvbcstret
                            Case 6
                                vIdFormula = vTribicms.idfmlvicmsstret
                            Case 7
                                vIdFormula = vTribicms.idfmlvbcstdest
                            Case 8
                                vIdFormula = vTribicms.idfmlvicmsstdest
                            Case 9
                                vIdFormula = vTribicms.idfmlvcredicmssn
                        End Select

                        vFormula.Buscar("idformula", vIdFormula)
                        If vFormula.NumRegistros = 1 Then
                            criaMatriz(CStr(vFormula.uso), pOrigem, pIdItemNfe, pIdCupom)
                            vExpressao = montaExpressaoPadrao(vFormula.formula, "codproduto", pCodProduto, pOrigem, pIdItemNfe, pIdCupom)

                        End If
                    End If

                End If
                vItemNfe = Nothing
            Case 3

            Case Else
                nValor = 0
        End Select
        ' Runs for every origin, so an empty formula reaches the evaluator as an empty string and
        ' unmatched cases as 0.
        nValor = Avaliador.avalia(vExpressao)
        Return nValor

    End Function
    'Monta a expressão com base nos parametros utilizados
    Private Function montaExpressaoPadrao(pstrFormula As String, pCampo As String, pId As Integer, pOrigem As Integer, pIdItemNfe As Integer, pIdCupom As Integer) As String
        ' Replaces each <label> placeholder whose label is in vPropriedadeIcms with the value
        ' BuscarValor reads for the column at the same index in vDescricaoIcms. Example, origin 1:
        ' <Produto: Alíquota ICMS> * 2 reads tbprodutosicms.picms where codproduto = pId. If that
        ' is 18, the text becomes the FormatoDecimalSql form of 18 followed by * 2.
        If pstrFormula = "" Then Return ""
        Dim vxFormula As String = pstrFormula
        'Verifica se a fórmula contem <
        Dim haCalculo As Boolean = False
        For index As Integer = 0 To vPropriedadeIcms.Length - 1
            ' The test runs on the untouched formula while replacements accumulate in vxFormula.
            ' Replace changes every occurrence, so each label is looked up once however often it
            ' appears.
            If InStr(pstrFormula, "<" & vPropriedadeIcms(index) & ">") > 0 Then
                vxFormula = Replace(If(vxFormula = "", pstrFormula, vxFormula), "<" & vPropriedadeIcms(index) & ">", FormatoDecimalSql(BuscarValor(vDescricaoIcms(index), pCampo, "=", pId, pIdItemNfe, pIdCupom).ToString))
            End If
        Next
        Return vxFormula
    End Function
    'Declarações das variáveis dos Parametros disponiveis para uso
    Dim vPropriedadeIcms(13) As String
    ''' <summary>
    ''' Parallel to vPropriedadeIcms: index i holds the table.column read for the label at index i.
    ''' Both have 14 entries, 0 to 13, and as instance fields they keep their contents between calls
    ''' on the same object.
    ''' </summary>
    Dim vDescricaoIcms(13) As String

    ''' <summary>
    ''' Only uso 0 fills the arrays. Uses 1 to 5, and any other value, leave them as they were, so
    ''' placeholders then match earlier contents or nothing.
    ''' </summary>
    Private Sub criaMatriz(pUso As String, pOrigem As Integer, pIdItemNfe As Integer, pIdCupom As Integer)

        Select Case pUso
            Case "0"
                vPropriedadeIcms(0) = "Produto: Percentual Redução da Base Cálculo ICMS"
                vPropriedadeIcms(1) = "Produto: Base Cálculo do ICMS"
                vPropriedadeIcms(2) = "Produto: Alíquota ICMS"
                vPropriedadeIcms(3) = "Produto: Perc. Redução da Base de Cálculo Subst. Trib."
                vPropriedadeIcms(4) = "Produto: Base Cálculo Substituição Tributária"
                vPropriedadeIcms(5) = "Produto: Alíquota Substituto Tributário"
                vPropriedadeIcms(6) = "Produto: Percentual Margem Valor adicionado do ICMS ST"
                vPropriedadeIcms(7) = "Produto: Valor Base de Cálculo ICMS Retido"
                vPropriedadeIcms(8) = "Produto: Percentual Base Cálculo Operação Própria"
                vPropriedadeIcms(9) = "Produto: Valor ICMS Retido na UF remetente"
                vPropriedadeIcms(10) = "Produto: Valor Base Cálculo ICMS Retido ST UF Destino"
                vPropriedadeIcms(11) = "Produto: Preço Unitário Pauta Substituição Tributária"
                vPropriedadeIcms(12) = "Produto: Valor ICMS Substituição da UF Destino"
                vPropriedadeIcms(13) = "Produto: Preço de Venda"
                ' Origin 1, and any origin except 2, reads the product ICMS table with the sale
                ' price from tbprodutos. Origin 2 reads the item ICMS table with the unit price
                ' from tbnfeitens.
                If pOrigem = 1 Then
                    vDescricaoIcms(0) = "tbprodutosicms.predbc"
                    vDescricaoIcms(1) = "tbprodutosicms.vbc"
                    vDescricaoIcms(2) = "tbprodutosicms.picms"
                    vDescricaoIcms(3) = "tbprodutosicms.predbcst"
                    vDescricaoIcms(4) = "tbprodutosicms.vbcst"
                    vDescricaoIcms(5) = "tbprodutosicms.picmsst"
                    vDescricaoIcms(6) = "tbprodutosicms.pmvast"
                    vDescricaoIcms(7) = "tbprodutosicms.vbcstret"
                    vDescricaoIcms(8) = "tbprodutosicms.pbcop"
                    vDescricaoIcms(9) = "tbprodutosicms.vicmsstret"
                    vDescricaoIcms(10) = "tbprodutosicms.vbcstdest"
                    vDescricaoIcms(11) = "tbprodutosicms.prpautast"
                    vDescricaoIcms(12) = "tbprodutosicms.vicmsstdest"
                    vDescricaoIcms(13) = "tbprodutos.precodevenda"
                ElseIf pOrigem = 2 Then
                    vDescricaoIcms(0) = "tbitemnfeicms.predbc"
                    vDescricaoIcms(1) = "tbitemnfeicms.vbc"
                    vDescricaoIcms(2) = "tbitemnfeicms.picms"
                    vDescricaoIcms(3) = "tbitemnfeicms.predbcst"
                    vDescricaoIcms(4) = "tbitemnfeicms.vbcst"
                    vDescricaoIcms(5) = "tbitemnfeicms.picmsst"
                    vDescricaoIcms(6) = "tbitemnfeicms.pmvast"
                    vDescricaoIcms(7) = "tbitemnfeicms.vbcstret"
                    vDescricaoIcms(8) = "tbitemnfeicms.pbcop"
                    vDescricaoIcms(9) = "tbitemnfeicms.vicmsstret"
                    vDescricaoIcms(10) = "tbitemnfeicms.vbcstdest"
                    vDescricaoIcms(11) = "tbitemnfeicms.prpautast"
                    vDescricaoIcms(12) = "tbitemnfeicms.vicmsstdest"
                    vDescricaoIcms(13) = "tbnfeitens.vuncom"
                Else
                    vDescricaoIcms(0) = "tbprodutosicms.predbc"
                    vDescricaoIcms(1) = "tbprodutosicms.vbc"
                    vDescricaoIcms(2) = "tbprodutosicms.picms"
                    vDescricaoIcms(3) = "tbprodutosicms.predbcst"
                    vDescricaoIcms(4) = "tbprodutosicms.vbcst"
                    vDescricaoIcms(5) = "tbprodutosicms.picmsst"
                    vDescricaoIcms(6) = "tbprodutosicms.pmvast"
                    vDescricaoIcms(7) = "tbprodutosicms.vbcstret"
                    vDescricaoIcms(8) = "tbprodutosicms.pbcop"
                    vDescricaoIcms(9) = "tbprodutosicms.vicmsstret"
                    vDescricaoIcms(10) = "tbprodutosicms.vbcstdest"
                    vDescricaoIcms(11) = "tbprodutosicms.prpautast"
                    vDescricaoIcms(12) = "tbprodutosicms.vicmsstdest"
                    vDescricaoIcms(13) = "tbprodutos.precodevenda"
                End If
            Case "1"
            Case "2"
            Case "3"
            Case "4"
            Case "5"
        End Select
    End Sub
End Class
