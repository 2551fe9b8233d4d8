' Confirms the closing of a service sale and writes its financial entries. The confirm button
' first checks that the amount received covers the total, then dispatches on lbltipo: services (S)
' and calls (O) go to confirmaServico, advance payments (SA) go to confirmaAdiantamentoServico,
' and sales go to confirmaVenda. A term of one day or less records each payment row as a credit in
' the daily cash. A longer term splits the total into receivable instalments, with an optional
' down payment that is also credited to the cash. Before writing, both paths remove the earlier
' automatic entries through ExcluiLancamentosAutomaticos, and they report their result through the
' form-level flag vVendaConcretizada.
Partial Public Class frmFechaVenda
    Inherits System.Windows.Forms.Form

#Region "GERENCIA O SERVIÇO"
    Private Sub confirmaServico()
        ' In the FREE edition no entry is written, but the closing is still marked as concluded,
        ' so the caller goes on as if it had succeeded.
        If versaoComercial() = "FREE" Then
            vVendaConcretizada = True
            MsgBox("Operação realizada com sucesso", vbInformation, Me.Text)
            Exit Sub
        End If
        Dim vOrcamento As New clnOrcamentosserv
        Dim vContaCorrente As New clnContacorrente
        Dim vCaixamovimento As New clnCaixamovimento
        Dim vControlaEntrada As Boolean = False
        ' The term defaults to 1, which selects the cash branch below, unless the mask holds a
        ' number. An empty or non-numeric mask therefore means payment on the spot.
        vOrcamento.prazopgdias = 1
        If IsNumeric(mskPrazoPgDias.Text) Then
            vOrcamento.prazopgdias = mskPrazoPgDias.Text
        End If

        ' The closing date is today, unless the form was opened from the service-order form, in
        ' which case that form's delivery date is used. The open-cash check and the cash entries
        ' follow whichever date is chosen.
        Dim vDataFechamento As Date = Date.Today

        Try
            '#### BUSCAR DATA DE ENTREGA DA O.S. ###
            If Me.Owner.Name = "frmOrdemServico" Then
                vDataFechamento = frmOrdemServico.mskdataentrega.Text
                Call editaCondicoes()
            End If

            Dim vCont As Integer
            Dim vPrazoMaximoEditado As Integer
            vPrazoMaximoEditado = vOrcamento.prazopgdias

            ' A term of 0 or 1 day is treated as an on-the-spot payment and written to the daily
            ' cash. Any larger term goes to the receivables branch. A term of 1 never reaches the
            ' receivables branch.
            If vOrcamento.prazopgdias <= 1 Then
                'GRAVA NO CAIXA DO DIA SE FOR A VISTA OU RECEBIMENTO PARCIAL NO CADASTRO DO SERVIÇO
                'EXCLUI OS LANCAMENTOS AUTOMATICOS DO CAIXA DIARIO PARA NAO DUPLICAR VALORES

                Dim vOrcamentosservformaspg As New clnOrcamentosservformaspg
                ' The payment-form rows are looked up by the budget id in the label. With no rows
                ' the cash branch writes nothing and returns no error, so the closing still ends
                ' as concluded.
                Dim vRetorno As DataSet = vOrcamentosservformaspg.Pesquisar("idorcamentoserv", "=", lblIdOrcamento.Text, "System.String")
                If vRetorno.Tables(0).Rows.Count > 0 Then
                    With vCaixamovimento
                        'VERIFICA SE EXISTE CAIXA ABERTO
                        Dim vCaixaAbertura As New clnCaixaAbertura
                        ' Nothing is written unless the cash is open for the closing date. The
                        ' method returns before vVendaConcretizada is set, so the caller sees no
                        ' completed sale.
                        vCaixaAberto = vCaixaAbertura.CaixaAberto(vDataFechamento.ToString)
                        If Not vCaixaAberto Then
                            MsgBox("O caixa diário não está aberto. Não será possível realizar a transação" & Chr(13) & _
                               "Faça a atualização manual caso haja diferença nos valores atuais.", vbInformation, Me.Text)
                            Exit Sub
                        End If
                        ' The earlier automatic entries are removed before the new ones are
                        ' written, so that closing the same O.S. or call again replaces its
                        ' entries instead of adding to them.
                        If Not ExcluiLancamentosAutomaticos(vCaixamovimento, vContaCorrente) Then Exit Sub

                        ' One cash movement object is reused for every payment row. Each field is
                        ' reassigned on each pass, so cheque data from one row never carries over
                        ' to the next.
                        For vCont = 0 To vRetorno.Tables(0).Rows.Count - 1
                            .codcontabil = vCodContabilPrestacaoServicos
                            .datamovimento = vDataFechamento
                            ' The net received is the paid value minus the change given, both
                            ' converted implicitly from text. For example, 100 paid with 20 change
                            ' gives 80.
                            Dim vValor As Decimal = vRetorno.Tables(0).Rows(vCont).Item("valor").ToString - vRetorno.Tables(0).Rows(vCont).Item("troco").ToString
                            .valor = vValor
                            .tipodoc = "0"
                            .numerodoc = lblIdOrcamento.Text
                            .idorcamento = 0
                            ' A positive vOs marks a service order, which gets document type 4 and
                            ' the O.S. number. Otherwise the entry is tied to the call number, and
                            ' the document type stays 0.
                            If vOs > 0 Then
                                .tipodoc = "4"
                                .numerodoc = vOs
                                .historico = "REF. SERVIÇO O.S. Nº " & vOs
                                .idos = vOs
                                .idchamado = 0
                            Else
                                .historico = "REF. ATENDIMENTO CHAMADO Nº " & vChamado
                                .idos = 0
                                .idchamado = vChamado
                                .numerodoc = vChamado
                            End If
                            .operacao = "C"
                            ' The cheque fields are cleared on every row and filled only in the
                            ' cheque branch below.
                            .numcheque = ""
                            .venctoch = Nothing
                            .codbanco = Nothing
                            ' The payment-form code sets the cash kind: the cash code gives DI,
                            ' the cheque code gives CH, and any other code gives OU.
                            If vRetorno.Tables(0).Rows(vCont).Item("codformapgto") = vCodCodFormaPgDinheiro Then
                                .especie = "DI"
                            ElseIf vRetorno.Tables(0).Rows(vCont).Item("codformapgto") = vCodCodFormaPgCheque Then
                                .especie = "CH"
                                .numcheque = vRetorno.Tables(0).Rows(vCont).Item("numch")
                                ' A cheque without a due date leaves venctoch cleared.
                                If Not IsDBNull(vRetorno.Tables(0).Rows(vCont).Item("vencimentoch")) Then
                                    .venctoch = vRetorno.Tables(0).Rows(vCont).Item("vencimentoch")
                                End If

                                .codbanco = vRetorno.Tables(0).Rows(vCont).Item("banco")
                            Else
                                .especie = "OU"
                            End If
                            .idformaefetivapg = vRetorno.Tables(0).Rows(vCont).Item("codformapgto")

                            ' A failed write shows a message and stops the operation without
                            ' marking it as concluded.
                            Try
                                ' Rows whose net value is zero or negative, for example when the
                                ' change equals the amount paid, are skipped and no cash entry is
                                ' written for them.
                                If vValor > 0 Then
                                    .Gravar()
                                End If
                            Catch ex As Exception
                                MsgBox("Erro ao gravar movimento do caixa" & Chr(13) & ex.Message, vbCritical, "Atualiza movimento do caixa")
                                vVendaConcretizada = False
                                Exit Sub
                            End Try

                        Next
                    End With
                End If
            ElseIf vOrcamento.prazopgdias > 1 Then

                '#### DEFINE O VALOR DO MOVIMENTO DO CONTAS A RECEBER#####
                If lblValorTotalOperacao.Text.Trim = "" Then
                    ' A blank total is set to 0 so that later numeric reads of the label do not
                    ' fail on empty text.
                    lblValorTotalOperacao.Text = "0"
                End If


                ' The client code label is converted implicitly to Integer. Text that is not a
                ' number raises an error, which the outer handler catches and which cancels the
                ' operation.
                Dim vIdPessoa As Integer = lblCodCliente.Text

                Dim vDias As Integer
                Dim vIntervaloParcelas As Integer
                Dim vVencimentoPrimeiraParcela As Integer
                Dim vCond As Integer
                'ATUALIZA A TABELA DE CONTAS A RECEBER    

                'verifica se tem entrada
                Dim vCondicoesPgto As New clnCondicoesPgto

                Dim vNumero As Integer
                Dim vDiaFixoMes As Integer = 0
                ' These defaults are used when the payment condition is not found: one instalment,
                ' a 30-day interval and no fixed first due date.
                vCondicoesPgto.Buscar("codcondicoespgto", CInt(lblCodCondicaoPg.Text))
                vNumero = 0
                vDias = 1
                vIntervaloParcelas = 30
                vVencimentoPrimeiraParcela = 0
                vControlaEntrada = False
                If vCondicoesPgto.NumRegistros > 0 Then
                    vNumero = vCondicoesPgto.codcontabil
                    vDias = vCondicoesPgto.qtdparcelas
                    vIntervaloParcelas = vCondicoesPgto.intervaloparcelas
                    vVencimentoPrimeiraParcela = vCondicoesPgto.venctoparcela1
                    vDiaFixoMes = vCondicoesPgto.diafixomes
                    ' When the condition gives no first due day, its maximum term is used instead.
                    If vVencimentoPrimeiraParcela = 0 Then
                        vVencimentoPrimeiraParcela = vCondicoesPgto.prazomaximo
                    End If
                    If vPrazoMaximoEditado = 0 Then
                        vPrazoMaximoEditado = vCondicoesPgto.prazomaximo
                    End If
                    vControlaEntrada = vCondicoesPgto.entrada
                End If

                If vNumero = 0 Then
                    vNumero = vCodContabilPrestacaoServicos
                End If

                ' A condition with zero instalments is treated as one instalment, so the division
                ' by vDias below never divides by zero.
                If vDias = 0 Then
                    vDias = 1
                End If
                If vPrazoMaximoEditado = 0 Then
                    vPrazoMaximoEditado = 1
                End If

                ' With a single instalment, the term typed on the form overrides the condition.
                ' For example, a term of 45 days puts the only due date at today plus 45.
                If vDias = 1 Then
                    vVencimentoPrimeiraParcela = vPrazoMaximoEditado
                End If
                Dim vVencimento As Date = Date.Today.AddDays(vVencimentoPrimeiraParcela)
                ' A fixed day of the month replaces the computed first due date with the value
                ' returned by venctoDiaFixo.
                If vDiaFixoMes > 0 Then
                    vVencimento = venctoDiaFixo(vDiaFixoMes)
                End If
                If Not ExcluiLancamentosAutomaticos(vCaixamovimento, vContaCorrente) Then Exit Sub
                ' Type S links the receivable to the O.S., and every other type links it to the
                ' call.
                If lbltipo.Text = "S" Then
                    vContaCorrente.idos = vOs
                    vContaCorrente.idchamado = 0
                Else
                    vContaCorrente.idos = 0
                    vContaCorrente.idchamado = vChamado
                End If
                Dim vCont1 As Integer = 1
                Dim vMenosUm As Integer = 0
                ' A down payment adds a row numbered 0 in front of the instalments. The loop then
                ' runs from 0 to the original count, and vDias grows by one, so it becomes the
                ' divisor. For example, 3 instalments with a down payment give vDias = 4 and rows
                ' 0 to 3.
                If vControlaEntrada Then
                    vCont1 = 0
                    vDias = vDias + 1
                    vMenosUm = 1
                End If
                Dim vValorParcela As Decimal = 0
                Dim vValorVendaEntrada As Decimal = 0
                ' Without a down payment the rows are numbered 1 to vDias. In every case each row
                ' gets an equal share of the total: 300 over 3 rows gives 100 each.
                For vCond = vCont1 To vDias - vMenosUm
                    vValorParcela = 0

                    Dim vParcela As Integer = vCond
                    ' The total is read again from the label on each pass, so every row divides
                    ' the same amount.
                    Dim vValorFinal As Decimal = lblValorTotalPg.Text
                    Dim vHistFixo As String = " "
                    With vContaCorrente
                        .vencimento = vVencimento
                        ' Instalments are written as unpaid: no amount paid, the placeholder
                        ' payment date and no payment form. The down-payment row below replaces
                        ' these values with a payment made today in cash.
                        .valorpago = 0
                        .datapgamento = "01/01/1900"
                        .tipobaixa = 0
                        .formapagamento = 0
                        .idformaefetivapg = 0
                        If vControlaEntrada = True And vCond = 0 Then
                            vParcela = 0
                            vHistFixo = " ENTRADA "
                            .vencimento = Date.Today
                            ' The down payment is counted as already paid today, for the same
                            ' share as every other row.
                            .valorpago = vValorFinal / vDias
                            .datapgamento = Date.Today
                            .tipobaixa = 0
                            .formapagamento = 0
                            .idformaefetivapg = vCodCodFormaPgDinheiro
                            'VALOR DA ENTRADA A LANÇAR NO CAIXA DIARIO
                            vValorVendaEntrada = vValorFinal / vDias
                        End If
                        .idpessoa = vIdPessoa
                        .datalancamento = Date.Today
                        .horalancamento = Date.Now.TimeOfDay.ToString
                        .parcela = vParcela
                        vValorParcela = vValorFinal / vDias
                        .valor = vValorParcela
                        .tipo = "R"
                        .tipodoc = "0"
                        .numerodoc = If(vOs > 0, vOs, vChamado)
                        .datadoc = Date.Today
                        .idorcamento = "0"
                        If vOs = 0 Then
                            ' The description is cut to 100 characters by Mid. It includes the
                            ' marker " ENTRADA " on the down-payment row and the text of the
                            ' selected payment condition.
                            .historico = Mid("REF." & vHistFixo & "ATENDIMENTO CHAMADO Nº " & vChamado & " " & cboCodCondicaoPagamento.Text, 1, 100)
                        Else
                            .historico = Mid("REF." & vHistFixo & "SERVIÇO O.S. Nº " & vOs & " " & cboCodCondicaoPagamento.Text, 1, 100)
                        End If
                        .codcontabil = vCodContabilPrestacaoServicos

                        ' The reference is the current month, padded to two digits, followed by a
                        ' slash and the year, so month 3 gives 03/ followed by the year.
                        .referencia = Format(Month(Date.Today), "00") & "/" & Year(Date.Today)
                        .multaperc = vMultaPadrao
                        .jurosperc = vJurosPadrao
                        .desconto = 0
                        .atualizacao = 0
                        .juros = 0
                        .multa = 0
                        .nossonumero = ""
                        .banco = ""
                        ' The collection form is 3 when the chosen payment form is the cheque
                        ' code, and 0 otherwise. The label must hold a number here, or the
                        ' conversion fails inside the outer handler.
                        If vCodCodFormaPgCheque = CInt(lblIdformaefetivapg.Text) Then
                            .formacobranca = 3
                        Else
                            .formacobranca = 0
                        End If
                        .observacao = ""
                        .operacao = lblHash.Text
                        .somar = 1
                        Try
                            ' Zero-value instalments, for example when the total is 0, are not
                            ' written. The down-payment cash entry below is also written only
                            ' after its receivable row has been saved.
                            If vValorParcela > 0 Then
                                .Gravar()
                                '---------GRAVA NO CAIXA DIARIO A ENTRADA
                                If vControlaEntrada = True And vCond = 0 Then
                                    Dim vCaixaMovEntrada As New clnCaixamovimento
                                    ' Earlier automatic cash entries of this budget are removed
                                    ' first, so that repeating the closing does not credit the
                                    ' down payment twice.
                                    vCaixaMovEntrada.ExcluirMvAutomatico("idorcamento", CInt(lblIdOrcamento.Text))
                                    vCaixaMovEntrada.codcontabil = vCodContabilVendaProdutos
                                    vCaixaMovEntrada.datamovimento = Date.Today
                                    vCaixaMovEntrada.valor = vValorVendaEntrada
                                    vCaixaMovEntrada.tipodoc = "0"
                                    vCaixaMovEntrada.numerodoc = vOs
                                    vCaixaMovEntrada.idos = vOs
                                    vCaixaMovEntrada.idorcamento = CInt(lblIdOrcamento.Text)
                                    If vOs = 0 Then
                                        vCaixaMovEntrada.idchamado = vChamado
                                        vCaixaMovEntrada.historico = "REF." & vHistFixo & "ATENDIMENTO CHAMADO Nº " & vChamado & ""
                                    Else
                                        vCaixaMovEntrada.tipodoc = "4"
                                        vCaixaMovEntrada.historico = "REF." & vHistFixo & "SERVIÇO O.S. Nº " & vOs & ""
                                    End If
                                    vCaixaMovEntrada.operacao = "C"
                                    vCaixaMovEntrada.especie = "DI"
                                    vCaixaMovEntrada.idformaefetivapg = vCodCodFormaPgDinheiro
                                    ' The cash entry is linked to the current-account record
                                    ' through the value returned by BuscarCod on the
                                    ' current-account object, minus one.
                                    vCaixaMovEntrada.idcc = .BuscarCod - 1
                                    Try
                                        If vValorVendaEntrada > 0 Then
                                            vCaixaMovEntrada.Gravar()
                                        End If
                                    Catch ex As Exception
                                        MsgBox("Erro ao gravar movimento do caixa" & Chr(13) & ex.Message, vbCritical, "Atualiza movimento do caixa")
                                        vVendaConcretizada = False
                                        Exit Sub
                                    End Try
                                End If
                            End If
                        Catch ex As Exception
                            ' A failure while writing any instalment stops the method with the
                            ' sale not concluded. Rows already written in earlier passes of the
                            ' loop are kept.
                            MsgBox("Erro ao tentar atualizar contas a receber: " & Chr(13) & ex.Message, vbCritical, Me.Name)
                            vVendaConcretizada = False
                            Exit Sub
                        End Try
                    End With

                    ' The due date stays after the down-payment row, whose own due date is today.
                    ' With a first due of 30 days and an interval of 30, the instalments fall at
                    ' today+30 and today+60. The step is always in days, even when venctoDiaFixo
                    ' set the first date.
                    If Not (vControlaEntrada = True And vCond = 0) Then vVencimento = vVencimento.AddDays(vIntervaloParcelas)
                Next
                '---------EXIBE A TELA PARA EDITAR PARCELAS, CASO A FORMA DE PAGAMENTO NÃO SEJA CHEQUE---
                If vDias > 1 And Not vCodCodFormaPgCheque = CInt(lblIdformaefetivapg.Text) _
                    And CDec(lblValorTotalPg.Text) > 0 Then
                    ' The instalment editor opens only when there is more than one row, the
                    ' payment form is not cheque and the total is positive. ShowDialog blocks, so
                    ' the commission and due-date updates below run after the user closes the
                    ' editor.
                    frmEditaParcelas.lblidorcamento.Text = ""
                    If lbltipo.Text = "S" Then
                        frmEditaParcelas.lblidos.Text = vOs
                        frmEditaParcelas.lblidchamado.Text = ""
                    ElseIf lbltipo.Text = "O" Then
                        frmEditaParcelas.lblidos.Text = ""
                        frmEditaParcelas.lblidchamado.Text = vChamado
                    End If

                    frmEditaParcelas.Owner = Me
                    ' Putting "0" in front of the label text lets an empty label convert to 0
                    ' instead of failing.
                    If CInt("0" & lblIdformaefetivapg.Text) = vCodCodFormaPgCheque Then
                        frmEditaParcelas.lblcheque.Text = "SIM"
                    Else
                        frmEditaParcelas.lblcheque.Text = ""
                    End If
                    frmEditaParcelas.ShowDialog()
                End If
            End If
            ' The technician's commission is updated only for a positive total. Calls (O) use the
            ' call routine, and every other type uses the O.S. routine.
            If CDec(lblValorTotalPg.Text) > 0 Then
                If lbltipo.Text <> "O" Then
                    atualizacomissaotecnico(vOs, "3", False)       'ATUALIZA COMISSÃO DO SERVIÇO DA O.S.
                Else
                    atualizacomissaotecnicoRAT(vChamado, "2", False)   'ATUALIZA COMISSÃO DO ATENDIMENTO AVULSO.
                End If
            End If

            'EDITA O VENCIMENTO NA TABELA DO ORÇAMENTO:
            If IsNumeric(lblIdOrcamento.Text) And IsDate(lblPrazoMaximoPg.Text) Then
                vOrcamento.vencimento = lblPrazoMaximoPg.Text
                vOrcamento.EditarVencimento(lblIdOrcamento.Text)
            End If

        Catch ex As Exception
            ' Any unexpected error marks the sale as not concluded, cancels the operation, and
            ' closes and disposes this form before returning.
            vVendaConcretizada = False
            MsgBox("Ocorreu erro ao tentar editar o orçamento: " & ex.Message)
            vVendaConcretizada = False
            cancelaOPeracao()
            Me.Close()
            Me.Dispose()
            Exit Sub
        End Try
        ' This point is reached only when no branch returned early, and it is the only place
        ' besides the FREE shortcut that marks the sale as concluded.
        vVendaConcretizada = True
        MsgBox("Operação realizada com sucesso", vbInformation, Me.Text)
    End Sub
    ''' <summary>
    ''' Records the payment rows of an O.S. advance as credits in today's cash. It works like the
    ''' cash branch of confirmaServico, but the entries are keyed by idosadiantamento, and no
    ''' receivables are created.
    ''' </summary>
    Private Sub confirmaAdiantamentoServico()
        If versaoComercial() = "FREE" Then
            vVendaConcretizada = True
            MsgBox("Operação realizada com sucesso", vbInformation, Me.Text)
            Exit Sub
        End If
        Dim vOrcamento As New clnOrcamentosserv
        Dim vCaixamovimento As New clnCaixamovimento
        Dim vCont As Integer
        vOrcamento.prazopgdias = 1
        If IsNumeric(mskPrazoPgDias.Text) Then
            vOrcamento.prazopgdias = mskPrazoPgDias.Text
        End If

        Try
            Dim vOsAdiantamentosFpg As New clnOsadiantamentosfpg
            ' The label's value is matched against the idos column of the advance payment forms.
            ' With no rows, nothing is written and the operation still ends as concluded.
            Dim vRetorno As DataSet = vOsAdiantamentosFpg.Pesquisar("idos", "=", lblIdOrcamento.Text, "System.String")
            If vRetorno.Tables(0).Rows.Count > 0 Then
                With vCaixamovimento
                    'VERIFICA SE EXISTE CAIXA ABERTO
                    Dim vCaixaAbertura As New clnCaixaAbertura
                    ' Unlike confirmaServico, the advance always checks the cash of the current
                    ' day.
                    vCaixaAberto = vCaixaAbertura.CaixaAberto(Date.Today.ToString)
                    If Not vCaixaAberto Then
                        MsgBox("O caixa diário não está aberto. Não será possível realizar a transação" & Chr(13) & _
                           "Faça a atualização manual caso haja diferença nos valores atuais.", vbInformation, Me.Text)
                        Exit Sub
                    End If

                    ' The earlier advance entries of this O.S. are removed before the new ones are
                    ' written. When the removal is refused because the cash of those entries is
                    ' closed, the method stops without writing anything.
                    If Not .ExcluirMvAutomatico("idosadiantamento", vOs) Then
                        MsgBox("O caixa do dia do movimento está fechado. Não é possível alterar a forma de recebimento.", _
                                 MsgBoxStyle.Exclamation, Me.Text)
                        vVendaConcretizada = False
                        Exit Sub
                    End If

                    For vCont = 0 To vRetorno.Tables(0).Rows.Count - 1
                        .codcontabil = vCodContabilPrestacaoServicos
                        .datamovimento = Date.Today
                        ' As with service payments, the net value is the amount paid minus the
                        ' change, and rows whose net value is zero or negative are not written.
                        Dim vValor As Decimal = vRetorno.Tables(0).Rows(vCont).Item("valor").ToString - vRetorno.Tables(0).Rows(vCont).Item("troco").ToString
                        .valor = vValor
                        .tipodoc = "0"
                        .numerodoc = vOs
                        .idorcamento = 0
                        .historico = "REF. ADIANTAMENTO SERVIÇO O.S. Nº " & vOs
                        ' idos is left at 0 and the O.S. goes in idosadiantamento instead, which
                        ' keeps these entries apart from the ones that confirmaServico writes and
                        ' removes by idos.
                        .idos = 0
                        .idosadiantamento = vOs
                        .idchamado = 0
                        .operacao = "C"
                        .numcheque = ""
                        .venctoch = Nothing
                        .codbanco = Nothing
                        If vRetorno.Tables(0).Rows(vCont).Item("codformapgto") = vCodCodFormaPgDinheiro Then
                            .especie = "DI"
                        ElseIf vRetorno.Tables(0).Rows(vCont).Item("codformapgto") = vCodCodFormaPgCheque Then
                            .especie = "CH"
                            .numcheque = vRetorno.Tables(0).Rows(vCont).Item("numch")
                            If Not IsDBNull(vRetorno.Tables(0).Rows(vCont).Item("vencimentoch")) Then
                                .venctoch = vRetorno.Tables(0).Rows(vCont).Item("vencimentoch")
                            End If

                            .codbanco = vRetorno.Tables(0).Rows(vCont).Item("banco")
                        Else
                            .especie = "OU"
                        End If
                        .idformaefetivapg = vRetorno.Tables(0).Rows(vCont).Item("codformapgto")

                        Try
                            If vValor > 0 Then
                                .Gravar()
                            End If
                        Catch ex As Exception
                            MsgBox("Erro ao gravar movimento do caixa" & Chr(13) & ex.Message, vbCritical, "Atualiza movimento do caixa")
                            vVendaConcretizada = False
                            Exit Sub
                        End Try

                    Next
                End With
            End If

        Catch ex As Exception
            vVendaConcretizada = False
            MsgBox("Ocorreu erro ao tentar editar o orçamento: " & ex.Message)
            vVendaConcretizada = False
            cancelaOPeracao()
            Me.Close()
            Me.Dispose()
            Exit Sub
        End Try
        vVendaConcretizada = True
        MsgBox("Operação realizada com sucesso", vbInformation, Me.Text)

    End Sub
#End Region
#Region "BOTÕES COMANDO"

    Private Sub cmdConfirmarOperacao_Click(sender As Object, e As EventArgs) Handles cmdConfirmarOperacao.Click
        ' The amount received must be at least the total due. For example, 90 received against a
        ' total of 100 is refused, and nothing is confirmed.
        If CDbl(lblTotalRecebido.Text) < CDbl(lblValorTotalPg.Text) Then
            MsgBox("Valor a receber não confere" & Chr(13) & "Verifique se você incluiu os recebimentos", vbCritical, Me.Text)
            Exit Sub
        End If
        ' The closing type label chooses the routine. S and O share confirmaServico, which tells
        ' them apart through lbltipo and vOs. Any other value confirms nothing.
        If lbltipo.Text = "V" Or lbltipo.Text = "VP" Then
            confirmaVenda()
        ElseIf lbltipo.Text = "S" Then
            confirmaServico()
        ElseIf lbltipo.Text = "O" Then
            confirmaServico()
        ElseIf lbltipo.Text = "SA" Then
            confirmaAdiantamentoServico()
        End If

        ' The form is cleared and closed whatever the outcome of the chosen routine. That routine
        ' may already have closed and disposed the form in its error handler.
        limpaFechaVenda()

        Close()
        Dispose()
    End Sub
#End Region
#Region "ROTINAS DOS CAMPOS"
    Private Sub mskValorRecebido_Click(sender As Object, e As EventArgs) Handles mskValorRecebido.Click
        mskValorRecebido.SelectAll()
    End Sub

    Private Sub mskValorRecebido_GotFocus(sender As Object, e As EventArgs) Handles mskValorRecebido.GotFocus
        mskValorRecebido.SelectAll()
        ' The highlight colour set on focus is restored to the default colour in LostFocus.
        mskValorRecebido.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskValorRecebido_KeyPress(sender As Object, e As KeyPressEventArgs) Handles mskValorRecebido.KeyPress
    End Sub

    ''' <summary>
    ''' Every key except Tab reformats the text as a number through FormataNum, and the caret is
    ''' then moved to the end so that typing continues on the right.
    ''' </summary>
    Private Sub mskValorRecebido_KeyUp(sender As Object, e As KeyEventArgs) Handles mskValorRecebido.KeyUp
        If e.KeyCode = Keys.Tab Then
            Exit Sub
        End If
        mskValorRecebido.Text = FormataNum(mskValorRecebido, 6, e, 2).ToString
        mskValorRecebido.SelectionStart = Len(mskValorRecebido.Text)
    End Sub

    ''' <summary>
    ''' On leaving the field, an empty value becomes 0,00, and any value is shown with two decimals.
    ''' </summary>
    Private Sub mskValorRecebido_LostFocus(sender As Object, e As EventArgs) Handles mskValorRecebido.LostFocus
        geraValorZero(mskValorRecebido)
        mskValorRecebido.BackColor = vCorPadraoCampo
        If mskValorRecebido.Text = "" Then
            mskValorRecebido.Text = "0,00"
        End If
        mskValorRecebido.Text = FormatNumber(mskValorRecebido.Text, 2)
    End Sub

    Private Sub mskValorRecebido_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskValorRecebido.MaskInputRejected

    End Sub

    Private Sub cboFormaefetivapg_GotFocus(sender As Object, e As EventArgs) Handles cboFormaefetivapg.GotFocus
        cboFormaefetivapg.BackColor = vCorDestaqueCampo
        ' The id is cleared on focus so that LostFocus fills it again from the description that is
        ' left in the box.
        lblIdformaefetivapg.Text = ""
    End Sub

    Private Sub cboFormaefetivapg_LostFocus(sender As Object, e As EventArgs) Handles cboFormaefetivapg.LostFocus
        cboFormaefetivapg.BackColor = vCorPadraoCampo

        ' Looks up the id of the payment form from its description. If the description does not
        ' match, the id stays empty and the PIX check below is skipped.
        BuscaDescricao(lblIdformaefetivapg, "tbformaefetivapg", "descricao", cboFormaefetivapg.Text, "idformaefetivapg")
        If IsNumeric(lblIdformaefetivapg.Text) Then
            Dim vFormasefetivaspg As New clnFormaefetivapg
            vFormasefetivaspg.buscarForma("idformaefetivapg", lblIdformaefetivapg.Text)
            If vFormasefetivaspg.NumRegistros = 1 Then
                ' For a PIX form with an image file, the QR code dialog is shown, titled with the
                ' chosen description. Any error raised by the dialog is ignored, and focus leaves
                ' the box as usual.
                If vFormasefetivaspg.pix Then       'É PIX------------
                    If Not IsDBNull(vFormasefetivaspg.arquivoimagem) Then
                        If vFormasefetivaspg.arquivoimagem <> "" Then

                            frmQrcodePix.lblidformaefetivapg.Text = lblIdformaefetivapg.Text
                            frmQrcodePix.Text = "Ler QR Code com aplicativo do banco"
                            frmQrcodePix.Label1.Text = cboFormaefetivapg.Text
                            frmQrcodePix.Owner = Nothing
                            frmQrcodePix.Owner = Me

                            Try
                                frmQrcodePix.ShowDialog()
                            Catch ex As Exception
                            End Try

                        End If

                    End If

                End If
            End If
            vFormasefetivaspg = Nothing
        End If

    End Sub

