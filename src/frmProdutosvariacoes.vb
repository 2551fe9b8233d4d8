''' <summary>
''' The product's variation grid, opened from the product form (Montar Grade): a row for each item of the row variation
''' with one of the column variation (e.g. colour x size), with barcode, reference, stock, cost and price.
''' The product's stock becomes the sum of the rows.
''' </summary>
Public Class frmProdutosvariacoes

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The product code is read from txtCodigo, and Val turns non-numeric text into 0. The
    ''' product's row and column variation ids decide which items fill each combo, and the grid is
    ''' loaded only after both combos are bound.
    ''' </summary>
    Private Sub frmProdutosvariacoes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        Dim vProduto As New clnprodutos
        vProduto.codproduto = CInt(Val(txtCodigo.Text))
        vProduto.buscar()
        EncheItens(cboidvariacaoitemlinha, vProduto.idvariacaolinha)
        EncheItens(cboidvariacaoitemcoluna, vProduto.idvariacaocoluna)
        atualizaGrid()
    End Sub

    ''' <summary>
    ''' Binds the combo to the items of one variation. The description is what the user sees, and
    ''' idvariacaoitem is the SelectedValue that btnadd_Click saves and dgvitens_CellClick sets
    ''' back.
    ''' </summary>
    Private Sub EncheItens(pCombo As ComboBox, pIdVariacao As Integer)
        pCombo.DataSource = New clnVariacoesitens().Pesquisar("idvariacao", "=", pIdVariacao.ToString, "System.Integer").Tables(0)
        pCombo.DisplayMember = "descricao"
        pCombo.ValueMember = "idvariacaoitem"
    End Sub

    ''' <summary>
    ''' Reloads the product's rows, hides the id columns and names the headers, taking the row and
    ''' column headers from the label texts. It then clears the edit fields, and the emptied
    ''' lblidprodutovariacao makes the next save a new row instead of an edit.
    ''' </summary>
    Private Sub atualizaGrid()
        dgvitens.DataSource = New clnProdutosvariacoes().PesquisarGrid("idproduto", "=", CInt(Val(txtCodigo.Text)).ToString, "System.Integer").Tables(0)
        For Each vColuna As String In {"idprodutovariacao", "idproduto", "idvariacaoitemlinha", "idvariacaoitemcoluna", "tlinha", "tcoluna"}
            dgvitens.Columns(vColuna).Visible = False
        Next
        dgvitens.Columns("linha").HeaderText = Label16.Text
        dgvitens.Columns("coluna").HeaderText = Label41.Text
        dgvitens.Columns("codigodebarras").HeaderText = "Código de Barras"
        dgvitens.Columns("referencia").HeaderText = "Referência"
        dgvitens.Columns("estoqueatualitem").HeaderText = "Qtd."
        dgvitens.Columns("valorcustoitem").HeaderText = "Custo"
        dgvitens.Columns("valorunitarioitem").HeaderText = "Unitário"
        lblidprodutovariacao.Text = ""
        txtcodigodebarras.Text = ""
        txtreferencia.Text = ""
        mskestoqueatualitem.Text = "0"
        mskvalorcustoitem.Text = "0,00"
        mskvalorunitarioitem.Text = "0,00"
    End Sub

    Private Sub dgvitens_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvitens.CellClick
        ' A click on the header row gives RowIndex -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        Dim vLinha As DataGridViewRow = dgvitens.Rows(e.RowIndex)
        ' Keeping the row id in lblidprodutovariacao makes btnadd edit this row instead of adding
        ' one, and lets btnremove delete it.
        lblidprodutovariacao.Text = vLinha.Cells("idprodutovariacao").Value.ToString
        ' The grid's item ids are matched against the idvariacaoitem values the combos were bound
        ' with.
        cboidvariacaoitemlinha.SelectedValue = vLinha.Cells("idvariacaoitemlinha").Value
        cboidvariacaoitemcoluna.SelectedValue = vLinha.Cells("idvariacaoitemcoluna").Value
        txtcodigodebarras.Text = vLinha.Cells("codigodebarras").Value.ToString
        txtreferencia.Text = vLinha.Cells("referencia").Value.ToString
        mskestoqueatualitem.Text = FormatNumber(vLinha.Cells("estoqueatualitem").Value, 2)
        mskvalorcustoitem.Text = FormatNumber(vLinha.Cells("valorcustoitem").Value, 2)
        mskvalorunitarioitem.Text = FormatNumber(vLinha.Cells("valorunitarioitem").Value, 2)
    End Sub

    ''' <summary>Saves the row chosen in the grid or, with none chosen, a new row (only one for each row x column).</summary>
    Private Sub btnadd_Click(sender As Object, e As EventArgs) Handles btnadd.Click
        If IsNumeric(txtCodigo.Text) = False Then Exit Sub
        ' An empty item list leaves SelectedValue as Nothing, so a variation with no items stops
        ' the save here.
        If cboidvariacaoitemlinha.SelectedValue Is Nothing Or cboidvariacaoitemcoluna.SelectedValue Is Nothing Then
            MsgBox("Informe os itens da linha e da coluna", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim vItem As New clnProdutosvariacoes
        vItem.idproduto = CInt(txtCodigo.Text)
        vItem.idvariacaoitemlinha = CInt(cboidvariacaoitemlinha.SelectedValue)
        vItem.idvariacaoitemcoluna = CInt(cboidvariacaoitemcoluna.SelectedValue)
        vItem.codigodebarras = txtcodigodebarras.Text.Trim
        vItem.referencia = txtreferencia.Text.Trim
        ' Quantity, cost and price are saved as 0 when their text is not numeric.
        vItem.estoqueatualitem = If(IsNumeric(mskestoqueatualitem.Text), CDec(mskestoqueatualitem.Text), 0)
        vItem.valorcustoitem = If(IsNumeric(mskvalorcustoitem.Text), CDec(mskvalorcustoitem.Text), 0)
        vItem.valorunitarioitem = If(IsNumeric(mskvalorunitarioitem.Text), CDec(mskvalorunitarioitem.Text), 0)
        ' With no grid row chosen this is a new row, and every grid row is checked for the same
        ' row and column item ids. For example, if row item 4 with column item 7 is already
        ' listed, the save stops with a message. The duplicate check runs only for new rows.
        If IsNumeric(lblidprodutovariacao.Text) = False Then
            For Each vLinha As DataGridViewRow In dgvitens.Rows
                If vLinha.Cells("idvariacaoitemlinha").Value = vItem.idvariacaoitemlinha And vLinha.Cells("idvariacaoitemcoluna").Value = vItem.idvariacaoitemcoluna Then
                    MsgBox("Essa linha e coluna já estão na grade", MsgBoxStyle.Exclamation, Me.Text)
                    Exit Sub
                End If
            Next
            vItem.Gravar()
        Else
            ' The chosen row is updated through its id, taking the current combo values as its row
            ' and column.
            vItem.idprodutovariacao = CInt(lblidprodutovariacao.Text)
            vItem.Editar()
        End If
        atualizaGrid()
    End Sub

    Private Sub btnremove_Click(sender As Object, e As EventArgs) Handles btnremove.Click
        ' Only a row chosen in the grid can be removed.
        If IsNumeric(lblidprodutovariacao.Text) = False Then Exit Sub
        Dim vItem As New clnProdutosvariacoes
        vItem.idprodutovariacao = CInt(lblidprodutovariacao.Text)
        vItem.idproduto = CInt(txtCodigo.Text)
        vItem.Excluir()
        atualizaGrid()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
