' Loads a saved quotation into the stock-exit form when the code field loses focus, and handles
' the other fields' input. It reads the quotation and its items total, resolves the seller and
' payment-condition names, sets the operation text and turns editing on or off. Quantity and
' discount boxes share one cycle: entering clears a zero value and selects the text, each key
' reformats it, and leaving restores a zero and rounds it. Seller and payment-condition combos are
' checked against their lookup tables. Handlers share form-level state such as mVenda,
' vNovoRegistro, the field colours and vCasasDecimais.
Imports System.Windows.Forms

Partial Public Class frmSaidaEstoque
    Inherits System.Windows.Forms.Form

    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.BackColor = vCorPadraoCampo

        ' Reset before the lookup so mVenda ends True only when the loaded quotation is operation
        ' type 2.
        mVenda = False 'não é uma venda

        Dim oOrcamento As New clnOrcamentos


        ' The field stays disabled after a code is looked up, whether found or not; it is
        ' re-enabled only when the text is blank, non-numeric or "<AUT>". For example, "12a" fails
        ' IsNumeric, so the field unlocks and nothing is loaded.
        txtCodigo.Enabled = False

        If txtCodigo.Text.Trim = Nothing Or IsNumeric(txtCodigo.Text) = False Or txtCodigo.Text.Trim = "<AUT>" Then
            txtCodigo.Enabled = True
        Else

            oOrcamento.idorcamento = txtCodigo.Text
            oOrcamento.Buscar("idorcamento", txtCodigo.Text)


            ' A found record is ignored while vNovoRegistro is set, so the clearing branch runs
            ' instead.
            If oOrcamento.NumRegistros > 0 And Not vNovoRegistro Then

                ' When the seller code does not resolve to a name, "XX" marks the seller id as
                ' unknown.
                If BuscaDescricao(cboVendedor, "tbusuario", "codusuario", oOrcamento.codvendedor, "nome") = True Then
                    lblIdVendedor.Text = oOrcamento.codvendedor
                Else
                    lblIdVendedor.Text = "XX"
                End If
                lblCodCliente.Text = oOrcamento.codcliente


                Dim oItensOrcamento As New clnOrcamentositens


                lblValorTotalOperacao.Text = FormatNumber(oItensOrcamento.totalOrcamento(oOrcamento.idorcamento), 2)

                ' Printing is enabled only when the stored payment condition resolves to a
                ' description; otherwise both condition fields are blanked.
                If BuscaDescricao(cboCodCondicaoPagamento, "tbcondicoespgto", "codcondicoespgto", oOrcamento.codcondicaopg, "descricao") = True Then
                    lblCodCondicaoPg.Text = oOrcamento.codcondicaopg
                    btnImprimir.Enabled = True
                Else
                    lblCodCondicaoPg.Text = ""
                    cboCodCondicaoPagamento.Text = ""
                    btnImprimir.Enabled = False

                End If

                ' Editing is switched on before the operation check so that case 2 can switch it
                ' back off.
                ModoEdicao(True)



                ' Only 0, 1 and 2 set the operation text; any other number leaves cboOperacao as
                ' it was.
                If IsNumeric(oOrcamento.tipooperacao) = True Then

                    Select Case oOrcamento.tipooperacao
                        Case 0 '"Operaçao 0 - Simples Consulta "
                            cboOperacao.Text = "0 - Simples Consulta"

                        Case 1
                            cboOperacao.Text = "1 - Orçamento"

                        Case 2
                            cboOperacao.Text = "2 - Venda"

                            ModoEdicao(False) 'bloqueia as opçoés
                            mVenda = True 'é venda
                    End Select

                End If


                mskValidade.Text = oOrcamento.validade

                mskDescontoPg.Text = oOrcamento.desconto
                mskAcrescimoPg.Text = oOrcamento.acrescimo

                mskPrazoPgDias.Text = oOrcamento.prazopgdias

                CalculaPercentual(0, False)
                CalculaPercentual(1, False)

                lblHash.Text = oOrcamento.autenticacao
                txtobservacoes.Text = oOrcamento.observacoes

                chkCancelar.Checked = False

                ' The product grid is refreshed only after every header field is filled.
                AtualizaGridProdutos()

                ' New stays disabled while an existing quotation is on screen.
                btnNovo.Enabled = False

                btnConfirmarOperacao.Enabled = True

            Else
                ' No quotation with that number, or btnNovo asked for a new one: the group is
                ' cleared and the code shows the "<AUT>" placeholder.
                LimparForm(Me.GroupBox1)
                txtCodigo.Text = "<AUT>"
                cboVendedor.Focus()

                ' Nothing is loaded here, so printing and confirming stay off until a quotation is
                ' present.
                btnImprimir.Enabled = False
                btnConfirmarOperacao.Enabled = False
            End If

        End If
    End Sub

    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged

    End Sub

    Private Sub mskQtdProduto_Click(sender As Object, e As EventArgs) Handles mskQtdProduto.Click

        mskQtdProduto.SelectAll()

    End Sub

    Private Sub mskQtdProduto_GotFocus(sender As Object, e As EventArgs) Handles mskQtdProduto.GotFocus

        apagaValorZero(mskQtdProduto)
        mskQtdProduto.BackColor = vCorDestaqueCampo
        mskQtdProduto.SelectAll()

    End Sub

    Private Sub mskQtdProduto_KeyUp(sender As Object, e As KeyEventArgs) Handles mskQtdProduto.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub 'tecla tab acessa o foco, se deixar o valor vai apagar o que foi preenchido
        ' Rebuilds the text through FormataNum with 6 and the configured decimal places on every
        ' key except Tab.
        mskQtdProduto.Text = FormataNum(mskQtdProduto, 6, e, vCasasDecimais).ToString
        ' Moves the caret to the end so the next digit is appended after the reformatted text.
        mskQtdProduto.SelectionStart = Len(mskQtdProduto.Text)
    End Sub

    Private Sub mskQtdProduto_LostFocus(sender As Object, e As EventArgs) Handles mskQtdProduto.LostFocus

        geraValorZero(mskQtdProduto)

        mskQtdProduto.BackColor = vCorPadraoCampo

        ' Empty text exits here because FormatNumber cannot convert an empty string.
        If mskQtdProduto.Text.Trim = "" Then Exit Sub

        mskQtdProduto.Text = FormatNumber(mskQtdProduto.Text, vCasasDecimais)

        ' Units that do not accept fractions are rounded to a whole number, so 2,75 becomes 3.
        If aceitaFracionamento(lblCodUnd.Text) = False Then
            mskQtdProduto.Text = FormatNumber(mskQtdProduto.Text, 0)
        End If

    End Sub

    Private Sub mskQtdProduto_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskQtdProduto.MaskInputRejected

    End Sub

    Private Sub mskDescontoProduto_GotFocus(sender As Object, e As EventArgs) Handles mskDescontoProduto.GotFocus
        apagaValorZero(mskDescontoProduto)

        mskDescontoProduto.SelectAll()

    End Sub

    Private Sub mskDescontoProduto_KeyUp(sender As Object, e As KeyEventArgs) Handles mskDescontoProduto.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub 'tecla tab acessa o foco, se deixar o valor vai apagar o que foi preenchido

        ' Same reformatting as quantity, but the discount always uses two decimals.
        mskDescontoProduto.Text = FormataNum(mskDescontoProduto, 6, e, 2).ToString

        mskDescontoProduto.SelectionStart = Len(mskDescontoProduto.Text)

    End Sub

    Private Sub mskDescontoProduto_LostFocus(sender As Object, e As EventArgs) Handles mskDescontoProduto.LostFocus

        geraValorZero(mskDescontoProduto)

        ' Empty text is replaced with "0,00" so the FormatNumber below always gets a number.
        If mskDescontoProduto.Text.Trim = "" Then mskDescontoProduto.Text = "0,00"

        mskDescontoProduto.Text = FormatNumber(mskDescontoProduto.Text, 2)

    End Sub

    Private Sub mskDescontoProduto_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskDescontoProduto.MaskInputRejected

    End Sub


    ''' <summary>
    ''' Resets the product entry area to its blank state: labels, photo, zero quantity and discount,
    ''' stock label colour, and the enabled quantity box.
    ''' </summary>
    Private Sub LimpaCamposProduto()
        lblCodigoProduto.Text = ""
        lblDescricaoProduto.Text = ""
        lblDescricaoDetalhada.Text = ""
        lblEan.Text = ""

        picFoto01.Image = Nothing
        picFoto01.Refresh()

        mskQtdProduto.Text = "0,00"
        mskDescontoProduto.Text = "0,00"

        lblEstoqueAtual.Text = "Qtd.:"
        ' Black is restored here because the stock label's colour may be changed elsewhere.
        lblEstoqueAtual.ForeColor = Color.Black
        lblund.Text = ""

        mskQtdProduto.Enabled = True
        lblidprodutovariacao.Text = ""

        lblidprodutovariacao.Text = ""

    End Sub

    Private Sub cboVendedor_GotFocus(sender As Object, e As EventArgs) Handles cboVendedor.GotFocus
        cboVendedor.BackColor = vCorDestaqueCampo

    End Sub

    Private Sub cboVendedor_HandleCreated(sender As Object, e As EventArgs) Handles cboVendedor.HandleCreated

    End Sub

    Private Sub cboVendedor_LostFocus(sender As Object, e As EventArgs) Handles cboVendedor.LostFocus
        cboVendedor.BackColor = vCorPadraoCampo

    End Sub

    Private Sub cboVendedor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVendedor.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enables or disables the alter, remove and operation-search buttons together.
    ''' </summary>
    Private Sub ConfigButtons(ByVal Acao As Boolean)

        btnAlteraProduto.Enabled = Acao
        btnRemoveProduto.Enabled = Acao
        btnPesquisaOperacao.Enabled = Acao

    End Sub

    Private Sub cboVendedor_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboVendedor.SelectedValueChanged

        ' Runs before any early exit, so a blank or unregistered seller leaves discounts switched
        ' off.
        PermitirDesconto(False)

        If (cboVendedor.Text = Nothing) Then Exit Sub
        ' Trim catches a seller name made only of spaces.
        If sender.Name = "cmdIncluir" Or Trim(cboVendedor.Text) = "" Then Exit Sub

        ' Looks the typed name up in tbusuario and writes the matching codusuario into
        ' lblIdVendedor. An unknown name clears the combo before the permission check.
        If BuscaCodigoLabel(lblIdVendedor, "tbusuario", "nome", cboVendedor.Text, "codusuario") = False Then
            MsgBox("Vendedor não cadastrado", vbInformation, Me.Text)
            cboVendedor.Text = ""
            Exit Sub

        End If

        checaPermissaoVendedor()

    End Sub

    Private Sub cboCodCondicaoPagamento_GotFocus(sender As Object, e As EventArgs) Handles cboCodCondicaoPagamento.GotFocus
        cboCodCondicaoPagamento.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboCodCondicaoPagamento_LocationChanged(sender As Object, e As EventArgs) Handles cboCodCondicaoPagamento.LocationChanged

    End Sub

    Private Sub cboCodCondicaoPagamento_LostFocus(sender As Object, e As EventArgs) Handles cboCodCondicaoPagamento.LostFocus

        cboCodCondicaoPagamento.BackColor = vCorPadraoCampo

        ' Cleared first, so the code label is refilled only by a successful lookup and stays blank
        ' for empty text.
        lblCodCondicaoPg.Text = ""

        If cboCodCondicaoPagamento.Text.Trim = "" Then
        Else

            ' Looks the description up and puts the matching condition code into lblCodCondicaoPg.
            ' If none matches, focus returns to the combo so a valid condition must be entered.
            If BuscaDescricao(lblCodCondicaoPg, "tbcondicoespgto", "descricao", cboCodCondicaoPagamento.Text, "codcondicoespgto") = False Then
                MsgBox("Condição de pagamento não cadastrada", vbInformation, Me.Text)
                cboCodCondicaoPagamento.Text = ""
                cboCodCondicaoPagamento.Focus()
                Exit Sub
            End If

        End If

    End Sub

    Private Sub cboCodCondicaoPagamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodCondicaoPagamento.SelectedIndexChanged

        ' Any exception raised during the check is swallowed, leaving the combo and label as they
        ' were.
        Try
            If (sender.Name = "cmdIncluir") Or (Trim(cboCodCondicaoPagamento.Text) = "") Then Exit Sub

            If BuscaCodigoLabel(lblCodCondicaoPg, "tbcondicoespgto", "descricao", cboCodCondicaoPagamento.Text, "codcondicoespgto") = False Then
                MsgBox("Condição de pagamento não cadastrada", vbInformation, Me.Text)
                cboCodCondicaoPagamento.Text = ""
                Exit Sub
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub cboCodCondicaoPagamento_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboCodCondicaoPagamento.SelectedValueChanged

    End Sub

End Class
