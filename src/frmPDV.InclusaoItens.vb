' Adds one product line to the open order (orçamento) on the point-of-sale form and manages that
' order's header record. The add-button handler first validates the typed quantity, price,
' discount and product status. If the form has no order code yet, it creates the header through
' IncluiOrcamento and reads back the new id using a generated validation code. Depending on the
' product type, it opens selection dialogs for unit items, lots, area or variations, writes the
' item (or the kit's components via incluirKit), and then rewrites the header totals. The other
' handler reloads an order chosen from the generic search screen.
Imports BarCode
Imports System.Text
Imports MileRo.modUtilitarios
Imports MileRo.modFuncoesSEFAZ

Partial Public Class frmPDV
    Inherits System.Windows.Forms.Form

#Region "Itens"

    ''' <summary>
    ''' Whole add-item flow. Cheap checks on the typed fields run before any database write. Header
    ''' creation comes next, then the product-dependent dialogs, a second round of checks, the item
    ''' insert, and finally the header update. Several labels (lblcodprodutograde, lblIdLote,
    ''' lblidprodutovariacao) are filled by the modal dialogs this method opens and are read back
    ''' after ShowDialog returns.
    ''' </summary>
    Private Sub cmdAdicionaProduto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdicionaProduto.Click
        ' When qtdTesteAtingido returns True, the handler stops before any validation, dialog or
        ' write.
        If qtdTesteAtingido() Then
            Exit Sub
        End If
        ' All validation messages are gathered here and shown in one box, separated by Chr(13).
        ' The same builder is reused for the second round of checks further down, which starts out
        ' empty because this round exits on any message.
        Dim sberro As New StringBuilder
        If lblCodigoProduto.Text.Trim = "" Then
            sberro.Append("Informe pelo menos um produto antes de adicionar")
            sberro.Append(Chr(13))
        End If
        If Not IsNumeric(mskQtdProduto.Text) Then
            sberro.Append("Informe a quantidade do produto")
            sberro.Append(Chr(13))
        Else
            ' A quantity that parses but equals zero is rejected with the same message as a
            ' non-numeric one.
            If CDbl(mskQtdProduto.Text) = 0 Then
                sberro.Append("Informe a quantidade do produto")
                sberro.Append(Chr(13))
            End If
        End If

        If Not IsNumeric(mskUnitarioProduto.Text) Then
            sberro.Append("Produto sem valor unitário informado")
            sberro.Append(Chr(13))
        Else
            If CDbl(mskUnitarioProduto.Text) = 0 Then
                sberro.Append("Produto sem valor unitário informado")
                sberro.Append(Chr(13))
            End If
        End If

        If mVenda = True Then
            sberro.Append("Essa venda já foi fechada. Caso necessite alterá-la, solicite o extorno ao responsável!")
            sberro.Append(Chr(13))
        End If

        ' Runs only when both fields parse. A zero unit price is skipped here because it was
        ' already reported above. Example: unit 10.00 with discount 10.00 is rejected, while
        ' discount 9.99 passes.
        If IsNumeric(mskDescontoProduto.Text) And IsNumeric(mskUnitarioProduto.Text) Then
            If (CDbl(mskDescontoProduto.Text) >= CDbl(mskUnitarioProduto.Text)) And CDbl(mskUnitarioProduto.Text) <> 0 Then
                sberro.Append("O valor unitário não pode ser menor ou igual ao valor do desconto")
                sberro.Append(Chr(13))
            End If
        End If
        'produo inativo
        If chkInativo.Checked Then
            sberro.Append("O Produto selecionado, não está ativo!" + Chr(13) +
                          "A informação sobre o status do produto, está na aba 'Descontos/Comissões/Status'")
            sberro.Append(Chr(13))
        End If
        ' Leaving here happens before any header or item is written, so a failed first item
        ' creates no order.
        If sberro.ToString <> "" Then
            MsgBox(sberro.ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        '***se a unidade não aceitar fracionamento zera a parte decimal da quantidade

        If Not aceitaFracionamento(lblCodUnd.Text) Then
            ' For units that don't allow fractions, the quantity is rounded to zero decimals, e.g.
            ' 2.6 becomes 3, before anything else reads it.
            mskQtdProduto.Text = FormatNumber(CStr(mskQtdProduto.Text), 0)
        End If

        'habilita a condição de pgto.....
        btnCondPgto.Enabled = True

        ' A non-numeric order code means no header exists yet, so one is created before the first
        ' item is written.
        If Not IsNumeric(txtCodigo.Text) Then
            ' The inclusion permission is checked only when a new header is about to be created.
            ' Adding items to an existing order skips it.
            If Not PodeIncluir(Me.Name) Then
                MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If
            Dim usuarios As New clnUsuario
            ' Looks up the vendor from lblIdVendedor, or from the logged-in user when the label
            ' isn't numeric. The combo and label are replaced only when exactly one user matches.
            usuarios.Buscar("codusuario", IIf(IsNumeric(lblIdVendedor.Text), lblIdVendedor.Text, varCodUsuario))
            If usuarios.NumRegistros = 1 Then
                cboVendedor.Text = usuarios.nome
                lblIdVendedor.Text = usuarios.codusuario
            End If
            usuarios = Nothing
            'impede que 2 pessoas gerem a mesma autenticacao
            'pega hora:minuto:segundo e concatena com usuario
            Dim vcodValidacao As String = GeraCodValidacao(Date.Today.ToString, Date.Now.TimeOfDay.ToString, cboVendedor.Text)

            'se nao incluiu orcamento nao tem codigo entao sai com msg
            If Not IncluiOrcamento(vcodValidacao) Then
                ' IncluiOrcamento has already shown its own message, so this exit is silent.
                Exit Sub
            End If

            ' The header was written with the validation code as its autenticacao value. Looking
            ' it up by that same code is how the generated order id is found and put into
            ' txtCodigo.
            Dim nOrcamento As New clnOrcamentos
            'No momento que inclue o cabeçalho do pedido, busca o codigo do orçamento e atualiza o campo codigo da tela
            txtCodigo.Text = nOrcamento.BuscarCod(vcodValidacao)

            ' "0" is what comes back when no header carries the validation code. The Sair button
            ' is re-enabled so the user can leave.
            If txtCodigo.Text = "0" Then
                MsgBox("houve erro na criação do orçamento. Tente novamente", MsgBoxStyle.Critical, Me.Text)
                cmdSair.Enabled = True
                Exit Sub
            End If
            ' The code is kept in lblHash because the header update at the end writes it back as
            ' autenticacao.
            lblHash.Text = vcodValidacao
            cboOperacao.Text = "1 - Orçamento"
            ' A new header starts as an "Orçamento" operation with the cash-payment condition.
            ' Both values are required by the header update below.
            lblCodCondicaoPg.Text = vCodCondicaoPgtoAVista
            'Grava log de inclusao 
            gravaLog(vUsuario, vOperador, Me.Name, Text, OpLogAcao.incluir, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tborcamentos")


            'habilita o botão confirmar operação
            cmdConfirmarOperacao.Enabled = True
        End If

        ' The product is reloaded from the database by code, so a product deleted after it was
        ' picked is caught here.
        Dim vProduto As New clnprodutos
        vProduto.codproduto = CInt(lblCodigoProduto.Text)
        vProduto.buscar()

        ' Everything else in the handler sits in the Else branch, so a missing product ends the
        ' operation after this message.
        If vProduto.NumRegistros = 0 Then
            MsgBox("Erro!!, O produto escolhido foi excluído antes de completar esta operação!", MsgBoxStyle.Critical, Me.Text)
            vProduto = Nothing
        Else

            ' Cleared before the grade dialog can fill it, so a grade id left over from an earlier
            ' item is never written or marked.
            lblcodprodutograde.Text = ""

            Dim vProdutoPerecivel As Boolean = vProduto.perecivel

            ' Products that control unit items, or have tipoproduto 1, go through the per-unit
            ' selection. Each call adds exactly one unit.
            If vProduto.controlaritensunitarios = True Or vProduto.tipoproduto = 1 Then
                '*** Aqui entra no caso de produto unitário
                'força a quantidade minimo = 1
                If CDbl(mskQtdProduto.Text) > 1 Then
                    MsgBox("Produto com itens unitários controlados. A quantidade será reduzida para 1" + Chr(13) +
                           "Cadastre mais itens até atingir a quantidade desejada, se for o caso", MsgBoxStyle.Exclamation, Me.Text)
                    ' Example: a typed quantity of 3 becomes 1. The user has to repeat the add to
                    ' sell more units.
                    mskQtdProduto.Text = "1"
                End If
                '***** Pesquisa se existe codigo de barras para o produto escolhido
                '***** Se existir recupera seu valor .....

                Dim produtosGrade As New clnProdutosgrade
                ' Only grade records reported as available count. With none, the sale of this
                ' product is refused.
                produtosGrade.BuscarDisponivel("codproduto", lblCodigoProduto.Text)
                If produtosGrade.NumRegistros = 0 Then
                    MsgBox("Erro!!, O produto escolhido não possui itens unitários/grade disponível em estoque!" + Chr(13) +
                           "Solicite ao responsável que corrija este problema no cadastro de produtos" + Chr(13) +
                           "Informando os itens unitários em estoque ou alterando esta característica do produto.", MsgBoxStyle.Critical, Me.Text)
                    vProduto = Nothing
                    produtosGrade = Nothing
                    Exit Sub
                Else
                    produtosGrade = Nothing
                    'aqui será feito o "loop" para adicionar os códigos, como 1 produtos por vez
                    'não precisa mais atualizar malha fina em estoque..
                    frmProdutosGradePesquisa.Owner = Me
                    ' Mode "0" opens the grade search for unit items. Mode "1" further down opens
                    ' it for variations.
                    frmProdutosGradePesquisa.lbltipo.Text = "0"
                    frmProdutosGradePesquisa.lblDescricaoProduto.Text = Me.lblDescricaoProduto.Text
                    frmProdutosGradePesquisa.lblcodproduto.Text = Me.lblCodigoProduto.Text
                    frmProdutosGradePesquisa.ShowDialog()
                    ' The dialog is expected to leave a numeric grade id in lblcodprodutograde.
                    ' Closing it without a choice aborts the item.
                    If IsNumeric(lblcodprodutograde.Text) = False Then
                        MsgBox("Não foi escolhido o produto!", MsgBoxStyle.Information, Me.Text)
                        vProduto = Nothing
                        Exit Sub
                    End If
                End If
            End If

            'limpa o identificador do lote
            lblIdLote.Text = ""
            ' A lot is demanded only when an active lot exists for the product. Without one, the
            ' perishable item is written with no lot id.
            If vProdutoPerecivel = True Then
                Dim vLote As New clnLotes
                vLote.BuscarAtivo("codproduto", Me.lblCodigoProduto.Text)
                If vLote.NumRegistros > 0 And vLote.ativo = True Then
                    frmConsultaLote.Owner = Me
                    frmConsultaLote.lblcodproduto.Text = Me.lblCodigoProduto.Text
                    frmConsultaLote.lblDescricaoProduto.Text = Me.lblDescricaoProduto.Text
                    frmConsultaLote.ShowDialog()
                    '*** Verifica se escolheu um código de lote válido ao vender produto perecível
                    If lblIdLote.Text = "" Then
                        MsgBox("Não foi escolhido o lote desse produto perecível!", MsgBoxStyle.Exclamation, Me.Text)
                        vLote = Nothing
                        Exit Sub
                    End If
                End If
                vLote = Nothing
            End If
            ' Must be reset before incluirKit, which sets it to True. Components are written only
            ' after the discount and stock checks further down have passed.
            vKitProdutos = False

            Dim vmaxdesconto As Decimal = 0
            Dim vencontrado As Boolean = False


            ' Second lookup, used only to read descontomaximo. When that field is DBNull,
            ' vencontrado stays False and the maximum-discount check is skipped.
            vProduto.buscaProduto("codproduto", "=", lblCodigoProduto.Text)
            If vProduto.NumRegistros = 1 Then
                If Not IsDBNull(vProduto.descontomaximo) Then
                    vmaxdesconto = vProduto.descontomaximo
                    vencontrado = True
                End If
            End If
            Dim uM2 As Boolean = unidadeDeArea(lblCodUnd.Text)
            'unidade de área
            If uM2 = True Then
                ' Owner is cleared and set again before the area dialog opens.
                frmArea.Owner = Nothing
                frmArea.Owner = Me
                frmArea.ShowDialog()
                'quantidade ja foi dada pelo retorno ponto x ponto
            End If

            ' The discount-versus-price rule is repeated here together with the product's maximum
            ' discount. Example: with a maximum of 5.00, a discount of 6.00 is rejected and 5.00
            ' passes.
            If IsNumeric(mskDescontoProduto.Text) And IsNumeric(mskUnitarioProduto.Text) Then
                If (CDbl(mskDescontoProduto.Text) >= CDbl(mskUnitarioProduto.Text)) And CDbl(mskUnitarioProduto.Text) <> 0 Then
                    sberro.Append("O valor unitário não pode ser menor ou igual ao valor do desconto")
                    sberro.Append(Chr(13))
                End If

                If vencontrado Then
                    If CDec(mskDescontoProduto.Text) > vmaxdesconto Then
                        sberro.Append("O desconto dado ao produto é maior que o desconto permitido. R$ " + FormatNumber(vmaxdesconto, 2) + ".")
                        sberro.Append(Chr(13))
                    End If
                End If
            End If
            Dim vQtdAtualEstoque As Decimal = 0

            ' Applies only when the blocking setting vbloqvendaestoquezero is on and the product
            ' controls stock. Example: stock 3 with quantity 5 gives -2 and the item is refused,
            ' while quantity 3 gives 0 and passes.
            If IsNumeric(mskQtdProduto.Text) And vbloqvendaestoquezero = True And vProduto.naocontrolarestoque = False Then 'se for 0 n bloqueia
                vQtdAtualEstoque = vProduto.qtdestoqueatual - CDec(mskQtdProduto.Text)
                If vQtdAtualEstoque < 0 Then
                    sberro.Append("Com a quantidade a ser vendida, o produto ficará com estoque abaixo de zero. Diminua a quantidade a vender!").Append(Environment.NewLine)
                End If
            End If
            ' On error nothing is written for this item. A header created above remains.
            If sberro.ToString <> "" Then
                ' Errors here come after header creation, so an order without this item can
                ' remain. The existing comment above says the same for the item; the user only
                ' sees this message.
                MsgBox(sberro.ToString, MsgBoxStyle.Exclamation, Me.Text)
            Else
                '' este trecho abaixo foi removido do laço "SE", pois ao identificar o código de barras com LEITOR, este passava direto, sem inserir os produtos do KIT
                If vProduto.tipoproduto = 2 And IsNumeric(lblCodigoProduto.Text) Then
                    Call incluirKit()
                End If
                '*** Resultado da pesquisa
                '*** Caso seja produto > 1 é necessário abrir a tela qtdcompra e correspondencia
                '*** Busca a correspondencia feita na tela abaixo, por exemplo: tamanho G cor amarela
                '*** o valor dessa correspondencia entra no preço unitário da venda....
                If vProduto.tipoproduto = 3 Then
                    '******* Aparece o  pequisa das variações
                    '*** Aqui entra no caso de produto composto que tenha estoque de variações pois paecem contadores "pq"
                    '*** os produtos compostos podem não ter necessariamente estoque de variações, como peça, bicicleta.
                    '*** Atualiza o estoque desse código das variações

                    Dim produtosVariacao As New clnProdutosvariacoes
                    ' Variation products (tipoproduto 3) must have at least one variation record,
                    ' or the item is refused.
                    produtosVariacao.Buscar("idproduto", lblCodigoProduto.Text)
                    If produtosVariacao.NumRegistros = 0 Then
                        MsgBox("Atenção!!, O produto escolhido não possui variações na grade disponível em estoque!" + Chr(13) +
                               "Solicite ao responsável que corrija este problema no cadastro de produtos" + Chr(13) +
                               "Informando a grade produtos ou alterando o tipo de controle de estoque do produto para Simples.", MsgBoxStyle.Exclamation, Me.Text)
                        vProduto = Nothing
                        produtosVariacao = Nothing
                        Exit Sub
                    Else
                        'se estiver lendo da variacao por causa do leitor (simulador de teclado) não necessita mais informar o identificador da variacao
                        If Not vEncontrouVariacaoPeloCodigoDeBarras Then 'se entrar aqui é pq ainda entendeu q não achou variação
                            frmProdutosGradePesquisa.Owner = Me
                            frmProdutosGradePesquisa.lbltipo.Text = "1"
                            frmProdutosGradePesquisa.lblDescricaoProduto.Text = Me.lblDescricaoProduto.Text
                            frmProdutosGradePesquisa.lblcodproduto.Text = Me.lblCodigoProduto.Text
                            frmProdutosGradePesquisa.ShowDialog()

                        End If

                        '*** Verifica se ele escolheu o código correto da variação
                        If IsNumeric(lblidprodutovariacao.Text) = False Then
                            ' Covers both a dialog closed without a choice and a barcode path that
                            ' left no id.
                            MsgBox("Não foi escolhido o produto!", MsgBoxStyle.Information, Me.Text)
                            produtosVariacao = Nothing
                            vProduto = Nothing
                            Exit Sub
                        End If

                        '*** No caso do cadastro do produto de variações, sobrepoem o valor unitário do item
                        produtosVariacao.Buscar("idprodutovariacao", lblidprodutovariacao.Text)
                        ' The chosen variation's own unit price and cost replace the values shown
                        ' for the base product, formatted to two decimals.
                        If produtosVariacao.NumRegistros = 1 Then
                            mskUnitarioProduto.Text = FormatNumber(produtosVariacao.valorunitarioitem, 2)
                            lblprecocusto.Text = FormatNumber(produtosVariacao.valorcustoitem, 2)
                        End If

                        ' Rechecked because the unit price may have just changed to the
                        ' variation's price. This check exits directly instead of adding to
                        ' sberro.
                        If IsNumeric(mskDescontoProduto.Text) And IsNumeric(mskUnitarioProduto.Text) Then
                            If (CDbl(mskDescontoProduto.Text) >= CDbl(mskUnitarioProduto.Text)) And CDbl(mskUnitarioProduto.Text) <> 0 Then
                                MsgBox("O valor unitário não pode ser menor ou igual ao valor do desconto", MsgBoxStyle.Exclamation, Me.Text)
                                produtosVariacao = Nothing
                                vProduto = Nothing
                                Exit Sub
                            End If
                        End If

                    End If
                    produtosVariacao = Nothing

                End If
                ' For kits with components, vKitProdutos is True here and nothing is written for
                ' the kit product itself. Example: a kit with no component rows leaves the flag
                ' False, so the kit is written as an ordinary line.
                vProduto = Nothing

                'este trecho do codigo foi movidio para acima devido ao processo com o lure/leitor fora da estanqueidade

                If vKitProdutos = False Then
                    '*** realiza a gravação
                    Dim nItens As New clnOrcamentositens
                    Dim nx As Integer = 0
                    nItens.idorcamento = CInt(txtCodigo.Text)
                    ' BuscarCod on an object carrying the order id gives the item number used for
                    ' the new line.
                    nx = nItens.BuscarCod
                    nItens.item = nx
                    nItens.codproduto = CInt(lblCodigoProduto.Text)
                    'quantidade nunca vem vazio
                    nItens.qtd = CDec("0" + mskQtdProduto.Text)
                    nItens.desconto = CDec("0" + mskDescontoProduto.Text)

                    If IsNumeric(lblCodUnd.Text) Then
                        nItens.codund = CInt(lblCodUnd.Text)
                    End If

                    ' Empty price, cost, height and width fields are normalised to "0" in the form
                    ' itself, so the stored values and the labels match.
                    If Not IsNumeric(mskUnitarioProduto.Text) Then mskUnitarioProduto.Text = "0"
                    nItens.unitario = CDbl(mskUnitarioProduto.Text)

                    If Not IsNumeric(lblprecocusto.Text) Then lblprecocusto.Text = "0"
                    nItens.precocusto = CDbl(lblprecocusto.Text)

                    If IsNumeric(lblIdLote.Text) Then
                        nItens.idlote = CInt(lblIdLote.Text)
                    End If

                    'inclui informações de area
                    If Not IsNumeric(lblaltura.Text) Then lblaltura.Text = "0"
                    If Not IsNumeric(lblLargura.Text) Then lblLargura.Text = "0"
                    ' Height and width stay 0 unless the area dialog filled the labels.
                    nItens.altura = CDbl(lblaltura.Text)
                    nItens.largura = CDbl(lblLargura.Text)
                    ' Grade, variation and lot ids are set only when their dialogs produced
                    ' numeric values. Otherwise those properties keep whatever the item object
                    ' starts with.
                    If IsNumeric(lblcodprodutograde.Text) Then nItens.codprodutograde = CInt(lblcodprodutograde.Text)

                    If IsNumeric(lblidprodutovariacao.Text) Then nItens.idprodutovariacao = CInt(lblidprodutovariacao.Text)

                    Try
                        ' A failed insert shows the message, calls apagaGB1 and leaves. The header
                        ' is not updated for this attempt.
                        nItens.Gravar()
                        Dim vid As Integer
                        ' vid is one less than the value BuscarUltimoId returns, and it is what
                        ' gets stored on the grade record.
                        vid = nItens.BuscarUltimoId - 1
                        If IsNumeric(lblcodprodutograde.Text) Then
                            Dim prodgrade As New clnProdutosgrade
                            Try
                                ' Marks the chosen unit item with vid in its idorcamento field. If
                                ' this fails, the item line has already been written.
                                prodgrade.EditarCampo(CInt(lblcodprodutograde.Text), "idorcamento", CStr(vid))
                            Catch ex As Exception
                                MsgBox("Ocorreu erro ao tentar sinalizar o item unitário: " + lblcodprodutograde.Text + "com o código desse pedido" + Chr(13) +
                                       ex.Message)
                                apagaGB1()
                                Exit Sub
                            End Try
                        End If
                    Catch ex As Exception
                        MsgBox("Ocorreu erro ao tentar gravar o item: " + ex.Message)
                        apagaGB1()
                        Exit Sub
                    End Try
                End If

                ' The grid is refreshed from the database before the header totals are recomputed.
                AtualizaGridProdutos()

                'se a condição de pagto não estiver preenchida então atualiza para á vista
                'padrão
                'Atualiza a tabela de orçamentos (na verdade atualiza o cabeçalho do pedido)
                Dim vorca As New clnOrcamentos
                ' The header is updated only when exactly one record has the current order id.
                vorca.Buscar("idorcamento", txtCodigo.Text)
                If vorca.NumRegistros = 1 Then
                    ' A missing customer defaults to the configured consumer customer.
                    If Not IsNumeric(lblCodCliente.Text) Then lblCodCliente.Text = vCodClienteConsumidor
                    If Not IsNumeric(lblCodCondicaoPg.Text) Then
                        MsgBox("Informe a condição de pagamento", MsgBoxStyle.Information, Me.Text)
                        cboCodCondicaoPagamento.Focus()
                        Exit Sub
                    End If
                    ' The operation type is the first character of the combo text, e.g. "1 -
                    ' Orçamento" gives 1.
                    If Not IsNumeric(Mid(cboOperacao.Text, 1, 1)) Then
                        MsgBox("Informe o tipo de operação", MsgBoxStyle.Information, Me.Text)
                        cboOperacao.Focus()
                        Exit Sub
                    End If

                    ' Recomputes the totals before lblValorTotalPg is read into valortotal.
                    CalculaValorTotal()
                    With vorca
                        .idorcamento = CInt(txtCodigo.Text)
                        .tipooperacao = CInt(Mid(cboOperacao.Text, 1, 1))
                        .codcondicaopg = CInt(lblCodCondicaoPg.Text)
                        ' Blank payment fields become "0" on the form so the CInt and CDec
                        ' conversions below don't fail on empty text.
                        If CStr(mskPrazoPgDias.Text) = "" Then mskPrazoPgDias.Text = "0"
                        If CStr(mskDescontoPg.Text) = "" Then mskDescontoPg.Text = "0"
                        If CStr(mskAcrescimoPg.Text) = "" Then mskAcrescimoPg.Text = "0"

                        .prazopgdias = CInt(mskPrazoPgDias.Text)
                        ' Only the label is defaulted to one instalment. The instalment count is
                        ' not written to the header here.
                        If lblqtdparcelas.Text = "" Then
                            lblqtdparcelas.Text = "1"
                        End If
                        If lblValorTotalPg.Text = "" Then
                            lblValorTotalPg.Text = "0"
                        End If
                        .valortotal = CDec(lblValorTotalPg.Text)

                        ' Validity is written only when the masked field holds a valid date.
                        If IsDate(mskValidade.Text) Then .validade = CDate(mskValidade.Text)
                        .desconto = CDec(mskDescontoPg.Text)
                        .acrescimo = CDec(mskAcrescimoPg.Text)
                        .codcliente = CInt(lblCodCliente.Text)
                        .codvendedor = CInt(lblIdVendedor.Text)
                        .autenticacao = lblHash.Text
                        .dataorcamento = Date.Today
                        ' TimeOfDay.ToString gives a string such as "14:03:27.1234567", and the
                        ' first five characters, "14:03", are stored as the order time.
                        .horarioorcamento = Mid(Date.Now.TimeOfDay.ToString, 1, 5)
                        Try
                            ' If the header update fails, the item already written stays in place.
                            ' The form is cleared and the user is told to update the order before
                            ' printing.
                            .Editar()
                        Catch ex As Exception
                            MsgBox("Ocorreu erro ao tentar editar o orçamento: " + ex.Message, MsgBoxStyle.Critical, "Atualizar orçamento")
                            MsgBox("Atualize o orçamento antes de imprimir novamente!!", MsgBoxStyle.Information, Me.Text)
                            apagaGB1()
                            txtCodigo.Enabled = True
                            LimpaFormSaidaEstoque()
                            txtPesquisaProduto.Focus()
                            LimpaItem()
                            Exit Sub
                        End Try

                    End With
                End If
                txtPesquisaProduto.Text = ""
                txtPesquisaProduto.Focus()
                ' Sair stays disabled once an item has been added. Elsewhere it is only re-enabled
                ' on the header-creation failure above.
                cmdSair.Enabled = False 'desabilita o botão sair
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes one order line per component of the kit in lblCodigoProduto. Each line uses the
    ''' component's own unit price, cost and unit, with zero discount and no lot or grade. It must
    ''' run after txtCodigo holds the order id.
    ''' </summary>
    Private Sub incluirKit()
        Dim prodkit As New clnProdutoskit
        Dim drkit As New DataSet
        ' Each returned row is one component, with its code, per-kit quantity, unit, unit price
        ' and cost.
        drkit = prodkit.PesquisarGrid("a.codproduto", "=", Me.lblCodigoProduto.Text, "")
        ' An empty kit gives -1 here, so the loop body never runs and vKitProdutos stays False.
        Dim nLinhas As Integer = drkit.Tables(0).Rows.Count - 1

        'Loop para inserção dos itens que compõe o kit na tabela tborcamentositens
        For i As Integer = 0 To nLinhas

            'se for o primeiro produto de um kit de veritas e por codigo de barras não informa a quantidade
            If i = 0 Then
                ' Set on the first component, before its write, so the caller skips the kit line
                ' even if this write then fails.
                vKitProdutos = True
            End If
            ' CInt rounds the typed quantity to a whole number. A non-numeric quantity gives 0,
            ' which leaves component quantities unscaled.
            Dim multiplicar As Integer = IIf(IsNumeric(Me.mskQtdProduto.Text), CInt(Me.mskQtdProduto.Text), 0)

            Dim nItens As New clnOrcamentositens
            Dim nx As Integer = 0
            nItens.idorcamento = CInt(txtCodigo.Text)
            nx = nItens.BuscarCod
            nItens.item = nx
            nItens.codproduto = CInt(drkit.Tables(0).Rows(i).Item("codprodutoitem"))
            nItens.qtd = CDec(drkit.Tables(0).Rows(i).Item("qtd"))
            ' Example: a component with qtd 3 in a kit sold with quantity 2 is written with qtd 6.
            If multiplicar > 0 Then
                nItens.qtd = nItens.qtd * multiplicar
            End If
            nItens.desconto = CDec("0")
            If IsNumeric(drkit.Tables(0).Rows(i).Item("codund")) Then
                nItens.codund = CInt(drkit.Tables(0).Rows(i).Item("codund"))
            End If
            nItens.unitario = CDbl(drkit.Tables(0).Rows(i).Item("valorunitario"))
            nItens.precocusto = CDbl(drkit.Tables(0).Rows(i).Item("precocusto"))
            Try
                nItens.Gravar()

                Dim vid As Integer = nItens.BuscarUltimoId - 1
            Catch ex As Exception
                MsgBox("Ocorreu erro ao tentar gravar o item do kit: " + ex.Message)
                apagaGB1()
                ' Exit For stops at the first failing component. Components written before it
                ' remain on the order.
                Exit For
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Validates the vendor and product fields, then writes a new order header carrying vcod as its
    ''' autenticacao value. It returns True on a successful write. The caller relies on that
    ''' autenticacao value to find the header's generated id afterwards.
    ''' </summary>
    Private Function IncluiOrcamento(ByVal vcod As String) As Boolean
        'inclui
        Dim vOrçamento As New clnOrcamentos

        Dim sberro As New StringBuilder
        sberro.Append("")
        ' A non-numeric vendor id or "0" is replaced by the logged-in user's code before
        ' validation.
        If Not IsNumeric(lblIdVendedor.Text) Or lblIdVendedor.Text = "0" Then
            lblIdVendedor.Text = varCodUsuario
        End If

        If IsNumeric(lblIdVendedor.Text.Trim) = False Then
            sberro.Append("Informe o vendedor")
            sberro.Append(Chr(13))
        End If

        If IsNumeric(lblCodigoProduto.Text.Trim) = False Then
            sberro.Append("Informe pelo menos um produto antes de gravar")
            sberro.Append(Chr(13))
        End If

        ' On failure the vendor combo is enabled and focused, and no header is written.
        If sberro.ToString <> "" Then
            MsgBox(sberro.ToString, MsgBoxStyle.Information, Me.Text)
            cboVendedor.Enabled = True
            cboVendedor.Focus()
            Return False
        End If
        With vOrçamento
            .autenticacao = vcod
            ' The "0" prefix lets an empty label convert to 0.
            .valortotal = CDec("0" + lblValorTotalOperacao.Text)
            .codvendedor = CInt(lblIdVendedor.Text)
            .desconto = CDec("0" + mskDescontoPg.Text)
            ' A blank operation combo stores 0. Otherwise the first character gives the type.
            If cboOperacao.Text.Trim = "" Then
                .tipooperacao = 0  'desconsidera no orçamento
            Else
                .tipooperacao = CInt(Mid(cboOperacao.Text, 1, 1)) '1-orçamento 2-venda
            End If
            .dataorcamento = CDate(Date.Today.ToString)
            ' The order date is also kept in the shared vDataOrcamento as text.
            vDataOrcamento = Date.Today.ToString
            .horarioorcamento = Mid(Date.Now.TimeOfDay.ToString, 1, 5)
            Try
                ' A failed write shows the error, calls apagaGB1 and returns False, so the caller
                ' creates no item.
                .Gravar()
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " + ex.Message)
                apagaGB1()
                Return False
            End Try
            Return True
        End With
    End Function

#End Region


    ''' <summary>
    ''' Clears the form and opens the generic search on the orders table. If the search leaves a
    ''' numeric code in txtCodigo, the order is loaded by calling txtCodigo_LostFocus directly.
    ''' </summary>
    Private Sub cmdPesquisaOperacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPesquisaOperacao.Click
        Me.LimpaFormSaidaEstoque()
        'alterando para tela generica
        frmConsulta.Owner = Me
        frmConsulta.Text = "Pesquisa"
        ' The Tag tells the generic search screen which table to query.
        frmConsulta.Tag = "TBORCAMENTOS"
        frmConsulta.ShowDialog()
        If IsNumeric(Me.txtCodigo.Text) Then
            txtCodigo_LostFocus(sender, e)
        End If

    End Sub

End Class
