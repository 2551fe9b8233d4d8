''' <summary>
''' A price lookup form: the user types a description, barcode or product code, the matching product
''' is shown in labels, and its price is recomputed under the chosen payment condition.
''' txtPesquisaProduto_LostFocus runs the search, writes the base price into lblValorTotalOperacao
''' and calls lblCodCondicaoPg_TextChanged. That handler loads the condition's discount and
''' surcharge percentages and calls CalculaValorTotal to format lblpreco. State passes through label
''' texts rather than fields: lblValorTotalOperacao holds the base amount, lblPercDescontoPg and
''' lblPercAcrescimoPg the percentages, and mskDescontoPg and mskAcrescimoPg the money amounts, so a
''' product and a condition code must both be in place before the computed price means anything.
''' </summary>
Public Class frmConsultaPrecos

    '** Variáveis do módulo
    Dim mDesconto As Decimal   'Desconto
    Dim mAcrescimo As Decimal  'Acréscimo
    Dim mPrazodias As Integer
    ''' <summary>
    ''' Unit price of the loaded product: the sale price, replaced by the promotional price when
    ''' that column is not null and above zero; reset to 0 at the start of each search.
    ''' </summary>
    Dim vVlUnitarioOriginal As Double
    Dim vVlDesconto As Double

    Dim vbloqorcamentoestoquezero As Boolean 'Se for verdadeiro não permite fazer orçamento com estoque zerado do produto
    Dim vbloqvendaestoquezero As Boolean 'Se for verdadeiro não permite fazer vendas com estoque zerado do produto

