Partial Public Class frmEntradaestoque
    Inherits System.Windows.Forms.Form

#Region "Produtos"
    ''' <summary>
    ''' Fills Dgv1 with the products of the entry in txtCodigo and shows their total: quantity times
    ''' unit price, less the discount, plus the IPI (ICMS is already inside the price).
    ''' </summary>
    Private Sub atualizagridprodutos()
        ' The grid is cleared before anything else. If txtCodigo is not numeric, no query runs,
        ' the grid stays empty and the total shows 0 with two decimals instead of the previous
        ' entry's rows.
        Dgv1.Rows.Clear()
        Dim vTotal As Decimal = 0
        If IsNumeric(txtCodigo.Text) Then
            Dim vItens As New clnEntradaestoqueprodutos
            ' Each row of the first table from PesquisarGrid becomes one grid row. Rows.Add fills
            ' cells by position, so the order of these values must match the column order of Dgv1.
            For Each r As DataRow In vItens.PesquisarGrid(CInt(txtCodigo.Text)).Tables(0).Rows
                Dgv1.Rows.Add(r("identradaestoqueprodutos"), r("descricao"), r("codprodfornecedor"), FormatNumber(r("qtd"), 3),
                              FormatNumber(r("unitario"), 2), CBool(r("controlaritensunitarios")))
                ' The arithmetic uses the DataRow's Object values directly. Example: qtd 10,
                ' unitario 2,50, desconto 1,00 and valoripi 0,75 add 25,00 − 1,00 + 0,75 = 24,75
                ' to the total.
                vTotal += r("qtd") * r("unitario") - r("desconto") + r("valoripi")
            Next
        End If
        lbltotalpedido.Text = FormatNumber(vTotal, 2)
        ' After every reload the item fields and the selected id are cleared, so they never point
        ' at a row that was just changed or removed.
        limpaitem()
    End Sub

    ''' <summary>
    ''' Empties the product grid without querying and resets the item fields. Unlike
    ''' atualizagridprodutos, it leaves lbltotalpedido as it was.
    ''' </summary>
    Private Sub limpagridprodutos()
        Dgv1.Rows.Clear()
        limpaitem()
    End Sub

    ''' <summary>
    ''' LimparForm(GroupBox3) resets the item box, and the three code labels are also blanked here.
    ''' An empty lblidentradaestoqueprodutos makes edit and remove refuse to run.
    ''' </summary>
    Private Sub limpaitem()
        LimparForm(GroupBox3)
        lblcodproduto.Text = ""
        lblundcompra.Text = ""
        lblidentradaestoqueprodutos.Text = ""
    End Sub

    ''' <summary>
    ''' Starting a new item only clears the fields and moves focus to the product combo. Nothing is
    ''' written until btnadd is pressed.
    ''' </summary>
    Private Sub btnadditem_Click(sender As Object, e As EventArgs) Handles btnadditem.Click
        limpaitem()
        cbocodproduto.Focus()
    End Sub

    ''' <summary>Checks the product fields; returns the messages, "" when all is right.</summary>
    Private Function criticaitem() As String
        ' Each failed check appends its message and a carriage return, so all problems show
        ' together in one MsgBox. An empty result means the item may be saved.
        Dim vMsg As New System.Text.StringBuilder
        ' Items are stored against the entry's code, so the entry must already be saved and
        ' txtCodigo must hold a number.
        If Not IsNumeric(txtCodigo.Text) Then vMsg.Append("Grave a entrada antes de incluir os produtos").Append(Chr(13))
        ' lblcodproduto is filled only by the product combo handlers. A description that was not
        ' found leaves it empty, and the check fails here.
        If Not IsNumeric(lblcodproduto.Text) Then vMsg.Append("Informe o produto").Append(Chr(13))
        ' OrElse keeps CDec from running on non-numeric text. Zero and negative quantities are
        ' refused, so "0,000" fails.
        If Not IsNumeric(mskqtd.Text) OrElse CDec(mskqtd.Text) <= 0 Then vMsg.Append("Informe a quantidade").Append(Chr(13))
        ' A unit price of zero passes this check; only text that is not numeric is refused.
        If Not IsNumeric(mskunitario.Text) Then vMsg.Append("Informe o valor unitário").Append(Chr(13))
        Return vMsg.ToString
    End Function

    ''' <summary>
    ''' Builds the item from the form fields. Callers run criticaitem first, because the CInt and
    ''' CDec calls below would throw on the fields it checks.
    ''' </summary>
    Private Function dadositem() As clnEntradaestoqueprodutos
        Dim vItem As New clnEntradaestoqueprodutos
        vItem.identradaestoque = CInt(txtCodigo.Text)
        vItem.codproduto = CInt(lblcodproduto.Text)
        vItem.descricao = cbocodproduto.Text
        vItem.codprodfornecedor = txtcodprodfornecedor.Text
        ' The purchase unit is optional. With an empty or non-numeric label, undcompra keeps the
        ' value a new instance already holds.
        If IsNumeric(lblundcompra.Text) Then vItem.undcompra = CInt(lblundcompra.Text)
        vItem.ncmsh = txtncmsh.Text
        vItem.cst = txtcst.Text
        vItem.cfop = cbocfop.Text
        vItem.qtd = CDec(mskqtd.Text)
        vItem.unitario = CDec(mskunitario.Text)
        ' total is derived, not typed: qtd 4,000 and unitario 12,50 give 50,00. Discount and IPI
        ' are stored separately and are not applied to it here.
        vItem.total = vItem.qtd * vItem.unitario
        ' Prefixing "0" lets an empty optional box convert to 0: "" becomes "0", while "5,00"
        ' becomes "05,00", which is still 5. The same trick is used for every tax field below.
        vItem.desconto = CDec("0" & mskdesconto.Text)
        vItem.bcalcicms = CDec("0" & mskbcalcicms.Text)
        vItem.aliqicms = CDec("0" & mskaliqicms.Text)
        vItem.valoricms = CDec("0" & mskvaloricms.Text)
        vItem.bcalcipi = CDec("0" & mskbcalcipi.Text)
        vItem.aliqipi = CDec("0" & mskaliqipi.Text)
        vItem.valoripi = CDec("0" & mskvaloripi.Text)
        Return vItem
    End Function

    ''' <summary>
    ''' The steps run in order: validate, save, then reload. If Gravar throws, the message is shown
    ''' and the grid and fields stay as they were, so the user can correct and retry.
    ''' </summary>
    Private Sub btnadd_Click(sender As Object, e As EventArgs) Handles btnadd.Click
        Dim vMsg As String = criticaitem()
        If vMsg <> "" Then
            MsgBox(vMsg, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Try
            ' No identradaestoqueprodutos is copied to this object before Gravar, unlike the edit
            ' path. A row selected in the grid is therefore not used here.
            dadositem().Gravar()
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' The reload recomputes lbltotalpedido and, through limpaitem, empties the fields for the
        ' next product. Focus then returns to the product combo for fast sequential entry.
        atualizagridprodutos()
        cbocodproduto.Focus()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' The selected row's id lives in lblidentradaestoqueprodutos and is set by mostraitem.
        ' Empty text means no row is selected or the fields were cleared.
        If Not IsNumeric(lblidentradaestoqueprodutos.Text) Then
            MsgBox("Selecione na lista o produto que deseja alterar", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim vMsg As String = criticaitem()
        If vMsg <> "" Then
            MsgBox(vMsg, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' The field mapping is the same as for an insert, plus the row id, so Editar is aimed at
        ' the record selected in the grid.
        Dim vItem As clnEntradaestoqueprodutos = dadositem()
        vItem.identradaestoqueprodutos = CInt(lblidentradaestoqueprodutos.Text)
        Try
            vItem.Editar()
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' The reload also clears the fields and the selected id, so a second press of edit
        ' requires picking the row again.
        atualizagridprodutos()
    End Sub

    Private Sub btnremove_Click(sender As Object, e As EventArgs) Handles btnremove.Click
        If Not IsNumeric(lblidentradaestoqueprodutos.Text) Then
            MsgBox("Selecione na lista o produto que deseja remover", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' The confirmation names the product by the combo text, which
        ' lblidentradaestoqueprodutos_TextChanged filled from the selected row.
        If MsgBox("Deseja remover: " & cbocodproduto.Text & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção") = MsgBoxResult.Yes Then
            Dim vItem As New clnEntradaestoqueprodutos
            vItem.identradaestoqueprodutos = CInt(lblidentradaestoqueprodutos.Text)
            vItem.Excluir()
            atualizagridprodutos()
        End If
    End Sub

    ''' <summary>Posts the entry's products to stock (clnprodutos.atualizarEstoqueCompra) and locks them.</summary>
    Private Sub btnAtualizaEstoque_Click(sender As Object, e As EventArgs) Handles btnAtualizaEstoque.Click
        ' The stock update needs a saved entry and at least one product row in the grid. Or
        ' evaluates both sides, which does no harm here because neither side converts text.
        If Not IsNumeric(txtCodigo.Text) Or Dgv1.Rows.Count = 0 Then
            MsgBox("Inclua os produtos da entrada antes de atualizar o estoque", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' Only an explicit Yes continues. No, or closing the box, leaves the stock untouched.
        If MsgBox("Confirma a atualização do estoque com os produtos desta entrada?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção") <> MsgBoxResult.Yes Then Exit Sub
        Dim vProdutos As New clnprodutos
        ' Only the entry code is passed, together with "+" and the state of chkAtuPrecoVenda. The
        ' rows come from that code, not from the grid.
        vProdutos.atualizarEstoqueCompra(CInt(txtCodigo.Text), "+", chkAtuPrecoVenda.Checked)
        ' The log entry is recorded against this entry's code in tbentradaestoque, with
        ' vdadosoriginais and vdadosatuais as they currently stand.
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Estoque atualizado", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tbentradaestoque")
        ' Only the label is set to today's date here, converted to text in the current culture.
        lblDataAtualizacaoestoque.Text = Date.Today
        ' Passing False to statusBotoesProdutos carries out the locking described in the summary,
        ' once the stock has been updated.
        statusBotoesProdutos(False)
        MsgBox("Estoque atualizado com sucesso", MsgBoxStyle.Information, Me.Text)
    End Sub

    ''' <summary>Shows the product of line pLinha in the fields, through lblidentradaestoqueprodutos.</summary>
    Private Sub mostraitem(ByVal pLinha As Integer)
        ' Only the id is copied. Setting the label's text raises its TextChanged handler, which
        ' loads the full item. Choosing the same id again does not fire it, because the text does
        ' not change.
        lblidentradaestoqueprodutos.Text = Dgv1.Rows(pLinha).Cells("idpedidoprodutos").Value.ToString
    End Sub

    Private Sub Dgv1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1.CellContentClick
        ' RowIndex is -1 for the header row, which holds no item.
        If e.RowIndex >= 0 Then
            mostraitem(e.RowIndex)
        End If
    End Sub

    Private Sub Dgv1_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1.CellContentDoubleClick
        ' A double click reuses the single-click path.
        Dgv1_CellContentClick(sender, e)
    End Sub

    Private Sub Dgv1_CurrentCellChanged(sender As Object, e As EventArgs) Handles Dgv1.CurrentCellChanged
        ' CurrentRow is Nothing when the grid has no current row, for example right after
        ' Rows.Clear. The exception is swallowed, and nothing is shown.
        Try
            mostraitem(Dgv1.CurrentRow.Index)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblidentradaestoqueprodutos_Click(sender As Object, e As EventArgs) Handles lblidentradaestoqueprodutos.Click
    End Sub

    Private Sub lblidentradaestoqueprodutos_TextChanged(sender As Object, e As EventArgs) Handles lblidentradaestoqueprodutos.TextChanged
        ' limpaitem also blanks this label. That change arrives here and stops at this check, so
        ' the just-cleared fields are not refilled.
        If Not IsNumeric(lblidentradaestoqueprodutos.Text) Then Exit Sub
        Dim vItem As New clnEntradaestoqueprodutos
        ' The item is looked up by column and value. NumRegistros = 0 means the id was not found,
        ' and the fields keep whatever they held.
        vItem.Buscar("identradaestoqueprodutos", CInt(lblidentradaestoqueprodutos.Text))
        If vItem.NumRegistros = 0 Then Exit Sub
        cbocodproduto.Text = vItem.descricao
        lblcodproduto.Text = vItem.codproduto
        txtcodprodfornecedor.Text = vItem.codprodfornecedor
        ' The unit combo shows the sigla found for the stored unit code and is blanked when none
        ' is found. lblundcompra still receives the stored code on the next line.
        If Not BuscaDescricao(cboundcompra, "tbunidades", "codunidade", vItem.undcompra, "sigla") Then cboundcompra.Text = ""
        lblundcompra.Text = vItem.undcompra
        txtncmsh.Text = vItem.ncmsh
        txtcst.Text = vItem.cst
        cbocfop.Text = vItem.cfop
        ' The formats match data entry: three decimals for quantity and two for money and rates,
        ' the same as Numero_KeyUp uses.
        mskqtd.Text = FormatNumber(vItem.qtd, 3)
        mskunitario.Text = FormatNumber(vItem.unitario, 2)
        mskdesconto.Text = FormatNumber(vItem.desconto, 2)
        mskbcalcicms.Text = FormatNumber(vItem.bcalcicms, 2)
        mskaliqicms.Text = FormatNumber(vItem.aliqicms, 2)
        mskvaloricms.Text = FormatNumber(vItem.valoricms, 2)
        mskbcalcipi.Text = FormatNumber(vItem.bcalcipi, 2)
        mskaliqipi.Text = FormatNumber(vItem.aliqipi, 2)
        mskvaloripi.Text = FormatNumber(vItem.valoripi, 2)
    End Sub

    ''' <summary>With the box ticked the product list keeps only products at or below their minimum stock, or at 0.</summary>
    Private Sub chkestoqueminimo_CheckedChanged(sender As Object, e As EventArgs) Handles chkestoqueminimo.CheckedChanged
        If chkestoqueminimo.Checked Then
            EncheComboCondicao2Ou(cbocodproduto, "tbprodutos", "descricao", 0, 1, "qtdestoqueatual", "<=", "qtdestoqueminimo", "qtdestoqueatual", "=", 0)
        Else
            ' Both branches rebuild cbocodproduto from tbprodutos. A product already held in
            ' lblcodproduto is not cleared by switching the filter.
            EncheComboDesc(cbocodproduto, "tbprodutos", "descricao", "codproduto", "descricao")
        End If
    End Sub
