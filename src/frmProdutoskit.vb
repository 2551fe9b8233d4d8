''' <summary>
''' The kit items, opened from the product form (Montar Kit): each product of the kit with its quantity and unit
''' value; the kit's sale price is the sum of the items (clnProdutoskit).
''' </summary>
Public Class frmProdutoskit

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmProdutoskit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        ' The list leaves out the kit product itself, so a kit cannot include itself. Val turns an
        ' empty code into 0.
        EncheComboCondicao(cbocodprodutoitem, "tbprodutos", "descricao", 0, 1, "codproduto", "<>", CInt(Val(txtCodigo.Text)))
        atualizaGrid()
    End Sub

    Private Sub atualizaGrid()
        ' Reads every item of this kit and sums quantity times unit value: 2 x 10,00 plus 1 x 5,50
        ' totals 25,50.
        Dim ds As DataSet = New clnProdutoskit().Pesquisar("a.codproduto", "=", CInt(Val(txtCodigo.Text)).ToString, "System.Integer")
        Dim vTotal As Decimal = 0
        For Each vLinha As DataRow In ds.Tables(0).Rows
            vTotal += vLinha("qtd") * vLinha("valorunitario")
        Next
        dgvitens.DataSource = ds.Tables(0)
        ' The id and kit code columns are hidden, and the description is moved right after the
        ' item code.
        dgvitens.Columns("idprodutokit").Visible = False
        dgvitens.Columns("codproduto").Visible = False
        dgvitens.Columns("codprodutoitem").HeaderText = "Código"
        dgvitens.Columns("descricao").HeaderText = "Descrição"
        dgvitens.Columns("descricao").DisplayIndex = dgvitens.Columns("codprodutoitem").DisplayIndex + 1
        dgvitens.Columns("qtd").HeaderText = "Qtd."
        dgvitens.Columns("valorunitario").HeaderText = "Unitário"
        lblTotal.Text = FormatNumber(vTotal, 2)
        ' The edit fields are reset after each reload, to one unit at zero value, so the next save
        ' starts from a new item.
        limpaItem()
    End Sub

    Private Sub limpaItem()
        lblidprodutokit.Text = ""
        lblcodprodutoitem.Text = ""
        cbocodprodutoitem.Text = ""
        mskqtd.Text = "1"
        mskvalorunitario.Text = "0,00"
    End Sub

    ''' <summary>The product chosen comes in at its sale price, which can be changed for the kit.</summary>
    Private Sub cbocodprodutoitem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocodprodutoitem.SelectedIndexChanged
        ' The label is cleared first, so a failed lookup leaves no code and btnadd_Click rejects
        ' the item.
        lblcodprodutoitem.Text = ""
        If cbocodprodutoitem.Text.Trim = "" Then Exit Sub
        If BuscaCodigoLabel(lblcodprodutoitem, "tbprodutos", "descricao", cbocodprodutoitem.Text, "codproduto") Then
            Dim vProduto As New clnprodutos
            vProduto.buscarPrecos(CInt(lblcodprodutoitem.Text))
            mskvalorunitario.Text = FormatNumber(vProduto.precodevenda, 2)
        End If
    End Sub

    Private Sub dgvitens_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvitens.CellClick
        ' Header clicks (RowIndex -1) are ignored; a row click loads its item into the edit
        ' fields.
        If e.RowIndex < 0 Then Exit Sub
        Dim vLinha As DataGridViewRow = dgvitens.Rows(e.RowIndex)
        cbocodprodutoitem.Text = vLinha.Cells("descricao").Value.ToString
        lblidprodutokit.Text = vLinha.Cells("idprodutokit").Value.ToString
        lblcodprodutoitem.Text = vLinha.Cells("codprodutoitem").Value.ToString
        mskqtd.Text = FormatNumber(vLinha.Cells("qtd").Value, 2)
        mskvalorunitario.Text = FormatNumber(vLinha.Cells("valorunitario").Value, 2)
    End Sub

    ''' <summary>Saves the item: a product already in the kit is changed, not repeated.</summary>
    Private Sub btnadd_Click(sender As Object, e As EventArgs) Handles btnadd.Click
        If IsNumeric(txtCodigo.Text) = False Then Exit Sub
        ' CDec runs only when the quantity text is numeric, because OrElse stops at an earlier
        ' true. Zero or negative quantities are rejected.
        If IsNumeric(lblcodprodutoitem.Text) = False Or IsNumeric(mskqtd.Text) = False OrElse CDec(mskqtd.Text) <= 0 Then
            MsgBox("Informe o produto e a quantidade", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim vItem As New clnProdutoskit
        ' The search goes by kit and item code, not by lblidprodutokit. Choosing a product already
        ' listed therefore edits its row even if no row was clicked.
        vItem.BuscarItem(txtCodigo.Text, lblcodprodutoitem.Text)
        vItem.codproduto = CInt(txtCodigo.Text)
        vItem.codprodutoitem = CInt(lblcodprodutoitem.Text)
        vItem.qtd = CDec(mskqtd.Text)
        vItem.valorunitario = If(IsNumeric(mskvalorunitario.Text), CDec(mskvalorunitario.Text), 0)
        If vItem.NumRegistros > 0 Then
            vItem.Editar()
        Else
            vItem.Gravar()
        End If
        atualizaGrid()
        ' The kit's price, as clnProdutoskit stored it, goes back to the product form, so that Alterar keeps it.
        If TypeOf Owner Is frmProdutos Then CType(Owner, frmProdutos).mskPrecoDeVenda.Text = lblTotal.Text
    End Sub

    Private Sub btnremove_Click(sender As Object, e As EventArgs) Handles btnremove.Click
        ' Only a row picked in the grid, which fills lblidprodutokit, can be removed.
        If IsNumeric(lblidprodutokit.Text) = False Then Exit Sub
        Dim vItem As New clnProdutoskit
        vItem.idprodutokit = CInt(lblidprodutokit.Text)
        vItem.codproduto = CInt(txtCodigo.Text)
        vItem.Excluir()
        atualizaGrid()
        ' The new total goes back to the owner's price field, as it does after adding.
        If TypeOf Owner Is frmProdutos Then CType(Owner, frmProdutos).mskPrecoDeVenda.Text = lblTotal.Text
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