#Region "Eventos do Formulário"

    Private Sub frmConsultaPrecos_Load(sender As Object, e As EventArgs) Handles Me.Load

        ConfigForm(Me)

        EncheComboCondicao(cboCodCondicaoPagamento, "tbcondicoespgto", "descricao", 0, 1, "aplicavela", "<>", "'1'")

        ' When this value differs from the label's current text, the assignment raises
        ' lblCodCondicaoPg_TextChanged, so the form opens with that condition's percentages
        ' already loaded.
        lblCodCondicaoPg.Text = vCodCondicaoPgtoAVista
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub txtPesquisaProduto_TextChanged(sender As Object, e As EventArgs) Handles txtPesquisaProduto.TextChanged

    End Sub

    Private Sub txtPesquisaProduto_LostFocus(sender As Object, e As EventArgs) Handles txtPesquisaProduto.LostFocus

        txtPesquisaProduto.BackColor = vCorPadraoCampo

        ' Blank input leaves the previously shown product untouched; only the highlight colour is
        ' restored.
        If txtPesquisaProduto.Text.Trim = "" Then Exit Sub

        Dim vCampo As String = ""
        Dim vOperador As String = ""
        Dim vValor As String = txtPesquisaProduto.Text
        Dim vTipoValor As String = "System.String"
        Dim dsProdutos As New DataSet

        ' Reset before clearing the fields so a failed or ambiguous search leaves no price from
        ' the previous product.
        vVlUnitarioOriginal = 0
        vVlDesconto = 0 ' Se houver desconto do produto. A principio esse parâmetro é sempre 0 pois no estoque não existe preço promocional.

        LimpaCamposProduto() 'Inicializa campos do produto

        vCampo = "descricao"
        vOperador = "Like "
        ' Default criterion: a LIKE on descricao, truncated to 100 characters, with single quotes
        ' doubled so the text stays inside the SQL literal.
        vValor = "'%" & Mid(txtPesquisaProduto.Text.Trim, 1, 100).Replace("'", "''") & "%'"

        'Se for string então pesquisa por descrição
        If IsNumeric(Mid(txtPesquisaProduto.Text.Trim, 1, 100)) = False Then
            'É string?
            vCampo = "descricao"
            vOperador = "Like "
            vValor = "'%" & Mid(txtPesquisaProduto.Text.Trim, 1, 100).Replace("'", "''") & "%'"
        Else
            'É numérico,mas pode ser código de barras?
            If Mid(txtPesquisaProduto.Text.Trim, 1, 100).Length >= 8 Then
                ' Numeric text of 8 or more characters is treated as a barcode and compared as a
                ' quoted string, e.g. 78912345 gives codigodebarras = '78912345', while 1234 falls
                ' to the codproduto branch.
                vCampo = "codigodebarras"
                vOperador = "="
                vValor = "'" & Mid(txtPesquisaProduto.Text.Trim, 1, 100) & "'"
            Else
                vCampo = "codproduto"
                vOperador = "="
                ' The product code is passed unquoted, so it is compared as a number even though
                ' vTipoValor stays "System.String" in every branch.
                vValor = Mid(txtPesquisaProduto.Text.Trim, 1, 100)
            End If
        End If

        'Pesquisar produto
        Dim objproduto As New clnprodutos
        dsProdutos = objproduto.pesquisar(vCampo, vOperador, vValor, vTipoValor)

        ' Only the codproduto case can reach the codfabricante retry: barcode and description
        ' values carry quotes, so IsNumeric is False for them.
        If dsProdutos.Tables(0).Rows.Count() = 0 And IsNumeric(vValor) Then
            'Se não encontrou código interno procura pelo código do produto fabricante..
            dsProdutos = objproduto.pesquisar("codfabricante", vOperador, vValor, vTipoValor)
        End If
        ' Exactly one row is required; zero or several rows go to the Else branch, which warns,
        ' empties the search box and puts focus back there.
        If dsProdutos.Tables(0).Rows.Count() = 1 Then
            'Se produto estiver bloqueado então exibe mensagem de bloqueio
            If dsProdutos.Tables(0).Rows(0).Item("statusproduto") <> "1" Then
                ' Exiting here leaves the fields blank from LimpaCamposProduto and keeps the typed
                ' search text.
                MsgBox("Este produto não está ativo" & Chr(13) & "Motivo: " & dsProdutos.Tables(0).Rows(0).Item("motivobloqueio"), vbInformation, Me.Text)
                Exit Sub
            End If

            lblDescricaoProduto.Text = dsProdutos.Tables(0).Rows(0).Item("descricao").ToString().Trim() & ""
            lblpreco.Text = "R$ " & dsProdutos.Tables(0).Rows(0).Item("precodevenda").ToString().Trim()
            ' The base amount is stored here because CalculaValorTotal parses this label's text.
            ' The handler is then called directly because the condition code has not changed, so
            ' TextChanged would not fire; it overwrites lblpreco with the adjusted price.
            lblValorTotalOperacao.Text = dsProdutos.Tables(0).Rows(0).Item("precodevenda").ToString().Trim()
            lblCodCondicaoPg_TextChanged(lblCodCondicaoPg, EventArgs.Empty)

            ' The promotional price only changes vVlUnitarioOriginal; the labels above keep
            ' showing precodevenda.
            vVlUnitarioOriginal = dsProdutos.Tables(0).Rows(0).Item("precodevenda")

            'Obter preço de promoção se houver
            If Not IsDBNull(dsProdutos.Tables(0).Rows(0).Item("precopromocional")) Then
                If CDec(dsProdutos.Tables(0).Rows(0).Item("precopromocional")) > 0 Then
                    vVlUnitarioOriginal = dsProdutos.Tables(0).Rows(0).Item("precopromocional")
                End If
            End If

            lblCodUnd.Text = dsProdutos.Tables(0).Rows(0).Item("undvenda").ToString().Trim()
            lblUndVenda.Text = ""

            'Código da unidade
            If IsNumeric(lblCodUnd.Text) Then
                Dim uni As New clnunidades
                uni.codunidade = lblCodUnd.Text
                uni.buscar()
                If uni.numregistros = 1 Then
                    lblUndVenda.Text = uni.sigla
                End If
                uni = Nothing
            End If
            '---
            'Obter dados do fabricante
            If IsDBNull(dsProdutos.Tables(0).Rows(0).Item("codfabricante")) = False Then
                Dim fab As New clnfabricante
                fab.buscarPorCampo("codfabricante", dsProdutos.Tables(0).Rows(0).Item("codfabricante"))
                If fab.numregistros = 1 Then
                    lblFabricante.Text = fab.nomefabricante
                    'Modelo
                    If IsDBNull(dsProdutos.Tables(0).Rows(0).Item("codmarcamodelo")) = False Then
                        Dim modelo As New clnmarcamodelo
                        modelo.BuscarPorCampo("codmarcamodelo", dsProdutos.Tables(0).Rows(0).Item("codmarcamodelo"))
                        If modelo.numregistros = 1 Then
                            lblModelo.Text = modelo.descricao
                        End If
                        modelo = Nothing
                    End If
                End If
                fab = Nothing
            End If

            txtPesquisaProduto.Text = ""

            ' A stock of zero or below is shown in red.
            If dsProdutos.Tables(0).Rows(0).Item("qtdestoqueatual") > 0 Then
                lblEstoqueAtual.ForeColor = Color.Black
            Else
                lblEstoqueAtual.ForeColor = Color.Red
            End If
            lblEstoqueAtual.Text = FormatNumber(dsProdutos.Tables(0).Rows(0).Item("qtdestoqueatual").ToString().Trim(), 2)

        Else
            If dsProdutos.Tables(0).Rows.Count() > 1 Then
                MsgBox("Existem mais de um produto que satisfazem o argumento de consulta. Seja mais específico", vbExclamation, Me.Text)
            ElseIf dsProdutos.Tables(0).Rows.Count() = 0 Then
                MsgBox("Produto não encontrado", vbExclamation, Me.Text)
            End If
            txtPesquisaProduto.Text = ""
            txtPesquisaProduto.Focus()
        End If

        Return
    End Sub

    'Limpa todos os campos do frame de item de produto
    Private Sub LimpaCamposProduto()
        lblDescricaoProduto.Text = ""
        lblCodUnd.Text = ""
        ' The condition code is kept, so a new lookup shows the price with the selected condition.

        lblEstoqueAtual.Text = "0,00"

        lblFabricante.Text = ""
        lblModelo.Text = ""
        ' Zero texts use a comma decimal separator, the same form lblCodCondicaoPg_TextChanged
        ' writes before CalculaValorTotal parses these labels.
        lblpreco.Text = "R$ 0,00"
        lblUndVenda.Text = ""
        lblValorTotalOperacao.Text = "0,00"
    End Sub
    '
    Private Sub frmConsultaPrecos_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp

        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select

    End Sub

    Private Sub frmConsultaPrecos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        'Bug de quando aperta enter o som de enter do windows dispara.
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            ' Turning Enter into Tab moves focus to the next control, which raises LostFocus on
            ' the search box and so starts the product search.
            e.Handled = True ' Ignora
            SendKeys.Send("{TAB}")
        End If

        ' Character 39 is the apostrophe: it is swallowed and the caret is sent to the end of the
        ' field.
        If e.KeyChar = Convert.ToChar(39) Then
            e.Handled = True ' Ignora
            SendKeys.Send("{END}")
        End If
    End Sub
    Private Sub frmConsultaPrecos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
    End Sub

