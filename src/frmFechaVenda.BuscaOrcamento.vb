' Loads the record being closed into the payment-closing form, and removes or cancels the payments
' recorded for it. The type code in lbltipo ("V"/"VP", "S", "SA", "O") chooses, in each method,
' which record class and key column are used. lblIdOrcamento holds the record id, while vOs and
' vChamado hold the service-order or call id that buscaOrcamento sets and that cancelaOPeracao
' later uses as its key. buscaOrcamento fills the due total, received value, discount, surcharge,
' term and deadline, then refreshes the payment conditions and selects the first effective payment
' form. When a lookup fails, the form shows a message, then closes and disposes itself.
#Region " Imports "

Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms

#End Region

Partial Public Class frmFechaVenda
    Inherits System.Windows.Forms.Form

#Region " Codigo "

#Region " Declarações "

#End Region

#Region " Eventos dos botões "

    ''' <summary>
    ''' Removes one recorded payment form from the open record and then refreshes the grid and the
    ''' Gravar button.
    ''' </summary>
    Private Sub btnRemover_Click(sender As Object, e As EventArgs) Handles btnRemover.Click
        ' Or evaluates all three tests. If any one is true, nothing is deleted. That happens when
        ' the amount is not numeric, is the exact text "0,00", or no effective payment form id is
        ' selected.
        If IsNumeric(mskValorRecebido.Text) = False Or mskValorRecebido.Text.Trim = "0,00" Or lblIdformaefetivapg.Text.Trim() = "" Then
            MsgBox("Selecione o valor a remover", vbInformation, Me.Text)
            mskValorRecebido.Focus()
            Exit Sub
        End If


        ' Each branch calls Excluir with the record id and the selected payment-form id. "S" and
        ' "O" both use the service-budget payment class, and "SA" uses the service-order advance
        ' class. A type code matching no branch deletes nothing but still reaches the grid
        ' refresh.
        If lbltipo.Text = "V" Or lbltipo.Text = "VP" Then
            Dim vOrcamentosformaspg As New clnOrcamentosformaspg

            vOrcamentosformaspg.idorcamento = CInt(lblIdOrcamento.Text)
            vOrcamentosformaspg.valor = CDec(mskValorRecebido.Text)
            vOrcamentosformaspg.codformapgto = CInt(lblIdformaefetivapg.Text)

            Try
                vOrcamentosformaspg.Excluir(CInt(lblIdOrcamento.Text), CInt(lblIdformaefetivapg.Text))

            Catch ex As Exception
                ' On failure, the form is closed and disposed. Exit Sub then skips the grid
                ' refresh and the button update below.
                MsgBox("Ocorreu erro ao tentar excluir a forma de pagamento: " & ex.Message)
                Me.Close()
                Me.Dispose()
                Exit Sub


            End Try
        ElseIf lbltipo.Text = "S" Then
            Dim vOrcamentosservformaspg As New clnOrcamentosservformaspg

            vOrcamentosservformaspg.idorcamentoserv = CInt(lblIdOrcamento.Text)
            vOrcamentosservformaspg.valor = CDec(mskValorRecebido.Text)
            vOrcamentosservformaspg.codformapgto = CInt(lblIdformaefetivapg.Text)

            Try
                vOrcamentosservformaspg.Excluir(CInt(lblIdOrcamento.Text), CInt(lblIdformaefetivapg.Text))

            Catch ex As Exception
                MsgBox("Ocorreu erro ao tentar excluir a forma de pagamento: " & ex.Message)
                Me.Close()
                Me.Dispose()
                Exit Sub


            End Try

        ElseIf lbltipo.Text = "SA" Then
            Dim vOsadiantamentosfpg As New clnOsadiantamentosfpg

            vOsadiantamentosfpg.idos = CInt(lblIdOrcamento.Text)
            vOsadiantamentosfpg.valor = CDec(mskValorRecebido.Text)
            vOsadiantamentosfpg.codformapgto = CInt(lblIdformaefetivapg.Text)

            Try
                vOsadiantamentosfpg.Excluir(CInt(lblIdOrcamento.Text), CInt(lblIdformaefetivapg.Text))

            Catch ex As Exception
                MsgBox("Ocorreu erro ao tentar excluir a forma de pagamento: " & ex.Message)
                Me.Close()
                Me.Dispose()
                Exit Sub


            End Try

        ElseIf lbltipo.Text = "O" Then
            Dim vOrcamentodformaspg As New clnOrcamentosservformaspg

            vOrcamentodformaspg.idorcamentoserv = CInt(lblIdOrcamento.Text)
            vOrcamentodformaspg.valor = CDec(mskValorRecebido.Text)
            vOrcamentodformaspg.codformapgto = CInt(lblIdformaefetivapg.Text)

            Try
                vOrcamentodformaspg.Excluir(CInt(lblIdOrcamento.Text), CInt(lblIdformaefetivapg.Text))

            Catch ex As Exception
                MsgBox("Ocorreu erro ao tentar excluir a forma de pagamento: " & ex.Message)
                Me.Close()
                Me.Dispose()
                Exit Sub


            End Try
        End If
        AtualizaGridFormasPg()

        ' Gravar stays enabled only while the total received is below the total due. For example,
        ' 300,00 received against 470,00 enables it, and 470,00 against 470,00 disables it.
        btnGravar.Enabled = CDec(lblTotalRecebido.Text) < CDec(lblValorTotalPg.Text)
    End Sub

