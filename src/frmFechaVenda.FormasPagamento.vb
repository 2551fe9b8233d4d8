' Handles the payment-method step of closing a sale, a service budget or a service-order advance.
' The operator picks a payment method, types the amount received and, for a cheque, its details,
' and btnGravar saves one payment record. lbltipo chooses the record type: it sends the save to
' gravaVenda, gravaServico or gravaAdiantamentoServico, and the reload to the matching branch of
' AtualizaGridFormasPg. Each save routine looks for an existing record first, then edits it or
' inserts a new one, then reloads the grid, which also runs CalculaValorPago and limpaCheque.
' Clicking a grid row loads that payment back into the editing controls, and cmdSair cancels the
' operation and closes the form.
Imports System.Text
Partial Public Class frmFechaVenda
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns the chosen description into its id in lblIdformaefetivapg through BuscaCodigoLabel,
    ''' and an unknown description clears both controls. The cheque fields become editable only for
    ''' the cheque code and only when chkParcelado is unchecked.
    ''' </summary>
    Private Sub cboFormaefetivapg_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboFormaefetivapg.SelectedValueChanged
        ' Empty or whitespace-only text stops here, so nothing is looked up and the id label keeps
        ' its previous value.
        If Trim(cboFormaefetivapg.Text) = "" Then Exit Sub

        Try

            If Not modMileRo.BuscaCodigoLabel(lblIdformaefetivapg, "tbformaefetivapg", "descricao", cboFormaefetivapg.Text, "idformaefetivapg") Then
                MsgBox("Forma de pagamento não cadastrada", vbInformation, Me.Text)
                cboFormaefetivapg.Text = ""
                lblIdformaefetivapg.Text = ""
            Else
                ' btnGravar is enabled only after a successful lookup, and btnGravar_Click may
                ' disable it again once the amount due is covered.
                btnGravar.Enabled = True
            End If
            ' After a failed lookup the label is empty, IsNumeric fails, and the cheque fields
            ' keep their current state.
            If IsNumeric(lblIdformaefetivapg.Text) Then
                If CInt(lblIdformaefetivapg.Text) = vCodCodFormaPgCheque And Not chkParcelado.Checked Then
                    editaCheque(True)
                Else
                    editaCheque(False)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Saves the current payment against a sale budget (lbltipo "V" or "VP") as a
    ''' clnOrcamentosformaspg record. It computes the change, checks the cheque data when needed,
    ''' then edits or inserts the record and reloads the grid.
    ''' </summary>
    Private Sub gravaVenda()
        If lblIdformaefetivapg.Text = "" Then Exit Sub
        Dim vTroco As Decimal
        Dim vValor As Decimal
        Dim oOrcamentoFP As New clnOrcamentosformaspg
        Dim vValorMskRecebido As Decimal = CDec(mskValorRecebido.Text)
        ' The "0" prefix lets an empty total label parse as zero. A leading zero does not change a
        ' non-empty value, so "150,00" still reads as 150.
        Dim vValorMskTotal As Decimal = CDec("0" + lblValorTotalPg.Text)
        ' Example: 200 received against 150 due gives troco 50, and 100 received against 150 gives
        ' -50.
        vTroco = vValorMskRecebido - vValorMskTotal
        If vTroco > 0 Then
            vValor = vValorMskTotal
        Else
            vValor = vValorMskRecebido
        End If

        ' Change is clamped at zero, so a partial payment of 100 against 150 stores troco 0, not
        ' -50.
        If vTroco < 0 Then
            vTroco = 0
        End If

        ' Loads any existing record for this budget and payment code. NumRegistros then decides
        ' between edit and insert, so saving the same method again updates that record instead of
        ' adding another one.
        oOrcamentoFP.Buscar(CInt(lblIdOrcamento.Text), CInt(lblIdformaefetivapg.Text))
        If CInt(lblIdformaefetivapg.Text) = vCodCodFormaPgCheque And Not chkParcelado.Checked Then
            ' This check runs after the lookup but before any write, so a missing cheque number,
            ' due date or bank aborts the save with nothing stored.
            If txtnumcheque.Text = "" Or mskvenctoch.Text = "" Or cboNumBanco.Text = "" Then
                MsgBox("Informe os dados do cheque recebido", vbInformation, Me.Text)
                mskValorRecebido.Focus()
                Exit Sub
            End If
            oOrcamentoFP.numch = txtnumcheque.Text
            ' The due date is assigned only when it parses as a date later than the year 1900.
            ' Otherwise vencimentoch keeps whatever Buscar loaded.
            If IsDate(mskvenctoch.Text) Then
                If Year(mskvenctoch.Text) > 1900 Then
                    oOrcamentoFP.vencimentoch = mskvenctoch.Text
                End If
            End If

            oOrcamentoFP.banco = cboNumBanco.Text
            oOrcamentoFP.numautorizacao = txtnumautorizacao.Text
            oOrcamentoFP.supervisor = 0
        End If
        ' valor holds the full amount typed, and the change is kept apart in troco. With 200
        ' received against 150 due, valor is 200 and troco is 50.
        oOrcamentoFP.valor = CDec(mskValorRecebido.Text)
        oOrcamentoFP.troco = vTroco

        If oOrcamentoFP.NumRegistros > 0 Then
            Try
                ' Here the cheque path depends on the payment code alone, without the chkParcelado
                ' test above. An instalment cheque therefore goes to EditaCheque or GravarCheque
                ' without cheque fields set by this method.
                If CInt(lblIdformaefetivapg.Text) = vCodCodFormaPgCheque Then
                    oOrcamentoFP.EditaCheque(CInt(lblIdformaefetivapg.Text))
                Else
                    oOrcamentoFP.Editar(CInt(lblIdOrcamento.Text), CInt(lblIdformaefetivapg.Text))
                End If
            Catch ex As Exception
                ' A failed write shows the error, then closes and disposes the whole form, so
                ' neither the change label nor the grid is updated.
                MsgBox("Ocorreu erro ao tentar gravar a forma de pagamento: " + ex.Message)
                Me.Close()
                Me.Dispose()
                Exit Sub
            End Try
        Else
            ' A new record needs its keys set on the object, while the edit path passes them as
            ' arguments instead.
            oOrcamentoFP.idorcamento = CInt(lblIdOrcamento.Text)
            oOrcamentoFP.codformapgto = CInt(lblIdformaefetivapg.Text)
            Try
                If CInt(lblIdformaefetivapg.Text) = vCodCodFormaPgCheque Then
                    oOrcamentoFP.GravarCheque()
                Else
                    oOrcamentoFP.Gravar()
                End If
            Catch ex As Exception
                MsgBox("Ocorreu erro ao tentar gravar a forma de pagamento: " + ex.Message)
                Me.Close()
                Me.Dispose()
                Exit Sub
            End Try
        End If

        If vTroco >= 0 Then lblTroco.Text = FormatNumber(vTroco, 2)
        ' Reloading the grid runs CalculaValorPago and limpaCheque. btnGravar_Click reads
        ' lblTotalRecebido only after this returns.
        AtualizaGridFormasPg()

    End Sub

    ''' <summary>
    ''' Follows the same flow as gravaVenda, for service budgets (lbltipo "S" or "O"), writing
    ''' clnOrcamentosservformaspg records keyed by idorcamentoserv. The lookup differs: a cheque
    ''' that is not in instalments is searched by budget, payment code, bank and cheque number, so a
    ''' cheque with a new number becomes a new record. Every other case is searched by budget and
    ''' payment code only.
    ''' </summary>
    Private Sub gravaServico()
        If lblIdformaefetivapg.Text = "" Then Exit Sub
        Dim vTroco As Decimal
        Dim vValor As Decimal
        Dim oOrcamentoServFP As New clnOrcamentosservformaspg
        Dim vValorMskRecebido As Decimal = CDec(mskValorRecebido.Text)
        Dim vValorMskTotal As Decimal = CDec("0" + lblValorTotalPg.Text)
        vTroco = vValorMskRecebido - vValorMskTotal
        If vTroco > 0 Then
            vValor = vValorMskTotal
        Else
            vValor = vValorMskRecebido
        End If

        If vTroco < 0 Then
            vTroco = 0
        End If

        If CInt(lblIdformaefetivapg.Text) = vCodCodFormaPgCheque And Not chkParcelado.Checked Then
            ' The lookup runs before the fields are checked, so with an empty bank or number it
            ' searches with those empty values, and the save is then aborted below.
            oOrcamentoServFP.BuscarCheque(CInt(lblIdOrcamento.Text), CInt(lblIdformaefetivapg.Text), cboNumBanco.Text, txtnumcheque.Text)
            If txtnumcheque.Text = "" Or mskvenctoch.Text = "" Or cboNumBanco.Text = "" Then
                MsgBox("Informe os dados do cheque recebido", vbInformation, Me.Text)
                mskValorRecebido.Focus()
                Exit Sub
            End If
            oOrcamentoServFP.numch = txtnumcheque.Text
            If IsDate(mskvenctoch.Text) Then
                If Year(mskvenctoch.Text) > 1900 Then
                    oOrcamentoServFP.vencimentoch = mskvenctoch.Text
                End If
            End If
            oOrcamentoServFP.banco = cboNumBanco.Text
            oOrcamentoServFP.numautorizacao = txtnumautorizacao.Text
            oOrcamentoServFP.supervisor = 0
        Else
            oOrcamentoServFP.Buscar(CInt(lblIdOrcamento.Text), CInt(lblIdformaefetivapg.Text))
        End If
        oOrcamentoServFP.valor = CDec(mskValorRecebido.Text)
        oOrcamentoServFP.troco = vTroco

        If oOrcamentoServFP.NumRegistros > 0 Then
            Try
                If CInt(lblIdformaefetivapg.Text) = vCodCodFormaPgCheque Then
                    ' The edit receives the same four keys that BuscarCheque used, so the cheque
                    ' record that was found is the one changed.
                    oOrcamentoServFP.EditaCheque(CInt(lblIdOrcamento.Text), CInt(lblIdformaefetivapg.Text), cboNumBanco.Text, txtnumcheque.Text)
                Else
                    oOrcamentoServFP.Editar(CInt(lblIdOrcamento.Text), CInt(lblIdformaefetivapg.Text))
                End If
            Catch ex As Exception
                MsgBox("Ocorreu erro ao tentar gravar a forma de pagamento: " + ex.Message)
                Me.Close()
                Me.Dispose()
                Exit Sub
            End Try
        Else
            ' On insert, the budget id goes into idorcamentoserv rather than idorcamento.
            oOrcamentoServFP.idorcamentoserv = CInt(lblIdOrcamento.Text)
            oOrcamentoServFP.codformapgto = CInt(lblIdformaefetivapg.Text)
            Try
                If CInt(lblIdformaefetivapg.Text) = vCodCodFormaPgCheque Then
                    oOrcamentoServFP.GravarCheque()
                Else
                    oOrcamentoServFP.Gravar()
                End If
            Catch ex As Exception
                MsgBox("Ocorreu erro ao tentar gravar a forma de pagamento: " + ex.Message)
                Me.Close()
                Me.Dispose()
                Exit Sub
            End Try
        End If

        If vTroco >= 0 Then lblTroco.Text = FormatNumber(vTroco, 2)
        AtualizaGridFormasPg()

    End Sub

    ''' <summary>
    ''' Follows the same flow as gravaServico, for service-order advances (lbltipo "SA"), writing
    ''' clnOsadiantamentosfpg records. Their key idos is read from lblIdOrcamento.
    ''' </summary>
    Private Sub gravaAdiantamentoServico()
        If lblIdformaefetivapg.Text = "" Then Exit Sub
        Dim vTroco As Decimal
        Dim vValor As Decimal
        Dim oOsAdiantamentoserv As New clnOsadiantamentosfpg
        Dim vValorMskRecebido As Decimal = CDec(mskValorRecebido.Text)
        Dim vValorMskTotal As Decimal = CDec("0" + lblValorTotalPg.Text)
        vTroco = vValorMskRecebido - vValorMskTotal
        If vTroco > 0 Then
            vValor = vValorMskTotal
        Else
            vValor = vValorMskRecebido
        End If

        If vTroco < 0 Then
            vTroco = 0
        End If

        If CInt(lblIdformaefetivapg.Text) = vCodCodFormaPgCheque And Not chkParcelado.Checked Then
            ' As in gravaServico, a cheque that is not in instalments is found by bank and cheque
            ' number, and the search runs before the cheque fields are checked.
            oOsAdiantamentoserv.BuscarCheque(CInt(lblIdOrcamento.Text), CInt(lblIdformaefetivapg.Text), cboNumBanco.Text, txtnumcheque.Text)
            If txtnumcheque.Text = "" Or mskvenctoch.Text = "" Or cboNumBanco.Text = "" Then
                MsgBox("Informe os dados do cheque recebido", vbInformation, Me.Text)
                mskValorRecebido.Focus()
                Exit Sub
            End If
            oOsAdiantamentoserv.numch = txtnumcheque.Text
            If IsDate(mskvenctoch.Text) Then
                If Year(mskvenctoch.Text) > 1900 Then
                    oOsAdiantamentoserv.vencimentoch = mskvenctoch.Text
                End If
            End If
            oOsAdiantamentoserv.banco = cboNumBanco.Text
            oOsAdiantamentoserv.numautorizacao = txtnumautorizacao.Text
            oOsAdiantamentoserv.supervisor = 0
        Else
            oOsAdiantamentoserv.Buscar(CInt(lblIdOrcamento.Text), CInt(lblIdformaefetivapg.Text))
        End If
        oOsAdiantamentoserv.valor = CDec(mskValorRecebido.Text)
        oOsAdiantamentoserv.troco = vTroco

        If oOsAdiantamentoserv.NumRegistros > 0 Then
            Try
                If CInt(lblIdformaefetivapg.Text) = vCodCodFormaPgCheque Then
                    oOsAdiantamentoserv.EditaCheque(CInt(lblIdOrcamento.Text), CInt(lblIdformaefetivapg.Text), cboNumBanco.Text, txtnumcheque.Text)
                Else
                    oOsAdiantamentoserv.Editar(CInt(lblIdOrcamento.Text), CInt(lblIdformaefetivapg.Text))
                End If
            Catch ex As Exception
                MsgBox("Ocorreu erro ao tentar gravar a forma de pagamento: " + ex.Message)
                Me.Close()
                Me.Dispose()
                Exit Sub
            End Try
        Else
            ' The service-order id comes from lblIdOrcamento, the same label the other save
            ' routines use for their budget id.
            oOsAdiantamentoserv.idos = CInt(lblIdOrcamento.Text)
            oOsAdiantamentoserv.codformapgto = CInt(lblIdformaefetivapg.Text)
            Try
                If CInt(lblIdformaefetivapg.Text) = vCodCodFormaPgCheque Then
                    oOsAdiantamentoserv.GravarCheque()
                Else
                    oOsAdiantamentoserv.Gravar()
                End If
            Catch ex As Exception
                MsgBox("Ocorreu erro ao tentar gravar a forma de pagamento: " + ex.Message)
                Me.Close()
                Me.Dispose()
                Exit Sub
            End Try
        End If

        If vTroco >= 0 Then lblTroco.Text = FormatNumber(vTroco, 2)
        AtualizaGridFormasPg()

    End Sub
    ''' <summary>
    ''' Checks the amount and the payment method, sends the save to the routine for the current
    ''' lbltipo, then decides whether more payments can be entered.
    ''' </summary>
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        ' Rejects text that is not numeric and the mask's formatted zero "0,00".
        If Not IsNumeric(mskValorRecebido.Text) Or mskValorRecebido.Text.Trim = "0,00" Then
            MsgBox("Informe o valor recebido dessa forma", vbInformation, Me.Text)
            mskValorRecebido.Focus()
            Exit Sub
        End If

        If Not IsNumeric(lblIdformaefetivapg.Text) Then
            MsgBox("Selecione a forma de pagamento", vbInformation, Me.Text)
            Exit Sub
        End If

        ' "S" and "O" share gravaServico. Any other lbltipo value saves nothing but still reaches
        ' the button update below.
        If lbltipo.Text = "V" Or lbltipo.Text = "VP" Then
            gravaVenda()
        ElseIf lbltipo.Text = "S" Then
            gravaServico()
        ElseIf lbltipo.Text = "O" Then
            gravaServico()
        ElseIf lbltipo.Text = "SA" Then
            gravaAdiantamentoServico()
        End If
        ' The button stays enabled only while the amount received is below the amount due. For
        ' example, 100 of 150 keeps it enabled, and 150 of 150 disables it.
        btnGravar.Enabled = CDec(lblTotalRecebido.Text) < CDec(lblValorTotalPg.Text)
    End Sub

    ''' <summary>
    ''' Rebuilds dgvFormaPg from the stored payment records of the current budget or service order,
    ''' using the table that matches lbltipo. It returns at once when lblIdOrcamento is not numeric.
    ''' </summary>
    Private Sub AtualizaGridFormasPg()
        If Not IsNumeric(lblIdOrcamento.Text) Then Exit Sub

        Dim ds As New DataSet
        Dim oDados As New clsDados
        Dim sql As New System.Text.StringBuilder
        Dim vReg As Integer
        ' Each branch queries its own table by its own key column. "S" and "O" both read
        ' clnOrcamentosservformaspg by idorcamentoserv, which matches the routine that saves them.
        If lbltipo.Text = "V" Or lbltipo.Text = "VP" Then
            Dim oOrcformapg As New clnOrcamentosformaspg
            If Not IsNumeric(lblIdOrcamento.Text) Then Exit Sub
            ds = oOrcformapg.Pesquisar("idorcamento", "=", lblIdOrcamento.Text, "System.String")
            dgvFormaPg.Rows.Clear()
            If ds.Tables(0).Rows.Count > 0 Then
                For vReg = 0 To ds.Tables(0).Rows.Count - 1
                    ' Values are added in the column order description, value, payment code,
                    ' cheque number, bank, authorisation, due date. mostraItem reads them back by
                    ' column name, so the grid columns must keep these names and this order.
                    dgvFormaPg.Rows.Add(New Object() {ds.Tables(0).Rows(vReg)("descricao").ToString(),
                                ds.Tables(0).Rows(vReg)("valor").ToString(),
                           ds.Tables(0).Rows(vReg)("codformapgto").ToString(),
                           ds.Tables(0).Rows(vReg)("numch").ToString(),
                           ds.Tables(0).Rows(vReg)("banco").ToString(),
                           ds.Tables(0).Rows(vReg)("numautorizacao").ToString(),
                           ds.Tables(0).Rows(vReg)("vencimentoch").ToString()
                                })
                Next
            End If
        ElseIf lbltipo.Text = "S" Then
            Dim oOrcformapgserv As New clnOrcamentosservformaspg
            If Not IsNumeric(lblIdOrcamento.Text) Then Exit Sub
            ds = oOrcformapgserv.Pesquisar("idorcamentoserv", "=", lblIdOrcamento.Text, "System.String")
            dgvFormaPg.Rows.Clear()
            If ds.Tables(0).Rows.Count > 0 Then
                For vReg = 0 To ds.Tables(0).Rows.Count - 1
                    dgvFormaPg.Rows.Add(New Object() {ds.Tables(0).Rows(vReg)("descricao").ToString(),
                                ds.Tables(0).Rows(vReg)("valor").ToString(),
                           ds.Tables(0).Rows(vReg)("codformapgto").ToString(),
                           ds.Tables(0).Rows(vReg)("numch").ToString(),
                           ds.Tables(0).Rows(vReg)("banco").ToString(),
                           ds.Tables(0).Rows(vReg)("numautorizacao").ToString(),
                           ds.Tables(0).Rows(vReg)("vencimentoch").ToString()
                                })
                Next
            End If
        ElseIf lbltipo.Text = "SA" Then
            Dim oOsAdiantamento As New clnOsadiantamentosfpg
            If Not IsNumeric(lblIdOrcamento.Text) Then Exit Sub
            ds = oOsAdiantamento.Pesquisar("idos", "=", lblIdOrcamento.Text, "System.String")
            dgvFormaPg.Rows.Clear()
            If ds.Tables(0).Rows.Count > 0 Then
                For vReg = 0 To ds.Tables(0).Rows.Count - 1
                    dgvFormaPg.Rows.Add(New Object() {ds.Tables(0).Rows(vReg)("descricao").ToString(),
                                ds.Tables(0).Rows(vReg)("valor").ToString(),
                           ds.Tables(0).Rows(vReg)("codformapgto").ToString(),
                           ds.Tables(0).Rows(vReg)("numch").ToString(),
                           ds.Tables(0).Rows(vReg)("banco").ToString(),
                           ds.Tables(0).Rows(vReg)("numautorizacao").ToString(),
                           ds.Tables(0).Rows(vReg)("vencimentoch").ToString()
                                })
                Next
            End If
        ElseIf lbltipo.Text = "O" Then
            Dim oOrcServFP As New clnOrcamentosservformaspg
            If Not IsNumeric(lblIdOrcamento.Text) Then Exit Sub
            ds = oOrcServFP.Pesquisar("idorcamentoserv", "=", lblIdOrcamento.Text, "System.String")
            dgvFormaPg.Rows.Clear()
            If ds.Tables(0).Rows.Count > 0 Then
                For vReg = 0 To ds.Tables(0).Rows.Count - 1
                    dgvFormaPg.Rows.Add(New Object() {ds.Tables(0).Rows(vReg)("descricao").ToString(),
                                ds.Tables(0).Rows(vReg)("valor").ToString(),
                           ds.Tables(0).Rows(vReg)("codformapgto").ToString(),
                           ds.Tables(0).Rows(vReg)("numch").ToString(),
                           ds.Tables(0).Rows(vReg)("banco").ToString(),
                           ds.Tables(0).Rows(vReg)("numautorizacao").ToString(),
                           ds.Tables(0).Rows(vReg)("vencimentoch").ToString()
                                })
                Next
            End If
        End If

        ' These calls run after every branch, even for an lbltipo value that leaves the grid as it
        ' was.
        dgvFormaPg.Refresh()
        CalculaValorPago()
        limpaCheque()
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        ' Marks the sale as not completed before cancelling and clearing, and only then is the
        ' form closed and disposed.
        vVendaConcretizada = False

        cancelaOPeracao()
        limpaFechaVenda()
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub dgvFormaPg_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvFormaPg.CellContentClick
        ' The header row has RowIndex -1 and holds no payment to show.
        If e.RowIndex >= 0 Then
            mostraItem(e.RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Copies one grid row back into the editing controls so the operator can review the payment or
    ''' save it again.
    ''' </summary>
    Private Sub mostraItem(pItem As Integer)
        ' Clearing first stops a previous cheque's bank, number or date from staying visible when
        ' the chosen row is not a cheque.
        limpaCheque()
        mskValorRecebido.Text = FormatNumber(dgvFormaPg.Rows(pItem).Cells("valor").Value.ToString(), 2)
        lblIdformaefetivapg.Text = dgvFormaPg.Rows(pItem).Cells("codformapgto").Value.ToString()
        ' The combo text is looked up from the id, the reverse of the lookup in the combo handler.
        BuscaDescricao(cboFormaefetivapg, "tbformaefetivapg", "idformaefetivapg", lblIdformaefetivapg.Text, "descricao")
        ' Unlike the combo handler, this test ignores chkParcelado, so any row with the cheque
        ' code opens the cheque fields.
        If CInt(lblIdformaefetivapg.Text) = vCodCodFormaPgCheque Then
            editaCheque(True)
            cboNumBanco.Text = dgvFormaPg.Rows(pItem).Cells("banco").Value.ToString()
            txtnumcheque.Text = dgvFormaPg.Rows(pItem).Cells("numch").Value.ToString()
            mskvenctoch.Text = dgvFormaPg.Rows(pItem).Cells("vencimentoch").Value.ToString()
            txtnumautorizacao.Text = dgvFormaPg.Rows(pItem).Cells("numautorizacao").Value.ToString()
        Else
            editaCheque(False)
        End If
        ' btnRemover becomes available only once a row has been loaded into the controls.
        btnRemover.Enabled = True

    End Sub
End Class