#End Region

#Region "Faturas"
    ''' <summary>
    ''' Follows the same pattern as the products: clear the grid, reload from Pesquisar, sum the
    ''' values, then clear the invoice fields.
    ''' </summary>
    Private Sub atualizagridfaturas()
        dgv2.Rows.Clear()
        Dim vTotal As Decimal = 0
        If IsNumeric(txtCodigo.Text) Then
            Dim vFaturas As New clnEntradaestoquefaturas
            For Each r As DataRow In vFaturas.Pesquisar(CInt(txtCodigo.Text)).Tables(0).Rows
                ' Cells are filled by position to match the columns of dgv2. A null due date shows
                ' as blank. referentea 1 shows "Frete", and any other value shows "Produtos".
                dgv2.Rows.Add(r("identradaestoquefaturas"), r("numero"), FormatNumber(r("valor"), 2),
                              If(IsDBNull(r("vencimento")), "", CDate(r("vencimento")).ToString("dd/MM/yyyy")),
                              FormatNumber(r("moradia"), 2), FormatNumber(r("multa"), 2), If(r("referentea") = 1, "Frete", "Produtos"))
                ' Only the invoice value is summed; moradia and multa are not added. Invoices of
                ' 100,00 and 250,00 give a total of 350,00.
                vTotal += r("valor")
            Next
        End If
        lblTotalFaturas.Text = FormatNumber(vTotal, 2)
        limpafatura()
    End Sub

    ''' <summary>
    ''' Clears the invoice grid and fields without querying, and leaves lblTotalFaturas unchanged.
    ''' </summary>
    Private Sub limpafaturas()
        dgv2.Rows.Clear()
        limpafatura()
    End Sub

    ''' <summary>
    ''' An empty lblidentradaestoquefaturas means no invoice is selected. Edit and remove then
    ''' refuse to run, and the label's TextChanged handler exits early.
    ''' </summary>
    Private Sub limpafatura()
        LimparForm(GroupBox4)
        lblidentradaestoquefaturas.Text = ""
    End Sub

    Private Sub btnadditemfatura_Click(sender As Object, e As EventArgs) Handles btnadditemfatura.Click
        limpafatura()
        txtnumero.Focus()
    End Sub

    Private Function criticafatura() As String
        Dim vMsg As New System.Text.StringBuilder
        If Not IsNumeric(txtCodigo.Text) Then vMsg.Append("Grave a entrada antes de incluir as faturas").Append(Chr(13))
        ' The value must be numeric and above zero. OrElse keeps CDec from running on text that is
        ' not a number.
        If Not IsNumeric(mskvalor.Text) OrElse CDec(mskvalor.Text) <= 0 Then vMsg.Append("Informe o valor da fatura").Append(Chr(13))
        ' The due date is required and must convert to a date. A blank masked date fails this
        ' check.
        If Not IsDate(mskvencimento.Text) Then vMsg.Append("Informe o vencimento da fatura").Append(Chr(13))
        Return vMsg.ToString
    End Function

    ''' <summary>
    ''' Assumes criticafatura has passed, because the CInt, CDec and CDate calls here would throw on
    ''' the fields it checks.
    ''' </summary>
    Private Function dadosfatura() As clnEntradaestoquefaturas
        Dim vFatura As New clnEntradaestoquefaturas
        vFatura.identradaestoque = CInt(txtCodigo.Text)
        vFatura.numero = txtnumero.Text
        vFatura.valor = CDec(mskvalor.Text)
        vFatura.vencimento = CDate(mskvencimento.Text)
        ' The "0" prefix turns empty optional boxes into 0, the same as in dadositem.
        vFatura.moradia = CDec("0" & mskmoradia.Text)
        vFatura.multa = CDec("0" & mskmulta.Text)
        ' SelectedIndex -1 (nothing chosen) and 0 both store 0, and index 1 stores 1, which the
        ' grid shows as "Frete". The combo's item order therefore defines the stored meaning.
        vFatura.referentea = If(cboreferentea.SelectedIndex > 0, cboreferentea.SelectedIndex, 0)
        Return vFatura
    End Function

    Private Sub btnAddFatura_Click(sender As Object, e As EventArgs) Handles btnAddFatura.Click
        Dim vMsg As String = criticafatura()
        If vMsg <> "" Then
            MsgBox(vMsg, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' No row id is set on the new object before Gravar. After the reload, focus goes to the
        ' invoice number field for the next invoice.
        dadosfatura().Gravar()
        atualizagridfaturas()
        txtnumero.Focus()
    End Sub

    Private Sub btnEditFatura_Click(sender As Object, e As EventArgs) Handles btnEditFatura.Click
        If Not IsNumeric(lblidentradaestoquefaturas.Text) Then
            MsgBox("Selecione na lista a fatura que deseja alterar", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim vMsg As String = criticafatura()
        If vMsg <> "" Then
            MsgBox(vMsg, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim vFatura As clnEntradaestoquefaturas = dadosfatura()
        ' The selected invoice's id is added to the mapped fields, so Editar targets that record.
        vFatura.identradaestoquefaturas = CInt(lblidentradaestoquefaturas.Text)
        vFatura.Editar()
        atualizagridfaturas()
    End Sub

    Private Sub btnRemoveFatura_Click(sender As Object, e As EventArgs) Handles btnRemoveFatura.Click
        If Not IsNumeric(lblidentradaestoquefaturas.Text) Then
            MsgBox("Selecione na lista a fatura que deseja remover", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' The message names the invoice by txtnumero, which was filled when the row was selected.
        If MsgBox("Deseja remover a fatura " & txtnumero.Text & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção") = MsgBoxResult.Yes Then
            Dim vFatura As New clnEntradaestoquefaturas
            vFatura.identradaestoquefaturas = CInt(lblidentradaestoquefaturas.Text)
            vFatura.Excluir()
            atualizagridfaturas()
        End If
    End Sub

    ''' <summary>
    ''' Writes each invoice of the entry as a payable ("P") to the supplier and locks the invoices.
    ''' With chkAtualizarCaixa, an invoice due today is paid at once from the cash register.
    ''' </summary>
    Private Sub btnAtualizaFinanceiro_Click(sender As Object, e As EventArgs) Handles btnAtualizaFinanceiro.Click
        ' This needs a saved entry and at least one invoice row in the grid. Or evaluates both
        ' sides, which does no harm here.
        If Not IsNumeric(txtCodigo.Text) Or dgv2.Rows.Count = 0 Then
            MsgBox("Inclua as faturas da entrada antes de atualizar o financeiro", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If MsgBox("Confirma o lançamento das faturas desta entrada no Contas a Pagar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção") <> MsgBoxResult.Yes Then Exit Sub
        ' The invoices are read again through Pesquisar rather than taken from dgv2, so values
        ' typed into the fields but not saved are not posted.
        Dim vFaturas As DataSet = New clnEntradaestoquefaturas().Pesquisar(CInt(txtCodigo.Text))
        ' Instalments are numbered 1, 2, 3 and so on, in the order Pesquisar returns the rows.
        Dim vParcela As Integer = 0
        For Each r As DataRow In vFaturas.Tables(0).Rows
            vParcela += 1
            ' A new clnContacorrente is created for each invoice, so each invoice row becomes its
            ' own record.
            Dim vConta As New clnContacorrente
            vConta.tipo = "P"
            vConta.datalancamento = Date.Today
            ' TimeOfDay.ToString gives hours, minutes and seconds followed by fractional seconds.
            ' Mid keeps the first 8 characters, so "14:05:09.1234567" becomes "14:05:09".
            vConta.horalancamento = Mid(Date.Now.TimeOfDay.ToString, 1, 8)
            ' The supplier id is set only when the label holds a numeric code. Otherwise idpessoa
            ' keeps its initial value.
            If IsNumeric(lblcodfornecedor.Text) Then vConta.idpessoa = CInt(lblcodfornecedor.Text)
            ' The index of the document type combo is stored, which is -1 when nothing is
            ' selected.
            vConta.tipodoc = cbotipodocumento.SelectedIndex
            ' Concatenating "" turns a DBNull invoice number into an empty string instead of
            ' raising an error.
            vConta.numerodoc = r("numero") & ""
            If IsDate(mskdatadocumento.Text) Then vConta.datadoc = CDate(mskdatadocumento.Text)
            ' Example: entry 15, document " 1234 " and supplier "FORNECEDOR X" give "ENTRADA DE
            ' ESTOQUE 15 - DOC. 1234 FORNECEDOR X", with both texts trimmed.
            vConta.historico = "ENTRADA DE ESTOQUE " & txtCodigo.Text & " - DOC. " & txtnumdocumento.Text.Trim & " " & cbocodfornecedor.Text.Trim
            vConta.parcela = vParcela
            ' A null due date leaves vencimento at whatever a new instance holds.
            If Not IsDBNull(r("vencimento")) Then vConta.vencimento = r("vencimento")
            vConta.valor = r("valor")
            ' The invoice's moradia and multa are copied unchanged into jurosperc and multaperc.
            vConta.jurosperc = r("moradia")
            vConta.multaperc = r("multa")
            vConta.somar = True
            ' An invoice is paid at once only when the box is ticked, the due date is not null and
            ' it equals today. AndAlso keeps CDate from seeing DBNull. An invoice due tomorrow
            ' stays an open payable.
            Dim vPagaAgora As Boolean = chkAtualizarCaixa.Checked AndAlso Not IsDBNull(r("vencimento")) AndAlso CDate(r("vencimento")) = Date.Today
            If vPagaAgora Then
                ' The full value and today's date are set before Gravar, so the record is written
                ' already paid.
                vConta.valorpago = r("valor")
                vConta.datapgamento = Date.Today
            End If
            ' Gravar runs for every invoice, whether it is paid now or left open.
            vConta.Gravar()
            If vPagaAgora Then
                Dim vCaixa As New clnCaixamovimento
                vCaixa.datamovimento = Date.Today
                vCaixa.valor = r("valor")
                ' The cash movement is written with operation "D" for the invoice's full value,
                ' dated today.
                vCaixa.operacao = "D"
                vCaixa.numerodoc = r("numero") & ""
                ' idcc is set to one less than the value BuscarCod returns after the account was
                ' written. The same number appears in the cash history text on the next line.
                vCaixa.idcc = vConta.BuscarCod - 1
                vCaixa.historico = "REF. PGTO DA CONTA CÓD.: " & vCaixa.idcc & " " & cbocodfornecedor.Text.Trim
                vCaixa.Gravar()
            End If
        Next
        ' This runs only after every invoice has been posted. It marks the entry through
        ' AtualizaDataFatura using only its code.
        Dim vEntrada As New clnEntradaestoque
        vEntrada.identradaestoque = CInt(txtCodigo.Text)
        vEntrada.AtualizaDataFatura()
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Faturas lançadas no contas a pagar", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tbentradaestoque")
        lblDataAtualizacaofatura.Text = Date.Today
        ' Passing False to statusBotoesFaturas carries out the invoice locking described in the
        ' summary.
        statusBotoesFaturas(False)
        MsgBox("Financeiro atualizado com sucesso", MsgBoxStyle.Information, Me.Text)
    End Sub

    Private Sub mostrafatura(ByVal pLinha As Integer)
        ' The invoice id is read from the cell named "DataGridViewTextBoxColumn1". The label's
        ' TextChanged handler then loads the rest of the fields.
        lblidentradaestoquefaturas.Text = dgv2.Rows(pLinha).Cells("DataGridViewTextBoxColumn1").Value.ToString
    End Sub

    Private Sub dgv2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv2.CellContentClick
        ' RowIndex is -1 for the header row, which holds no invoice.
        If e.RowIndex >= 0 Then
            mostrafatura(e.RowIndex)
        End If
    End Sub

    Private Sub dgv2_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv2.CellContentDoubleClick
        dgv2_CellContentClick(sender, e)
    End Sub

    Private Sub dgv2_CurrentCellChanged(sender As Object, e As EventArgs) Handles dgv2.CurrentCellChanged
        Try
            ' When dgv2 has no current row, CurrentRow is Nothing. The exception is swallowed and
            ' the fields stay as they are.
            mostrafatura(dgv2.CurrentRow.Index)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblidentradaestoquefaturas_Click(sender As Object, e As EventArgs) Handles lblidentradaestoquefaturas.Click
    End Sub

    Private Sub lblidentradaestoquefaturas_TextChanged(sender As Object, e As EventArgs) Handles lblidentradaestoquefaturas.TextChanged
        If Not IsNumeric(lblidentradaestoquefaturas.Text) Then Exit Sub
        Dim vFatura As New clnEntradaestoquefaturas
        ' The invoice is looked up by its id. When no record is found, the fields keep their
        ' current content.
        vFatura.Buscar("identradaestoquefaturas", CInt(lblidentradaestoquefaturas.Text))
        If vFatura.NumRegistros = 0 Then Exit Sub
        txtnumero.Text = vFatura.numero
        mskvalor.Text = FormatNumber(vFatura.valor, 2)
        ' The due date is written as dd/MM/yyyy, the same format the grid uses.
        mskvencimento.Text = vFatura.vencimento.ToString("dd/MM/yyyy")
        mskmoradia.Text = FormatNumber(vFatura.moradia, 2)
        mskmulta.Text = FormatNumber(vFatura.multa, 2)
        ' referentea is used directly as the combo index, mirroring dadosfatura: 0 selects the
        ' first item and 1 selects the second.
        cboreferentea.SelectedIndex = vFatura.referentea
    End Sub
#End Region

#Region "Botoes"
    ''' <summary>Both import buttons read an NF-e XML file chosen by the user (LeituraXML).</summary>
    Private Sub btnImportarXML_Click(sender As Object, e As EventArgs) Handles btnImportarXML.Click
        Dim vArquivo As New OpenFileDialog
        ' The dialog lists only .xml files. Cancelling it exits before any field changes.
        vArquivo.Filter = "NF-e (*.xml)|*.xml"
        vArquivo.Title = "Selecione o arquivo XML da NF-e"
        If vArquivo.ShowDialog() <> DialogResult.OK Then Exit Sub
        txtNomeArquivo.Text = vArquivo.FileName
        ' The file name is stored first. The form's cancel handler then runs, and only after it
        ' does LeituraXML read the file named in txtNomeArquivo.
        cmdCancelar_Click(sender, e)
        Me.Cursor = Cursors.WaitCursor
        LeituraXML(txtNomeArquivo.Text)
        Me.Cursor = Cursors.Default
        ' If the import leaves a numeric code in an enabled txtCodigo, that field's LostFocus
        ' handler is run directly, as if the user had left the field.
        If IsNumeric(txtCodigo.Text) And txtCodigo.Enabled Then txtCodigo_LostFocus(sender, e)
    End Sub

    Private Sub cmdImpNfe_Click(sender As Object, e As EventArgs) Handles cmdImpNfe.Click
        ' This second button runs exactly the same import.
        btnImportarXML_Click(sender, e)
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        ' Printing needs a saved entry and the PodeImprimir permission for this form's name.
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        If Not PodeImprimir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' frmImp receives its title and the entry code through its own controls, then opens
        ' modally with this form as its owner.
        frmImp.Text = "Entrada de Produtos no Estoque"
        frmImp.lblCod1.Text = txtCodigo.Text
        frmImp.Owner = Me
        frmImp.ShowDialog()
    End Sub

    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged
    End Sub
