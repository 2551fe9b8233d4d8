Imports System.Data.OleDb
Imports System
Imports Npgsql
Imports System.Text

Partial Public Class clnprodutos

    ''' <summary>
    ''' Lists products for the search grid, with their unit, group, subgroup, manufacturer and model
    ''' names. The schema is written as cat. rather than taken from vNomeEsquema.
    ''' </summary>
    Public Function pesquisarGrid(ByVal campo As String, ByVal parametro As String, ByVal valor As String, tipo As String, pStatusProduto As String) As DataSet

        Dim sql As StringBuilder
        Dim cln As clsDados
        Dim ds As DataSet

        sql = New StringBuilder
        sql.Append("SELECT ")
        sql.Append("  tbprodutos.codproduto, ")
        sql.Append("  tbprodutos.descricao, ")
        sql.Append("  tbprodutos.descricaoamp, ")
        sql.Append("  tbprodutos.descricaored, ")
        sql.Append("  tbprodutos.codigodebarras, ")
        sql.Append("  tbprodutos.localizacaoestoque, ")
        sql.Append("  tbprodutos.qtdestoqueatual, ")
        sql.Append("  tbprodutos.produtoequivalente, ")
        sql.Append("  tbprodutos.undvenda,")
        sql.Append("  und.sigla as unidadev, ")
        sql.Append("  tbunidades.sigla as unidadec, ")
        sql.Append("  tbgrupoproduto.descricao AS grupo, ")
        sql.Append("  tbsubgrupoproduto.descricao AS subgrupo, ")
        sql.Append("  tbprodutos.controlaritensunitarios,")
        sql.Append("  tbprodutos.statusproduto, ")
        sql.Append("  tbprodutos.precopromocional, ")
        sql.Append("  tbprodutos.precodevenda, ")
        sql.Append("  tbprodutos.precocusto, ")
        sql.Append("  tbfabricante.nomefabricante, ")
        sql.Append("  tbprodutos.pesoliquido, ")
        sql.Append("  tbprodutos.pesoporbalanca, ")
        sql.Append("  tbprodutos.foto01, tbprodutos.foto02, tbprodutos.foto03, tbprodutos.foto04, tbprodutos.foto05, ")
        sql.Append("  tbmarcamodelo.descricao AS modelo, ")
        sql.Append("  tbprodutos.codfabricante, ")
        sql.Append("  tbprodutos.codprodfabricante, ")
        sql.Append("  tbprodutos.ncm, ")
        sql.Append("  tbprodutos.qtdestoqueminimo ")
        sql.Append("FROM ")
        sql.Append("  cat.tbprodutos ")
        ' tbunidades is joined twice: under alias und for the sale unit (unidadev) and unaliased
        ' for the purchase unit (unidadec). All joins are left joins, so a product with no group,
        ' unit or manufacturer still appears, with nulls in those columns.
        sql.Append("  left join cat.tbunidades AS und on tbprodutos.undvenda = und.codunidade ")
        sql.Append("  left join cat.tbunidades        on tbprodutos.undcompra = tbunidades.codunidade ")
        sql.Append("  left join cat.tbgrupoproduto    on tbprodutos.codgrupoproduto = tbgrupoproduto.codgrupoproduto ")
        sql.Append("  left join cat.tbsubgrupoproduto on tbprodutos.codsubgrupo = tbsubgrupoproduto.codsubgrupoproduto ")
        sql.Append("  left join cat.tbfabricante      on tbprodutos.codfabricante = tbfabricante.codfabricante ")
        sql.Append("  left join cat.tbmarcamodelo     on tbprodutos.codmarcamodelo = tbmarcamodelo.codmarcamodelo ")
        ' Status "9" works as "all but 9". Any other value lists only that status, while "9" lists
        ' every product whose status is not 9. The value goes into the text between quotes rather
        ' than as a parameter.
        If pStatusProduto <> "9" Then
            sql.Append("WHERE  tbprodutos.statusproduto = '" & pStatusProduto & "' ")
        Else
            sql.Append("WHERE  tbprodutos.statusproduto <> '" & pStatusProduto & "' ")
        End If

        If campo <> "" Then
            ' The search condition is added only when both campo and valor are non-blank;
            ' otherwise the value is still passed as @p0 but never referenced. Since descricao
            ' also exists in the joined group, subgroup and model tables, campo needs the table
            ' name, as in tbprodutos.descricao.
            If campo.Trim <> "" And valor.Trim <> "" Then
                sql.Append("AND " & campo & " ")
                sql.Append(parametro & " ")
                sql.Append("@p0")
            End If
        End If

        sql.Append(" order by tbprodutos.descricao ")

        cln = New clsDados
        ds = cln.RetornarDataSet(sql.ToString(), clsDados.ValorDoLiteral(valor))

        Return ds

    End Function
    ''' <summary>
    ''' Gives the same listing as pesquisarGrid, with only the first photo. It is narrowed by the
    ''' department, group, subgroup and manufacturer chosen on the form and cut to one page.
    ''' </summary>
    Public Function pesquisarGrid2(ByVal campo As String, ByVal parametro As String, ByVal valor As String, tipo As String, pStatusProduto As String,
                                   cboCodDepartamento As ComboBox, lblCodDepartamento As Label,
                                   cboCodGrupoProduto As ComboBox, lblCodGrupoProduto As Label,
                                   cboCodSubGrupo As ComboBox, lblCodSubGrupo As Label,
                                   cboFabricante As ComboBox, lblCodFabricante As Label,
                                   pRegistrosPorPagina As Integer, pPagina As Integer) As DataSet

        Dim sql As StringBuilder
        Dim cln As clsDados
        Dim ds As DataSet
        Dim pLimit As Integer = 0
        Dim pOffset As Integer = 0
        Dim pPaginaAtual As Integer = 0

        If pPagina = 1 Then
            pPaginaAtual = 0
        End If

        ' Pages count from 1: page 3 with 20 per page gives an offset of (3 - 1) * 20 = 40.
        pPaginaAtual = pPagina - 1
        pOffset = pPaginaAtual * pRegistrosPorPagina

        sql = New StringBuilder
        sql.Append("SELECT ")
        sql.Append("  tbprodutos.codproduto, ")
        sql.Append("  tbprodutos.descricao, ")
        sql.Append("  tbprodutos.descricaoamp, ")
        sql.Append("  tbprodutos.descricaored, ")
        sql.Append("  tbprodutos.codigodebarras, ")
        sql.Append("  tbprodutos.localizacaoestoque, ")
        sql.Append("  tbprodutos.qtdestoqueatual, ")
        sql.Append("  tbprodutos.produtoequivalente, ")
        sql.Append("  tbprodutos.undvenda,")
        sql.Append("  und.sigla as unidadev, ")
        sql.Append("  tbunidades.sigla as unidadec, ")
        sql.Append("  tbgrupoproduto.descricao AS grupo, ")
        sql.Append("  tbsubgrupoproduto.descricao AS subgrupo, ")
        sql.Append("  tbprodutos.controlaritensunitarios,")
        sql.Append("  tbprodutos.statusproduto, ")
        sql.Append("  tbprodutos.precopromocional, ")
        sql.Append("  tbprodutos.precodevenda, ")
        sql.Append("  tbprodutos.precocusto, ")
        sql.Append("  tbfabricante.nomefabricante, ")
        sql.Append("  tbprodutos.pesoliquido, ")
        sql.Append("  tbprodutos.pesoporbalanca, ")
        sql.Append("  tbprodutos.foto01, ")
        sql.Append("  tbmarcamodelo.descricao AS modelo, ")
        sql.Append("  tbprodutos.codfabricante, ")
        sql.Append("  tbprodutos.codprodfabricante, ")
        sql.Append("  tbprodutos.ncm ")
        sql.Append("FROM ")
        sql.Append("  cat.tbprodutos ")
        sql.Append("  left join cat.tbunidades AS und on tbprodutos.undvenda = und.codunidade ")
        sql.Append("  left join cat.tbunidades        on tbprodutos.undcompra = tbunidades.codunidade ")
        sql.Append("  left join cat.tbgrupoproduto    on tbprodutos.codgrupoproduto = tbgrupoproduto.codgrupoproduto ")
        sql.Append("  left join cat.tbsubgrupoproduto on tbprodutos.codsubgrupo = tbsubgrupoproduto.codsubgrupoproduto ")
        sql.Append("  left join cat.tbfabricante      on tbprodutos.codfabricante = tbfabricante.codfabricante ")
        sql.Append("  left join cat.tbmarcamodelo     on tbprodutos.codmarcamodelo = tbmarcamodelo.codmarcamodelo ")
        If pStatusProduto <> "9" Then
            sql.Append("WHERE  tbprodutos.statusproduto = '" & pStatusProduto & "' ")
        Else
            sql.Append("WHERE  tbprodutos.statusproduto <> '9' ")
        End If

        If campo <> "" Then
            If campo.Trim <> "" And valor.Trim <> "" Then
                sql.Append("AND " & campo & " ")
                sql.Append(parametro & " ")
                sql.Append("@p0")
            End If
        End If

        If cboCodDepartamento.Text <> "TODOS" Then
            If IsNumeric(lblCodDepartamento.Text) Then
                sql.Append(" and tbprodutos.coddepartamento = " & lblCodDepartamento.Text & " ")
            End If
        End If

        If cboCodGrupoProduto.Text <> "TODOS" Then
            If IsNumeric(lblCodGrupoProduto.Text) Then
                sql.Append(" and tbprodutos.codgrupoproduto = " & lblCodGrupoProduto.Text & " ")
            End If
        End If

        ' The subgroup filter also requires a non-empty label. IsNumeric("") is False, so the
        ' outcome matches the other filters.
        If cboCodSubGrupo.Text <> "TODOS" And lblCodSubGrupo.Text <> "" Then
            If IsNumeric(lblCodSubGrupo.Text) Then
                sql.Append(" and tbprodutos.codsubgrupo = " & lblCodSubGrupo.Text & " ")
            End If
        End If

        If cboFabricante.Text <> "TODOS" Then
            If IsNumeric(lblCodFabricante.Text) Then
                sql.Append(" and tbprodutos.codfabricante = " & lblCodFabricante.Text & " ")
            End If
        End If

        sql.Append(" order by tbprodutos.descricao ")
        ' Uses the MySQL "limit offset, count" form. Page 3 at 20 per page gives "limit 40, 20",
        ' which is rows 41 to 60 in description order.
        sql.Append(" limit  " & pOffset & ", " & pRegistrosPorPagina & "; ")

        cln = New clsDados
        ds = cln.RetornarDataSet(sql.ToString(), clsDados.ValorDoLiteral(valor))

        Return ds

    End Function

    ''' <summary>
    ''' Counts the rows that pesquisarGrid2 pages through, using the same status, search and form
    ''' filters so that the total and the pages agree. Any change to the filters there has to be
    ''' repeated here.
    ''' </summary>
    Public Function pesquisarGrid2NumRegistros(ByVal campo As String, ByVal parametro As String, ByVal valor As String, tipo As String, pStatusProduto As String,
                                   cboCodDepartamento As ComboBox, lblCodDepartamento As Label,
                                   cboCodGrupoProduto As ComboBox, lblCodGrupoProduto As Label,
                                   cboCodSubGrupo As ComboBox, lblCodSubGrupo As Label,
                                   cboFabricante As ComboBox, lblCodFabricante As Label,
                                   pRegistrosPorPagina As Integer, pPagina As Integer) As Integer

        Dim sql As StringBuilder
        Dim cln As clsDados
        Dim ds As DataSet
        Dim qtdregistros As Integer = 0

        sql = New StringBuilder
        sql.Append("SELECT ")
        ' The joins are kept so that a campo naming a joined table, such as
        ' tbgrupoproduto.descricao, still works in the count.
        sql.Append("  count(tbprodutos.codproduto) as qtdregistros ")
        sql.Append("FROM ")
        sql.Append("  cat.tbprodutos ")
        sql.Append("  left join cat.tbunidades AS und on tbprodutos.undvenda = und.codunidade ")
        sql.Append("  left join cat.tbunidades        on tbprodutos.undcompra = tbunidades.codunidade ")
        sql.Append("  left join cat.tbgrupoproduto    on tbprodutos.codgrupoproduto = tbgrupoproduto.codgrupoproduto ")
        sql.Append("  left join cat.tbsubgrupoproduto on tbprodutos.codsubgrupo = tbsubgrupoproduto.codsubgrupoproduto ")
        sql.Append("  left join cat.tbfabricante      on tbprodutos.codfabricante = tbfabricante.codfabricante ")
        sql.Append("  left join cat.tbmarcamodelo     on tbprodutos.codmarcamodelo = tbmarcamodelo.codmarcamodelo ")
        If pStatusProduto <> "9" Then
            sql.Append("WHERE  tbprodutos.statusproduto = '" & pStatusProduto & "' ")
        Else
            sql.Append("WHERE  tbprodutos.statusproduto <> '9' ")
        End If

        If campo <> "" Then
            If campo.Trim <> "" And valor.Trim <> "" Then
                sql.Append("AND " & campo & " ")
                sql.Append(parametro & " ")
                sql.Append("@p0")
            End If
        End If

        If cboCodDepartamento.Text <> "TODOS" Then
            If IsNumeric(lblCodDepartamento.Text) Then
                sql.Append(" and tbprodutos.coddepartamento = " & lblCodDepartamento.Text & " ")
            End If
        End If

        If cboCodGrupoProduto.Text <> "TODOS" Then
            If IsNumeric(lblCodGrupoProduto.Text) Then
                sql.Append(" and tbprodutos.codgrupoproduto = " & lblCodGrupoProduto.Text & " ")
            End If
        End If

        If cboCodSubGrupo.Text <> "TODOS" And lblCodSubGrupo.Text <> "" Then
            If IsNumeric(lblCodSubGrupo.Text) Then
                sql.Append(" and tbprodutos.codsubgrupo = " & lblCodSubGrupo.Text & " ")
            End If
        End If

        If cboFabricante.Text <> "TODOS" Then
            If IsNumeric(lblCodFabricante.Text) Then
                sql.Append(" and tbprodutos.codfabricante = " & lblCodFabricante.Text & " ")
            End If
        End If

        sql.Append(" order by tbprodutos.descricao ")

        cln = New clsDados
        ds = cln.RetornarDataSet(sql.ToString(), clsDados.ValorDoLiteral(valor))

        ' A count query returns a single row, with 0 when nothing matches. CInt converts it for
        ' the Integer result.
        If ds.Tables(0).Rows.Count > 0 Then
            qtdregistros = CInt(ds.Tables(0).Rows(0).Item(0))
        End If

        Return qtdregistros

    End Function

    ''' <summary>
    ''' Runs the grid search through the stored procedure cat.sp_pesquisargrid. Arguments are passed
    ''' by position in the order shown: the form texts as quoted strings, and the page size and page
    ''' number as numbers.
    ''' </summary>
    Public Function pesquisargridSP(ByVal campo As String, ByVal parametro As String, ByVal valor As String, tipo As String, pStatusProduto As String,
                                   cboCodDepartamento As ComboBox, lblCodDepartamento As Label,
                                   cboCodGrupoProduto As ComboBox, lblCodGrupoProduto As Label,
                                   cboCodSubGrupo As ComboBox, lblCodSubGrupo As Label,
                                   cboFabricante As ComboBox, lblCodFabricante As Label,
                                   pRegistrosPorPagina As Integer, pPagina As Integer) As DataSet

        Dim ds As DataSet
        Dim cln As clsDados

        ' Only valor goes through TratarTexto before being placed between quotes; the other texts
        ' are embedded as they are.
        valor = TratarTexto(valor)
        cln = New clsDados
        ds = cln.RetornarDataSet("CALL cat.sp_pesquisargrid('" & campo & "', '" & parametro & "', '" & valor & "', '" & pStatusProduto & "', '" &
               cboCodDepartamento.Text & "', '" & lblCodDepartamento.Text & "', '" & cboCodGrupoProduto.Text & "', '" & lblCodGrupoProduto.Text & "', '" & cboCodSubGrupo.Text & "', '" & lblCodSubGrupo.Text & "', '" & cboFabricante.Text & "', '" & lblCodFabricante.Text & "', " & pRegistrosPorPagina & ", " & pPagina & "); ")

        Return ds

    End Function

    ''' <summary>
    ''' The columns carry readable titles as aliases. There is no status filter, and at most the
    ''' first 200 products in description order are returned.
    ''' </summary>
    Public Function pesquisarGrid3(ByVal campo As String, ByVal parametro As String, ByVal valor As String, tipo As String) As DataSet

        Dim sql As StringBuilder
        Dim cln As clsDados
        Dim ds As DataSet

        sql = New StringBuilder
        sql.Append("SELECT ")
        sql.Append("  tbprodutos.codproduto as 'Cod. Produto', ")
        sql.Append("  tbprodutos.descricao as 'Descricao', ")
        sql.Append("  tbprodutos.descricaoamp as 'Descricao Ampliada', ")
        sql.Append("  tbprodutos.descricaored as 'Descricao Reduzida', ")
        sql.Append("  tbprodutos.codigodebarras as 'Codigo de Barras', ")
        sql.Append("  tbprodutos.codprodfabricante as 'Cod.Prod.Fabricante', ")
        sql.Append("  tbprodutos.qtdestoqueatual as 'Estoque Atual', ")
        sql.Append("  und.sigla as 'Und.Venda', ")
        sql.Append("  tbunidades.sigla as 'Und.Compra', ")
        sql.Append("  tbprodutos.produtoequivalente as 'Equivalente', ")
        sql.Append("  tbgrupoproduto.descricao AS 'Grupo', ")
        sql.Append("  tbsubgrupoproduto.descricao AS 'Sub Grupo', ")
        sql.Append("  tbprodutos.controlaritensunitarios as 'Controlar Itens Unitarios',")
        sql.Append("  tbprodutos.statusproduto as 'Status', ")
        sql.Append("  tbprodutos.precopromocional as 'Preco Promocional', ")
        sql.Append("  tbprodutos.precodevenda as 'Preco de Venda', ")
        sql.Append("  tbfabricante.nomefabricante as 'Fabricante', ")
        sql.Append("  tbprodutos.pesoliquido as 'Peso Liquido', ")
        sql.Append("  tbprodutos.pesoporbalanca as 'Peso por Balanca', ")
        sql.Append("  tbmarcamodelo.descricao AS 'Modelo' ")
        sql.Append("FROM ")
        sql.Append("  cat.tbprodutos ")
        sql.Append("  left join cat.tbunidades AS und on tbprodutos.undvenda = und.codunidade ")
        sql.Append("  left join cat.tbunidades        on tbprodutos.undcompra = tbunidades.codunidade ")
        sql.Append("  left join cat.tbgrupoproduto    on tbprodutos.codgrupoproduto = tbgrupoproduto.codgrupoproduto ")
        sql.Append("  left join cat.tbsubgrupoproduto on tbprodutos.codsubgrupo = tbsubgrupoproduto.codsubgrupoproduto ")
        sql.Append("  left join cat.tbfabricante      on tbprodutos.codfabricante = tbfabricante.codfabricante ")
        sql.Append("  left join cat.tbmarcamodelo     on tbprodutos.codmarcamodelo = tbmarcamodelo.codmarcamodelo ")
        ' The condition here is not optional, so campo and parametro must always be supplied.
        sql.Append("WHERE " & campo & " ")
        sql.Append(parametro & " ")
        sql.Append("@p0")
        sql.Append(" order by tbprodutos.descricao limit 200")

        cln = New clsDados
        ds = cln.RetornarDataSet(sql.ToString(), clsDados.ValorDoLiteral(valor))

        Return ds

    End Function

    ''' <summary>
    ''' Shows each product's price under each payment condition. tbprodutos and tbcondicoespgto are
    ''' listed without a join, so every matching product is paired with every condition marked
    ''' imprimir whose aplicavela is not '3'.
    ''' </summary>
    Public Function pesquisarGridPreco(ByVal campo As String, ByVal parametro As String, ByVal valor As String, tipo As String, pStatusProduto As String) As DataSet

        Dim sql As StringBuilder
        Dim cln As clsDados
        Dim ds As DataSet

        sql = New StringBuilder
        sql.Append("SELECT")
        sql.Append(" tbcondicoespgto.descricao, tbcondicoespgto.codcondicoespgto,")
        sql.Append(" tbcondicoespgto.descontopecas,")
        sql.Append(" tbprodutos.precodevenda * (tbcondicoespgto.descontopecas/100) as desconto,")
        sql.Append(" tbcondicoespgto.acrescimopecas,")
        sql.Append(" tbprodutos.precodevenda * (tbcondicoespgto.acrescimopecas/100) as acrescimo,")
        sql.Append(" tbcondicoespgto.prazomaximo,")
        sql.Append(" tbcondicoespgto.valorminimo,")
        sql.Append(" tbprodutos.precodevenda,")
        ' valor is the sale price plus the condition's surcharge percent, less its discount
        ' percent, both taken on the original price. Price 100 with acrescimopecas 5 and
        ' descontopecas 10 gives 100 + 5 - 10 = 95.
        sql.Append(" ((tbprodutos.precodevenda + tbprodutos.precodevenda * (tbcondicoespgto.acrescimopecas/100)) - tbprodutos.precodevenda * (tbcondicoespgto.descontopecas/100)) as valor,")
        sql.Append(" tbcondicoespgto.aplicavela ")
        sql.Append("FROM")
        sql.Append(" cat.tbcondicoespgto,")
        sql.Append(" cat.tbprodutos ")
        sql.Append("WHERE")
        sql.Append(" tbcondicoespgto.aplicavela != '3' AND tbcondicoespgto.imprimir ")
        ' Follows the same status rule as the grid searches: "9" means every status except 9.
        If pStatusProduto <> "9" Then
            sql.Append("AND  tbprodutos.statusproduto = '" & pStatusProduto & "' ")
        Else
            sql.Append("AND  tbprodutos.statusproduto <> '9' ")
        End If

        If campo <> "" Then
            If campo.Trim <> "" And valor.Trim <> "" Then
                sql.Append(" AND " & campo & " ")
                sql.Append(parametro & " ")
                sql.Append("@p0")
            End If
        End If

        cln = New clsDados
        ds = cln.RetornarDataSet(sql.ToString(), clsDados.ValorDoLiteral(valor))

        Return ds

    End Function

    ''' <summary>
    ''' Lists the products of one status, optionally within a range of product codes.
    ''' </summary>
    Public Function pesquisarBarrasPreco(ByVal pCodigoInicial As String, ByVal pCodigoFinal As String, pStatusProduto As String) As DataSet

        Dim sql As StringBuilder
        Dim cln As clsDados
        Dim ds As DataSet

        sql = New StringBuilder
        sql.Append("SELECT ")
        sql.Append("  tbprodutos.codproduto, ")
        sql.Append("  tbprodutos.descricao, ")
        sql.Append("  tbprodutos.descricaoamp, ")
        sql.Append("  tbprodutos.descricaored, ")
        sql.Append("  tbprodutos.codigodebarras, ")
        sql.Append("  tbprodutos.localizacaoestoque, ")
        sql.Append("  tbprodutos.qtdestoqueatual, ")
        sql.Append("  tbprodutos.produtoequivalente, ")
        sql.Append("  tbprodutos.undvenda,")
        sql.Append("  und.sigla as unidadev, ")
        sql.Append("  tbunidades.sigla as unidadec, ")
        sql.Append("  tbgrupoproduto.descricao AS grupo, ")
        sql.Append("  tbsubgrupoproduto.descricao AS subgrupo, ")
        sql.Append("  tbprodutos.controlaritensunitarios,")
        sql.Append("  tbprodutos.statusproduto, ")
        sql.Append("  tbprodutos.precopromocional, ")
        sql.Append("  tbprodutos.precodevenda, ")
        sql.Append("  tbfabricante.nomefabricante, ")
        sql.Append("  tbprodutos.pesoliquido, ")
        sql.Append("  tbprodutos.pesoporbalanca, ")
        sql.Append("  tbprodutos.foto01, ")
        sql.Append("  tbmarcamodelo.descricao AS modelo, ")
        sql.Append("  tbprodutos.codfabricante, ")
        sql.Append("  tbprodutos.codprodfabricante, ")
        sql.Append("  tbprodutos.ncm ")
        sql.Append("FROM ")
        sql.Append("  cat.tbprodutos ")
        sql.Append("  left join cat.tbunidades AS und on tbprodutos.undvenda = und.codunidade ")
        sql.Append("  left join cat.tbunidades        on tbprodutos.undcompra = tbunidades.codunidade ")
        sql.Append("  left join cat.tbgrupoproduto    on tbprodutos.codgrupoproduto = tbgrupoproduto.codgrupoproduto ")
        sql.Append("  left join cat.tbsubgrupoproduto on tbprodutos.codsubgrupo = tbsubgrupoproduto.codsubgrupoproduto ")
        sql.Append("  left join cat.tbfabricante      on tbprodutos.codfabricante = tbfabricante.codfabricante ")
        sql.Append("  left join cat.tbmarcamodelo     on tbprodutos.codmarcamodelo = tbmarcamodelo.codmarcamodelo ")
        ' The status is compared for equality only, so "9" has no special meaning here.
        sql.Append("WHERE  tbprodutos.statusproduto = '" & pStatusProduto & "' ")

        If pCodigoInicial <> "" Then

            ' The range applies only when both ends are non-blank, and it includes both ends: "10"
            ' and "20" keep codes 10 through 20. The ends go into the text as written, and no
            ' parameters are passed to RetornarDataSet.
            If pCodigoInicial.Trim <> "" And pCodigoFinal.Trim <> "" Then
                sql.Append(" AND tbprodutos.codproduto >=" & pCodigoInicial)
                sql.Append(" and tbprodutos.codproduto <=" & pCodigoFinal & " ")
            End If
        End If

        sql.Append(" order by tbprodutos.descricao ")

        cln = New clsDados
        ds = cln.RetornarDataSet(sql.ToString())

        Return ds

    End Function

    ''' <summary>
    ''' Lists products for selection, filtered by tipoproduto and by the department, group,
    ''' subgroup, manufacturer and model chosen on the form. Both branches return codproduto,
    ''' descricao, qtdestoqueatual, controlaritensunitarios and idprodutovariacao, so callers read
    ''' either result the same way.
    ''' </summary>
    Public Function filtraDadosProdutos(ByVal cboCodDepartamento As ComboBox, ByVal lblCodDepartamento As Label,
                                         ByVal cboCodGrupoProduto As ComboBox, ByVal lblCodGrupoProduto As Label,
                                         ByVal cboCodSubGrupo As ComboBox, ByVal lblCodSubGrupo As Label,
                                         ByVal cboFabricante As ComboBox, ByVal lblCodFabricante As Label,
                                         ByVal cboCodMarcaModelo As ComboBox, ByVal lblCodMarcaModelo As Label,
                                         ptipoproduto As Integer) As DataSet

        Dim ds As DataSet
        Dim cln As New clnprodutos
        Dim SQL As New StringBuilder
        Dim cln2 As clsDados

        ' Type 3 lists one row per variation, with that variation's own stock. Any other type
        ' lists one row per product, with idprodutovariacao fixed at 0.
        If ptipoproduto <> 3 Then

            ' codproduto > 0 opens a where clause that each optional filter extends with "and".
            SQL.Append("select codproduto, descricao, qtdestoqueatual, controlaritensunitarios, 0 as idprodutovariacao from cat.tbprodutos where codproduto > 0 ")

            If cboCodDepartamento.Text <> "TODOS" Then
                If IsNumeric(lblCodDepartamento.Text) Then
                    SQL.Append(" and coddepartamento = " & lblCodDepartamento.Text & " ")
                End If
            End If

            If cboCodGrupoProduto.Text <> "TODOS" Then
                If IsNumeric(lblCodGrupoProduto.Text) Then
                    SQL.Append(" and codgrupoproduto = " & lblCodGrupoProduto.Text & " ")
                End If
            End If

            If cboCodSubGrupo.Text <> "TODOS" Then
                If IsNumeric(lblCodSubGrupo.Text) Then
                    SQL.Append(" and codsubgrupo = " & lblCodSubGrupo.Text & " ")
                End If
            End If

            If cboFabricante.Text <> "TODOS" Then
                If IsNumeric(lblCodFabricante.Text) Then
                    SQL.Append(" and codfabricante = " & lblCodFabricante.Text & " ")
                End If
            End If

            If cboCodMarcaModelo.Text <> "TODOS" Then
                If IsNumeric(lblCodMarcaModelo.Text) Then
                    SQL.Append(" and codmarcamodelo = " & lblCodMarcaModelo.Text & " ")
                End If
            End If

            SQL.Append(" and tipoproduto = " & ptipoproduto.ToString & " ")
        Else
            SQL.Append("select distinct   ")
            SQL.Append(" codproduto, p.idprodutovariacao, ")
            ' Uses MySQL's IF and CONCAT. When both the line and column variations have names, the
            ' description becomes product, line, line item, column and column item, for example
            ' "Shirt Size M Color Blue". Otherwise it is the product description alone.
            SQL.Append(" IF(linha.descricao IS NOT NULL AND coluna.descricao IS NOT NULL, CONCAT(tbprodutos.descricao, ' ', linha.descricao, ' ', itemlinha.descricao, ' ', coluna.descricao, ' ',  itemcoluna.descricao), tbprodutos.descricao) AS descricao, ")
            SQL.Append(" p.estoqueatualitem as qtdestoqueatual, controlaritensunitarios from cat.tbprodutos ")
            SQL.Append("   LEFT JOIN")
            ' The left joins keep a type-3 product that has no variation rows. Such a product
            ' appears once, with a null idprodutovariacao and null stock.
            SQL.Append(" cat.tbprodutosvariacoes AS p ON tbprodutos.codproduto = p.idproduto ")
            SQL.Append("   LEFT JOIN")
            SQL.Append(" cat.tbvariacoesitens AS itemlinha ON p.idvariacaoitemlinha = itemlinha.idvariacaoitem ")
            SQL.Append("   LEFT JOIN")
            SQL.Append(" cat.tbvariacoesitens AS itemcoluna ON p.idvariacaoitemcoluna = itemcoluna.idvariacaoitem")
            SQL.Append("   LEFT JOIN")
            SQL.Append(" cat.tbvariacoes AS linha ON itemlinha.idvariacao = linha.idvariacao")
            SQL.Append("   LEFT JOIN")
            SQL.Append(" cat.tbvariacoes AS coluna ON itemcoluna.idvariacao = coluna.idvariacao")
            SQL.Append(" where codproduto > 0 ")

            If cboCodDepartamento.Text <> "TODOS" Then
                If IsNumeric(lblCodDepartamento.Text) Then
                    SQL.Append(" and coddepartamento = " & lblCodDepartamento.Text & " ")
                End If
            End If

            If cboCodGrupoProduto.Text <> "TODOS" Then
                If IsNumeric(lblCodGrupoProduto.Text) Then
                    SQL.Append(" and codgrupoproduto = " & lblCodGrupoProduto.Text & " ")
                End If
            End If

            If cboCodSubGrupo.Text <> "TODOS" Then
                If IsNumeric(lblCodSubGrupo.Text) Then
                    SQL.Append(" and codsubgrupo = " & lblCodSubGrupo.Text & " ")
                End If
            End If

            If cboFabricante.Text <> "TODOS" Then
                If IsNumeric(lblCodFabricante.Text) Then
                    SQL.Append(" and codfabricante = " & lblCodFabricante.Text & " ")
                End If
            End If

            If cboCodMarcaModelo.Text <> "TODOS" Then
                If IsNumeric(lblCodMarcaModelo.Text) Then
                    SQL.Append(" and codmarcamodelo = " & lblCodMarcaModelo.Text & " ")
                End If
            End If

            SQL.Append(" and tipoproduto = " & ptipoproduto.ToString & " ")

        End If

        cln2 = New clsDados
        ds = cln2.RetornarDataSet(SQL.ToString)

        Return ds

    End Function

    ''' <summary>
    ''' Saves the photo of order pOrdem for the current product through clnImagens and returns
    ''' whether it was saved or already stored. The record found for that order decides between
    ''' insert and update.
    ''' </summary>
    Public Function salvaimagemfoto(pOrdem As Integer, pArquivoImagem As String) As Boolean

        Dim cln As New clnImagens

        cln.Buscar("tbprodutos", mcodproduto, pOrdem, False)
        If cln.NumRegistros > 0 Then
            ' A non-blank path equal to the stored one means nothing changed, so the method
            ' returns True without writing.
            If cln.arquivoimagem.Trim = pArquivoImagem.Trim And cln.arquivoimagem.Trim <> "" Then
                Return True
            End If
        End If

        cln.entidade = "tbprodutos"
        cln.identidade = mcodproduto
        cln.ordem = pOrdem
        cln.imagempadrao = pArquivoImagem
        Try
            ' NumRegistros still reflects the Buscar above: with no record of that order it calls
            ' Gravar, otherwise Editar overwrites the record.
            If cln.NumRegistros = 0 Then
                cln.Gravar()
            Else
                cln.Editar()
            End If
        Catch ex As Exception
            ' The error is shown to the user and reported as False, which makes GravarFotos leave
            ' that foto column unchanged.
            MsgBox("Ocorreu erro ao tentar gravar foto " & pOrdem.ToString & vbCr & " " & ex.Message)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Reads back the image record of order pOrdem for the current product and returns its
    ''' imagemid. GravarFotos calls it right after salvaimagemfoto, so the id of the record just
    ''' written is what goes into tbprodutos.
    ''' </summary>
    Public Function BuscaIdFoto(pOrdem As Integer) As Integer

        Dim cln As New clnImagens
        cln.Buscar("tbprodutos", mcodproduto, pOrdem, False)

        Return cln.imagemid

    End Function

End Class
