Imports MySql.Data.MySqlClient
Imports Npgsql
Imports System.Text


Partial Public Class frmProdutos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Requires a non-blank product code that is not the &lt;AUT&gt; marker, plus numeric
    ''' replenishment time, average turnover and minimum stock. Minimum stock is an input here, so
    ''' btnCalcEM should run first. CInt turns each box into a whole number before calcPontoDePedido
    ''' sees it. When the sales-unit label is numeric and aceitaFracionamento rejects fractions for
    ''' it, the result is rounded to a whole quantity.
    ''' </summary>
    Private Sub btnCalcPontoPedido_Click(sender As System.Object, e As System.EventArgs) Handles btnCalcPontoPedido.Click
        If txtCodProduto.Text.Trim = "" Or txtCodProduto.Text.Trim = "<AUT>" Or mskPrazoReposicao.Text.Trim = "" Then Exit Sub
        If Not IsNumeric(mskPrazoReposicao.Text) Or Not IsNumeric(mskGiroMedio.Text) Or Not IsNumeric(mskQtdEstoqueMinimo.Text) Then Exit Sub
        mskPontoPedido.Text = calcPontoDePedido(CInt(mskPrazoReposicao.Text), CInt(mskGiroMedio.Text), CInt(mskQtdEstoqueMinimo.Text))
        If IsNumeric(lblUndVenda.Text) Then
            If aceitaFracionamento(lblUndVenda.Text) = False Then
                ' FormatNumber with zero decimals rounds the result for display, so a computed
                ' 12,6 is shown as 13.
                mskPontoPedido.Text = FormatNumber(mskPontoPedido.Text, 0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the reorder-point button, this one needs a numeric product code, so the &lt;AUT&gt;
    ''' marker or a blank code stops it. Minimum stock comes from replenishment time and average
    ''' turnover only. It is the first step of the chain, because both the reorder point and the
    ''' maximum read the box it fills.
    ''' </summary>
    Private Sub btnCalcEM_Click(sender As System.Object, e As System.EventArgs) Handles btnCalcEM.Click
        If IsNumeric(txtCodProduto.Text) = False Then Exit Sub
        If Not IsNumeric(mskPrazoReposicao.Text) Or Not IsNumeric(mskGiroMedio.Text) Then Exit Sub
        mskQtdEstoqueMinimo.Text = calcEstoqueMinimo(CInt(mskPrazoReposicao.Text), CInt(mskGiroMedio.Text))
        If IsNumeric(lblUndVenda.Text) Then
            If aceitaFracionamento(lblUndVenda.Text) = False Then
                mskQtdEstoqueMinimo.Text = FormatNumber(mskQtdEstoqueMinimo.Text, 0)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Maximum stock is derived from minimum stock and the reorder point. Both must already be
    ''' numeric, so btnCalcEM and then btnCalcPontoPedido are expected to have run. Whole-unit
    ''' rounding follows the same rule as the other two calculations.
    ''' </summary>
    Private Sub btnEM_Click(sender As System.Object, e As System.EventArgs) Handles btnEM.Click
        If IsNumeric(txtCodProduto.Text) = False Then Exit Sub
        If Not IsNumeric(mskQtdEstoqueMinimo.Text) Or Not IsNumeric(mskPontoPedido.Text) Then Exit Sub
        mskQtdEstoqueMaximo.Text = calcEstoqueMaximo(CInt(mskQtdEstoqueMinimo.Text), CInt(mskPontoPedido.Text))
        If IsNumeric(lblUndVenda.Text) Then
            If aceitaFracionamento(lblUndVenda.Text) = False Then
                mskQtdEstoqueMaximo.Text = FormatNumber(mskQtdEstoqueMaximo.Text, 0)
            End If
        End If
    End Sub
    Private Sub cboTipoEstoque_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboTipoEstoque.SelectedIndexChanged
        ' Only the second entry of the stock-type list forces "use in OS" on. Any other selection
        ' leaves the checkbox as the user set it.
        If cboTipoEstoque.SelectedIndex = 1 Then
            chkUsarEmOS.Checked = True
        End If
    End Sub

    Private Sub chkUsarEmOS_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkUsarEmOS.CheckedChanged
    End Sub
    Private Sub chkUsarEmOS_LostFocus(sender As System.Object, e As System.EventArgs) Handles chkUsarEmOS.LostFocus
    End Sub
    Private Sub txtDescricao_GotFocus(sender As Object, e As System.EventArgs) Handles txtDescricao.GotFocus
        ' Highlights the field while it has focus; the LostFocus handler restores the default
        ' colour.
        txtDescricao.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub txtDescricao_LostFocus(sender As Object, e As System.EventArgs) Handles txtDescricao.LostFocus
        ' Restores the colour, then cleans the description and checks whether it duplicates an
        ' existing product. If the reduced description is still empty, it is filled from the full
        ' description.
        txtDescricao.BackColor = vCorPadraoCampo
        If txtDescricao.Text = "" Then Exit Sub
        ' Apostrophes and backslashes are removed because the description is wrapped in single
        ' quotes and sent as a literal to buscaProduto below. An apostrophe would end that literal
        ' early.
        txtDescricao.Text = Replace(txtDescricao.Text, "'", "")
        txtDescricao.Text = Replace(txtDescricao.Text, "\", "")
        ' The duplicate check runs only while the code box holds no real product (non-numeric such
        ' as <AUT>, or "0"). An existing product may keep its own description.
        If IsNumeric(txtCodProduto.Text) = False Or txtCodProduto.Text = "0" Then
            Dim objprodutos As New clnprodutos
            objprodutos.buscaProduto("descricao", "=", "'" & txtDescricao.Text & "'")
            ' Exactly one match counts as a duplicate. With zero matches, or with several, the
            ' check passes silently.
            If objprodutos.NumRegistros = 1 Then
                MsgBox("Já existe um produto com esta mesma descrição" & vbCr & "Código: " & objprodutos.codproduto, vbInformation, Me.Text)
                txtCodProduto.Text = CStr(objprodutos.codproduto)
                objprodutos = Nothing
                ' Puts the existing code in the box and reruns its LostFocus handler, so the form
                ' loads that product instead of a new one. Exit Sub skips the reduced-description
                ' step, since the loaded record supplies it.
                txtCodProduto_LostFocus(sender, e)
                Exit Sub
            End If
        End If
        If txtDescricaoRed.Text.Trim = "" Then
            ' Overwrites nothing: a reduced description the user already typed is kept. The value
            ' is built by reduznome from the full text with 29 as its limit argument.
            txtDescricaoRed.Text = reduznome(txtDescricao.Text, 29)
        End If
    End Sub

    Private Sub txtDescricao_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDescricao.TextChanged
    End Sub

    Private Sub mskQtdEstoquePA_LostFocus(sender As System.Object, e As System.EventArgs) Handles mskQtdEstoquePA.LostFocus
        ' Unlike the calculation buttons, this calls aceitaFracionamento without first checking
        ' that the unit label is numeric. Only the quantity itself must be numeric.
        If IsNumeric(mskQtdEstoquePA.Text) Then
            If aceitaFracionamento(lblUndVenda.Text) = False Then
                mskQtdEstoquePA.Text = FormatNumber(mskQtdEstoquePA.Text, 0)
            End If
        End If
    End Sub
    Private Sub mskQtdEstoquePA_MaskInputRejected(sender As System.Object, e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskQtdEstoquePA.MaskInputRejected
    End Sub

    Private Sub cboUndCompra_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboUndCompra.SelectedIndexChanged

    End Sub

    Private Sub mskQtdEstoqueMinimo_LostFocus(sender As System.Object, e As System.EventArgs) Handles mskQtdEstoqueMinimo.LostFocus
        '    La razão factual para fracionamento seria o aproveitamento da matéria-prima. Afinal de contas, para se produzir x de um produto é utilizado y de matéria - prima, então o ideal é que o equipamento seja alimentado de acordo com a utilização real de matéria-prima.
        If Not IsNumeric(mskQtdEstoqueMinimo.Text) Then mskQtdEstoqueMinimo.Text = "0"
        If aceitaFracionamento(lblUndVenda.Text) = False Then
            mskQtdEstoqueMinimo.Text = FormatNumber(mskQtdEstoqueMinimo.Text, 0)
        End If

    End Sub
    Private Sub mskQtdEstoqueMinimo_MaskInputRejected(sender As System.Object, e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskQtdEstoqueMinimo.MaskInputRejected
    End Sub
    Private Sub btnPesquisaProduto_Click(sender As System.Object, e As System.EventArgs) Handles btnPesquisaProduto.Click
        ' Cancels any edit in progress first, so the lookup starts from a reset form.
        cmdCancelar_Click(sender, e)
        Try
            ' ShowDialog raises an exception on a form that is already visible, so an open
            ' instance is closed before it is reused modally.
            If frmConsultaProdutos.Visible Then frmConsultaProdutos.Close()
            frmConsultaProdutos.Owner = Me
            frmConsultaProdutos.Tag = ""
            frmConsultaProdutos.ShowDialog()
            ' After the dialog closes, the code-box LostFocus handler reloads the form from
            ' whatever code is now in txtCodProduto. Any exception from the dialog or the reload
            ' is caught and discarded.
            txtCodProduto_LostFocus(sender, e)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills the read-only stock figures and the cost and sale prices from two separate clnprodutos
    ''' lookups. It does nothing for a blank, &lt;AUT&gt; or non-numeric code.
    ''' </summary>
    Private Sub ChecaEstoque()
        If txtCodProduto.Text.Trim = "" Or txtCodProduto.Text.Trim.ToUpper = "<AUT>" Then Exit Sub
        If IsNumeric(txtCodProduto.Text) = False Then Exit Sub
        Dim objproduto As New clnprodutos
        objproduto.buscarestoque(CInt(txtCodProduto.Text), 0)
        ' Stock quantities use the vCasasDecimais precision, while the two prices below are fixed
        ' at two decimals.
        lblReserva.Text = FormatNumber(objproduto.qtdestoquereservado, vCasasDecimais)
        lblLivre.Text = FormatNumber(objproduto.qtdestoquelivre, vCasasDecimais)
        lblemprestado.Text = FormatNumber(objproduto.qtdestoqueemprestado, vCasasDecimais)
        mskQtdEstoqueAtual.Text = FormatNumber(objproduto.qtdestoqueatual, vCasasDecimais)
        objproduto = Nothing
        Dim objproduto2 As New clnprodutos
        objproduto2.buscarPrecos(CInt(txtCodProduto.Text))
        mskPrecoCusto.Text = FormatNumber(objproduto2.precocusto, 2)
        mskPrecoDeVenda.Text = FormatNumber(objproduto2.precodevenda, 2)
        objproduto2 = Nothing
        ' Repaints immediately so the new figures show even if a long operation follows.
        Me.Refresh()
    End Sub


    Private Sub txtCodigoDeBarras_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigoDeBarras.GotFocus
        ' Selecting everything on entry lets a scanner or the user overwrite the old code in one
        ' pass.
        txtCodigoDeBarras.BackColor = vCorDestaqueCampo
        txtCodigoDeBarras.SelectAll()
    End Sub
    Private Sub txtCodigoDeBarras_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtCodigoDeBarras.LostFocus
        ' Checks the code in order: digits only, a GTIN length, then not already used by another
        ' product. If all pass, the code is drawn as a barcode image. Each failure clears the box
        ' and puts focus back on it.
        txtCodigoDeBarras.BackColor = vCorPadraoCampo

        ' Nothing is checked while either the barcode or the product code box is empty.
        If txtCodigoDeBarras.Text.Trim = "" Or txtCodProduto.Text = "" Then Exit Sub
        If IsNumeric(txtCodigoDeBarras.Text) = False Then
            MsgBox("O código de barras deve ser inteiramente numérico!", 48, Me.Text)
            txtCodigoDeBarras.Text = ""
            txtCodigoDeBarras.Focus()
            Exit Sub
        End If
        Select Case txtCodigoDeBarras.Text.Length
            ' These are the accepted lengths. The empty Case lets them fall through to the
            ' uniqueness check, and every other length is rejected.
            Case 8, 12, 13, 14

            Case Else
                MsgBox("O código de barras deve ter 8, 12, 13 ou 14 dígitos" & vbCr & "O GTIN - Global Trade Item Number, vem impresso abaixo dos códigos de barras nas embalagens dos produtos industrializados. " & vbCr & "Caso não tenha um produto com o código de barras na embalagem, informe um número/código único do seu produto com no mínimo 8 dígitos (pode ter zeros à esquerda)", 48, Me.Text)
                txtCodigoDeBarras.Text = ""
                txtCodigoDeBarras.Focus()
                Exit Sub
        End Select
        Dim objprodutos As New clnprodutos
        objprodutos.buscaProduto("codigodebarras", "=", "'" & txtCodigoDeBarras.Text & "'")
        ' A single match is allowed only when it is the product being edited, that is, when its
        ' code equals the numeric code in the box.
        If objprodutos.NumRegistros = 1 Then
            If IsNumeric(txtCodProduto.Text) = True Then
                If Not (objprodutos.codproduto = CDbl(txtCodProduto.Text)) Then
                    MsgBox("Já existe um produto cadastrado com esse mesmo código de barras: " & objprodutos.codproduto.ToString & vbCr & objprodutos.descricao, 48, Me.Text)
                    txtCodigoDeBarras.Text = ""
                    txtCodigoDeBarras.Focus()
                    Exit Sub
                End If
            Else
                MsgBox("Já existe um produto cadastrado com esse mesmo código de barras: " & objprodutos.codproduto.ToString & vbCr & objprodutos.descricao, 48, Me.Text)
                txtCodigoDeBarras.Text = ""
                txtCodigoDeBarras.Focus()
                Exit Sub
            End If
        End If
        Try
            ' The old image is cleared first, so a failure in the Code39 renderer leaves the
            ' picture blank rather than showing the previous code. The exception is then caught
            ' and ignored.
            PEan.Image = Nothing
            If txtCodigoDeBarras.Text <> "" Then
                Dim bar As New BarCode.Code39(txtCodigoDeBarras.Text)
                PEan.Image = bar.Paint()
                PEan.Refresh()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtCodigoDeBarras_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCodigoDeBarras.TextChanged
    End Sub
    Private Sub btnCode39_Click(sender As System.Object, e As System.EventArgs) Handles btnCode39.Click
        ' Needs a saved product with a numeric, non-zero code. The generated value comes from
        ' CodigoDeBarras39 with "P" and 0, and is written only when the barcode box is empty, so
        ' an existing code is never replaced.
        If IsNumeric(txtCodProduto.Text) = False Or txtCodProduto.Text = "0" Then Exit Sub
        If txtCodigoDeBarras.Text.Trim = "" Then
            txtCodigoDeBarras.Text = CodigoDeBarras39(CInt(txtCodProduto.Text), "P", 0)
        End If
    End Sub
    Private Sub mskmarkup_GotFocus(sender As System.Object, e As System.EventArgs) Handles mskmarkup.GotFocus
        mskmarkup.BackColor = vCorDestaqueCampo
        mskmarkup.SelectionStart = Len(mskmarkup.Text)
        ' apagaValorZero runs before SelectAll, so whatever text it leaves is selected and gets
        ' replaced by typing. The earlier caret placement is overridden by that selection.
        apagaValorZero(mskmarkup)
        mskmarkup.SelectAll()
    End Sub
    Private Sub mskmarkup_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles mskmarkup.KeyDown
    End Sub
    Private Sub mskmarkup_LostFocus(sender As System.Object, e As System.EventArgs) Handles mskmarkup.LostFocus
        mskmarkup.BackColor = vCorPadraoCampo
        ' geraValorZero is applied before FormatNumber, and the markup is then shown with two
        ' decimals.
        geraValorZero(mskmarkup)
        mskmarkup.Text = FormatNumber(mskmarkup.Text, 2)
    End Sub
    Private Sub mskmarkup_MaskInputRejected(sender As System.Object, e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskmarkup.MaskInputRejected

    End Sub
    Private Sub cboCodMetodoFormPreco_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboCodMetodoFormPreco.SelectedIndexChanged

    End Sub
    Private Sub mskPrecoCusto_LocationChanged(sender As System.Object, e As System.EventArgs) Handles mskPrecoCusto.LocationChanged

    End Sub
    Private Sub mskPrecoCusto_LostFocus(sender As System.Object, e As System.EventArgs) Handles mskPrecoCusto.LostFocus
        ' Cost gets the same treatment as markup: geraValorZero, then a two-decimal display.
        geraValorZero(mskPrecoCusto)
        mskPrecoCusto.Text = FormatNumber(mskPrecoCusto.Text, 2)
    End Sub
    Private Sub mskPrecoCusto_MaskInputRejected(sender As System.Object, e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskPrecoCusto.MaskInputRejected

    End Sub
    Private Sub mskMargemDeLucro_MaskInputRejected(sender As System.Object, e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskMargemDeLucro.MaskInputRejected

    End Sub
    Private Sub mskCustoEmbalagemVenda_MaskInputRejected(sender As System.Object, e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskCustoEmbalagemVenda.MaskInputRejected

    End Sub
    Private Sub mskCustoReposicao_MaskInputRejected(sender As System.Object, e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskCustoReposicao.MaskInputRejected

    End Sub
    Private Sub mskfrete_MaskInputRejected(sender As System.Object, e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskFrete.MaskInputRejected

    End Sub
    Private Sub mskPrecoPromocional_MaskInputRejected(sender As System.Object, e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskPrecoPromocional.MaskInputRejected

    End Sub
    Private Sub cboidencargo_LostFocus(sender As System.Object, e As System.EventArgs) Handles cboidencargo.LostFocus
        ' A blank entry is left alone. Otherwise the typed text is looked up through
        ' BuscaDescricao against tbencargos, using the descricao and idencargo columns. When it
        ' returns False, the user is told, the text is cleared and focus returns to the box.
        If cboidencargo.Text.Trim = "" Then Exit Sub
        If BuscaDescricao(lblidencargo, "tbencargos", "descricao", cboidencargo.Text, "idencargo") = False Then
            MsgBox("Encargo não cadastrado", 64, Me.Text)
            cboidencargo.Text = ""
            cboidencargo.Focus()
            Exit Sub
        End If
        Exit Sub
    End Sub
    Private Sub cboidencargo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboidencargo.SelectedIndexChanged
        ' The handler can also be invoked with a sender named cmdIncluir, and that case is
        ' skipped. The lookup uses BuscaCodigoLabel and, unlike LostFocus, does not pull focus
        ' back on failure.
        If sender.Name = "cmdIncluir" Or Trim(cboidencargo.Text) = "" Then Exit Sub
        If BuscaCodigoLabel(lblidencargo, "tbencargos", "descricao", cboidencargo.Text, "idencargo") = False Then
            MsgBox("Encargo não cadastrado", 64, Me.Text)
            cboidencargo.Text = ""
            Exit Sub
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Binds the product's item grid through PesquisarGradeReduzido, filtered by chkDisponiveis.
    ''' The column setup below addresses columns 0 to 12 by position, so the query result must have
    ''' at least 13 columns in this order.
    ''' </summary>
    Private Sub atualizaGridGrade()
        Dim ds As New DataSet
        Dim objprodutosgrade As New clnProdutosgrade
        lblidprodutosgrade.Text = ""
        If IsNumeric(txtCodProduto.Text.Trim) = True Then
            ds = objprodutosgrade.PesquisarGradeReduzido(txtCodProduto.Text, "", "", "", "System.Integer",
                                               chkDisponiveis.Checked, "", 0)
        Else
            ' Without a numeric code, the fixed code 9999999 is used so the grid is still bound to
            ' a table and its columns can be configured.
            ds = objprodutosgrade.PesquisarGradeReduzido("9999999", "", "", "", "System.Integer",
                                               chkDisponiveis.Checked, "", 0)
        End If

        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        Dgv1.AutoGenerateColumns = True
        Dgv1.DataSource = ds.Tables(0)
        ' ID and product code stay in the data but are hidden from the user.
        Dgv1.Columns(0).Visible = False
        Dgv1.Columns(1).Visible = False
        Dgv1.Columns(0).HeaderText = "ID"
        Dgv1.Columns(1).HeaderText = "Cod.Produto"
        Dgv1.Columns(2).HeaderText = "N° Série"
        Dgv1.Columns(3).HeaderText = "N° Lacre"
        Dgv1.Columns(4).HeaderText = "Lote"
        Dgv1.Columns(5).HeaderText = "Cod. Barras"
        Dgv1.Columns(6).HeaderText = "Validade"
        Dgv1.Columns(7).HeaderText = "Garantia"
        Dgv1.Columns(8).HeaderText = "Avariado"
        Dgv1.Columns(9).HeaderText = "Tamanho"
        Dgv1.Columns(10).HeaderText = "Cor"
        Dgv1.Columns(11).HeaderText = "Disponivel"
        Dgv1.Columns(12).HeaderText = "Data Saída"
        Me.Cursor = Cursors.Default
        ' The item-generation button is enabled and shown only when the product type is the second
        ' list entry.
        btnGerarItens.Enabled = cbotipoproduto.SelectedIndex = 1
        btnGerarItens.Visible = cbotipoproduto.SelectedIndex = 1
    End Sub
    ''' <summary>
    ''' Clears the charge editor, then lists this product's charges from tbprodutosencargos joined
    ''' to tbencargos for their descriptions, sorted by description. Grid columns 0 to 3 follow the
    ''' select order: id, description, percentage and base percentage.
    ''' </summary>
    Private Sub atualizaGridEncargos()
        Dim ds As New DataSet
        Dim objclsdados As New clsDados
        Dim sql0 As New StringBuilder

        limpaencargos()
        sql0.Append("select b.idencargo, b.descricao, a.percentual, a.percentualbasedecalculo from cat.tbprodutosencargos as a ")
        sql0.Append(" inner join cat.tbencargos as b on a.idencargo =  b.idencargo ")
        If IsNumeric(txtCodProduto.Text.Trim) = True Then
            ' The code is placed directly into the SQL text, and only after the IsNumeric check on
            ' the same text.
            sql0.Append(" where a.codproduto = " & txtCodProduto.Text & "")
        Else
            ' A fixed code keeps the query valid for a new product, and the grid still gets its
            ' four columns.
            sql0.Append(" where a.codproduto = 999999")
        End If

        sql0.Append(" order by b.descricao")

        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        ds = objclsdados.RetornarDataSet(sql0.ToString)

        dgv2.AutoGenerateColumns = True
        dgv2.DataSource = ds.Tables(0)
        dgv2.Columns(0).Width = 50
        dgv2.Columns(1).Width = 200
        dgv2.Columns(0).HeaderText = "Código"
        dgv2.Columns(1).HeaderText = "Descrição"
        dgv2.Columns(2).HeaderText = "Perc."
        dgv2.Columns(3).HeaderText = "Perc.B.Cálculo"

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub dgv2_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv2.CellContentClick
        ' A header click arrives with a row index of -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        mostraItem(e.RowIndex)
    End Sub
    ''' <summary>
    ''' Takes the charge id from column 0 of the chosen row and loads the product-charge pair with
    ''' Buscar2. It then fills the charge description into the combo and copies both percentages
    ''' into the edit boxes. CInt on txtCodProduto expects a numeric product code.
    ''' </summary>
    Private Sub mostraItem(pLinha As Integer)

        lblidencargo.Text = dgv2.Rows(pLinha).Cells(0).Value.ToString
        If IsNumeric(lblidencargo.Text) = True Then
            Dim objencargos As New clnProdutosencargos
            objencargos.idencargo = CInt(lblidencargo.Text)
            objencargos.codproduto = CInt(txtCodProduto.Text)
            objencargos.Buscar2()
            BuscaDescricao(cboidencargo, "tbencargos", "idencargo", lblidencargo.Text, "descricao")
            mskpercentual.Text = objencargos.percentual
            mskpercentualbasedecalculo.Text = objencargos.percentualbasedecalculo


        End If
        ' Lets pending paint messages run so the edit boxes update while the grid selection is
        ' still changing.
        Application.DoEvents()
    End Sub
    Private Sub dgv2_CurrentCellChanged(sender As Object, e As System.EventArgs) Handles dgv2.CurrentCellChanged
        Try
            ' CurrentRow is Nothing while the grid has no current cell, for example during
            ' rebinding. The resulting exception is caught and ignored.
            Call mostraItem(dgv2.CurrentRow.Index)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Saves the charge shown in the editor for this product. Buscar2 first checks whether the pair
    ''' already exists: NumRegistros = 1 leads to Editar, and anything else leads to Gravar as a new
    ''' row.
    ''' </summary>
    Private Sub btnadd_Click(sender As System.Object, e As System.EventArgs) Handles btnadd.Click
        If IsNumeric(lblidencargo.Text) And IsNumeric(txtCodProduto.Text) Then
            ' Code 0 passes IsNumeric but is not a saved product, so it is refused with a message.
            If CInt(txtCodProduto.Text) = 0 Then
                MsgBox("Por favor, informe um código de produto válido! Lembre-se de clicar em + antes de iniciar a digitação de um novo produto!!", vbExclamation + vbOKOnly, Me.Text)
                Exit Sub
            End If
            Dim objencargo As New clnProdutosencargos
            objencargo.idencargo = CInt(lblidencargo.Text)
            objencargo.codproduto = CInt(txtCodProduto.Text)
            objencargo.Buscar2()

            Try
                ' The keys are set again before saving so the record carries the on-screen pair
                ' whatever Buscar2 loaded.
                objencargo.idencargo = CInt(lblidencargo.Text)
                objencargo.codproduto = CInt(txtCodProduto.Text)

                ' A percentage box that is not numeric is skipped. The value loaded by Buscar2, if
                ' any, is then the one saved.
                If IsNumeric(mskpercentual.Text) = True Then objencargo.percentual = mskpercentual.Text
                If IsNumeric(mskpercentualbasedecalculo.Text) = True Then objencargo.percentualbasedecalculo = mskpercentualbasedecalculo.Text
                If objencargo.NumRegistros = 1 Then
                    objencargo.Editar()
                Else
                    objencargo.Gravar()
                End If
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & vbCr & "Na gravação de encargos", vbCritical + vbOKOnly, Me.Text)
                ' On failure the editor group is cleared and the grid is not refreshed.
                LimparForm(GroupBox1)
                Exit Sub
            End Try
            atualizaGridEncargos()
        End If
    End Sub
    Private Sub btnremove_Click(sender As System.Object, e As System.EventArgs) Handles btnremove.Click
        ' Deletes the pair of the charge shown in the editor and the current product, with no
        ' confirmation. The grid is reloaded only after a successful delete.
        If IsNumeric(lblidencargo.Text) And IsNumeric(txtCodProduto.Text) Then
            Dim objencargo As New clnProdutosencargos
            objencargo.idencargo = CInt(lblidencargo.Text)
            objencargo.codproduto = CInt(txtCodProduto.Text)
            Try
                objencargo.Excluir()
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & vbCr & "Na exclusão de encargos", vbCritical + vbOKOnly, Me.Text)
                LimparForm(GroupBox1)
                Exit Sub
            End Try
            atualizaGridEncargos()
        End If
    End Sub
    Private Sub mskpercentual_GotFocus(sender As System.Object, e As System.EventArgs) Handles mskpercentual.GotFocus
        mskpercentual.SelectAll()
    End Sub
    Private Sub mskpercentual_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles mskpercentual.KeyUp
        ' Tab is ignored so that moving into or out of the field does not reformat it. Any other
        ' key makes FormataNum rebuild the text with arguments 6 and 2. The caret then goes to the
        ' end so typing continues after the last digit.
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskpercentual.Text = FormataNum(mskpercentual, 6, e, 2).ToString
        mskpercentual.SelectionStart = Len(mskpercentual.Text)
    End Sub
    Private Sub mskpercentual_LostFocus(sender As System.Object, e As System.EventArgs) Handles mskpercentual.LostFocus
        ' An emptied field becomes zero, written with a comma as the decimal separator.
        If mskpercentual.Text.Trim = "" Then mskpercentual.Text = "0,00"
    End Sub
    Private Sub mskpercentualbasedecalculo_GotFocus(sender As System.Object, e As System.EventArgs) Handles mskpercentualbasedecalculo.GotFocus
        mskpercentualbasedecalculo.SelectAll()
    End Sub
    Private Sub mskpercentualbasedecalculo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles mskpercentualbasedecalculo.KeyUp
        ' Same keystroke formatting as the percentage field, applied to the base-of-calculation
        ' percentage.
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskpercentualbasedecalculo.Text = FormataNum(mskpercentualbasedecalculo, 6, e, 2).ToString
        mskpercentualbasedecalculo.SelectionStart = Len(mskpercentualbasedecalculo.Text)
    End Sub
    Private Sub mskpercentualbasedecalculo_LostFocus(sender As System.Object, e As System.EventArgs) Handles mskpercentualbasedecalculo.LostFocus
        ' Same empty-to-zero rule as the percentage field.
        If mskpercentualbasedecalculo.Text.Trim = "" Then mskpercentualbasedecalculo.Text = "0,00"
    End Sub
    Private Sub mskPesoLiquido_LostFocus(sender As System.Object, e As System.EventArgs) Handles mskPesoLiquido.LostFocus
        ' Only the colour is restored; the weight value is not formatted or checked here.
        mskPesoLiquido.BackColor = vCorPadraoCampo
    End Sub
    Private Sub mskPesoLiquido_MaskInputRejected(sender As System.Object, e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskPesoLiquido.MaskInputRejected
    End Sub

    Private Sub txtProdutoEquivalente_GotFocus(sender As Object, e As System.EventArgs) Handles txtProdutoEquivalente.GotFocus

        ' Highlights the equivalent-product field on entry.
        txtProdutoEquivalente.BackColor = vCorDestaqueCampo
    End Sub

End Class