#End Region

    Private Sub mskAcrescimoPg_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskAcrescimoPg.MaskInputRejected

    End Sub

    ''' <summary>
    ''' The default colour is restored and the code label cleared before validating, so a blank or
    ''' rejected entry always leaves lblCodCondicaoPg empty.
    ''' </summary>
    Private Sub cboCodCondicaoPagamento_LostFocus(sender As Object, e As System.EventArgs)


        cboCodCondicaoPagamento.BackColor = vCorPadraoCampo
        lblCodCondicaoPg.Text = ""

        If cboCodCondicaoPagamento.Text.Trim = "" Then
            Exit Sub
        End If

        ' The typed text is searched in tbcondicoespgto against the descricao column. On a False
        ' result, the combo is emptied and focus returns to it, so the user cannot leave with an
        ' unknown condition.
        If BuscaDescricao(lblCodCondicaoPg, "tbcondicoespgto", "descricao", cboCodCondicaoPagamento.Text, "codcondicoespgto") = False Then
            MsgBox("Condição de pagamento não cadastrada", vbInformation, Me.Text)
            cboCodCondicaoPagamento.Text = ""
            cboCodCondicaoPagamento.Focus()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Calls Excluir with the record id and 0 as the payment-form id, where btnRemover passes a
    ''' specific id. It acts only for "V"/"VP", "S" and "O", and only while the grid shows at least
    ''' one row.
    ''' </summary>
    Private Sub apagaregistrosformaspg()
        If lbltipo.Text = "V" Or lbltipo.Text = "VP" Then
            If dgvFormaPg.RowCount > 0 Then
                Dim vOrcamentosformaspg As New clnOrcamentosformaspg
                vOrcamentosformaspg.Excluir(CInt(lblIdOrcamento.Text), 0)

            End If
        ElseIf lbltipo.Text = "S" Then
            If dgvFormaPg.RowCount > 0 Then
                Dim vOrcamentosservformaspg As New clnOrcamentosservformaspg
                vOrcamentosservformaspg.Excluir(CInt(lblIdOrcamento.Text), 0)

            End If
        ElseIf lbltipo.Text = "O" Then
            If dgvFormaPg.RowCount > 0 Then
                Dim vOrcamentodformaspg As New clnOrcamentosservformaspg
                vOrcamentodformaspg.Excluir(CInt(lblIdOrcamento.Text), 0)

            End If
        End If
    End Sub

    Private Sub lblCodCondicaoPg_Click(sender As Object, e As EventArgs) Handles lblCodCondicaoPg.Click

    End Sub

    ''' <summary>
    ''' Shows the print form modally and passes the record id through its Tag. Checking
    ''' chknaoimprimir skips printing entirely.
    ''' </summary>
    Private Sub ImprimeVenda(pidOrcamento As Integer)
        If chknaoimprimir.Checked = False Then
            frmImprimeVenda.Owner = Me
            frmImprimeVenda.Tag = pidOrcamento

            frmImprimeVenda.ShowDialog()
        End If
    End Sub

    Private Sub lblHash_Click(sender As Object, e As EventArgs) Handles lblHash.Click

    End Sub

    Private Sub lblIdOrcamento_Click(sender As Object, e As EventArgs) Handles lblIdOrcamento.Click

    End Sub

    ''' <summary>
    ''' Does nothing unless lblIdOrcamento is numeric. vValorTotalOriginal is reset first, so it
    ''' stays "0,00" when the type code matches no branch.
    ''' </summary>
    Private Sub buscaOrcamento()

        If Not IsNumeric(lblIdOrcamento.Text) Then Exit Sub

        vValorTotalOriginal = "0,00"
        If lbltipo.Text = "V" Or lbltipo.Text = "VP" Then
            Dim vOrcamentos As New clnOrcamentos
            vOrcamentos.idorcamento = CInt(lblIdOrcamento.Text)
            vOrcamentos.Buscar("idorcamento", lblIdOrcamento.Text)

            If vOrcamentos.NumRegistros > 0 Then
                ' The record's condition code is looked up to put its description in the combo. If
                ' the code is not found, both the code label and the combo are left blank.
                If BuscaDescricao(cboCodCondicaoPagamento, "tbcondicoespgto", "codcondicoespgto", vOrcamentos.codcondicaopg, "descricao") Then
                    lblCodCondicaoPg.Text = vOrcamentos.codcondicaopg
                Else
                    lblCodCondicaoPg.Text = ""
                    cboCodCondicaoPagamento.Text = ""

                End If

                lblCodCliente.Text = vOrcamentos.codcliente
                vValorTotalOriginal = FormatNumber(vOrcamentos.valortotal, 2)
                lblValorTotalPg.Text = FormatNumber(vOrcamentos.valortotal, 2)

                ' The received field is prefilled with the full total, so a single payment of that
                ' amount settles the sale.
                mskValorRecebido.Text = FormatNumber(vOrcamentos.valortotal, 2)
                lblCondicaoPg.Text = vOrcamentos.codcondicaopg

                lblHash.Text = vOrcamentos.autenticacao

                mskPrazoPgDias.Text = vOrcamentos.prazopgdias
                ' A blank term becomes 0 before CInt. The deadline is today plus the term in days,
                ' so a 30-day term gives today plus 30 and 0 gives today.
                If mskPrazoPgDias.Text.Trim = "" Then mskPrazoPgDias.Text = "0"
                Dim npz As Integer = CInt(mskPrazoPgDias.Text)
                lblPrazoMaximoPg.Text = Date.Today.AddDays(npz)
                BuscaDescricao(lblNomeRazao, "tbclientes", "codcliente", vOrcamentos.codcliente, "nomerazao")

                AtualizaComboCondicoes()

                mskDescontoPg.Text = vOrcamentos.desconto
                mskAcrescimoPg.Text = vOrcamentos.acrescimo
                mskPrazoPgDias.Text = vOrcamentos.prazopgdias
                CalculaPercentual(0, False)
                CalculaPercentual(1, False)

                ' With no effective payment forms, the user is warned but the form stays open and
                ' nothing is selected.
                If cboFormaefetivapg.Items.Count > 0 Then
                    cboFormaefetivapg.SelectedIndex = 0

                Else
                    MsgBox("Não existem formas efetivas de pagamento definidas para a condição de pagamento escolhida", vbCritical, Me.Text)

                End If
            Else
                ' A sale id that finds no record ends the closing: the form closes and is
                ' disposed.
                MsgBox("Erro: Orçamento não encontrado", vbInformation, Me.Text)
                Me.Close()
                Me.Dispose()
                Exit Sub


            End If
        ElseIf lbltipo.Text = "S" Then
            Dim vOrcamentoserv As New clnOrcamentosserv

            ' The service order id and the parts and service values are zeroed first, so a failed
            ' lookup below cannot leave values from an earlier load.
            vOs = 0
            vvalorPecas = 0
            vvalorServicos = 0

            vOrcamentoserv.idorcamentoserv = CInt(lblIdOrcamento.Text)
            vOrcamentoserv.Buscar("idorcamentoserv", lblIdOrcamento.Text)

            If vOrcamentoserv.NumRegistros > 0 Then
                If BuscaDescricao(cboCodCondicaoPagamento, "tbcondicoespgto", "codcondicoespgto", vOrcamentoserv.codcondicaopg, "descricao") Then
                    lblCodCondicaoPg.Text = vOrcamentoserv.codcondicaopg
                Else
                    lblCodCondicaoPg.Text = ""
                    cboCodCondicaoPagamento.Text = ""

                End If

                Dim mOs As New clnOs
                ' The service order is found through the budget's idos. Exactly one match is
                ' required, otherwise the form closes.
                mOs.Buscar("idos", vOrcamentoserv.idos)
                If mOs.NumRegistros = 1 Then
                    vOs = mOs.idos
                    lblCodCliente.Text = mOs.codcliente
                    BuscaDescricao(lblNomeRazao, "tbclientes", "codcliente", mOs.codcliente, "nomerazao")

                Else
                    MsgBox("Erro. Ordem de Serviço não foi encontrada!", vbCritical, Me.Text)
                    Me.Close()
                    Me.Dispose()
                    Exit Sub
                End If

                ' Due total = services + products + all surcharges − all discounts − service-order
                ' advance. Example: services 300 and products 200; discounts 10 on products, 20 on
                ' services and 5 general give 35; surcharges 0, 15 and 0 give 15. That makes 480,
                ' and an advance of 100 leaves 380,00 due and prefilled.
                Dim nvd As Decimal = vOrcamentoserv.descontorealprod + vOrcamentoserv.descontorealserv + vOrcamentoserv.descontoreal
                Dim nva As Decimal = vOrcamentoserv.acrescimorealprod + vOrcamentoserv.acrescimorealserv + vOrcamentoserv.acrescimoreal

                Dim vval As Decimal = vOrcamentoserv.valorservicos + vOrcamentoserv.valorprodutos + nva - nvd
                Dim vadiantamento As Decimal = 0

                ' A null advance counts as zero, so the subtraction below still works for service
                ' orders without an advance.
                If IsDBNull(mOs.adiantamento) = False Then
                    vadiantamento = mOs.adiantamento


                End If
                vval = vval - vadiantamento


                vValorTotalOriginal = FormatNumber(vval, 2)
                lblValorTotalPg.Text = FormatNumber(vval, 2)
                mskValorRecebido.Text = FormatNumber(vval, 2)
                mskDescontoPg.Text = nvd
                mskAcrescimoPg.Text = nva
                mskPrazoPgDias.Text = vOrcamentoserv.prazopgdias
                ' Passing -1 as the digit count makes FormatNumber use the regional default number
                ' of decimals.
                lblAdiantamento.Text = FormatNumber(mOs.adiantamento, -1)


                ' Parts and service values are kept separately, before any discount or surcharge
                ' is applied.
                vvalorPecas = CDec(vOrcamentoserv.valorprodutos)
                vvalorServicos = CDec(vOrcamentoserv.valorservicos)

                lblCondicaoPg.Text = vOrcamentoserv.codcondicaopg
                ' Only the "V"/"VP" branch loads an authentication value; every other type clears
                ' lblHash.
                lblHash.Text = ""

                If mskPrazoPgDias.Text.Trim = "" Then mskPrazoPgDias.Text = "0"
                Dim npz As Integer = CInt(mskPrazoPgDias.Text)

                lblPrazoMaximoPg.Text = Date.Today.AddDays(npz)

                AtualizaComboCondicoes()


                If cboFormaefetivapg.Items.Count > 0 Then
                    cboFormaefetivapg.SelectedIndex = 0
                Else
                    MsgBox("Não existem formas efetivas de pagamento definidas para a condição de pagamento escolhida", vbCritical, Me.Text)

                End If
            Else
                MsgBox("Erro: Orçamento não encontrado", vbInformation, Me.Text)
                Me.Close()
                Me.Dispose()

                Exit Sub
            End If
        ElseIf lbltipo.Text = "SA" Then
            ' An advance always uses the cash condition vCodCondicaoPgtoAVista. The service order
            ' comes from Me.Tag, not from lblIdOrcamento.
            vOs = 0
            If BuscaDescricao(cboCodCondicaoPagamento, "tbcondicoespgto", "codcondicoespgto", vCodCondicaoPgtoAVista, "descricao") Then
                lblCodCondicaoPg.Text = vCodCondicaoPgtoAVista
            Else
                lblCodCondicaoPg.Text = ""
                cboCodCondicaoPagamento.Text = ""
            End If

            Dim mOs As New clnOs
            mOs.Buscar("idos", Me.Tag)
            If mOs.NumRegistros = 1 Then
                vOs = mOs.idos
                lblCodCliente.Text = mOs.codcliente
                BuscaDescricao(lblNomeRazao, "tbclientes", "codcliente", mOs.codcliente, "nomerazao")

            Else
                MsgBox("Erro. Ordem de Serviço não foi encontrada!", vbCritical, Me.Text)
                Me.Close()
                Me.Dispose()
                Exit Sub
            End If

            Dim nvd As Decimal = 0
            Dim nva As Decimal = 0
            ' The whole advance is the amount due, with zero discount, surcharge and term, so the
            ' deadline is today. For example, an advance of 150 gives 150,00 due and 150,00
            ' prefilled.
            Dim vval As Decimal = mOs.adiantamento


            vValorTotalOriginal = FormatNumber(vval, 2)
            lblValorTotalPg.Text = FormatNumber(vval, 2)
            mskValorRecebido.Text = FormatNumber(mOs.adiantamento, 2)
            mskDescontoPg.Text = nvd
            mskAcrescimoPg.Text = nva
            mskPrazoPgDias.Text = "0"


            lblCondicaoPg.Text = vCodCondicaoPgtoAVista
            lblHash.Text = ""

            If mskPrazoPgDias.Text.Trim = "" Then mskPrazoPgDias.Text = "0"
            Dim npz As Integer = CInt(mskPrazoPgDias.Text)

            lblPrazoMaximoPg.Text = Date.Today.AddDays(npz)

            AtualizaComboCondicoes()


            If cboFormaefetivapg.Items.Count > 0 Then
                cboFormaefetivapg.SelectedIndex = 0
            Else
                MsgBox("Não existem formas efetivas de pagamento definidas para a condição de pagamento à vista!", vbCritical, Me.Text)

            End If
        ElseIf lbltipo.Text = "O" Then

            ' A call budget links to a call instead of a service order. vOs stays 0 and vChamado
            ' receives the call id that cancelaOPeracao uses later.
            Dim vOrcamentosserv As New clnOrcamentosserv

            vOs = 0

            vOrcamentosserv.idorcamentoserv = CInt(lblIdOrcamento.Text)
            vOrcamentosserv.Buscar("idorcamentoserv", lblIdOrcamento.Text)

            If vOrcamentosserv.NumRegistros > 0 Then
                If BuscaDescricao(cboCodCondicaoPagamento, "tbcondicoespgto", "codcondicoespgto", vOrcamentosserv.codcondicaopg, "descricao") Then
                    lblCodCondicaoPg.Text = vOrcamentosserv.codcondicaopg
                Else
                    lblCodCondicaoPg.Text = ""
                    cboCodCondicaoPagamento.Text = ""
                End If

                Dim mChamado As New clnChamados
                mChamado.Buscar("idchamado", vOrcamentosserv.idchamado)
                If mChamado.NumRegistros = 1 Then
                    vOs = 0
                    vChamado = mChamado.idchamado
                    lblCodCliente.Text = mChamado.codcliente
                    BuscaDescricao(lblNomeRazao, "tbclientes", "codcliente", mChamado.codcliente, "nomerazao")

                Else
                    MsgBox("Erro. Chamado não foi encontrado!", vbCritical, Me.Text)
                    Me.Close()
                    Me.Dispose()
                    Exit Sub
                End If

                ' Only the product and service parts of the discount and surcharge are added here,
                ' and they are applied to valortotal. No advance is subtracted.
                Dim nvd As Decimal = vOrcamentosserv.descontorealprod + vOrcamentosserv.descontorealserv
                Dim nva As Decimal = vOrcamentosserv.acrescimorealprod + vOrcamentosserv.acrescimorealserv

                Dim vval As Decimal = vOrcamentosserv.valortotal + nva - nvd

                vValorTotalOriginal = FormatNumber(vval, 2)
                lblValorTotalPg.Text = FormatNumber(vval, 2)
                ' The received field is prefilled with the adjusted total. Example: valortotal 500,
                ' surcharges 20, discounts 50 gives 470,00 due and 470,00 prefilled.
                mskValorRecebido.Text = FormatNumber(vval, 2)
                mskDescontoPg.Text = nvd
                mskAcrescimoPg.Text = nva
                mskPrazoPgDias.Text = vOrcamentosserv.prazopgdias


                lblCondicaoPg.Text = vOrcamentosserv.codcondicaopg
                lblHash.Text = ""

                If mskPrazoPgDias.Text.Trim = "" Then mskPrazoPgDias.Text = "0"
                Dim npz As Integer = CInt(mskPrazoPgDias.Text)

                lblPrazoMaximoPg.Text = Date.Today.AddDays(npz)

                AtualizaComboCondicoes()


                If cboFormaefetivapg.Items.Count > 0 Then
                    cboFormaefetivapg.SelectedIndex = 0
                Else
                    MsgBox("Não existem formas efetivas de pagamento definidas para a condição de pagamento escolhida", vbCritical, Me.Text)

                End If
            Else
                ' A call budget that is not found closes the form with the same message as a
                ' missing call.
                MsgBox("Erro. Chamado não foi encontrado!", vbCritical, Me.Text)
                Me.Close()
                Me.Dispose()
                Exit Sub

            End If
        End If
    End Sub

#Region " Metodos "
    ''' <summary>
    ''' Stored payment rows are removed first and the cheque fields cleared. For "V"/"VP", the
    ''' sale's operation is then set back to "1"; the "S" and "O" branches change no status here.
    ''' </summary>
    Private Sub cancelaOPeracao()
        apagaregistrosformaspg()
        limpaCheque()
        If lbltipo.Text = "V" Or lbltipo.Text = "VP" Then
            Dim vOrcamento As New clnOrcamentos
            If IsNumeric(lblIdOrcamento.Text) Then
                vOrcamento.MudaOperacao("1", lblIdOrcamento.Text)
            End If
        ElseIf lbltipo.Text = "S" Then
        ElseIf lbltipo.Text = "O" Then
        End If

        ' A term of 0 or 1 day is handled as a cash sale. Its automatic cash movements are removed
        ' only while today's register is open. A term above 1, or a term text that is not
        ' numeric, runs the current-account branch.
        If IsNumeric(mskPrazoPgDias.Text) AndAlso CInt(mskPrazoPgDias.Text) <= 1 Then
            Dim vcaixaAbertura As New clnCaixaAbertura
            ' The date is passed as culture-formatted text. When today's register is not open, no
            ' cash movement is removed.
            vCaixaAberto = vcaixaAbertura.CaixaAberto(Date.Today.ToString)
            If vCaixaAberto = True Then
                Dim vClnCaixamovimento As New clnCaixamovimento

                If lbltipo.Text = "V" Or lbltipo.Text = "VP" Then
                    ' Each type uses its own key: the sale id, vOs or vChamado. The last two are
                    ' valid only after buscaOrcamento has loaded the record. "SA" has no branch,
                    ' so nothing is removed for an advance.
                    vClnCaixamovimento.ExcluirMvAutomatico("idorcamento", CInt(lblIdOrcamento.Text))
                ElseIf lbltipo.Text = "S" Then
                    vClnCaixamovimento.ExcluirMvAutomatico("idos", vOs)
                ElseIf lbltipo.Text = "O" Then
                    vClnCaixamovimento.ExcluirMvAutomatico("idchamado", vChamado)
                End If
            End If
        Else
            ' For a term longer than one day, automatic current-account movements of kind "R" are
            ' removed, but only if the id label is numeric. Service orders and calls also have
            ' their technician commission updated, with "3" and "2" respectively and True.
            Dim vContacorente As New clnContacorrente
            If IsNumeric(lblIdOrcamento.Text) Then
                If lbltipo.Text = "V" Or lbltipo.Text = "VP" Then
                    vContacorente.ExcluirMvAutomatico("idorcamento", CInt(lblIdOrcamento.Text), "R")
                ElseIf lbltipo.Text = "S" Then
                    vContacorente.ExcluirMvAutomatico("idos", vOs, "R")
                    Call atualizacomissaotecnico(vOs, "3", True)
                ElseIf lbltipo.Text = "O" Then
                    vContacorente.ExcluirMvAutomatico("idchamado", vChamado, "R")
                    Call atualizacomissaotecnicoRAT(vChamado, "2", True)
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the four cheque inputs and their labels together. Only the inputs are enabled
    ''' or disabled; the labels change visibility alone.
    ''' </summary>
    Private Sub editaCheque(ByVal pEditar As Boolean)
        Label3.Visible = pEditar
        Label8.Visible = pEditar
        Label32.Visible = pEditar
        Label5.Visible = pEditar
        cboNumBanco.Visible = pEditar
        txtnumcheque.Visible = pEditar
        mskvenctoch.Visible = pEditar
        txtnumautorizacao.Visible = pEditar

        cboNumBanco.Enabled = pEditar
        txtnumcheque.Enabled = pEditar
        mskvenctoch.Enabled = pEditar
        txtnumautorizacao.Enabled = pEditar

    End Sub
#End Region 'Metodos

    ''' <summary>
    ''' Highlights the bank field and selects its whole text, so typing replaces the current bank
    ''' number.
    ''' </summary>
    Private Sub cboNumBanco_GotFocus(sender As Object, e As EventArgs)
        cboNumBanco.BackColor = vCorDestaqueCampo
        cboNumBanco.SelectAll()
    End Sub

#End Region 'Codigo

End Class
