Partial Public Class frmSaidaEstoque
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True only around the lookup that btnNovo_Click starts, and back to False right after
    ''' it, so only that one call to txtCodigo_LostFocus sees it.
    ''' </summary>
    Private vNovoRegistro As Boolean = False

    ''' <summary>
    ''' Paints every page of the given tab control with the form background colour, so the pages
    ''' match the rest of the form.
    ''' </summary>
    Private Sub ConfigTab(ByVal pTab As TabControl)
        For Each vPagina As TabPage In pTab.TabPages
            vPagina.BackColor = vCorFundoFormulario
        Next
    End Sub

    ''' <summary>
    ''' Starts a new operation: code 99999 is looked up, and the flag sends the lookup to its
    ''' not-found branch, so the form clears and shows "&lt;AUT&gt;". The quote itself is written when
    ''' its first product is added.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        ' Clearing comes first, so the lookup below starts from blank fields, an empty grid and
        ' mVenda set to False.
        LimpaFormSaidaEstoque()
        vNovoRegistro = True
        txtCodigo.Text = "99999"
        txtCodigo_LostFocus(sender, e)
        ' Reset right after the lookup, so any later loss of focus on txtCodigo runs the lookup
        ' with the flag off.
        vNovoRegistro = False
        ' Index 0 is the quote. If this changes the index, cboOperacao_SelectedIndexChanged fills
        ' in a missing validity date.
        cboOperacao.SelectedIndex = 0
        ' With no numeric customer code, the operation starts on the consumer customer held in
        ' vCodClienteConsumidor.
        If Not IsNumeric(lblCodCliente.Text) Then lblCodCliente.Text = vCodClienteConsumidor
        txtPesquisaProduto.Focus()
    End Sub

    ''' <summary>
    ''' The form is cleared before the search dialog opens, so an abandoned search leaves the form
    ''' empty rather than showing the previous operation.
    ''' </summary>
    Private Sub btnPesquisaOperacao_Click(sender As Object, e As EventArgs) Handles btnPesquisaOperacao.Click
        LimpaFormSaidaEstoque()
        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa"
        FrmConsulta.Tag = "TBORCAMENTOS"
        FrmConsulta.ShowDialog()
        ' After the modal dialog closes, a numeric code in txtCodigo is loaded through the same
        ' lookup that runs when the code field loses focus. Anything else loads nothing.
        If IsNumeric(txtCodigo.Text) Then
            txtCodigo_LostFocus(sender, e)
        End If
    End Sub

    Private Sub btnPesquisaProduto_Click(sender As Object, e As EventArgs) Handles btnPesquisaProduto.Click
        ' Text after "*" is the search term, as in the product lookup ("3*parafuso" searches "parafuso").
        Dim i As Integer = InStr(txtPesquisaProduto.Text.Trim, "*") + 1
        ' ShowDialog throws on a form that is already visible, so an open instance is closed
        ' first.
        If frmConsultaProdutos.Visible Then
            frmConsultaProdutos.Close()
        End If
        frmConsultaProdutos.Owner = Me
        ' Without "*", InStr gives 0, so i is 1 and the whole trimmed text is the term. Mid caps
        ' the term at 100 characters.
        frmConsultaProdutos.Tag = Mid(txtPesquisaProduto.Text.Trim, i, 100)
        frmConsultaProdutos.ShowDialog()
        ' Once the search closes, focus goes to the quantity, the next field needed before adding.
        mskQtdProduto.Focus()
    End Sub

    ''' <summary>
    ''' Adds the product on screen to the quote. The first item of a new operation writes the quote
    ''' itself (seller, consumer customer, today) and puts its code in txtCodigo.
    ''' </summary>
    Private Sub btnAdicionaProduto_Click(sender As Object, e As EventArgs) Handles btnAdicionaProduto.Click
        ' Every failed check adds one line, so the user sees all the problems in one message box
        ' instead of one per click.
        Dim vMsg As New System.Text.StringBuilder
        If Not IsNumeric(lblCodigoProduto.Text) Then
            vMsg.Append("Informe pelo menos um produto antes de adicionar").Append(Chr(13))
        End If
        ' A quantity of zero counts as missing, the same as a non-numeric one.
        If Not IsNumeric(mskQtdProduto.Text) OrElse CDec(mskQtdProduto.Text) = 0 Then
            vMsg.Append("Informe a quantidade do produto").Append(Chr(13))
        End If
        ' The discount is only compared once the unit price is known to be valid. A discount equal
        ' to the price is rejected too: unit 10,00 with discount 10,00 fails.
        If Not IsNumeric(mskUnitarioProduto.Text) OrElse CDec(mskUnitarioProduto.Text) = 0 Then
            vMsg.Append("Produto sem valor unitário informado").Append(Chr(13))
        ElseIf IsNumeric(mskDescontoProduto.Text) AndAlso CDec(mskDescontoProduto.Text) >= CDec(mskUnitarioProduto.Text) Then
            vMsg.Append("O valor unitário não pode ser menor ou igual ao valor do desconto").Append(Chr(13))
        End If
        ' mVenda marks a sale already closed. No item can be added to it.
        If mVenda Then
            vMsg.Append("Essa venda já foi fechada. Caso necessite alterá-la, solicite o extorno ao responsável!").Append(Chr(13))
        End If
        ' Any message stops here, before anything is written to the database.
        If vMsg.ToString <> "" Then
            MsgBox(vMsg.ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' For a unit that does not accept fractions, the quantity is rounded to a whole number.
        ' For example, 2,6 becomes 3.
        If Not aceitaFracionamento(lblCodUnd.Text) Then
            mskQtdProduto.Text = FormatNumber(mskQtdProduto.Text, 0)
        End If

        ' A non-numeric code means the quote does not exist yet. Only this path writes its header,
        ' and only here are permission and qtdTesteAtingido checked.
        If Not IsNumeric(txtCodigo.Text) Then
            If Not PodeIncluir(Me.Name) Then
                MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If
            ' qtdTesteAtingido returning True ends the click with no message from this method.
            If qtdTesteAtingido() Then Exit Sub
            ' A missing seller falls back to the logged-in user.
            If Not IsNumeric(lblIdVendedor.Text) Then lblIdVendedor.Text = varCodUsuario
            If Not IsNumeric(lblCodCliente.Text) Then lblCodCliente.Text = vCodClienteConsumidor
            Dim oOrcamento As New clnOrcamentos
            ' The authentication (moment and seller) tells this quote from one saved at the same time elsewhere.
            oOrcamento.autenticacao = Date.Now.ToString("yyyyMMddHHmmssfff") & lblIdVendedor.Text
            oOrcamento.codvendedor = CInt(lblIdVendedor.Text)
            oOrcamento.codcliente = CInt(lblCodCliente.Text)
            ' The operation type is the first character of the combo text. For example, "2 - ..."
            ' gives 2, and a text that does not start with a digit gives 1.
            oOrcamento.tipooperacao = If(IsNumeric(Mid(cboOperacao.Text, 1, 1)), CInt(Mid(cboOperacao.Text, 1, 1)), 1)
            ' The validity is set only when the field holds a date. Otherwise it stays unset on
            ' the new quote.
            If IsDate(mskValidade.Text) Then oOrcamento.validade = CDate(mskValidade.Text)
            oOrcamento.dataorcamento = Date.Today
            ' TimeOfDay text is "hh:mm:ss.fffffff", so its first 5 characters give hours and
            ' minutes. For example, 14:07:33.12 becomes "14:07".
            oOrcamento.horarioorcamento = Mid(Date.Now.TimeOfDay.ToString, 1, 5)
            ' If the header fails to save, the click ends before any item is written, so no item
            ' is left without its quote.
            Try
                oOrcamento.Gravar()
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try
            ' The new code is found by searching for the authentication just saved, and from here
            ' on txtCodigo is numeric.
            txtCodigo.Text = oOrcamento.BuscarCod(oOrcamento.autenticacao)
            lblHash.Text = oOrcamento.autenticacao
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tborcamentos")
            ' With the quote open, it can be confirmed, and Novo is disabled so a second quote
            ' cannot be started over it.
            btnConfirmarOperacao.Enabled = True
            btnNovo.Enabled = False
        End If

        Dim oItem As New clnOrcamentositens
        ' txtCodigo is numeric here: either it already was, or the header block above just filled
        ' it.
        oItem.idorcamento = CInt(txtCodigo.Text)
        ' BuscarCod is called only after idorcamento is assigned on the item.
        oItem.item = oItem.BuscarCod
        oItem.codproduto = CInt(lblCodigoProduto.Text)
        oItem.qtd = CDec(mskQtdProduto.Text)
        ' The "0" prefix makes an empty discount parse as 0. A typed "5,00" becomes "05,00", which
        ' is still 5.
        oItem.desconto = CDec("0" & mskDescontoProduto.Text)
        oItem.unitario = CDec(mskUnitarioProduto.Text)
        ' The unit, cost, lot and variation are optional. Each one is set only when its label
        ' holds a number.
        If IsNumeric(lblCodUnd.Text) Then oItem.codund = CInt(lblCodUnd.Text)
        If IsNumeric(lblprecocusto.Text) Then oItem.precocusto = CDec(lblprecocusto.Text)
        If IsNumeric(lblIdLote.Text) Then oItem.idlote = CInt(lblIdLote.Text)
        If IsNumeric(lblidprodutovariacao.Text) Then oItem.idprodutovariacao = CInt(lblidprodutovariacao.Text)
        Try
            ' If the item fails to save, a header written earlier in this click stays saved with
            ' txtCodigo already filled.
            oItem.Gravar()
        Catch ex As Exception
            MsgBox("Ocorreu erro ao tentar gravar o item: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' The barcode variation flag is reset, so the next product starts without it.
        vEncontrouVariacaoPeloCodigoDeBarras = False
        ' The grid and totals are rebuilt from the database before the item fields are cleared for
        ' the next product.
        AtualizaGridProdutos()
        LimpaItem()
    End Sub

    ''' <summary>F8: the customer search (frmConsultaPessoas) writes the chosen code into lblCodCliente.</summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        frmConsultaPessoas.Owner = Me
        ' The Tag carries the typed text into the search as its starting term, and lblTabela
        ' selects the customer table.
        frmConsultaPessoas.Tag = txtPesqCliente.Text
        frmConsultaPessoas.lblTabela.Text = "TBCLIENTES"
        frmConsultaPessoas.ShowDialog()
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        ' Printing needs a saved quote. With no numeric code, nothing happens.
        If Not IsNumeric(txtCodigo.Text.Trim) Then
            Exit Sub
        End If
        frmImprimeVenda.Owner = Me
        frmImprimeVenda.Tag = txtCodigo.Text
        frmImprimeVenda.ShowDialog()
    End Sub

    Private Sub AtualizaGridProdutos()
        Dim oItens As New clnOrcamentositens
        ' The grid is rebuilt from scratch on every call with the rows of the quote in txtCodigo.
        ' No incremental update is made.
        Dim vDs As DataSet = oItens.PesquisarGridProdutos(txtCodigo.Text, "", True)
        dtvProdutos.Rows.Clear()
        For Each vLinha As DataRow In vDs.Tables(0).Rows
            ' When casasdecimais is null, 2 decimal places are used. Quantity is formatted with
            ' these places, while money columns always use 2.
            Dim vCasas As Integer = If(IsDBNull(vLinha("casasdecimais")), 2, CInt(vLinha("casasdecimais")))
            ' The values are given in the grid's column order. mostraItem reads them back by
            ' column name, so both sides must change together.
            dtvProdutos.Rows.Add(vLinha("item").ToString, vLinha("descricao").ToString, FormatNumber(vLinha("qtd"), vCasas),
                                 vLinha("und").ToString, FormatNumber(vLinha("desconto"), 2), FormatNumber(vLinha("unitario"), 2),
                                 FormatNumber(vLinha("total"), 2), vLinha("codproduto").ToString, vLinha("codigodebarras").ToString,
                                 vLinha("descricaoamp").ToString, vLinha("undvenda").ToString, vLinha("foto01").ToString,
                                 FormatNumber(vLinha("precocusto"), 2), vCasas, Not IsDBNull(vLinha("perecivel")) AndAlso CBool(vLinha("perecivel")),
                                 If(IsDBNull(vLinha("idprodutovariacao")), 0, vLinha("idprodutovariacao")))
        Next
        ' The total comes from the database through totalOrcamento, not from adding up the grid.
        ' Without a code it shows "0,00".
        If IsNumeric(txtCodigo.Text) Then
            lblValorTotalOperacao.Text = FormatNumber(oItens.totalOrcamento(CInt(txtCodigo.Text)), 2)
        Else
            lblValorTotalOperacao.Text = "0,00"
        End If
        ' CalculaValorTotal runs after the total label is set, so it works on the current total.
        CalculaValorTotal()
        LimpaCamposProduto()
        lblItem.Text = ""
        ' After a rebuild no line is selected, so lblItem is emptied and ConfigButtons(False)
        ' runs. Only the operation search stays enabled.
        ConfigButtons(False)
        btnPesquisaOperacao.Enabled = True
    End Sub

    ''' <summary>Shows the grid line pLinha in the product fields, ready to be changed or removed.</summary>
    Private Sub mostraItem(ByVal pLinha As Integer)
        ' An index outside the grid is ignored, including -1 and any index into an empty grid.
        If pLinha < 0 OrElse pLinha >= dtvProdutos.Rows.Count Then Exit Sub
        With dtvProdutos.Rows(pLinha)
            lblItem.Text = .Cells("item").Value
            lblDescricaoProduto.Text = .Cells("descricao").Value
            lblDescricaoDetalhada.Text = .Cells("descricaoamp").Value
            lblEan.Text = .Cells("codigodebarras").Value
            lblund.Text = .Cells("und").Value
            lblCodUnd.Text = .Cells("undvenda").Value
            lblidfoto.Text = .Cells("foto01").Value
            ' vCasasDecimais follows the shown line's decimal places from the grid.
            vCasasDecimais = .Cells("casasdecimais").Value
            mskQtdProduto.Text = .Cells("qtd").Value
            mskDescontoProduto.Text = .Cells("desconto").Value
            mskUnitarioProduto.Text = .Cells("unitario").Value
            lblprecocusto.Text = .Cells("precocusto").Value
            lblidprodutovariacao.Text = .Cells("idprodutovariacao").Value
            lblCodigoProduto.Text = .Cells("codigo").Value
        End With
        ' ConfigButtons gets Not mVenda, so the buttons it controls are enabled for a line only
        ' while the sale is not closed.
        ConfigButtons(Not mVenda)
        btnPesquisaOperacao.Enabled = True
    End Sub

    Private Sub LimpaFormSaidaEstoque()
        LimpaCamposProduto()
        LimparForm(GroupBox2)
        LimparForm(GroupBox3)
        lblCodCondicaoPg.Text = ""
        lblCodCliente.Text = ""
        lblHash.Text = ""
        ' mVenda is reset so the next operation starts open for changes.
        mVenda = False
        AtualizaGridProdutos()
        ' The order matters: ModoEdicao(True) also enables Confirm, and the next line disables it
        ' again. Only adding the first item turns it back on.
        ModoEdicao(True)
        btnConfirmarOperacao.Enabled = False
        btnNovo.Enabled = True
    End Sub

    Private Sub LimpaItem()
        LimpaCamposProduto()
        lblItem.Text = ""
        lblCodUnd.Text = ""
        ' The price fields go back to "0,00" rather than empty, so adding without choosing a
        ' product again fails the unit price check.
        lblprecocusto.Text = "0,00"
        lblIdLote.Text = ""
        mskUnitarioProduto.Text = "0,00"
        txtPesquisaProduto.Text = ""
        txtPesquisaProduto.Focus()
    End Sub

    ''' <summary>
    ''' One switch for the header controls, the product area and the add and confirm buttons, so
    ''' they are always enabled or disabled together.
    ''' </summary>
    Private Sub ModoEdicao(ByVal pHabilitar As Boolean)
        btnConfirmarOperacao.Enabled = pHabilitar
        GroupBox2.Enabled = pHabilitar
        GroupBox5.Enabled = pHabilitar
        cboOperacao.Enabled = pHabilitar
        btnAdicionaProduto.Enabled = pHabilitar
    End Sub

    ''' <summary>
    ''' Turns the typed payment discount (pTipo 0) or surcharge (pTipo 1) into its percentage of the
    ''' operation total and shows the total to pay; with pGravar the amounts go to the quote too.
    ''' </summary>
    Private Sub CalculaPercentual(ByVal pTipo As Integer, ByVal pGravar As Boolean)
        ' A non-numeric total is treated as zero, so the CDec calls below do not fail on it.
        If Not IsNumeric(lblValorTotalOperacao.Text) Then lblValorTotalOperacao.Text = "0,00"
        geraValorZero(mskDescontoPg)
        geraValorZero(mskAcrescimoPg)
        Dim vTotal As Decimal = CDec(lblValorTotalOperacao.Text)
        Dim vDesconto As Decimal = CDec(mskDescontoPg.Text)
        Dim vAcrescimo As Decimal = CDec(mskAcrescimoPg.Text)
        ' With a zero total, no percentage is computed, which avoids dividing by zero. Only the
        ' amount to pay is updated.
        If vTotal > 0 Then
            If pTipo = 0 Then
                ' For example, a total of 200,00 with a discount of 10,00 gives 10 / 200 × 100 =
                ' 5,00 percent.
                mskPercDescontoPg.Text = FormatNumber(vDesconto / vTotal * 100, 2)
            Else
                mskPercAcrescimoPg.Text = FormatNumber(vAcrescimo / vTotal * 100, 2)
            End If
        End If
        ' To pay = total + surcharge − discount. For example, 200,00 + 0,00 − 10,00 gives 190,00.
        lblValorTotalPg.Text = FormatNumber(vTotal + vAcrescimo - vDesconto, 2)
        ' The amounts are written only when the quote exists. Before the first item there is
        ' nothing to update.
        If pGravar And IsNumeric(txtCodigo.Text) Then
            Dim oOrcamento As New clnOrcamentos
            oOrcamento.idorcamento = CInt(txtCodigo.Text)
            oOrcamento.desconto = vDesconto
            oOrcamento.acrescimo = vAcrescimo
            oOrcamento.valortotal = vTotal + vAcrescimo - vDesconto
            oOrcamento.AtualizaAcrescimoDesconto()
        End If
    End Sub

    ''' <summary>
    ''' Besides the payment fields, this locks the item's unit price and discount, and keeps the
    ''' state in vPodeDarDesconto.
    ''' </summary>
    Private Sub PermitirDesconto(ByVal pAcao As Boolean)
        mskDescontoPg.Enabled = pAcao
        mskAcrescimoPg.Enabled = pAcao
        mskPercDescontoPg.Enabled = pAcao
        mskPercAcrescimoPg.Enabled = pAcao
        mskPrazoPgDias.Enabled = pAcao
        mskUnitarioProduto.Enabled = pAcao
        mskDescontoProduto.Enabled = pAcao
        vPodeDarDesconto = pAcao
    End Sub

    ''' <summary>Discounts are open only to a seller whose user record allows them (podedesconto).</summary>
    Private Sub checaPermissaoVendedor()
        Dim oUsuario As New clnUsuario
        oUsuario.Buscar("codusuario", lblIdVendedor.Text)
        ' Discounts are allowed only when exactly one user is found and that user has
        ' podedesconto. Otherwise they are locked.
        PermitirDesconto(oUsuario.NumRegistros = 1 AndAlso oUsuario.podedesconto)
    End Sub

    Private Sub cboOperacao_GotFocus(sender As Object, e As EventArgs) Handles cboOperacao.GotFocus
        cboOperacao.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboOperacao_LostFocus(sender As Object, e As EventArgs) Handles cboOperacao.LostFocus
        cboOperacao.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>A quote (index 0) takes the validity the parameters give when it has none.</summary>
    Private Sub cboOperacao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboOperacao.SelectedIndexChanged
        ' The validity is set only when the field holds no date, so a date already typed is kept.
        ' The new date is today plus vPrazoValidadeOrcamento days.
        If cboOperacao.SelectedIndex = 0 And Not IsDate(mskValidade.Text) Then
            mskValidade.Text = Date.Today.AddDays(vPrazoValidadeOrcamento).ToString("dd/MM/yyyy")
        End If
    End Sub

    Private Sub dtvProdutos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtvProdutos.CellClick
        ' A click anywhere in a row takes the content-click path, so any cell shows its line.
        dtvProdutos_CellContentClick(sender, e)
    End Sub

    Private Sub dtvProdutos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtvProdutos.CellContentClick
        If e.RowIndex >= 0 Then
            mostraItem(e.RowIndex)
        End If
    End Sub

    Private Sub dtvProdutos_CurrentCellChanged(sender As Object, e As EventArgs) Handles dtvProdutos.CurrentCellChanged
        ' CurrentRow is Nothing when there is no current row, for example during the grid's
        ' Rows.Clear. The empty Catch ignores that case.
        Try
            mostraItem(dtvProdutos.CurrentRow.Index)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dtvProdutos_DoubleClick(sender As Object, e As EventArgs) Handles dtvProdutos.DoubleClick
    End Sub

    ''' <summary>The product's first photo (tbimagens id in lblidfoto) follows the product shown.</summary>
    Private Sub lblCodigoProduto_TextChanged(sender As Object, e As EventArgs) Handles lblCodigoProduto.TextChanged
        ' The old photo is cleared first, so a product without a photo id shows no image.
        picFoto01.Image = Nothing
        If IsNumeric(lblCodigoProduto.Text) And IsNumeric(lblidfoto.Text) Then
            ' Loads the image blob whose imagemid is lblidfoto into picFoto01.
            Call New clsDados().retornaBlobDeArquivoMy("tbimagens", "imagemid", lblidfoto.Text, "logo", "", picFoto01)
        End If
    End Sub

    Private Sub picFoto01_Click(sender As Object, e As EventArgs) Handles picFoto01.Click
    End Sub

    Private Sub txtPesquisaProduto_TextChanged(sender As Object, e As EventArgs) Handles txtPesquisaProduto.TextChanged
    End Sub

    Private Sub mskDescontoPg_GotFocus(sender As Object, e As EventArgs) Handles mskDescontoPg.GotFocus
        ' On entry the field is prepared for typing: apagaValorZero runs on it, its text is
        ' selected and it is highlighted.
        apagaValorZero(mskDescontoPg)
        mskDescontoPg.SelectAll()
        mskDescontoPg.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskDescontoPg_KeyUp(sender As Object, e As KeyEventArgs) Handles mskDescontoPg.KeyUp
        ' The key-up of the Tab that moves focus in is ignored, so arriving by Tab does not
        ' reformat the field or recalculate.
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskDescontoPg.Text = FormataNum(mskDescontoPg, 6, e, 2)
        mskDescontoPg.SelectionStart = Len(mskDescontoPg.Text)
        ' Each keystroke recomputes the percentage and the amount to pay, and with pGravar True it
        ' also writes them to the quote when one exists.
        CalculaPercentual(0, True)
    End Sub

    Private Sub mskDescontoPg_LostFocus(sender As Object, e As EventArgs) Handles mskDescontoPg.LostFocus
        geraValorZero(mskDescontoPg)
        mskDescontoPg.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskDescontoPg_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskDescontoPg.MaskInputRejected
    End Sub

    Private Sub mskAcrescimoPg_GotFocus(sender As Object, e As EventArgs) Handles mskAcrescimoPg.GotFocus
        apagaValorZero(mskAcrescimoPg)
        mskAcrescimoPg.SelectAll()
        mskAcrescimoPg.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskAcrescimoPg_KeyUp(sender As Object, e As KeyEventArgs) Handles mskAcrescimoPg.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskAcrescimoPg.Text = FormataNum(mskAcrescimoPg, 6, e, 2)
        mskAcrescimoPg.SelectionStart = Len(mskAcrescimoPg.Text)
        ' The same as the discount amount, with type 1 filling the surcharge percentage and
        ' saving.
        CalculaPercentual(1, True)
    End Sub

    Private Sub mskAcrescimoPg_LostFocus(sender As Object, e As EventArgs) Handles mskAcrescimoPg.LostFocus
        geraValorZero(mskAcrescimoPg)
        mskAcrescimoPg.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskAcrescimoPg_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskAcrescimoPg.MaskInputRejected
    End Sub

    Private Sub mskPercDescontoPg_GotFocus(sender As Object, e As EventArgs) Handles mskPercDescontoPg.GotFocus
        apagaValorZero(mskPercDescontoPg)
        mskPercDescontoPg.SelectAll()
        mskPercDescontoPg.BackColor = vCorDestaqueCampo
    End Sub

    ''' <summary>A typed percentage turns into the amount through CalculaValorTotal.</summary>
    Private Sub mskPercDescontoPg_KeyUp(sender As Object, e As KeyEventArgs) Handles mskPercDescontoPg.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskPercDescontoPg.Text = FormataNum(mskPercDescontoPg, 5, e, 2)
        mskPercDescontoPg.SelectionStart = Len(mskPercDescontoPg.Text)
        ' The amount is zeroed before CalculaValorTotal runs, so the amount is not left over from
        ' before the new percentage.
        mskDescontoPg.Text = "0,00"
        CalculaValorTotal()
    End Sub

    Private Sub mskPercDescontoPg_LostFocus(sender As Object, e As EventArgs) Handles mskPercDescontoPg.LostFocus
        geraValorZero(mskPercDescontoPg)
        mskPercDescontoPg.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskPercDescontoPg_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskPercDescontoPg.MaskInputRejected
    End Sub

    Private Sub mskPercAcrescimoPg_GotFocus(sender As Object, e As EventArgs) Handles mskPercAcrescimoPg.GotFocus
        apagaValorZero(mskPercAcrescimoPg)
        mskPercAcrescimoPg.SelectAll()
        mskPercAcrescimoPg.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskPercAcrescimoPg_KeyUp(sender As Object, e As KeyEventArgs) Handles mskPercAcrescimoPg.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskPercAcrescimoPg.Text = FormataNum(mskPercAcrescimoPg, 5, e, 2)
        mskPercAcrescimoPg.SelectionStart = Len(mskPercAcrescimoPg.Text)
        ' The surcharge amount is zeroed in the same way before CalculaValorTotal works from the
        ' typed percentage.
        mskAcrescimoPg.Text = "0,00"
        CalculaValorTotal()
    End Sub

    Private Sub mskPercAcrescimoPg_LostFocus(sender As Object, e As EventArgs) Handles mskPercAcrescimoPg.LostFocus
        geraValorZero(mskPercAcrescimoPg)
        mskPercAcrescimoPg.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskPercAcrescimoPg_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskPercAcrescimoPg.MaskInputRejected
    End Sub

    Private Sub mskPrazoPgDias_GotFocus(sender As Object, e As EventArgs) Handles mskPrazoPgDias.GotFocus
        mskPrazoPgDias.SelectAll()
        mskPrazoPgDias.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskPrazoPgDias_LostFocus(sender As Object, e As EventArgs) Handles mskPrazoPgDias.LostFocus
        ' On leaving, geraValorZero runs on the payment term field, as on the other payment
        ' fields.
        geraValorZero(mskPrazoPgDias)
        mskPrazoPgDias.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskPrazoPgDias_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskPrazoPgDias.MaskInputRejected
    End Sub

End Class
