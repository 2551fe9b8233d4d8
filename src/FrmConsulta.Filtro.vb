Imports System.Data.OleDb


Partial Public Class FrmConsulta
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the filter for the grid. The chosen field, the operator and the typed text become a
    ''' field/operator/value triple, shaped by the field's data type. The Tag selects which search
    ''' class runs the query, and the first table of the DataSet it returns replaces the grid's data
    ''' source. The row count label is then refreshed from the grid.
    ''' </summary>
    Private Sub cmdFiltrar_Click(sender As Object, e As EventArgs) Handles cmdFiltrar.Click

        ' A field that is neither in the list nor a column of the grid (typed by hand) lists every row, as no field does.
        If TxtBusca.Text.Trim = Nothing Or (cmbCampo.FindStringExact(cmbCampo.Text) < 0 And Not CType(Dgv1C.DataSource, DataTable).Columns.Contains(cmbCampo.Text)) Or cmbParam.Text = Nothing Then
            ' Any of these conditions gives the full unfiltered listing instead of a search, so an
            ' empty search box never reaches the SQL-building branches below.
            CarregaDados()
        Else


            ' Local copies are taken so that the value and the operator can be rewritten freely
            ' below without touching what the user sees in the combos and text box.
            Dim campo As String = cmbCampo.Text
            Dim parametro As String = cmbParam.Text
            Dim busca As String = TxtBusca.Text
            ' The comparisons below expect the full .NET type name, as Type.ToString gives it, for
            ' example "System.String", "System.Char" or "System.DateTime"; any other name takes
            ' the numeric path.
            Dim tipoDado As String = tipoCampo.ToString
            ' Every Case below replaces this DataSet. If the Tag matches no Case, the grid keeps
            ' its current source, but the zebra and count steps at the end still run.
            Dim ds As New DataSet
            'Tipo de Dado o campo {String ou Numeric}
            If tipoDado = "System.String" Or tipoDado = "System.Char" Then
                ' A single quote is doubled so that the value stays one SQL string literal once it
                ' is wrapped in quotes. For example, d'agua becomes d''agua.
                busca = busca.Replace("'", "''")
                ' Each text operator becomes "Like " with the % wildcard placed to match. For
                ' example, Contenha with abc gives Like '%abc%'.
                If parametro = "Contenha" Then
                    parametro = "Like "
                    busca = "'%" & busca & "%'"
                End If
                ' Equality keeps the operator as typed and only quotes the value. For example, abc
                ' becomes 'abc'.
                If parametro = "=" Then
                    busca = "'" & busca & "'"
                End If
                ' Começa com puts the wildcard only after the text: ab gives Like 'ab%'. Termina
                ' em, just below, puts it only before: Like '%ab'.
                If parametro = "Começa com" Then
                    parametro = "Like "
                    busca = "'" & busca & "%'"
                End If
                If parametro = "Termina em" Then
                    parametro = "Like "
                    busca = "'%" & busca & "'"
                End If
            Else
                ' On a numeric field, text that is not a number is replaced by 0, so the search
                ' runs against the value zero instead of failing. Dates are left as typed so the
                ' next check can judge them.
                If Not IsNumeric(busca) And tipoDado <> "System.DateTime" Then
                    busca = "0"
                End If
            End If
            ' An incomplete or unparseable date leaves the method at once. The grid, the zebra
            ' step and the record count stay exactly as they were.
            If tipoDado = "System.DateTime" And (busca.Length < 10 OrElse Not IsDate(busca)) Then
                Exit Sub
            End If
            ' Only non-text fields can still carry a text operator here, because the string path
            ' has already turned those operators into "Like ". They fall back to equality. For
            ' example, a numeric field with Contenha and 15 searches = 15.
            If parametro = "Começa com" Or parametro = "Termina em" Or parametro = "Contenha" Then
                parametro = " = "
            End If
            ' The date has been validated above, so FormatoDataSql only ever receives text that
            ' IsDate accepts and is at least ten characters long.
            If tipoDado = "System.DateTime" Then
                busca = FormatoDataSql(busca)
            End If

            ' The form's Tag names the table being browsed. UCase makes the match
            ' case-insensitive, so "tbbancos" and "TBBANCOS" both reach the same branch.
            Select Case UCase(Tag)
                Case "TBBANCOS"
                    Dim bco As New clnbancos
                    ' This branch uses the four-argument search: field, rewritten operator, quoted
                    ' or formatted value, and type name. The branches that call PesquisarLinhas
                    ' pass 100 as an extra fifth argument.
                    ds = bco.pesquisar(campo, parametro, busca, tipoDado)
                    ' Columns are regenerated from whatever the returned table holds, so the grid
                    ' layout follows the query result rather than a fixed design.
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBENCARGOSSERVICOS"
                    Dim bco As New clnEncargosservicos
                    ds = bco.PesquisarLinhas(campo, parametro, busca, tipoDado, 100)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBCODCONTABIL"
                    Dim bco As New clnCodcontabil
                    ds = bco.Pesquisar(campo, parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBVARIACOES"
                    Dim var As New clnVariacoes
                    ds = var.PesquisarLinhas(campo, parametro, busca, tipoDado, 100)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBVARIACOES"
                    Dim var As New clnVariacoes
                    ds = var.PesquisarLinhas(campo, parametro, busca, tipoDado, 100)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBAVISODEBAIXA"
                    Dim var As New clnAvisodebaixa
                    ds = var.PesquisarLinhas(campo, parametro, busca, tipoDado, 100)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBLOTES"
                    Dim var As New clnLotes
                    ds = var.PesquisarLinhas(campo, parametro, busca, tipoDado, 100)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBTIPOEQUIPAMENTO"
                    Dim var As New clnTipoEquipamento
                    ds = var.PesquisarLinhas(campo, parametro, busca, tipoDado, 100)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBITENSENCONTRADOS"
                    Dim var As New clnItensencontrados
                    ds = var.PesquisarLinhas(campo, parametro, busca, tipoDado, 100)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBITENSCHK"
                    Dim var As New clnItenschk
                    ds = var.PesquisarLinhas(campo, parametro, busca, tipoDado, 100)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBSTATUS"
                    Dim var As New clnStatus
                    ds = var.PesquisarLinhas(campo, parametro, busca, tipoDado, 100)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBMOTIVOSNAPROV"
                    Dim var As New clnMotivosnaprov
                    ds = var.PesquisarLinhas(campo, parametro, busca, tipoDado, 100)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBETIQUETAS"
                    Dim var As New clnEtiquetas
                    ds = var.PesquisarLinhas(campo, parametro, busca, tipoDado, 100)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBCLIENTECONTRATOITENSOS"
                    Dim clnC As clnClientecontratoitens
                    ' Display names become alias-qualified columns, compared without regard to
                    ' case. A name with no entry here is passed through unchanged.
                    Select Case campo.ToUpper
                        Case "TIPOEQUIPAMENTO"
                            campo = "e.descricao"
                        Case "DESCFABRICANTE"
                            campo = "a.descfabricante"
                    End Select

                    clnC = New clnClientecontratoitens
                    ds = clnC.PesquisarLinhas(campo, parametro, busca, tipoDado, 100)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBCLIENTECONTRATOS"
                    Dim clnC As New clnClientecontratos
                    ds = clnC.PesquisarLinhas(campo, parametro, busca, tipoDado, 100)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBMUNICIPIO"
                    Dim clnCid As New clnmunicipio
                    ds = clnCid.pesquisar(campo, parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBGRUPOPRODUTO"
                    Dim clnGrupo As New clngrupoproduto
                    ds = clnGrupo.pesquisarGrid(campo, parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBENTRADAESTOQUE"
                    Dim clnGrupo As New clnEntradaestoque
                    ds = clnGrupo.Pesquisar(campo, parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBCONTACORRENTER"
                    Dim clnCC As New clnContacorrente
                    ds = clnCC.PesquisarAReceber(campo, parametro, busca, tipoDado, "", "", "", False)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBCONTACORRENTEP"
                    Dim clnCC As New clnContacorrente
                    ds = clnCC.PesquisarAPagar(campo, parametro, busca, tipoDado, "", "")
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBCEP"
                    Dim clrCep As New clncep
                    ds = clrCep.pesquisarLinhas(campo, parametro, busca, tipoDado, 100)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBSUBGRUPOPRODUTO"
                    Dim clrSubGrupo As New clnsubgrupoproduto
                    ' "grupo", compared in lower case, is searched on b.descricao. Any other field
                    ' is trimmed and prefixed with the a. alias, so "descricao " becomes
                    ' a.descricao.
                    Dim cmpProd As String = campo
                    If cmpProd.ToLower = "grupo" Then
                        cmpProd = "b.descricao"
                    Else
                        cmpProd = "a." & cmpProd.Trim
                    End If
                    ds = clrSubGrupo.consultar(cmpProd, parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBMARCAMODELO"
                    Dim clnmarca As New clnmarcamodelo
                    ' This comparison is case-sensitive, so only the exact text "Fabricante" is
                    ' remapped to b.nomefabricante. Any other spelling is passed through as typed.
                    If campo = "Fabricante" Then
                        campo = "b.nomefabricante"
                    End If
                    ds = clnmarca.pesquisar(campo, parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)


                Case "TBCAIXAMOVIMENTO"
                    Dim clnCmov As New clnCaixamovimento
                    ds = clnCmov.PesquisarLinhas(campo, parametro, busca, tipoDado, 100)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBCLIENTES"
                    Dim clnCid As New clnclientes
                    ds = clnCid.pesquisarGridGeral(campo, parametro, busca, tipoDado, 100)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                    ' Only the client search puts the cursor back in the search box after
                    ' filtering.
                    TxtBusca.Focus()
                Case "TBFORNECEDORES"
                    Dim clnForn As New clnFornecedores
                    ds = clnForn.pesquisar(campo, parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBCLIENTEORCA"
                    Dim clnCid As New clnclientes
                    ds = clnCid.pesquisar(campo, parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBPRODUTOS"
                    Dim clnProd As New clnprodutos

                    ' This Select is case-sensitive. It therefore lists both the display labels
                    ' and their lower-case column names. For example, "Grupo" and "grupo" both
                    ' resolve to tbgrupoproduto.descricao, while "GRUPO" would pass through
                    ' unchanged.
                    Select Case campo

                        Case "Cod. Produto"
                            campo = "tbprodutos.codproduto"
                        Case "Descricao"
                            campo = "tbprodutos.descricao"
                        Case "Descricao Ampliada"
                            campo = "tbprodutos.descricaoamp"
                        Case "Descricao Reduzida"
                            campo = "tbprodutos.descricaored"
                        Case "Codigo de Barras"
                            campo = "tbprodutos.codigodebarras"
                        Case "Cod.Prod.Fabricante"
                            campo = "tbprodutos.codprodfabricante"
                        Case "Estoque Atual"
                            campo = "tbprodutos.qtdestoqueatual"
                            ' The stock and price columns also reformat the search value with
                            ' FormatoDecimalSql after the field is mapped, so the value reaches
                            ' pesquisarGrid3 in the form that helper produces.
                            busca = FormatoDecimalSql(busca)
                        Case "Und.Venda"
                            campo = "und.sigla"
                        Case "Und.Compra"
                            campo = "tbunidades.sigla"
                        Case "Equivalente"
                            campo = "tbprodutos.produtoequivalente"
                        Case "Grupo"
                            campo = "tbgrupoproduto.descricao"
                        Case "Sub Grupo"
                            campo = "tbsubgrupoproduto.descricao"
                        Case "Controlar Itens Unitarios"
                            campo = "tbprodutos.controlaritensunitarios"
                        Case "Status"
                            campo = "tbprodutos.statusproduto"
                        Case "Preco Promocional"
                            campo = "tbprodutos.precopromocional"
                            busca = FormatoDecimalSql(busca)
                        Case "Preco de Venda"
                            campo = "tbprodutos.precodevenda"
                            busca = FormatoDecimalSql(busca)
                        Case "Fabricante"
                            campo = "tbfabricante.nomefabricante"
                        Case "Peso Líquido"
                            campo = "tbprodutos.pesoliquido"
                        Case "Peso por Balanca"
                            campo = "tbprodutos.pesoporbalanca"
                        Case "Modelo"
                            campo = "tbmarcamodelo.descricao"
                        Case "descricao"
                            campo = "tbprodutos.descricao"
                        Case "undcompra"
                            campo = "tbunidades.sigla"
                        Case "undvenda"
                            campo = "und.sigla"
                        Case "grupo"
                            campo = "tbgrupoproduto.descricao"
                        Case "codfabricante"
                            campo = "tbprodutos.codfabricante"
                        Case "subgrupo"
                            campo = "tbsubgrupoproduto.descricao"
                        Case "nomefabricante"
                            campo = "tbfabricante.nomefabricante"
                        Case "modelo"
                            campo = "tbmarcamodelo.descricao"
                    End Select
                    ds = clnProd.pesquisarGrid3(campo, parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBCHAMADOS"

                    Dim clnchamados As New clnChamados
                    ' These If tests are independent and case-sensitive. Each rewrites campo only
                    ' when it equals one exact label.
                    If campo = "Nome" Then
                        campo = "nomerazao"
                    End If
                    If campo = "Tecnico" Then
                        campo = "c.nome"
                    End If
                    If campo = "Chamado" Then
                        campo = "idchamado"
                    End If
                    ' "data" keeps its column name, and only the value is reformatted as a date.
                    ' "Previsao", just below, changes both the column, to a.dataprevista, and the
                    ' value.
                    If campo = "data" Then
                        busca = FormatoDataSql(busca)
                    End If
                    If campo = "Previsao" Then
                        campo = "a.dataprevista"
                        busca = FormatoDataSql(busca)
                    End If
                    If campo = "chamado_terceiros" Then
                        campo = "numerochamadoaux"
                    End If
                    ds = clnchamados.Pesquisar(campo, parametro, busca, tipoDado, "", "")
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)
                Case "TBOSPESQCLIENTE"
                    Dim clnchamados As New clnclientes
                    ds = clnchamados.pesquisar(campo, parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)
                Case "TBOS"
                    Dim clnOs As New clnOs
                    ' Both "HORARIO" and the accented "HORÁRIO" map to horarioentrada, so the
                    ' label works with or without the accent once it is upper-cased.
                    Select Case campo.ToUpper
                        Case "NOME"
                            campo = "nomerazao"
                        Case "OS"
                            campo = "idos"
                        Case "FANTASIA"
                            campo = "nomefantasia"
                        Case "EQUIPAMENTO"
                            campo = "descricao"
                        Case "MARCA"
                            campo = "descmarca"
                        Case "SERIE"
                            campo = "nrserie"
                        Case "PATRIMONIO"
                            campo = "nrpatrimonio"
                        Case "ENTRADA"
                            campo = "dataentrada"
                        Case "PLACA"
                            campo = "placa"
                        Case "IMEI"
                            campo = "imei"
                        Case "HORARIO"
                            campo = "horarioentrada"
                        Case "HORÁRIO"
                            campo = "horarioentrada"
                    End Select

                    ds = clnOs.PesquisarGrid(campo, parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)
                Case "TBORCAMENTOSERV"
                    Dim clnOs As New clnOs
                    ' The budget and checklist branches share the mapping used for TBOS, up to
                    ' ENTRADA. Placa, IMEI and horario are not remapped here and pass through as
                    ' given.
                    Select Case campo.ToUpper
                        Case "NOME"
                            campo = "nomerazao"
                        Case "OS"
                            campo = "idos"
                        Case "FANTASIA"
                            campo = "nomefantasia"
                        Case "EQUIPAMENTO"
                            campo = "descricao"
                        Case "MARCA"
                            campo = "descmarca"
                        Case "SERIE"
                            campo = "nrserie"
                        Case "PATRIMONIO"
                            campo = "nrpatrimonio"
                        Case "ENTRADA"
                            campo = "dataentrada"
                    End Select

                    ds = clnOs.PesquisarGrid(campo, parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)
                Case "TBOSCHK"
                    Dim clnOs As New clnOs
                    Select Case campo.ToUpper
                        Case "NOME"
                            campo = "nomerazao"
                        Case "OS"
                            campo = "idos"
                        Case "FANTASIA"
                            campo = "nomefantasia"
                        Case "EQUIPAMENTO"
                            campo = "descricao"
                        Case "MARCA"
                            campo = "descmarca"
                        Case "SERIE"
                            campo = "nrserie"
                        Case "PATRIMONIO"
                            campo = "nrpatrimonio"
                        Case "ENTRADA"
                            campo = "dataentrada"
                    End Select

                    ds = clnOs.PesquisarGrid(campo, parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)
                Case "TBORCAMENTOS"
                    Dim clnOrc As New clnOrcamentos
                    ' The Cliente, Vendedor, Condicaopgto and Data labels are mapped
                    ' case-insensitively to the columns the budget search uses.
                    Select Case campo.ToUpper
                        Case "CLIENTE"
                            campo = "nomerazao"
                        Case "VENDEDOR"
                            campo = "nome"
                        Case "CONDICAOPGTO"
                            campo = "descricao"
                        Case "DATA"
                            campo = "dataorcamento"
                    End Select
                    ' The owner form decides which query runs: PesquisarVendas when it is frmPDV,
                    ' otherwise Pesquisar. This branch reads Owner.Name directly, so the form must
                    ' have been shown with an owner when its Tag is TBORCAMENTOS.
                    If Owner.Name = "frmPDV" Then
                        ds = clnOrc.PesquisarVendas(campo, parametro, busca, tipoDado, "", "")
                    Else
                        ds = clnOrc.Pesquisar(campo, parametro, busca, tipoDado)
                    End If
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBCONTASAPAGAR"
                    Dim clnap As New clnContacorrente
                    ' Payables and receivables share clnContacorrente with the TBCONTACORRENTEP/R
                    ' branches above. Constant empty strings and False fill the extra arguments.
                    ds = clnap.PesquisarAPagar(campo, parametro, busca, tipoDado, "", "")
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBCONTASARECEBER"
                    Dim clnap As New clnContacorrente
                    ds = clnap.PesquisarAReceber(campo, parametro, busca, tipoDado, "", "", "", False)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBCODSERV"
                    Dim clnCod As New clnCodserv
                    ' Defeito, solução and causa map to the descricao of their aliased tables.
                    ' Valor and tempo médio map to columns of tbcodserv itself.
                    Select Case campo.ToUpper
                        Case "DEFEITO"
                            campo = "defeito.descricao"
                        Case "SOLUCAO"
                            campo = "solucao.descricao"
                        Case "CAUSA"
                            campo = "causa.descricao"
                        Case "VALORMEDIOSOLUCAO"
                            campo = "tbcodserv.valormediosolucao"
                        Case "TEMPOMEDIOSOLUCAO"
                            campo = "tbcodserv.tempomediosolucao"
                    End Select
                    ds = clnCod.Pesquisar(campo, parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBFORMAEFETIVAPG"
                    Dim clnefet As New clnFormaefetivapg
                    ds = clnefet.pesquisar(campo, parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBCORES"
                    Dim clnCor As New clnCores
                    ds = clnCor.Pesquisar(campo, parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBHORARIOS"
                    Dim clnHr As New clnHorarios
                    ds = clnHr.Pesquisar(campo, parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBTAMANHO"
                    Dim clntam As New clnTamanho
                    ' Replace rewrites every occurrence of "descricao" inside the field name. For
                    ' example, "descricao" becomes "tamanho" before the search runs; other names
                    ' pass through unchanged.
                    ds = clntam.Pesquisar(Replace(campo, "descricao", "tamanho"), parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBCFOP"
                    Dim clncfop As New clnCfop
                    ds = clncfop.Pesquisar(Replace(campo, "descricao", "descricao"),
                                             parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBFORMULARIOS"
                    Dim clnform As New clnFormularios
                    ds = clnform.Pesquisar(Replace(campo, "descricaoform", "descricaoform"),
                                             parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBESTADOS"
                    Dim clnestados As New clnEstados
                    ' The field chosen in the combo is ignored here. These lookup tables always
                    ' search on "descricao", and almadoxarifados below always search on "nome".
                    ds = clnestados.Pesquisar("descricao",
                                             parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBTIPI"
                    Dim clntipi As New clnTipi
                    ds = clntipi.Pesquisar("descricao",
                                             parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBPAISES"
                    Dim clnpaises As New clnPaises
                    ds = clnpaises.Pesquisar("descricao",
                                             parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBGENEROS"
                    Dim clngeneros As New clnGeneros
                    ds = clngeneros.Pesquisar("descricao",
                                             parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBFORMULAS"
                    Dim clnformulas As New clnFormulas
                    ds = clnformulas.Pesquisar("descricao",
                                             parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBTRIBICMS"
                    Dim clntrib As New clnTribicms
                    ds = clntrib.Pesquisar("descricao",
                                             parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBTRIBPIS"
                    Dim clntrib As New clnTribpis
                    ds = clntrib.Pesquisar("descricao",
                                             parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBTRIBIPI"
                    Dim clntrib As New clnTribipi
                    ds = clntrib.Pesquisar("descricao",
                                             parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBTRIBCOFINS"
                    Dim clntrib As New clnTribcofins
                    ds = clntrib.Pesquisar("descricao",
                                             parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBALMOXARIFADOS"
                    Dim clnAlm As New clnAlmoxarifados
                    ds = clnAlm.Pesquisar("nome",
                                             parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBFABRICANTE"
                    Dim clnF As New clnfabricante
                    ds = clnF.pesquisarGrid(campo, parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBFORMAEFETIVAPG"
                    Dim clnF As New clnFormaefetivapg
                    ds = clnF.pesquisarGrid(campo, parametro, busca)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBUSUARIO"
                    Dim clnuser As New clnUsuario
                    ds = clnuser.PesquisarGrid(campo, parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBDEPARTAMENTO", "TBENCARGOS", "TBUNIDADES", "TBMETODOFORMPRECO", "TBRAMOATUACAO", "TBCAUSAS", "TBSOLUCOES",
                     "TBDEFEITOS", "TBTIPODOCUMENTO", "TBCONDICOESPGTO", "TBGRUPOUSUARIOS", "TBRELATORIOS"
                    ' Listed whole from the table of the Tag (select *), as CarregaDados lists them.
                    Dim dados As New clsDados
                    ' The table name is the schema prefix plus the Tag, and the field and operator
                    ' are spliced into the SQL text, while the value goes in as parameter @p0
                    ' built by clsDados.ValorDoLiteral. For example, Tag tbunidades, field sigla
                    ' and Contenha kg produce "select * from " & vNomeEsquema & "tbunidades where
                    ' sigla Like  @p0" with '%kg%' as the source for @p0.
                    ds = dados.RetornarDataSet("select * from " & vNomeEsquema & Tag & " where " & campo & " " & parametro & " @p0", clsDados.ValorDoLiteral(busca))
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)

                Case "TBFORMAPGTOITENS"
                    Dim clnFpi As New clnFormapgtoitens
                    ' Codigo, condicao and forma are mapped case-insensitively to the id column
                    ' and to the descriptions of the joined condition and payment tables.
                    Select Case campo.ToUpper
                        Case "CODIGO"
                            campo = "tbformapgtoitens.idformapgtoitens"
                        Case "CONDICAO"
                            campo = "tbcondicoespgto.descricao"
                        Case "FORMA"
                            campo = "tbformaefetivapg.descricao"
                    End Select
                    ds = clnFpi.PesquisarGrid(campo, parametro, busca, tipoDado)
                    Dgv1C.AutoGenerateColumns = True
                    Dgv1C.DataSource = ds.Tables(0)
            End Select
            ' This runs after every Case, and after no matching Case at all. The styling is
            ' therefore reapplied to whatever source the grid now shows.
            zebraDataGrid(Dgv1C)
            ' RowCount counts the grid's rows, which includes the blank new-row line when the grid
            ' allows users to add rows. The label shows that number as it is.
            qtdReg = Dgv1C.RowCount
            lblTotRegistros.Text = "Total de Registros: " & qtdReg.ToString

        End If


    End Sub

End Class
