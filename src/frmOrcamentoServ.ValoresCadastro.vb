Partial Public Class frmOrcamentoServ
    Inherits System.Windows.Forms.Form

#Region "Valores"

    ''' <summary>
    ''' Services (sum of the interventions), parts (qty x (unit price - discount)) and the order's costs;
    ''' a sum with no rows comes back null and becomes 0,00.
    ''' </summary>
    Public Sub CalculaValorTotal()
        ' The queries run only for a numeric order number. Each aggregate query returns exactly
        ' one row, so Rows(0) exists even when the order has no interventions or parts; in that
        ' case the sums come back as DBNull.
        If IsNumeric(txtCodigo.Text) Then
            Dim vDados As New clsDados
            ' Adds up value, cost and charges over every intervention of the order. The order
            ' number is passed as parameter @p0 rather than concatenated into the SQL.
            Dim vServ As DataRow = vDados.RetornarDataSet("select sum(valor), sum(custo), sum(encargos) from cat.tbosintervencoes where idos = @p0", CInt(txtCodigo.Text)).Tables(0).Rows(0)
            ' Parts are linked to the order only through their intervention, so the join keeps
            ' just the part rows whose intervention belongs to this order. For example, qty 2,
            ' unit 50,00 and discount 5,00 add 2 x 45,00 = 90,00 to the value sum.
            Dim vPecas As DataRow = vDados.RetornarDataSet("select sum(a.qtd * (a.unitario - a.desconto)), sum(a.qtd * a.precocusto), sum(a.encargosproduto) from cat.tborcamentosservprod a " &
                "inner join cat.tbosintervencoes b on b.idosintervencoes = a.idosintervencoes where b.idos = @p0", CInt(txtCodigo.Text)).Tables(0).Rows(0)
            ' A DBNull sum shows as 0,00. FormatNumber with two decimals produces the text that
            ' AtualizaValorOrcamento and gravarOrcamento later read back with CDec.
            lblValorServicos.Text = FormatNumber(If(IsDBNull(vServ(0)), 0, vServ(0)), 2)
            lblcustoservicos.Text = FormatNumber(If(IsDBNull(vServ(1)), 0, vServ(1)), 2)
            lblencargosservicos.Text = FormatNumber(If(IsDBNull(vServ(2)), 0, vServ(2)), 2)
            lblValorPecas.Text = FormatNumber(If(IsDBNull(vPecas(0)), 0, vPecas(0)), 2)
            lblcustoprodutos.Text = FormatNumber(If(IsDBNull(vPecas(1)), 0, vPecas(1)), 2)
            lblencargosprodutos.Text = FormatNumber(If(IsDBNull(vPecas(2)), 0, vPecas(2)), 2)
        Else
            ' Only the two value labels are reset here, because they are what
            ' AtualizaValorOrcamento adds into the subtotal.
            lblValorServicos.Text = "0,00"
            lblValorPecas.Text = "0,00"
        End If
        ' The totals are rebuilt from the labels, so the new service and parts values reach the
        ' grand total and the amount to pay straight away.
        AtualizaValorOrcamento()
    End Sub

    ''' <summary>
    ''' Grand total = services + parts + surcharges (on parts, on services and overall) - discounts (likewise);
    ''' the amount to pay is the grand total less the advance. Services 100,00 and parts 200,00 with a
    ''' 20,00 discount on parts and a 5,00 surcharge on services give 285,00.
    ''' </summary>
    Private Sub AtualizaValorOrcamento()
        ' Each text gets a leading "0" before CDec, so an empty field converts to 0 instead of
        ' failing. For example, "" becomes "0", which is 0, and "100,00" becomes "0100,00", which
        ' is 100.
        Dim vTotal As Decimal = CDec("0" & lblValorServicos.Text) + CDec("0" & lblValorPecas.Text)
        ' lblTotalOrcamento keeps the subtotal before any surcharge or discount is applied.
        lblTotalOrcamento.Text = FormatNumber(vTotal, 2)
        vTotal += CDec("0" & mskAcrescimoPg.Text) + CDec("0" & mskAcrescimoServ.Text) + CDec("0" & lblAcrescimoReal.Text)
        ' The three discounts are summed first and the result is subtracted once, matching the
        ' three surcharges added on the line above.
        vTotal -= CDec("0" & mskDescontoPg.Text) + CDec("0" & mskDescontoServ.Text) + CDec("0" & lblDescontoReal.Text)
        lblTotalGeral.Text = FormatNumber(vTotal, 2)
        ' The advance is taken off only the amount to pay, so lblTotalGeral still holds the figure
        ' before the advance. For example, 285,00 with a 50,00 advance shows 235,00 here.
        lblValorTotalPg.Text = FormatNumber(vTotal - CDec("0" & lbladiantamento.Text), 2)
    End Sub

    ''' <summary>
    ''' Resets every value, adjustment and cost label to 0,00, drops the payment condition and its
    ''' term, and empties the parts grid. cmdCancelar calls this after clearing the order fields.
    ''' </summary>
    Private Sub limpaTotais()
        For Each vCampo As Control In New Control() {lblValorServicos, lblValorPecas, lblTotalOrcamento, lblTotalGeral, lblValorTotalPg, mskDescontoPg, mskAcrescimoPg,
                                                     mskDescontoServ, mskAcrescimoServ, lblAcrescimoReal, lblDescontoReal, lblcustoprodutos, lblcustoservicos}
            vCampo.Text = "0,00"
        Next
        ' Clearing lblCodCondicaoPg fires its TextChanged handler, but that handler exits at once
        ' on non-numeric text, so no condition gets reapplied to the zeroed totals.
        mskPrazoPgDias.Text = ""
        lblPrazoMaximoPg.Text = ""
        cboCodCondicaoPagamento.Text = ""
        lblCodCondicaoPg.Text = ""
        dtvProdutosGeral.Rows.Clear()
    End Sub

    ''' <summary>The percentage pValor is of pBase (0 with no base).</summary>
    Private Function percentual(ByVal pValor As String, ByVal pBase As String) As Decimal
        ' With an empty or zero base, the method returns 0 rather than dividing by zero.
        If CDec("0" & pBase) = 0 Then Return 0
        ' Worked example: percentual("20,00", "200,00") gives 20 x 100 / 200 = 10,00. The result
        ' is rounded to two places.
        Return Math.Round(CDec("0" & pValor) * 100 / CDec("0" & pBase), 2)
    End Function

    ''' <summary>
    ''' The header of the order's quote: created with the first item and then kept up to date with the
    ''' condition, the values, the surcharges and discounts (in reais and as percentages) and the
    ''' conclusion on screen.
    ''' </summary>
    Private Sub gravarOrcamento()
        ' Every field is read from the screen, so lblTotalGeral must already be current.
        ' cmdAlterar_Click ensures this by calling AtualizaValorOrcamento just before this method.
        Dim vOrc As New clnOrcamentosserv
        vOrc.idos = txtCodigo.Text
        ' Val returns 0 for empty or non-numeric text, so a quote with no condition chosen is
        ' stored with code 0.
        vOrc.codcondicaopg = Val(lblCodCondicaoPg.Text)
        vOrc.prazopgdias = Val(mskPrazoPgDias.Text)
        ' The validity is counted from today on every save, adding vPrazoValidadeOrcamento days.
        vOrc.validade = Date.Today.AddDays(vPrazoValidadeOrcamento)
        ' The due date is assigned only when the label holds a date; otherwise vencimento is left
        ' unassigned on the new object.
        If IsDate(lblPrazoMaximoPg.Text) Then vOrc.vencimento = CDate(lblPrazoMaximoPg.Text)
        vOrc.valorservicos = CDec("0" & lblValorServicos.Text)
        vOrc.valorprodutos = CDec("0" & lblValorPecas.Text)
        ' valortotal stores the grand total after surcharges and discounts but before the advance.
        vOrc.valortotal = CDec("0" & lblTotalGeral.Text)
        vOrc.custoprodutos = CDec("0" & lblcustoprodutos.Text)
        vOrc.acrescimorealprod = CDec("0" & mskAcrescimoPg.Text)
        vOrc.acrescimorealserv = CDec("0" & mskAcrescimoServ.Text)
        vOrc.descontorealprod = CDec("0" & mskDescontoPg.Text)
        vOrc.descontorealserv = CDec("0" & mskDescontoServ.Text)
        vOrc.acrescimoreal = CDec("0" & lblAcrescimoReal.Text)
        vOrc.descontoreal = CDec("0" & lblDescontoReal.Text)
        ' The percentages are derived from the currency amounts and their base. For example, a
        ' 10,00 surcharge on parts of 200,00 stores 5,00.
        vOrc.acrescimopercpro = percentual(mskAcrescimoPg.Text, lblValorPecas.Text)
        vOrc.acrescimopercserv = percentual(mskAcrescimoServ.Text, lblValorServicos.Text)
        vOrc.descontopercprod = percentual(mskDescontoPg.Text, lblValorPecas.Text)
        vOrc.descontopercserv = percentual(mskDescontoServ.Text, lblValorServicos.Text)
        vOrc.concluso = chkConcluso.Checked
        vOrc.aprovado = chkaprovado.Checked
        Try
            ' A numeric id means the quote was saved before, so only then is the update path
            ' taken.
            If IsNumeric(lblIdOrcamento.Text) Then
                vOrc.idorcamentoserv = lblIdOrcamento.Text
                vOrc.AtualizaStatusInicial()
            Else
                vOrc.datainclusao = Date.Today
                vOrc.dataultimaalteracao = Date.Today
                ' A new quote is inserted and then read back by order number to learn its id.
                ' Writing that id to lblIdOrcamento fires its TextChanged handler, which enables
                ' delete and print.
                vOrc.Gravar()
                vOrc.Buscar("idos", CInt(txtCodigo.Text))
                lblIdOrcamento.Text = vOrc.idorcamentoserv
            End If
            ' On either path the order's status is refreshed afterwards. It sits inside the same
            ' Try, so a failure here is reported with the same save-error message.
            Dim vOs As New clnOs
            vOs.idos = txtCodigo.Text
            vOs.AtualizaStatusDaOS()
        Catch ex As Exception
            MsgBox("Ocorreu um erro ao tentar gravar o orçamento: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The payment condition chosen: its percentages on parts and services become the discounts
    ''' and surcharges, and its term the due date; below its minimum value, it warns.
    ''' </summary>
    Private Sub lblCodCondicaoPg_TextChanged(sender As Object, e As EventArgs) Handles lblCodCondicaoPg.TextChanged
        ' Empty text, non-numeric text or code 0 stops here, which is what happens when
        ' limpaTotais clears the label.
        If Not IsNumeric(lblCodCondicaoPg.Text) OrElse CInt(lblCodCondicaoPg.Text) = 0 Then Exit Sub
        Dim vCondicao As New clnCondicoesPgto
        vCondicao.Buscar("codcondicoespgto", CInt(lblCodCondicaoPg.Text))
        ' An unknown code leaves the current adjustments and term untouched.
        If vCondicao.NumRegistros = 0 Then Exit Sub
        Dim vPecas As Decimal = CDec("0" & lblValorPecas.Text)
        Dim vServicos As Decimal = CDec("0" & lblValorServicos.Text)
        ' The condition's percentages are applied to the values on screen. For example, parts of
        ' 200,00 with descontopecas 10 give a 20,00 discount on parts.
        mskDescontoPg.Text = FormatNumber(vPecas * vCondicao.descontopecas / 100, 2)
        mskAcrescimoPg.Text = FormatNumber(vPecas * vCondicao.acrescimopecas / 100, 2)
        mskDescontoServ.Text = FormatNumber(vServicos * vCondicao.descontomaodeobra / 100, 2)
        mskAcrescimoServ.Text = FormatNumber(vServicos * vCondicao.acrescimomaodeobra / 100, 2)
        mskPrazoPgDias.Text = vCondicao.prazomaximo
        lblPrazoMaximoPg.Text = Date.Today.AddDays(vCondicao.prazomaximo).ToShortDateString
        ' The totals are recalculated before the minimum check, so the comparison uses the grand
        ' total with the new adjustments.
        AtualizaValorOrcamento()
        ' Falling below the minimum only warns; the condition and its adjustments stay applied.
        If CDec("0" & lblTotalGeral.Text) < vCondicao.valorminimo Then
            MsgBox("O valor mínimo para esta condição de pagamento é de R$ " & FormatNumber(vCondicao.valorminimo, 2), MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    Private Sub cboCodCondicaoPagamento_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboCodCondicaoPagamento.SelectedValueChanged
        If cboCodCondicaoPagamento.Text.Trim = "" Then Exit Sub
        ' The label passed in is lblCodCondicaoPg, whose TextChanged handler applies the chosen
        ' condition's adjustments and term.
        If Not BuscaCodigoLabel(lblCodCondicaoPg, "tbcondicoespgto", "descricao", cboCodCondicaoPagamento.Text, "codcondicoespgto") Then
            MsgBox("Condição de pagamento não cadastrada", MsgBoxStyle.Information, Me.Text) : cboCodCondicaoPagamento.Text = ""
        End If
    End Sub

    Private Sub cboCodCondicaoPagamento_LostFocus(sender As Object, e As EventArgs) Handles cboCodCondicaoPagamento.LostFocus
        cboCodCondicaoPagamento.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>
    ''' Leaving any of the four adjustment boxes recalculates the totals, so typed adjustments show
    ''' up before any save. sender is late-bound, so BackColor is set on whichever box fired.
    ''' </summary>
    Private Sub ajuste_LostFocus(sender As Object, e As EventArgs) Handles mskDescontoPg.LostFocus, mskAcrescimoPg.LostFocus, mskDescontoServ.LostFocus, mskAcrescimoServ.LostFocus
        sender.BackColor = vCorPadraoCampo
        AtualizaValorOrcamento()
    End Sub

    Private Sub mskPrazoPgDias_LostFocus(sender As Object, e As EventArgs) Handles mskPrazoPgDias.LostFocus
        mskPrazoPgDias.BackColor = vCorPadraoCampo
        ' A non-numeric term leaves the previous due date in place. For example, 30 typed here
        ' shows today plus 30 days.
        If IsNumeric(mskPrazoPgDias.Text) Then lblPrazoMaximoPg.Text = Date.Today.AddDays(CInt(mskPrazoPgDias.Text)).ToShortDateString
    End Sub

    Private Sub servico_LostFocus(sender As Object, e As EventArgs) Handles mskQtd.LostFocus, mskunitario.LostFocus
        sender.BackColor = vCorPadraoCampo
        ' Leaving the quantity or unit price box recalculates the service value through
        ' calculaValorServico.
        calculaValorServico()
    End Sub