#End Region

#Region "Campos"
    Private Sub cbocodfornecedor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocodfornecedor.SelectedIndexChanged
        ' An empty combo text skips the lookup. The matching code lands in lblcodfornecedor, and
        ' an unknown name clears the combo.
        If cbocodfornecedor.Text.Trim = "" Then Exit Sub
        If Not BuscaCodigoLabel(lblcodfornecedor, "tbfornecedores", "nomerazao", cbocodfornecedor.Text, "codfornecedor") Then
            MsgBox("Fornecedor não cadastrado", MsgBoxStyle.Information, Me.Text)
            cbocodfornecedor.Text = ""
        End If
    End Sub

    Private Sub cbocodfornecedor_LostFocus(sender As Object, e As EventArgs) Handles cbocodfornecedor.LostFocus
        ' The LostFocus handler checks the typed text again with BuscaDescricao, so free-typed
        ' names are validated too. Empty text clears the code, and a name that is not found sends
        ' focus back to the combo.
        cbocodfornecedor.BackColor = vCorPadraoCampo
        If cbocodfornecedor.Text.Trim = "" Then
            lblcodfornecedor.Text = ""
            Exit Sub
        End If
        If Not BuscaDescricao(lblcodfornecedor, "tbfornecedores", "nomerazao", cbocodfornecedor.Text, "codfornecedor") Then
            MsgBox("Fornecedor não cadastrado", MsgBoxStyle.Information, Me.Text)
            cbocodfornecedor.Text = ""
            lblcodfornecedor.Text = ""
            cbocodfornecedor.Focus()
        End If
    End Sub

    Private Sub cbocodtransportadora_GotFocus(sender As Object, e As EventArgs) Handles cbocodtransportadora.GotFocus
        ' Each GotFocus and LostFocus pair switches between vCorDestaqueCampo and vCorPadraoCampo
        ' to highlight the field being edited.
        cbocodtransportadora.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cbocodtransportadora_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocodtransportadora.SelectedIndexChanged
        If cbocodtransportadora.Text.Trim = "" Then Exit Sub
        ' Carriers are looked up in tbfornecedores by nomerazao, the same table and column the
        ' supplier combo uses.
        If Not BuscaCodigoLabel(lblcodtransportadora, "tbfornecedores", "nomerazao", cbocodtransportadora.Text, "codfornecedor") Then
            MsgBox("Transportadora não cadastrada", MsgBoxStyle.Information, Me.Text)
            cbocodtransportadora.Text = ""
        End If
    End Sub

    Private Sub cbocodtransportadora_LostFocus(sender As Object, e As EventArgs) Handles cbocodtransportadora.LostFocus
        cbocodtransportadora.BackColor = vCorPadraoCampo
        If cbocodtransportadora.Text.Trim = "" Then
            lblcodtransportadora.Text = ""
            Exit Sub
        End If
        If Not BuscaDescricao(lblcodtransportadora, "tbfornecedores", "nomerazao", cbocodtransportadora.Text, "codfornecedor") Then
            MsgBox("Transportadora não cadastrada", MsgBoxStyle.Information, Me.Text)
            cbocodtransportadora.Text = ""
            lblcodtransportadora.Text = ""
            cbocodtransportadora.Focus()
        End If
    End Sub

    Private Sub cbocodproduto_GotFocus(sender As Object, e As EventArgs) Handles cbocodproduto.GotFocus
        cbocodproduto.BackColor = vCorDestaqueCampo
    End Sub

    ''' <summary>The chosen product gives its code, its purchase unit and, when empty, its NCM.</summary>
    Private Sub cbocodproduto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocodproduto.SelectedIndexChanged
        If cbocodproduto.Text.Trim = "" Then Exit Sub
        If Not BuscaCodigoLabel(lblcodproduto, "tbprodutos", "descricao", cbocodproduto.Text, "codproduto") Then
            MsgBox("Produto não cadastrado", MsgBoxStyle.Information, Me.Text)
            cbocodproduto.Text = ""
            Exit Sub
        End If
        Dim vProduto As New clnprodutos
        vProduto.buscaProduto("codproduto", "=", lblcodproduto.Text)
        ' If the product code is not found through buscaProduto, the unit and conversion labels
        ' keep their previous values.
        If vProduto.NumRegistros = 0 Then Exit Sub
        lblundvenda.Text = vProduto.undvenda
        ' lblundvenda and lblfatorconversao are filled only here. dadositem does not read them.
        lblfatorconversao.Text = vProduto.fatorconversao
        ' lblundcompra receives the product's unit only when its sigla is found in tbunidades.
        If BuscaDescricao(cboundcompra, "tbunidades", "codunidade", vProduto.undcompra, "sigla") Then lblundcompra.Text = vProduto.undcompra
        If txtncmsh.Text.Trim = "" Then txtncmsh.Text = vProduto.ncm & ""
    End Sub

    Private Sub cbocodproduto_LostFocus(sender As Object, e As EventArgs) Handles cbocodproduto.LostFocus
        cbocodproduto.BackColor = vCorPadraoCampo
        If cbocodproduto.Text.Trim = "" Then
            lblcodproduto.Text = ""
            Exit Sub
        End If
        ' The typed product text is checked again on leaving the field. The code label is emptied
        ' whenever the text is empty or not found.
        If Not BuscaDescricao(lblcodproduto, "tbprodutos", "descricao", cbocodproduto.Text, "codproduto") Then
            MsgBox("Produto não cadastrado", MsgBoxStyle.Information, Me.Text)
            cbocodproduto.Text = ""
            lblcodproduto.Text = ""
            cbocodproduto.Focus()
        End If
    End Sub

    Private Sub cboundcompra_GotFocus(sender As Object, e As EventArgs) Handles cboundcompra.GotFocus
        cboundcompra.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboundcompra_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboundcompra.SelectedIndexChanged
        If cboundcompra.Text.Trim = "" Then Exit Sub
        ' The chosen sigla is turned into its code in lblundcompra, which dadositem reads as
        ' undcompra.
        If Not BuscaCodigoLabel(lblundcompra, "tbunidades", "sigla", cboundcompra.Text, "codunidade") Then
            MsgBox("Unidade não cadastrada", MsgBoxStyle.Information, Me.Text)
            cboundcompra.Text = ""
        End If
    End Sub

    Private Sub cboundcompra_LostFocus(sender As Object, e As EventArgs) Handles cboundcompra.LostFocus
        cboundcompra.BackColor = vCorPadraoCampo
        If cboundcompra.Text.Trim = "" Then
            lblundcompra.Text = ""
        ElseIf Not BuscaDescricao(lblundcompra, "tbunidades", "sigla", cboundcompra.Text, "codunidade") Then
            MsgBox("Unidade não cadastrada", MsgBoxStyle.Information, Me.Text)
            cboundcompra.Text = ""
            lblundcompra.Text = ""
        End If
    End Sub

    Private Sub cboreferentea_GotFocus(sender As Object, e As EventArgs) Handles cboreferentea.GotFocus
        cboreferentea.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboreferentea_LostFocus(sender As Object, e As EventArgs) Handles cboreferentea.LostFocus
        cboreferentea.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cboreferentea_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboreferentea.SelectedIndexChanged
    End Sub

    Private Sub cbocfop_GotFocus(sender As Object, e As EventArgs) Handles cbocfop.GotFocus
        cbocfop.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cbocfop_LostFocus(sender As Object, e As EventArgs) Handles cbocfop.LostFocus
        cbocfop.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cbotipopgtofrete_GotFocus(sender As Object, e As EventArgs) Handles cbotipopgtofrete.GotFocus
        cbotipopgtofrete.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cbotipopgtofrete_LostFocus(sender As Object, e As EventArgs) Handles cbotipopgtofrete.LostFocus
        cbotipopgtofrete.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cboufplacaveiculo_GotFocus(sender As Object, e As EventArgs) Handles cboufplacaveiculo.GotFocus
        cboufplacaveiculo.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboufplacaveiculo_LostFocus(sender As Object, e As EventArgs) Handles cboufplacaveiculo.LostFocus
        cboufplacaveiculo.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtcodprodfornecedor_GotFocus(sender As Object, e As EventArgs) Handles txtcodprodfornecedor.GotFocus
        txtcodprodfornecedor.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtcodprodfornecedor_LostFocus(sender As Object, e As EventArgs) Handles txtcodprodfornecedor.LostFocus
        txtcodprodfornecedor.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtcodprodfornecedor_TextChanged(sender As Object, e As EventArgs) Handles txtcodprodfornecedor.TextChanged
    End Sub

    Private Sub txtcst_GotFocus(sender As Object, e As EventArgs) Handles txtcst.GotFocus
        txtcst.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtcst_LostFocus(sender As Object, e As EventArgs) Handles txtcst.LostFocus
        txtcst.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtncmsh_GotFocus(sender As Object, e As EventArgs) Handles txtncmsh.GotFocus
        txtncmsh.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtncmsh_LostFocus(sender As Object, e As EventArgs) Handles txtncmsh.LostFocus
        txtncmsh.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtnumcontrolefornecedor_GotFocus(sender As Object, e As EventArgs) Handles txtnumcontrolefornecedor.GotFocus
        txtnumcontrolefornecedor.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtnumcontrolefornecedor_LostFocus(sender As Object, e As EventArgs) Handles txtnumcontrolefornecedor.LostFocus
        txtnumcontrolefornecedor.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtnumero_GotFocus(sender As Object, e As EventArgs) Handles txtnumero.GotFocus
        txtnumero.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtnumero_LostFocus(sender As Object, e As EventArgs) Handles txtnumero.LostFocus
        txtnumero.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtplacaveiculo_GotFocus(sender As Object, e As EventArgs) Handles txtplacaveiculo.GotFocus
        txtplacaveiculo.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtplacaveiculo_LostFocus(sender As Object, e As EventArgs) Handles txtplacaveiculo.LostFocus
        txtplacaveiculo.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskidpedido_LostFocus(sender As Object, e As EventArgs) Handles mskidpedido.LostFocus
        ' Only the colour is reset on LostFocus here.
        mskidpedido.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskvencimento_GotFocus(sender As Object, e As EventArgs) Handles mskvencimento.GotFocus
        ' SelectAll lets typing replace the whole date.
        mskvencimento.SelectAll()
        mskvencimento.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskvencimento_LostFocus(sender As Object, e As EventArgs) Handles mskvencimento.LostFocus
        mskvencimento.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>
    ''' The number boxes of the form share their focus colours and type like a cash register: each
    ''' with its own number of decimals (3 for quantity and weight, 2 for money and rates).
    ''' </summary>
    Private Sub Numero_GotFocus(sender As Object, e As EventArgs) Handles mskaliqicms.GotFocus, mskaliqipi.GotFocus, mskbcalcicms.GotFocus,
            mskbcalcipi.GotFocus, mskdesconto.GotFocus, mskmoradia.GotFocus, mskmulta.GotFocus, mskpesoliquido.GotFocus, mskqtd.GotFocus,
            mskqtditens.GotFocus, mskunitario.GotFocus, mskvalor.GotFocus, mskvalorfrete.GotFocus, mskvaloricms.GotFocus, mskvaloripi.GotFocus,
            mskvalortotal.GotFocus
        ' Selecting all on entry lets the first keystroke replace the previous number.
        CType(sender, MaskedTextBox).SelectAll()
        CType(sender, MaskedTextBox).BackColor = vCorDestaqueCampo
    End Sub

    Private Sub Numero_LostFocus(sender As Object, e As EventArgs) Handles mskaliqicms.LostFocus, mskaliqipi.LostFocus, mskbcalcicms.LostFocus,
            mskbcalcipi.LostFocus, mskdesconto.LostFocus, mskmoradia.LostFocus, mskmulta.LostFocus, mskpesoliquido.LostFocus, mskqtd.LostFocus,
            mskqtditens.LostFocus, mskunitario.LostFocus, mskvalor.LostFocus, mskvalorfrete.LostFocus, mskvaloricms.LostFocus, mskvaloripi.LostFocus,
            mskvalortotal.LostFocus
        CType(sender, MaskedTextBox).BackColor = vCorPadraoCampo
    End Sub

    Private Sub Numero_KeyUp(sender As Object, e As KeyEventArgs) Handles mskaliqicms.KeyUp, mskaliqipi.KeyUp, mskbcalcicms.KeyUp,
            mskbcalcipi.KeyUp, mskdesconto.KeyUp, mskmoradia.KeyUp, mskmulta.KeyUp, mskpesoliquido.KeyUp, mskqtd.KeyUp,
            mskqtditens.KeyUp, mskunitario.KeyUp, mskvalor.KeyUp, mskvalorfrete.KeyUp, mskvaloricms.KeyUp, mskvaloripi.KeyUp,
            mskvalortotal.KeyUp
        ' The KeyUp of Tab arrives in the box that has just received focus. Skipping it keeps that
        ' box from being reformatted on arrival.
        If e.KeyCode = Keys.Tab Then Exit Sub
        Dim vCampo As MaskedTextBox = CType(sender, MaskedTextBox)
        Dim vDecimais As Integer = 2
        ' Quantity, net weight and item count use three decimals; every other box uses two.
        If vCampo Is mskqtd Or vCampo Is mskpesoliquido Or vCampo Is mskqtditens Then vDecimais = 3
        ' FormataNum receives the box, 12, the key event and the number of decimals, and its
        ' result replaces the box's text.
        vCampo.Text = FormataNum(vCampo, 12, e, vDecimais)
        ' The caret is moved to the end so the next digit is appended to the number.
        vCampo.SelectionStart = Len(vCampo.Text)
    End Sub

    Private Sub Campo_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskaliqicms.MaskInputRejected, mskaliqipi.MaskInputRejected,
            mskbcalcicms.MaskInputRejected, mskbcalcipi.MaskInputRejected, mskdatadocumento.MaskInputRejected, mskdesconto.MaskInputRejected,
            mskidpedido.MaskInputRejected, mskpesoliquido.MaskInputRejected, mskqtd.MaskInputRejected, mskunitario.MaskInputRejected,
            mskvaloricms.MaskInputRejected, mskvencimento.MaskInputRejected
    End Sub
#End Region

End Class
