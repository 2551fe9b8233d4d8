' Handles the input events of an accounts-payable form, and records a payment as a cash-book
' movement. Every field swaps between vCorDestaqueCampo on focus and vCorPadraoCampo on blur. The
' money and percentage boxes are reformatted by FormataNum on each keystroke and by FormatNumber
' on blur, and the percentage boxes call calculaTotal while mskvalor is numeric. The code combos
' are checked against lookup tables through BuscaDescricao or BuscaCodigoLabel, which fill the
' labels next to them. lancapgtonocaixa later reads those labels and the payment fields, and
' cmdPgto_Click uses the form's height to tell whether the payment panel is open.
Partial Public Class frmContasAPagar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores the shared default background; every highlighted field in this form returns to
    ''' vCorPadraoCampo the same way on LostFocus.
    ''' </summary>
    Private Sub mskdatadoc_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskdatadoc.LostFocus
        mskdatadoc.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txthistorico_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txthistorico.GotFocus
        txthistorico.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txthistorico_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txthistorico.LostFocus
        txthistorico.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskvencimento_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskvencimento.GotFocus
        mskvencimento.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskvencimento_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskvencimento.LostFocus
        mskvencimento.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskdescontoperc_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskdescontoperc.GotFocus
        ' apagaValorZero runs before SelectAll, so the selection covers whatever text that call
        ' leaves, and the first key typed replaces it.
        apagaValorZero(mskdescontoperc)
        mskdescontoperc.SelectAll()
        mskdescontoperc.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskdescontoperc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskdescontoperc.KeyUp
        ' When Tab moves focus, KeyUp is raised on the field that has just received focus; leaving
        ' early keeps that field's text and its select-all intact.
        If e.KeyCode = Keys.Tab Then Exit Sub
        ' The whole text is replaced by FormataNum's result on every key release, so the caret
        ' would otherwise jump; the next line puts it back at the end.
        mskdescontoperc.Text = FormataNum(mskdescontoperc, 12, e, 2).ToString()
        mskdescontoperc.SelectionStart = Len(mskdescontoperc.Text)
        ' The total is recomputed only while the base amount in mskvalor converts to a number; an
        ' empty or partial value there skips calculaTotal without error.
        If Not IsNumeric(mskvalor.Text) Then Exit Sub
        calculaTotal(False)
    End Sub

    Private Sub mskdescontoperc_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskdescontoperc.LostFocus
        ' Order matters: FormatNumber throws on text that cannot convert to a number, so it must
        ' see whatever geraValorZero leaves in the box.
        geraValorZero(mskdescontoperc)
        ' Renders the value with exactly two decimals in the current culture, e.g. 5 becomes 5.00
        ' and 1234.5 becomes 1,234.50 under a comma-grouping culture.
        mskdescontoperc.Text = FormatNumber(mskdescontoperc.Text, 2)
        mskdescontoperc.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskmultaperc_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskmultaperc.GotFocus
        apagaValorZero(mskmultaperc)
        mskmultaperc.SelectAll()
        mskmultaperc.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskmultaperc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskmultaperc.KeyUp
        ' Same Tab guard, keystroke formatting and conditional recalculation as the discount
        ' percentage; the fine, interest and discount percentage boxes all feed
        ' calculaTotal(False).
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskmultaperc.Text = FormataNum(mskmultaperc, 12, e, 2).ToString()
        mskmultaperc.SelectionStart = Len(mskmultaperc.Text)
        If Not IsNumeric(mskvalor.Text) Then Exit Sub
        calculaTotal(False)
    End Sub

    Private Sub mskmultaperc_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskmultaperc.LostFocus
        geraValorZero(mskmultaperc)
        mskmultaperc.Text = FormatNumber(mskmultaperc.Text, 2)
        mskmultaperc.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskjuros_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskjuros.GotFocus
        apagaValorZero(mskjuros)
        mskjuros.SelectAll()
        mskjuros.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskjuros_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskjuros.KeyUp
        ' The absolute interest box is reformatted like the percentage boxes but triggers no
        ' recalculation; the same holds for mskmulta, mskvalorpago and mskdesconto.
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskjuros.Text = FormataNum(mskjuros, 12, e, 2).ToString()
        mskjuros.SelectionStart = Len(mskjuros.Text)
    End Sub

    Private Sub mskjuros_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskjuros.LostFocus
        geraValorZero(mskjuros)
        mskjuros.Text = FormatNumber(mskjuros.Text, 2)
        mskjuros.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskmulta_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskmulta.GotFocus
        apagaValorZero(mskmulta)
        mskmulta.SelectAll()
        mskmulta.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskmulta_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskmulta.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskmulta.Text = FormataNum(mskmulta, 12, e, 2).ToString()
        mskmulta.SelectionStart = Len(mskmulta.Text)
    End Sub

    Private Sub mskmulta_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskmulta.LostFocus
        geraValorZero(mskmulta)
        mskmulta.Text = FormatNumber(mskmulta.Text, 2)
        mskmulta.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskvalorpago_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskvalorpago.GotFocus
        apagaValorZero(mskvalorpago)
        mskvalorpago.SelectAll()
        mskvalorpago.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskvalorpago_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskvalorpago.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        ' mskvalorpago's text is read later by cmdPgto_Click (a zero value triggers
        ' calculaTotal(True)) and by lancapgtonocaixa through CDec, so its blur formatting must
        ' leave a convertible number.
        mskvalorpago.Text = FormataNum(mskvalorpago, 12, e, 2).ToString()
        mskvalorpago.SelectionStart = Len(mskvalorpago.Text)
    End Sub

    Private Sub mskvalorpago_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskvalorpago.LostFocus
        geraValorZero(mskvalorpago)
        mskvalorpago.Text = FormatNumber(mskvalorpago.Text, 2)
        mskvalorpago.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskdatapgamento_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskdatapgamento.GotFocus
        mskdatapgamento.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskdatapgamento_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskdatapgamento.LostFocus
        mskdatapgamento.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cbocodcontabil_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCodContabil.GotFocus
        cboCodContabil.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cbocodcontabil_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCodContabil.LostFocus
        cboCodContabil.BackColor = vCorPadraoCampo
        ' An empty code is accepted silently, so the label keeps its previous description.
        If cboCodContabil.Text = vbNullString Then Exit Sub
        ' A False result from BuscaDescricao is treated as an unknown code: the description label
        ' and the text are both cleared, and focus is forced back.
        If Not BuscaDescricao(lblCodContabil, "tbcodcontabil", "descricao", cboCodContabil.Text, "codcontabil") Then
            MsgBox("Código contábil não cadastrado", MsgBoxStyle.Information, Me.Text)
            lblCodContabil.Text = ""
            cboCodContabil.Text = ""
            ' Refocusing raises GotFocus again, so the field is re-highlighted before the user can
            ' move on.
            cboCodContabil.Focus()
        Else

        End If
    End Sub

    Private Sub mskreferencia_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskreferencia.GotFocus
        ' The reference box has no zero handling, unlike the money fields; it only selects its
        ' current text for overwriting.
        mskreferencia.SelectAll()
        mskreferencia.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskreferencia_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskreferencia.LostFocus
        mskreferencia.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtnossonumero_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtnossonumero.GotFocus
        txtnossonumero.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtnossonumero_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtnossonumero.LostFocus
        txtnossonumero.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cboNumBanco_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNumBanco.GotFocus
        cboNumBanco.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboNumBanco_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNumBanco.LostFocus
        cboNumBanco.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cboformacobranca_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboformacobranca.GotFocus
        cboformacobranca.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboformacobranca_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboformacobranca.LostFocus
        cboformacobranca.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskparcela_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskparcela.GotFocus
        mskparcela.SelectAll()
        mskparcela.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskparcela_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskparcela.KeyUp
        ' Key values 48–57 are the top-row digits, 96–105 the numeric keypad digits, and 8 is
        ' Backspace. Any other key removes every occurrence of Chr(KeyValue), ignoring case, from
        ' the text, not only the one just typed.
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And e.KeyValue <> Keys.Back Then
            mskparcela.Text = Replace(mskparcela.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            mskparcela.SelectionStart = Len(mskparcela.Text)
        End If
    End Sub


    Private Sub mskparcela_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskparcela.LostFocus
        mskparcela.BackColor = vCorPadraoCampo
        ' Blur normalises anything non-numeric, including an empty box, to "0", so later code
        ' reading the instalment can convert it.
        If Not IsNumeric(mskparcela.Text) Then mskparcela.Text = "0"
    End Sub

    Private Sub mskdesconto_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskdesconto.GotFocus
        apagaValorZero(mskdesconto)
        mskdesconto.SelectAll()
        mskdesconto.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskdesconto_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskdesconto.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskdesconto.Text = FormataNum(mskdesconto, 12, e, 2).ToString()
        mskdesconto.SelectionStart = Len(mskdesconto.Text)
    End Sub

    Private Sub mskdesconto_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskdesconto.LostFocus
        geraValorZero(mskdesconto)
        mskdesconto.Text = FormatNumber(mskdesconto.Text, 2)
        mskdesconto.BackColor = vCorPadraoCampo
    End Sub


    Private Sub cbotipobaixa_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbotipobaixa.GotFocus
        cbotipobaixa.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cbotipobaixa_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbotipobaixa.LostFocus
        cbotipobaixa.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cboformapagamento_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboformapagamento.GotFocus
        cboformapagamento.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboformapagamento_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboformapagamento.LostFocus
        cboformapagamento.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>
    ''' The interest percentage shares the zero-clearing and select-all behaviour of the other
    ''' percentage boxes; its KeyUp and LostFocus handlers follow below.
    ''' </summary>
    Private Sub mskjurosperc_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskjurosperc.GotFocus
        apagaValorZero(mskjurosperc)
        mskjurosperc.SelectAll()
        mskjurosperc.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboidbanco_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboidbanco.GotFocus
        cboidbanco.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboidbanco_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboidbanco.LostFocus
        cboidbanco.BackColor = vCorPadraoCampo
        ' Blank bank codes are accepted without a lookup.
        If cboidbanco.Text = vbNullString Then Exit Sub
        ' Looks the code up in tbbancos and writes its description into lblidbanco; an unknown
        ' code empties the combo and returns focus to it.
        If Not BuscaDescricao(lblidbanco, "tbbancos", "descricao", cboidbanco.Text, "codbanco") Then
            MsgBox("Banco não cadastrado", MsgBoxStyle.Information, Me.Text)
            cboidbanco.Text = ""
            cboidbanco.Focus()
        Else

        End If
    End Sub

    Private Sub mskjurosperc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskjurosperc.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        ' Same keystroke formatting as the other percentage boxes; recalculation follows only when
        ' mskvalor is numeric.
        mskjurosperc.Text = FormataNum(mskjurosperc, 12, e, 2).ToString()
        mskjurosperc.SelectionStart = Len(mskjurosperc.Text)
        If Not IsNumeric(mskvalor.Text) Then Exit Sub
        calculaTotal(False)
    End Sub

    Private Sub mskjurosperc_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskjurosperc.LostFocus
        geraValorZero(mskjurosperc)
        mskjurosperc.Text = FormatNumber(mskjurosperc.Text, 2)
        mskjurosperc.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cboespecie_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboespecie.GotFocus
        cboespecie.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboespecie_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboespecie.LostFocus
        cboespecie.BackColor = vCorPadraoCampo
        ' The lookup's result is ignored here; its effect is lblIdformaefetivapg's text, which
        ' lancapgtonocaixa uses to override the DI/CH default whenever that text is numeric.
        BuscaDescricao(lblIdformaefetivapg, "tbformaefetivapg", "descricao", cboespecie.Text, "idformaefetivapg")
    End Sub

    Private Sub txtnumcheque_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtnumcheque.GotFocus
        txtnumcheque.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtnumcheque_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtnumcheque.LostFocus
        txtnumcheque.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cbocodfornecedor_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbocodfornecedor.LostFocus
        ' Blank supplier text ends the check with no lookup and no message.
        If sender.Name = "cmdIncluir" Or Trim(cbocodfornecedor.Text) = "" Then Exit Sub
        ' BuscaCodigoLabel resolves the typed value against tbfornecedores'
        ' nomerazao/codfornecedor columns into lblcodfornecedor; on failure the text is cleared
        ' and focus is returned.
        If Not BuscaCodigoLabel(lblcodfornecedor, "tbfornecedores", "nomerazao", cbocodfornecedor.Text, "codfornecedor") Then
            MsgBox("fornecedor não cadastrado", MsgBoxStyle.Information, Me.Text)
            cbocodfornecedor.Text = ""
            cbocodfornecedor.Focus()
        Else

        End If
    End Sub

    Private Sub cbocodfornecedor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbocodfornecedor.SelectedIndexChanged
        ' Runs the same supplier lookup when a list item is chosen, but does not refocus the combo
        ' on failure.
        If sender.Name = "cmdIncluir" Or Trim(cbocodfornecedor.Text) = "" Then Exit Sub
        If Not BuscaCodigoLabel(lblcodfornecedor, "tbfornecedores", "nomerazao", cbocodfornecedor.Text, "codfornecedor") Then
            MsgBox("fornecedor não cadastrado", MsgBoxStyle.Information, Me.Text)
            cbocodfornecedor.Text = ""
        End If
    End Sub

    Private Sub cbocodcontabil_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCodContabil.SelectedIndexChanged
        ' Both this check and the blank test on the next line end the handler for empty text
        ' before any lookup.
        If cboCodContabil.Text = vbNullString Then Exit Sub
        If sender.Name = "cmdIncluir" Or Trim(cboCodContabil.Text) = "" Then Exit Sub
        ' Uses BuscaCodigoLabel here, while the blur handler uses BuscaDescricao on the same table
        ' and label, so the two paths may fill lblCodContabil differently.
        If Not BuscaCodigoLabel(lblCodContabil, "tbcodcontabil", "descricao", cboCodContabil.Text, "codcontabil") Then
            MsgBox("Item nao cadastrado", MsgBoxStyle.Information, Me.Text)
            cboCodContabil.Text = ""
        End If
    End Sub

    Private Sub cboidbanco_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboidbanco.SelectedIndexChanged
        If sender.Name = "cmdIncluir" Or Trim(cboidbanco.Text) = "" Then Exit Sub
        If Not BuscaCodigoLabel(lblidbanco, "tbbancos", "descricao", cboidbanco.Text, "codbanco") Then
            MsgBox("Item nao cadastrado", MsgBoxStyle.Information, Me.Text)
            cboidbanco.Text = ""
        End If
    End Sub

    Private Sub mskdatadoc_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskdatadoc.ValueChanged
        ' The reference is filled only while it holds nothing but the "/" literal after trimming,
        ' so a reference already typed is never overwritten.
        If mskreferencia.Text.Trim = "/" Then
            ' Builds a two-digit month followed by the four-digit year of the document date, e.g.
            ' month 3 gives "03" and then the year; CDate parses the text using the current
            ' culture.
            mskreferencia.Text = Format(Month(CDate(mskdatadoc.Text)), "00") & Year(CDate(mskdatadoc.Text))
        End If
    End Sub

    Private Sub mskdescontoperc_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskdescontoperc.MaskInputRejected

    End Sub

    Private Sub mskmultaperc_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskmultaperc.MaskInputRejected

    End Sub

    Private Sub mskjurosperc_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskjurosperc.MaskInputRejected

    End Sub

    Private Sub mskvalor_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskvalor.MaskInputRejected

    End Sub

    Private Sub mskdesconto_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskdesconto.MaskInputRejected

    End Sub

    Private Sub mskmulta_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskmulta.MaskInputRejected

    End Sub


    Private Sub mskjuros_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskjuros.MaskInputRejected

    End Sub

    Private Sub mskvalorpago_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskvalorpago.MaskInputRejected

    End Sub


    Private Sub cmdPgto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPgto.Click
        ' The form height doubles as the panel state: exactly 424 means collapsed, and any other
        ' height, including one left by a manual resize, takes the collapse branch.
        If Me.Height = 424 Then
            GroupBox3.Visible = True
            cbotipobaixa.Focus()
            ' Expanding to 517 shows GroupBox3 and relabels cmdAlterar as Confirmar, so that
            ' button's caption signals which state the form is in.
            Me.Height = 517
            cmdAlterar.Text = "&Confirmar"
            ' calculaTotal(True) runs only when the paid amount converts and equals zero; a
            ' non-numeric or nonzero amount is left as it is.
            If IsNumeric(mskvalorpago.Text) Then
                If CDec(mskvalorpago.Text) = 0 Then
                    calculaTotal(True)
                Else
                End If
            End If
        Else
            ' Collapsing hides the payment group, restores the 424 height that the next click
            ' tests for, and puts back the Alterar caption.
            GroupBox3.Visible = False
            Me.Height = 424
            cmdAlterar.Text = "&Alterar"
        End If
    End Sub

    Private Sub txtCodigo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.TextChanged

    End Sub

    Private Sub cboformapagamento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboformapagamento.SelectedIndexChanged
        ' Index 2 enables both the cheque number and the bank, index 3 only the bank, and every
        ' other index, including -1 for no selection, disables both; disabled fields keep their
        ' text.
        If cboformapagamento.SelectedIndex = 2 Then
            txtnumcheque.Enabled = True
            cboNumBanco.Enabled = True
        ElseIf cboformapagamento.SelectedIndex = 3 Then
            txtnumcheque.Enabled = False
            cboNumBanco.Enabled = True

        Else
            txtnumcheque.Enabled = False
            cboNumBanco.Enabled = False

        End If
    End Sub

    Private Sub mskparcela_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskparcela.MaskInputRejected

    End Sub



    ''' <summary>
    ''' Writes the payment into the cash book, keyed by the account code in txtCodigo: exactly one
    ''' existing movement is updated, while zero or several matches create a new one. CInt/CDec on
    ''' txtCodigo, lblidorcamento and mskvalorpago sit outside the Try blocks, so non-numeric values
    ''' there raise to the caller.
    ''' </summary>
    Private Sub lancapgtonocaixa()
        Dim objMovCaixa As New clnCaixamovimento

        ' Buscar filters by idcc using the account code, and the NumRegistros that follows decides
        ' between Editar and Gravar.
        objMovCaixa.Buscar("idcc", txtCodigo.Text)
        If objMovCaixa.NumRegistros = 1 Then
            ' On update, a blank accounting-code label leaves the movement's stored codcontabil
            ' unchanged, whereas the insert path below writes 0.
            If lblCodContabil.Text <> "" Then
                objMovCaixa.codcontabil = CInt(lblCodContabil.Text)
            Else
            End If
            ' Both paths stamp today's date as the movement date, not the date typed in
            ' mskdatapgamento.
            objMovCaixa.datamovimento = Date.Today
            objMovCaixa.valor = CDec(mskvalorpago.Text)
            objMovCaixa.tipodoc = Mid(cbotipodoc.Text, 1, 2)
            objMovCaixa.numerodoc = lblidorcamento.Text
            objMovCaixa.idorcamento = CInt(lblidorcamento.Text)
            objMovCaixa.idcc = CInt(txtCodigo.Text)
            ' The update prefixes the history with the account code, e.g. code 15 and history
            ' "rent" give "REF. PGTO DA CONTA CÓD.: 15 rent"; blank history falls back to the
            ' supplier text.
            If txthistorico.Text.Trim <> vbNullString Then
                objMovCaixa.historico = "REF. PGTO DA CONTA CÓD.: " & txtCodigo.Text.Trim & " " & txthistorico.Text.Trim
            Else
                objMovCaixa.historico = "REF. PGTO DA CONTA CÓD.: " & txtCodigo.Text.Trim & " " & cbocodfornecedor.Text.Trim
            End If
            objMovCaixa.operacao = "D"
            objMovCaixa.especie = Mid(cboespecie.Text, 1, 2)
            ' The first two characters of the species combo choose a default payment-form id: "DI"
            ' and "CH" map to their own globals and anything else, including empty text, maps to
            ' the Outros global.
            If Mid(cboespecie.Text, 1, 2) = "DI" Then
                objMovCaixa.idformaefetivapg = vCodCodFormaPgDinheiro
            ElseIf Mid(cboespecie.Text, 1, 2) = "CH" Then
                objMovCaixa.idformaefetivapg = vCodCodFormaPgCheque
            Else
                objMovCaixa.idformaefetivapg = vCodCodformapgOutros
            End If
            ' A numeric lblIdformaefetivapg, filled by cboespecie's blur lookup, overrides the
            ' default chosen above.
            If IsNumeric(lblIdformaefetivapg.Text) Then objMovCaixa.idformaefetivapg = CInt(lblIdformaefetivapg.Text)

            ' Failures are reported and swallowed, so the caller continues; the message includes
            ' idcaixamovimento so the user can locate the record to fix by hand.
            Try
                objMovCaixa.Editar()
            Catch ex As Exception
                MsgBox("Erro ao editar movimento do caixa" & vbCr & ex.Message & vbCr & "Registre esse movimento manualmente: " & objMovCaixa.idcaixamovimento, MsgBoxStyle.Critical, "Atualiza movimento do caixa")
            End Try
        Else
            ' Setting the label to "0" also changes what the form displays, and lets the CInt on
            ' the next line succeed.
            If lblCodContabil.Text = "" Then lblCodContabil.Text = "0"

            objMovCaixa.codcontabil = CInt(lblCodContabil.Text)
            objMovCaixa.datamovimento = Date.Today
            objMovCaixa.valor = CDec(mskvalorpago.Text)
            objMovCaixa.tipodoc = Mid(cbotipodoc.Text, 1, 2)
            objMovCaixa.numerodoc = lblidorcamento.Text
            objMovCaixa.idorcamento = CInt(lblidorcamento.Text)
            objMovCaixa.idcc = CInt(txtCodigo.Text)
            If txthistorico.Text.Trim <> vbNullString Then
                ' Unlike the update path, the insert stores a non-blank history untrimmed and
                ' without the account prefix; the blank fallback uses the longer "REF. PAGAMENTO
                ' DA CONTA CÓDIGO:" text.
                objMovCaixa.historico = txthistorico.Text
            Else
                objMovCaixa.historico = "REF. PAGAMENTO DA CONTA CÓDIGO: " & txtCodigo.Text.Trim & " " & cbocodfornecedor.Text.Trim
            End If
            objMovCaixa.operacao = "D"
            objMovCaixa.especie = Mid(cboespecie.Text, 1, 2)
            If Mid(cboespecie.Text, 1, 2) = "DI" Then
                objMovCaixa.idformaefetivapg = vCodCodFormaPgDinheiro
            ElseIf Mid(cboespecie.Text, 1, 2) = "CH" Then
                objMovCaixa.idformaefetivapg = vCodCodFormaPgCheque
            Else
                objMovCaixa.idformaefetivapg = vCodCodformapgOutros
            End If
            If IsNumeric(lblIdformaefetivapg.Text) Then objMovCaixa.idformaefetivapg = CInt(lblIdformaefetivapg.Text)

            Try
                ' Gravar creates the new movement; an exception is shown with a request to record
                ' it manually, and is not rethrown.
                objMovCaixa.Gravar()

            Catch ex As Exception
                MsgBox("Erro ao gravar movimento do caixa" & vbCr & ex.Message & vbCr & "Registre esse movimento manualmente.", MsgBoxStyle.Critical, "Atualiza movimento do caixa")
            End Try
        End If
    End Sub


    Private Sub cboformacobranca_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboformacobranca.SelectedIndexChanged

        ' Only indexes 1, 2, 3 and 8 enable the bank combo; every other index disables it.
        If cboformacobranca.SelectedIndex = 1 Or cboformacobranca.SelectedIndex = 2 Or cboformacobranca.SelectedIndex = 3 Or cboformacobranca.SelectedIndex = 8 Then
            cboidbanco.Enabled = True
        Else
            cboidbanco.Enabled = False
            ' Disabling clears the bank description label but leaves cboidbanco's text in place.
            lblidbanco.Text = ""
        End If
    End Sub

End Class