#End Region

#Region "ComboBOX Condição de Pagamento"

    Private Sub cboCodCondicaoPagamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodCondicaoPagamento.SelectedIndexChanged

        ' Any exception in the lookup is caught and dropped, leaving the combo and the code label
        ' as they were.
        Try

            'Verifica se não o conteúdo fornecido pelo usuário é válido
            If Trim(cboCodCondicaoPagamento.Text) = "" Then Exit Sub

            'Buscar condicoespgto por descrição
            If BuscaCodigoLabel(lblCodCondicaoPg, "tbcondicoespgto", "descricao", cboCodCondicaoPagamento.Text, "codcondicoespgto") Then
            Else
                ' BuscaCodigoLabel returning False means the typed description matched no
                ' condition, so the combo text is cleared.
                MsgBox("Condição de pagamento não cadastrada", vbInformation, Text)
                cboCodCondicaoPagamento.Text = ""
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cboCodCondicaoPagamento_LostFocus(sender As Object, e As EventArgs) Handles cboCodCondicaoPagamento.LostFocus

        ' Clearing the code raises lblCodCondicaoPg_TextChanged, which zeroes the percentages and
        ' amounts. If BuscaDescricao then fails, the label stays empty and focus returns to the
        ' combo.
        lblCodCondicaoPg.Text = ""
        If cboCodCondicaoPagamento.Text.Trim = "" Then Exit Sub

        If BuscaDescricao(lblCodCondicaoPg, "tbcondicoespgto", "descricao", cboCodCondicaoPagamento.Text, "codcondicoespgto") Then
        Else
            MsgBox("Condição de pagamento não cadastrada", vbInformation, Me.Text)
            Me.cboCodCondicaoPagamento.Text = ""
            Me.cboCodCondicaoPagamento.Focus()
        End If

    End Sub