#End Region

#Region "Cadastro"

    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        If PodeAlterar(Me.Name) = False Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text) : Exit Sub
        End If
        ' possuiandamento returning True cancels the save before anything is written.
        If possuiandamento() Then Exit Sub
        ' The recalculation comes before gravarOrcamento because that method reads the totals from
        ' the labels.
        AtualizaValorOrcamento()
        gravarOrcamento()
        ' The snapshot is taken after saving so the log compares vdadosoriginais with what was
        ' just stored.
        vdadosatuais = dadosatuais(TabPage3)
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "ORÇAMENTO DE SERVIÇOS P/ O.S.", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tborcamentosserv")
        MsgBox("Orçamento gravado com sucesso", MsgBoxStyle.Information, Me.Text)
        ' The form reloads from the database, so it shows what was stored rather than what was
        ' typed.
        carregaDados()
    End Sub

    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If Not PodeExcluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text) : Exit Sub
        End If
        If Not IsNumeric(lblIdOrcamento.Text) Then
            MsgBox("Não existe orçamento para excluir", MsgBoxStyle.Information, Me.Text) : Exit Sub
        End If
        If possuiandamento() Then Exit Sub
        ' Any answer but Yes aborts. The prompt warns that the interventions are deleted along
        ' with the quote.
        If MsgBox("Confirma a exclusão desse orçamento?" & vbCr & "As intervenções serão excluídas também!!", MsgBoxStyle.YesNo, "Excluir Orçamento " & lblIdOrcamento.Text) <> MsgBoxResult.Yes Then Exit Sub
        Dim vOrc As New clnOrcamentosserv
        vOrc.idorcamentoserv = lblIdOrcamento.Text
        Try
            ' The status refresh, log entry and success message run only if Excluir does not
            ' throw. carregaDados below runs in either case.
            vOrc.Excluir()
            Dim vOs As New clnOs
            vOs.idos = txtCodigo.Text
            vOs.AtualizaStatusDaOS()
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "ORÇAMENTO DE SERVIÇOS P/ O.S.", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tborcamentosserv")
            MsgBox("Orçamento excluído com sucesso", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox("Ocorreu erro ao tentar excluir o orçamento" & vbCr & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
        carregaDados()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        txtCodigo.Text = ""
        For Each vCampo As Control In New Control() {lblStatus, lblNomeRazao, LblEquipamento, lbldefeitoinformado, lblIdOrcamento, lblCodCliente}
            vCampo.Text = ""
        Next
        ' mStatus is reset along with the visible fields, so no status from the previous order
        ' remains.
        mStatus = ""
        limpaFormIntervencao()
        dtvIntervencoes.Rows.Clear()
        limpaTotais()
        ' The order field is re-enabled so a new number can be typed.
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    ''' <summary>The order search returns the number chosen in txtCodigo.</summary>
    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click
        FrmConsulta.Tag = "TBORCAMENTOSERV"
        FrmConsulta.Owner = Me
        ' ShowDialog blocks until the search closes, so the check below sees whatever the search
        ' left in txtCodigo.
        FrmConsulta.ShowDialog()
        If IsNumeric(txtCodigo.Text) Then carregaDados()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.BackColor = vCorPadraoCampo
        ' Leaving the field with a non-numeric code loads nothing and leaves the screen as it is.
        If IsNumeric(txtCodigo.Text) Then carregaDados()
    End Sub

    Private Sub txtCodigo_KeyUp(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyUp
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>Saving, deleting and printing need a saved quote.</summary>
    Private Sub lblIdOrcamento_TextChanged(sender As Object, e As EventArgs) Handles lblIdOrcamento.TextChanged
        ' Any non-blank text enables these buttons, whether it comes from carregaDados or
        ' gravarOrcamento. imprime and cmdExcluir_Click still check IsNumeric themselves.
        cmdExcluir.Enabled = (lblIdOrcamento.Text.Trim <> "")
        btnImprimir.Enabled = cmdExcluir.Enabled
        btnLaudo.Enabled = cmdExcluir.Enabled
    End Sub

    ''' <summary>Shows the order of this quote on its own form.</summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        ' The order form's code is set before Show, and the form opens as a child of
        ' MDIMenuPrinMileRo.
        frmOrdemServico.txtCodigo.Text = txtCodigo.Text
        frmOrdemServico.MdiParent = MDIMenuPrinMileRo
        frmOrdemServico.Show()
        frmOrdemServico.Focus()
    End Sub

    Private Sub btnAtualizarStatus_Click(sender As Object, e As EventArgs) Handles btnAtualizarStatus.Click
        ' Both the order and the status id must be numeric. lblidstatus is filled or cleared by
        ' the cbostatus handler.
        If IsNumeric(txtCodigo.Text) = False Or IsNumeric(lblidstatus.Text) = False Then Exit Sub
        Dim dadosOS As New clnOs
        dadosOS.idos = txtCodigo.Text
        dadosOS.idstatus = lblidstatus.Text
        Try
            dadosOS.EditarStatusManual()
        Catch ex As Exception
            MsgBox("Erro atualizando status manual da OS: " & vbCr & ex.Message, MsgBoxStyle.Critical, Text)
            ' A failure exits here, so no log entry and no success message are produced.
            Exit Sub
        End Try
        gravaLog(vUsuario, vOperador, Name, Text, OpLogAcao.outro, "Alteração de status manual para " & cbostatus.Text, txtCodigo.Text, vdadosoriginais, vdadosatuais, "tbos")
        MsgBox("Status manual atualizado", vbInformation, Text)
    End Sub

    Private Sub cbostatus_LostFocus(sender As Object, e As EventArgs) Handles cbostatus.LostFocus, cbostatus.SelectedIndexChanged
        ' A blank or unknown status clears lblidstatus, which makes btnAtualizarStatus_Click do
        ' nothing.
        If cbostatus.Text.Trim = "" OrElse Not BuscaCodigoLabel(lblidstatus, "tbstatus", "descricao", cbostatus.Text, "idstatus") Then lblidstatus.Text = ""
    End Sub

#End Region

#Region "Impressão e avisos"

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        imprime("Orçamento de Serviços")
    End Sub

    Private Sub btnLaudo_Click(sender As Object, e As EventArgs) Handles btnLaudo.Click
        imprime("Laudo Técnico")
    End Sub

    Private Sub imprime(ByVal pTitulo As String)
        ' Printing needs a saved quote. The log entry is written before the print form opens.
        If Not IsNumeric(lblIdOrcamento.Text) Then Exit Sub
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.imprimir, pTitulo, CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tborcamentosserv")
        frmImp.Text = pTitulo
        frmImp.Owner = Me
        frmImp.lblCod1.Text = txtCodigo.Text
        ' The print form receives the order number in lblCod1 and "0,00" in lblQtd.
        frmImp.lblQtd.Text = "0,00"
        frmImp.ShowDialog()
    End Sub

    ''' <summary>Sends the quote to the customer as a PDF (made by the print form without showing it).</summary>
    Private Sub btnEmail_Click(sender As Object, e As EventArgs) Handles btnEmail.Click
        ' The e-mail feature depends on the value returned by versaoComercial.
        If versaoComercial() = "FREE" Then
            MsgBox("Desculpe, opção não disponível para versões FREE." & Chr(13) & "vendas@fornecedor.example", MsgBoxStyle.Exclamation, "Adquira a Versão Completa do Sistema!")
            Exit Sub
        End If
        If Not IsNumeric(lblIdOrcamento.Text) Then Exit Sub
        ' The file name is cleared before printing. Whatever the print run leaves in
        ' vNomeArquivoPDFGerado is what gets passed to enviaEmailOS.
        vNomeArquivoPDFGerado = ""
        frmImp.chkGerarPDF.Checked = True
        frmImp.chkNaoMostrar.Checked = True
        imprime("Orçamento de Serviços")
        ' The body is HTML: <br> breaks lines and <b> bolds the order number.
        Dim vRetorno As String = modOrdemServico.enviaEmailOS(vEmailCliente, vNomeFantasia & " - Orçamento da O.S.: " & txtCodigo.Text,
                                                              "Prezado(a) " & lblNomeRazao.Text & ",<br><br>Segue o orçamento da Ordem de Serviço nº <b>" & txtCodigo.Text & "</b>.", vNomeArquivoPDFGerado)
        ' An empty return is treated as success; any other string is shown to the user as it is.
        MsgBox(If(vRetorno = "", "E-mail enviado", vRetorno), MsgBoxStyle.Information, Me.Text)
    End Sub

    Private Sub btnSMS_Click(sender As Object, e As EventArgs) Handles btnSMS.Click
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        If versaoComercial() = "FREE" Then
            MsgBox("Adquira a versão Single ou a Pro e envie mensagens SMS para seu cliente a cada movimentação da OS!." _
                   & Chr(13) & "contato@sistema.example", MsgBoxStyle.Exclamation, "Adquira a Versão Completa do Sistema!")
            Exit Sub
        End If
        My.Forms.frmSMS.Owner = Me
        My.Forms.frmSMS.lblCodCliente.Text = lblCodCliente.Text
        My.Forms.frmSMS.txtNumero.Text = vCelularCliente
        ' The SMS text carries the trade name, the order number and lblTotalGeral, which is the
        ' grand total before the advance.
        My.Forms.frmSMS.txtMensagem.Text = vNomeFantasia & Chr(13) & "Orçamento da OS: " & txtCodigo.Text.Trim & vbNewLine & "Valor R$ " & lblTotalGeral.Text.Trim
        My.Forms.frmSMS.ShowDialog()
    End Sub

    Private Sub btnLog_Click(sender As Object, e As EventArgs) Handles btnLog.Click
        If IsNumeric(txtCodigo.Text) Then
            frmConsultaLog.Owner = Me
            ' The log viewer receives this form's name through Tag.
            frmConsultaLog.Tag = Me.Name
            frmConsultaLog.ShowDialog()
        End If
    End Sub

#End Region

#Region "Campos e janela"

    Private Sub campo_GotFocus(sender As Object, e As EventArgs) Handles cboIdCausa.GotFocus, cboIdDefeito.GotFocus, cboIdSolucao.GotFocus, cbocodtecnico.GotFocus,
            mskAcrescimoPg.GotFocus, mskAcrescimoServ.GotFocus, mskDescontoPg.GotFocus, mskDescontoServ.GotFocus, mskPrazoPgDias.GotFocus, mskQtd.GotFocus,
            mskQtdProduto.GotFocus, mskUnitarioProduto.GotFocus, mskValor.GotFocus, mskhorariofim.GotFocus, mskhorarioinicio.GotFocus, mskprecocusto.GotFocus,
            msktempogasto.GotFocus, mskunitario.GotFocus, txtCodigo.GotFocus, txtIdCodServico.GotFocus, txtPesquisaProduto.GotFocus, txtdescsolucao.GotFocus,
            txtobservacao.GotFocus
        sender.BackColor = vCorDestaqueCampo
        ' SelectAll runs only for text-box types; combo boxes just get the highlight colour.
        If TypeOf sender Is TextBoxBase Then sender.SelectAll()
    End Sub

    Private Sub campo_LostFocus(sender As Object, e As EventArgs) Handles mskQtdProduto.LostFocus, mskUnitarioProduto.LostFocus, mskValor.LostFocus,
            mskprecocusto.LostFocus, msktempogasto.LostFocus, txtdescsolucao.LostFocus, txtobservacao.LostFocus
        sender.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>Amounts in reais typed as on a cash register; quantities with the unit's decimal places.</summary>
    Private Sub valor_KeyUp(sender As Object, e As KeyEventArgs) Handles mskAcrescimoPg.KeyUp, mskAcrescimoServ.KeyUp, mskDescontoPg.KeyUp, mskDescontoServ.KeyUp,
            mskQtd.KeyUp, mskQtdProduto.KeyUp, mskUnitarioProduto.KeyUp, mskValor.KeyUp, mskprecocusto.KeyUp, mskunitario.KeyUp
        ' Tab is skipped, so moving into a box does not reformat its contents.
        If e.KeyCode = Keys.Tab Then Exit Sub
        ' mskQtdProduto is formatted with vCasasDecimais decimal places and the other boxes with
        ' 2.
        sender.Text = FormataNum(sender, 10, e, If(sender Is mskQtdProduto, vCasasDecimais, 2))
        ' The caret goes to the end, so the next digit is appended to the reformatted text.
        sender.SelectionStart = Len(sender.Text)
    End Sub

    Private Sub txtIdCodServico_KeyUp(sender As Object, e As KeyEventArgs) Handles txtIdCodServico.KeyUp
        ' Keys other than the top-row digits, the numpad digits and Backspace strip their
        ' character. For example, A has KeyValue 65, so Chr(65) is removed, and because
        ' CompareMethod.Text ignores case, "a" is removed as well.
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And e.KeyValue <> Keys.Back Then
            txtIdCodServico.Text = Replace(txtIdCodServico.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            txtIdCodServico.SelectionStart = Len(txtIdCodServico.Text)
        End If
    End Sub

    Private Sub semAcao(sender As Object, e As EventArgs) Handles GroupBox5.Enter, Label32.Click, Label32.TextChanged, Me.GotFocus, TabPage1.Click,
            cboCodCondicaoPagamento.SelectedIndexChanged, cboIdCausa.SelectedIndexChanged, cboIdDefeito.SelectedIndexChanged, cboIdSolucao.SelectedIndexChanged,
            cbocodtecnico.SelectedIndexChanged, chkConcluso.CheckedChanged, chkCupom.CheckedChanged, chkaprovado.CheckedChanged, chkpendente.CheckedChanged,
            lblAcrescimoReal.Click, lblAcrescimoReal.TextChanged, lblCodCliente.Click, lblCodCondicaoPg.Click, lblCodUnd.Click, lblCodigoProduto.Click,
            lblDescontoReal.Click, lblDescontoReal.TextChanged, lblIdDefeito.Click, lblIdOrcamento.Click, lblIdOrcamento.Validated, lblItem.Click, lblcodtecnico.Click,
            lblcodtecnico.TextChanged, lblidosintervencoes.Click, lblidosintervencoes.Validated, mskAcrescimoPg.LocationChanged, mskAcrescimoPg.MaskInputRejected,
            mskAcrescimoServ.LocationChanged, mskAcrescimoServ.MaskInputRejected, mskDescontoPg.Layout, mskDescontoPg.MaskInputRejected,
            mskDescontoServ.MaskInputRejected, mskPrazoPgDias.MaskInputRejected, mskQtd.MaskInputRejected, mskQtdProduto.MaskInputRejected,
            mskUnitarioProduto.MaskInputRejected, mskValor.MaskInputRejected, mskdata.ValueChanged, mskhorariofim.MaskInputRejected,
            mskhorarioinicio.MaskInputRejected, mskprecocusto.MaskInputRejected, msktempogasto.MaskInputRejected, mskunitario.MaskInputRejected,
            txtCodigo.HandleCreated, txtCodigo.TextChanged, txtIdCodServico.TextChanged, txtPesquisaProduto.TextChanged, txtdescsolucao.KeyDown,
            txtdescsolucao.KeyPress, txtdescsolucao.KeyUp, txtdescsolucao.TextChanged, txtobservacao.KeyUp, txtobservacao.TextChanged

    End Sub

    Private Sub frmOrcamentoServ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter moves to the next field, except in multiline text boxes.
        If e.KeyChar = Convert.ToChar(Keys.Enter) AndAlso Not (TypeOf ActiveControl Is TextBox AndAlso CType(ActiveControl, TextBox).Multiline) Then
            e.Handled = True
            ' The queued Tab moves focus to the next control in tab order.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>F2, F3 and F4 add, change and remove the part.</summary>
    Private Sub frmOrcamentoServ_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Each function key calls its button handler directly, passing the key event as its
        ' EventArgs.
        Select Case e.KeyCode
            Case Keys.F2
                btnAdicionaProduto_Click(sender, e)
            Case Keys.F3
                btnAlteraProduto_Click(sender, e)
            Case Keys.F4
                RemoveProduto_Click(sender, e)
        End Select
    End Sub

    Private Sub md_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            ' The click offset is stored negated so that adding it to the screen position keeps
            ' the same point under the cursor. For example, a click at (30,10) with the mouse at
            ' (500,300) places the form at (470,290).
            vDeslocaMouse = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If
    End Sub

    Private Sub mm_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If isMouseDown Then
            Dim mousePos As Point = Control.MousePosition
            mousePos.Offset(vDeslocaMouse.X, vDeslocaMouse.Y)
            Me.Location = mousePos
        End If
    End Sub

    Private Sub mu_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        ' Releasing the left button stops the drag in mm_MouseMove.
        If e.Button = MouseButtons.Left Then isMouseDown = False
    End Sub

    Private Sub mp_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        If vFlatForm = True Then
            Dim fnt As New Font("Arial", 10, FontStyle.Bold)
            ' The origin moves 5 pixels in and 15 above the bottom, and the -90 rotation makes the
            ' uppercase title run upward along the left edge.
            e.Graphics.TranslateTransform(5, ClientSize.Height - 15)
            e.Graphics.RotateTransform(-90)
            e.Graphics.DrawString(Me.Text.ToUpper, fnt, System.Drawing.Brushes.White, 0, 0, System.Drawing.StringFormat.GenericTypographic)
            ' The font created on each paint is disposed here; the shared white brush is not.
            fnt.Dispose()
        End If
    End Sub

#End Region

End Class
