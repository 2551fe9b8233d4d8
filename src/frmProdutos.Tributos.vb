Imports System.Text

Partial Public Class frmProdutos
    Inherits System.Windows.Forms.Form

#Region "Tributos"

    ''' <summary>
    ''' Selects item pValor only when it is a valid index. For -1, or a value past the last item
    ''' (say 5 in a combo of 3 items), the combo keeps its current selection instead of throwing.
    ''' </summary>
    Private Sub Indice(pCombo As ComboBox, pValor As Integer)
        If pValor >= 0 And pValor < pCombo.Items.Count Then pCombo.SelectedIndex = pValor
    End Sub

    ''' <summary>Shows the ICMS, IPI, PIS and COFINS saved for the product; the values are the base times the rate.</summary>
    Private Sub MostraTributos()
        ' CInt throws on a non-numeric code, so this runs only once the product has a numeric
        ' code, as the save handlers ensure through PodeGravarTributo before they reload.
        Dim vCod As Integer = CInt(txtCodProduto.Text)
        Dim vIcms As New clnProdutosicms
        vIcms.Buscar("codproduto", vCod)
        ' Each tax block is filled only when a record exists for the product. With none, its
        ' controls and its id label keep whatever they already showed.
        If vIcms.NumRegistros > 0 Then
            ' btnGravaIcms_Click reads the record id kept in this label to choose Editar over
            ' Gravar.
            lblidprodutosicms.Text = vIcms.idprodutosicms.ToString
            MostraCodigo(cboididtribicmsProd, lblididtribicmsprod, "tbtribicms", "idtribicms", vIcms.ididtribicms, "descricao")
            ' Stored codes are combo indexes, the reverse of the Math.Max(SelectedIndex, 0) used
            ' when saving.
            Indice(cbocodorigemproduto, vIcms.codorigemproduto)
            Indice(cbomodBCProd, vIcms.modbcprod)
            Indice(mskmodBCST, vIcms.modbcst)
            Indice(cbomotDesICMS, vIcms.motdesicms)
            mskpRedBC.Text = FormatNumber(vIcms.predbc, 2)
            mskvBC.Text = FormatNumber(vIcms.vbc, 2)
            mskpICMS.Text = FormatNumber(vIcms.picms, 2)
            ' The tax value is not read from the record but recomputed from it: a base of 1000,00
            ' at 18% gives 1000 * 18 / 100 = 180,00.
            mskvICMS.Text = FormatNumber(vIcms.vbc * vIcms.picms / 100, 2)
            mskpRedBCST.Text = FormatNumber(vIcms.predbcst, 2)
            mskvBCST.Text = FormatNumber(vIcms.vbcst, 2)
            mskpICMSST.Text = FormatNumber(vIcms.picmsst, 2)
            ' The substitution tax follows the same rule: a base of 500,00 at 12% shows 60,00.
            mskvICMSST.Text = FormatNumber(vIcms.vbcst * vIcms.picmsst / 100, 2)
            mskpMVAST.Text = FormatNumber(vIcms.pmvast, 2)
            mskvBCSTRet.Text = FormatNumber(vIcms.vbcstret, 2)
            mskpBCop.Text = FormatNumber(vIcms.pbcop, 2)
            mskvICMSSTRet.Text = FormatNumber(vIcms.vicmsstret, 2)
            ' Concatenating an empty string turns a Nothing value into empty text.
            cboUFST.Text = vIcms.ufst & ""
            mskvBCSTDest.Text = FormatNumber(vIcms.vbcstdest, 2)
            mskPrPautaSt.Text = FormatNumber(vIcms.prpautast, 2)
            mskvICMSSTDest.Text = FormatNumber(vIcms.vicmsstdest, 2)
        End If
        Dim vIpi As New clnProdutosipi
        vIpi.Buscar("codproduto", vCod)
        If vIpi.NumRegistros > 0 Then
            lblidprodutosipi.Text = vIpi.idprodutosipi.ToString
            MostraCodigo(cboidipiprod, lblidtribipi, "tbtribipi", "idtribipi", vIpi.idtribipi, "descricao")
            Indice(cboTipoCalcIPI, vIpi.tipocalcipi)
            mskvBCIPI.Text = FormatNumber(vIpi.vbcipi, 2)
            mskpIPI.Text = FormatNumber(vIpi.pipi, 2)
            ' The IPI value is the base times the rate over 100, so 200,00 at 10% shows 20,00.
            mskvIPI.Text = FormatNumber(vIpi.vbcipi * vIpi.pipi / 100, 2)
            mskqUnid.Text = FormatNumber(vIpi.qunid, 2)
            mskvUnid.Text = FormatNumber(vIpi.vunid, 2)
            txtclEnq.Text = vIpi.clenq & ""
            mskCNPJprodutor.Text = vIpi.cnpjprodutor & ""
            txtcSelo.Text = vIpi.cselo & ""
            mskqSelo.Text = vIpi.qselo.ToString
            txtcEnq.Text = vIpi.cenq & ""
        End If
        Dim vPis As New clnProdutospis
        vPis.Buscar("codproduto", vCod)
        If vPis.NumRegistros > 0 Then
            lblidprodutospis.Text = vPis.idprodutospis.ToString
            MostraCodigo(cboidtribpisprod, lblidtribpis, "tbtribpis", "idtribpis", vPis.idtribpis, "descricao")
            Indice(cbotipocalcipiprod, vPis.tipocalcpisprod)
            Indice(cbotipocalcsttribt, vPis.tipocalcsttribt)
            mskvbcpis.Text = FormatNumber(vPis.vbcpis, 2)
            mskppis.Text = FormatNumber(vPis.ppis, 2)
            ' The PIS value is recomputed the same way: 300,00 at 1,65% gives 4,95.
            mskvpis.Text = FormatNumber(vPis.vbcpis * vPis.ppis / 100, 2)
            mskqbcprod.Text = FormatNumber(vPis.qbcprod, 2)
            mskvaliqprod.Text = FormatNumber(vPis.valiqprod, 2)
        End If
        Dim vCofins As New clnProdutoscofins
        vCofins.Buscar("codproduto", vCod)
        If vCofins.NumRegistros > 0 Then
            lblidprodutoscofins.Text = vCofins.idprodutoscofins.ToString
            MostraCodigo(cboidtribcofinsprod, lblidtribcofins, "tbtribcofins", "idtribcofins", vCofins.idtribcofins, "descricao")
            Indice(cbotipocalccofinsprod, vCofins.tipocalccofinsprod)
            Indice(cbotipocalcsttribtcofins, vCofins.tipocalcsttribtcofins)
            mskvbccofins.Text = FormatNumber(vCofins.vbccofins, 2)
            mskpcofins.Text = FormatNumber(vCofins.pcofins, 2)
            ' The COFINS value is recomputed the same way: 300,00 at 7,6% gives 22,80.
            mskvcofins.Text = FormatNumber(vCofins.vbccofins * vCofins.pcofins / 100, 2)
            mskvaliqprodcofins.Text = FormatNumber(vCofins.valiqprodcofins, 2)
            mskqbcprodcofins.Text = FormatNumber(vCofins.qbcprodcofins, 2)
        End If
    End Sub

    ''' <summary>A tax is saved only for a product already saved and with the tax situation chosen.</summary>
    Private Function PodeGravarTributo(pSituacao As Label) As Boolean
        ' The checks run in order and stop at the first failure, so the user sees a single
        ' message: permission first, then a saved product, then the chosen tax situation.
        If PodeAlterar(Me.Name) = False Then
            MsgBox(vOperador & ". Você não tem permissão para essa operação nesse local", MsgBoxStyle.Exclamation, Me.Text)
            Return False
        End If
        ' A product without a numeric code has no code yet for the tax record's codproduto.
        If IsNumeric(txtCodProduto.Text) = False Then
            MsgBox("Grave o produto antes de informar os tributos", MsgBoxStyle.Exclamation, Me.Text)
            Return False
        End If
        ' pSituacao holds the tax situation code, which the caller passes to CInt. A non-numeric
        ' text must therefore stop here.
        If IsNumeric(pSituacao.Text) = False Then
            MsgBox("Informe a situação tributária", MsgBoxStyle.Exclamation, Me.Text)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Empty or non-numeric text counts as 0, so a blank field saves zero instead of raising an
    ''' error.
    ''' </summary>
    Private Function Valor(pCampo As Control) As Decimal
        Return If(IsNumeric(pCampo.Text), CDec(pCampo.Text), 0)
    End Function

    ''' <summary>
    ''' Builds a full ICMS record from the screen and inserts or updates it. It then reloads all
    ''' four tax blocks so the id label and the computed values match what was stored.
    ''' </summary>
    Private Sub btnGravaIcms_Click(sender As Object, e As EventArgs) Handles btnGravaIcms.Click
        If PodeGravarTributo(lblididtribicmsprod) = False Then Exit Sub
        Dim vIcms As New clnProdutosicms
        vIcms.codproduto = CInt(txtCodProduto.Text)
        vIcms.ididtribicms = CInt(lblididtribicmsprod.Text)
        ' An unselected combo has SelectedIndex -1. Math.Max stores it as 0, the first item, and
        ' MostraTributos later selects that index again.
        vIcms.codorigemproduto = Math.Max(cbocodorigemproduto.SelectedIndex, 0)
        vIcms.modbcprod = Math.Max(cbomodBCProd.SelectedIndex, 0)
        vIcms.modbcst = Math.Max(mskmodBCST.SelectedIndex, 0)
        vIcms.motdesicms = Math.Max(cbomotDesICMS.SelectedIndex, 0)
        vIcms.predbc = Valor(mskpRedBC)
        vIcms.vbc = Valor(mskvBC)
        vIcms.picms = Valor(mskpICMS)
        vIcms.predbcst = Valor(mskpRedBCST)
        vIcms.vbcst = Valor(mskvBCST)
        vIcms.picmsst = Valor(mskpICMSST)
        vIcms.pmvast = Valor(mskpMVAST)
        vIcms.vbcstret = Valor(mskvBCSTRet)
        vIcms.pbcop = Valor(mskpBCop)
        vIcms.vicmsstret = Valor(mskvICMSSTRet)
        vIcms.ufst = cboUFST.Text
        vIcms.vbcstdest = Valor(mskvBCSTDest)
        vIcms.prpautast = Valor(mskPrPautaSt)
        vIcms.vicmsstdest = Valor(mskvICMSSTDest)
        ' The start date becomes the day of each save, whether the record is inserted or edited.
        vIcms.datainicio = Today
        ' A numeric id label means MostraTributos found an existing record, so that record is
        ' updated; otherwise a new one is inserted.
        If IsNumeric(lblidprodutosicms.Text) Then
            vIcms.idprodutosicms = CInt(lblidprodutosicms.Text)
            vIcms.Editar()
        Else
            vIcms.Gravar()
        End If
        ' Reloading fills the id label from the stored record when one is found, so the next click
        ' edits that record instead of adding another.
        MostraTributos()
    End Sub

    ''' <summary>
    ''' Follows the same insert-or-update pattern as btnGravaIcms_Click, for the IPI record.
    ''' </summary>
    Private Sub btnGravaIpi_Click(sender As Object, e As EventArgs) Handles btnGravaIpi.Click
        If PodeGravarTributo(lblidtribipi) = False Then Exit Sub
        Dim vIpi As New clnProdutosipi
        vIpi.codproduto = CInt(txtCodProduto.Text)
        vIpi.idtribipi = CInt(lblidtribipi.Text)
        vIpi.tipocalcipi = Math.Max(cboTipoCalcIPI.SelectedIndex, 0)
        vIpi.vbcipi = Valor(mskvBCIPI)
        vIpi.pipi = Valor(mskpIPI)
        vIpi.qunid = Valor(mskqUnid)
        vIpi.vunid = Valor(mskvUnid)
        vIpi.clenq = txtclEnq.Text
        vIpi.cnpjprodutor = mskCNPJprodutor.Text
        vIpi.cselo = txtcSelo.Text
        ' CInt on a Decimal rounds to the nearest integer, with halves going to the even one: 2,5
        ' stores 2 and 3,5 stores 4.
        vIpi.qselo = CInt(Valor(mskqSelo))
        vIpi.cenq = txtcEnq.Text
        vIpi.datainicio = Today
        If IsNumeric(lblidprodutosipi.Text) Then
            vIpi.idprodutosipi = CInt(lblidprodutosipi.Text)
            vIpi.Editar()
        Else
            vIpi.Gravar()
        End If
        MostraTributos()
    End Sub

    ''' <summary>
    ''' Follows the same insert-or-update pattern, for the PIS record.
    ''' </summary>
    Private Sub btnGravaPis_Click(sender As Object, e As EventArgs) Handles btnGravaPis.Click
        If PodeGravarTributo(lblidtribpis) = False Then Exit Sub
        Dim vPis As New clnProdutospis
        vPis.codproduto = CInt(txtCodProduto.Text)
        vPis.idtribpis = CInt(lblidtribpis.Text)
        vPis.tipocalcpisprod = Math.Max(cbotipocalcipiprod.SelectedIndex, 0)
        vPis.tipocalcsttribt = Math.Max(cbotipocalcsttribt.SelectedIndex, 0)
        vPis.vbcpis = Valor(mskvbcpis)
        vPis.ppis = Valor(mskppis)
        vPis.qbcprod = Valor(mskqbcprod)
        vPis.valiqprod = Valor(mskvaliqprod)
        If IsNumeric(lblidprodutospis.Text) Then
            vPis.idprodutospis = CInt(lblidprodutospis.Text)
            vPis.Editar()
        Else
            vPis.Gravar()
        End If
        MostraTributos()
    End Sub

    ''' <summary>
    ''' Follows the same insert-or-update pattern for COFINS, with the same start date rule as ICMS
    ''' and IPI.
    ''' </summary>
    Private Sub btnGravaCofins_Click(sender As Object, e As EventArgs) Handles btnGravaCofins.Click
        If PodeGravarTributo(lblidtribcofins) = False Then Exit Sub
        Dim vCofins As New clnProdutoscofins
        vCofins.codproduto = CInt(txtCodProduto.Text)
        vCofins.idtribcofins = CInt(lblidtribcofins.Text)
        vCofins.tipocalccofinsprod = Math.Max(cbotipocalccofinsprod.SelectedIndex, 0)
        vCofins.tipocalcsttribtcofins = Math.Max(cbotipocalcsttribtcofins.SelectedIndex, 0)
        vCofins.vbccofins = Valor(mskvbccofins)
        vCofins.pcofins = Valor(mskpcofins)
        vCofins.valiqprodcofins = Valor(mskvaliqprodcofins)
        vCofins.qbcprodcofins = Valor(mskqbcprodcofins)
        vCofins.datainicio = Today
        If IsNumeric(lblidprodutoscofins.Text) Then
            vCofins.idprodutoscofins = CInt(lblidprodutoscofins.Text)
            vCofins.Editar()
        Else
            vCofins.Gravar()
        End If
        MostraTributos()
    End Sub

    ''' <summary>The import tax's base, customs expenses and IOF are product fields: they are saved with it.</summary>
    Private Sub btnGravaII_Click(sender As Object, e As EventArgs) Handles btnGravaII.Click
        ' Delegates to the product's change handler instead of saving a separate tax record.
        cmdAlterar_Click(sender, e)
    End Sub

#End Region

#Region "Itens unitários, kit e grade"

    ''' <summary>
    ''' Toggling the filter rebuilds the unit item grid.
    ''' </summary>
    Private Sub chkDisponiveis_CheckedChanged(sender As Object, e As EventArgs) Handles chkDisponiveis.CheckedChanged
        atualizaGridGrade()
    End Sub

    Private Sub Dgv1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1.CellContentClick
        ' Clicks on the header row arrive with RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' The first column holds the item id that lblidprodutosgrade keeps for later actions.
        lblidprodutosgrade.Text = Dgv1.Rows(e.RowIndex).Cells(0).Value.ToString
    End Sub

    Private Sub Dgv1_CurrentCellChanged(sender As Object, e As EventArgs) Handles Dgv1.CurrentCellChanged
        ' CurrentRow is Nothing while the grid is empty or being rebound, and a cell value can be
        ' Nothing. The empty Catch lets the label keep its previous id in those cases.
        Try
            lblidprodutosgrade.Text = Dgv1.CurrentRow.Cells(0).Value.ToString
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Makes the items missing for the current stock and shows the list again.</summary>
    Private Sub btnGerarItens_Click(sender As Object, e As EventArgs) Handles btnGerarItens.Click
        ' The items are made before the grid reloads, so the new ones appear at once.
        atualizaIntensUnitarios()
        atualizaGridGrade()
    End Sub