#End Region

    Private Sub cboFormaefetivapg_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFormaefetivapg.SelectedIndexChanged
        If Trim(cboFormaefetivapg.Text) = "" Then
            Exit Sub
        End If
        Try
            ' A description that is not registered clears both the box and the id. A valid one
            ' enables the save button.
            If Not BuscaCodigoLabel(lblIdformaefetivapg, "tbformaefetivapg", "descricao", cboFormaefetivapg.Text, "idformaefetivapg") Then
                MsgBox("Forma de pagamento não cadastrada", vbInformation, Me.Text)
                cboFormaefetivapg.Text = ""
                lblIdformaefetivapg.Text = ""
                Exit Sub
            Else
                btnGravar.Enabled = True
            End If
            If IsNumeric(lblIdformaefetivapg.Text) Then

                ' The cheque fields are enabled only for the cheque form when the payment is not
                ' split into instalments. Any other combination disables them.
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
    ''' Removes the earlier automatic cash and current-account entries of the O.S. or call, so a new
    ''' closing replaces the previous one. False, after telling the user, when the cash of the day of
    ''' those entries is closed: then nothing is removed and the sale is not concluded.
    ''' </summary>
    Private Function ExcluiLancamentosAutomaticos(ByVal pCaixa As clnCaixamovimento, ByVal pContaCorrente As clnContacorrente) As Boolean
        ' Type S removes entries by O.S., and every other type removes them by call, matching the
        ' link that confirmaServico writes.
        Dim vCampo As String = If(lbltipo.Text = "S", "idos", "idchamado")
        Dim vId As Integer = If(lbltipo.Text = "S", vOs, vChamado)
        If Not pCaixa.ExcluirMvAutomatico(vCampo, vId) Then
            MsgBox("O caixa do dia do movimento está fechado. Não é possível alterar a forma de recebimento.", _
                     MsgBoxStyle.Exclamation, Me.Text)
            vVendaConcretizada = False
            Return False
        End If
        ' Only the result of the cash removal can stop the closing. The receivable rows of type R
        ' are then removed for the same O.S. or call.
        pContaCorrente.ExcluirMvAutomatico(vCampo, vId, "R")
        Return True
    End Function
End Class
