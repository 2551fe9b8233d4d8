' Closes a sale or service order on the payment-closing form: it works out how much has been
' received, saves the payment conditions and posts the money. CalculaValorPago reads the amount
' already paid from the payment table that matches the operation type in lbltipo, then fills the
' remaining-amount and change fields. confirmaVenda may first save edited conditions through
' editaCondicoes. It then takes one of two branches: a term of at most one day posts cash-register
' movements, and a longer term creates receivable instalments. After either branch it lowers
' stock, posts seller commission and prints. Data moves between these methods through form labels
' and shared variables such as vVendaConcretizada, vCodContabilVendaProdutos and the
' payment-method codes.
Imports System.Drawing.Printing
Imports System.IO.Ports
Partial Public Class frmFechaVenda
    Inherits System.Windows.Forms.Form

#Region "Calcula Valor pago"
    'Calcula o valor pago de acordo com as parcelas informadas
    Public Sub CalculaValorPago()
        Dim vValorTotal As Decimal
        Dim vTotal As Decimal
        Dim vTroco As Decimal
        ' The label is reset first, so a type code not matched below leaves the received amount at
        ' zero.
        lblTotalRecebido.Text = "0,00"

        ' "V" and "VP" read the sale payment table. "S" and "O" both read the service-order
        ' payment table, and "SA" reads the advance-payment table, all keyed by the order id in
        ' lblIdOrcamento.
        If lbltipo.Text = "V" Or lbltipo.Text = "VP" Then
            Dim clnOrcamentos As New clnOrcamentosformaspg
            lblTotalRecebido.Text = FormatNumber(clnOrcamentos.TotalPago(lblIdOrcamento.Text), 2)
        ElseIf lbltipo.Text = "S" Then
            Dim clnOrcamentosServ As New clnOrcamentosservformaspg
            lblTotalRecebido.Text = FormatNumber(clnOrcamentosServ.TotalPago(lblIdOrcamento.Text), 2)
        ElseIf lbltipo.Text = "SA" Then
            Dim clnSa As New clnOsadiantamentosfpg
            lblTotalRecebido.Text = FormatNumber(clnSa.TotalPago(lblIdOrcamento.Text), 2)
        ElseIf lbltipo.Text = "O" Then
            Dim clnOS As New clnOrcamentosservformaspg
            lblTotalRecebido.Text = FormatNumber(clnOS.TotalPago(lblIdOrcamento.Text), 2)
        End If

        ' These guards keep the CDec calls below from throwing when a label holds text that
        ' IsNumeric rejects.
        If Not IsNumeric(lblTotalRecebido.Text) Then lblTotalRecebido.Text = "0,00"
        If Not IsNumeric(lblValorTotalPg.Text) Then lblValorTotalPg.Text = "0,00"
        vTotal = CDec(lblTotalRecebido.Text)
        vValorTotal = CDec(lblValorTotalPg.Text)
        ' vTroco is received minus due. For example, 100,00 received against 80,00 due gives
        ' change 20,00 and nothing left to receive.
        vTroco = vTotal - vValorTotal

        ' With 50,00 received against 80,00 due, the field is set to the 30,00 still owed and the
        ' change label stays at zero.
        If vTotal < vValorTotal Then
            mskValorRecebido.Text = FormatNumber(vValorTotal - vTotal, 2)
        Else
            mskValorRecebido.Text = "0,00"
        End If

        ' Negative change is never shown. While the sale is underpaid the label shows zero.
        If vTroco >= 0 Then lblTroco.Text = FormatNumber(vTroco, 2) Else lblTroco.Text = "0,00"
    End Sub
