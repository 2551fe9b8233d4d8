Imports System.Text

Partial Public Class frmPDV
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The register's state: "ESPERA" (no sale open) or "NOVA" (a sale just ended). Both wait for
    ''' the next sale, which F2, a product search or the first item starts.
    ''' </summary>
    Private Sub funcaoAtiva(ByVal pFuncao As String)
        ' Both states leave New and Exit usable and confirmation off; only the caption differs
        ' between them.
        cmdNovo.Enabled = True
        cmdSair.Enabled = True
        cmdConfirmarOperacao.Enabled = False
        ' "NOVA" gives "PRÓXIMO CLIENTE"; any other value, "ESPERA" included, gives "CAIXA LIVRE".
        lblDescricaoProduto.Text = IIf(pFuncao = "NOVA", "PRÓXIMO CLIENTE", "CAIXA LIVRE")
    End Sub

    ''' <summary>The company logo of the parameters (tbimagens id) in picLogo.</summary>
    Private Sub imagemLogo()
        ' The empty Catch means a failure reading the parameters or the image leaves picLogo as it
        ' was, and the form still opens.
        Try
            Dim vPar As New clnParametros
            vPar.Buscar("idparametro", 1)
            ' The parameter row with idparametro 1 holds the logo id; 0 means no logo is set, so
            ' no image query is made.
            If vPar.logo <> 0 Then
                ' A new clsDados is used only for this call, which gets the table, key column, id,
                ' column name and picLogo as the target box.
                Call New clsDados().retornaBlobDeArquivoMy("tbimagens", "imagemid", vPar.logo, "logo", "", picLogo)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Shows the grid line pLinha in the product fields, ready to be changed or removed.</summary>
    Private Sub mostraItem(ByVal pLinha As Integer)
        ' Header clicks arrive with -1, and an empty grid has no valid index, so these cases
        ' change no field.
        If pLinha < 0 OrElse pLinha >= dtvProdutos.Rows.Count Then Exit Sub
        With dtvProdutos.Rows(pLinha)
            lblItem.Text = .Cells("item").Value
            lblDescricaoProduto.Text = .Cells("descricao").Value
            lblDescricaoDetalhada.Text = .Cells("descricaoamp").Value
            lblEan.Text = .Cells("codigodebarras").Value
            lblund.Text = .Cells("und").Value
            lblCodUnd.Text = .Cells("undvenda").Value
            lblidfoto.Text = .Cells("foto01").Value
            ' Quantity, discount, unit price and total are copied as the grid holds them, without
            ' reformatting.
            mskQtdProduto.Text = .Cells("qtd").Value
            mskDescontoProduto.Text = .Cells("desconto").Value
            mskUnitarioProduto.Text = .Cells("unitario").Value
            lblTotalItem.Text = .Cells("total").Value
            lblprecocusto.Text = .Cells("precocusto").Value
            lblidprodutovariacao.Text = .Cells("idprodutovariacao").Value
            ' The product code is written last because its TextChanged loads the photo from
            ' lblidfoto, which must already hold this row's id.
            lblCodigoProduto.Text = .Cells("codigo").Value
        End With
        ' The buttons get the opposite of mVenda, so a loaded closed sale and an editable quote
        ' differ; the operation search stays enabled in both.
        ConfigButtons(Not mVenda)
        cmdPesquisaOperacao.Enabled = True
    End Sub

    ''' <summary>
    ''' Loads the sale or quote whose code is in txtCodigo. A code with no record shows "&lt;AUT&gt;":
    ''' the operation is created when its first item is added.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.BackColor = vCorPadraoCampo
        ' mVenda is reset first, so an invalid or unknown code never leaves the screen treated as
        ' a closed sale.
        mVenda = False
        ' Text such as "<AUT>" or an empty field is not numeric: nothing is loaded and the field
        ' stays editable.
        If Not IsNumeric(txtCodigo.Text) Then
            txtCodigo.Enabled = True
            Exit Sub
        End If
        Dim oOrcamento As New clnOrcamentos
        oOrcamento.Buscar("idorcamento", txtCodigo.Text)
        If oOrcamento.NumRegistros = 0 Then
            LimpaFormSaidaEstoque()
            txtCodigo.Text = "<AUT>"
            ' With no saved record there is nothing to confirm, so only a new operation can
            ' follow.
            cmdConfirmarOperacao.Enabled = False
            Exit Sub
        End If
        ' The code field stays locked while a stored operation is on screen.
        txtCodigo.Enabled = False
        ' The seller id is copied only when its name was found; otherwise lblIdVendedor keeps its
        ' previous value.
        If BuscaDescricao(cboVendedor, "tbusuario", "codusuario", oOrcamento.codvendedor, "nome") Then
            lblIdVendedor.Text = oOrcamento.codvendedor
        End If
        ' Writing the code fires lblCodCliente_TextChanged, which reloads the customer block; if
        ' the text is unchanged, the event does not fire.
        lblCodCliente.Text = oOrcamento.codcliente
        vDataOrcamento = oOrcamento.dataorcamento
        ' Editing is turned on first and then off again only for type 2. For example, type 2 gives
        ' index 1, read-only and mVenda True; any other type gives index 0 and stays editable.
        ModoEdicao(True)
        If oOrcamento.tipooperacao = 2 Then
            ' Setting the index fires cboOperacao_SelectedIndexChanged; for index 0 it may fill a
            ' default validity, which the stored date below then replaces.
            cboOperacao.SelectedIndex = 1
            ModoEdicao(False)
            mVenda = True
        Else
            cboOperacao.SelectedIndex = 0
        End If
        ' The item grid is refreshed before the payment fields are filled.
        AtualizaGridProdutos()
        If BuscaDescricao(cboCodCondicaoPagamento, "tbcondicoespgto", "codcondicoespgto", oOrcamento.codcondicaopg, "descricao") Then
            lblCodCondicaoPg.Text = oOrcamento.codcondicaopg
        End If
        ' Only a valid stored date replaces the field; otherwise the default validity or the
        ' current text stays.
        If IsDate(oOrcamento.validade) Then mskValidade.Text = Format(oOrcamento.validade, "dd/MM/yyyy")
        ' FormatNumber follows the current culture; with a comma decimal, 5 shows as "5,00", the
        ' form that the discount KeyUp checks expect.
        mskDescontoPg.Text = FormatNumber(oOrcamento.desconto, 2)
        mskAcrescimoPg.Text = FormatNumber(oOrcamento.acrescimo, 2)
        mskPrazoPgDias.Text = oOrcamento.prazopgdias
        lblValorTotalPg.Text = FormatNumber(oOrcamento.valortotal, 2)
        lblHash.Text = oOrcamento.autenticacao
        ' Unchecking fires chkCancelar_CheckedChanged, which returns at its first test because the
        ' box is unchecked.
        chkCancelar.Checked = False
        cmdImprimir.Enabled = True
        ' Printing is allowed for a loaded operation, and New stays off while it is shown.
        cmdNovo.Enabled = False
    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
    End Sub

    Private Sub txtCodigo_KeyUp(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyUp
        ' Escape closes the register from this field.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
        ' Only digits (top row 48-57, keypad 96-105) and Backspace stay in the code.
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And e.KeyValue <> Keys.Back Then
            ' KeyUp runs after the character is in the text, so it is removed again;
            ' CompareMethod.Text ignores case. For example, "12a" gives KeyValue 65, Chr(65) is
            ' "A", and the text becomes "12".
            txtCodigo.Text = Replace(txtCodigo.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            ' Replacing the text moves the caret, so it is put back at the end.
            txtCodigo.SelectionStart = Len(txtCodigo.Text)
        End If
    End Sub

    ''' <summary>Starts a new sale: the screen is cleared, for the consumer customer and the logged seller.</summary>
    Private Sub cmdNovo_Click(sender As Object, e As EventArgs) Handles cmdNovo.Click
        ' The form is cleared before mVenda and the code are reset, so the new sale starts from
        ' empty fields.
        LimpaFormSaidaEstoque()
        mVenda = False
        txtCodigo.Text = "<AUT>"
        ' Index 1 is a sale, so the quote validity default in cboOperacao_SelectedIndexChanged is
        ' not applied.
        cboOperacao.SelectedIndex = 1
        lblCodCliente.Text = vCodClienteConsumidor
        ' A seller already chosen is kept; only a non-numeric id falls back to the logged user.
        If Not IsNumeric(lblIdVendedor.Text) Then lblIdVendedor.Text = varCodUsuario
        ModoEdicao(True)
        cmdConfirmarOperacao.Enabled = False
        ' Focus goes to the product search, whose LostFocus does the lookup.
        txtPesquisaProduto.Focus()
    End Sub

    ''' <summary>
    ''' Prints the operation on screen: with direct printing (chkImpressora) the receipt (rptCupom)
    ''' goes to the coupon printer; otherwise frmImprimeVenda asks how to print it.
    ''' </summary>
    Private Sub cmdImprimir_Click(sender As Object, e As EventArgs) Handles cmdImprimir.Click
        ' Only a stored operation, with a numeric code, can print; "<AUT>" returns here.
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        If Not chkImpressora.Checked Then
            btnImprimir_Click(sender, e)
            Exit Sub
        End If
        Dim vSql As New StringBuilder
        ' The query takes the code as @p0. Items are joined with Inner Join, so an operation with
        ' no items returns no rows; customer, product, unit and condition use Left Join, so
        ' missing ones come back as nulls.
        vSql.Append("Select o.idorcamento, o.dataorcamento, o.horarioorcamento, c.nomerazao, c.telefonecelular, c.cpf, c.naturezajuridica, ")
        vSql.Append("i.item, i.codproduto, p.descricaored, i.qtd, u.sigla as und, i.unitario, i.desconto as descontoitem, ")
        vSql.Append("cp.descricao as condicaopgto, pa.msgrptcompvendas ")
        vSql.Append("From cat.tborcamentos o Inner Join cat.tborcamentositens i On i.idorcamento = o.idorcamento ")
        vSql.Append("Left Join cat.tbclientes c On c.codcliente = o.codcliente Left Join cat.tbprodutos p On p.codproduto = i.codproduto ")
        vSql.Append("Left Join cat.tbunidades u On u.codunidade = i.codund Left Join cat.tbcondicoespgto cp On cp.codcondicoespgto = o.codcondicaopg ")
        ' The single parameter row is joined onto every item row, so the receipt message repeats
        ' on each row.
        vSql.Append("Left Join cat.tbparametros pa On pa.idparametro = 1 Where o.idorcamento = @p0 Order By i.item")
        dsPrint = New clsDados().RetornarDataSet(vSql.ToString, CInt(txtCodigo.Text))
        ' Columns filled from a query can come back read-only, and the null replacement below
        ' needs to write to them.
        For Each vColuna As DataColumn In dsPrint.Tables(0).Columns
            vColuna.ReadOnly = False
        Next
        For Each vLinha As DataRow In dsPrint.Tables(0).Rows
            For Each vColuna As DataColumn In dsPrint.Tables(0).Columns
                ' Only string columns get "" in place of DBNull; numeric and date nulls stay
                ' DBNull.
                If IsDBNull(vLinha(vColuna)) And vColuna.DataType Is GetType(String) Then vLinha(vColuna) = ""
            Next
        Next
        ' The check comes after the loops, which do nothing on an empty table.
        If dsPrint.Tables(0).Rows.Count = 0 Then Exit Sub
        If picImagem.Image Is Nothing Then GerarQRCode()
        ' paginaAtual starts at 1 for each print job.
        paginaAtual = 1
        ' The printer dialog opens only when no coupon printer is configured.
        MostrarCaixaDeImpressoras = (vImpressoraCupom = "")
        Try
            ' The printer name is set only when one is configured; any print exception, such as an
            ' unknown printer name, is shown as a message instead of stopping the form.
            If vImpressoraCupom <> "" Then pdoc.PrinterSettings.PrinterName = vImpressoraCupom
            pdoc.Print()
        Catch ex As Exception
            MsgBox("Não foi possível imprimir o cupom: " & ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        End Try
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Me.Close()
    End Sub

    ''' <summary>F9 inside the payment conditions: switches between quote and sale.</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Any index other than 0, including -1, switches to 0; each change fires
        ' cboOperacao_SelectedIndexChanged.
        If cboOperacao.SelectedIndex = 0 Then
            cboOperacao.SelectedIndex = 1
        Else
            cboOperacao.SelectedIndex = 0
        End If
    End Sub

    Private Sub frmPDV_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
    End Sub

    ''' <summary>While a sale has items (Sair disabled) the user cannot close the register.</summary>
    Private Sub frmPDV_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only UserClosing is blocked; other close reasons, such as a system shutdown, still close
        ' the form.
        If e.CloseReason = CloseReason.UserClosing And Not cmdSair.Enabled Then e.Cancel = True
    End Sub

    ''' <summary>Enter moves on to the next field, as Tab; a scanner's Enter thus looks the product up.</summary>
    Private Sub frmPDV_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Marking the key handled keeps the Return character from reaching the field.
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
            ' The sent Tab moves focus, which fires the LostFocus of the field left, such as the
            ' product lookup of txtPesquisaProduto.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub cboCodCondicaoPagamento_LostFocus(sender As Object, e As EventArgs) Handles cboCodCondicaoPagamento.LostFocus
        cboCodCondicaoPagamento.BackColor = vCorPadraoCampo
        ' An empty text leaves lblCodCondicaoPg as it was.
        If cboCodCondicaoPagamento.Text.Trim = "" Then Exit Sub
        ' The lookup goes from description to code, with lblCodCondicaoPg as the target; on
        ' failure the combo and the label are both cleared.
        If Not BuscaDescricao(lblCodCondicaoPg, "tbcondicoespgto", "descricao", cboCodCondicaoPagamento.Text, "codcondicoespgto") Then
            MsgBox("Condição de pagamento não cadastrada", vbInformation, Me.Text)
            cboCodCondicaoPagamento.Text = ""
            lblCodCondicaoPg.Text = ""
        End If
    End Sub

    ''' <summary>The condition picked gives its code to lblCodCondicaoPg, which recalculates the total to pay.</summary>
    Private Sub cboCodCondicaoPagamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodCondicaoPagamento.SelectedIndexChanged
        If Trim(cboCodCondicaoPagamento.Text) = "" Then Exit Sub
        ' Here BuscaCodigoLabel fills the code; on failure only the combo text is cleared.
        If Not BuscaCodigoLabel(lblCodCondicaoPg, "tbcondicoespgto", "descricao", cboCodCondicaoPagamento.Text, "codcondicoespgto") Then
            MsgBox("Condição de pagamento não cadastrada", vbInformation, Me.Text)
            cboCodCondicaoPagamento.Text = ""
        End If
    End Sub

    Private Sub cboOperacao_GotFocus(sender As Object, e As EventArgs) Handles cboOperacao.GotFocus
        cboOperacao.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboOperacao_LostFocus(sender As Object, e As EventArgs) Handles cboOperacao.LostFocus
        cboOperacao.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>A quote (index 0) takes the validity the parameters give when it has none.</summary>
    Private Sub cboOperacao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboOperacao.SelectedIndexChanged
        ' A date already valid is kept. For example, with vPrazoValidadeOrcamento 15 an empty
        ' field gets today plus 15 days in "dd/MM/yyyy".
        If cboOperacao.SelectedIndex = 0 And Not IsDate(mskValidade.Text) Then
            mskValidade.Text = Date.Today.AddDays(vPrazoValidadeOrcamento).ToString("dd/MM/yyyy")
        End If
    End Sub

    ''' <summary>Discounts are open only to a seller whose user record allows them (podedesconto).</summary>
    Private Sub cboVendedor_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboVendedor.SelectedValueChanged
        ' An empty name returns without touching the discount permission.
        If Trim(cboVendedor.Text) = "" Then Exit Sub
        ' An unknown name clears the combo and returns before PermitirDesconto, so the previous
        ' permission stays.
        If Not BuscaCodigoLabel(lblIdVendedor, "tbusuario", "nome", cboVendedor.Text, "codusuario") Then
            MsgBox("Vendedor não cadastrado", vbInformation, Me.Text)
            cboVendedor.Text = ""
            Exit Sub
        End If
        Dim oUsuario As New clnUsuario
        oUsuario.Buscar("codusuario", lblIdVendedor.Text)
        ' AndAlso reads podedesconto only when exactly one user was found; none or several deny
        ' discounts.
        PermitirDesconto(oUsuario.NumRegistros = 1 AndAlso oUsuario.podedesconto)
    End Sub

    ''' <summary>
    ''' Cancels the operation on screen (with permission to delete and the user's confirmation): it
    ''' goes back to a quote and, when it was a closed sale, the stock, cash, receivables and
    ''' seller's commission it gave are undone.
    ''' </summary>
    Private Sub chkCancelar_CheckedChanged(sender As Object, e As EventArgs) Handles chkCancelar.CheckedChanged
        ' Unchecking by code also runs this handler and returns here, so resetting the box does
        ' not loop.
        If Not chkCancelar.Checked Or Not IsNumeric(txtCodigo.Text) Then Exit Sub
        If Not PodeExcluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            chkCancelar.Checked = False
            Exit Sub
        End If
        If MsgBox("Confirma o cancelamento da operação nº " & txtCodigo.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) <> MsgBoxResult.Yes Then
            chkCancelar.Checked = False
            Exit Sub
        End If
        ' The code is read once into vId, and every undo step below uses it.
        Dim vId As Integer = CInt(txtCodigo.Text)
        ' Only a closed sale had stock, cash, receivables and commission applied; a quote only
        ' changes its type.
        If mVenda Then
            ' "+" puts the sold quantities back into stock.
            Call New clnprodutos().atualizarEstoqueUsadoEmVenda(vId, "+")
            Call New clnCaixamovimento().ExcluirMvAutomatico("idorcamento", vId)
            ' "R" limits the removal to the receivable movements of this operation.
            Call New clnContacorrente().ExcluirMvAutomatico("idorcamento", vId, "R")
            atualizacomissaovendedor(vId, 1, True, 0)
            atualizacomissaovendedor(vId, 2, True, 0)
        End If
        ' Type "1" makes it a quote again, so loading it later gives index 0 and editing mode.
        Call New clnOrcamentos().MudaOperacao("1", vId)
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "CANCELAMENTO DA VENDA", vId, vdadosoriginais, vdadosatuais, "tborcamentos")
        chkCancelar.Checked = False
        ' Re-enabling Sair lifts the block in frmPDV_FormClosing.
        cmdSair.Enabled = True
        LimparPDV()
        funcaoAtiva("ESPERA")
    End Sub

    Private Sub dtvProdutos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtvProdutos.CellClick
        ' A click on cell content raises both events, so mostraItem can run twice; it only copies
        ' values, so this repeats the same result.
        dtvProdutos_CellContentClick(sender, e)
    End Sub

    Private Sub dtvProdutos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtvProdutos.CellContentClick
        ' The header row has index -1 and is skipped.
        If e.RowIndex >= 0 Then
            mostraItem(e.RowIndex)
        End If
    End Sub

    Private Sub dtvProdutos_CurrentCellChanged(sender As Object, e As EventArgs) Handles dtvProdutos.CurrentCellChanged
        ' CurrentRow can be Nothing, for instance on an empty grid; the exception is swallowed and
        ' the fields stay as they were.
        Try
            mostraItem(dtvProdutos.CurrentRow.Index)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dtvProdutos_DoubleClick(sender As Object, e As EventArgs) Handles dtvProdutos.DoubleClick
    End Sub

    ''' <summary>The customer's data (name, document, address, contacts and credit left) on screen.</summary>
    Private Sub lblCodCliente_TextChanged(sender As Object, e As EventArgs) Handles lblCodCliente.TextChanged
        ' Only the name is cleared first; for a non-numeric or unknown code the other labels keep
        ' the previous customer's data.
        lblNomeRazao.Text = ""
        If Not IsNumeric(lblCodCliente.Text) Then Exit Sub
        Dim oCliente As New clnclientes
        oCliente.codcliente = CInt(lblCodCliente.Text)
        oCliente.buscar()
        If oCliente.NumRegistros = 0 Then Exit Sub
        lblNomeRazao.Text = oCliente.nomerazao & ""
        ' "J" shows the CNPJ and any other value the CPF; & "" turns Nothing into an empty string.
        lblCpfCnpj.Text = MascaraCpfCnpj(IIf(oCliente.naturezajuridica = "J", oCliente.cnpj, oCliente.cpf) & "", oCliente.naturezajuridica & "")
        lblInscricaoEstadual.Text = oCliente.inscricaoestadual & ""
        ' Trim drops leftover spaces when the number or complement is empty.
        lblEndereco.Text = Trim(oCliente.logradouroe & " " & oCliente.numeroe & " " & oCliente.complementoe)
        lblbairro.Text = oCliente.bairroe & ""
        lblCep.Text = oCliente.cepe & ""
        lblCidade.Text = oCliente.cidadee & ""
        lblUf.Text = oCliente.ufe & ""
        lblTelefone.Text = Trim(oCliente.telefonegeral & " " & oCliente.telefonecelular)
        lblEmail.Text = oCliente.emailgeral & ""
        lblSaldoCliente.Text = FormatNumber(SaldoCliente(lblCodCliente.Text), 2)
    End Sub

    ''' <summary>The product's first photo (tbimagens id in lblidfoto) follows the product shown.</summary>
    Private Sub lblCodigoProduto_TextChanged(sender As Object, e As EventArgs) Handles lblCodigoProduto.TextChanged
        ' The photo is cleared first, so a product without a valid photo id shows none.
        picFoto01.Image = Nothing
        If IsNumeric(lblCodigoProduto.Text) And IsNumeric(lblidfoto.Text) Then
            ' Product photos are read from the same "logo" column of tbimagens.
            Call New clsDados().retornaBlobDeArquivoMy("tbimagens", "imagemid", lblidfoto.Text, "logo", "", picFoto01)
        End If
    End Sub

    Private Sub lblNomeRazao_Click(sender As Object, e As EventArgs) Handles lblNomeRazao.Click
    End Sub

    Private Sub txtPesquisaProduto_TextChanged(sender As Object, e As EventArgs) Handles txtPesquisaProduto.TextChanged
    End Sub

    ''' <summary>
    ''' The text typed or scanned finds the product: "qtd*" before it gives the quantity; digits
    ''' are the code (8 or more, the barcode, also of a grade variation, which goes in at once);
    ''' other text the description or, starting with 5 digits, the maker's code. One active
    ''' product fills the fields; none or several open the product search.
    ''' </summary>
    Private Sub txtPesquisaProduto_LostFocus(sender As Object, e As EventArgs) Handles txtPesquisaProduto.LostFocus
        Label3.ForeColor = SystemColors.ButtonShadow
        If txtPesquisaProduto.Text.Trim = "" Then Exit Sub
        Dim vTexto As String = txtPesquisaProduto.Text.Trim
        Dim vQtd As Decimal = 1
        Dim vInicio As Integer = InStr(vTexto, "*")
        ' For example, "3*7891234567890" gives vInicio 3, prefix "3" and vQtd 3; with no "*"
        ' vInicio is 0 and the whole text is the term. A non-numeric prefix keeps vQtd 1, and the
        ' term is still the text after "*".
        If vInicio > 0 AndAlso IsNumeric(Mid(vTexto, 1, vInicio - 1)) Then vQtd = CDec(Mid(vTexto, 1, vInicio - 1))
        Dim vTermo As String = Mid(vTexto, vInicio + 1, 100)
        Dim vCampo As String = "descricao"
        Dim vOperador As String = "Like "
        ' Single quotes are doubled for the SQL literal, and % makes the description match
        ' anywhere.
        Dim vCriterio As String = "'%" & Replace(vTermo, "'", "''") & "%'"
        ' For example, "123" searches codproduto = 123; a 13-digit code searches codigodebarras =
        ' '...'; "12345ABC" searches codprodfabricante with the same Like pattern.
        If IsNumeric(vTermo) Then
            vOperador = "="
            If vTermo.Length >= 8 Then
                vCampo = "codigodebarras"
                vCriterio = "'" & vTermo & "'"
            Else
                vCampo = "codproduto"
                vCriterio = vTermo
            End If
        ElseIf IsNumeric(Mid(vTermo, 1, 5)) Then
            vCampo = "codprodfabricante"
        End If
        ' Price and discount state are reset before searching, so a failed lookup leaves no stale
        ' price.
        vVlUnitarioOriginal = 0
        vVlDesconto = 0
        LimpaCamposProduto()
        vEncontrouVariacaoPeloCodigoDeBarras = False
        Dim vProduto As New clnprodutos
        Dim vDs As DataSet = vProduto.pesquisar(vCampo, vOperador, vCriterio, "System.String")
        ' Variations are searched only for a barcode that matched no product.
        If vDs.Tables(0).Rows.Count = 0 And vCampo = "codigodebarras" Then
            vDs = vProduto.pesquisarVariacao(0, "b.codigodebarras", vOperador, vCriterio)
            ' Exactly one variation goes straight to cmdAdicionaProduto_Click; the status and
            ' stock checks below are not run on this path, and the unit lookup is not done either.
            If vDs.Tables(0).Rows.Count = 1 Then
                lblidprodutovariacao.Text = vDs.Tables(0).Rows(0)("idprodutovariacao")
                lblCodUnd.Text = vDs.Tables(0).Rows(0)("undvenda").ToString
                lblDescricaoProduto.Text = vDs.Tables(0).Rows(0)("descricao").ToString.Trim
                lblCodigoProduto.Text = vDs.Tables(0).Rows(0)("codproduto")
                mskQtdProduto.Text = FormatNumber(vQtd, vCasasDecimais)
                mskUnitarioProduto.Text = FormatNumber(vDs.Tables(0).Rows(0)("valorunitarioitem"), 2)
                vEncontrouVariacaoPeloCodigoDeBarras = True
                txtPesquisaProduto.Text = ""
                cmdAdicionaProduto_Click(sender, e)
                Exit Sub
            End If
        End If
        ' Zero or several products open the search dialog.
        If vDs.Tables(0).Rows.Count <> 1 Then
            cmdPesquisaProduto_Click(sender, e)
            Exit Sub
        End If
        Dim vLinha As DataRow = vDs.Tables(0).Rows(0)
        ' Only status "1" passes; any other status shows motivobloqueio and fills nothing more.
        If vLinha("statusproduto").ToString <> "1" Then
            MsgBox("Este produto não está ativo" & vbCr & "Motivo: " & vLinha("motivobloqueio").ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        lblDescricaoProduto.Text = vLinha("descricao").ToString.Trim
        lblDescricaoDetalhada.Text = vLinha("descricaoamp").ToString
        lblEan.Text = vLinha("codigodebarras").ToString.Trim
        ' For example, a sale price of 10 with a promotional price of 8 gives 8; a promotional
        ' price of 0 or null keeps 10, and a null sale price gives 0.
        vVlUnitarioOriginal = If(IsDBNull(vLinha("precodevenda")), 0, vLinha("precodevenda"))
        If Not IsDBNull(vLinha("precopromocional")) AndAlso CDec(vLinha("precopromocional")) > 0 Then vVlUnitarioOriginal = vLinha("precopromocional")
        mskUnitarioProduto.Text = FormatNumber(vVlUnitarioOriginal, 2)
        lblprecocusto.Text = FormatNumber(If(IsDBNull(vLinha("precocusto")), 0, vLinha("precocusto")), 2)
        lblCodUnd.Text = vLinha("undvenda").ToString
        Dim vUnidade As New clnunidades
        ' The unit is looked up only for a numeric code; when found, it sets the abbreviation and
        ' the decimal places used for the quantity below.
        If IsNumeric(lblCodUnd.Text) Then
            vUnidade.codunidade = lblCodUnd.Text
            vUnidade.buscar()
            If vUnidade.numregistros = 1 Then
                lblund.Text = vUnidade.sigla
                vCasasDecimais = vUnidade.casasdecimais
            End If
        End If
        ' lblidfoto is set before the product code, because the code's TextChanged reads it to
        ' load the photo.
        lblidfoto.Text = IIf(IsDBNull(vLinha("foto01")), "0", vLinha("foto01").ToString)
        lblCodigoProduto.Text = vLinha("codproduto").ToString
        txtPesquisaProduto.Text = ""
        Dim vEstoque As Decimal = If(IsDBNull(vLinha("qtdestoqueatual")), 0, vLinha("qtdestoqueatual"))
        lblEstoqueAtual.Text = "Qtd.: (" & FormatNumber(vEstoque, 2) & ")"
        lblEstoqueAtual.ForeColor = IIf(vEstoque > 0, Color.Black, Color.Red)
        ' For example, stock 0 in a quote with vbloqorcamentoestoquezero True is blocked, while
        ' the same product in a sale passes if vbloqvendaestoquezero is False. Clearing the code
        ' also clears the photo.
        If vEstoque <= 0 And ((vbloqorcamentoestoquezero And cboOperacao.SelectedIndex = 0) Or (vbloqvendaestoquezero And cboOperacao.SelectedIndex = 1)) Then
            MsgBox("Produto com estoque abaixo ou igual a zero. Operação não permitida!", MsgBoxStyle.Exclamation, Me.Text)
            lblCodigoProduto.Text = ""
            Exit Sub
        End If
        ' The quantity uses the unit's decimals; for example, 3 with 3 places shows "3,000".
        mskQtdProduto.Text = FormatNumber(vQtd, vCasasDecimais)
        ' The quantity field is locked when the product controls unit items and tipoproduto is 1.
        mskQtdProduto.Enabled = Not (vLinha("controlaritensunitarios") And vLinha("tipoproduto") = 1)
        chkInativo.Checked = False
    End Sub

    ''' <summary>
    ''' A code of authentication no other quote has: the moment (date and time digits) and the
    ''' seller, so two registers saving at once do not share it.
    ''' </summary>
    Private Function GeraCodValidacao(ByVal pData As String, ByVal pHora As String, ByVal pVendedor As String) As String
        ' Separators such as "/" and ":" are dropped, and only the digits of date then time are
        ' kept; the trimmed seller is appended and the result is cut to 100 characters. For
        ' example, time "14:30:05" and seller " 7 " end the code in "1430057".
        Return Mid(New String((pData & pHora).Where(AddressOf Char.IsDigit).ToArray) & pVendedor.Trim, 1, 100)
    End Function

    ''' <summary>Whether the unit (code or abbreviation of tbunidades) is sold by area (height x width).</summary>
    Private Function unidadeDeArea(ByVal pUnidade As String) As Boolean
        ' A numeric value is matched against codunidade, for example "3"; any other value against
        ' sigla, for example "M2". The trimmed value goes in as @p0, and Nothing becomes "".
        Dim ds As DataSet = New clsDados().RetornarDataSet("select unidadedearea from cat.tbunidades where " &
                                                           If(IsNumeric(pUnidade), "codunidade", "sigla") & " = @p0", (pUnidade & "").Trim)
        ' AndAlso avoids reading an empty table; no row, a null or a false flag gives False.
        Return ds.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(ds.Tables(0).Rows(0)(0)) AndAlso CBool(ds.Tables(0).Rows(0)(0))
    End Function

End Class
