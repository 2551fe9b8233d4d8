Imports System.Text
Imports MySql.Data.MySqlClient
Imports Npgsql
Imports System.Drawing.Printing

Partial Public Class frmSaidaEstoque
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the selected line and saves its quantity, discount and price to the stored quote
    ''' item, then reloads the grid.
    ''' </summary>
    Private Sub btnAlteraProduto_Click(sender As Object, e As EventArgs) Handles btnAlteraProduto.Click
        Dim vMsg As New StringBuilder
        'Verifique se foi informado o produto e se o mesmo existe
        If lblCodigoProduto.Text.Trim = "" Or Not (IsNumeric(lblCodigoProduto.Text)) Then
            MsgBox("Você deve selecionar o item da lista que deseja alterar", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        ' A zero quantity is reported the same way as a missing one.
        If Not (IsNumeric(mskQtdProduto.Text)) Then
            vMsg.Append("Informe a quantidade do produto")
            vMsg.Append(Chr(13))
        Else
            If CDbl(mskQtdProduto.Text) = 0 Then
                vMsg.Append("Informe a quantidade do produto")
                vMsg.Append(Chr(13))
            End If
        End If
        If Not (IsNumeric(mskUnitarioProduto.Text)) Then
            vMsg.Append("Informe o valor unitário do produto")
            vMsg.Append(Chr(13))
        Else
            If CDbl(mskUnitarioProduto.Text) = 0 Then
                vMsg.Append("Informe o valor unitário do produto")
                vMsg.Append(Chr(13))
            End If
        End If
        If Not (IsNumeric(txtCodigo.Text)) Then
            vMsg.Append("Informe o código da operação")
            vMsg.Append(Chr(13))
        End If

        'verifica se o desconto é maior que o valor unitário;
        If (IsNumeric(mskDescontoProduto.Text) And (IsNumeric(mskUnitarioProduto.Text))) Then
            ' The discount is a currency amount per unit, so it must stay below a non-zero unit
            ' price.
            If (CDbl(mskDescontoProduto.Text) >= CDbl(mskUnitarioProduto.Text) And ((CDbl(mskUnitarioProduto.Text) <> 0))) Then
                vMsg.Append("O valor unitário não pode ser menor ou igual ao valor do desconto")
                vMsg.Append(Chr(13))
            End If

            'Verifica se o desconto dado ao produto é maior que o permitido
            Dim obj As New clnprodutos
            obj.buscaProduto("codproduto", "=", lblCodigoProduto.Text)
            ' The product's limit is enforced only when exactly one product matches and its
            ' maximum discount is not null.
            If obj.NumRegistros = 1 Then
                If Not IsDBNull(obj.descontomaximo) Then
                    If CDec(mskDescontoProduto.Text) > obj.descontomaximo Then
                        vMsg.Append("O desconto dado ao produto é maior que o desconto permitido. R$ " &
                                                    FormatNumber(obj.descontomaximo, 2) & ".")
                        vMsg.Append(Chr(13))
                    End If
                End If
            End If
            obj = Nothing
        End If

        ' All problems are collected and shown together in one message.
        If vMsg.ToString <> "" Then
            MsgBox(vMsg.ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        Dim objOrcamentosItens As New clnOrcamentositens
        objOrcamentosItens.idorcamento = txtCodigo.Text
        objOrcamentosItens.item = lblItem.Text
        ' The "0" prefix turns an empty discount field into 0. Quantity and price were already
        ' checked as non-zero numbers.
        objOrcamentosItens.qtd = CDec("0" & mskQtdProduto.Text)
        objOrcamentosItens.desconto = CDec("0" & mskDescontoProduto.Text)
        objOrcamentosItens.unitario = CDec("0" & mskUnitarioProduto.Text)
        objOrcamentosItens.codund = CInt(lblCodUnd.Text)
        If IsNumeric(lblIdLote.Text) Then
            objOrcamentosItens.idlote = CInt(lblIdLote.Text)
        End If
        If Not IsNumeric(lblprecocusto.Text) Then
            ' Written with a comma decimal, matching what FormatNumber produces under the culture
            ' this form uses.
            lblprecocusto.Text = "0,00"
        End If
        objOrcamentosItens.precocusto = CDec(lblprecocusto.Text)
        If IsNumeric(lblidprodutovariacao.Text) Then
            objOrcamentosItens.idprodutovariacao = CInt(lblidprodutovariacao.Text)
        End If

        'Tenta executar a edição de um item da tabela
        Try
            objOrcamentosItens.Editar()
        Catch ex As Exception
            MsgBox("Ocorreu erro ao tentar editar o item: " & ex.Message)
            ' On failure the form is cleared and the grid is not reloaded.
            LimparForm(Me.GroupBox1)
            Exit Sub
        End Try
        AtualizaGridProdutos()
    End Sub

    ''' <summary>
    ''' Removes the selected item from the stored quote after confirmation, then drops the quote's
    ''' pre-sale rows and reloads the grid.
    ''' </summary>
    Private Sub btnRemoveProduto_Click(sender As Object, e As EventArgs) Handles btnRemoveProduto.Click
        Dim vMsg As New StringBuilder
        'Verifique se foi informado o produto e se o mesmo existe
        If lblCodigoProduto.Text.Trim = "" Then
            vMsg.Append("Informe pelo menos um produto antes de tentar remover")
            vMsg.Append(Chr(13))
        End If
        If Not (IsNumeric(txtCodigo.Text)) Then
            vMsg.Append("Informe o código da operação")
            vMsg.Append(Chr(13))
        End If

        If vMsg.ToString <> "" Then
            MsgBox(vMsg.ToString, vbInformation, Me.Text)
            Exit Sub
        End If

        'cria objeto item de orçamento
        Dim objOrcamentosItens As New clnOrcamentositens
        objOrcamentosItens.idorcamento = txtCodigo.Text
        objOrcamentosItens.item = lblItem.Text
        Dim resp As Integer = MsgBox("Deseja remover: " & Chr(13) _
                                     & lblCodigoProduto.Text.Trim & " " & lblDescricaoProduto.Text.Trim & " ?", MsgBoxStyle.YesNo + vbQuestion, "Atenção")

        'Tenta executar a exclusão de um item da tabela
        Try
            ' 6 is the Yes answer of MsgBox.
            If resp = 6 Then
                objOrcamentosItens.Excluir()
            End If
        Catch ex As Exception
            MsgBox("Ocorreu erro ao tentar remover o item: " & ex.Message)
            LimparForm(Me.GroupBox1)
            Exit Sub
        End Try

        'Se houver prevenda associada ao orçamento número informado
        'Então esta será removida
        Dim objPrevenda As New clnProdutosgrade
        objPrevenda.BuscarDisponivel("idorcamento", txtCodigo.Text)
        If resp = MsgBoxResult.Yes AndAlso objPrevenda.NumRegistros > 0 Then
            ' Removes the pre-sale rows of the whole quote, not only those of the removed item.
            objPrevenda.removeItemDeOrcamento("idorcamento", CInt(txtCodigo.Text))
        End If
        objPrevenda = Nothing
        AtualizaGridProdutos()
        LimpaItem()
    End Sub

    ''' <summary>
    ''' Validates the header, customer credit and financial state. It then saves the quote and
    ''' either prints it or goes on to close the sale.
    ''' </summary>
    Private Sub btnConfirmarOperacao_Click(sender As Object, e As EventArgs) Handles btnConfirmarOperacao.Click
        ' The permission check runs before any validation.
        If Not (PodeIncluir(Me.Name)) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If


        Dim vMsg As New StringBuilder
        If Not (IsNumeric(txtCodigo.Text)) Then
            vMsg.Append("Informe o código da operação")
            vMsg.Append(Chr(13))
        End If
        If Not (IsNumeric(lblCodCliente.Text)) Then
            vMsg.Append("Informe o cliente")
            vMsg.Append(Chr(13))
        Else
            If lblCodCliente.Text = "0" Then
                vMsg.Append("Informe o cliente")
                vMsg.Append(Chr(13))
            ElseIf lblCodCliente.Text = "" Then
                vMsg.Append("Informe o cliente")
                vMsg.Append(Chr(13))
            End If
        End If

        If Not (IsNumeric(lblCodCondicaoPg.Text)) Then
            vMsg.Append("Informe a condição de pagamento")
            vMsg.Append(Chr(13))
        End If
        If Not (IsNumeric(Mid(cboOperacao.Text, 1, 1))) Then
            vMsg.Append("Informe o tipo de operação")
            vMsg.Append(Chr(13))
        End If

        ' A validity date is required for every operation type except "2".
        If Not IsDate(mskValidade.Text) And Mid(cboOperacao.Text, 1, 1) <> "2" Then
            vMsg.Append("Informe a data de validade")
            vMsg.Append(Chr(13))
        End If

        'Verificando quantidade de teste realizados
        If qtdTesteAtingido() Then
            Exit Sub
        End If

        Dim vExisteMovimentoDoOrcamento As Boolean = False
        'Verifica se já há financeiro do orçamento,
        'Se tiver não pode editar o orçamento, 
        If IsNumeric(txtCodigo.Text) And cboOperacao.SelectedIndex = 1 Then
            Dim objMovimento As New clnCaixamovimento
            objMovimento.Buscar("idorcamento", txtCodigo.Text)
            ' Any cash-register movement, or any current-account entry of type "R", tied to this
            ' quote blocks confirming it again.
            vExisteMovimentoDoOrcamento = (objMovimento.NumRegistros >= 1)
            If Not (vExisteMovimentoDoOrcamento) Then
                'Verificando se há movimento em contas correntes
                Dim objContaCorrente As New clnContacorrente
                objContaCorrente.Buscar("idorcamento", txtCodigo.Text, "R")
                vExisteMovimentoDoOrcamento = (objContaCorrente.NumRegistros >= 1)
            End If
        End If
        If vExisteMovimentoDoOrcamento = True Then
            vMsg.Append("Já houve lançamento no financeiro com Orçamento nº " & txtCodigo.Text & ". Alteração não permitida!")
            vMsg.Append(Chr(13))
        End If

        'Cliente
        'Segue a verificação de
        'limite e saldo para clientes (Caso a venda seja à prazo)
        If Mid(cboOperacao.Text, 1, 1) = "2" And
                                IsNumeric(lblCodCliente.Text) And
                                IsNumeric(lblCodCondicaoPg.Text) Then
            'Se o código do prazo não estiver definido então faça 0
            If Not (IsNumeric(mskPrazoPgDias.Text)) Then
                ' Writes back to the field, so later reads of the term see "0".
                mskPrazoPgDias.Text = "0"
            End If
            'Cliente consumidor não pode comprar à prazo
            'A não ser que haja permissão definida
            If vpermitirvendaaprazoconsumidor = False And
               (CInt(lblCodCliente.Text) = vCodClienteConsumidor And
                CInt(mskPrazoPgDias.Text) > 0) Then
                vMsg.Append("Para essa condição de pagamento é necessário que o cliente seja cadastrado" &
                            Chr(13) & "Informe os dados do comprador!!")
                vMsg.Append(Chr(13))
                ' Skips the credit checks, since the sale is already rejected. The message is
                ' still shown below.
                GoTo fim1
            End If

            Dim vPrazo As Integer = 0
            If IsNumeric(mskPrazoPgDias.Text) Then
                vPrazo = CInt(mskPrazoPgDias.Text)
            End If
            'Para clientes cujo prazo de pagamento é maior que zero
            'Deve verificar se o limite disponível.
            'Se o limite não estiver disponível então foi atingido
            'Caso o valor da fatura maior que o saldo, 
            'então emitir aviso para deixar para o dia seguinte
            If Not (CInt(lblCodCondicaoPg.Text) = vCodCondicaoPgtoAVista) Then
                If vPrazo > 0 Then
                    Dim saldo As Decimal = SaldoCliente(lblCodCliente.Text)
                    'Caso não haja mais limite
                    If saldo <= 0 And (Not CInt(lblCodCliente.Text) = vCodClienteConsumidor) Then
                        vMsg.Append("O limite de crédito do cliente foi atingido" & Chr(13) _
                                    & "Solicite a revisão do limite de crédito do cliente!!")
                        vMsg.Append(Chr(13))
                    Else 'Se há limite disponível
                        ' For example, a balance of 500,00 against a total of 620,00 is rejected
                        ' as insufficient.
                        If CDec(lblValorTotalPg.Text) > CDec(saldo) Then
                            vMsg.Append("O saldo do cliente é insuficiente: R$ " & FormatNumber(saldo, 2) & Chr(13) _
                                        & "Solicite a revisão do limite de crédito do cliente!!")
                            vMsg.Append(Chr(13))
                        End If
                    End If
                End If
            End If
        End If
fim1:

        If vMsg.ToString <> "" Then
            MsgBox(vMsg.ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        'Se necessário solicitar senha do vendedor
        If vSolicitarSenhaVendedor And cboOperacao.SelectedIndex = 1 Then
            ' Reset first, so that only the password dialog can allow the operation to continue by
            ' setting it back to True.
            vVendedorLogado = False
            ' Uses the shared default instance of the dialog. Its Tag carries this form's name.
            With frmSolicitaSenha
                .Owner = Me
                .Tag = Me.Name
                .ShowDialog()
                If Not vVendedorLogado Then
                    Exit Sub
                End If
            End With
        End If

        Dim objOrcamento As New clnOrcamentos

        ' Removes the blanks the mask leaves behind, so the numeric check below sees only the
        ' digits.
        mskPrazoPgDias.Text = mskPrazoPgDias.Text.Replace(" ", "")

        objOrcamento.idorcamento = txtCodigo.Text
        objOrcamento.tipooperacao = Mid(cboOperacao.Text, 1, 1)
        objOrcamento.codcondicaopg = lblCodCondicaoPg.Text
        If Not (IsNumeric(mskPrazoPgDias.Text)) Then
            mskPrazoPgDias.Text = "0"
        End If
        If Not IsNumeric(lblValorTotalPg.Text) Then
            lblValorTotalPg.Text = "0"
        End If
        If Not IsNumeric(mskDescontoPg.Text) Then
            mskDescontoPg.Text = "0"
        End If
        If Not IsNumeric(mskAcrescimoPg.Text) Then
            mskAcrescimoPg.Text = "0"
        End If
        objOrcamento.prazopgdias = CInt(mskPrazoPgDias.Text)
        objOrcamento.valortotal = CDec(lblValorTotalPg.Text)
        If IsDate(mskValidade.Text) Then
            objOrcamento.validade = CDate(mskValidade.Text)
        End If
        objOrcamento.desconto = CDec(mskDescontoPg.Text)
        objOrcamento.acrescimo = CDec(mskAcrescimoPg.Text)
        objOrcamento.codcliente = CInt(lblCodCliente.Text)
        objOrcamento.codvendedor = CInt(lblIdVendedor.Text)
        objOrcamento.autenticacao = lblHash.Text
        objOrcamento.observacoes = txtobservacoes.Text
        ' The date and time are reset to now on every confirmation, replacing the values stored
        ' before.
        objOrcamento.dataorcamento = Date.Today
        ' Keeps hours and minutes only. For example, "14:07:33.1234567" becomes "14:07".
        objOrcamento.horarioorcamento = Mid(DateTime.Now.TimeOfDay.ToString, 1, 5)

        'Tentar atualizar o orçamento atual
        Try
            ' The quote is saved here, before the cash-register and payment-form checks below. If
            ' either of those checks fails, the edited quote stays saved but the sale is not
            ' closed.
            objOrcamento.Editar()
            If cboOperacao.SelectedIndex <> 1 Then
                'Imprime apenas quando não faturar
                Call btnImprimir_Click(sender, e)
                MsgBox("Operação realizada com sucesso", MsgBoxStyle.Information, Me.Text)
                txtCodigo.Text = ""
                txtCodigo.Enabled = True
                LimpaFormSaidaEstoque()
                txtCodigo.Focus()
            Else 'Se for faturar
                If Not (IsNumeric(mskPrazoPgDias.Text)) Then
                    mskPrazoPgDias.Text = "0"
                End If
                ' An open cash register is required only for zero-day sales.
                If CInt(mskPrazoPgDias.Text) = 0 Then
                    'Verificando se o caixa está aberto para poder gerar uma venda à vista
                    Dim Caixa As New clnCaixaAbertura
                    vCaixaAberto = Caixa.CaixaAberto(Date.Today.ToString)
                    If vCaixaAberto = False Then
                        MsgBox("O caixa não está aberto. Não será possível realizar Vendas" & Chr(13) &
                               "Solicite a abertura do Caixa ao responsável",
                               MsgBoxStyle.Information, "Caixa Diário")
                        'Se o caixa não estiver aberto NÃO Confirma a Venda à vista
                        Exit Sub
                    End If
                End If
                'Verificando se há forma de pagamento associada à condição de pagamento
                Dim objFormas = New clnFormapgtoitens
                objFormas.Buscar("codcondicoespgto", lblCodCondicaoPg.Text)
                If objFormas.NumRegistros = 0 Then
                    MsgBox("A condição de pagamento escolhida não possui formas de pagamento cadastradas" & Chr(13) &
                           "Não será possível realizar Vendas" & Chr(13) &
                           "Solicite ao administrador do sistema que as cadastre.",
                           MsgBoxStyle.Critical + MsgBoxStyle.OkOnly,
                           "Verifica formas efetivas de pagamento (Dinheiro, cheque, cartão, etc.")
                    Exit Sub
                End If

                'Se não tem impressora fiscal
                If vECF = "" Then
                    'Não Imprimir aqui, Imprimirá na tela de fechamento
                    frmFechaVenda.lblValorTotalOperacao.Text = lblValorTotalOperacao.Text
                    frmFechaVenda.lbltipo.Text = "V"
                    'O Tag recebe o valor do orçamento para trabalhar na tela de fechamento
                    frmFechaVenda.Tag = txtCodigo.Text 'Transfere o código do orçamento efetuado para tela fechamento
                    frmFechaVenda.ShowDialog()
                Else 'Quando tem ECF
                    MsgBox("Operação realizada. " & Chr(13) _
                           & "Solicite ao cliente que se dirija ao caixa para pagamento",
                           MsgBoxStyle.Information, Me.Text)
                End If
                ' Runs after both the fiscal-printer path and the closing-screen path.
                btnCancelar_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox("Ocorreu erro ao tentar editar o orçamento: " & ex.Message)
            LimparForm(Me.GroupBox1)
            txtCodigo.Enabled = True
            LimpaFormSaidaEstoque()
            txtCodigo.Focus()
        End Try
    End Sub

    Private Sub lblCodCondicaoPg_Click(sender As Object, e As EventArgs) Handles lblCodCondicaoPg.Click
    End Sub

    ''' <summary>
    ''' Any change of payment condition first zeroes every discount, surcharge, term and total
    ''' field. Only then does it reload values from the chosen condition and recalculate.
    ''' </summary>
    Private Sub lblCodCondicaoPg_TextChanged(sender As Object, e As EventArgs) Handles lblCodCondicaoPg.TextChanged
        'Se mudou a condição de pagamento
        'Tem que limpar o percentual de desconto para opagamento
        mskPercDescontoPg.Text = "0,00"
        'Tem que limpar o percentual de acréscimo para opagamento
        mskPercAcrescimoPg.Text = "0,00"
        'Zerar prazo em dias
        mskPrazoPgDias.Text = "0"
        lblqtdparcelas.Text = "1"
        'Zerar data máxima de pagamento
        lblPrazoMaximoPg.Text = ""
        'Zerar exibição do valor total da operação
        lblValorTotalPg.Text = "0,00"
        'Zerar percentual de desconto
        mskPercDescontoPg.Text = "0,00"
        'Zerar percentual de acréscimo
        mskPercAcrescimoPg.Text = "0,00"
        'Zerar valor do acréscimo (em moeda)
        mskAcrescimoPg.Text = "0,00"
        'Zerar valor do desconto para pagamento (em moeda)
        mskDescontoPg.Text = "0,00"

        'Se o código da condição de pagamento ou da operação não estiver preenchido não continuar
        If Not (IsNumeric(lblCodCondicaoPg.Text.Trim)) Or Not (IsNumeric(txtCodigo.Text)) Then
            ' Without a condition code and a quote number, the fields stay zeroed.
            Exit Sub
        End If
        ' Code "0" means no condition is chosen, so nothing is loaded.
        If lblCodCondicaoPg.Text.Trim = "0" Then
            Exit Sub
        End If
        'Buscando dados da condição de pagamento selecionada na grid
        Dim objCond As New clnCondicoesPgto
        objCond.codcondicoespgto = lblCodCondicaoPg.Text
        objCond.Buscar("codcondicoespgto", lblCodCondicaoPg.Text)
        If objCond.NumRegistros > 0 Then
            cboCodCondicaoPagamento.Text = objCond.descricao
            mskPercDescontoPg.Text = objCond.descontopecas
            mskPercAcrescimoPg.Text = objCond.acrescimopecas
            mskPrazoPgDias.Text = objCond.prazomaximo
            lblqtdparcelas.Text = objCond.qtdparcelas
            If mskPrazoPgDias.Text.Trim = "" Then
                mskPrazoPgDias.Text = "0"
            End If
            Dim vPrazo As Integer = CInt(mskPrazoPgDias.Text)
            ' For example, a maximum term of 30 days shows today's date plus 30.
            lblPrazoMaximoPg.Text = Date.Today.AddDays(vPrazo)
            Dim vMinimo As Decimal = objCond.valorminimo 'Valor mínimo para essa condição de pagamento
            If Not (IsNumeric(lblValorTotalOperacao.Text)) Then
                lblValorTotalOperacao.Text = "0,00"
            End If
            Dim vValorTotal As Decimal = CDec(lblValorTotalOperacao.Text) 'Valor orçado na operação
            'Verificando se o valor total é menor que o mínimo
            'Se for menor então avisar ao usuário que a condição deverá ser alterada
            If vValorTotal < vMinimo And vValorTotal > 0 Then
                MsgBox("O valor mínimo para esta condição de pagamento é de R$ " & FormatNumber(vMinimo, 2), MsgBoxStyle.Information, Me.Text)
                ' Clearing the code fires this handler again. That second pass resets every
                ' payment field and leaves at the non-numeric check, so the totals end up zeroed.
                lblCodCondicaoPg.Text = ""
                cboCodCondicaoPagamento.Text = ""
                Exit Sub
            Else
                cboCodCondicaoPagamento.SelectedItem = objCond.descricao
            End If
        End If
        'Atualizando valores, pois foi alterada a condição de pagamento
        CalculaValorTotal()
    End Sub

    ''' <summary>
    ''' Total to pay equals the quote total plus surcharge minus discount. The surcharge and
    ''' discount fields are updated only when they are above zero.
    ''' </summary>
    Sub CalculaValorTotal()
        If lblValorTotalOperacao.Text = "" Then lblValorTotalOperacao.Text = "0"
        If mskPercDescontoPg.Text = "" Then
            mskPercDescontoPg.Text = "0"
        End If
        If mskPercAcrescimoPg.Text = "" Then
            mskPercAcrescimoPg.Text = "0"
        End If

        'Carregando valores para efetuar a multiplicação
        Dim vTotal As Decimal = CDec(lblValorTotalOperacao.Text) 'Orçamento puro
        Dim vPercentualDesc As Decimal = CDec(mskPercDescontoPg.Text) 'Desconto percentual
        Dim vPercentualAcre As Decimal = CDec(mskPercAcrescimoPg.Text) 'Acréscimo percentual
        ' For example, a total of 1.000,00 with 5% discount and 0% surcharge gives a discount of
        ' 50,00, and the total to pay becomes 950,00.
        Dim vValorDesconto As Decimal = (vTotal * (vPercentualDesc / 100)) 'Valor do desconto por condição de pagamento
        Dim vValorAcrescimo As Decimal = (vTotal * (vPercentualAcre / 100)) 'Valor do acréscimo por condição de pagamento
        ' When both percentages give zero, the currency discount and surcharge already stored on
        ' the quote are used instead. The same happens when the quote total is zero.
        If vValorAcrescimo = 0 And vValorDesconto = 0 Then
            If IsNumeric(txtCodigo.Text) Then
                Dim objOrcamento As New clnOrcamentos
                objOrcamento.Buscar("idorcamento", txtCodigo.Text)
                If objOrcamento.NumRegistros > 0 Then
                    vValorDesconto = objOrcamento.desconto
                    vValorAcrescimo = objOrcamento.acrescimo
                End If
                objOrcamento = Nothing
            End If
        End If
        'Acertando o total a soma caso seja acréscimo; ou subtrair do desconto
        vTotal = vTotal + vValorAcrescimo - vValorDesconto
        'Atribuindo valor total com ajustes à tela
        lblValorTotalPg.Text = FormatNumber(vTotal, 2)
        'Se houver acréscimo
        If vValorAcrescimo > 0 Then
            'Se houver exibir campo de acréscimo
            mskAcrescimoPg.Text = FormatNumber(vValorAcrescimo, 2)
        End If
        'Se houver desconto
        If vValorDesconto > 0 Then
            'Exibir valor do desconto
            mskDescontoPg.Text = FormatNumber(vValorDesconto, 2)
        End If
    End Sub
End Class
