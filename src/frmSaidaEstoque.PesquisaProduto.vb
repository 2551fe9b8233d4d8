' Handles keyboard input, start-up and product lookup for a stock-out form that records either a
' quote ("1 - Orçamento", index 0) or a sale ("2 - Venda", index 1). Function keys call the form's
' button handlers, and Enter moves focus to the next field. On load the form reads the stock-block
' parameters and fills its combos; a non-empty Tag then starts a new record and runs the product
' lookup on the Tag text. Leaving the product search box picks a column from the typed text,
' queries products, then falls back to the manufacturer code and variation barcode. It then fills
' the product fields, adds a variation directly, offers to register a new product, or opens the
' search. The lookup and the add handlers share module-level state such as vVlUnitarioOriginal,
' vVlDesconto, vCasasDecimais and the stock-block flags.
Imports System
Imports System.Drawing.Text
Imports System.IO.Path
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Net.Mime
Imports Microsoft.Reporting.WinForms
Partial Public Class frmSaidaEstoque
    Inherits System.Windows.Forms.Form

    Private Sub frmSaidaEstoque_Click(sender As Object, e As EventArgs) Handles Me.Click

    End Sub


    ''' <summary>
    ''' Function-key shortcuts for the form's buttons. Most product actions (F4 to F9) act only
    ''' while cboOperacao is enabled. F3, F10 and F12 act at any time. e.Handled is set for every
    ''' key, shortcut or not.
    ''' </summary>
    Private Sub frmSaidaEstoque_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyValue
            Case Keys.F2
                If btnNovo.Enabled Then
                    ' The code box is filled before btnNovo_Click runs.
                    txtCodigo.Text = "99999"
                    btnNovo_Click(sender, e)
                End If
            Case Keys.F3
                Call btnPesquisaOperacao_Click(sender, e)
            Case Keys.F4
                If cboOperacao.Enabled Then Call btnPesquisaProduto_Click(sender, e)
            Case Keys.F5
                If cboOperacao.Enabled Then Call btnAdicionaProduto_Click(sender, e)
            Case Keys.F6
                If cboOperacao.Enabled Then Call btnRemoveProduto_Click(sender, e)
            Case Keys.F7
                If cboOperacao.Enabled Then Call btnAlteraProduto_Click(sender, e)
            Case Keys.F8
                If cboOperacao.Enabled Then Call Button5_Click(sender, e)
            Case Keys.F9
                ' F9 toggles between the two operations; any index other than 0 becomes 0.
                If cboOperacao.Enabled Then
                    If cboOperacao.SelectedIndex = 0 Then
                        cboOperacao.SelectedIndex = 1
                    Else
                        cboOperacao.SelectedIndex = 0
                    End If
                End If
            Case Keys.F10
                btnConfirmarOperacao_Click(sender, e)
            Case Keys.F12
                ' The price lookup opens modally, owned by this form, so focus returns here when
                ' it closes.
                frmConsultaPrecos.Owner = Me
                frmConsultaPrecos.ShowDialog()
        End Select

        e.Handled = True
    End Sub


    ''' <summary>
    ''' Enter is swallowed and turned into Tab, so it moves to the next control instead of reaching
    ''' it.
    ''' </summary>
    Private Sub frmSaidaEstoque_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        Else
            ' Returns early when focus is outside the code box and no code has been typed, so the
            ' apostrophe handling below is skipped in that case.
            If Me.ActiveControl.Name <> "txtCodigo" Then
                If txtCodigo.Text.Trim = "" Then
                    Exit Sub
                End If
            End If
        End If

        ' An apostrophe (character 39) is swallowed and replaced by an End key, which moves the
        ' caret to the end of the field.
        If e.KeyChar = Convert.ToChar(39) Then
            e.Handled = True
            SendKeys.Send("{END}")
        End If
    End Sub


    Private Sub frmSaidaEstoque_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call ConfigForm(Me)
        Call ConfigTab(TabControl1)

        dtvProdutos.ForeColor = Color.Black

        ' The log button is shown only when vAdmin is "3".
        btnLog.Visible = (vAdmin = "3")
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.acessar, "", 0, vdadosoriginais, vdadosatuais, "tborcamentos")
        ' Fills the vendor combo from tbusuario, keeping users whose perfilempresa is above '0'
        ' and whose databloqueio is null.
        EncheComboCondicao2(cboVendedor, "tbusuario", "nome", 0, 2, "perfilempresa", ">", "'0'", "databloqueio", "is", "null")
        EncheComboCondicao(cboCodCondicaoPagamento, "tbcondicoespgto", "descricao", 0, 1, "aplicavela", "<>", "'1'")

        ' The item order matters: index 0 is the quote and index 1 the sale, as F9 and the
        ' zero-stock checks in the lookup assume.
        cboOperacao.Items.Clear()
        cboOperacao.Items.Add("1 - Orçamento")
        cboOperacao.Items.Add("2 - Venda")

        ' The stock parameters are loaded first, so the zero-stock block in the product search
        ' also applies when the form is opened with a Tag.
        Dim vParametros As New clnParametros
        Call vParametros.Buscar("idparametro", 1)
        vbloqorcamentoestoquezero = vParametros.bloqorcamentoestoquezero
        vbloqvendaestoquezero = vParametros.bloqvendaestoquezero
        vpermitirvendaaprazoconsumidor = vParametros.permitirvendaaprazoconsumidor
        ' With a Tag, a new record is started and the Tag text is searched as if typed and left.
        ' The quote operation is selected after that lookup has run.
        If Me.Tag <> "" Then
            Call btnNovo_Click(sender, e)
            txtPesquisaProduto.Text = Me.Tag
            txtPesquisaProduto_LostFocus(sender, e)
            cboOperacao.SelectedIndex = 0
        End If
    End Sub
    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' A numeric code or "<AUT>" means a record is being edited, so Cancel resets the form and
        ' stays open. Otherwise Cancel closes the form.
        If IsNumeric(txtCodigo.Text) Or txtCodigo.Text.Trim = "<AUT>" Then
            LimpaCamposProduto()
            Call LimparForm(Me.GroupBox1)
            txtCodigo.Text = ""
            ' The installment count label goes back to 1.
            lblqtdparcelas.Text = "1"
            txtobservacoes.Text = ""
            txtCodigo.Enabled = True
            LimpaFormSaidaEstoque()
            txtCodigo.Focus()
            AtualizaGridProdutos()
        Else
            Me.Close()
        End If

    End Sub


    Private Sub txtPesquisaProduto_GotFocus(sender As Object, e As EventArgs) Handles txtPesquisaProduto.GotFocus
        txtPesquisaProduto.BackColor = vCorDestaqueCampo
        ' Product fields are kept when the form was opened with a Tag, so the values the Tag
        ' lookup filled are not wiped when focus arrives.
        If Me.Tag = "" Then
            Call LimpaCamposProduto()
        End If
        ' Entering the search box puts the item buttons in "add" mode; alter and remove are turned
        ' off until an item is chosen again.
        btnAdicionaProduto.Enabled = True
        btnAlteraProduto.Enabled = False
        btnRemoveProduto.Enabled = False
    End Sub
    Private Sub txtPesquisaProduto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPesquisaProduto.KeyDown

    End Sub
    Private Sub txtPesquisaProduto_KeyUp(sender As Object, e As KeyEventArgs) Handles txtPesquisaProduto.KeyUp
        If txtPesquisaProduto.Text.Trim.Length = 13 Then
            If IsNumeric(Mid(txtPesquisaProduto.Text, 1, 13)) Then 'POSSIVEL CODIGO DE BARRA COM POSSIVEL DIGITO VERIFICADOR OU JÁ DIGITADO COMPLETO
            Else
                If IsNumeric(Mid(txtPesquisaProduto.Text, 1, 6)) And Not IsNumeric(Mid(txtPesquisaProduto.Text, 7, 1)) And IsNumeric(Mid(txtPesquisaProduto.Text, 8, 6)) Then
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Resolves the typed text to a product when the search box loses focus. Empty text does
    ''' nothing.
    ''' </summary>
    Private Sub txtPesquisaProduto_LostFocus(sender As Object, e As EventArgs) Handles txtPesquisaProduto.LostFocus

        txtPesquisaProduto.BackColor = vCorPadraoCampo

        If txtPesquisaProduto.Text.Trim = "" Then
            Exit Sub
        End If

        Dim vCampo As String = ""
        Dim vOperador As String = ""
        Dim vCriterio As String = txtPesquisaProduto.Text
        Dim vTipo As String = "System.String"
        Dim vDs As New DataSet

        ' The original unit price and discount are reset before each lookup, so values from a
        ' previous product do not carry over.
        vVlUnitarioOriginal = 0
        vVlDesconto = 0


        LimpaCamposProduto()

        Dim vQtd As Decimal = 1
        Dim vInicio As Integer = 1 'SE NÃO DESCOBRIR QUANTIDADE

        'DESCOBRE QUANTIDADE
        vInicio = InStr(txtPesquisaProduto.Text.Trim, "*")
        If vInicio <= 0 Then
            vInicio = 1
        Else
            vInicio = vInicio + 1
            If IsNumeric(Mid(txtPesquisaProduto.Text.Trim, 1, vInicio - 2)) Then
                vQtd = CDec(Mid(txtPesquisaProduto.Text.Trim, 1, vInicio - 2))
            End If
        End If

        vCampo = "descricao"
        vOperador = "Like "
        vCriterio = "'%" & Replace(Mid(txtPesquisaProduto.Text.Trim, vInicio, 100), "'", "''") & "%'"
        ' Non-numeric text is searched with Like on both sides. If its first five characters are
        ' digits it goes to codprodfabricante: "12345ABC" becomes codprodfabricante Like
        ' '%12345ABC%'. Otherwise it goes to descricao.
        If Not IsNumeric(Mid(txtPesquisaProduto.Text.Trim, vInicio, 100)) Then 'é uma descrição
            If IsNumeric(Mid(txtPesquisaProduto.Text.Trim, 1, 5)) Then
                vCampo = "codprodfabricante"
            Else
                vCampo = "descricao"
            End If
            vOperador = "Like "
            vCriterio = "'%" & Replace(Mid(txtPesquisaProduto.Text.Trim, vInicio, 100), "'", "''") & "%'"
        Else 'É UM CÓDIGO NUMÉRICO
            ' Numeric text of 8 or more digits is taken as a barcode and compared as a quoted
            ' string, e.g. codigodebarras = '78912345'. Shorter numbers match codproduto unquoted,
            ' e.g. codproduto = 1234567.
            If Mid(txtPesquisaProduto.Text.Trim, vInicio, 100).Length >= 8 Then 'digitado ou bipado código de barras
                vCampo = "codigodebarras"
                vOperador = "="
                vCriterio = "'" & Mid(txtPesquisaProduto.Text.Trim, vInicio, 100) & "'"
            Else
                vCampo = "codproduto"
                vOperador = "="
                vCriterio = Mid(txtPesquisaProduto.Text.Trim, vInicio, 100) & ""
            End If
        End If
        Dim vProduto As New clnprodutos
        vDs = vProduto.pesquisar(vCampo, vOperador, vCriterio, vTipo)

        ' Only the unquoted codproduto criterion is numeric, because barcode criteria carry quotes
        ' and Like criteria carry % signs. So this manufacturer-code retry happens only for short
        ' numeric codes.
        If vDs.Tables(0).Rows.Count = 0 And IsNumeric(vCriterio) Then
            vDs = vProduto.pesquisar("codfabricante", vOperador, vCriterio, vTipo)
        End If

        If vDs.Tables(0).Rows.Count = 0 Then
            ' The last fallback searches variation barcodes with the same operator and criterion.
            ' Exactly one match is added straight away with quantity 1, and
            ' vEncontrouVariacaoPeloCodigoDeBarras is set for the add handler.
            vDs = vProduto.pesquisarVariacao(0, "b.codigodebarras", vOperador, vCriterio)
            If vDs.Tables(0).Rows.Count = 1 Then
                lblidprodutovariacao.Text = vDs.Tables(0).Rows(0)("idprodutovariacao")
                lblCodigoProduto.Text = vDs.Tables(0).Rows(0)("codproduto")
                lblCodUnd.Text = vDs.Tables(0).Rows(0)("undvenda")
                mskQtdProduto.Text = 1
                mskUnitarioProduto.Text = FormatNumber(vDs.Tables(0).Rows(0)("valorunitarioitem"), 2)
                vEncontrouVariacaoPeloCodigoDeBarras = True
                vDs.Dispose()
                Call btnAdicionaProduto_Click(sender, e)
                Exit Sub
            End If
        End If

        ' Exactly one product row fills the item fields. Zero rows may lead to registration; more
        ' than one row opens the search.
        If vDs.Tables(0).Rows.Count = 1 Then
            ' Any status other than "1" is refused, and the stored block reason is shown.
            If vDs.Tables(0).Rows(0)("statusproduto") <> "1" Then
                MsgBox("Este produto não está ativo" & vbCr & "Motivo: " & vDs.Tables(0).Rows(0)("motivobloqueio"), MsgBoxStyle.Information, Me.Text)
                vDs.Dispose()
                Exit Sub
            End If
            lblDescricaoProduto.Text = vDs.Tables(0).Rows(0)("descricao").ToString.Trim() & ""
            lblDescricaoDetalhada.Text = "" & vDs.Tables(0).Rows(0)("descricaoamp")
            lblEan.Text = vDs.Tables(0).Rows(0)("codigodebarras").ToString.Trim() & ""
            mskUnitarioProduto.Text = vDs.Tables(0).Rows(0)("precodevenda").ToString.Trim()
            vVlUnitarioOriginal = vDs.Tables(0).Rows(0)("precodevenda")


            ' A promotional price above zero replaces the sale price, both on screen and as the
            ' original unit price kept for discounts.
            If Not IsDBNull(vDs.Tables(0).Rows(0)("precopromocional")) Then
                If CDec(vDs.Tables(0).Rows(0)("precopromocional")) > 0 Then
                    mskUnitarioProduto.Text = vDs.Tables(0).Rows(0)("precopromocional").ToString.Trim()
                    vVlUnitarioOriginal = vDs.Tables(0).Rows(0)("precopromocional")
                End If
            End If

            lblprecocusto.Text = vDs.Tables(0).Rows(0)("precocusto").ToString.Trim()
            lblCodUnd.Text = vDs.Tables(0).Rows(0)("undvenda").ToString.Trim()
            lblund.Text = ""
            ' Only a numeric unit code is looked up. Its abbreviation and decimal places are used
            ' only when exactly one unit record is found.
            If IsNumeric(lblCodUnd.Text) Then
                Dim vUnidade As New clnunidades
                vUnidade.codunidade = lblCodUnd.Text
                Call vUnidade.buscar()
                If vUnidade.numregistros = 1 Then
                    lblund.Text = vUnidade.sigla
                    vCasasDecimais = vUnidade.casasdecimais
                End If
                vUnidade = Nothing
            End If

            ' A missing photo is stored as "0".
            If Not IsDBNull(vDs.Tables(0).Rows(0)("foto01")) Then
                lblidfoto.Text = vDs.Tables(0).Rows(0)("foto01")
            Else
                lblidfoto.Text = "0"
            End If
            lblCodigoProduto.Text = vDs.Tables(0).Rows(0)("codproduto").ToString.Trim()
            txtPesquisaProduto.Text = ""

            ' Stock at or below zero turns the stock label red. The item is refused if the block
            ' for the current operation is on: index 0 checks the quote flag, index 1 checks the
            ' sale flag.
            If vDs.Tables(0).Rows(0)("qtdestoqueatual") > 0 Then
                lblEstoqueAtual.ForeColor = Color.Black
            Else
                lblEstoqueAtual.ForeColor = Color.Red

                If vbloqorcamentoestoquezero And cboOperacao.SelectedIndex = 0 Then
                    MsgBox("Produto com estoque abaixo ou igual a zero. Orçamento não permitido!", MsgBoxStyle.Exclamation, Me.Text)
                    lblCodigoProduto.Text = ""
                    txtPesquisaProduto.Focus()
                    vDs.Dispose()
                    Exit Sub
                End If

                If vbloqvendaestoquezero And cboOperacao.SelectedIndex = 1 Then
                    MsgBox("Produto com estoque abaixo ou igual a zero. Venda não permitida!", MsgBoxStyle.Exclamation, Me.Text)
                    lblCodigoProduto.Text = ""
                    txtPesquisaProduto.Focus()
                    vDs.Dispose()
                    Exit Sub
                End If
            End If

            lblEstoqueAtual.Text = "Qtd.: (" & FormatNumber(vDs.Tables(0).Rows(0)("qtdestoqueatual").ToString.Trim(), 2) & ")"

            ' Quantity can be edited unless the product controls unit items and its tipoproduto is
            ' 1.
            mskQtdProduto.Enabled = Not vDs.Tables(0).Rows(0)("controlaritensunitarios") Or vDs.Tables(0).Rows(0)("tipoproduto") <> 1 'TIPO PRODUTO DIFERENTE DE COMPRADO
            mskQtdProduto.Text = "1"

        Else
            If (vDs.Tables(0).Rows.Count = 0) Then

                If vPermitirInclusaoProdutoOrc Then
                    ' Registration is offered only when no product is loaded, the text is not
                    ' numeric and the user may include in frmProdutos. Answering No opens the
                    ' normal search instead.
                    If lblCodigoProduto.Text = "" And Not IsNumeric(txtPesquisaProduto.Text) Then
                        If PodeIncluir("frmProdutos") Then
                            If MsgBox("Deseja incluir um produto novo no Cadastro de Produtos?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Produto não encontrado!") = MsgBoxResult.Yes Then
                                frmProdutosResumido.Owner = Nothing 'limpa dono do formulário
                                frmProdutosResumido.Owner = Me 'coloca o formularuio atual como proprietário
                                frmProdutosResumido.txtDescricao.Text = txtPesquisaProduto.Text
                                frmProdutosResumido.ShowDialog()
                                ' After the dialog closes, the item is logged and added only if
                                ' the product-code label and the record code are both numeric.
                                If IsNumeric(lblCodigoProduto.Text) And IsNumeric(txtCodigo.Text) Then
                                    Call gravaLog(vUsuario, modMileRo.vOperador, "frmProdutos", Me.Text, OpLogAcao.outro, "Cadastro do produto " & lblDescricaoProduto.Text & " durante orçamento de produtos", CInt(lblCodigoProduto.Text), vdadosoriginais, vdadosatuais, "tbprodutos")
                                    btnAdicionaProduto_Click(sender, e)
                                    txtPesquisaProduto.Text = ""
                                End If
                            Else
                                Call btnPesquisaProduto_Click(sender, e)
                            End If
                        End If
                    Else
                        ' A numeric code that matches nothing is reported, cleared, and the search
                        ' is opened.
                        If IsNumeric(txtPesquisaProduto.Text) Then
                            MsgBox("Código/produto não cadastrado", MsgBoxStyle.Exclamation, Me.Text)
                            txtPesquisaProduto.Text = ""
                            Call btnPesquisaProduto_Click(sender, e)
                        End If
                    End If

                Else
                    Call btnPesquisaProduto_Click(sender, e)
                End If

            Else
                Call btnPesquisaProduto_Click(sender, e)
            End If
        End If
        vDs.Dispose()

    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress

    End Sub

    Private Sub txtCodigo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            ' Escape closes the form. Mouse buttons, Backspace, Shift and Space leave the text as
            ' it is.
            Case Keys.LButton, Keys.RButton, Keys.MButton, Keys.Back, Keys.ShiftKey, Keys.Space
                Exit Sub
        End Select

        ' Keys 48-57 are top-row digits, 96-105 numpad digits and 8 is Backspace. Any other key
        ' has its character, in either case, removed from the code, and the caret moves to the end.
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And e.KeyValue <> Keys.Back Then
            txtCodigo.Text = Replace(txtCodigo.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            txtCodigo.SelectionStart = Len(txtCodigo.Text)
        End If
    End Sub

End Class