#End Region

    Private Sub lblCodCondicaoPg_Click(sender As Object, e As EventArgs) Handles lblCodCondicaoPg.Click

    End Sub

    Private Sub lblCodCondicaoPg_TextAlignChanged(sender As Object, e As EventArgs) Handles lblCodCondicaoPg.TextAlignChanged

    End Sub


    '**********************************************
    '* Função : CalculaValorTotal
    '*
    '----------------------------------------------------------------
    Public Sub CalculaValorTotal()

        Dim vValorTotalOperacao As Decimal
        Dim vPercDesconto As Decimal
        Dim vPercAcrescimo As Decimal
        Dim vValDesconto As Decimal
        Dim vValAcrescimo As Decimal

        ' Blank labels are set to "0" so the conversions below do not fail on empty text.
        If lblValorTotalOperacao.Text = "" Then lblValorTotalOperacao.Text = "0"
        If lblPercDescontoPg.Text = "" Then lblPercDescontoPg.Text = "0"
        If lblPercAcrescimoPg.Text = "" Then lblPercAcrescimoPg.Text = "0"

        vValorTotalOperacao = CType(lblValorTotalOperacao.Text, Decimal)
        vPercDesconto = CType(lblPercDescontoPg.Text, Decimal)
        vPercAcrescimo = CType(lblPercAcrescimoPg.Text, Decimal)

        ' Percentages apply to the base amount, e.g. base 100 with 5% discount and 2% surcharge
        ' gives amounts 5 and 2 and a price of 97, shown with two decimals.
        vValDesconto = vValorTotalOperacao * (vPercDesconto / 100)
        vValAcrescimo = vValorTotalOperacao * (vPercAcrescimo / 100)

        vValorTotalOperacao = vValorTotalOperacao + vValAcrescimo - vValDesconto


        lblpreco.Text = "R$ " & FormatNumber(vValorTotalOperacao, 2)
        ' The amounts are written only when positive; otherwise the masked fields keep their
        ' current text, which lblCodCondicaoPg_TextChanged has set to 0,00 before calling here.
        If vValAcrescimo > 0 Then mskAcrescimoPg.Text = FormatNumber(vValAcrescimo, 2)
        If vValDesconto > 0 Then mskDescontoPg.Text = FormatNumber(vValDesconto, 2)
    End Sub

    '**********************************************
    '* Função : CalculaPercentual
    '*
    '----------------------------------------------------------------
    Public Sub CalculaPercentual()

        Dim vValorTotalOperacao As Decimal
        Dim vPercDesconto As Decimal
        Dim vPercAcrescimo As Decimal
        Dim vValDesconto As Decimal
        Dim vValAcrescimo As Decimal

        If lblValorTotalOperacao.Text = "" Then lblValorTotalOperacao.Text = "0"
        If mskDescontoPg.Text.Trim = "" Then mskDescontoPg.Text = "0"
        If mskAcrescimoPg.Text.Trim = "" Then mskAcrescimoPg.Text = "0"

        vValorTotalOperacao = CType(lblValorTotalOperacao.Text, Decimal)
        ' Amounts typed by the user pass through CDbl and are then held as Decimal.
        vValDesconto = CDbl(mskDescontoPg.Text)
        vValAcrescimo = CDbl(mskAcrescimoPg.Text)

        ' A percentage is recomputed only when the amount is neither "0" nor "0,00" and the base
        ' is positive, e.g. base 200 with discount 10 gives 5%.
        If mskDescontoPg.Text.Trim <> "0" And mskDescontoPg.Text <> "0,00" Then
            If vValDesconto > 0 And vValorTotalOperacao > 0 Then
                vPercDesconto = (vValDesconto / vValorTotalOperacao) * 100
                lblPercDescontoPg.Text = FormatNumber(vPercDesconto, 2)
            End If
        End If

        If mskAcrescimoPg.Text.Trim <> "0" And mskAcrescimoPg.Text <> "0,00" Then
            If vValAcrescimo > 0 And vValorTotalOperacao > 0 Then
                vPercAcrescimo = (vValAcrescimo / vValorTotalOperacao) * 100
                lblPercAcrescimoPg.Text = FormatNumber(vPercAcrescimo, 2)
            End If
        End If

        ' The typed amounts, not the percentage labels, are applied here, so base 200 with
        ' discount 10 and no surcharge shows 190.
        vValorTotalOperacao = vValorTotalOperacao + vValAcrescimo - vValDesconto

        lblpreco.Text = "R$ " & FormatNumber(vValorTotalOperacao, 2)

    End Sub


    Private Sub txtPesquisaProduto_GotFocus(sender As Object, e As EventArgs) Handles txtPesquisaProduto.GotFocus
        lblmsg.Visible = False
        txtPesquisaProduto.BackColor = vCorDestaqueCampo
        If txtPesquisaProduto.Text <> "" Then
            txtPesquisaProduto.SelectAll()
        End If

    End Sub

    Private Sub lblCodCondicaoPg_TextChanged(sender As Object, e As EventArgs) Handles lblCodCondicaoPg.TextChanged

        ' Percentages and amounts are zeroed first. The early exits below skip CalculaValorTotal,
        ' so for a non-numeric or "0" code lblpreco keeps its previous text.
        lblPercDescontoPg.Text = "0,00"
        lblPercAcrescimoPg.Text = "0,00"

        lblPercDescontoPg.Text = "0,00"
        lblPercAcrescimoPg.Text = "0,00"

        mskAcrescimoPg.Text = "0,00"
        mskDescontoPg.Text = "0,00"

        If Not IsNumeric(lblCodCondicaoPg.Text.Trim) Then Exit Sub
        If lblCodCondicaoPg.Text.Trim = "0" Then Exit Sub

        Dim cp As New clnCondicoesPgto
        cp.codcondicoespgto = lblCodCondicaoPg.Text
        cp.Buscar("codcondicoespgto", lblCodCondicaoPg.Text)

        ' Any positive record count is accepted here, unlike the exact-one checks used for units
        ' and manufacturers.
        If cp.NumRegistros > 0 Then
            cboCodCondicaoPagamento.Text = cp.descricao
            ' The condition's descontopecas and acrescimopecas become the percentages that
            ' CalculaValorTotal reads.
            lblPercDescontoPg.Text = cp.descontopecas
            lblPercAcrescimoPg.Text = cp.acrescimopecas
            Dim vvalorminimo As Decimal = cp.valorminimo

            If Not IsNumeric(lblValorTotalOperacao.Text) Then
                lblValorTotalOperacao.Text = "0,00"
            End If

            ' The label text is converted implicitly to Decimal; the IsNumeric check above ensures
            ' it holds a number.
            Dim vvalorminimooperacao As Decimal = lblValorTotalOperacao.Text

            lblmsg.Visible = False
            ' The warning appears only when a product is loaded, e.g. minimum 50 and base 30 shows
            ' the message, while base 0 shows nothing.
            If vvalorminimooperacao < vvalorminimo And vvalorminimooperacao > 0 And lblCodCondicaoPg.Text <> "" Then
                lblmsg.Text = "O valor mínimo para esta condição de pagamento é de R$ " & FormatNumber(vvalorminimo, 2)
                lblmsg.Visible = True
            End If

            ' Selecting the item by description keeps the combo's selection in line with the code
            ' in the label.
            cboCodCondicaoPagamento.SelectedItem = cp.descricao

        End If
        ' This runs even when no condition record was found; with the percentages at zero the
        ' price then equals the base amount.
        CalculaValorTotal()
    End Sub

End Class
'----------------------------------------------------------------
