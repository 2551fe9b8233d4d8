''' <summary>
''' Handles the closing step of a service order: it loads the order's budget by the OS id in
''' lblidos, lets the user pick a payment condition and adjust surcharges and discounts, records one
''' or more payment methods against the budget, and on confirmation saves the budget. On
''' confirmation it also posts either cash movements or a customer credit and receivable entry. The
''' methods share state through the form's labels and masked boxes, chiefly lblIdOrcamento,
''' lblTotalOrcamento, lblTotalGeral and lblTotalRecebido, which every recalculation reads and
''' writes. Each saved or removed payment reloads the grid, which recalculates the totals and locks
''' or unlocks the condition fields. Leaving without confirming runs the FormClosing cleanup, and a
''' successful confirmation detaches that handler before closing.
''' </summary>
Public Class frmFechaOS
    ''' <summary>
    ''' This runs on every close of the form that does not follow a confirmed operation: the Cancel
    ''' button, the error paths that call Me.Close and the window's own close. Each time, it deletes the
    ''' saved payment rows when the grid has any, resets the delivery fields of the OS and closes
    ''' frmOrdemServico.
    ''' </summary>
    Private Sub frmFechaOS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        apagaregistrosformaspg()
        cancelaEntrega(sender, e)
        frmOrdemServico.Close()
        Me.Close()
    End Sub
    Private Sub frmFechaOS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the condition combo from tbcondicoespgto using codcondicoespgto as the key, with
        ' the filter aplicavela <> '1' passed as the last three arguments.
        modMileRo.EncheComboCondicao(cboCodCondicaoPagamento, "tbcondicoespgto", "codcondicoespgto", 0, 1, "aplicavela", "<>", "'1'")

        Dim Rst As clnOrcamentosserv = New clnOrcamentosserv
        ' The budget is looked up by the OS id, so lblidos must already hold that id when the form
        ' loads.
        Rst.Buscar("idos", lblidos.Text)
        ' Only a single matching budget fills the form; with none or several, every label keeps
        ' its designer value.
        If Rst.NumRegistros = 1 Then
            lblIdOrcamento.Text = Rst.idorcamentoserv
            lblTotalOrcamento.Text = FormatNumber(Rst.valortotal, 2)
            ' When the stored condition is found, setting lblCodCondicaoPg raises
            ' lblCodCondicaoPg_TextChanged, which loads that condition's percentages and due date.
            ' The lines after this one then overwrite those values with the ones stored in the
            ' budget, so the saved figures win.
            If modMileRo.BuscaDescricao(cboCodCondicaoPagamento, "tbcondicoespgto", "codcondicoespgto", Rst.codcondicaopg, "descricao") Then
                lblCodCondicaoPg.Text = Rst.codcondicaopg
            Else
                ' "xx" is not numeric, so lblCodCondicaoPg_TextChanged exits at once and
                ' btnConfirmarOperacao_Click refuses to confirm until a valid condition is chosen.
                lblCodCondicaoPg.Text = "xx"
            End If
            lblPercAcrescimoPg.Text = FormatNumber(Rst.acrescimopercpro, 2)
            lblPercAcrescimoServ.Text = FormatNumber(Rst.acrescimopercserv, 2)
            mskAcrescimoPg.Text = FormatNumber(Rst.acrescimorealprod, 2)
            mskAcrescimoServ.Text = FormatNumber(Rst.acrescimorealserv, 2)
            lblPercDescontoPg.Text = FormatNumber(Rst.descontopercprod, 2)
            lblPercDescontoServ.Text = FormatNumber(Rst.descontopercserv, 2)
            mskDescontoPg.Text = FormatNumber(Rst.descontorealprod, 2)
            mskDescontoServ.Text = FormatNumber(Rst.descontorealserv, 2)
            ' This resets the general total to the stored budget value after any recalculation
            ' that the condition lookup above triggered.
            lblTotalGeral.Text = FormatNumber(Rst.valortotal, 2)
            ' The due date defaults to today and is replaced only by a stored due date later than
            ' the first day of 1900.
            lblPrazoMaximoPg.Text = System.DateTime.Today.ToString
            If Rst.vencimento > "01/01/1900" Then lblPrazoMaximoPg.Text = Rst.vencimento
            lblValorPecas.Text = FormatNumber(Rst.valorprodutos, 2)
            lblValorServicos.Text = FormatNumber(Rst.valorservicos, 2)
            chkConcluso.Checked = Rst.concluso
            chkaprovado.Checked = Rst.aprovado
            lblNomeRazao.Text = frmOrdemServico.lblNomeRazao.Text
            LblEquipamento.Text = frmOrdemServico.LblEquipamento.Text
            lblCodCliente.Text = frmOrdemServico.lblCodCliente.Text
            ' Both labels take the condition code from frmOrdemServico. lblCodigoCondicaoPg is
            ' what btnConfirmarOperacao_Click later uses to find the accounting code for the
            ' receivable, so that code follows the order form and not the condition picked here.
            lblCondicaoPg.Text = frmOrdemServico.lblCodCondicaoPg.Text
            lblCodigoCondicaoPg.Text = frmOrdemServico.lblCodCondicaoPg.Text
        End If
    End Sub
    'eventos
    '----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    'Eventos para Controle do Valor Total e Acrescimos/Descontos
    Private Sub cboCodCondicaoPagamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodCondicaoPagamento.SelectedIndexChanged

    End Sub
    Private Sub cboCodCondicaoPagamento_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboCodCondicaoPagamento.SelectedValueChanged
        ' Skips the lookup while the combo is empty, for example right after it is cleared on a
        ' failed lookup.
        If Trim(cboCodCondicaoPagamento.Text.Trim()) = "" Then Exit Sub

        ' A failed lookup shows a message and clears the combo. On success, AtualizaComboCondicoes
        ' repeats the same lookup and reloads the payment methods allowed for the condition.
        If Not modMileRo.BuscaCodigoLabel(lblCodCondicaoPg, "tbcondicoespgto", "descricao", cboCodCondicaoPagamento.Text, "codcondicoespgto") Then
            MsgBox("Condição de pagamento não cadastrada", MsgBoxStyle.Information, Me.Text) : cboCodCondicaoPagamento.Text = ""
        Else
            AtualizaComboCondicoes()
        End If

    End Sub
    Private Sub mskDescontoServ_GotFocus(sender As Object, e As EventArgs) Handles mskDescontoServ.GotFocus
        mskDescontoServ.SelectAll()
        mskDescontoServ.BackColor = modMileRo.vCorDestaqueCampo
    End Sub
    Private Sub mskDescontoServ_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskDescontoServ.KeyUp
        ' Tab is skipped so that moving into or out of the field with Tab does not reformat it or
        ' undo the SelectAll made on focus.
        If e.KeyCode = Keys.Tab Then Exit Sub
        ' Reformats the typed text on every key through FormataNum, with 6 and 2 as the length and
        ' decimal arguments, and then moves the caret to the end so typing continues after the
        ' last digit.
        mskDescontoServ.Text = modMileRo.FormataNum(mskDescontoServ, 6, e, 2).ToString
        mskDescontoServ.SelectionStart = Len(mskDescontoServ.Text)
    End Sub
    Private Sub mskDescontoServ_LostFocus(sender As Object, e As EventArgs) Handles mskDescontoServ.LostFocus
        mskDescontoServ.BackColor = modMileRo.vCorPadraoCampo
        ' Leaving a numeric amount recomputes the percentages from the amounts through
        ' AtualizaValorOrcamento(False); non-numeric text leaves every total as it is.
        If IsNumeric(mskDescontoServ.Text) Then AtualizaValorOrcamento(False)
    End Sub

    Private Sub mskAcrescimoServ_GotFocus(sender As Object, e As EventArgs) Handles mskAcrescimoServ.GotFocus
        mskAcrescimoServ.BackColor = modMileRo.vCorDestaqueCampo
        mskAcrescimoServ.SelectAll()
    End Sub
    Private Sub mskAcrescimoServ_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskAcrescimoServ.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskAcrescimoServ.Text = modMileRo.FormataNum(mskAcrescimoServ, 6, e, 2).ToString
        mskAcrescimoServ.SelectionStart = Len(mskAcrescimoServ.Text)
    End Sub
    Private Sub mskAcrescimoServ_LostFocus(sender As Object, e As EventArgs) Handles mskAcrescimoServ.LostFocus
        mskAcrescimoServ.BackColor = modMileRo.vCorPadraoCampo
        ' Same rule as the service discount: a numeric surcharge amount is turned back into a
        ' percentage of the services value.
        If IsNumeric(mskAcrescimoServ.Text) Then AtualizaValorOrcamento(False)
    End Sub

    Private Sub mskDescontoPg_GotFocus(sender As Object, e As EventArgs) Handles mskDescontoPg.GotFocus
        mskDescontoPg.SelectAll()
        mskDescontoPg.BackColor = modMileRo.vCorDestaqueCampo
    End Sub
    Private Sub mskDescontoPg_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskDescontoPg.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskDescontoPg.Text = modMileRo.FormataNum(mskDescontoPg, 6, e, 2).ToString
        mskDescontoPg.SelectionStart = Len(mskDescontoPg.Text)
    End Sub
    Private Sub mskDescontoPg_LostFocus(sender As Object, e As EventArgs) Handles mskDescontoPg.LostFocus
        mskDescontoPg.BackColor = modMileRo.vCorPadraoCampo
        ' A numeric parts discount amount is turned into a percentage of the parts value and the
        ' general total is rebuilt.
        If IsNumeric(mskDescontoPg.Text) Then AtualizaValorOrcamento(False)
    End Sub

    Private Sub mskAcrescimoPg_GotFocus(sender As Object, e As EventArgs) Handles mskAcrescimoPg.GotFocus
        mskAcrescimoPg.SelectAll()
        mskAcrescimoPg.BackColor = modMileRo.vCorDestaqueCampo
    End Sub
    Private Sub mskAcrescimoPg_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskAcrescimoPg.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskAcrescimoPg.Text = modMileRo.FormataNum(mskAcrescimoPg, 6, e, 2).ToString
        mskAcrescimoPg.SelectionStart = Len(mskAcrescimoPg.Text)
    End Sub
    Private Sub mskAcrescimoPg_LostFocus(sender As Object, e As EventArgs) Handles mskAcrescimoPg.LostFocus
        mskAcrescimoPg.BackColor = modMileRo.vCorPadraoCampo
        ' A numeric parts surcharge amount is turned into a percentage of the parts value and the
        ' general total is rebuilt.
        If IsNumeric(mskAcrescimoPg.Text) Then AtualizaValorOrcamento(False)
    End Sub

    Private Sub mskPrazoPgDias_GotFocus(sender As Object, e As EventArgs) Handles mskPrazoPgDias.GotFocus
        mskPrazoPgDias.SelectAll()
        mskPrazoPgDias.BackColor = modMileRo.vCorDestaqueCampo
    End Sub
    Private Sub mskPrazoPgDias_LostFocus(sender As Object, e As EventArgs) Handles mskPrazoPgDias.LostFocus
        ' The term in days has no recalculation on leaving; it is read only when the budget is
        ' confirmed.
        mskPrazoPgDias.BackColor = modMileRo.vCorPadraoCampo
    End Sub

    ''' <summary>
    ''' Rebuilds lblTotalOrcamento as parts plus services and then lblTotalGeral with surcharges and
    ''' discounts. With True, amounts come from the percentage labels; with False, percentages come
    ''' from the amount boxes and the amounts are derived again from them. The lblTotalGeral written
    ''' here is replaced whenever CalculaValorTotal runs, which uses other bases.
    ''' </summary>
    Private Sub AtualizaValorOrcamento(ByVal pUsarPercentual As Boolean)
        Dim curDescontoServ As Decimal
        Dim curAcrescimoServ As Decimal
        Dim curDescontoPg As Decimal
        Dim curAcrescimoPg As Decimal
        Dim curValorServ As Decimal
        Dim curValorProd As Decimal
        Dim curValorTotal As Decimal

        Dim curPercDescontoServ As Decimal
        Dim curPercDescontoPg As Decimal
        Dim curPercAcrescimoPg As Decimal
        Dim curPercAcrescimoServ As Decimal


        ' Prefixing "0" lets an empty label convert to zero; "0" & "12,50" becomes 12,50 and "0" &
        ' "" becomes 0.
        curValorServ = "0" & lblValorServicos.Text
        curValorProd = "0" & lblValorPecas.Text
        ' The order total is always rebuilt from the two parts values and never read back from the
        ' label.
        curValorTotal = curValorServ + curValorProd
        lblTotalOrcamento.Text = FormatNumber(curValorTotal, 2)

        If pUsarPercentual = True Then
            'calcula os decontos percentuais
            curPercDescontoPg = "0" & lblPercDescontoPg.Text
            curPercAcrescimoPg = "0" & lblPercAcrescimoPg.Text
            curPercDescontoServ = "0" & lblPercDescontoServ.Text
            curPercAcrescimoServ = "0" & lblPercAcrescimoServ.Text

            ' Each percentage applies only to its own base. For example, parts of 200,00 with a
            ' 10,00 discount percentage give a parts discount of 20,00.
            curDescontoPg = curValorProd * (curPercDescontoPg / 100)
            curAcrescimoPg = curValorProd * (curPercAcrescimoPg / 100)
            curDescontoServ = curValorServ * (curPercDescontoServ / 100)
            curAcrescimoServ = curValorServ * (curPercAcrescimoServ / 100)

            'atualiza a tela
            mskAcrescimoPg.Text = FormatNumber(curAcrescimoPg, 2)
            mskDescontoPg.Text = FormatNumber(curDescontoPg, 2)
            mskAcrescimoServ.Text = FormatNumber(curAcrescimoServ, 2)
            mskDescontoServ.Text = FormatNumber(curDescontoServ, 2)
        Else
            ' A percentage is set only when the text is a number above zero; otherwise it stays 0.
            ' The amount is rounded to 2 places before dividing. A positive amount against a zero
            ' base raises DivideByZeroException.
            If IsNumeric(mskDescontoPg.Text) AndAlso CDec(mskDescontoPg.Text) > 0 Then curPercDescontoPg = (CDec(FormatNumber(mskDescontoPg.Text, 2)) * 100) / curValorProd
            If IsNumeric(mskAcrescimoPg.Text) AndAlso CDec(mskAcrescimoPg.Text) > 0 Then curPercAcrescimoPg = (CDec(FormatNumber(mskAcrescimoPg.Text, 2)) * 100) / curValorProd
            If IsNumeric(mskDescontoServ.Text) AndAlso CDec(mskDescontoServ.Text) > 0 Then curPercDescontoServ = (CDec(FormatNumber(mskDescontoServ.Text, 2)) * 100) / curValorServ
            If IsNumeric(mskAcrescimoServ.Text) AndAlso CDec(mskAcrescimoServ.Text) > 0 Then curPercAcrescimoServ = (CDec(FormatNumber(mskAcrescimoServ.Text, 2)) * 100) / curValorServ

            ' Deriving the amounts again from the new percentages makes them round-trip. For
            ' example, parts of 300,00 and an amount of 15,00 give 5,00 percent, and 300,00 times
            ' 5,00 percent gives 15,00 again.
            curDescontoPg = curValorProd * (curPercDescontoPg / 100)
            curAcrescimoPg = curValorProd * (curPercAcrescimoPg / 100)
            curDescontoServ = curValorServ * (curPercDescontoServ / 100)
            curAcrescimoServ = curValorServ * (curPercAcrescimoServ / 100)
            'atualiza a tela
            lblPercDescontoPg.Text = FormatNumber(curPercDescontoPg, 2)
            lblPercAcrescimoPg.Text = FormatNumber(curPercAcrescimoPg, 2)
            lblPercDescontoServ.Text = FormatNumber(curPercDescontoServ, 2)
            lblPercAcrescimoServ.Text = FormatNumber(curPercAcrescimoServ, 2)
        End If

        ' Worked case: parts 300,00 and services 200,00 make 500,00; a parts surcharge of 15,00
        ' and a service discount of 10,00 give 505,00.
        curValorTotal = (curValorTotal + curAcrescimoPg + curAcrescimoServ) - (curDescontoPg + curDescontoServ)
        lblTotalGeral.Text = FormatNumber(curValorTotal, 2)

    End Sub

    ''' <summary>
    ''' Repeats the condition lookup. On success it replaces the payment method list with the
    ''' methods linked to that condition code in clnFormapgtoitens. Clearing the items first keeps
    ''' methods from a previous condition out of the list.
    ''' </summary>
    Private Sub AtualizaComboCondicoes()
        If Not modMileRo.BuscaCodigoLabel(lblCodCondicaoPg, "tbcondicoespgto", "descricao", cboCodCondicaoPagamento.Text, "codcondicoespgto") Then
            MsgBox("Condição de pagamento não cadastrada", MsgBoxStyle.Information, Me.Text) : cboCodCondicaoPagamento.Text = ""
        Else
            Dim rstCondicoes As clnFormapgtoitens = New clnFormapgtoitens
            Dim DS As DataSet = New DataSet
            DS = rstCondicoes.Pesquisar("codcondicoespgto", "=", lblCodCondicaoPg.Text, "System.String")
            cboFormaefetivapg.Items.Clear()
            For intCont = 0 To DS.Tables(0).Rows.Count - 1
                ' Descriptions are trimmed because the chosen text is later looked up by
                ' description in cboFormaefetivapg_SelectedValueChanged.
                cboFormaefetivapg.Items.Add(DS.Tables(0).Rows(intCont).Item("descricao").ToString.Trim)
            Next
        End If

    End Sub
    'Eventos de controle das formas de pagamento selecionadas
    Private Sub mskValorRecebido_Click(sender As Object, e As EventArgs) Handles mskValorRecebido.Click
        mskValorRecebido.SelectAll()
    End Sub
    Private Sub mskValorRecebido_GotFocus(sender As Object, e As EventArgs) Handles mskValorRecebido.GotFocus
        mskValorRecebido.SelectAll()
        mskValorRecebido.BackColor = modMileRo.vCorDestaqueCampo
    End Sub
    Private Sub mskValorRecebido_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskValorRecebido.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskValorRecebido.Text = modMileRo.FormataNum(mskValorRecebido, 6, e, 2).ToString
        mskValorRecebido.SelectionStart = Len(mskValorRecebido.Text)
    End Sub
    Private Sub mskValorRecebido_LostFocus(sender As Object, e As EventArgs) Handles mskValorRecebido.LostFocus
        mskValorRecebido.BackColor = modMileRo.vCorPadraoCampo
    End Sub


    Private Sub dgvFormaPg_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFormaPg.CellContentClick
        ' A click on the header row gives a row index of -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' Copies the clicked row into the editing fields, so btnGravar replaces that method's
        ' amount and btnRemover deletes it. The id label is set last from the row's own code.
        cboFormaefetivapg.Text = dgvFormaPg.Rows(e.RowIndex).Cells("forma").Value.ToString
        mskValorRecebido.Text = FormatNumber(dgvFormaPg.Rows(e.RowIndex).Cells("valor").Value.ToString, 2)
        lblIdformaefetivapg.Text = dgvFormaPg.Rows(e.RowIndex).Cells("codformapgto").Value.ToString
        ' Removing is enabled only once a grid row has been picked.
        btnRemover.Enabled = True
    End Sub

    ''' <summary>
    ''' Each budget can hold only one row per payment method. Including a method that already exists
    ''' replaces its amount instead of adding to it. The change is measured against the whole
    ''' general total. For example, a total of 150,00 and 200,00 received give change of 50,00,
    ''' while 100,00 received gives none.
    ''' </summary>
    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        Dim curTotalGeral As Decimal
        Dim curRecebido As Decimal
        Dim curTroco As Decimal
        Dim curAReceber As Decimal

        ' Rejects a non-numeric amount or the text "0,00", which is the zero that CalculaValorPago
        ' writes when nothing is left to pay.
        If Not IsNumeric(mskValorRecebido.Text) Or mskValorRecebido.Text.Trim = "0,00" Then
            MsgBox("Informe o valor recebido dessa forma", MsgBoxStyle.Information, Me.Text)
            mskValorRecebido.Focus()
            Exit Sub
        End If

        ' Without a valid method id, which cboFormaefetivapg_SelectedValueChanged or a grid click
        ' sets, nothing is saved and no message is shown.
        If lblIdformaefetivapg.Text = "" Then Exit Sub

        Dim Rst As clnOrcamentosservformaspg = New clnOrcamentosservformaspg
        curRecebido = CDec(mskValorRecebido.Text)
        curTotalGeral = CDec("0" & lblTotalGeral.Text)
        ' The two steps limit the change to zero or more. For example, a total of 150,00 with
        ' exactly 150,00 received gives 0,00 in the first step, so the amount counted is 150,00
        ' and the change is 0,00.
        curTroco = curRecebido - curTotalGeral
        If curTroco > 0 Then curAReceber = curTotalGeral Else curAReceber = curRecebido
        curTroco = curRecebido - curAReceber
        ' The lookup key is the budget id and the method code together, which decides between
        ' editing and inserting.
        Rst.Buscar(CInt(lblIdOrcamento.Text), CInt(lblIdformaefetivapg.Text))
        If Rst.NumRegistros > 0 Then
            ' The full amount received is stored with its change kept apart, and
            ' btnConfirmarOperacao_Click later posts valor minus troco to the cash register.
            Rst.valor = CDec(mskValorRecebido.Text)
            Rst.troco = curTroco
            Try
                Rst.Editar(lblIdOrcamento.Text, CInt(lblIdformaefetivapg.Text))
            Catch ex As Exception
                MsgBox("Ocorreu erro ao tentar gravar a forma de pagamento: " & ex.Message)
                ' Closing after an error raises FormClosing, which deletes this budget's payment
                ' rows and resets the delivery of the OS.
                Me.Close()
                Return
            End Try
        Else
            Rst.idorcamentoserv = CInt(lblIdOrcamento.Text)
            Rst.valor = CDec(mskValorRecebido.Text)
            Rst.codformapgto = CInt(lblIdformaefetivapg.Text)
            Rst.troco = curTroco
            Try
                Rst.Gravar()
            Catch ex As Exception
                MsgBox("Ocorreu erro ao tentar gravar a forma de pagamento: " & ex.Message)
                Me.Close()
                Return
            End Try
        End If

        lblTroco.Text = FormatNumber(curTroco, 2)
        ' Reloading the grid from the database also recalculates the totals, the amount still to
        ' pay and the locked fields.
        AtualizaGridFormasPg()
    End Sub
    Private Sub btnRemover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemover.Click
        ' Removal needs a grid row picked first, which fills both the amount and the method id.
        If Not IsNumeric(mskValorRecebido.Text) Or mskValorRecebido.Text.Trim = "0,00" Or lblIdformaefetivapg.Text.Trim = "" Then
            MsgBox("Selecione o valor a remover", MsgBoxStyle.Information, Me.Text)
            mskValorRecebido.Focus()
            Exit Sub
        End If
        Dim Rst As clnOrcamentosservformaspg = New clnOrcamentosservformaspg
        Rst.idorcamentoserv = CInt(lblIdOrcamento.Text)
        Rst.valor = CDec(mskValorRecebido.Text)
        Rst.codformapgto = CInt(lblIdformaefetivapg.Text)
        Try
            ' Excluir receives the budget id and the method code; the fields set on Rst above are
            ' not among its arguments.
            Rst.Excluir(lblIdOrcamento.Text, CInt(lblIdformaefetivapg.Text))
        Catch ex As Exception
            MsgBox("Ocorreu erro ao tentar excluir a forma de pagamento: " & ex.Message)
            Me.Close()
            Return
        End Try
        AtualizaGridFormasPg()
    End Sub
    ''' <summary>
    ''' Reloads the payment grid from the database for the current budget, with the columns
    ''' description, amount and method code in that order, and then recalculates every total. Every
    ''' save or removal ends here, so the grid always shows what is stored.
    ''' </summary>
    Private Sub AtualizaGridFormasPg()
        Dim DS As DataSet = New DataSet
        Dim Db As clsDados = New clsDados
        Dim sSql As New System.Text.StringBuilder
        Dim intCont As Integer

        Dim Rst As clnOrcamentosservformaspg = New clnOrcamentosservformaspg

        DS = Rst.Pesquisar("idorcamentoserv", "=", lblIdOrcamento.Text, "System.String")
        ' Clearing first keeps rows from the previous load from being listed twice.
        dgvFormaPg.Rows.Clear()
        If DS.Tables(0).Rows.Count > 0 Then
            For intCont = 0 To DS.Tables(0).Rows.Count - 1
                dgvFormaPg.Rows.Add(DS.Tables(0).Rows(intCont).Item("descricao").ToString, DS.Tables(0).Rows(intCont).Item("valor").ToString, DS.Tables(0).Rows(intCont).Item("codformapgto").ToString)
            Next
        End If
        dgvFormaPg.Refresh()
        CalculaValorTotal()
    End Sub
    ''' <summary>
    ''' The base is the order total (lblTotalOrcamento) with the service surcharge and discount
    ''' amounts, so the call after each payment gives the same total. The parts percentages are
    ''' applied to that whole base, not to the parts value. For example, a total of 200,00 with a
    ''' 5,00 discount percentage gives a discount of 10,00 and a new total of 190,00.
    ''' </summary>
    Sub CalculaValorTotal()
        'Recalcula valor Total
        Dim curTotalGeral As Decimal
        Dim curDescontoPg As Decimal
        Dim curAcrescimoPg As Decimal

        curTotalGeral = CDec("0" & lblTotalOrcamento.Text) + CDec("0" & mskAcrescimoServ.Text) - CDec("0" & mskDescontoServ.Text)
        curDescontoPg = CDec("0" & lblPercDescontoPg.Text)
        curAcrescimoPg = CDec("0" & lblPercAcrescimoPg.Text)

        curDescontoPg = curTotalGeral * (curDescontoPg / 100)
        curAcrescimoPg = curTotalGeral * (curAcrescimoPg / 100)
        curTotalGeral = (curTotalGeral + curAcrescimoPg) - curDescontoPg

        lblTotalGeral.Text = FormatNumber(curTotalGeral, 2)
        mskAcrescimoPg.Text = FormatNumber(curAcrescimoPg, 2)
        mskDescontoPg.Text = FormatNumber(curDescontoPg, 2)

        CalculaValorPago()
        ' Once the amount received covers the general total, the condition, the parts surcharge
        ' and discount and the term are locked, so the total being paid cannot change. For
        ' example, 190,00 received against 190,00 locks them, while 189,99 leaves them editable.
        If CDbl(lblTotalRecebido.Text) >= CDbl(lblTotalGeral.Text) Then
            Me.cboCodCondicaoPagamento.Enabled = False
            Me.mskAcrescimoPg.Enabled = False
            Me.mskDescontoPg.Enabled = False
            Me.mskPrazoPgDias.Enabled = False
        Else
            Me.cboCodCondicaoPagamento.Enabled = True
            Me.mskAcrescimoPg.Enabled = True
            Me.mskDescontoPg.Enabled = True
            Me.mskPrazoPgDias.Enabled = True


        End If
    End Sub
    ''' <summary>
    ''' Reads the amount paid so far from the database, suggests the remaining amount in
    ''' mskValorRecebido and shows the change. It depends on lblTotalGeral having just been set by
    ''' CalculaValorTotal.
    ''' </summary>
    Sub CalculaValorPago()
        Dim curTotalGeral As Decimal
        Dim curTotalPago As Decimal
        Dim curTroco As Decimal

        'Calcula Valor Pago
        Dim Rst As clnOrcamentosservformaspg = New clnOrcamentosservformaspg
        ' TotalPago adds up the stored payments for the budget id, so the label always reflects
        ' the saved rows and not the grid.
        lblTotalRecebido.Text = FormatNumber(Rst.TotalPago(lblIdOrcamento.Text), 2)
        curTotalPago = CDec("0" & lblTotalRecebido.Text)
        'atualiza o total geral, deixando sugerindo o valor a pagar
        curTotalGeral = CDec("0" & lblTotalGeral.Text)
        ' Suggests what is left to pay. For example, a total of 190,00 with 50,00 already paid
        ' puts 140,00 in the box.
        If curTotalPago < curTotalGeral Then
            mskValorRecebido.Text = FormatNumber(curTotalGeral - curTotalPago, 2)
        Else
            mskValorRecebido.Text = "0,00"
        End If
        'calcula troco
        curTroco = curTotalPago - curTotalGeral
        ' The change is shown only when the amount paid reaches the total; otherwise lblTroco
        ' keeps its previous text.
        If Not curTroco < 0 Then lblTroco.Text = FormatNumber(curTroco, 2)

    End Sub

    Private Sub apagaregistrosformaspg()
        ' The delete call is made only when the grid lists at least one payment row, and it passes
        ' 0 as the method code.
        If dgvFormaPg.RowCount > 0 Then
            Dim Rst As clnOrcamentosservformaspg = New clnOrcamentosservformaspg
            Rst.Excluir(lblIdOrcamento.Text, 0)
        End If
    End Sub
    ''' <summary>
    ''' Runs the same cleanup as frmFechaOS_FormClosing. Me.Close then raises FormClosing, which
    ''' runs those steps again.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        apagaregistrosformaspg()
        cancelaEntrega(sender, e)
        frmOrdemServico.Close()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saves the budget with its final values and then posts the payment. A cash condition gives
    ''' one cash movement per stored payment row; any other condition raises the customer's used
    ''' credit and writes one receivable entry. Only a run that reaches the end removes the
    ''' FormClosing handler, so the cleanup on close does not undo a confirmed operation.
    ''' </summary>
    Private Sub btnConfirmarOperacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirmarOperacao.Click
        ' Confirmation needs the stored payments to cover at least the general total.
        If CDbl(lblTotalRecebido.Text) < CDbl(lblTotalGeral.Text) Then
            MsgBox("Valor a receber não confere", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        ' Empty or placeholder codes such as "xx" stop the confirmation here, before anything is
        ' written.
        If Not IsNumeric(lblCodCondicaoPg.Text) Then
            MsgBox("Condição de pagamento não cadastrada", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim Rst As clnOrcamentosserv = New clnOrcamentosserv
        Rst.idorcamentoserv = lblIdOrcamento.Text
        Rst.idos = lblidos.Text
        Rst.acrescimopercpro = CDec(lblPercAcrescimoPg.Text)
        Rst.acrescimopercserv = CDec(lblPercAcrescimoServ.Text)
        Rst.acrescimorealprod = CDec(mskAcrescimoPg.Text)
        Rst.acrescimorealserv = CDec(mskAcrescimoServ.Text)
        Rst.descontopercprod = CDec(lblPercDescontoPg.Text)
        Rst.descontopercserv = CDec(lblPercDescontoServ.Text)
        Rst.descontorealprod = CDec(mskDescontoPg.Text)
        Rst.descontorealserv = CDec(mskDescontoServ.Text)
        Rst.codcondicaopg = CInt(lblCodCondicaoPg.Text)
        Rst.valorprodutos = CDec(lblValorPecas.Text)
        Rst.valorservicos = CDec(lblValorServicos.Text)
        ' valortotal takes the order total before surcharges and discounts; the adjusted total is
        ' carried by the separate percentage and amount fields.
        Rst.valortotal = CDec(lblTotalOrcamento.Text)
        ' The validity is today plus the configured number of days when that setting is numeric,
        ' otherwise today.
        If IsNumeric(modMileRo.vPrazoValidadeOrcamento) Then
            Rst.validade = System.DateTime.Today.AddDays(modMileRo.vPrazoValidadeOrcamento)
        Else
            Rst.validade = System.DateTime.Today
        End If
        ' Val reads the leading digits and gives 0 for empty or non-numeric text.
        Rst.prazopgdias = Val(mskPrazoPgDias.Text)
        ' The due date is set only when the label holds a valid date; otherwise the property keeps
        ' its default.
        If IsDate(lblPrazoMaximoPg.Text) Then Rst.vencimento = CDate(lblPrazoMaximoPg.Text)
        Rst.concluso = chkConcluso.Checked
        Rst.aprovado = chkaprovado.Checked
        Try
            ' The budget is updated first, so a failure in the posting below still leaves it
            ' saved, except that the outer Catch deletes the payment rows.
            Rst.AtualizaStatusInicial()
            'OK criar o movimento no caixa
            If CInt(lblCodCondicaoPg.Text) = modMileRo.vCodCondicaoPgtoAVista Then
                'Atualiza o Movimento do Caixa.
                'A cada nova forma de pagamento inserida, reconstitui-la no caixa.
                Dim RstMvtoCaixa As clnCaixamovimento = New clnCaixamovimento
                ' The payment rows are read back from the database, so only saved methods reach
                ' the cash register.
                Dim RstFormasPg As clnOrcamentosservformaspg = New clnOrcamentosservformaspg
                Dim DS As DataSet = RstFormasPg.Pesquisar("idorcamentoserv", "=", lblIdOrcamento.Text, "System.String")
                If DS.Tables(0).Rows.Count > 0 Then
                    For intCont = 0 To DS.Tables(0).Rows.Count - 1
                        ' The same movement object is reused for each row, and every field is
                        ' assigned again in each pass before Gravar.
                        RstMvtoCaixa.codcontabil = modMileRo.vCodContabilPrestacaoServicos
                        RstMvtoCaixa.datamovimento = System.DateTime.Today
                        ' The net amount is posted. For example, a row with 200,00 received and
                        ' 50,00 change posts 150,00.
                        RstMvtoCaixa.valor = CDbl(DS.Tables(0).Rows(intCont).Item("valor").ToString) - CDbl(DS.Tables(0).Rows(intCont).Item("troco").ToString)
                        RstMvtoCaixa.tipodoc = "OU"
                        RstMvtoCaixa.numerodoc = lblIdOrcamento.Text
                        'Controle contra Alteração e Fraudes------------------
                        RstMvtoCaixa.idorcamento = CInt(lblIdOrcamento.Text)
                        RstMvtoCaixa.idos = CInt(lblidos.Text)
                        RstMvtoCaixa.historico = "REF. SERVIÇOS O.S. Nº " + lblidos.Text.Trim + ". " + lblNomeRazao.Text.Trim + ". " + LblEquipamento.Text.Trim
                        RstMvtoCaixa.operacao = "C"
                        ' The kind of movement is DI for the configured cash method, CH for the
                        ' configured cheque method and OU for any other method.
                        If DS.Tables(0).Rows(intCont).Item("codformapgto") = modMileRo.vCodCodFormaPgDinheiro Then
                            RstMvtoCaixa.especie = "DI"
                        ElseIf DS.Tables(0).Rows(intCont).Item("codformapgto") = modMileRo.vCodCodFormaPgCheque Then
                            RstMvtoCaixa.especie = "CH"
                        Else
                            RstMvtoCaixa.especie = "OU"
                        End If
                        RstMvtoCaixa.idformaefetivapg = CInt(DS.Tables(0).Rows(intCont).Item("codformapgto"))
                        ' A failure on one row shows a message and the loop goes on with the next
                        ' row.
                        Try
                            RstMvtoCaixa.Gravar()
                        Catch ex As Exception
                            MsgBox("Erro ao gravar movimento do caixa" & vbCr & ex.Message, MsgBoxStyle.Critical, "Atualiza movimento do caixa")
                        End Try
                    Next
                End If
            Else
                ' Atualiza saldo do cliente...
                If Not IsNumeric(lblCodCliente.Text) Then
                    ' Exiting here leaves the budget already saved by AtualizaStatusInicial,
                    ' writes no receivable and keeps the FormClosing handler attached, so a later
                    ' close still runs the cleanup.
                    MsgBox("Não foi possível atualizar saldo cliente. Por favor verifique manualmente" & vbCr & _
                           "Motivo: Código do cliente é inválido", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                Dim codcli As Integer = CInt(lblCodCliente.Text)
                If Not CInt(lblCodCondicaoPg.Text) = modMileRo.vCodCondicaoPgtoAVista Then
                    Dim saldocliente As Decimal = modMileRo.SaldoCliente(codcli)
                    If lblTotalGeral.Text.Trim = "" Then lblTotalGeral.Text = "0"
                    Dim novolimiteusado As Decimal = saldocliente - CDec(lblTotalGeral.Text)
                    Dim novolimite As Decimal
                    Dim objCliente As clnclientes = New clnclientes
                    objCliente.codcliente = codcli
                    objCliente.buscar()
                    ' A null used limit counts as zero. The general total is added to it; for
                    ' example, 300,00 used plus 190,00 gives 490,00.
                    novolimite = 0
                    If Not IsDBNull(objCliente.limitecreditousado) Then
                        novolimite = objCliente.limitecreditousado
                    End If
                    objCliente.limitecreditousado = novolimite + CDec(lblTotalGeral.Text)
                    Try
                        ' A failure here is reported and the receivable entry below is still
                        ' written.
                        objCliente.atualizalimiteusado()
                    Catch ex As Exception
                        MsgBox("Erro ao tentar atualizar o limite de crédito utilizado pelo cliente: " & vbCr & ex.Message, MsgBoxStyle.Critical, Me.Name)
                    End Try
                End If
                ' Atualiza contas a receber...
                If Not IsNumeric(lblCodigoCondicaoPg.Text) Then
                    ' lblCodigoCondicaoPg comes from frmOrdemServico during Load; the same exit
                    ' rules as the customer check above apply.
                    MsgBox("Não foi possível atualizar contas a receber. Por favor verifique manualmente" & vbCr & _
                           "Motivo: Código da condição de pagamento é inválido", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                Dim objCondicaoPgto As clnCondicoesPgto = New clnCondicoesPgto
                objCondicaoPgto.Buscar("codcondicoespgto", CInt(lblCodigoCondicaoPg.Text))
                ' The accounting code stays 0 when the condition is not found.
                Dim iCodContabilPgto As Integer = 0
                If objCondicaoPgto.NumRegistros > 0 Then
                    iCodContabilPgto = objCondicaoPgto.codcontabil
                End If

                Dim parcelas, parcela As Integer
                ' The count is fixed at one, so a single entry carries the whole general total;
                ' for example, 190,00 divided by 1 is 190,00.
                parcelas = 1
                For parcela = 1 To parcelas
                    Dim objContaCorrente As clnContacorrente = New clnContacorrente
                    Dim ValorParcela As Decimal = 0
                    objContaCorrente.idpessoa = codcli
                    objContaCorrente.idorcamento = CInt(lblIdOrcamento.Text)
                    objContaCorrente.datalancamento = System.DateTime.Today
                    objContaCorrente.horalancamento = System.DateTime.Now.TimeOfDay.ToString
                    ValorParcela = CDec(lblTotalGeral.Text) / parcelas
                    objContaCorrente.valor = ValorParcela
                    objContaCorrente.tipo = "R"
                    objContaCorrente.tipodoc = CInt("0")
                    objContaCorrente.numerodoc = lblIdOrcamento.Text
                    objContaCorrente.datadoc = System.DateTime.Today
                    objContaCorrente.historico = "REF. SERVIÇOS O.S. Nº " + lblidos.Text.Trim + ". " + lblNomeRazao.Text.Trim + ". " + LblEquipamento.Text.Trim
                    ' An empty or non-date label makes CDate throw. This line sits outside the
                    ' inner Try, so the outer Catch shows the message, deletes the payment rows
                    ' and closes the form.
                    objContaCorrente.vencimento = CDate(lblPrazoMaximoPg.Text)
                    objContaCorrente.codcontabil = iCodContabilPgto
                    ' The reference is the current month with two digits, a slash and the year.
                    objContaCorrente.referencia = Format(Month(System.DateTime.Today), "00") & "/" & Year(System.DateTime.Today)
                    ' The configured rates are stored as fractions; for example, 2 becomes 0,02.
                    objContaCorrente.multaperc = modMileRo.vMultaPadrao / 100
                    objContaCorrente.jurosperc = modMileRo.vJurosPadrao / 100
                    objContaCorrente.desconto = 0
                    objContaCorrente.atualizacao = 0
                    objContaCorrente.juros = 0
                    objContaCorrente.multa = 0
                    objContaCorrente.nossonumero = ""
                    objContaCorrente.banco = ""
                    objContaCorrente.formacobranca = 0
                    objContaCorrente.observacao = ""
                    ' The operation field takes its text from a label on frmSaidaEstoque.
                    objContaCorrente.operacao = frmSaidaEstoque.lblHash.Text
                    objContaCorrente.somar = 1
                    Try
                        objContaCorrente.Gravar()
                    Catch ex As Exception
                        MsgBox("Erro ao tentar atualizar contas a receber: " & vbCr & ex.Message, MsgBoxStyle.Critical, Me.Name)
                    End Try
                Next
            End If
        Catch ex As Exception
            MsgBox("Ocorreu erro ao tentar editar o orçamento: " & ex.Message)
            ' The handler is still attached here, so the Me.Close below raises FormClosing and its
            ' cleanup runs after this deletion.
            apagaregistrosformaspg()
            Me.Close()
            Return
        End Try
        MsgBox("Operação realizada com sucesso", MsgBoxStyle.Information, Me.Text)
        ' Detaching the handler keeps the confirmed payments and delivery data from being wiped
        ' when the form closes.
        RemoveHandler Me.FormClosing, AddressOf frmFechaOS_FormClosing
        Me.Close()
    End Sub
    Private Sub cboFormaefetivapg_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboFormaefetivapg.SelectedValueChanged
        ' Skips the lookup when the sender is named cmdIncluir or the combo is empty.
        If sender.Name = "cmdIncluir" Or Trim(cboFormaefetivapg.Text) = "" Then Exit Sub

        ' On a failed lookup both the text and the id are cleared, so btnGravar_Click later stops
        ' at its empty-id check.
        If Not modMileRo.BuscaCodigoLabel(lblIdformaefetivapg, "tbformaefetivapg", "descricao", cboFormaefetivapg.Text, "idformaefetivapg") Then
            MsgBox("Forma de pagamento não cadastrada", MsgBoxStyle.Information, Me.Text)
            cboFormaefetivapg.Text = "" : lblIdformaefetivapg.Text = ""
        Else
            ' Saving is enabled only after a method has been found in tbformaefetivapg.
            btnGravar.Enabled = True

        End If
    End Sub
    ''' <summary>
    ''' This fires whenever lblCodCondicaoPg changes, including from Load and from the condition
    ''' lookup. Non-numeric text such as "" or "xx" leaves every field as it is. Numeric text first
    ''' zeroes the percentages, the term and the due date and puts the budget total back in
    ''' lblTotalGeral, and code "0" stops there.
    ''' </summary>
    Private Sub lblCodCondicaoPg_TextChanged(sender As Object, e As EventArgs) Handles lblCodCondicaoPg.TextChanged
        If Not IsNumeric(lblCodCondicaoPg.Text.Trim()) Then Exit Sub
        lblPercDescontoPg.Text = "0,00" : lblPercAcrescimoPg.Text = "0,00" : lblPercDescontoServ.Text = "0,00" : lblPercAcrescimoServ.Text = "0,00" : mskPrazoPgDias.Text = "0" : lblPrazoMaximoPg.Text = "" : lblTotalGeral.Text = lblTotalOrcamento.Text
        If lblCodCondicaoPg.Text.Trim() = "0" Then Exit Sub
        Dim Rst As clnCondicoesPgto = New clnCondicoesPgto
        Dim valorminimo As Decimal
        Dim valorliquidoos As Decimal
        Dim pzGeral As Integer

        ' This first pass runs with the percentages just zeroed, so lblTotalGeral becomes the
        ' order total with only the service surcharge and discount amounts. The minimum-value
        ' check below compares against that figure.
        CalculaValorTotal()

        Rst.codcondicoespgto = CInt(lblCodCondicaoPg.Text)
        Rst.Buscar("codcondicoespgto", CInt(lblCodCondicaoPg.Text))

        ' The condition's values are applied only when the lookup returns exactly one record.
        If Rst.NumRegistros - 1 = 0 Then
            ' The service percentages are shown, but CalculaValorTotal reads only the service
            ' amount boxes, so they do not change the total in this method.
            Me.lblPercDescontoPg.Text = Rst.descontopecas
            Me.lblPercAcrescimoPg.Text = Rst.acrescimopecas
            Me.lblPercDescontoServ.Text = Rst.descontomaodeobra
            Me.lblPercAcrescimoServ.Text = Rst.acrescimomaodeobra
            Me.mskPrazoPgDias.Text = Rst.prazomaximo
            If Not IsNumeric(Me.mskPrazoPgDias.Text) Then Me.mskPrazoPgDias.Text = "0"
            pzGeral = CInt(Me.mskPrazoPgDias.Text)
            ' The due date is today plus the term. For example, a term of 30 days gives a date 30
            ' days from today, and a non-numeric term counts as 0, which gives today.
            lblPrazoMaximoPg.Text = System.DateTime.Today.AddDays(pzGeral)

            valorminimo = Rst.valorminimo

            valorliquidoos = "0" & lblTotalGeral.Text

            ' For example, a minimum of 100,00 against a total of 80,00 shows the message. Only
            ' when vAdmin is "0" are the code and combo cleared and the method left; otherwise the
            ' condition stays.
            If valorliquidoos < valorminimo Then
                MsgBox("O valor mínimo para esta condição de pagamento é de R$ " & FormatNumber(valorminimo, 2), MsgBoxStyle.Information, Me.Text)
                If vAdmin = "0" Then
                    ' Clearing the label raises this handler again, which exits at once because ""
                    ' is not numeric.
                    lblCodCondicaoPg.Text = "" : cboCodCondicaoPagamento.Text = ""
                    Exit Sub
                End If
            End If
        End If

        ' The second pass applies the condition's parts percentages to the whole base and updates
        ' the paid total and the locked fields.
        CalculaValorTotal()
    End Sub

    ''' <summary>
    ''' Clears the delivery date, recipient, deliverer and both delivery flags of the OS in lblidos.
    ''' It returns False after showing a message when AtualizaEntrega throws, and True otherwise.
    ''' </summary>
    Private Function cancelaEntrega(ByVal sender As Object, ByVal e As Object) As Boolean
        Dim Rst As clnOs = New clnOs
        Rst.idos = lblidos.Text
        Rst.dataentrega = Nothing
        Rst.entreguepara = ""
        Rst.entreguepor = 0
        Rst.pagonaentrega = False
        Rst.entreguenocampo = False
        Try
            Rst.AtualizaEntrega()
        Catch ex As Exception
            MsgBox("Ocorreu um erro ao tentar atualizar o status da OS: " & lblidos.Text & vbCr & ex.Message, MsgBoxStyle.Critical, Me.Text)
            Return False
        End Try
        Return True
    End Function

    Private Sub lblidos_Click(sender As Object, e As EventArgs) Handles lblidos.Click

    End Sub
End Class
