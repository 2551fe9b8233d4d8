Imports System.Text

Partial Public Class frmOrcamentoServicoRapido
    Inherits Form

    ''' <summary>
    ''' Saves the service done (the intervention: technician, date, defect, solution and value) and
    ''' then, as Adicionar does, the parts of its standard service and the quote with its totals.
    ''' </summary>
    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click
        ' The permission check comes before the status check, so a user without rights sees only
        ' the permission message.
        If Not PodeAlterar(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' possuiandamento shows its own message when it blocks, so this line only stops the save.
        If possuiandamento() Then Exit Sub
        ' Every missing field is collected into one message, one per line, so the user sees all
        ' problems at once.
        Dim vMsg As New StringBuilder
        ' After a failed technician lookup the code label holds "xx", which fails this check.
        If Not IsNumeric(lblcodtecnico.Text) Then vMsg.Append("Informe o técnico").Append(vbCr)
        If txtdescsolucao.Text.Trim = "" Then vMsg.Append("Informe o serviço realizado").Append(vbCr)
        If Not IsNumeric(mskValor.Text) Then vMsg.Append("Informe o valor do serviço").Append(vbCr)
        If vMsg.ToString <> "" Then
            MsgBox(vMsg.ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim oIntervencao As New clnOsintervencoes
        oIntervencao.idos = CInt(txtCodigo.Text)
        oIntervencao.codtecnico = CInt(lblcodtecnico.Text)
        oIntervencao.data = mskdata.Value.Date
        ' The start time is the moment of saving, not a typed value, and it is rewritten on every
        ' edit too.
        oIntervencao.horarioinicio = Format(Date.Now, "HH:mm")
        ' The "0" prefix makes an empty defect id parse as zero, so "" gives 0 and "12" gives 12.
        oIntervencao.iddefeitoconstatado = CInt("0" & lblIdDefeito.Text)
        oIntervencao.descdefeitoconstatado = cboIdDefeito.Text
        oIntervencao.descsolucao = txtdescsolucao.Text.Trim
        oIntervencao.valor = CDec(mskValor.Text)
        Try
            ' A numeric intervention id means the intervention is already stored and is edited;
            ' otherwise a new row is inserted.
            If IsNumeric(lblidosintervencoes.Text) Then
                oIntervencao.Editar(CInt(lblidosintervencoes.Text))
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "INTERVENÇÃO TÉCNICA", CInt(txtCodigo.Text), vdadosoriginaisInt, vdadosatuaisInt, "tbosintervencoes")
            Else
                ' The new id from Gravar goes into the label, whose TextChanged reloads the
                ' intervention and enables the product controls.
                lblidosintervencoes.Text = oIntervencao.Gravar()
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "INTERVENÇÃO TÉCNICA", CInt(txtCodigo.Text), vdadosoriginaisInt, vdadosatuaisInt, "tbosintervencoes")
            End If
        Catch ex As Exception
            ' Returning here means no parts are added and the quote is not saved.
            MsgBox("Ocorreu erro ao tentar gravar a intervenção: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' The add-part handler adds the standard service's parts, clears the intervention form,
        ' inserts the quote header if none is loaded, and saves the quote.
        BtnAdicionaProduto_Click(sender, e)
        ' Unless the parts loop failed, the intervention id is empty by now, so this clears the
        ' single-intervention grid without recalculating.
        AtualizaGridProdutos(dtvProdutos)
    End Sub

    ''' <summary>
    ''' Saves the quote of the order (tborcamentosserv): payment condition, discounts and surcharges
    ''' and the totals of its services and parts as they now stand.
    ''' </summary>
    Private Sub gravarOrcamento()
        Dim oOrcamento As New clnOrcamentosserv
        ' The quote is found by order id; with no quote nothing is saved, so
        ' BtnAdicionaProduto_Click inserts the header before calling this.
        oOrcamento.Buscar("idos", txtCodigo.Text)
        If oOrcamento.NumRegistros = 0 Then Exit Sub
        ' Setting this label fires its TextChanged, which enables alter, delete and print.
        lblIdOrcamento.Text = oOrcamento.idorcamentoserv
        ' Totals are recomputed from the database before they are copied. This also rewrites the
        ' discount and surcharge amounts from the percentage labels.
        CalculaValorTotal()
        With oOrcamento
            ' A non-numeric condition leaves codcondicaopg as Buscar loaded it.
            If IsNumeric(lblCodCondicaoPg.Text) Then .codcondicaopg = CInt(lblCodCondicaoPg.Text)
            ' An empty payment term is stored as 0.
            .prazopgdias = CInt("0" & mskPrazoPgDias.Text.Trim)
            .valorservicos = CDec(lblValorServicos.Text)
            .valorprodutos = CDec(lblValorPecas.Text)
            .valortotal = CDec(lblTotalGeral.Text)
            ' Each percentage and amount pair was brought into agreement by CalculaValorTotal just
            ' above.
            .acrescimopercpro = CDec(lblPercAcrescimoPg.Text)
            .acrescimopercserv = CDec(lblPercAcrescimoServ.Text)
            .acrescimorealprod = CDec(mskAcrescimoPg.Text)
            .acrescimorealserv = CDec(mskAcrescimoServ.Text)
            .descontopercprod = CDec(lblPercDescontoPg.Text)
            .descontopercserv = CDec(lblPercDescontoServ.Text)
            .descontorealprod = CDec(mskDescontoPg.Text)
            .descontorealserv = CDec(mskDescontoServ.Text)
            .concluso = chkConcluso.Checked
            .aprovado = chkaprovado.Checked
        End With
        Try
            ' A failure is only reported, and the method returns normally, so its caller carries
            ' on.
            oOrcamento.AtualizaStatusInicial()
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "ORÇAMENTO DE SERVIÇOS P/ O.S.", CInt(txtCodigo.Text), vdadosoriginaisOrc, vdadosatuaisOrc, "tborcamentosserv")
        Catch ex As Exception
            MsgBox("Ocorreu um erro ao tentar gravar o orçamento: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>A standard service code brings its solution, defect and average value.</summary>
    Private Sub txtIdCodServico_LostFocus(sender As Object, e As EventArgs) Handles txtIdCodServico.LostFocus
        ' Empty or non-numeric codes are ignored without a message.
        If Not IsNumeric(txtIdCodServico.Text) Then Exit Sub
        Dim oServico As New clnCodserv
        Dim vDs As DataSet = oServico.Pesquisar("tbcodserv.idcodserv", "=", txtIdCodServico.Text, "System.Integer")
        If vDs.Tables(0).Rows.Count = 0 Then
            MsgBox("Código de Serviço padrão não existe", MsgBoxStyle.Information, Me.Text)
            ' The code is cleared so BtnAdicionaProduto_Click, which needs a numeric code, adds no
            ' parts for it.
            txtIdCodServico.Text = ""
            Exit Sub
        End If
        txtdescsolucao.Text = vDs.Tables(0).Rows(0)("solucao").ToString
        ' The standard service's average value becomes the suggested service value, shown with two
        ' decimals.
        mskValor.Text = FormatNumber(vDs.Tables(0).Rows(0)("valormediosolucao"), 2)
        cboIdDefeito.Text = vDs.Tables(0).Rows(0)("defeito").ToString
        ' The defect id is found from its description and goes into lblIdDefeito, which
        ' cmdAlterar_Click stores.
        BuscaCodigoLabel(lblIdDefeito, "tbdefeitos", "descricao", cboIdDefeito.Text, "iddefeito")
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub btnPesquisaProduto_Click(sender As Object, e As EventArgs) Handles btnPesquisaProduto.Click
        ' A form that is already shown cannot be opened with ShowDialog, so a visible instance is
        ' closed first.
        If frmConsultaProdutos.Visible Then
            frmConsultaProdutos.Close()
        End If
        frmConsultaProdutos.Owner = Me
        ' The typed text is passed to the search form through its Tag.
        frmConsultaProdutos.Tag = txtPesquisaProduto.Text.Trim
        frmConsultaProdutos.ShowDialog()
        ' Focus moves to the quantity once the dialog closes.
        mskQtdProduto.Focus()
    End Sub

    ''' <summary>The product chosen shows its description, price, unit and stock.</summary>
    Private Sub lblCodigoProduto_TextChanged(sender As Object, e As EventArgs) Handles lblCodigoProduto.TextChanged
        ' LimpaItem also clears this label; the empty text stops here.
        If Not IsNumeric(lblCodigoProduto.Text) Then Exit Sub
        Dim vDs As DataSet = New clnprodutos().pesquisar("codproduto", "=", lblCodigoProduto.Text, "System.Integer")
        ' The fields are filled only for exactly one match; no match or several leave them
        ' unchanged.
        If vDs.Tables(0).Rows.Count <> 1 Then Exit Sub
        Dim vLinha As DataRow = vDs.Tables(0).Rows(0)
        lblDescricaoProduto.Text = vLinha("descricao").ToString.Trim
        lblDescricaoDetalhada.Text = vLinha("descricaoamp").ToString
        lblEan.Text = vLinha("codigodebarras").ToString
        lblCodUnd.Text = vLinha("undvenda").ToString
        mskUnitarioProduto.Text = FormatNumber(If(IsDBNull(vLinha("precodevenda")), 0, vLinha("precodevenda")), 2)
        lblEstoqueAtual.Text = "Qtd.: (" & FormatNumber(If(IsDBNull(vLinha("qtdestoqueatual")), 0, vLinha("qtdestoqueatual")), 2) & ")"
        ' The reserve box is checked only for positive stock; null stock counts as 0.
        chkestoquereservado.Checked = If(IsDBNull(vLinha("qtdestoqueatual")), 0, vLinha("qtdestoqueatual")) > 0
    End Sub

    Private Sub txtPesquisaProduto_GotFocus(sender As Object, e As EventArgs) Handles txtPesquisaProduto.GotFocus
        txtPesquisaProduto.BackColor = vCorDestaqueCampo
    End Sub

    ''' <summary>A product code typed is taken at once; any other text opens the product search.</summary>
    Private Sub txtPesquisaProduto_LostFocus(sender As Object, e As EventArgs) Handles txtPesquisaProduto.LostFocus
        txtPesquisaProduto.BackColor = vCorPadraoCampo
        If txtPesquisaProduto.Text.Trim = "" Then Exit Sub
        ' AndAlso keeps CInt from running on text that is not numeric; when BuscaDescricao
        ' succeeds, the typed text is cleared.
        If IsNumeric(txtPesquisaProduto.Text) AndAlso BuscaDescricao(lblCodigoProduto, "tbprodutos", "codproduto", CInt(txtPesquisaProduto.Text), "codproduto") Then
            txtPesquisaProduto.Text = ""
        Else
            ' Any other text, or a code that was not found, opens the search with that text.
            btnPesquisaProduto_Click(sender, e)
        End If
    End Sub

    Private Sub txtdescsolucao_GotFocus(sender As Object, e As EventArgs) Handles txtdescsolucao.GotFocus
        txtdescsolucao.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtdescsolucao_LostFocus(sender As Object, e As EventArgs) Handles txtdescsolucao.LostFocus
        txtdescsolucao.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>
    ''' One handler serves the quantity, unit price and service value boxes. Since sender is an
    ''' Object, SelectAll and BackColor are resolved at run time.
    ''' </summary>
    Private Sub mskNumero_GotFocus(sender As Object, e As EventArgs) Handles mskQtdProduto.GotFocus, mskUnitarioProduto.GotFocus, mskValor.GotFocus
        apagaValorZero(sender)
        sender.SelectAll()
        sender.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskNumero_KeyUp(sender As Object, e As KeyEventArgs) Handles mskQtdProduto.KeyUp, mskUnitarioProduto.KeyUp, mskValor.KeyUp
        ' Tab is skipped so that moving focus does not reformat the text.
        If e.KeyCode = Keys.Tab Then Exit Sub
        sender.Text = FormataNum(sender, 6, e, 2)
        ' The caret goes to the end after each reformat so typing continues at the right.
        sender.SelectionStart = Len(sender.Text)
    End Sub

    Private Sub mskNumero_LostFocus(sender As Object, e As EventArgs) Handles mskQtdProduto.LostFocus, mskUnitarioProduto.LostFocus, mskValor.LostFocus
        ' The value is formatted with two decimals when the box loses focus.
        geraValorZero(sender)
        sender.Text = FormatNumber(sender.Text, 2)
        sender.BackColor = vCorPadraoCampo
    End Sub

End Class
