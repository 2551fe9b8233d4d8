''' <summary>
''' Product search by description, code or barcode, with group, subgroup and status filters.
''' The chosen product (OK or double click) goes to the owner form: the code of the product register, the sale's
''' search or, when opened from the menu, a new quote. Opened as "Reajuste de Preços", OK adjusts by a
''' percentage the sale price of the ticked products (or of all those listed).
''' </summary>
Partial Public Class frmConsultaProdutos

    ''' <summary>
    ''' Negated point of the left click inside the form. During a drag it is added to the cursor's
    ''' screen position, so the clicked spot stays under the cursor. Example: a click at (40, 8)
    ''' stores (-40, -8), and a cursor at (600, 200) puts the form at (560, 192).
    ''' </summary>
    Private mouseOffset As Point

    ''' <summary>
    ''' The mode depends only on the caption. A caller must set Text to exactly this string before
    ''' showing the form, and any other caption means plain product selection.
    ''' </summary>
    Private Function Reajuste() As Boolean
        Return Me.Text = "Reajuste de Preços"
    End Function

    Private Sub frmConsultaProdutos_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BackColor = vcorFundoFormPesq
        Me.KeyPreview = True
        EncheCombo(cboCodGrupoProduto, "tbgrupoproduto", "descricao", 0, 1)
        ' Index 0 stands for no group filter, because the group handler only looks up a code when
        ' the index is above 0. Setting the index below fires that handler, which refills the
        ' subgroups and then searches.
        cboCodGrupoProduto.Items.Insert(0, "TODOS")
        cboCodGrupoProduto.SelectedIndex = 0
        If cboStatusProduto.Items.Count = 0 Then cboStatusProduto.Items.AddRange(New Object() {"1 – Ativo", "2 – Inativo", "3 – Bloqueado", "9 – Todos"})
        cboStatusProduto.SelectedIndex = 0
        chkTodos.Visible = Reajuste()
        dtvProdutos.MultiSelect = Reajuste()
        cmdOk.Text = If(Reajuste(), "Reajustar", "OK")
        ' The opener passes the starting text in Tag. Setting Text fires TextChanged, and the
        ' explicit call below still searches when the text is one character or unchanged.
        txtPesquisaProduto.Text = If(Me.Tag Is Nothing, "", Me.Tag.ToString)
        Pesquisa()
        txtPesquisaProduto.Focus()
    End Sub

    ''' <summary>
    ''' Lists the products of the searched text (a description containing it; a number of 8 digits or more is a
    ''' barcode, a shorter one is the code), of the chosen group, subgroup and status.
    ''' </summary>
    Private Sub Pesquisa(Optional pCampo As String = "", Optional pValor As String = "")
        ' During Load the group and subgroup handlers call this before the status combo has a
        ' selection. They are skipped here.
        If cboStatusProduto.SelectedIndex < 0 Then Exit Sub
        Dim vTexto As String = Mid(txtPesquisaProduto.Text.Trim, 1, 100)
        Dim vParametro As String = "="
        ' A caller that passes pCampo, such as the similar-product search, makes the typed text be
        ' ignored.
        If pCampo = "" And vTexto <> "" Then
            ' Examples: "abc" gives like '%abc%'. The 13-digit "7891234567890" is matched against
            ' the barcode as a quoted string. "00042" becomes the code 42, unquoted.
            If IsNumeric(vTexto) = False Then
                pCampo = vcampoDescricao
                vParametro = "like"
                pValor = "'%" & vTexto.Replace("'", "''") & "%'"
            ElseIf vTexto.Length >= 8 Then
                pCampo = "tbprodutos.codigodebarras"
                pValor = "'" & vTexto & "'"
            Else
                pCampo = "tbprodutos.codproduto"
                pValor = CLng(vTexto).ToString
            End If
        End If
        ' A new, empty label goes in this argument position, and nothing reads it after the call.
        Dim vSemFiltro As New Label
        ds = New clnprodutos().pesquisarGrid2(pCampo, vParametro, pValor, "", Mid(cboStatusProduto.Text, 1, 1),
                                              cboCodGrupoProduto, vSemFiltro, cboCodGrupoProduto, lblCodGrupoProduto,
                                              cboCodSubGrupo, lblCodSubGrupo, cboCodGrupoProduto, lblCodFabricante, 200, 1)
        dtvProdutos.DataSource = ds.Tables(0)
        ' An empty result gives mostraItem no row, so the previous product's details are cleared
        ' instead. Clearing lblCodigo also disables OK outside adjust mode.
        If ds.Tables(0).Rows.Count = 0 Then LimpaItem()
    End Sub

    Private Sub LimpaItem()
        For Each vLabel As Label In {lblCodigo, lblDescricaoProduto, lblDescricaoDetalhada, lblGrupo, lblSubGrupo, lblFabricante, lblModelo, lblEan,
                                     lblUndCompra, lblUndVenda, lblCodUndVenda, lblLocalizacao, lblProdutoEquivalente, lblEstoque, lblPreco,
                                     lblPrecoPromocional, lblidfoto, lblcodcondicoespgto}
            vLabel.Text = ""
        Next
        picFoto01.Image = Nothing
        dtvPrecos.DataSource = Nothing
    End Sub

    ''' <summary>Shows the product of line pLinha of the list, its image and its prices in the payment conditions.</summary>
    Private Sub mostraItem(pLinha As Integer)
        ' This catches the -1 of header clicks and any index past the loaded rows.
        If pLinha < 0 Or pLinha >= ds.Tables(0).Rows.Count Then Exit Sub
        ' The row is read through DataBoundItem, so a grid sorted by the user still gives the
        ' product shown on that line.
        Dim vProduto As DataRow = CType(dtvProdutos.Rows(pLinha).DataBoundItem, DataRowView).Row
        lblCodigo.Text = vProduto("codproduto").ToString
        lblDescricaoProduto.Text = vProduto("descricao").ToString
        lblDescricaoDetalhada.Text = vProduto("descricaoamp").ToString
        lblGrupo.Text = vProduto("grupo").ToString
        lblSubGrupo.Text = vProduto("subgrupo").ToString
        lblFabricante.Text = vProduto("nomefabricante").ToString
        lblModelo.Text = vProduto("modelo").ToString
        lblEan.Text = vProduto("codigodebarras").ToString
        lblUndCompra.Text = vProduto("unidadec").ToString
        lblUndVenda.Text = vProduto("unidadev").ToString
        lblCodUndVenda.Text = vProduto("undvenda").ToString
        lblLocalizacao.Text = vProduto("localizacaoestoque").ToString
        lblProdutoEquivalente.Text = vProduto("produtoequivalente").ToString
        ' A null stock counts as 0. Zero or negative stock is shown in red.
        Dim vEstoque As Decimal = If(IsDBNull(vProduto("qtdestoqueatual")), 0, vProduto("qtdestoqueatual"))
        lblEstoque.Text = "Estoque: " & FormatNumber(vEstoque, 2)
        lblEstoque.ForeColor = If(vEstoque > 0, Color.Black, Color.Red)
        lblPreco.Text = FormatNumber(If(IsDBNull(vProduto("precodevenda")), 0, vProduto("precodevenda")), 2)
        lblPrecoPromocional.Text = ""
        If Not IsDBNull(vProduto("precopromocional")) AndAlso CDec(vProduto("precopromocional")) > 0 Then
            lblPrecoPromocional.Text = "Promoção: " & FormatNumber(vProduto("precopromocional"), 2)
        End If
        ' A null photo id becomes "0", and only a positive id fetches an image. The picture is
        ' cleared first, so the previous product's image never stays.
        lblidfoto.Text = If(IsDBNull(vProduto("foto01")), "0", vProduto("foto01").ToString)
        picFoto01.Image = Nothing
        If CInt(lblidfoto.Text) > 0 Then
            Call New clsDados().retornaBlobDeArquivoMy("tbimagens", "imagemid", CInt(lblidfoto.Text), "logo", "", picFoto01)
        End If
        dsPrc = New clnprodutos().pesquisarGridPreco("tbprodutos.codproduto", "=", lblCodigo.Text, "", "9")
        dtvPrecos.DataSource = dsPrc.Tables(0)
    End Sub

    ''' <summary>Takes the chosen product to the form that opened the search, or adjusts the prices.</summary>
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        ' In adjust mode OK never returns a product, and the form stays open after the adjustment.
        If Reajuste() Then
            ReajustaPrecos()
            Exit Sub
        End If
        If IsNumeric(lblCodigo.Text) = False Then Exit Sub
        If Owner IsNot Nothing AndAlso Owner.Name.ToUpper = "FRMPRODUTOS" Then
            ' The register receives the code only while its code box is enabled. The search closes
            ' either way.
            If frmProdutos.txtCodProduto.Enabled Then frmProdutos.txtCodProduto.Text = lblCodigo.Text
        Else
            DevolveProduto()
        End If
        ' Load reads Tag as the starting text, so clearing it makes a reused instance start empty.
        Me.Tag = ""
        Me.Close()
    End Sub

    ''' <summary>The chosen product for the sales forms, or a new quote (frmConsultaProdutos.DevolveProduto.vb).</summary>
    Partial Private Sub DevolveProduto()
    End Sub

    ''' <summary>
    ''' Asks for the percentage and applies it to the sale price of the ticked products (or of all those listed);
    ''' a negative percentage lowers the price.
    ''' </summary>
    Private Sub ReajustaPrecos()
        Dim vLinhas As New List(Of DataGridViewRow)
        For Each vLinha As DataGridViewRow In dtvProdutos.Rows
            ' With chkTodos ticked, every listed row counts, even rows the user later unselected.
            If chkTodos.Checked Or vLinha.Selected Then vLinhas.Add(vLinha)
        Next
        If vLinhas.Count = 0 Then
            MsgBox("Marque os produtos a reajustar", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim vResposta As String = InputBox("Percentual de reajuste do preço de venda de " & vLinhas.Count & " produto(s):", Me.Text, "0,00")
        ' Cancel, a non-number or zero ends with nothing changed. Example: "10" for three products
        ' makes three reajustaPreco calls and three log entries, and the bar goes to 3.
        If IsNumeric(vResposta) = False OrElse CDec(vResposta) = 0 Then Exit Sub
        pbConsulta.Maximum = vLinhas.Count
        pbConsulta.Value = 0
        pbConsulta.Visible = True
        Dim vProduto As New clnprodutos
        For Each vLinha As DataGridViewRow In vLinhas
            ' The code comes from the bound row, not from a grid index, so sorting cannot mix up
            ' products.
            Dim vCodigo As Integer = CType(vLinha.DataBoundItem, DataRowView).Row("codproduto")
            vProduto.reajustaPreco(vCodigo, CDec(vResposta))
            gravaLog(vUsuario, vOperador, "frmProdutos", Me.Text, OpLogAcao.alterar, "Reajuste de " & vResposta & "% no preço de venda", vCodigo, Nothing, Nothing, "tbprodutos")
            pbConsulta.Value += 1
        Next
        pbConsulta.Visible = False
        MsgBox("Preço de venda de " & vLinhas.Count & " produto(s) reajustado em " & vResposta & "%", MsgBoxStyle.Information, Me.Text)
        ' The list is reloaded from the current text and filters, so the new prices appear.
        Pesquisa()
    End Sub

    Private Sub cmdPesquisaSimilar_Click(sender As Object, e As EventArgs) Handles cmdPesquisaSimilar.Click
        If lblProdutoEquivalente.Text.Trim = "" Then Exit Sub
        ' The equivalence value is quoted with its quotes doubled. Because pCampo is given, the
        ' typed text is ignored and the comparison stays "=".
        Pesquisa("tbprodutos.produtoequivalente", "'" & lblProdutoEquivalente.Text.Trim.Replace("'", "''") & "'")
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Tag = ""
        Me.Close()
    End Sub

    Private Sub frmConsultaProdutos_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' This works from any control, because Load turns on KeyPreview.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmConsultaProdutos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        pbConsulta.Visible = False
    End Sub

#Region "Filtros"

    Private Sub txtPesquisaProduto_TextChanged(sender As Object, e As EventArgs) Handles txtPesquisaProduto.TextChanged
        ' A single character does not search, so typing a first letter does not list every
        ' description containing it. Clearing the box to empty searches again.
        If txtPesquisaProduto.Text.Trim.Length <> 1 Then Pesquisa()
    End Sub

    ''' <summary>Enter uses the first product of the list; the down arrow moves to the list.</summary>
    Private Sub txtPesquisaProduto_KeyUp(sender As Object, e As KeyEventArgs) Handles txtPesquisaProduto.KeyUp
        If e.KeyCode = Keys.Down And dtvProdutos.Rows.Count > 0 Then dtvProdutos.Focus()
        ' Enter acts only once lblCodigo holds a code, which means a row has been shown.
        If e.KeyCode = Keys.Enter And IsNumeric(lblCodigo.Text) Then cmdOk_Click(sender, e)
    End Sub

    Private Sub cboCodGrupoProduto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodGrupoProduto.SelectedIndexChanged
        lblCodGrupoProduto.Text = ""
        If cboCodGrupoProduto.SelectedIndex > 0 Then BuscaCodigoLabel(lblCodGrupoProduto, "tbgrupoproduto", "descricao", cboCodGrupoProduto.Text, "codgrupoproduto")
        cboCodSubGrupo.Items.Clear()
        If IsNumeric(lblCodGrupoProduto.Text) Then EncheComboCondicao(cboCodSubGrupo, "tbsubgrupoproduto", "descricao", 0, 2, "codgrupoproduto", "=", CInt(lblCodGrupoProduto.Text))
        cboCodSubGrupo.Items.Insert(0, "TODOS")
        ' This fires the subgroup handler, which runs the search. A group change therefore
        ' searches once, through that handler.
        cboCodSubGrupo.SelectedIndex = 0
    End Sub

    Private Sub cboCodSubGrupo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodSubGrupo.SelectedIndexChanged
        lblCodSubGrupo.Text = ""
        If cboCodSubGrupo.SelectedIndex > 0 Then
            Dim vSubgrupo As New clnsubgrupoproduto
            ' lblCodGrupoProduto is numeric here, because entries past index 0 exist only when the
            ' subgroups were loaded for a numeric group.
            vSubgrupo.buscarPorCampo2("descricao", cboCodSubGrupo.Text, CInt(lblCodGrupoProduto.Text))
            If vSubgrupo.numregistros > 0 Then lblCodSubGrupo.Text = vSubgrupo.codsubgrupoproduto.ToString
        End If
        Pesquisa()
    End Sub

    Private Sub cboStatusProduto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStatusProduto.SelectedIndexChanged
        Pesquisa()
    End Sub

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        If chkTodos.Checked Then dtvProdutos.SelectAll() Else dtvProdutos.ClearSelection()
    End Sub

    Private Sub Campo_GotFocus(sender As Object, e As EventArgs) Handles txtPesquisaProduto.GotFocus, cboCodGrupoProduto.GotFocus, cboCodSubGrupo.GotFocus
        CType(sender, Control).BackColor = vCorDestaqueCampo
    End Sub

    Private Sub Campo_LostFocus(sender As Object, e As EventArgs) Handles txtPesquisaProduto.LostFocus, cboCodGrupoProduto.LostFocus, cboCodSubGrupo.LostFocus
        CType(sender, Control).BackColor = vCorPadraoCampo
    End Sub

#End Region

#Region "Grades"

    ''' <summary>
    ''' Both click events show the row, and mostraItem rejects header clicks.
    ''' </summary>
    Private Sub dtvProdutos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtvProdutos.CellClick, dtvProdutos.CellContentClick
        mostraItem(e.RowIndex)
    End Sub

    Private Sub dtvProdutos_CurrentCellChanged(sender As Object, e As EventArgs) Handles dtvProdutos.CurrentCellChanged, dtvProdutos.SelectionChanged
        ' CurrentRow is Nothing while the grid is empty.
        If dtvProdutos.CurrentRow IsNot Nothing Then mostraItem(dtvProdutos.CurrentRow.Index)
    End Sub

    Private Sub dtvProdutos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtvProdutos.CellDoubleClick
        ' Double click selects a product only outside adjust mode. In adjust mode it would
        ' otherwise run the percentage prompt.
        If e.RowIndex >= 0 And Reajuste() = False Then cmdOk_Click(sender, e)
    End Sub

    Private Sub dtvPrecos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtvPrecos.CellClick, dtvPrecos.CellContentClick
        ' This keeps the payment condition of the clicked price row and ignores header clicks.
        If e.RowIndex >= 0 Then lblcodcondicoespgto.Text = dtvPrecos.Rows(e.RowIndex).Cells("codcondicoespgto").Value.ToString
    End Sub

    ''' <summary>Only a chosen product can be used.</summary>
    Private Sub lblCodigo_TextChanged(sender As Object, e As EventArgs) Handles lblCodigo.TextChanged
        ' Adjust mode keeps OK enabled even with no single product shown.
        cmdOk.Enabled = IsNumeric(lblCodigo.Text) Or Reajuste()
    End Sub

    ''' <summary>
    ''' These events are wired to a handler that does nothing.
    ''' </summary>
    Private Sub SemAcao(sender As Object, e As EventArgs) _
        Handles GroupBox1.Enter, Label1.Click, lblCodigo.Click, lblProdutoEquivalente.Click, dtvPrecos.CellContentDoubleClick, _
            dtvProdutos.AllowUserToOrderColumnsChanged, dtvProdutos.BindingContextChanged, dtvProdutos.Click
    End Sub

#End Region

#Region "Formulário"

    Private Sub frmConsultaProdutos_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            mouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If
    End Sub

    Private Sub frmConsultaProdutos_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If isMouseDown Then
            Dim mousePos = MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            ' The form moves with every mouse move until the left button is released.
            Location = mousePos
        End If
    End Sub

    Private Sub frmConsultaProdutos_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        If e.Button = MouseButtons.Left Then isMouseDown = False
    End Sub

    Private Sub frmConsultaProdutos_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        If vFlatForm Then
            ' The caption is drawn white along the left edge, running bottom to top. Example: with
            ' a client height of 400, text starts at (5, 385) and is turned -90 degrees.
            e.Graphics.TranslateTransform(5, Me.ClientSize.Height - 15)
            e.Graphics.RotateTransform(-90)
            Using fonte As New Font("Arial", 10, FontStyle.Bold)
                e.Graphics.DrawString(Me.Text.ToUpper, fonte, Brushes.White, 0, 0, StringFormat.GenericTypographic)
            End Using
        End If
    End Sub

#End Region

End Class
