Partial Public Class frmProdutos
    Inherits System.Windows.Forms.Form

    ' Highlight colour for the field with focus.
    Private Sub Campo_GotFocus(sender As Object, e As EventArgs) _
        Handles cboCodDepartamento.GotFocus, cboCodGrupoProduto.GotFocus, cboCodMarcaModelo.GotFocus, _
            cboCodSubGrupo.GotFocus, cboFabricante.GotFocus, cboTipoCalcIPI.GotFocus, cboTipoEstoque.GotFocus, _
            cboUFST.GotFocus, cboUndCompra.GotFocus, cboUndVenda.GotFocus, cbocodorigemproduto.GotFocus, _
            cboidalmoxarifado.GotFocus, cboididtribicmsProd.GotFocus, cboidipiprod.GotFocus, _
            cboidtribcofinsprod.GotFocus, cboidtribpisprod.GotFocus, cboidvariacaocoluna.GotFocus, _
            cboidvariacaolinha.GotFocus, cbomodBCProd.GotFocus, cbomotDesICMS.GotFocus, _
            cbotipocalccofinsprod.GotFocus, cbotipocalcipiprod.GotFocus, cbotipocalcsttribt.GotFocus, _
            cbotipocalcsttribtcofins.GotFocus, mskCNPJprodutor.GotFocus, mskDataBloqueio.GotFocus, _
            mskDataPrecoVenda.GotFocus, txtCodProdFabricante.GotFocus, txtDescAmp.GotFocus, _
            txtDescricaoRed.GotFocus, txtcEnq.GotFocus, txtcSelo.GotFocus, txtclEnq.GotFocus, _
            txtinfoadicionais.GotFocus, txtinfoadicionaistrib.GotFocus, txtncm.GotFocus
        CType(sender, Control).BackColor = vCorDestaqueCampo
    End Sub

    ' Default colour when leaving the field.
    Private Sub Campo_LostFocus(sender As Object, e As EventArgs) _
        Handles cboCodDepartamento.LostFocus, cboCodGrupoProduto.LostFocus, cboCodMarcaModelo.LostFocus, _
            cboCodSubGrupo.LostFocus, cboCodUltimoFornecedor.LostFocus, cboFabricante.LostFocus, _
            cboTipoCalcIPI.LostFocus, cboUFST.LostFocus, cboUndCompra.LostFocus, cboUndVenda.LostFocus, _
            cbocodorigemproduto.LostFocus, cboidalmoxarifado.LostFocus, cboididtribicmsProd.LostFocus, _
            cboidipiprod.LostFocus, cboidtribcofinsprod.LostFocus, cboidtribpisprod.LostFocus, _
            cboidvariacaocoluna.LostFocus, cboidvariacaolinha.LostFocus, cbomodBCProd.LostFocus, _
            cbomotDesICMS.LostFocus, cbotipocalccofinsprod.LostFocus, cbotipocalcipiprod.LostFocus, _
            cbotipocalcsttribt.LostFocus, cbotipocalcsttribtcofins.LostFocus, mskCNPJprodutor.LostFocus, _
            txtCodProdFabricante.LostFocus, txtDescAmp.LostFocus, txtDescricaoRed.LostFocus, _
            txtProdutoEquivalente.LostFocus, txtcEnq.LostFocus, txtcSelo.LostFocus, txtclEnq.LostFocus, _
            txtinfoadicionais.LostFocus, txtinfoadicionaistrib.LostFocus, txtncm.LostFocus
        CType(sender, Control).BackColor = vCorPadraoCampo
    End Sub

    ' Numeric field with focus: a zero is cleared and the text selected for typing.
    Private Sub Numero_GotFocus(sender As Object, e As EventArgs) _
        Handles mskComissaoMaxima.GotFocus, mskCustoEmbalagemCompra.GotFocus, mskCustoEmbalagemVenda.GotFocus, _
            mskCustoReposicao.GotFocus, mskDescontoMaximo.GotFocus, mskFatorConversao.GotFocus, _
            mskFrete.GotFocus, mskGiroMedio.GotFocus, mskLoteEconomico.GotFocus, mskMargemDeLucro.GotFocus, _
            mskPesoLiquido.GotFocus, mskPontoPedido.GotFocus, mskPrPautaSt.GotFocus, mskPrazoReposicao.GotFocus, _
            mskPrecoDeVenda.GotFocus, mskPrecoPromocional.GotFocus, mskQtdEstoqueAtual.GotFocus, _
            mskQtdEstoqueMaximo.GotFocus, mskQtdEstoqueMinimo.GotFocus, mskQtdEstoquePA.GotFocus, _
            mskpBCop.GotFocus, mskpICMS.GotFocus, mskpICMSST.GotFocus, mskpIPI.GotFocus, mskpMVAST.GotFocus, _
            mskpRedBC.GotFocus, mskpRedBCST.GotFocus, mskpcofins.GotFocus, mskppis.GotFocus, mskqSelo.GotFocus, _
            mskqUnid.GotFocus, mskqbcprodcofins.GotFocus, mskvBC.GotFocus, mskvBCIPI.GotFocus, mskvBCST.GotFocus, _
            mskvBCSTDest.GotFocus, mskvBCSTRet.GotFocus, mskvICMSSTDest.GotFocus, mskvICMSSTRet.GotFocus, _
            mskvUnid.GotFocus, mskvaliqprod.GotFocus, mskvaliqprodcofins.GotFocus, mskvbccofins.GotFocus, _
            mskvbcpis.GotFocus, mskvbii.GotFocus, mskvdespadu.GotFocus, mskviof.GotFocus
        ' The direct cast to MaskedTextBox holds only because every sender in this Handles list is
        ' a masked box. Wiring a control of another type here would raise InvalidCastException,
        ' whereas the colour-only handlers above cast to Control and accept any control.
        Dim vCampo As MaskedTextBox = CType(sender, MaskedTextBox)
        vCampo.BackColor = vCorDestaqueCampo
        ' The zero is cleared before SelectAll, so the selection covers only what is left. Then
        ' the first key typed replaces the old value instead of being appended to it.
        apagaValorZero(vCampo)
        vCampo.SelectAll()
    End Sub

    ' Values and percentages: empty becomes zero, with two decimal places.
    Private Sub Valor_LostFocus(sender As Object, e As EventArgs) _
        Handles mskComissaoMaxima.LostFocus, mskCustoEmbalagemCompra.LostFocus, mskCustoEmbalagemVenda.LostFocus, _
            mskCustoReposicao.LostFocus, mskDescontoMaximo.LostFocus, mskFatorConversao.LostFocus, _
            mskFrete.LostFocus, mskPrPautaSt.LostFocus, mskPrecoDeVenda.LostFocus, mskPrecoPromocional.LostFocus, _
            mskpBCop.LostFocus, mskpICMS.LostFocus, mskpICMSST.LostFocus, mskpIPI.LostFocus, mskpMVAST.LostFocus, _
            mskpRedBC.LostFocus, mskpRedBCST.LostFocus, mskpcofins.LostFocus, mskppis.LostFocus, _
            mskqUnid.LostFocus, mskqbcprodcofins.LostFocus, mskvBC.LostFocus, mskvBCIPI.LostFocus, _
            mskvBCST.LostFocus, mskvBCSTDest.LostFocus, mskvBCSTRet.LostFocus, mskvICMSSTDest.LostFocus, _
            mskvICMSSTRet.LostFocus, mskvUnid.LostFocus, mskvaliqprod.LostFocus, mskvaliqprodcofins.LostFocus, _
            mskvbccofins.LostFocus, mskvbcpis.LostFocus, mskvbii.LostFocus, mskvdespadu.LostFocus, _
            mskviof.LostFocus
        ' Casting to Control is enough here because only BackColor and Text are used.
        Dim vCampo As Control = CType(sender, Control)
        vCampo.BackColor = vCorPadraoCampo
        ' geraValorZero must run before FormatNumber, because FormatNumber converts the text to a
        ' number and would fail on an empty string. Under a comma-decimal culture such as
        ' Brazilian Portuguese, typing 1234,5 leaves the field as 1.234,50.
        geraValorZero(vCampo)
        vCampo.Text = FormatNumber(vCampo.Text, 2)
    End Sub

    ' Quantities: the decimal places of the sales unit.
    Private Sub Quantidade_LostFocus(sender As Object, e As EventArgs) _
        Handles mskGiroMedio.LostFocus, mskLoteEconomico.LostFocus, mskPontoPedido.LostFocus, _
            mskQtdEstoqueAtual.LostFocus, mskQtdEstoqueMaximo.LostFocus
        ' This handler works the same way as Valor_LostFocus. The only difference is that the
        ' number of decimals is read from vCasasDecimais when focus leaves, so a change to that
        ' field affects later formatting only.
        Dim vCampo As Control = CType(sender, Control)
        vCampo.BackColor = vCorPadraoCampo
        geraValorZero(vCampo)
        vCampo.Text = FormatNumber(vCampo.Text, vCasasDecimais)
    End Sub

    ' Days and counts: no decimal places.
    Private Sub Inteiro_LostFocus(sender As Object, e As EventArgs) _
        Handles mskPrazoReposicao.LostFocus, mskqSelo.LostFocus
        ' This handler has the same steps as the value and quantity handlers, with zero decimals.
        Dim vCampo As Control = CType(sender, Control)
        vCampo.BackColor = vCorPadraoCampo
        geraValorZero(vCampo)
        ' With zero decimals FormatNumber rounds rather than truncates, so 7,6 becomes 8.
        vCampo.Text = FormatNumber(vCampo.Text, 0)
    End Sub

    ' Typing as on a cash register (FormataNum).
    Private Sub Valor_KeyUp(sender As Object, e As KeyEventArgs) _
        Handles mskComissaoMaxima.KeyUp, mskCustoEmbalagemCompra.KeyUp, mskCustoEmbalagemVenda.KeyUp, _
            mskCustoReposicao.KeyUp, mskDescontoMaximo.KeyUp, mskFatorConversao.KeyUp, mskFrete.KeyUp, _
            mskMargemDeLucro.KeyUp, mskPesoLiquido.KeyUp, mskPrPautaSt.KeyUp, mskPrecoDeVenda.KeyUp, _
            mskPrecoPromocional.KeyUp, mskmarkup.KeyUp, mskpBCop.KeyUp, mskpICMS.KeyUp, mskpICMSST.KeyUp, _
            mskpIPI.KeyUp, mskpMVAST.KeyUp, mskpRedBC.KeyUp, mskpRedBCST.KeyUp, mskpcofins.KeyUp, mskppis.KeyUp, _
            mskqUnid.KeyUp, mskqbcprodcofins.KeyUp, mskvBC.KeyUp, mskvBCIPI.KeyUp, mskvBCST.KeyUp, _
            mskvBCSTDest.KeyUp, mskvBCSTRet.KeyUp, mskvICMSSTDest.KeyUp, mskvICMSSTRet.KeyUp, mskvUnid.KeyUp, _
            mskvaliqprod.KeyUp, mskvaliqprodcofins.KeyUp, mskvbccofins.KeyUp, mskvbcpis.KeyUp, mskvbii.KeyUp, _
            mskvdespadu.KeyUp, mskviof.KeyUp
        ' Tabbing moves focus on key down, so the Tab key-up arrives at the field that has just
        ' been entered. Skipping it keeps FormataNum from rewriting that field and undoing the
        ' selection made in Numero_GotFocus.
        If e.KeyCode = Keys.Tab Then Exit Sub
        Dim vCampo As MaskedTextBox = CType(sender, MaskedTextBox)
        ' The whole text is replaced by what FormataNum returns, with two decimals for values and
        ' percentages. Assigning Text moves the caret back to the start, which is why the next
        ' line is needed.
        vCampo.Text = FormataNum(vCampo, 12, e, 2)
        ' The caret is placed after the last character so the next digit typed lands at the end of
        ' the reformatted number.
        vCampo.SelectionStart = Len(vCampo.Text)
    End Sub

    ''' <summary>
    ''' This handler follows the same steps as Valor_KeyUp for quantity fields. The decimals come
    ''' from vCasasDecimais, matching Quantidade_LostFocus, so the text does not change scale when
    ''' focus leaves.
    ''' </summary>
    Private Sub Quantidade_KeyUp(sender As Object, e As KeyEventArgs) _
        Handles mskGiroMedio.KeyUp, mskLoteEconomico.KeyUp, mskPontoPedido.KeyUp, mskQtdEstoqueAtual.KeyUp, _
            mskQtdEstoqueMaximo.KeyUp, mskQtdEstoqueMinimo.KeyUp, mskQtdEstoquePA.KeyUp
        ' As in Valor_KeyUp, the Tab key-up belongs to the field just entered and is ignored.
        If e.KeyCode = Keys.Tab Then Exit Sub
        Dim vCampo As MaskedTextBox = CType(sender, MaskedTextBox)
        vCampo.Text = FormataNum(vCampo, 12, e, vCasasDecimais)
        ' This restores the caret to the end after Text was reassigned.
        vCampo.SelectionStart = Len(vCampo.Text)
    End Sub

    ''' <summary>
    ''' This handler does the same for whole-number fields, passing 0 decimals so FormataNum never
    ''' inserts a decimal part while the user types.
    ''' </summary>
    Private Sub Inteiro_KeyUp(sender As Object, e As KeyEventArgs) _
        Handles mskPrazoReposicao.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        Dim vCampo As MaskedTextBox = CType(sender, MaskedTextBox)
        vCampo.Text = FormataNum(vCampo, 12, e, 0)
        ' This puts the caret back at the end, as in the other key-up handlers.
        vCampo.SelectionStart = Len(vCampo.Text)
    End Sub

    ' Events that need no action on this form.
    Private Sub SemAcao(sender As Object, e As EventArgs) _
        Handles Label20.Click, Label50.Click, TabPage1.Click, cboCodUltimoFornecedor.SelectedValueChanged, _
            cboTipoEstoque.SelectedValueChanged, cboUndVenda.SelectedValueChanged, _
            cbocodorigemproduto.SelectedIndexChanged, cbocodorigemproduto.SelectedValueChanged, _
            chkControlarItensUnitarios.LostFocus, lblCodGrupoProduto.Click, mskComissaoMaxima.MaskInputRejected, _
            mskCustoEmbalagemCompra.MaskInputRejected, mskDescontoMaximo.MaskInputRejected, _
            mskFatorConversao.MaskInputRejected, mskGiroMedio.MaskInputRejected, _
            mskLoteEconomico.MaskInputRejected, mskPontoPedido.MaskInputRejected, _
            mskPrazoReposicao.MaskInputRejected, mskPrecoDeVenda.MaskInputRejected, _
            mskQtdEstoqueAtual.MaskInputRejected, mskQtdEstoqueMaximo.MaskInputRejected, _
            mskpercentual.MaskInputRejected, mskpercentualbasedecalculo.MaskInputRejected, _
            txtCodProdFabricante.TextChanged, txtDescAmp.TextChanged, txtDescricaoRed.TextChanged, _
            txtLocalizacaoEstoque.TextChanged, txtProdutoEquivalente.TextChanged, txtncm.TextChanged
    End Sub

End Class
