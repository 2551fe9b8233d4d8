''' <summary>
''' Stock update (inventory): lists the products of the chosen filters (clnprodutos.filtraDadosProdutos)
''' and saves the stock typed for each. Each adjustment goes into the product register's log as a change of
''' the current stock, which the stock history shows.
''' </summary>
Public Class frmAtuEstoque

    ''' <summary>
    ''' Holds the last filtered list. The grid is bound to its first table and saving walks the same
    ''' rows, so it has no tables until Filtrar runs.
    ''' </summary>
    Private dsProdutos As New DataSet

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmAtuEstoque_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        EncheFiltro(cboCodDepartamento, "tbdepartamento", "descricao", 1)
        EncheFiltro(cboCodGrupoProduto, "tbgrupoproduto", "descricao", 1)
        EncheFiltro(cboFabricante, "tbfabricante", "nomefabricante", 1)
        EncheFiltro(cboCodMarcaModelo, "tbmarcamodelo", "descricao", 2)
        cbotipoproduto.SelectedIndex = 0
    End Sub

    Private Sub EncheFiltro(pCombo As ComboBox, pTabela As String, pOrdem As String, pColuna As Integer)
        EncheCombo(pCombo, pTabela, pOrdem, 0, pColuna)
        pCombo.Items.Insert(0, "TODOS")
        pCombo.SelectedIndex = 0
    End Sub

    Private Sub MarcaCodigo(pCombo As ComboBox, pLabel As Label, pTabela As String, pCampoDescricao As String, pCampoCodigo As String)
        pLabel.Text = ""
        If pCombo.SelectedIndex > 0 Then BuscaCodigoLabel(pLabel, pTabela, pCampoDescricao, pCombo.Text, pCampoCodigo)
    End Sub

    Private Sub cboCodDepartamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodDepartamento.SelectedIndexChanged
        MarcaCodigo(cboCodDepartamento, lblCodDepartamento, "tbdepartamento", "descricao", "coddepartamento")
    End Sub

    Private Sub cboCodGrupoProduto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodGrupoProduto.SelectedIndexChanged
        MarcaCodigo(cboCodGrupoProduto, lblCodGrupoProduto, "tbgrupoproduto", "descricao", "codgrupoproduto")
        cboCodSubGrupo.Items.Clear()
        If IsNumeric(lblCodGrupoProduto.Text) Then EncheComboCondicao(cboCodSubGrupo, "tbsubgrupoproduto", "descricao", 0, 2, "codgrupoproduto", "=", CInt(lblCodGrupoProduto.Text))
        cboCodSubGrupo.Items.Insert(0, "TODOS")
        cboCodSubGrupo.SelectedIndex = 0
    End Sub

    Private Sub cboCodSubGrupo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodSubGrupo.SelectedIndexChanged
        lblCodSubGrupo.Text = ""
        If cboCodSubGrupo.SelectedIndex <= 0 Then Exit Sub
        Dim vSubgrupo As New clnsubgrupoproduto
        ' The subgroup is looked up by description within the chosen group. A real subgroup can
        ' only be selected when the group label is numeric, so the CInt here has a code to read.
        vSubgrupo.buscarPorCampo2("descricao", cboCodSubGrupo.Text, CInt(lblCodGrupoProduto.Text))
        If vSubgrupo.numregistros > 0 Then lblCodSubGrupo.Text = vSubgrupo.codsubgrupoproduto.ToString
    End Sub

    Private Sub cboFabricante_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFabricante.SelectedIndexChanged
        MarcaCodigo(cboFabricante, lblCodFabricante, "tbfabricante", "nomefabricante", "codfabricante")
    End Sub

    Private Sub cboCodMarcaModelo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodMarcaModelo.SelectedIndexChanged
        MarcaCodigo(cboCodMarcaModelo, lblCodMarcaModelo, "tbmarcamodelo", "descricao", "codmarcamodelo")
    End Sub

    ''' <summary>Lists the products; the Estoque column is the only one typed in, and estoqueanterior keeps the value read.</summary>
    Private Sub btnFiltrar_Click(sender As Object, e As EventArgs) Handles btnFiltrar.Click
        ' Math.Max turns a -1 (no type selected) into 0.
        dsProdutos = New clnprodutos().filtraDadosProdutos(cboCodDepartamento, lblCodDepartamento, cboCodGrupoProduto, lblCodGrupoProduto,
                                                           cboCodSubGrupo, lblCodSubGrupo, cboFabricante, lblCodFabricante,
                                                           cboCodMarcaModelo, lblCodMarcaModelo, Math.Max(cbotipoproduto.SelectedIndex, 0))
        Dim vTabela As DataTable = dsProdutos.Tables(0)
        vTabela.Columns.Add("estoqueanterior", GetType(Decimal))
        For Each vLinha As DataRow In vTabela.Rows
            ' Null stock becomes 0 before it is copied, so the grid and estoqueanterior both start
            ' from a number, and an untouched row compares equal when saving.
            If IsDBNull(vLinha("qtdestoqueatual")) Then vLinha("qtdestoqueatual") = 0
            vLinha("estoqueanterior") = vLinha("qtdestoqueatual")
        Next
        dgvProdutos.DataSource = vTabela
        For Each vColuna As DataGridViewColumn In dgvProdutos.Columns
            ' Only qtdestoqueatual can be edited, and only code, description and stock are shown;
            ' idprodutovariacao and estoqueanterior stay hidden in the bound table for saving.
            vColuna.ReadOnly = vColuna.Name <> "qtdestoqueatual"
            vColuna.Visible = vColuna.Name = "codproduto" Or vColuna.Name = "descricao" Or vColuna.Name = "qtdestoqueatual"
        Next
        dgvProdutos.Columns("codproduto").HeaderText = "Código"
        dgvProdutos.Columns("descricao").HeaderText = "Descrição"
        dgvProdutos.Columns("descricao").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dgvProdutos.Columns("qtdestoqueatual").HeaderText = "Estoque"
        dgvProdutos.Columns("qtdestoqueatual").DefaultCellStyle.Format = "N2"
    End Sub

    ''' <summary>Saves the stock of the products (or of the variation grid's lines) whose quantity was changed.</summary>
    Private Sub btnAtualizar_Click(sender As Object, e As EventArgs) Handles btnAtualizar.Click
        If PodeAlterar(Me.Name) = False Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' Nothing is saved before the first Filtrar.
        If dsProdutos.Tables.Count = 0 Then Exit Sub
        ' EndEdit commits the cell still being typed in; without it, the last quantity changed
        ' would not yet be in its DataRow.
        dgvProdutos.EndEdit()
        Dim vAtualizados As Integer = 0
        For Each vLinha As DataRow In dsProdutos.Tables(0).Rows
            ' A row is saved only when its quantity differs from estoqueanterior. For example,
            ' read 10 and typed 12 is saved, but typed back to 10 is skipped; a cleared (null)
            ' cell is also skipped.
            If IsDBNull(vLinha("qtdestoqueatual")) OrElse vLinha("qtdestoqueatual") = vLinha("estoqueanterior") Then Continue For
            ' A positive idprodutovariacao marks a variation line, saved on the variation item;
            ' Val of an empty id gives 0, so other rows update the product's own stock.
            If Val(vLinha("idprodutovariacao").ToString) > 0 Then
                Dim vItem As New clnProdutosvariacoes
                vItem.idprodutovariacao = CInt(vLinha("idprodutovariacao"))
                vItem.idproduto = CInt(vLinha("codproduto"))
                vItem.estoqueatualitem = CDec(vLinha("qtdestoqueatual"))
                vItem.EditarEstoque()
            Else
                Dim vProduto As New clnprodutos
                vProduto.atualizaEstoque(CInt(vLinha("codproduto")), CDec(vLinha("qtdestoqueatual")))
            End If
            ' The log gets one field pair, before and after, each with two decimals. It is
            ' recorded under frmProdutos and tbprodutos, so the adjustment appears in the product
            ' register's log.
            Dim vAntes(0, 1) As String
            Dim vDepois(0, 1) As String
            vAntes(0, 0) = "QtdEstoqueAtual" : vAntes(0, 1) = FormatNumber(vLinha("estoqueanterior"), 2)
            vDepois(0, 0) = "QtdEstoqueAtual" : vDepois(0, 1) = FormatNumber(vLinha("qtdestoqueatual"), 2)
            gravaLog(vUsuario, vOperador, "frmProdutos", Me.Text, OpLogAcao.alterar, "Atualização de estoque", vLinha("codproduto"), vAntes, vDepois, "tbprodutos")
            ' Moving estoqueanterior to the saved value keeps a second press of Atualizar from
            ' saving and logging the same row again.
            vLinha("estoqueanterior") = vLinha("qtdestoqueatual")
            vAtualizados += 1
        Next
        ' The message counts only the rows that were saved and logged, not the rows listed.
        MsgBox("Estoque de " & vAtualizados & " produto(s) atualizado", MsgBoxStyle.Information, Me.Text)
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
