Partial Public Class frmFechaVenda
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caller gives the operation in Tag, its kind in lbltipo (V/VP sale, S service order, O
    ''' call, SA advance) and the subtotal in lblValorTotalOperacao. The payment condition and its
    ''' discount and surcharge can be changed here only when the parameters allow it.
    ''' </summary>
    Private Sub frmFechaVenda_Load(sender As Object, e As EventArgs) Handles Me.Load
        ConfigForm(Me)
        ' Stays False until a confirm routine succeeds, so closing the form before then makes
        ' FormClosing cancel the operation.
        vVendaConcretizada = False
        EncheCombo(cboCodCondicaoPagamento, "tbcondicoespgto", "descricao", 0, 1)
        cboCodCondicaoPagamento.Enabled = vPermitirAltCondPgtoVendas
        mskDescontoPg.Enabled = vPermitirAltCondPgtoVendas
        mskAcrescimoPg.Enabled = vPermitirAltCondPgtoVendas
        ' Concatenating with an empty string turns a Nothing Tag into empty text instead of
        ' failing.
        lblIdOrcamento.Text = Tag & ""
        ' The cheque fields start locked. cboFormaefetivapg_SelectedIndexChanged unlocks them only
        ' for a cheque that is not paid in instalments.
        editaCheque(False)
        btnRemover.Enabled = False
        buscaOrcamento()
        ' If the form was disposed while buscaOrcamento ran, the load stops here and the payments
        ' grid is not refreshed.
        If IsDisposed Then Exit Sub
        AtualizaGridFormasPg()
    End Sub

    Private Sub frmFechaVenda_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs on every activation, including when a dialog opened from this form closes, so focus
        ' goes back to the amount received.
        If mskValorRecebido.Enabled Then mskValorRecebido.Focus()
    End Sub

    Private Sub frmFechaVenda_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
    End Sub

    ''' <summary>Leaving without confirming cancels the operation, as the Cancel button does.</summary>
    Private Sub frmFechaVenda_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Not vVendaConcretizada Then cancelaOPeracao()
    End Sub

    Private Sub frmFechaVenda_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F5 and F6 check that their buttons are enabled, so a shortcut cannot do what a disabled
        ' button would not. F10 has no such check because the confirm handler refuses an
        ' underpayment on its own.
        Select Case e.KeyCode
            Case Keys.F5
                If btnGravar.Enabled Then btnGravar_Click(sender, e)
            Case Keys.F6
                If btnRemover.Enabled Then btnRemover_Click(sender, e)
            Case Keys.F10
                cmdConfirmarOperacao_Click(sender, e)
        End Select
    End Sub

    Private Sub frmFechaVenda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            ' Marking the key handled drops the Enter, and the Tab sent in its place moves focus
            ' to the next control.
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' The payment methods of the condition in cboCodCondicaoPagamento (tbformapgtoitens) fill
    ''' cboFormaefetivapg; the condition's code goes to lblCodCondicaoPg.
    ''' </summary>
    Private Sub AtualizaComboCondicoes()
        ' An unknown condition clears only the condition text. cboFormaefetivapg keeps the items
        ' it already had, because the method exits before they are cleared.
        If Not BuscaCodigoLabel(lblCodCondicaoPg, "tbcondicoespgto", "descricao", cboCodCondicaoPagamento.Text, "codcondicoespgto") Then
            MsgBox("Condição de pagamento não cadastrada", MsgBoxStyle.Information, Me.Text)
            cboCodCondicaoPagamento.Text = ""
            Exit Sub
        End If
        Dim vFormas As New clnFormapgtoitens
        Dim vDs As DataSet = vFormas.Pesquisar("codcondicoespgto", "=", lblCodCondicaoPg.Text, "System.String")
        ' The list is cleared first, so methods from a previously chosen condition do not stay
        ' mixed in.
        cboFormaefetivapg.Items.Clear()
        For Each vLinha As DataRow In vDs.Tables(0).Rows
            cboFormaefetivapg.Items.Add(vLinha("descricao").ToString.Trim)
        Next
    End Sub

    ''' <summary>
    ''' Turns the discount (pTipo 0) or surcharge (pTipo 1) typed in money into its percentage of the
    ''' subtotal and gives the total to pay: 10,00 off 200,00 is 5% and 190,00. pGravar saves it
    ''' to the operation at once.
    ''' </summary>
    Private Sub CalculaPercentual(ByVal pTipo As Integer, ByVal pGravar As Boolean)
        ' A non-numeric subtotal is reset to zero with a comma decimal, so the CDec below cannot
        ' fail on it.
        If Not IsNumeric(lblValorTotalOperacao.Text) Then lblValorTotalOperacao.Text = "0,00"
        geraValorZero(mskDescontoPg)
        geraValorZero(mskAcrescimoPg)
        Dim vTotal As Decimal = CDec(lblValorTotalOperacao.Text)
        Dim vDesconto As Decimal = CDec(mskDescontoPg.Text)
        Dim vAcrescimo As Decimal = CDec(mskAcrescimoPg.Text)
        ' With a zero subtotal the percentages keep their previous values and no division by zero
        ' happens. The total to pay is still computed, for example 0,00 plus a 5,00 surcharge
        ' gives 5,00.
        If vTotal > 0 Then
            ' Only the percentage of the field being edited is recomputed. For example, a 15,00
            ' surcharge on 300,00 gives 5,00%, and the discount percentage is left untouched.
            If pTipo = 0 Then
                mskPercDescontoPg.Text = FormatNumber(vDesconto / vTotal * 100, 2)
            Else
                mskPercAcrescimoPg.Text = FormatNumber(vAcrescimo / vTotal * 100, 2)
            End If
        End If
        ' The discount and the surcharge both apply every time, for example 200,00 + 15,00 - 10,00
        ' = 205,00.
        lblValorTotalPg.Text = FormatNumber(vTotal + vAcrescimo - vDesconto, 2)
        ' The KeyUp handlers pass False, so typing does not save the condition on every keystroke.
        If pGravar Then editaCondicoes()
    End Sub

    ''' <summary>
    ''' The first due date on the condition's fixed day of the month: this month while the day is
    ''' still ahead, else the next (a shorter month gives its last day).
    ''' </summary>
    Private Function venctoDiaFixo(ByVal pDia As Integer) As Date
        Dim vMes As Date = Date.Today
        ' A day equal to today also moves to next month. For example, on the 10th with pDia 10,
        ' the first due date is the 10th of next month.
        If vMes.Day >= pDia Then vMes = vMes.AddMonths(1)
        ' With pDia 31 on 31 January, AddMonths gives February, and Min clamps the day to 28, or
        ' 29 in a leap year.
        Return New Date(vMes.Year, vMes.Month, Math.Min(pDia, Date.DaysInMonth(vMes.Year, vMes.Month)))
    End Function

    Private Sub limpaCheque()
        cboNumBanco.Text = ""
        txtnumcheque.Text = ""
        mskvenctoch.Text = ""
        txtnumautorizacao.Text = ""
    End Sub

    ''' <summary>Clears the payment being entered; the operation and its payments stay on screen.</summary>
    Private Sub limpaFechaVenda()
        mskValorRecebido.Text = "0,00"
        ' The selection and its id are both cleared, so no stale payment method id survives into
        ' the next entry.
        cboFormaefetivapg.SelectedIndex = -1
        lblIdformaefetivapg.Text = ""
        lblTroco.Text = "0,00"
        btnRemover.Enabled = False
        limpaCheque()
    End Sub

    Private Sub dgvFormaPg_CurrentCellChanged(sender As Object, e As EventArgs) Handles dgvFormaPg.CurrentCellChanged
        Try
            ' CurrentRow is Nothing when the grid is empty or being refilled. The exception that
            ' follows is swallowed so a refresh does not break the form.
            mostraItem(dgvFormaPg.CurrentRow.Index)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>A condition's term, instalments and percentages follow its code.</summary>
    Private Sub lblCodCondicaoPg_TextChanged(sender As Object, e As EventArgs) Handles lblCodCondicaoPg.TextChanged
        ' The fields are reset before the lookup, so an unknown or non-numeric code shows zeros,
        ' not the previous condition's values. lblPrazoMaximoPg is not reset here.
        mskPercDescontoPg.Text = "0,00"
        mskPercAcrescimoPg.Text = "0,00"
        mskPrazoPgDias.Text = "0"
        lblqtdparcelas.Text = "1"
        If Not IsNumeric(lblCodCondicaoPg.Text) Then Exit Sub
        Dim objCond As New clnCondicoesPgto
        objCond.Buscar("codcondicoespgto", lblCodCondicaoPg.Text)
        If objCond.NumRegistros > 0 Then
            mskPercDescontoPg.Text = FormatNumber(objCond.descontopecas, 2)
            mskPercAcrescimoPg.Text = FormatNumber(objCond.acrescimopecas, 2)
            mskPrazoPgDias.Text = objCond.prazomaximo
            lblqtdparcelas.Text = objCond.qtdparcelas
            ' The last due date is today plus the condition's maximum term, for example 30 days
            ' from today.
            lblPrazoMaximoPg.Text = Date.Today.AddDays(objCond.prazomaximo)
        End If
    End Sub

    Private Sub lblIdformaefetivapg_Click(sender As Object, e As EventArgs) Handles lblIdformaefetivapg.Click
    End Sub

    Private Sub lblTotalRecebido_Click(sender As Object, e As EventArgs) Handles lblTotalRecebido.Click
    End Sub

    Private Sub lblTotalRecebido_TextChanged(sender As Object, e As EventArgs) Handles lblTotalRecebido.TextChanged
    End Sub

    Private Sub mskDescontoPg_Click(sender As Object, e As EventArgs) Handles mskDescontoPg.Click
        mskDescontoPg.SelectAll()
    End Sub

    Private Sub mskDescontoPg_GotFocus(sender As Object, e As EventArgs) Handles mskDescontoPg.GotFocus
        apagaValorZero(mskDescontoPg)
        mskDescontoPg.SelectAll()
        mskDescontoPg.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskDescontoPg_KeyUp(sender As Object, e As KeyEventArgs) Handles mskDescontoPg.KeyUp
        ' KeyUp also fires when Tab brings focus into the field, and skipping it avoids
        ' reformatting and recalculating on arrival.
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskDescontoPg.Text = FormataNum(mskDescontoPg, 6, e, 2)
        ' After reformatting, the caret goes back to the end so that the next digit is appended.
        mskDescontoPg.SelectionStart = Len(mskDescontoPg.Text)
        ' Type 0 recomputes only the discount percentage and the total to pay, without saving.
        CalculaPercentual(0, False)
        CalculaValorPago()
    End Sub

    Private Sub mskDescontoPg_LostFocus(sender As Object, e As EventArgs) Handles mskDescontoPg.LostFocus
        geraValorZero(mskDescontoPg)
        mskDescontoPg.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskDescontoPg_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskDescontoPg.MaskInputRejected
    End Sub

    Private Sub mskAcrescimoPg_Click(sender As Object, e As EventArgs) Handles mskAcrescimoPg.Click
        mskAcrescimoPg.SelectAll()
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
        ' Type 1 recomputes only the surcharge percentage and the total to pay, without saving.
        CalculaPercentual(1, False)
        CalculaValorPago()
    End Sub

    Private Sub mskAcrescimoPg_LostFocus(sender As Object, e As EventArgs) Handles mskAcrescimoPg.LostFocus
        geraValorZero(mskAcrescimoPg)
        mskAcrescimoPg.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskPrazoPgDias_Click(sender As Object, e As EventArgs) Handles mskPrazoPgDias.Click
        mskPrazoPgDias.SelectAll()
    End Sub

    Private Sub mskPrazoPgDias_GotFocus(sender As Object, e As EventArgs) Handles mskPrazoPgDias.GotFocus
        mskPrazoPgDias.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskPrazoPgDias_LostFocus(sender As Object, e As EventArgs) Handles mskPrazoPgDias.LostFocus
        geraValorZero(mskPrazoPgDias)
        mskPrazoPgDias.BackColor = vCorPadraoCampo
        ' The typed term moves the shown last due date, for example 15 days gives today plus 15.
        ' The condition's own maximum term is not consulted here.
        lblPrazoMaximoPg.Text = Date.Today.AddDays(CInt(mskPrazoPgDias.Text))
    End Sub

    Private Sub mskvenctoch_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskvenctoch.MaskInputRejected
    End Sub

    Private Sub txtnumautorizacao_GotFocus(sender As Object, e As EventArgs) Handles txtnumautorizacao.GotFocus
        txtnumautorizacao.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtnumautorizacao_LostFocus(sender As Object, e As EventArgs) Handles txtnumautorizacao.LostFocus
        txtnumautorizacao.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtnumautorizacao_TextChanged(sender As Object, e As EventArgs) Handles txtnumautorizacao.TextChanged
    End Sub

    Private Sub txtnumcheque_GotFocus(sender As Object, e As EventArgs) Handles txtnumcheque.GotFocus
        txtnumcheque.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtnumcheque_LostFocus(sender As Object, e As EventArgs) Handles txtnumcheque.LostFocus
        txtnumcheque.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtnumcheque_TextChanged(sender As Object, e As EventArgs) Handles txtnumcheque.TextChanged
    End Sub

End Class
