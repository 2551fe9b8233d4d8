Partial Public Class frmcaixamovimento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load fills the three lookup combos and the grid column before the date is set, then loads
    ''' the movements and the cash summary of that date. carregaGridResumo also records the day's
    ''' cash id in vidcaixa and whether that cash is closed in vcaixafechado.
    ''' </summary>
    Private Sub frmcaixamovimento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' cmdPesquisar_Click copies this Tag to the search form's Tag.
        Me.Tag = "TBCAIXAMOVIMENTO"
        ConfigForm(Me)
        EncheCombo(cbocodcontabil, "tbcodcontabil", "descricao", 0, 1)
        EncheCombo(cboespecie, "tbformaefetivapg", "descricao", 0, 1)
        EncheCombo(cboNumBanco, "tbbancos", "numbanco", 0, 1)
        ' descricao is a column of the summary grid. carregaGridResumo passes it to itemDaLista to
        ' match each row's description against this list.
        EncheComboGrid(descricao, "idformaefetivapg", "tbformaefetivapg", "descricao", "descricao")
        ' Today's date is set before both grids load, so the form opens on today's cash.
        dtpdatamovimento.Value = Date.Today
        Liberar(GroupBox2)
        AtualizaGridMovimento()
        carregaGridResumo()
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        ' A code no movement has: the lookup below clears the form for a new movement.
        txtCodigo.Text = "99999999"
        ' The lookup is called directly, because the code field may never receive or lose focus
        ' here.
        txtCodigo_LostFocus(sender, e)
    End Sub

    ''' <summary>Shows the movement whose code is typed; any other code starts a new movement of the day shown.</summary>
    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.BackColor = vCorPadraoCampo
        ' A code that is not numeric leaves the form as it is. An example is the "<AUT>" set below
        ' for a new movement, so leaving the field again does not repeat the lookup.
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        ' The field stays locked while a movement is open. cmdCancelar_Click, the grid click and
        ' the end of each save enable it again.
        txtCodigo.Enabled = False
        Dim vMovimento As New clnCaixamovimento
        vMovimento.Buscar("idcaixamovimento", txtCodigo.Text)
        If vMovimento.NumRegistros > 0 Then
            dtpdatamovimento.Value = vMovimento.datamovimento
            ' Val turns the stored tipodoc into an index. A value with no leading digits gives 0,
            ' which selects the first item.
            cbotipodoc.SelectedIndex = Val(vMovimento.tipodoc)
            txtnumerodoc.Text = vMovimento.numerodoc
            txthistorico.Text = vMovimento.historico
            mskvalor.Text = FormatNumber(vMovimento.valor, 2)
            ' Only "D" selects index 0. Every other stored value selects index 1.
            cbooperacao.SelectedIndex = If(vMovimento.operacao = "D", 0, 1)
            lblcodcontabil.Text = vMovimento.codcontabil
            BuscaDescricao(cbocodcontabil, "tbcodcontabil", "codcontabil", vMovimento.codcontabil, "descricao")
            BuscaDescricao(cboespecie, "tbformaefetivapg", "idformaefetivapg", vMovimento.idformaefetivapg, "descricao")
            lblIdformaefetivapg.Text = vMovimento.idformaefetivapg
            ' A bank code of 0 or less is shown as an empty field.
            cboNumBanco.Text = If(vMovimento.codbanco > 0, vMovimento.codbanco.ToString, "")
            txtnumcheque.Text = vMovimento.numcheque
            ' A due date in year 1, the Date default, is shown empty, so a movement with no cheque
            ' date leaves the mask blank.
            mskvenctoch.Text = If(Year(vMovimento.venctoch) > 1, Format(vMovimento.venctoch, "dd/MM/yyyy"), "")
            txtfavorecido.Text = vMovimento.favorecido
            chkestornado.Checked = vMovimento.estornado
            txtmotivoestorno.Text = vMovimento.motivoestorno
            txtIdcc.Text = vMovimento.idcc
            mskidos.Text = vMovimento.idos
            mskidorcamento.Text = vMovimento.idorcamento
            lblidosadiantamento.Text = vMovimento.idosadiantamento
            ' The snapshot is taken after every field is filled. The edit and delete paths pass it
            ' to gravaLog as the original data.
            vdadosoriginais = dadosatuais(GroupBox1)
            ParaAlterar(GroupBox2)
            ' With vNovoRegistro False, dtpdatamovimento_LostFocus reloads both grids when the
            ' date changes.
            vNovoRegistro = False
        Else
            LimparForm(GroupBox1)
            ' These labels hold codes of the last movement shown, so they are blanked here so that
            ' none of them carries into the new entry.
            For Each Rotulo As Label In {lblcodcontabil, lblIdformaefetivapg, lblidosadiantamento}
                Rotulo.Text = ""
            Next
            txtCodigo.Text = "<AUT>"
            ParaGravar(GroupBox2)
            ' While this stays True, changing the date does not reload the grids.
            vNovoRegistro = True
        End If
    End Sub

    Private Function checacaixa() As Boolean
        ' Movements go only into the cash of an open day.
        If New clnCaixaAbertura().CaixaAberto(dtpdatamovimento.Text) Then Return True
        MsgBox("O caixa de " & dtpdatamovimento.Text & " não está aberto", MsgBoxStyle.Information, Me.Text)
        ' On False, cmdIncluir_Click just exits, while the edit and delete paths call
        ' cmdCancelar_Click.
        Return False
    End Function

    ''' <summary>The movements of the day shown, with the entries and exits not reversed added up.</summary>
    Private Sub AtualizaGridMovimento()
        Dim vEntradas, vSaidas As Decimal
        dtvMovimentoCaixa.Rows.Clear()
        ' Only the date part is compared. The last argument names the column type for Pesquisar.
        For Each Linha As DataRow In New clnCaixamovimento().Pesquisar("tbcaixamovimento.datamovimento", "=", FormatoDataSql(dtpdatamovimento.Value.Date), "System.DateTime").Tables(0).Rows
            ' Every movement is listed, reversed ones included. Only the totals skip reversed
            ' movements.
            dtvMovimentoCaixa.Rows.Add(Linha("idcaixamovimento"), Linha("historico"), Linha("codcontabil"), Linha("vlentrada"), Linha("vlsaida"))
            ' For example, entries of 100 and 50 with the 50 reversed show 100,00 as entries,
            ' while both rows stay in the grid.
            If Not Linha("estornado") Then
                vEntradas += Linha("vlentrada")
                vSaidas += Linha("vlsaida")
            End If
        Next
        lblentradas.Text = FormatNumber(vEntradas, 2)
        lblsaidas.Text = FormatNumber(vSaidas, 2)
        lbltotalentradas.Text = lblentradas.Text
        lbltotalsaidas.Text = lblsaidas.Text
    End Sub

    ''' <summary>
    ''' The cash of the day shown: its opening balances, the current balance of each kind (money,
    ''' cheque, others) = opening + entries - exits of that kind, and the summary by form of payment.
    ''' </summary>
    Private Sub carregaGridResumo()
        Dim Caixa As New clnCaixaAbertura
        ' The cash is found by its opening date, which equals the date shown.
        Caixa.Buscar("dataabertura", dtpdatamovimento.Value.Date)
        vidcaixa = Caixa.idcaixa
        ' This is True only when a cash was found and its closing field holds a date.
        vcaixafechado = Caixa.NumRegistros > 0 AndAlso IsDate(Caixa.datafechamento)
        Dim vDinheiro As Decimal = Caixa.saldoinicialdinheiro, vCheque As Decimal = Caixa.saldoinicialcheque, vOutros As Decimal = Caixa.saldoinicialoutros
        lblsaldoinicialdinheiro.Text = FormatNumber(vDinheiro, 2)
        lblsaldoinicialcheque.Text = FormatNumber(vCheque, 2)
        lblsaldoinicialoutros.Text = FormatNumber(vOutros, 2)
        lblsaldoinicialtotal.Text = FormatNumber(vDinheiro + vCheque + vOutros, 2)
        Dim Movimento As New Dictionary(Of Integer, Decimal)
        For Each Linha As DataRow In New clnCaixamovimento().ResumoDoDia(dtpdatamovimento.Value.Date).Tables(0).Rows
            ' Each summary row gives the net of one espécie and one form of payment: entradas
            ' minus saidas.
            Dim vSaldo As Decimal = Linha("entradas") - Linha("saidas")
            ' For example, an opening money balance of 200 and a DI row with entradas 150 and
            ' saidas 30 give a final money balance of 320.
            Select Case Linha("especie").ToString
                Case "DI" : vDinheiro += vSaldo
                Case "CH" : vCheque += vSaldo
                Case Else : vOutros += vSaldo
            End Select
            ' Rows for the same form of payment add up under one key. The first row for a form
            ' starts from 0.
            Movimento(Linha("idformaefetivapg")) = If(Movimento.ContainsKey(Linha("idformaefetivapg")), Movimento(Linha("idformaefetivapg")), 0) + vSaldo
        Next
        lblSaldoFinalDinheiro.Text = FormatNumber(vDinheiro, 2)
        lblSaldoFinalCheque.Text = FormatNumber(vCheque, 2)
        lblSaldoFinalOutros.Text = FormatNumber(vOutros, 2)
        lblsaldofinaltotal.Text = FormatNumber(vDinheiro + vCheque + vOutros, 2)

        Dim vTotal, vConfirmado As Decimal
        dgvtbcaixadetalhes.Rows.Clear()
        ' These are the detail rows of the cash found above, one per form of payment listed at
        ' opening.
        For Each Linha As DataRow In New clnCaixadetalhes().PesquisarResumoRPT("tbcaixadetalhes.idcaixa", "=", vidcaixa).Tables(0).Rows
            Dim vDia As Decimal = If(Movimento.ContainsKey(Linha("idformaefetivapg")), Movimento(Linha("idformaefetivapg")), 0)
            ' Removing each key as its detail row is used leaves in Movimento only the forms the
            ' opening did not list.
            Movimento.Remove(Linha("idformaefetivapg"))
            ' For example, saldoinicial 100 with a day net of -40 shows 40 with "D", an expected
            ' balance of 60, and the stored saldofinal as the confirmed value.
            dgvtbcaixadetalhes.Rows.Add(vidcaixa, Linha("idformaefetivapg"), itemDaLista(descricao, Linha("descricao")), Linha("saldoinicial"), Math.Abs(vDia), If(vDia < 0, "D", "C"), Linha("saldoinicial") + vDia, Linha("saldofinal"))
            vTotal += Linha("saldoinicial") + vDia
            ' vTotal sums the expected balances, while vConfirmado sums the balances stored as
            ' saldofinal.
            vConfirmado += Linha("saldofinal")
        Next
        ' Forms of payment moved on the day that the opening did not list start from zero.
        For Each Forma As KeyValuePair(Of Integer, Decimal) In Movimento
            ' This Label is only a target for BuscaDescricao and is never added to the form.
            Dim vDescricao As New Label
            BuscaDescricao(vDescricao, "tbformaefetivapg", "idformaefetivapg", Forma.Key, "descricao")
            ' These rows have an opening and a confirmed value of 0, so their expected balance is
            ' the day's net alone.
            dgvtbcaixadetalhes.Rows.Add(vidcaixa, Forma.Key, itemDaLista(descricao, vDescricao.Text), 0, Math.Abs(Forma.Value), If(Forma.Value < 0, "D", "C"), Forma.Value, 0)
            vTotal += Forma.Value
        Next
        lblsaldomovimento.Text = FormatNumber(vTotal, 2)
        lblsaldoconfirmado.Text = FormatNumber(vConfirmado, 2)
    End Sub

    Private Sub dtvMovimentoCaixa_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtvMovimentoCaixa.CellContentClick
        ' The movement clicked is shown for change.
        If e.RowIndex < 0 Then Exit Sub
        txtCodigo.Enabled = True
        ' The field is enabled first because the lookup disables it again.
        txtCodigo.Text = dtvMovimentoCaixa.Rows(e.RowIndex).Cells("idcaixamovimento").Value.ToString
        txtCodigo_LostFocus(sender, e)
    End Sub

    Private Sub cmdImprimir_Click(sender As Object, e As EventArgs) Handles cmdImprimir.Click
        If Not PodeImprimir(Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If
        frmImp.Text = "Caixa Diário"
        ' The report form receives the date shown as its start date and this form as its owner
        ' before it opens modally.
        frmImp.dpDataInicial.Value = dtpdatamovimento.Value
        frmImp.Owner = Me
        frmImp.ShowDialog()
    End Sub

    Private Sub cbocodcontabil_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocodcontabil.SelectedIndexChanged
        If Trim(cbocodcontabil.Text) = "" Then Exit Sub
        ' A failed lookup blanks the code label, so critica later rejects the entry for having no
        ' accounting code.
        If Not BuscaCodigoLabel(lblcodcontabil, "tbcodcontabil", "descricao", cbocodcontabil.Text, "codcontabil") Then lblcodcontabil.Text = ""
    End Sub

    ''' <summary>
    ''' The handler is bound to two events, so one selection can run it twice.
    ''' </summary>
    Private Sub cboespecie_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboespecie.SelectedIndexChanged, cboespecie.SelectedValueChanged
        If Trim(cboespecie.Text) = "" Then Exit Sub
        ' If the description is not found, the cheque fields keep their current enabled state.
        If Not BuscaCodigoLabel(lblIdformaefetivapg, "tbformaefetivapg", "descricao", cboespecie.Text, "idformaefetivapg") Then Exit Sub
        ' The cheque's bank, number, due date and payee are typed only for the cheque form of payment.
        Dim vCheque As Boolean = CInt(lblIdformaefetivapg.Text) = vCodCodFormaPgCheque
        For Each Campo As Control In {cboNumBanco, txtnumcheque, mskvenctoch, txtfavorecido}
            Campo.Enabled = vCheque
        Next
    End Sub

    Private Sub chkestornado_CheckedChanged(sender As Object, e As EventArgs) Handles chkestornado.CheckedChanged, chkestornado.Click
        ' critica requires the reason only while this box is checked.
        txtmotivoestorno.Enabled = chkestornado.Checked
    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        ' txtCodigo_LostFocus restores the default color.
        txtCodigo.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtCodigo_KeyUp(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyUp
        ' Escape closes the form. The check below still runs afterwards.
        If e.KeyCode = Keys.Escape Then Close()
        ' Any key other than a top-row digit, a keypad digit or Backspace is removed from the
        ' text, ignoring case. For example, typing "a" gives KeyValue 65, Chr gives "A", and the
        ' text comparison removes the "a".
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And e.KeyValue <> Keys.Back Then
            txtCodigo.Text = Replace(txtCodigo.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            ' The caret is moved to the end because replacing Text resets it.
            txtCodigo.SelectionStart = Len(txtCodigo.Text)
        End If
    End Sub

    Private Sub mskvalor_KeyUp(sender As Object, e As KeyEventArgs) Handles mskvalor.KeyUp
        ' Tab is skipped so that moving into the field by keyboard does not rewrite its text.
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskvalor.Text = FormataNum(mskvalor, 12, e, 2)
        ' The caret goes back to the end after the text is rewritten.
        mskvalor.SelectionStart = Len(mskvalor.Text)
    End Sub

    Private Sub mskvalor_LostFocus(sender As Object, e As EventArgs) Handles mskvalor.LostFocus
        ' geraValorZero runs before FormatNumber, which reads the text as a number.
        geraValorZero(mskvalor)
        mskvalor.Text = FormatNumber(mskvalor.Text, 2)
        mskvalor.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>
    ''' An empty handler bound to these events so that they do nothing on this form.
    ''' </summary>
    Private Sub semAcao(sender As Object, e As EventArgs) Handles GroupBox3.Enter, cbooperacao.SelectedIndexChanged, dtpdatamovimento.Click, dtvMovimentoCaixa.CurrentCellChanged,
            lblcodcontabil.Click, lblcodcontabil.TextChanged, mskidorcamento.MaskInputRejected, mskidos.MaskInputRejected, mskvalor.MaskInputRejected, mskvalor.TextChanged,
            txtCodigo.TextChanged
    End Sub

End Class