#End Region

#Region "Ajuda e reservas"

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Dim vTexto As New StringBuilder
        ' Every line but the last ends with a line break, so the help box has no trailing blank
        ' line.
        vTexto.Append("0 - Simples: o estoque é só a quantidade do produto.").Append(Environment.NewLine)
        vTexto.Append("1 - Itens unitários: cada peça tem seus dados (nº de série, lacre, lote, validade, cor, tamanho). Use Gerar para criar os itens do estoque atual e Detalhes para vê-los.").Append(Environment.NewLine)
        vTexto.Append("2 - Kit: o produto é formado por outros produtos (Montar Kit); seu preço é a soma dos itens.").Append(Environment.NewLine)
        vTexto.Append("3 - Grade: o produto tem variações em linha e coluna (ex.: cor x tamanho), cada uma com estoque e preço (Montar Grade).")
        ajudaContextual(Me, "Tipo de controle do produto", vTexto.ToString)
    End Sub

    Private Sub btnHelpEstoque_Click(sender As Object, e As EventArgs) Handles btnHelpEstoque.Click
        Dim vTexto As New StringBuilder
        vTexto.Append("Giro médio: quantidade que sai por dia.").Append(Environment.NewLine)
        ' A worked case of the formulas shown: a turnover of 4 per day and a lead time of 10 days
        ' give a minimum of 40, an order point of 80 and a maximum of 120.
        vTexto.Append("Estoque mínimo = Prazo de reposição x Giro médio.").Append(Environment.NewLine)
        vTexto.Append("Ponto de pedido = Estoque mínimo + Prazo de reposição x Giro médio: ao chegar nele, faça o pedido.").Append(Environment.NewLine)
        vTexto.Append("Estoque máximo = Estoque mínimo + Ponto de pedido.").Append(Environment.NewLine)
        vTexto.Append("Reservado: vendido ou orçado e ainda não entregue. Livre: o estoque menos o reservado.")
        ajudaContextual(Me, "Estoque", vTexto.ToString)
    End Sub

    Private Sub btnAjudaPreco_Click(sender As Object, e As EventArgs) Handles btnAjudaPreco.Click
        Dim vTexto As New StringBuilder
        vTexto.Append("Custo = Preço de custo + Custo da embalagem (venda) + Frete + Outros custos + Encargos (aba Custos/Encargos).").Append(Environment.NewLine)
        ' A worked case of the methods shown: a cost of 100 with a margin of 25 gives 125 by
        ' method 1 and 133,33 by method 2 (100 / 0,75).
        vTexto.Append("Método 1 - Margem sobre o custo: Preço = Custo x (1 + Margem/100).").Append(Environment.NewLine)
        vTexto.Append("Método 2 - Margem sobre o preço de venda: Preço = Custo / (1 - Margem/100).").Append(Environment.NewLine)
        vTexto.Append("Método 3 - Taxa de marcação: Preço = Custo x (1 + Taxa/100).").Append(Environment.NewLine)
        vTexto.Append("O cálculo usa os dados gravados: altere e grave o produto antes de calcular.")
        ajudaContextual(Me, "Formação do preço de venda", vTexto.ToString)
    End Sub

    ''' <summary>Lists the quotes that reserve the product.</summary>
    Private Sub btnReservados_Click(sender As Object, e As EventArgs) Handles btnReservados.Click
        If IsNumeric(txtCodProduto.Text) = False Then Exit Sub
        Dim vObjeto As New clnprodutos
        Dim vTexto As New StringBuilder
        ' Each reserving quote becomes one line with its number, its short date and its quantity
        ' shown with vCasasDecimais decimals. With no rows, the help box opens empty.
        For Each vLinha As DataRow In vObjeto.pesquisarReservas(CInt(txtCodProduto.Text)).Tables(0).Rows
            vTexto.Append("Orçamento Nº " & vLinha("idorcamento").ToString & " - " & CDate(vLinha("data")).ToShortDateString & " - Qtd.: " & FormatNumber(vLinha("qtd"), vCasasDecimais)).Append(Environment.NewLine)
        Next
        ajudaContextual(Me, "Reservas de " & txtDescricao.Text.Trim, vTexto.ToString)
    End Sub

#End Region

#Region "Formulário"

    Private Sub frmProdutos_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            ' Stores the negated press point. Adding it to the screen pointer position keeps the
            ' form's corner at the same distance from the pointer as at the press.
            mouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If
    End Sub

    Private Sub frmProdutos_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If isMouseDown Then
            ' For example, pressed at (30, 10) with the pointer now at screen (500, 300), the form
            ' moves to (470, 290).
            Dim mousePos = MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            Location = mousePos
        End If
    End Sub

    Private Sub frmProdutos_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        If e.Button = MouseButtons.Left Then
            ' Only releasing the left button ends the drag.
            isMouseDown = False
        End If
    End Sub

    Private Sub frmProdutos_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        ' Only flat forms draw their title. After the drawing is rotated by -90 degrees, the title
        ' is painted upward along the left edge, starting 5 pixels in and 15 pixels above the
        ' bottom.
        If vFlatForm Then
            Dim fonte As Font = New Font("Arial", 10, FontStyle.Bold)
            e.Graphics.TranslateTransform(5, Me.ClientSize.Height - 15)
            e.Graphics.RotateTransform(-90)
            e.Graphics.DrawString(Me.Text.ToUpper, fonte, Brushes.White, 0, 0, StringFormat.GenericTypographic)
            ' A new font is made on every paint, so it is disposed each time the paint handler
            ' runs.
            fonte.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The tax tabs (TabControl3) sit below the product tabs when the form is tall enough for both
    ''' (maximized); at the opening height only the product tabs show.
    ''' </summary>
    Private Sub frmProdutos_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' The space inside GroupBox1 below TabControl1's top, less 8 pixels of margin, is shared
        ' by both tab controls.
        Dim vAltura As Integer = GroupBox1.Height - TabControl1.Top - 8
        ' TabControl3 shows only if TabControl1 would still keep at least 154 pixels. With vAltura
        ' 572 and TabControl3 300 high, 268 is left and both show; with vAltura 400, only 96 is
        ' left and TabControl3 is hidden.
        TabControl3.Visible = vAltura - TabControl3.Height - 4 >= 154
        ' When TabControl3 is hidden, TabControl1 takes the whole height.
        TabControl1.Height = If(TabControl3.Visible, vAltura - TabControl3.Height - 4, vAltura)
        ' TabControl3 always sits 4 pixels below TabControl1, even while hidden.
        TabControl3.Top = TabControl1.Bottom + 4
    End Sub

#End Region

End Class
