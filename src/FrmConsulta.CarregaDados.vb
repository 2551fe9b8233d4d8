' Fills the search form's grid with rows from the table named in the form's Tag, then prepares the
' search controls for that table. The first Select Case picks a data-access object or a hand-built
' SQL statement for the Tag and stores the resulting DataSet in tabela. Its first table is then
' bound to Dgv1C, and each of its column names is copied into cmbCampo. A second Select Case picks
' the default search column, and the row count goes to qtdReg and lblTotRegistros. Before the
' call, Me.Tag must hold the table name and some branches need Me.Owner; the order query, bind,
' fill combo, PersonalizaGrid, defaults must be kept.
Imports System.Data.SqlClient
Imports System.Text
Imports MySql.Data.MySqlClient
Imports RichTextBoxPrintCtrl


Partial Public Class FrmConsulta
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Função responsável por carregar os dados 
    ''' no datagridview.
    ''' </summary>
    Private Sub CarregaDados()

        ' tabela starts as an empty DataSet and is replaced by the branch that runs; sql is shared
        ' by all branches, but since only one Case runs, it ends up holding only that branch's
        ' statement.
        Dim tabela As New DataSet, clsDados As New clsDados, sql As New Text.StringBuilder

        ' The wait cursor plus Refresh repaint the form before the database call, which runs
        ' synchronously on the UI thread and would otherwise freeze the screen with no visible
        ' change.
        Me.Cursor = Cursors.WaitCursor

        Me.Refresh()

        '
        ' Inicializa a variável.
        '
        sql.Append("")

        '
        ' Carrega os dados no DataGridView.
        '
        Me.Cursor = Cursors.WaitCursor
        Me.Text = "Pesquisa. Aguarde, carregando dados..."
        Me.Refresh()

        ' UCase makes the match case-insensitive, so a Tag of "tbclientes" selects the
        ' "TBCLIENTES" branch. VB Select Case never falls through, so each Exit Select below only
        ' ends its branch, which would happen anyway.
        Select Case UCase(Me.Tag)

            ' Most lookup tables follow this call shape: key column, operator "<>", value "0", a
            ' type name and 100, so the data object is asked for rows whose key differs from zero.
            Case "TBENCARGOSSERVICOS"
                Dim encargosservicos As New clnEncargosservicos()
                tabela = encargosservicos.PesquisarLinhas("idencargosservicos", "<>", "0", "System.Integer", 100)
                Exit Select

            ' Some tables use Pesquisar, which takes no fifth argument, unlike the PesquisarLinhas
            ' calls with 100.
            Case "TBCODCONTABIL"
                Dim codigocontabil As New clnCodcontabil()
                tabela = codigocontabil.Pesquisar("codcontabil", "<>", "0", "System.Integer")
                Exit Select

            Case "TBTIPODOCUMENTO"
                Dim tipodocumento As New clnTipodocumento()
                tabela = tipodocumento.PesquisarLinhas("idtipodocumento", "<>", "0", "System.Integer", 100)
                Exit Select

            Case "TBVARIACOES"
                Dim variacoes As New clnVariacoes
                tabela = variacoes.PesquisarLinhas("idvariacao", "<>", "0", "System.Integer", 100)
                Exit Select

            Case "TBAVISODEBAIXA"
                Dim aviso As New clnAvisodebaixa
                tabela = aviso.PesquisarLinhas("idaviso", "<>", "0", "System.Integer", 100)
                Exit Select

            Case "TBFORMULARIOS"
                Dim formulario As New clnFormularios()
                tabela = formulario.Pesquisar("idformulario", "<>", "0", "System.Integer")
                Exit Select

            Case "TBLOTES"
                Dim lote As New clnLotes
                tabela = lote.PesquisarLinhas("idlote", "<>", "0", "System.Integer", 100)
                Exit Select

            Case "TBITENSENCONTRADOS"
                Dim itensencontrados As New clnItensencontrados
                tabela = itensencontrados.PesquisarLinhas("iditemencontrado", "<>", "0", "System.Integer", 100)
                Exit Select

            Case "TBITENSCHK"
                Dim itenschk As New clnItenschk
                tabela = itenschk.PesquisarLinhas("iditemchk", "<>", "0", "System.Integer", 100)
                Exit Select

            Case "TBTIPOEQUIPAMENTO"
                Dim tipoequipamento As New clnTipoEquipamento
                tabela = tipoequipamento.PesquisarLinhas("codtipoequipamento", "<>", "0", "System.Integer", 100)
                Exit Select

            Case "TBSTATUS"
                Dim statusb As New clnStatus
                tabela = statusb.PesquisarLinhas("idstatus", "<>", "0", "System.Integer", 100)
                Exit Select

            Case "TBMOTIVOSNAPROV"
                Dim motivo As New clnMotivosnaprov
                tabela = motivo.PesquisarLinhas("idmotivonaprov", "<>", "0", "System.Integer", 100)
                Exit Select

            ' The client filter is read from whichever form opened this one. When the owner is
            ' frmOrdemServico, lblCodCliente on that form is used; any other owner falls back to
            ' frmChamados.txtcodcliente. Me.Owner must be set when the form is shown, because its
            ' Name is read here.
            Case "TBCLIENTECONTRATOITENSOS"
                Dim cci As New clnClientecontratoitens
                If Me.Owner.Name = "frmOrdemServico" Then
                    ' The client code is passed as text even though the type argument says
                    ' "System.Integer"; the operator here is "=" rather than "<>", so only that
                    ' client's contract items are asked for.
                    tabela = cci.PesquisarLinhas("b.codcliente", "=", frmOrdemServico.lblCodCliente.Text, "System.Integer", 100)
                Else
                    tabela = cci.PesquisarLinhas("b.codcliente", "=", frmChamados.txtcodcliente.Text, "System.Integer", 100)
                End If
                Exit Select

            Case "TBETIQUETAS"

                Dim etq As New clnEtiquetas
                tabela = etq.PesquisarLinhas("idetiqueta", "<>", "0", "System.Integer", 100)

                Exit Select

            ' Redeclaring etq is allowed because each Case block is its own scope.
            Case "TBCLIENTECONTRATOS"

                Dim etq As New clnClientecontratos
                tabela = etq.PesquisarLinhas("idclientecontrato", "<>", "0", "System.Integer", 100)

                Exit Select

            Case "TBMUNICIPIO"

                ' The municipality key is declared as "System.String" while still being compared
                ' with "0".
                Dim municipio As New clnmunicipio
                tabela = municipio.pesquisar("codmunibge", "<>", "0", "System.String")

                Exit Select

            Case "TBGRUPOPRODUTO"

                Dim grupoproduto As New clngrupoproduto

                ' pesquisarGrid takes four arguments, with no row count.
                tabela = grupoproduto.pesquisarGrid("codgrupoproduto", "<>", "0", "System.Integer")

                Exit Select

            Case "TBFORMAPGTOITENS"

                Dim formapgtoitens As New clnFormapgtoitens

                tabela = formapgtoitens.PesquisarGrid("idformapgtoitens", "<>", "0", "System.Integer")

                Exit Select

            Case "TBCONTACORRENTER"

                Dim contacorrente As New clnContacorrente
                ' Receivables in tbcontacorrente are asked for with tipo = "R", passed without
                ' quotes, a row count of 200 and a False flag among the extra empty arguments.
                tabela = contacorrente.PesquisarAReceberLinhas("tbcontacorrente.tipo", "=", "R", "System.String", "", "", "", False, 200)

                Exit Select

            Case "TBENTRADAESTOQUE"

                Dim entrada As New clnEntradaestoque

                tabela = entrada.Pesquisar("identradaestoque", "<>", "0", "System.Integer")

                Exit Select

            Case "TBCONTACORRENTEP"

                Dim contacorrente As New clnContacorrente

                ' Payables use the same table with tipo = "'P'", passed already wrapped in single
                ' quotes, and 200 as the row count.
                tabela = contacorrente.PesquisarAPagarLinhas("tbcontacorrente.tipo", "=", "'P'", "System.String", "", "", 200)

                Exit Select

            Case "TBSUBGRUPOPRODUTO"

                sql.Append("select ")
                sql.Append(" a.codsubgrupoproduto as Codigo, ")
                sql.Append(" a.descricao as ""Descricao"", ")
                sql.Append(" b.descricao as ""Grupo"" ")
                sql.Append("from ")
                ' vNomeEsquema is joined to the table name with no separator added, so a value of
                ' "cat." gives "cat.tbsubgrupoproduto".
                sql.Append(vNomeEsquema & "tbsubgrupoproduto as a ")
                ' The inner join drops any subgroup whose codgrupoproduto has no matching group
                ' row.
                sql.Append(" inner join " & vNomeEsquema & "tbgrupoproduto as b on a.codgrupoproduto = b.codgrupoproduto ")

                tabela = clsDados.RetornarDataSet(sql.ToString)

                Exit Select

            Case "TBMARCAMODELO"

                sql.Append("select ")
                sql.Append(" a.codmarcamodelo as ""Codigo"", ")
                sql.Append(" a.descricao as ""Descricao"", ")
                ' The manufacturer name is shown as "Fabricante" in place of the numeric
                ' codfabricante.
                sql.Append(" b.nomefabricante as ""Fabricante"" ")
                sql.Append("from ")
                sql.Append(vNomeEsquema & "tbmarcamodelo as a ")
                sql.Append(" inner join " & vNomeEsquema & " tbfabricante as b on a.codfabricante = b.codfabricante ")

                tabela = clsDados.RetornarDataSet(sql.ToString)

                Exit Select

            Case "TBTEXTOS"

                Exit Select

            Case "TBCODSERV"

                sql.Append(" select ")
                sql.Append(" tbcodserv.idcodserv,")
                sql.Append(" defeito.descricao as defeito,")
                sql.Append(" solucao.descricao as solucao,")
                sql.Append(" causa.descricao as causa,")
                sql.Append(" tbcodserv.valormediosolucao,")
                sql.Append(" tbcodserv.tempomediosolucao")
                sql.Append(" from ")
                sql.Append(" cat.tbcodserv tbcodserv")
                sql.Append(" left outer join cat.tbdefeitos defeito on tbcodserv.iddefeito = defeito.iddefeito")
                sql.Append(" left outer join cat.tbsolucoes solucao on tbcodserv.idsolucao = solucao.idsolucao")
                sql.Append(" left outer join cat.tbcausas causa on tbcodserv.idcausa = causa.idcausa")

                tabela = clsDados.RetornarDataSet(sql.ToString)

                Exit Select

            ' Lists the 200 service orders with the highest idos, newest first. Because the joins
            ' are inner joins, an order whose client or equipment type has no row is left out.
            Case "TBORCAMENTOSERV"

                '13/03/2017
                sql.Append(" SELECT")
                sql.Append("   a.idos as OS,")
                sql.Append("   b.nomerazao as Nome,")
                sql.Append("   b.nomefantasia as Fantasia,")
                sql.Append("   c.descricao as Equipamento,")
                sql.Append("   a.descmarca as Marca,")
                sql.Append("   a.nrserie as Serie,")
                sql.Append("   a.nrpatrimonio as Patrimonio,")
                sql.Append("   a.dataentrada as Entrada")
                sql.Append(" FROM")
                sql.Append("   cat.tbos as a")
                sql.Append("   inner join cat.tbclientes as b on a.codcliente = b.codcliente")
                sql.Append("   inner join cat.tbtipoequipamento as c on a.codtipoequipamento = c.codtipoequipamento")
                sql.Append(" ORDER BY")
                sql.Append("   a.idos DESC limit 200;")

                tabela = clsDados.RetornarDataSet(sql.ToString)

                Exit Select

            Case "TBOSCHK"

                '13/03/2017
                sql.Append(" SELECT")
                sql.Append("   a.idos as OS,")
                sql.Append("   b.nomerazao as Nome,")
                sql.Append("   b.nomefantasia as Fantasia,")
                sql.Append("   c.descricao as Equipamento,")
                sql.Append("   a.descmarca as Marca,")
                sql.Append("   a.nrserie as Serie,")
                sql.Append("   a.nrpatrimonio as Patrimonio,")
                sql.Append("   a.dataentrada as Entrada")
                sql.Append(" FROM")
                sql.Append("   cat.tbos as a")
                sql.Append("   inner join cat.tbclientes as b on a.codcliente = b.codcliente")
                sql.Append("   inner join cat.tbtipoequipamento as c on a.codtipoequipamento = c.codtipoequipamento")
                sql.Append(" ORDER BY")
                sql.Append("   a.idos DESC limit 200;")

                tabela = clsDados.RetornarDataSet(sql.ToString)

                Exit Select

            ' Same service-order list as above, plus the entry time, placa and imei columns.
            Case "TBOS"
                '08/12/2020
                sql.Append(" SELECT")
                sql.Append("   a.idos as OS,")
                sql.Append("   b.nomerazao as Nome,")
                sql.Append("   b.nomefantasia as Fantasia,")
                sql.Append("   c.descricao as Equipamento,")
                sql.Append("   a.descmarca as Marca,")
                sql.Append("   a.nrserie as Serie,")
                sql.Append("   a.nrpatrimonio as Patrimonio,")
                sql.Append("   a.dataentrada as Entrada,")
                sql.Append("   a.horarioentrada as Horario,")
                sql.Append("   a.placa,")
                sql.Append("   a.imei")
                sql.Append(" FROM")
                sql.Append("   cat.tbos as a")
                sql.Append("   inner join cat.tbclientes as b on a.codcliente = b.codcliente")
                sql.Append("   inner join cat.tbtipoequipamento as c on a.codtipoequipamento = c.codtipoequipamento")
                sql.Append(" ORDER BY")
                sql.Append("   a.idos DESC limit 200;")

                tabela = clsDados.RetornarDataSet(sql.ToString)

                Exit Select

            Case "TBCHAMADOS"

                Dim chamados As New clnChamados

                ' Calls Pesquisar with "a.idchamado" > "0" and three empty strings for the
                ' remaining arguments.
                tabela = chamados.Pesquisar("a.idchamado", ">", "0", "", "", "")

                Exit Select

            ' The left joins keep quotes that have no client, payment condition or seller, showing
            ' null in those columns.
            Case "TBORCAMENTOS"
                '06/01/2020
                sql.Append(" SELECT")
                sql.Append("  tborcamentos.idorcamento,")
                sql.Append("  tbclientes.nomerazao as cliente,")
                sql.Append("  tbclientes.cpf as CPF,")
                sql.Append("  tbclientes.cnpj as CNPJ,")
                sql.Append("  tbusuario.nome as vendedor,")
                sql.Append("  tbcondicoespgto.descricao as condicaopgto,")
                sql.Append("  tborcamentos.valortotal,")
                sql.Append("  tborcamentos.validade,")
                sql.Append("  tborcamentos.tipooperacao,")
                sql.Append("  tborcamentos.status,")
                sql.Append("  tborcamentos.dataorcamento,")
                sql.Append("  tborcamentos.horarioorcamento")
                sql.Append(" FROM ")
                sql.Append("  cat.tborcamentos ")
                sql.Append("  left join cat.tbclientes      on tborcamentos.codcliente = tbclientes.codcliente ")
                sql.Append("  left join cat.tbcondicoespgto on tborcamentos.codcondicaopg = tbcondicoespgto.codcondicoespgto ")
                sql.Append("  left join cat.tbusuario       on tborcamentos.codvendedor = tbusuario.codusuario ")
                ' When opened from frmPDV, the list is limited to tipooperacao '2'. The WHERE
                ' clause is appended after the joins and before ORDER BY, because SQL needs that
                ' order; Me.Owner must also be set for this branch.
                If Me.Owner.Name = "frmPDV" Then
                    sql.Append(" WHERE  cat.tborcamentos.tipooperacao = '2'")
                End If
                sql.Append(" ORDER BY ")
                sql.Append("  tborcamentos.idorcamento desc limit 200")


                tabela = clsDados.RetornarDataSet(sql.ToString)

                Exit Select

            Case "TBCLIENTEORCA"

                sql.Append("select * from cat.tbclientes")

                tabela = clsDados.RetornarDataSet(sql.ToString)

                Exit Select

            Case "TBOSPESQCLIENTE"
                sql.Append("select * from cat.tbclientes")

                tabela = clsDados.RetornarDataSet(sql.ToString)

                Exit Select

            Case "TBPRODUTOS"

                Dim produtos As New clnprodutos

                ' The value is passed as the integer 0 rather than the string "0" used elsewhere.
                tabela = produtos.pesquisarGrid3("codproduto", ">", 0, "")

                Exit Select

            Case "TBCONTASAPAGAR"

                ' Payables: the 200 newest tipo 'P' entries by idcc, with supplier name and
                ' documents plus the accounting code description.
                sql.Append(" SELECT tbcontacorrente.idcc, tbcontacorrente.vencimento, tbcontacorrente.numerodoc, tbcontacorrente.historico, tbcontacorrente.tipodoc, tbcontacorrente.datadoc, tbcontacorrente.parcela, tbcontacorrente.valor,")
                sql.Append("        tbfornecedores.nomerazao, tbfornecedores.cpf, tbfornecedores.cnpj, tbcodcontabil.descricao, tbcontacorrente.referencia, tbcontacorrente.multa, tbcontacorrente.juros, ")
                sql.Append("        tbcontacorrente.atualizacao, tbcontacorrente.desconto, tbcontacorrente.valorpago, tbcontacorrente.datapgamento")
                sql.Append(" FROM   (cat.tbcontacorrente tbcontacorrente")
                ' idpessoa is joined to tbfornecedores here and to tbclientes in TBCONTASARECEBER,
                ' so which table it points to depends on tipo.
                sql.Append("        LEFT OUTER JOIN cat.tbfornecedores tbfornecedores ON tbcontacorrente.idpessoa=tbfornecedores.codfornecedor) ")
                sql.Append("        LEFT OUTER JOIN cat.tbcodcontabil tbcodcontabil ON tbcontacorrente.codcontabil=tbcodcontabil.codcontabil")
                sql.Append(" WHERE  tbcontacorrente.tipo = 'P' order by tbcontacorrente.idcc desc limit 200")

                tabela = clsDados.RetornarDataSet(sql.ToString)

                Exit Select

            Case "TBCLIENTES"

                Dim cliente As New clnclientes

                ' The client key is compared with ">" and declared as "System.String"; 100 is
                ' passed as the last argument.
                tabela = cliente.pesquisarGridGeral("codcliente", ">", "0", "System.String", 100)

                Exit Select

            Case "TBCONTASARECEBER"

                ' Receivables: the same column list as TBCONTASAPAGAR, but with tipo 'R' and the
                ' person joined to tbclientes.
                sql.Append(" SELECT tbcontacorrente.idcc, tbcontacorrente.vencimento, tbcontacorrente.numerodoc, tbcontacorrente.historico, tbcontacorrente.tipodoc, tbcontacorrente.datadoc, tbcontacorrente.parcela, tbcontacorrente.valor,")
                sql.Append("        tbclientes.nomerazao, tbclientes.cpf, tbclientes.cnpj, tbcodcontabil.descricao, tbcontacorrente.referencia, tbcontacorrente.multa, tbcontacorrente.juros, ")
                sql.Append("        tbcontacorrente.atualizacao, tbcontacorrente.desconto, tbcontacorrente.valorpago, tbcontacorrente.datapgamento")
                sql.Append(" FROM   (cat.tbcontacorrente tbcontacorrente")
                sql.Append("        LEFT OUTER JOIN cat.tbclientes tbclientes ON tbcontacorrente.idpessoa=tbclientes.codcliente) ")
                sql.Append("        LEFT OUTER JOIN cat.tbcodcontabil tbcodcontabil ON tbcontacorrente.codcontabil=    tbcodcontabil.codcontabil")
                sql.Append(" WHERE  tbcontacorrente.tipo = 'R' order by tbcontacorrente.idcc desc limit 200")

                tabela = clsDados.RetornarDataSet(sql.ToString)

                Exit Select

            Case "TBCORES"

                Dim cores As New clnCores
                tabela = cores.Pesquisar("idcor", "<>", "0", "System.Integer")

                Exit Select

            Case "TBHORARIOS"

                Dim horarios As New clnHorarios
                tabela = horarios.Pesquisar("idhorario", "<>", "0", "System.Integer")

                Exit Select

            Case "TBTAMANHO"

                Dim tamanho As New clnTamanho
                tabela = tamanho.Pesquisar("idtamanho", "<>", "0", "System.Integer")

                Exit Select

            Case "TBCFOP"

                Dim cfop As New clnCfop
                tabela = cfop.Pesquisar("idcfop", "<>", "0", "System.Integer")

                Exit Select

            Case "TBESTADOS"

                Dim estado As New clnEstados
                tabela = estado.Pesquisar("idestado", "<>", "0", "System.Integer")

                Exit Select

            Case "TBTIPI"

                Dim tipi As New clnTipi
                tabela = tipi.Pesquisar("idtipi", "<>", "0", "System.Integer")

                Exit Select

            Case "TBPAISES"

                Dim pais As New clnPaises
                tabela = pais.Pesquisar("idpais", "<>", "0", "System.Integer")

                Exit Select

            Case "TBGENEROS"

                Dim genero As New clnGeneros
                tabela = genero.Pesquisar("idgenero", "<>", "0", "System.Integer")

                Exit Select

            Case "TBFORMULAS"

                Dim formulas As New clnFormulas
                tabela = formulas.Pesquisar("idformula", "<>", "0", "System.Integer")

                Exit Select

            Case "TBTRIBICMS"

                Dim tribsicms As New clnTribicms
                tabela = tribsicms.Pesquisar("idtribicms", "<>", "0", "System.Integer")

                Exit Select

            Case "TBTRIBPIS"

                Dim tribpis As New clnTribpis
                tabela = tribpis.Pesquisar("idtribpis", "<>", "0", "System.Integer")

                Exit Select

            Case "TBTRIBIPI"

                Dim tribipi As New clnTribipi
                tabela = tribipi.Pesquisar("idtribipi", "<>", "0", "System.Integer")

                Exit Select

            Case "TBTRIBCOFINS"

                Dim tribcofins As New clnTribcofins
                tabela = tribcofins.Pesquisar("idtribcofins", "<>", "0", "System.Integer")

                Exit Select

            Case "TBALMOXARIFADOS"

                Dim almoxarifado As New clnAlmoxarifados
                tabela = almoxarifado.Pesquisar("idalmoxarifado", "<>", "0", "System.Integer")

                Exit Select

            Case "TBFABRICANTE"

                Dim fabricante As New clnfabricante

                tabela = fabricante.pesquisarGrid("codfabricante", "<>", "0", "System.Integer")

                Exit Select

            Case "TBFORMAEFETIVAPG"

                Dim formaefetivapg As New clnFormaefetivapg

                ' pesquisarGrid here receives only three arguments, with no type name.
                tabela = formaefetivapg.pesquisarGrid("idformaefetivapg", "<>", "0")

                Exit Select

            Case "TBCEP"

                Dim cep As New clncep

                ' The value is passed already quoted as a single space, while the type argument is
                ' "System.Integer".
                tabela = cep.pesquisarLinhas("cep", "<>", "' '", "System.Integer", 100)

                Exit Select

            Case "TBCAIXAMOVIMENTO"

                Dim caixamovimento As New clnCaixamovimento

                tabela = caixamovimento.PesquisarLinhas("idcaixamovimento", "<>", "0", "System.Integer", 100)

                Exit Select

            Case "TBUSUARIO"

                Dim usuario As New clnUsuario

                tabela = usuario.PesquisarGrid("codusuario", "<>", "0", "System.Integer")

                Exit Select

            Case Else
                sql.Append("select * from " & vNomeEsquema & Me.Tag)
                tabela = clsDados.RetornarDataSet(sql.ToString)
                Exit Select

        End Select

        ' The combo is cleared first so that column names from an earlier load are not kept
        ' alongside the new ones.
        cmbCampo.Items.Clear()
        cmbCampo.Text = ""
        zebraDataGrid(Dgv1C)
        ' With AutoGenerateColumns on, the grid creates one column per DataTable column. Only
        ' Tables(0) is shown, even if the DataSet holds more tables.
        Dgv1C.AutoGenerateColumns = True
        Dgv1C.DataSource = tabela.Tables(0)

        Dim i As Integer
        '
        ' Carrega os itens do comboboxes.
        '
        For i = 0 To tabela.Tables(0).Columns.Count - 1

            Select Case UCase(Me.Tag)

                Case "TBCODSERV"

                    ' For TBCODSERV, the two average columns are skipped. The names are uppercased
                    ' before comparing, so the returned case does not matter.
                    If tabela.Tables(0).Columns(i).ColumnName.ToString.ToUpper <> "VALORMEDIOSOLUCAO" And tabela.Tables(0).Columns(i).ColumnName.ToString.ToUpper <> "TEMPOMEDIOSOLUCAO" Then
                        cmbCampo.Items.Add(tabela.Tables(0).Columns(i).ColumnName.ToString)
                    End If

                Case Else
                    cmbCampo.Items.Add(tabela.Tables(0).Columns(i).ColumnName.ToString)

            End Select

        Next

        PersonalizaGrid()
        Me.Cursor = Cursors.Default
        Me.Text = "Pesquisa"

        ' "Contenha" is set as the default comparison mode for every table.
        cmbParam.Text = "Contenha"

        Select Case UCase(Me.Tag)

            Case "TBCODCONTABIL"
                cmbCampo.Text = "descricao"
                Exit Select
            Case "TBAVISODEBAIXA"
                cmbCampo.Text = "idcodbaixa"
            Case "TBFORMULARIOS"
                cmbCampo.Text = "descricaoform"
            Case "TBLOTES"
                cmbCampo.Text = "numerolote"
            Case "TBTIPOEQUIPAMENTO"
                cmbCampo.Text = "descricao"
            Case "TBCLIENTECONTRATOS"
                cmbCampo.Text = "codcliente"
            Case "TBCORES"
                cmbCampo.Text = "descricao"
            Case "TBHORARIOS"
                cmbCampo.Text = "horario"
            Case "TBCLIENTES"
                cmbCampo.Text = "nomerazao"
            Case "TBSUBGRUPOPRODUTO"
                cmbCampo.Text = "Descricao"
            Case "TBMARCAMODELO"
                cmbCampo.Text = "Descricao"
            ' No default column is set for TBTEXTOS, so cmbCampo stays empty.
            Case "TBTEXTOS"

            Case "TBORCAMENTOS"
                cmbCampo.Text = "cliente"
            Case "TBCLIENTEORCA"
                cmbCampo.Text = "nomerazao"
            Case "TBOSPESQCLIENTE"
                cmbCampo.Text = "nomerazao"
            Case "TBPRODUTOS"
                cmbCampo.Text = "descricao"
            Case "TBOS"
                cmbCampo.Text = "Nome"
            ' This Case label is "TBCHAMADO", not the "TBCHAMADOS" Tag used in the first Select.
            Case "TBCHAMADO"
                cmbCampo.Text = "nomerazao"

            Case "TBORCAMENTOSERV"
                cmbCampo.Text = "Nome"

            Case "TBOSCHK"
                cmbCampo.Text = "Nome"

            Case "TBCFOP"
                cmbCampo.Text = "descricao"
                Exit Select
            Case "TBESTADOS"
                cmbCampo.Text = "descricao"
                Exit Select
            Case "TBTIPI"
                cmbCampo.Text = "descricao"
                Exit Select
            Case "TBPAISES"
                cmbCampo.Text = "descricao"
                Exit Select
            Case "TBGENEROS"
                cmbCampo.Text = "descricao"
                Exit Select
            Case "TBFORMULAS"
                cmbCampo.Text = "descricao"
                Exit Select
            Case "TBTRIBICMS"
                cmbCampo.Text = "descricao"
                Exit Select
            Case "TBTRIBPIS"
                cmbCampo.Text = "descricao"
                Exit Select
            Case "TBTRIBIPI"
                cmbCampo.Text = "descricao"
                Exit Select
            Case "TBTRIBCOFINS"
                cmbCampo.Text = "descricao"
                Exit Select
            Case "TBALMOXARIFADOS"
                cmbCampo.Text = "nome"
                Exit Select
            Case "TBFORMAEFETIVAPG"
                cmbCampo.Text = "descricao"
                Exit Select
            Case "TBCEP"
                cmbCampo.Text = "descricao"
                Exit Select
            ' "DEFEITO" corresponds to the lowercase alias defeito from the TBCODSERV query.
            Case "TBCODSERV"
                cmbCampo.Text = "DEFEITO"
                Exit Select
            Case "TBETIQUETAS"
                cmbCampo.Text = "descricao"
                Exit Select
            Case "TBCLIENTECONTRATOITENSOS"
                cmbCampo.Text = "tipoequipamento"
                Exit Select
            Case "TBMOTIVOSNAPROV"
                cmbCampo.Text = "descricao"
                Exit Select
            Case "TBSTATUS"
                cmbCampo.Text = "descricao"
                Exit Select
            Case "TBITENSCHK"
                cmbCampo.Text = "codtipoequipamento"
                Exit Select
            Case "TBITENSENCONTRADOS"
                cmbCampo.Text = "codtipoequipamento"
                Exit Select
            Case "TBVARIACOES"
                cmbCampo.Text = "descricao"
                Exit Select
            Case "TBTIPODOCUMENTO"
                cmbCampo.Text = "descricao"
                Exit Select
            Case "TBENCARGOSSERVICOS"
                cmbCampo.Text = "descricao"
                Exit Select
            ' These tables have no branch of their own in the first Select, so they load through
            ' select * and take "descricao" as their default column.
            Case "TBDEPARTAMENTO", "TBENCARGOS", "TBUNIDADES", "TBMETODOFORMPRECO", "TBRAMOATUACAO", "TBCAUSAS", "TBSOLUCOES",
                 "TBDEFEITOS", "TBCONDICOESPGTO", "TBGRUPOUSUARIOS"
                cmbCampo.Text = "descricao"
            Case "TBRELATORIOS"
                cmbCampo.Text = "ds_relatorio"
            ' "forma" is used as the default column for payment form items.
            Case "TBFORMAPGTOITENS"
                cmbCampo.Text = "forma"
        End Select
        ' Focus moves to the search box so the user can type right after loading.
        TxtBusca.Focus()

        ' The count is read from the grid after binding and stored in the form-level field qtdReg
        ' before being shown in the label.
        qtdReg = Dgv1C.RowCount

        lblTotRegistros.Text = "Total de Registros: " & qtdReg.ToString

        ' The cursor is reset again and the form repainted, so the final label and title show at
        ' once.
        Me.Cursor = Cursors.Default

        Me.Refresh()

    End Sub

End Class
