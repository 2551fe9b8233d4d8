' Handles the item, customer, confirmation and shortcut-key actions of the point-of-sale form. The
' operation being built is identified by the number in txtCodigo. Removing, changing, confirming
' and printing all require that number to be numeric before they touch clnOrcamentositens,
' clnOrcamentos or the print form. Item values come from the label and masked-text controls filled
' by the product search. Validating handlers collect every problem in a StringBuilder, show them
' together in one box, and stop if there is any. Confirming saves the operation header and then
' either prints it, or for a sale checks the cash register and payment forms and opens
' frmFechaVenda before clearing the form.
Partial Public Class frmPDV
    Inherits System.Windows.Forms.Form

    Private Sub cmdPesquisaProduto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPesquisaProduto.Click
        'chama consulta a produtos
        Dim vform As Form
        ' Every form owned by this one is closed first, so only one search window is open at a
        ' time.
        For Each vform In Me.OwnedForms
            vform.Close()
        Next
        Dim vPesquisa As String
        Try
            vPesquisa = txtPesquisaProduto.Text
            Dim i As Integer = 1
            ' InStr is 1-based and returns 0 when there is no asterisk. For "3*arroz" it returns
            ' 2, the next line moves to 3, and Mid yields "arroz". Without an asterisk the whole
            ' trimmed text is used, capped at 100 characters.
            i = InStr(txtPesquisaProduto.Text.Trim, "*")
            If i > 0 Then
                i = i + 1
            Else
                i = 1
            End If
            Dim vcont As String = Mid(txtPesquisaProduto.Text.Trim, i, 100)
            If vcont Is Nothing Then
                vcont = ""
            End If
            If vcont Is Nothing Then
                vcont = ""
            End If
            vPesquisa = vcont

            ' With no numeric operation code (and not the "<AUT>" marker, compared
            ' case-insensitively), a new operation is started first, so the chosen product has an
            ' operation to go into.
            If Not IsNumeric(txtCodigo.Text) And Not txtCodigo.Text.ToUpper = "<AUT>" Then
                cmdNovo_Click(sender, e)
            End If
            ' frmConsultaProdutos is the default instance. A form that is already visible cannot
            ' be shown modally, so it is closed before ShowDialog.
            If frmConsultaProdutos.Visible Then
                frmConsultaProdutos.Close()
            End If
            frmConsultaProdutos.Owner = Me
            ' The search text reaches the consultation form through Tag.
            frmConsultaProdutos.Tag = vPesquisa
            frmConsultaProdutos.ShowDialog()
            If IsNumeric(txtCodigo.Text) Then
                cmdAdicionaProduto.Enabled = True
            End If
        Catch ex As Exception
            ' Any failure leaves silently, which also skips moving the focus below.
            Exit Sub
        End Try
        txtPesquisaProduto.Focus()
        mskQtdProduto.Focus()
    End Sub

    Private Sub cmdRemoveProduto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveProduto.Click
        'função pra remover produto
        'monta mensagem de erro
        Dim vMsg As New System.Text.StringBuilder
        ' Both checks run before any message appears, so the user sees all missing data at once. A
        ' non-empty builder blocks the removal.
        If lblCodigoProduto.Text.Trim = "" Then
            vMsg.Append("Informe pelo menos um produto antes de tentar remover")
            vMsg.Append(vbCr)
        End If
        If Not IsNumeric(txtCodigo.Text) Then
            vMsg.Append("Informe o código da operação")
            vMsg.Append(vbCr)
        End If
        If Not vMsg.ToString = "" Then
            MsgBox(vMsg.ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        'prossegue com a remoção
        Dim vOrcamentositens As New clnOrcamentositens
        ' The item to delete is keyed by the operation code and the item number shown in lblItem.
        vOrcamentositens.idorcamento = txtCodigo.Text
        vOrcamentositens.item = lblItem.Text
        Dim vresposta As Integer
        vresposta = MsgBox("Deseja remover: " & vbCr & lblCodigoProduto.Text.Trim & " " & lblDescricaoProduto.Text.Trim & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção")
        Try
            ' 6 is the value of MsgBoxResult.Yes, so Excluir runs only when the user confirms.
            If vresposta = 6 Then
                vOrcamentositens.Excluir()
            End If
        Catch ex As Exception
            MsgBox("Ocorreu erro ao tentar remover o item: " & ex.Message)
            ' On failure apagaGB1 also clears txtCodigo, so the form no longer refers to the
            ' operation.
            apagaGB1()
            Exit Sub
        End Try

        Dim vGrade As New clnProdutosgrade
        ' Grade records are looked up for the whole operation. removeItemDeOrcamento is called
        ' only when the user answered Yes and at least one record came back.
        vGrade.BuscarDisponivel("idorcamento", txtCodigo.Text)
        If vresposta = MsgBoxResult.Yes AndAlso vGrade.NumRegistros > 0 Then
            vGrade.removeItemDeOrcamento("idorcamento", txtCodigo.Text)
        End If
        vGrade = Nothing

        ' The grid is reloaded from the saved items, then the item entry fields are cleared for
        ' the next product.
        AtualizaGridProdutos()
        LimpaItem()
    End Sub

    Private Sub cmdAlteraProduto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlteraProduto.Click
        'função pra alterar produto
        'monta mensagem de erro
        Dim vMsg As New System.Text.StringBuilder
        If lblCodigoProduto.Text.Trim = "" Then
            vMsg.Append("Informe pelo menos um produto antes de adicionar")
            vMsg.Append(vbCr)
        End If
        If Not IsNumeric(mskQtdProduto.Text) Then
            vMsg.Append("Informe a quantidade do produto")
            vMsg.Append(vbCr)
        Else
            ' The masked text is converted to a number for this comparison, so "0,00" counts as
            ' zero and adds the quantity error.
            If mskQtdProduto.Text = 0 Then
                vMsg.Append("Informe a quantidade do produto")
                vMsg.Append(vbCr)
            End If
        End If

        If Not IsNumeric(mskUnitarioProduto.Text) Then
            vMsg.Append("Informe o valor unitário do produto")
            vMsg.Append(vbCr)
        Else
            If mskUnitarioProduto.Text = 0 Then
                vMsg.Append("Informe o valor unitário do produto")
                vMsg.Append(vbCr)
            End If
        End If

        If Not IsNumeric(txtCodigo.Text) Then
            vMsg.Append("Informe o código da operação")
            vMsg.Append(vbCr)
        End If

        ' This check applies only when the unit price is zero. The next block covers non-zero
        ' prices, so a discount equal to or above the price is rejected in both cases.
        If IsNumeric(mskDescontoProduto.Text) AndAlso IsNumeric(mskUnitarioProduto.Text) AndAlso CDbl(mskUnitarioProduto.Text) = 0 Then
            If CDbl(mskDescontoProduto.Text) >= CDbl(mskUnitarioProduto.Text) Then
                vMsg.Append("O valor unitário não pode ser menor ou igual ao valor do desconto")
                vMsg.Append(vbCr)
            End If
        End If
        If IsNumeric(mskDescontoProduto.Text) And IsNumeric(mskUnitarioProduto.Text) Then
            If CDbl(mskDescontoProduto.Text) >= CDbl(mskUnitarioProduto.Text) And mskUnitarioProduto.Text <> 0 Then
                vMsg.Append("O valor unitário não pode ser menor ou igual ao valor do desconto")
                vMsg.Append(vbCr)
            End If
            'valida se a autorização máxima de desconto nos produtos não foi atingida
            Dim vProduto As New clnprodutos
            ' The discount ceiling is checked only when exactly one product matches the code and
            ' its descontomaximo is not DBNull. The limit in the message is formatted with two
            ' decimals.
            vProduto.buscaProduto("codproduto", "=", lblCodigoProduto.Text)
            If vProduto.NumRegistros = 1 Then
                If Not IsDBNull(vProduto.descontomaximo) Then
                    If mskDescontoProduto.Text > vProduto.descontomaximo Then
                        vMsg.Append("O desconto dado ao produto é maior que o desconto permitido. R$ " & FormatNumber(vProduto.descontomaximo, 2) & ".")
                        vMsg.Append(vbCr)
                    End If
                End If
            End If
            vProduto = Nothing
        End If


        If Not vMsg.ToString = "" Then
            MsgBox(vMsg.ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        'prossegue com a alteração
        Dim vOrcamentositens As New clnOrcamentositens
        vOrcamentositens.idorcamento = txtCodigo.Text
        vOrcamentositens.item = lblItem.Text
        ' Prefixing "0" turns an empty field into "0", while "5" becomes "05" and keeps its value.
        vOrcamentositens.qtd = "0" & mskQtdProduto.Text
        vOrcamentositens.desconto = "0" & mskDescontoProduto.Text
        vOrcamentositens.unitario = "0" & mskUnitarioProduto.Text
        vOrcamentositens.codund = lblCodUnd.Text
        ' Lot and variation are set only when their labels hold numbers, so items without them
        ' leave those fields untouched.
        If IsNumeric(lblIdLote.Text) Then vOrcamentositens.idlote = lblIdLote.Text
        ' A missing cost price is written back to the label as "0,00" before it is copied, so the
        ' saved value and the screen match.
        If Not IsNumeric(lblprecocusto.Text) Then lblprecocusto.Text = "0,00"
        vOrcamentositens.precocusto = lblprecocusto.Text

        If IsNumeric(lblidprodutovariacao.Text) Then vOrcamentositens.idprodutovariacao = lblidprodutovariacao.Text

        Try
            ' Editar saves the changed item. On error the entry fields and operation code are
            ' cleared and the grid is not refreshed.
            vOrcamentositens.Editar()
        Catch ex As Exception
            MsgBox("Ocorreu erro ao tentar editar o item: " & ex.Message)
            apagaGB1()
            Exit Sub
        End Try
        AtualizaGridProdutos()

        LimpaItem()
    End Sub

    Private Sub cmdPesCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPesCliente.Click
        'chama consulta a pessoas
        'se não tiver digitado o item pesquisado ou tiver digitado outra informação que não o cnpj ou nome
        Dim vform As Form
        For Each vform In Me.OwnedForms
            vform.Close()
        Next

        ' The typed text is passed as the search term only when it is not blank.
        If txtPesqCliente.Text.Trim <> "" Then
            frmConsultaPessoas.Tag = txtPesqCliente.Text.Trim
        End If
        frmConsultaPessoas.Owner = Me
        ' lblTabela tells the shared people-search form to look in the customer table.
        frmConsultaPessoas.lblTabela.Text = "TBCLIENTES"
        Try
            frmConsultaPessoas.ShowDialog()
        Catch ex As Exception
            Exit Sub
        End Try
        ' If the search left no customer code, or "0", the default consumer code is used instead.
        If lblCodCliente.Text = "" Or lblCodCliente.Text = "0" Then
            lblCodCliente.Text = vCodClienteConsumidor
        End If
    End Sub

    Private Sub cmdConfirmarOperacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfirmarOperacao.Click
        'confirma operação
        If Not PodeIncluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        Dim vClienteConsumidorFinal As Boolean = False

        'monta mensagem de erro
        Dim vMsg As New System.Text.StringBuilder
        ' The second entry of the operation list is selected before any check, so the type read
        ' from the first character of cboOperacao.Text below comes from that entry.
        cboOperacao.SelectedIndex = 1
        ' Without a numeric operation code the handler stops at once with its own message, not the
        ' accumulated list.
        If Not IsNumeric(txtCodigo.Text) Then
            MsgBox("Inicie uma venda antes de tentar concluir" & vbCr & "Insira pelo menos um item na venda", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        ' A non-numeric code or "0" both count as no customer.
        If Not IsNumeric(lblCodCliente.Text) Then
            vMsg.Append("Informe o cliente")
            vMsg.Append(vbCr)
        Else
            If lblCodCliente.Text = "0" Then
                vMsg.Append("Informe o cliente")
                vMsg.Append(vbCr)
            ElseIf lblCodCliente.Text = "" Then
                vMsg.Append("Informe o cliente")
                vMsg.Append(vbCr)
            End If
        End If

        'verifica se o caixa tá aberto
        If Not checacaixa(vDataOrcamento) Then
            'se não tiver aberto
            'avisa q não
            vMsg.Append("O caixa de " & vDataOrcamento & " não está aberto")
            ' checacaixa already shows its own box when the register is closed. This line also
            ' adds the same text to the combined list.
            vMsg.Append(vbCr)
        End If

        'verifica condição de pagamento
        If Not IsNumeric(lblCodCondicaoPg.Text) Then
            vMsg.Append("Informe a condição de pagamento")
            vMsg.Append(vbCr)
        End If

        'se não tiver tipo padrão para venda, é obrigatório escolher uma operação válida!
        If Not IsNumeric(Mid(cboOperacao.Text, 1, 1)) Then
            vMsg.Append("Informe o tipo de operação")
            vMsg.Append(vbCr)
        End If
        'testa validade
        If Not IsDate(mskValidade.Text) And Mid(cboOperacao.Text, 1, 1) <> "2" Then
            vMsg.Append("Informe a data de validade")
            vMsg.Append(vbCr)
        End If
        ''verifica se onfigurado o venda a prazo para clientes sem cadastro válido

        If Mid(cboOperacao.Text, 1, 1) = "2" And IsNumeric(lblCodCliente.Text) And IsNumeric(lblCodCondicaoPg.Text) Then
            'se não permitir vender a prazo pra clientes não cadastrados
            If vpermitirvendaaprazoconsumidor = False And
                (CInt(lblCodCliente.Text) = vCodClienteConsumidor AndAlso IsNumeric(mskPrazoPgDias.Text) AndAlso CInt(mskPrazoPgDias.Text) > 0) Then
                'avisa q não 
                vMsg.Append("Para essa condição de pagamento é necessário que o cliente seja cadastrado" & vbCr & "Informe os dados do comprador!!")
                vMsg.Append(vbCr)
                vClienteConsumidorFinal = True
            Else
                Dim vprazodias As Integer = 0
                If IsNumeric(mskPrazoPgDias.Text) Then
                    ' The masked text is converted to an integer. A non-numeric value leaves the
                    ' term at 0, which skips the credit check.
                    vprazodias = mskPrazoPgDias.Text
                End If
                If CInt(lblCodCondicaoPg.Text) <> vCodCondicaoPgtoAVista Then
                    If vprazodias > 0 Then
                        ' The balance check runs only for terms above zero on a condition other
                        ' than cash. With a balance of 150 and a total of 200, the total is
                        ' higher, so the message reports "150,00".
                        Dim vSaldoCliente As Decimal = SaldoCliente(lblCodCliente.Text)
                        If vSaldoCliente <= 0 Then
                            'avisa q não 
                            vMsg.Append("O limite de crédito do cliente foi atingido" & vbCr & "Solicite a revisão do limite de crédito do cliente!!")
                            vMsg.Append(vbCr)
                        Else
                            If CDec(lblValorTotalPg.Text) > vSaldoCliente Then
                                'avisa q não 
                                vMsg.Append("O saldo do cliente é insuficiente: R$ " & FormatNumber(vSaldoCliente, 2) & vbCr & "Solicite a revisão do limite de crédito do cliente!!")
                                vMsg.Append(vbCr)
                            End If
                        End If
                    End If
                End If
            End If
        End If

        If vMsg.ToString <> "" Then
            MsgBox(vMsg.ToString, MsgBoxStyle.Information, Me.Text)
            If vClienteConsumidorFinal Then
                ' After the errors are shown, a rejected consumer customer leads straight into the
                ' customer search so the buyer can be identified.
                cmdPesCliente_Click(sender, e)
            End If

            Exit Sub
        End If

        ' Spaces left by the input mask are removed, so the "0" prefix below produces a clean
        ' number.
        mskPrazoPgDias.Text = mskPrazoPgDias.Text.Replace(" ", "")

        Dim vOrcamentos As New clnOrcamentos
        vOrcamentos.idorcamento = txtCodigo.Text
        vOrcamentos.tipooperacao = Mid(cboOperacao.Text, 1, 1)
        vOrcamentos.codcondicaopg = lblCodCondicaoPg.Text
        vOrcamentos.prazopgdias = "0" & mskPrazoPgDias.Text
        vOrcamentos.valortotal = "0" & lblValorTotalPg.Text
        If IsDate(mskValidade.Text) Then
            vOrcamentos.validade = mskValidade.Text
        End If
        vOrcamentos.desconto = "0" & mskDescontoPg.Text
        vOrcamentos.acrescimo = "0" & mskAcrescimoPg.Text
        vOrcamentos.codcliente = lblCodCliente.Text
        vOrcamentos.codvendedor = lblIdVendedor.Text
        vOrcamentos.autenticacao = lblHash.Text
        ' The operation is stamped with today's date. vDataOrcamento is also set to today, so
        ' later register checks use that date.
        vOrcamentos.dataorcamento = Date.Today()
        vDataOrcamento = Date.Today.ToString
        ' TimeOfDay.ToString starts with "hh:mm:ss", so the first five characters give hours and
        ' minutes, e.g. "14:07".
        vOrcamentos.horarioorcamento = Mid(Date.Now.TimeOfDay.ToString, 1, 5)
        'prossegue com a operação
        Try
            ' The header is saved before either path. A later early exit still leaves the saved
            ' header in place.
            vOrcamentos.Editar()
            'se for orçamento
            If cboOperacao.SelectedIndex <> 1 Then
                btnImprimir_Click(sender, e)
                MsgBox("Operação realizada com sucesso", MsgBoxStyle.Information, Me.Text)
                txtCodigo.Text = ""
                txtCodigo.Enabled = True
                LimpaFormSaidaEstoque()
                txtPesquisaProduto.Focus()
                funcaoAtiva("NOVA")
            Else
                'se for venda à vista

                'checa se o caixa está aberto
                Dim vClasseCaixaAbertura As New clnCaixaAbertura

                ' The register is checked again for today's date. If it is closed, the handler
                ' leaves without clearing the form.
                vCaixaAberto = vClasseCaixaAbertura.CaixaAberto(Date.Today.ToString)
                If Not vCaixaAberto Then
                    MsgBox("O caixa não está aberto. Não será possível realizar Vendas" & vbCr & "Solicite a abertura do Caixa ao responsável", MsgBoxStyle.Information, "Caixa Diário")
                    Exit Sub
                End If

                'checa se a Condição de Pagamento está vinculada a uma forma de pagamento 
                Dim vFormapgtoitens As New clnFormapgtoitens
                ' A sale needs at least one payment form linked to the chosen condition. Otherwise
                ' the handler stops here.
                vFormapgtoitens.Buscar("codcondicoespgto", lblCodCondicaoPg.Text)

                If vFormapgtoitens.NumRegistros = 0 Then
                    MsgBox("A condição de pagamento escolhida não possui formas de pagamento cadastradas" & vbCr & "Não será possível realizar Vendas" & vbCr & "Solicite ao administrador do sistema que as cadastre.", MsgBoxStyle.Critical, "Verifica formas efetivas de pagamento (Dinheiro, cheque, cartão, etc.")
                    Exit Sub
                End If

                'checa se no form de FechaVenda já foi introduzido algum desconto de pagamento!
                'se já foi, então confirma o total...

                If vECF = "" Then
                    frmFechaVenda.lblValorTotalOperacao.Text = lblValorTotalOperacao.Text
                    frmFechaVenda.lbltipo.Text = "VP"
                    ' The closing form receives the operation code through Tag and the total
                    ' through its label.
                    frmFechaVenda.Tag = txtCodigo.Text

                    frmFechaVenda.ShowDialog()

                    Dim voper As New clnOrcamentos
                    ' After the closing dialog, the operation is read back. Type 2 means the
                    ' closing went through, so the QR code is generated and the sale printed. Any
                    ' other type stops without clearing.
                    voper.Buscar("idorcamento", txtCodigo.Text)
                    If voper.NumRegistros = 1 Then
                        If voper.tipooperacao = 2 Then
                            'confirma o total...
                            ''redundante (TOTAL da tela frmFechaVenda já foi informado, devendo ser emitida a NOTA
                            GerarQRCode()
                            cmdImprimir_Click(sender, e)

                        Else
                            MsgBox("Operação não confirmada ", MsgBoxStyle.Exclamation, Me.Text)
                            Exit Sub
                        End If
                    End If

                Else
                    'ou se é com nota
                    MsgBox("Operação realizada. " & vbCr & "Solicite ao cliente que se dirija ao caixa para emissão do cupom", MsgBoxStyle.Information, Me.Text)
                End If

                ' The form is cleared and put back into the new-operation state only after the
                ' sale path finishes.
                LimparPDV()
                funcaoAtiva("NOVA")
            End If


            ' Hides the payment-condition group and shows the pictures again.
            habCondicaoPgto(False)

        Catch ex As Exception
            ' On error the form is cleared and returns to the waiting state, with the code field
            ' editable again.
            MsgBox("Ocorreu erro ao tentar editar o orçamento: " & ex.Message)
            apagaGB1()
            txtCodigo.Enabled = True
            LimpaFormSaidaEstoque()
            funcaoAtiva("ESPERA")
            txtPesquisaProduto.Focus()
            Exit Sub
        End Try

    End Sub

    Private Sub habCondicaoPgto(ByVal pAcao As Boolean)
        'habilita os campos relativos à condição de pagamento
        picFoto01.Visible = Not pAcao
        picLogo.Visible = Not pAcao
        gbCondicoesPgto.Visible = pAcao

    End Sub

    Private Function checacaixa(ByVal pData As String) As Boolean
        'checa se caixa aberto na data
        Dim vClnCaixaAbertura As New clnCaixaAbertura
        Dim Aberto As Boolean
        ' The date is passed as text to CaixaAberto. A closed register shows its own message
        ' before returning False.
        Aberto = vClnCaixaAbertura.CaixaAberto(pData)
        If Not Aberto Then
            MsgBox("O caixa de " & pData & " não está aberto", MsgBoxStyle.Information, Me.Text)
            Return False
        End If
        Return True
    End Function

    Private Sub apagaGB1()
        'apaga os controles de adição de produtos
        txtCodigo.Text = ""
        txtPesquisaProduto.Text = ""
        lblCodigoProduto.Text = ""
        lblDescricaoProduto.Text = ""
        ' Masked amounts reset to "0,00", which the validations treat as zero.
        mskQtdProduto.Text = "0,00"
        mskDescontoProduto.Text = "0,00"
        mskUnitarioProduto.Text = "0,00"
        lblEan.Text = ""
        lblund.Text = ""
        lblDescricaoDetalhada.Text = ""
        lblcodprodutograde.Text = ""
        lblidfoto.Text = ""
        lblValorTotalOperacao.Text = "0,00"
    End Sub

    Private Sub ModoEdicao(ByVal pHabilitar As Boolean)
        ' These five controls are enabled or disabled together to switch the form in or out of
        ' editing.
        cmdConfirmarOperacao.Enabled = pHabilitar
        gbCondicoesPgto.Enabled = pHabilitar
        GroupBox5.Enabled = pHabilitar
        cboOperacao.Enabled = pHabilitar
        cmdAdicionaProduto.Enabled = pHabilitar
    End Sub

    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
        ' Printing needs a numeric operation code, which is handed to frmImprimeVenda through Tag.
        If Not IsNumeric(txtCodigo.Text.Trim) Then
            Exit Sub
        End If

        frmImprimeVenda.Owner = Me
        frmImprimeVenda.Tag = txtCodigo.Text
        frmImprimeVenda.ShowDialog()

    End Sub


    Private Sub picLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picLogo.Click

    End Sub

    Private Sub lblValorTotalPg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblValorTotalPg.Click

    End Sub

    Private Sub frmPDV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Each function key calls the matching click handler, guarded by an Enabled flag. The item
        ' keys F4 to F7 and F9 check cboOperacao rather than their own buttons, and F3 has no
        ' guard.
        Select Case e.KeyValue
            Case Keys.F2
                'novo
                If cmdNovo.Enabled = True Then
                    ' A fixed numeric value is written to txtCodigo before the new-operation
                    ' handler runs.
                    txtCodigo.Text = "99999"
                    cmdNovo_Click(sender, e)
                End If
            Case Keys.F3
                'operação
                cmdPesquisaOperacao_Click(sender, e)
            Case Keys.F4
                'produto
                If cboOperacao.Enabled = True Then
                    cmdPesquisaProduto_Click(sender, e)
                End If
            Case Keys.F5
                'adiciona
                If cboOperacao.Enabled = True Then
                    cmdAdicionaProduto_Click(sender, e)
                End If
            Case Keys.F6
                'remove
                If cboOperacao.Enabled = True Then
                    cmdRemoveProduto_Click(sender, e)
                End If
            Case Keys.F7
                'altera
                If cboOperacao.Enabled = True Then
                    cmdAlteraProduto_Click(sender, e)
                End If
            Case Keys.F8
                'pess
                If cmdPesCliente.Enabled = True Then
                    cmdPesCliente_Click(sender, e)
                End If
            Case Keys.F9
                'cond
                If cboOperacao.Enabled = True Then
                    BtnCondPgto_Click(sender, e)
                End If
            Case Keys.F10
                'concluir
                If cmdConfirmarOperacao.Enabled = True Then
                    cmdConfirmarOperacao_Click(sender, e)
                End If
            Case Keys.F11
                'Imprimir
                If cmdImprimir.Enabled = True Then
                    cmdImprimir_Click(sender, e)
                End If
            Case Keys.F12
                If Button7.Enabled = True Then
                    Button7_Click(sender, e)
                End If

        End Select
        ' Every key that reaches this handler is marked as handled, not only the function keys
        ' listed.
        e.Handled = True
    End Sub

End Class