#End Region
#Region "CONFIRMA VENDA"
    ''' <summary>
    ''' Reloads the order, overwrites its payment fields from the form, then chooses a branch by
    ''' term in days: cash posting or receivable instalments. Both branches then update stock and
    ''' commission and print. Any exception reaching the outer handler cancels the operation and
    ''' closes the form.
    ''' </summary>
    Private Sub confirmaVenda()
        Dim clnOrcamentos As New clnOrcamentos
        ' Buscar loads the stored record first, so dataorcamento and horarioorcamento come from
        ' the database while the payment fields below come from the form.
        clnOrcamentos.Buscar("idorcamento", lblIdOrcamento.Text)

        vDataOrcamento = clnOrcamentos.dataorcamento
        clnOrcamentos.idorcamento = lblIdOrcamento.Text
        clnOrcamentos.tipooperacao = "2" 'Condição de pagamento
        clnOrcamentos.codcondicaopg = lblCodCondicaoPg.Text
        ' Prefixing "0" turns an empty field into "0" and leaves a number's value unchanged: "15"
        ' becomes "015".
        clnorcamentos.prazopgdias = "0" & mskPrazoPgDias.Text
        clnorcamentos.valortotal = "0" & lblValorTotalPg.Text
        clnOrcamentos.desconto = "0" & mskDescontoPg.Text
        clnOrcamentos.acrescimo = "0" & mskAcrescimoPg.Text

        ' vpz holds the form's term in days and is later replaced by the condition's maximum term
        ' when it is zero.
        Dim vpz As Integer = clnorcamentos.prazopgdias
        Dim vEntrada As Boolean = False
        Dim vDataRef As Date = Date.Today

        Dim clnProdutos As clnprodutos


        ' This call sits before the Try, so an exception that editaCondicoes rethrows leaves this
        ' method without reaching the cancel handler below.
        If vPermitirAltCondPgtoVendas = True Then
            editaCondicoes()
        End If

        Try
            Dim ii As Integer

            'Se prazo for maior que 1, então gera contas a receber, caso contrário, gerar movimectação de caixa
            If clnOrcamentos.prazopgdias <= 1 Then
                'GRAVA MOVIMENTACAO DE CAIXA PARA VENDAS CUJA CONDIÇÃO DE PAGAMENTO SEJA À VISTA
                Dim clnCaixamovimento As New clnCaixamovimento
                Dim clnOrcamentosformaspg As New clnOrcamentosformaspg
                Dim dsBusca As DataSet

                'Verifica se caixa está aberto
                Dim clnCaixaAbertura As New clnCaixaAbertura
                ' The cash branch posts only when today's register is open. Otherwise it exits,
                ' after editaCondicoes may already have saved the edited values.
                vCaixaAberto = clnCaixaAbertura.CaixaAberto(Date.Today.ToString)
                If vCaixaAberto = False Then
                    MsgBox("O caixa diário não está aberto. Não será possível realizar a transação", MsgBoxStyle.Information, Text)
                    Exit Sub
                End If

                ' Earlier automatic movements for this order are deleted before new ones are
                ' inserted, so confirming again does not double the cash entries.
                clnCaixamovimento.ExcluirMvAutomatico("idorcamento", lblIdOrcamento.Text) 'EXCLUI MOVIMENTOS CORRESPONDENTE

                ' Each returned row is one payment-method line registered for the order.
                dsBusca = clnOrcamentosformaspg.Pesquisar("idorcamento", "=", lblIdOrcamento.Text, "System.String")
                If dsBusca.Tables(0).Rows.Count > 0 Then
                    For ii = 0 To dsBusca.Tables(0).Rows.Count - 1
                        clnCaixamovimento = New clnCaixamovimento
                        clnCaixamovimento.codcontabil = vCodContabilVendaProdutos
                        clnCaixamovimento.datamovimento = Date.Today
                        ' The net amount is the value given minus the change returned. For
                        ' example, 100,00 in cash with 20,00 change posts 80,00. Rows that net to
                        ' zero or less are not saved.
                        Dim vValorMovimento As Decimal = CDbl(dsBusca.Tables(0).Rows(ii).Item("valor").ToString) - CDbl(dsBusca.Tables(0).Rows(ii).Item("troco").ToString)
                        clnCaixamovimento.valor = vValorMovimento
                        clnCaixamovimento.tipodoc = "0"
                        clnCaixamovimento.numerodoc = lblIdOrcamento.Text
                        clnCaixamovimento.idorcamento = lblIdOrcamento.Text
                        clnCaixamovimento.historico = "REF. VENDA Nº " & lblIdOrcamento.Text.Trim & " (" & clnorcamentos.horarioorcamento & ")"
                        clnCaixamovimento.operacao = "C"

                        ' The movement kind follows the row's payment code: cash is "DI"; a cheque
                        ' is "CH" and also copies the cheque number, bank and, if not null, the
                        ' due date; any other code is "OU".
                        If dsBusca.Tables(0).Rows(ii).Item("codformapgto") = vCodCodFormaPgDinheiro Then
                            clnCaixamovimento.especie = "DI"
                        ElseIf dsBusca.Tables(0).Rows(ii).Item("codformapgto") = vCodCodFormaPgCheque Then
                            clnCaixamovimento.especie = "CH"
                            clnCaixamovimento.numcheque = dsBusca.Tables(0).Rows(ii).Item("numch")
                            If IsDBNull(dsBusca.Tables(0).Rows(ii).Item("vencimentoch")) = False Then
                                clnCaixamovimento.venctoch = dsBusca.Tables(0).Rows(ii).Item("vencimentoch")
                            End If
                            clnCaixamovimento.codbanco = dsBusca.Tables(0).Rows(ii).Item("banco")
                        Else
                            clnCaixamovimento.especie = "OU"

                            ' For card payments, the effective-payment text containing DÉBITO or
                            ' CRÉDITO is appended to the history.
                            If InStr(cboFormaefetivapg.Text, "DÉBITO") > 0 Or InStr(cboFormaefetivapg.Text, "CRÉDITO") > 0 Then
                                clnCaixamovimento.historico &= " " & cboFormaefetivapg.Text
                            End If
                        End If
                        clnCaixamovimento.idformaefetivapg = dsBusca.Tables(0).Rows(ii).Item("codformapgto")
                        ' A failed row shows a message and cancels the operation in the outer
                        ' handler.
                        Try
                            If vValorMovimento > 0 Then clnCaixamovimento.Gravar()
                        Catch ex As Exception
                            MsgBox("Erro ao gravar movimento do caixa" & Chr(13) & ex.Message, MsgBoxStyle.Critical, "Atualiza movimento do caixa")
                            Throw
                        End Try
                    Next
                End If
                ' Commission errors are only shown, not rethrown, so the sale still completes.
                If lbltipo.Text = "V" Or lbltipo.Text = "VP" And IsNumeric(lblIdOrcamento.Text) Then
                    'Atualiza comissão do vendedor
                    Try
                        atualizacomissaovendedor(lblIdOrcamento.Text, 1, False, 0)
                        atualizacomissaovendedor(lblIdOrcamento.Text, 2, False, 0)
                    Catch ex As Exception
                        MsgBox("Erro no lançamento da comissão sobre vendas" & Chr(13) & ex.Message, MsgBoxStyle.Critical, Text)
                    End Try
                End If

            Else 'GRAVA CONTAS À RECEBER CORRESPONDENTES À VENDA

                ' A blank total label is replaced with "0" before anything later reads it.
                If lblValorTotalOperacao.Text.Trim = "" Then lblValorTotalOperacao.Text = "0"

                ' CInt throws if the customer label is not numeric, and the outer handler then
                ' cancels the operation.
                Dim vCodCliente As Integer = CInt(lblCodCliente.Text)
                Dim vCodContabil As Integer
                Dim vQtdparcelas As Integer
                Dim clnCondicoesPgto As New clnCondicoesPgto
                Dim vFrequenciaParcelas As Integer
                Dim vvenctoprimeiraparcela As Integer
                Dim vDiaFixoMes As Integer = 0


                'Busca informações nas condições de pagamento utilizadas nesta operação
                clnCondicoesPgto.Buscar("codcondicoespgto", CInt(lblCodCondicaoPg.Text))
                ' These defaults apply when the condition record is not found: one instalment, a
                ' 30-day interval, first due date offset 0 and no down payment.
                vCodContabil = 0
                vQtdparcelas = 1
                vFrequenciaParcelas = 30
                vvenctoprimeiraparcela = 0
                vEntrada = False

                If clnCondicoesPgto.NumRegistros > 0 Then
                    vCodContabil = clnCondicoesPgto.codcontabil
                    vQtdparcelas = clnCondicoesPgto.qtdparcelas
                    vFrequenciaParcelas = clnCondicoesPgto.intervaloparcelas
                    vvenctoprimeiraparcela = clnCondicoesPgto.venctoparcela1
                    vDiaFixoMes = clnCondicoesPgto.diafixomes
                    vEntrada = clnCondicoesPgto.entrada
                    ' When the form's term is zero, the condition's maximum term is used.
                    If vpz = 0 Then vpz = clnCondicoesPgto.prazomaximo
                End If

                ' Zero values fall back to the sales accounting code, one instalment and a one-day
                ' term, so the loop and division below always have a count of at least one.
                If vCodContabil = 0 Then vCodContabil = vCodContabilVendaProdutos
                If vQtdparcelas = 0 Then vQtdparcelas = 1
                If vpz = 0 Then vpz = 1
                'Calcula o prazo de vencimento da primeira parcela
                If vQtdparcelas = 1 Then 'só será diferente no caso de existir entrada e mais de uma parcela
                    ' A single instalment falls due after the full term. For example, vpz 28 makes
                    ' it due today plus 28 days.
                    vvenctoprimeiraparcela = vpz
                End If


                'Gera parcela com base na quantidade de parcelas especificada na consulta
                Dim valorDaParcela As Decimal
                Dim dataVencimento As Date = Date.Today.AddDays(vvenctoprimeiraparcela) 'Adiciona N dias de acordo com a condição de pagamento
                ' A fixed day of the month replaces the date computed from the day offset.
                If vDiaFixoMes > 0 Then dataVencimento = venctoDiaFixo(vDiaFixoMes)
                Dim vinicio As Integer = 1
                Dim vcc As Integer = 0
                ' With a down payment the loop starts at 0, the count grows by one, and vcc keeps
                ' the upper bound at the original count. For example, 3 instalments plus an entry
                ' runs ii from 0 to 3 and divides by 4; without an entry, ii runs from 1 to 3 and
                ' divides by 3.
                If vEntrada = True Then
                    vinicio = 0
                    vQtdparcelas += 1
                    vcc = 1
                End If
                Dim vValorEntrada As Decimal = 0
                Dim sldap As Decimal = 0
                Dim dif As Decimal = 0
                Dim ValorLancamento As Decimal
                For ii = vinicio To vQtdparcelas - vcc
                    Dim clnContaCorrente As New clnContacorrente
                    Dim iii As Integer
                    ValorLancamento = 0
                    ' iii is the instalment number stored on the row, and it is 0 for the down
                    ' payment.
                    iii = ii
                    Dim vValorTotalParc = CDec(lblValorTotalPg.Text)
                    Dim hist As String = " "
                    clnContaCorrente.vencimento = dataVencimento
                    'Se houver entrada deverá baixar o valor integral
                    If vEntrada = True Then
                        If ii = 0 Then
                            iii = 0

                            hist = " ENTRADA "
                            clnContaCorrente.vencimento = Date.Today
                            ' The entry row is written as already paid today in cash, and its
                            ' amount is kept in vValorEntrada for the cash movement below.
                            clnContaCorrente.valorpago = vValorTotalParc / vQtdparcelas
                            clnContaCorrente.datapgamento = Date.Today
                            clnContaCorrente.tipobaixa = 0
                            clnContaCorrente.formapagamento = 0
                            clnContaCorrente.idformaefetivapg = vCodCodFormaPgDinheiro
                            vValorEntrada = vValorTotalParc / vQtdparcelas
                        End If
                    End If
                    clnContaCorrente.idpessoa = vCodCliente
                    clnContaCorrente.idorcamento = lblIdOrcamento.Text
                    clnContaCorrente.datalancamento = Date.Today

                    clnContaCorrente.horalancamento = Date.Now.TimeOfDay.ToString
                    clnContaCorrente.parcela = iii

                    ' Each share is rounded to cents, and sldap accumulates the rounded shares for
                    ' the remainder check.
                    ValorLancamento = Math.Round(vValorTotalParc / vQtdparcelas, 2)
                    sldap += ValorLancamento


                    ' On the last iteration the rounding difference goes to the final row. For
                    ' example, 100,00 over 3 gives 33,33 each; sldap is 99,99, so the last row
                    ' becomes 33,34.
                    If ii = vQtdparcelas - vcc Then

                        If sldap <> vValorTotalParc Then
                            dif = vValorTotalParc - sldap
                            ValorLancamento += dif
                        End If
                    End If

                    clnContaCorrente.valor = ValorLancamento
                    clnContaCorrente.tipo = "R"
                    clnContaCorrente.tipodoc = "0"
                    clnContaCorrente.numerodoc = lblIdOrcamento.Text
                    clnContaCorrente.datadoc = Date.Today
                    clnContaCorrente.historico = "REF." & hist & "VENDA Nº " & lblIdOrcamento.Text.Trim & " " & cboCodCondicaoPagamento.Text
                    clnContaCorrente.codcontabil = vCodContabilVendaProdutos 'codigo da conta "RECEITA COM VENDA DE PRODUTOS"
                    clnContaCorrente.referencia = Format(Month(Date.Today), "00") & "/" & Year(Date.Today)
                    clnContaCorrente.multaperc = vMultaPadrao
                    clnContaCorrente.jurosperc = vJurosPadrao
                    clnContaCorrente.desconto = 0
                    clnContaCorrente.atualizacao = 0
                    clnContaCorrente.juros = 0
                    clnContaCorrente.multa = 0
                    clnContaCorrente.nossonumero = ""
                    clnContaCorrente.banco = ""
                    ' CInt throws on an empty effective-payment label, which the outer handler
                    ' catches. Cheque payments get collection form 3 and all others get 0.
                    If vCodCodFormaPgCheque = CInt(lblIdformaefetivapg.Text) Then
                        clnContaCorrente.formacobranca = 3
                    Else
                        clnContaCorrente.formacobranca = 0 'indica o meio de arecadação do valor
                    End If

                    clnContaCorrente.observacao = ""
                    clnContaCorrente.operacao = lblHash.Text
                    clnContaCorrente.somar = 1 'campo especial que controla a atualizaçao dos lançamentso em outras contabilidades. Sendo 1 somará os valores nas contas dos demais bancos como uma aplicação
                    Try
                        ' Rows whose value is zero, for example when the total is zero, are not
                        ' written.
                        If CDec(clnContaCorrente.valor) > 0 Then

                            clnContaCorrente.Gravar()

                            ' The down payment also goes into the cash register as a cash credit,
                            ' after any earlier automatic movement for this order is deleted.
                            If vEntrada = True And ii = 0 Then
                                'GRAVA MOVIMENTACAO DE CAIXA PARA VENDAS CUJA CONDIÇÃO DE PAGAMENTO seja com entrada. O valor de entrada é registrado no fluxo de caixa
                                Dim clnCaixamovimento As New clnCaixamovimento
                                clnCaixamovimento.ExcluirMvAutomatico("idorcamento", lblIdOrcamento.Text) 'EXCLUI a ENTRADA CORRESPONDENTE
                                clnCaixamovimento.codcontabil = vCodContabilVendaProdutos
                                clnCaixamovimento.datamovimento = Date.Today
                                clnCaixamovimento.valor = vValorEntrada
                                clnCaixamovimento.tipodoc = "0"
                                clnCaixamovimento.numerodoc = lblIdOrcamento.Text
                                clnCaixamovimento.idorcamento = lblIdOrcamento.Text
                                clnCaixamovimento.historico = "REF. ENTRADA VENDA Nº " & lblIdOrcamento.Text.Trim
                                clnCaixamovimento.operacao = "C"
                                clnCaixamovimento.especie = "DI"
                                clnCaixamovimento.idformaefetivapg = vCodCodFormaPgDinheiro
                                clnCaixamovimento.idcc = clnContaCorrente.BuscarCod - 1
                                Try
                                    If CDec(vValorEntrada) > 0 Then clnCaixamovimento.Gravar()
                                Catch ex As Exception
                                    MsgBox("Erro ao gravar movimento do caixa" & Chr(13) & ex.Message, MsgBoxStyle.Critical, "Atualiza movimento do caixa")
                                    ' Rethrowing here passes through the receivables handler to
                                    ' the outer one, which cancels the whole operation.
                                    Throw
                                End Try
                            End If
                        End If
                    Catch ex As Exception
                        MsgBox("Erro ao tentar atualizar contas a receber: " & Chr(13) & ex.Message, MsgBoxStyle.Critical, Me.Name)
                        Throw
                    End Try
                    'ATUALIZA INFORMAÇÕES PARA A PRÓXIMA PARCELA
                    ' The down-payment row, due today, leaves the first instalment's date as it is.
                    If Not (vEntrada = True And ii = 0) Then dataVencimento = dataVencimento.AddDays(vFrequenciaParcelas)
                Next

                'Se tiver mais o usuário parcelou em mais de uma vez, permite ajustar as parcelas
                If vQtdparcelas > 1 And vCodCodFormaPgCheque <> CInt(lblIdformaefetivapg.Text) And CDec(lblValorTotalPg.Text) > 0 Then
                    ' The instalment editor gets the order id and this form as owner, and
                    ' ShowDialog blocks until the user closes it.
                    frmEditaParcelas.lblidorcamento.Text = lblIdOrcamento.Text
                    frmEditaParcelas.Owner = Me 'NOVO
                    If CInt("0" & lblIdformaefetivapg.Text) = vCodCodFormaPgCheque Then
                        frmEditaParcelas.lblcheque.Text = "SIM"
                    Else
                        frmEditaParcelas.lblcheque.Text = ""
                    End If
                    frmEditaParcelas.ShowDialog()
                End If

            End If
            ' Stock is lowered with the "-" sign for this order's items in both branches. Failures
            ' are only shown, and the sale goes on.
            clnProdutos = New clnprodutos
            Try
                clnProdutos.atualizarEstoqueUsadoEmVenda(lblIdOrcamento.Text, "-")
            Catch ex As Exception
                MsgBox("Erro ao tentar atualizar estoque de produtos: " & ex.Message, MsgBoxStyle.Critical, Me.Name)
            End Try

            If lbltipo.Text = "V" Or lbltipo.Text = "VP" And IsNumeric(lblIdOrcamento.Text) Then
                'Atualiza comissão do vendedor
                Try
                    atualizacomissaovendedor(lblIdOrcamento.Text, 1, False, 0)
                Catch ex As Exception
                    MsgBox("Erro no lançamento da comissão sobre vendas" & Chr(13) & ex.Message, MsgBoxStyle.Critical, Text)
                End Try
            End If
            ' "VP" operations finish without printing.
            If lbltipo.Text <> "VP" Then
                ImprimeVenda(lblIdOrcamento.Text)
            End If

        Catch ex As Exception
            ' On failure the sale is marked not done, the operation is cancelled, and the form is
            ' closed and disposed. Exit Sub keeps the success message below from showing.
            vVendaConcretizada = False
            MsgBox("Ocorreu erro ao tentar editar o orçamento: " & ex.Message)
            vVendaConcretizada = False
            cancelaOPeracao()
            Me.Close()
            Me.Dispose()
            Exit Sub
        End Try

        ' This is reached even when the inner handlers caught errors in stock or commission
        ' posting.
        vVendaConcretizada = True
        MsgBox("Operação realizada com sucesso", MsgBoxStyle.Information, Text)

    End Sub
#End Region
#Region "EDITA CONDIÇÕES DE PAGAMENTO"
    Private Sub editaCondicoes()
        ' The compare is on text, so "100" against "100,00" counts as changed even though the
        ' amounts match.
        vAlterouCondicaoOriginal = vValorTotalOriginal <> lblValorTotalPg.Text
        If Not IsNumeric(mskDescontoPg.Text) Then mskDescontoPg.Text = "0,00"
        If Not IsNumeric(mskAcrescimoPg.Text) Then mskAcrescimoPg.Text = "0,00"

        ' For sales, blank fields become zero and the term, surcharge, discount and total are
        ' written through EditarValores.
        If lbltipo.Text = "V" Or lbltipo.Text = "VP" Then
            Dim clnOrcamentos As New clnOrcamentos

            If Not IsNumeric(mskPrazoPgDias.Text) Then mskPrazoPgDias.Text = "0"
            If Not IsNumeric(mskAcrescimoPg.Text) Then mskAcrescimoPg.Text = "0"
            If Not IsNumeric(mskDescontoPg.Text) Then mskDescontoPg.Text = "0"
            If Not IsNumeric(lblValorTotalPg.Text) Then lblValorTotalPg.Text = "0"
            clnOrcamentos.idorcamento = lblIdOrcamento.Text
            clnOrcamentos.codcondicaopg = lblCodCondicaoPg.Text
            clnOrcamentos.acrescimo = mskAcrescimoPg.Text
            clnOrcamentos.desconto = mskDescontoPg.Text
            clnOrcamentos.valortotal = lblValorTotalPg.Text
            clnOrcamentos.prazopgdias = mskPrazoPgDias.Text
            clnOrcamentos.EditarValores()
            clnOrcamentos = Nothing
        Else
            'EDITAR CONDIÇÃO DE PAGAMENTO DE ORÇAMENTOS DE SERVIÇOS
            Dim clnOrcamentosSv As New clnOrcamentosserv
            ' The order id comes from this form and the work-order id from frmOrdemServico's code
            ' field, so that form must hold the matching record.
            clnOrcamentosSv.idorcamentoserv = lblIdOrcamento.Text 'Localiza o orçamento
            clnOrcamentosSv.idos = frmOrdemServico.txtCodigo.Text 'Localiza a obra

            Dim vdescontoreal As Decimal = 0
            Dim vacrescimoreal As Decimal = 0
            Dim vcusto As Decimal = 0


            ' When the total is unchanged, the stored itemized discounts and surcharges are
            ' reloaded and written back. If the record is not found, the shared percentage and
            ' per-item values keep whatever they held before, while the overall discount,
            ' surcharge and cost stay zero.
            If vAlterouCondicaoOriginal = False Then 'quando alterou a condição original,zera descontos e acréscimos e grava o valor informado pelo usuário



                If IsNumeric(lblIdOrcamento.Text) Then

                    Dim ClnosServ As New clnOrcamentosserv
                    ClnosServ.Buscar("idorcamentoserv", lblIdOrcamento.Text)
                    If ClnosServ.NumRegistros = 1 Then
                        vacrescimopercpro = ClnosServ.acrescimopercpro
                        vacrescimopercserv = ClnosServ.acrescimopercserv
                        vacrescimorealprod = ClnosServ.acrescimorealprod
                        vacrescimorealserv = ClnosServ.acrescimorealserv
                        vdescontopercprod = ClnosServ.descontopercprod
                        vdescontopercserv = ClnosServ.descontopercserv
                        vdescontorealprod = ClnosServ.descontorealprod
                        vdescontorealserv = ClnosServ.descontorealserv
                        vdescontoreal = ClnosServ.descontoreal
                        vacrescimoreal = ClnosServ.acrescimoreal
                        vcusto = ClnosServ.custoprodutos
                    End If
                    ClnosServ = Nothing
                End If

                clnOrcamentosSv.acrescimopercpro = vacrescimopercpro
                clnOrcamentosSv.acrescimopercserv = vacrescimopercserv
                clnOrcamentosSv.acrescimorealprod = vacrescimorealprod
                clnOrcamentosSv.acrescimorealserv = vacrescimorealserv
                clnOrcamentosSv.descontopercprod = vdescontopercprod
                clnOrcamentosSv.descontopercserv = vdescontopercserv
                clnOrcamentosSv.descontorealprod = vdescontorealprod
                clnOrcamentosSv.descontorealserv = vdescontorealserv
                clnOrcamentosSv.descontoreal = vdescontoreal
                clnOrcamentosSv.acrescimoreal = vacrescimoreal
                clnOrcamentosSv.custoprodutos = vcusto

            Else
                ' When the total changed, every itemized adjustment is cleared and the discount
                ' and surcharge typed on the form are stored as plain amounts. Product cost is
                ' still taken from the stored record.
                Dim ClnosServ As New clnOrcamentosserv
                ClnosServ.Buscar("idorcamentoserv", lblIdOrcamento.Text)
                If ClnosServ.NumRegistros = 1 Then

                    clnOrcamentosSv.custoprodutos = ClnosServ.custoprodutos

                End If
                ClnosServ = Nothing

                clnOrcamentosSv.acrescimopercpro = 0
                clnOrcamentosSv.acrescimopercserv = 0
                clnOrcamentosSv.acrescimorealprod = 0
                clnOrcamentosSv.acrescimorealserv = 0
                clnOrcamentosSv.descontopercprod = 0
                clnOrcamentosSv.descontopercserv = 0
                clnOrcamentosSv.descontorealprod = 0
                clnOrcamentosSv.descontorealserv = 0
                clnOrcamentosSv.descontoreal = CDec(mskDescontoPg.Text) 'zerou e jogou o valor
                clnOrcamentosSv.acrescimoreal = CDec(mskAcrescimoPg.Text)

            End If


            clnOrcamentosSv.codcondicaopg = CInt(lblCodCondicaoPg.Text)
            ' Product and service values come from the shared vvalorPecas and vvalorServicos, not
            ' from this form's fields.
            clnOrcamentosSv.valorprodutos = vvalorPecas
            clnOrcamentosSv.valorservicos = vvalorServicos
            clnOrcamentosSv.valortotal = CDec(lblValorTotalPg.Text)
            ' Saving here marks the service order as concluded and approved, with validity set to
            ' today.
            clnOrcamentosSv.concluso = True
            clnOrcamentosSv.aprovado = True
            clnOrcamentosSv.validade = Date.Today
            If Not IsNumeric(mskPrazoPgDias.Text) Then mskPrazoPgDias.Text = "0"
            clnOrcamentosSv.prazopgdias = CInt(mskPrazoPgDias.Text)

            ' The due date is written only when the maximum-term label parses as a date, and is
            ' left unset otherwise.
            If IsDate(lblPrazoMaximoPg.Text) Then clnOrcamentosSv.vencimento = CDate(lblPrazoMaximoPg.Text)

            Try
                clnOrcamentosSv.AtualizaStatusInicial()

            Catch ex As Exception
                ' The failure is passed on to the caller, so confirmaServico stops before posting.
                MsgBox("Ocorreu um erro ao tentar alterar o orçamento: " & ex.Message, MsgBoxStyle.Critical, Text)
                Throw
            End Try
            clnOrcamentosSv = Nothing
        End If
    End Sub
#End Region

End Class
