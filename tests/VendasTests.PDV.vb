''' <summary>The sales tests that drive frmPDV.</summary>
Partial Public Class VendasTests

    Private Function AbrePDV() As frmPDV
        ' Takes the default instance from My.Forms, shows it and pumps messages once so the tests
        ' can type into it.
        Dim f As frmPDV = MileRo.My.MyProject.Forms.frmPDV
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>The product typed or scanned (with "qtd*" before it) and put in the sale.</summary>
    Private Sub Insere(ByVal f As frmPDV, ByVal pTexto As String, Optional ByVal pDesconto As String = "0,00")
        ' The text is typed or scanned, optionally with a "qtd*" prefix; "2*" on a 10,00 product
        ' gives two units.
        f.txtPesquisaProduto.Text = pTexto
        ' Sai goes from the search box to the quantity box the way the user leaves the field, so
        ' the typed text is processed before the discount and the add.
        Sai(f.txtPesquisaProduto, f.mskQtdProduto)
        f.mskDescontoProduto.Text = pDesconto
        f.cmdAdicionaProduto.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Closes the sale on screen (F10): frmFechaVenda receives pReceber with the method pForma and confirms.</summary>
    Private Sub Conclui(ByVal j As Janelas, ByVal f As frmPDV, ByVal pForma As String, ByVal pReceber As String, Optional ByVal pAntes As Action(Of frmFechaVenda) = Nothing)
        ' Both handlers are registered before the PDV's confirm is clicked, because frmFechaVenda
        ' and then frmImprimeVenda open during that click.
        j.Quando("frmFechaVenda", Sub(fv)
                                      Dim vFecha As frmFechaVenda = fv
                                      ' pForma must match an item's text exactly, such as
                                      ' "DINHEIRO " & Sufixo.
                                      vFecha.cboFormaefetivapg.SelectedItem = pForma
                                      vFecha.mskValorRecebido.Text = pReceber
                                      ' btnGravar records the payment first, so pAntes sees the
                                      ' recorded state, such as the change in lblTroco, before
                                      ' cmdConfirmarOperacao closes the sale.
                                      vFecha.btnGravar.PerformClick()
                                      If pAntes IsNot Nothing Then pAntes(vFecha)
                                      vFecha.cmdConfirmarOperacao.PerformClick()
                                  End Sub)
        ' The print window is left through btnSair, so nothing is printed.
        j.Quando("frmImprimeVenda", Sub(iv) CType(iv, frmImprimeVenda).btnSair.PerformClick())
        f.cmdConfirmarOperacao.PerformClick()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Venda_no_PDV_com_produto_por_codigo_lote_desconto_e_total()
        ' Traced through the totals below, this product sells at 10,00 and the second at 4,50;
        ' only the second gets the True argument and a lot.
        Dim vProduto As Integer = NovoProduto(10, 50)
        Dim vPerecivel As Integer = NovoProduto(4.5D, 50, True)
        ' A lot of 20 units, valid until 2030, so the lot chooser has one to offer.
        Executar("insert into cat.tblotes (numerolote, codproduto, datavalidade, qtdadquirida, ativo) values ('L" & Sufixo & "', " & vPerecivel & ", '2030-01-01', 20, 1)")
        Dim vLote As Integer = Valor("select max(idlote) from cat.tblotes")
        Using j As New Janelas
            ' The lot chooser is confirmed as it opens, taking the lot it offers.
            j.Quando("frmConsultaLote", Sub(l) CType(l, frmConsultaLote).btnOk.PerformClick())
            Dim f As frmPDV = AbrePDV()
            Insere(f, "2*" & vProduto, "1,00")
            ' 2 × 10,00 − 1,00 = 18,00.
            Assert.Equal("18,00", f.lblValorTotalOperacao.Text)
            Insere(f, CStr(vPerecivel))
            ' The sale already has its code here, and every item is written under it in
            ' tborcamentositens.
            Dim vVenda As Integer = CInt(f.txtCodigo.Text)
            ' 18,00 + 4,50 = 22,50.
            Assert.Equal("22,50", f.lblValorTotalOperacao.Text)
            Assert.Equal(2, f.dtvProdutos.Rows.Count)
            ' The chosen lot is stored on the item row.
            Assert.Equal(vLote, CInt(Valor("select idlote from cat.tborcamentositens where idorcamento = " & vVenda & " and codproduto = " & vPerecivel)))
            Assert.Equal(2D, CDec(Valor("select qtd from cat.tborcamentositens where idorcamento = " & vVenda & " and codproduto = " & vProduto)))
            Assert.Equal(1D, CDec(Valor("select desconto from cat.tborcamentositens where idorcamento = " & vVenda & " and codproduto = " & vProduto)))
            Assert.Equal(22.5D, CDec(Valor("select valortotal from cat.tborcamentos where idorcamento = " & vVenda)))
            ' No customer was picked, yet the label shows "CLIENTE " & Sufixo.
            Assert.Equal("CLIENTE " & Sufixo, f.lblNomeRazao.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Produto_escolhido_na_pesquisa_F4_chega_a_tela()
        Dim vProduto As Integer = NovoProduto(10, 50)
        Using j As New Janelas
            ' The product search is confirmed with the row it has selected.
            j.Quando("frmConsultaProdutos", Sub(c) CType(c, frmConsultaProdutos).cmdOk.PerformClick())
            Dim f As frmPDV = AbrePDV()
            f.txtPesquisaProduto.Text = "PRODUTO " & Sufixo
            ' With the name typed, the search opens frmConsultaProdutos, and its choice fills in
            ' the code and the unit price.
            f.cmdPesquisaProduto.PerformClick()
            Assert.Equal(vProduto.ToString, f.lblCodigoProduto.Text)
            Assert.Equal("10,00", f.mskUnitarioProduto.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Fechamento_da_venda_com_troco_caixa_estoque_e_venda_encontrada()
        Dim vProduto As Integer = NovoProduto(10, 50)
        Using j As New Janelas
            Dim f As frmPDV = AbrePDV()
            Insere(f, "2*" & vProduto, "1,00")
            Dim vVenda As Integer = CInt(f.txtCodigo.Text)
            Dim vTroco As String = ""
            ' 18,00 is due and 50,00 is received, giving 32,00 in change, which pAntes reads
            ' before confirming.
            Conclui(j, f, "DINHEIRO " & Sufixo, "50,00", Sub(fv) vTroco = fv.lblTroco.Text)
            Assert.Equal("32,00", vTroco)
            ' Closing sets tipooperacao to 2; a sale left open or cancelled has 1, as the other
            ' tests check.
            Assert.Equal(2, CInt(Valor("select tipooperacao from cat.tborcamentos where idorcamento = " & vVenda)))
            Assert.Equal(50D, CDec(Valor("select valor from cat.tborcamentosfpg where idorcamento = " & vVenda)))
            Assert.Equal(32D, CDec(Valor("select troco from cat.tborcamentosfpg where idorcamento = " & vVenda)))
            ' The cash movement is the net 18,00: the 50,00 received less the 32,00 change.
            Assert.Equal(18D, CDec(Valor("select sum(valor) from cat.tbcaixamovimento where idorcamento = " & vVenda)))
            ' 50 in stock less the 2 sold.
            Assert.Equal(48D, CDec(Valor("select qtdestoqueatual from cat.tbprodutos where codproduto = " & vProduto)))
            ' The screen is cleared for the next sale.
            Assert.Equal("", f.txtCodigo.Text)
            ' Found again (F3): the search writes its code back and the closed sale comes back, locked.
            j.Quando("FrmConsulta", Sub(fc)
                                        f.txtCodigo.Text = vVenda.ToString
                                        fc.Close()
                                    End Sub)
            f.cmdPesquisaOperacao.PerformClick()
            ' The reloaded sale shows its single item and the 18,00 paid, and adding items is
            ' disabled.
            Assert.Equal(1, f.dtvProdutos.Rows.Count)
            Assert.Equal("18,00", f.lblValorTotalPg.Text)
            Assert.False(f.cmdAdicionaProduto.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Dinheiro_depois_de_cheque_entra_no_caixa_sem_os_dados_do_cheque()
        ' A cheque payment form is created and set as the cheque form in the parameters;
        ' carregaparametros reads them again.
        Executar("insert into cat.tbformaefetivapg (descricao) values ('CHEQUE " & Sufixo & "')")
        Dim vCheque As Integer = Valor("select max(idformaefetivapg) from cat.tbformaefetivapg")
        Executar("update cat.tbparametros set codcodformapgcheque = " & vCheque & " where idparametro = 1")
        carregaparametros()
        Using j As New Janelas
            Dim f As frmPDV = AbrePDV()
            ' Three units at 10,00, so 30,00 is due.
            Insere(f, "3*" & NovoProduto(10, 50))
            Dim vVenda As Integer = CInt(f.txtCodigo.Text)
            ' A 10,00 cheque is written straight into the sale's payments before closing, so the
            ' screen takes only the remaining 20,00 in cash.
            Executar("insert into cat.tborcamentosfpg (idorcamento, codformapgto, valor, numch, banco, vencimentoch) values (" & vVenda & ", " & vCheque & ", 10, '123', '341', curdate())")
            Conclui(j, f, "DINHEIRO " & Sufixo, "20,00")
            ' Ordered by id, so the cheque movement comes before the cash one.
            Dim vMovimentos As DataTable = New clsDados().RetornarDataSet("select especie, numcheque, codbanco, venctoch from cat.tbcaixamovimento where idorcamento = @p0 order by idcaixamovimento", vVenda).Tables(0)
            ' The cash line carries no cheque number and bank 0, and its due date stays null.
            Assert.Equal({"CH|123|341", "DI||0"}, vMovimentos.Rows.Cast(Of DataRow).Select(Function(r) r("especie") & "|" & r("numcheque") & "|" & r("codbanco")))
            Assert.True(IsDBNull(vMovimentos.Rows(1)("venctoch")))
        End Using
    End Sub

    <Fact>
    Public Sub Pix_mostra_o_QR_da_forma_e_o_cupom_leva_o_QR_do_valor()
        ' A blank 40×40 PNG in the temp folder is the picture saved in the PIX form.
        Dim vFigura As String = IO.Path.Combine(IO.Path.GetTempPath, "pix" & Sufixo & ".png")
        Call New Drawing.Bitmap(40, 40).Save(vFigura, Drawing.Imaging.ImageFormat.Png)
        Dim vProduto As Integer = NovoProduto(10, 50)
        Using j As New Janelas
            ' The shop's QR picture saved in the payment form's register (the path as the file dialog gives it) and shown again there.
            Dim vCadastro As New frmFormaefetivapg
            vCadastro.Show()
            ' Typing the code loads the PIX form into the register, just as retyping it below
            ' loads it again.
            vCadastro.txtCodigo.Text = CodPix.ToString
            vCadastro.txtarquivoimagem.Text = vFigura
            vCadastro.cmdAlterar.PerformClick()
            ' The file's bytes are stored unchanged in logo.
            Assert.Equal(IO.File.ReadAllBytes(vFigura), CType(Valor("select logo from cat.tbformaefetivapg where idformaefetivapg = " & CodPix), Byte()))
            vCadastro.txtCodigo.Text = CodPix.ToString
            Assert.NotNull(vCadastro.picFoto.Image)
            vCadastro.Close()
            Dim vMostrou As Boolean = False
            ' Records whether the QR window opened with a picture, then closes it with Button1.
            j.Quando("frmQrcodePix", Sub(q)
                                         vMostrou = CType(q, frmQrcodePix).PicturePix.Image IsNot Nothing
                                         CType(q, frmQrcodePix).Button1.PerformClick()
                                     End Sub)
            Dim f As frmPDV = AbrePDV()
            Insere(f, "2*" & vProduto, "1,00")
            Dim vVenda As Integer = CInt(f.txtCodigo.Text)
            ' Cash rows that other tests left under this code are removed, so the single-value
            ' query after closing reads only this sale's movement.
            Executar("delete from cat.tbcaixamovimento where idorcamento = " & vVenda)
            ' After recording, the test leaves the payment combo with PIX chosen; that is when it
            ' expects frmQrcodePix to appear.
            Conclui(j, f, "PIX " & Sufixo, "18,00", Sub(fv) Sai(fv.cboFormaefetivapg, fv.mskValorRecebido))
            Assert.True(vMostrou)
            ' The message texts are joined so a fragment can be found inside a longer one.
            Assert.Contains("Confirme o recebimento", String.Join("|", j.Textos))
            Assert.Equal(CodPix, CInt(Valor("select idformaefetivapg from cat.tbcaixamovimento where idorcamento = " & vVenda)))
            ' The QR of the cupom on picImagem is decoded; it carries the sale number, the date,
            ' the customer and the value 18,00.
            Dim vLido = New ZXing.BarcodeReader().Decode(CType(f.picImagem.Image, Drawing.Bitmap))
            Assert.StartsWith("Operação Nº " & vVenda & " Data: ", vLido.Text)
            Assert.EndsWith("Cliente: CLIENTE " & Sufixo & " Valor: 18,00", vLido.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Orcamento_rapido_de_servico_com_pecas_totais_e_gravado()
        Executar("insert into cat.tbusuario (usuario, nome) values ('T" & Sufixo & "', 'TECNICO " & Sufixo & "')")
        Dim vTecnico As Integer = Valor("select max(codusuario) from cat.tbusuario")
        Executar("insert into cat.tbos (codcliente) values (" & CodCliente & ")")
        Dim vOs As Integer = Valor("select max(idos) from cat.tbos")
        Executar("insert into cat.tbsolucoes (descricao) values ('TROCA DA PLACA " & Sufixo & "')")
        ' The service is priced at 80, with one part line of 2 units of a 15,00 product, so 30,00
        ' in parts.
        Executar("insert into cat.tbcodserv (idsolucao, valormediosolucao) values (" & Valor("select max(idsolucao) from cat.tbsolucoes") & ", 80)")
        Dim vServico As Integer = Valor("select max(idcodserv) from cat.tbcodserv")
        Executar("insert into cat.tbcodservpecas (idcodserv, codproduto, qtd) values (" & vServico & ", " & NovoProduto(15, 10) & ", 2)")
        Using j As New Janelas
            Dim o As New frmOrcamentoServicoRapido
            ' Set before Show, so the screen opens on this OS.
            o.txtCodigo.Text = vOs.ToString
            o.Show()
            Application.DoEvents()
            ' The combo lists logins, so the technician is chosen by "T" & Sufixo; the saved
            ' codtecnico is checked against that user's code.
            o.cbocodtecnico.SelectedItem = "T" & Sufixo
            o.txtIdCodServico.Text = vServico.ToString
            ' Leaving the code field fills in the solution's description and its value.
            Sai(o.txtIdCodServico, o.txtdescsolucao)
            Assert.Equal("TROCA DA PLACA " & Sufixo, o.txtdescsolucao.Text)
            Assert.Equal("80,00", o.mskValor.Text)
            o.cmdAlterar.PerformClick()
            Application.DoEvents()
            ' 80,00 for the service + 2 × 15,00 in parts = 110,00.
            Assert.Equal("110,00", o.lblTotalGeral.Text)
            Assert.Equal(vTecnico, CInt(Valor("select codtecnico from cat.tbosintervencoes where idos = " & vOs)))
            Assert.Equal(2D, CDec(Valor("select p.qtd from cat.tborcamentosservprod p join cat.tbosintervencoes i on i.idosintervencoes = p.idosintervencoes where i.idos = " & vOs)))
            Assert.Equal(80D, CDec(Valor("select valorservicos from cat.tborcamentosserv where idos = " & vOs)))
            Assert.Equal(30D, CDec(Valor("select valorprodutos from cat.tborcamentosserv where idos = " & vOs)))
            Assert.Equal(110D, CDec(Valor("select valortotal from cat.tborcamentosserv where idos = " & vOs)))
            ' Deleted, the quote is made anew by the next service saved on the same screen.
            o.cmdExcluir.PerformClick()
            Application.DoEvents()
            Assert.Equal(0, CInt(Valor("select count(*) from cat.tborcamentosserv where idos = " & vOs)))
            ' Clearing first makes the reselection a real change, since setting the item already
            ' selected raises no selection change.
            o.cbocodtecnico.SelectedIndex = -1
            o.cbocodtecnico.SelectedItem = "T" & Sufixo
            o.txtIdCodServico.Text = vServico.ToString
            Sai(o.txtIdCodServico, o.txtdescsolucao)
            o.cmdAlterar.PerformClick()
            Application.DoEvents()
            ' Saving again after the delete creates the quote anew, with the same 110,00.
            Assert.Equal(110D, CDec(Valor("select valortotal from cat.tborcamentosserv where idos = " & vOs)))
        End Using
    End Sub

    <Fact>
    Public Sub Totais_com_desconto_da_condicao_e_acrescimo_digitado()
        ' A condition with a 10 percent parts discount and a single instalment, tied to cash.
        Executar("insert into cat.tbcondicoespgto (descricao, prazomaximo, qtdparcelas, descontopecas) values ('DESC10 " & Sufixo & "', 0, 1, 10)")
        Dim vCondicao As Integer = Valor("select max(codcondicoespgto) from cat.tbcondicoespgto")
        Executar("insert into cat.tbformapgtoitens (codcondicoespgto, idformaefetivapg) values (" & vCondicao & ", " & CodDinheiro & ")")
        Using j As New Janelas
            Dim f As frmPDV = AbrePDV()
            ' Ten units at 10,00, so 100,00 before the condition.
            Insere(f, "10*" & NovoProduto(10, 50))
            f.btnCondPgto.PerformClick()
            f.cboCodCondicaoPagamento.SelectedItem = "DESC10 " & Sufixo
            ' The 10 percent discount: 100,00 − 10,00 = 90,00.
            Assert.Equal("90,00", f.lblValorTotalPg.Text)
            Assert.Equal("10,00", f.mskDescontoPg.Text)
            f.mskAcrescimoPg.Text = "5,00"
            ' A key press in the field after its text is set triggers the recalculation.
            Tecla(f.mskAcrescimoPg, Keys.D0)
            ' 5,00 over the 100,00 of goods is shown as 5,00 percent, and the total becomes 90,00
            ' + 5,00 = 95,00.
            Assert.Equal("5,00", f.lblPercAcrescimoPg.Text)
            Assert.Equal("95,00", f.lblValorTotalPg.Text)
            Dim vVenda As Integer = CInt(f.txtCodigo.Text)
            ' The new total is already saved before the sale is closed.
            Assert.Equal(95D, CDec(Valor("select valortotal from cat.tborcamentos where idorcamento = " & vVenda)))
            Dim vAPagar As String = ""
            ' frmFechaVenda asks for the same 95,00, all of it paid in cash.
            Conclui(j, f, "DINHEIRO " & Sufixo, "95,00", Sub(fv) vAPagar = fv.lblValorTotalPg.Text)
            Assert.Equal("95,00", vAPagar)
            Assert.Equal(95D, CDec(Valor("select sum(valor) from cat.tbcaixamovimento where idorcamento = " & vVenda)))
        End Using
    End Sub

    <Fact>
    Public Sub Venda_a_prazo_em_parcelas_editadas_que_fecham_o_total()
        ' A customer with a credit limit of 1000, for the sale on credit.
        Executar("insert into cat.tbclientes (nomerazao, naturezajuridica, cpf, limitecredito) values ('COMPRADOR " & Sufixo & "', 'F', '98765432100', 1000)")
        Dim vComprador As Integer = Valor("select max(codcliente) from cat.tbclientes")
        Using j As New Janelas
            Dim vTotal As String = ""
            ' The window opens on the 100,00 total. Setting the first instalment to 40,00 leaves
            ' the others at 33,33 and 33,34; they sum to 106,67 and are refused. Changing the
            ' second to 26,66 gives 40,00 + 26,66 + 33,34 = 100,00, which is saved with the first
            ' due date moved to ten days from today.
            j.Quando("frmEditaParcelas", Sub(ep)
                                             Dim p As frmEditaParcelas = ep
                                             vTotal = p.lblValorTotal.Text
                                             p.dgvParcelas.Rows(0).Cells("valor").Value = "40,00"
                                             p.btnGravar.PerformClick()
                                             p.dgvParcelas.Rows(1).Cells("valor").Value = "26,66"
                                             p.dgvParcelas.Rows(0).Cells("vencimento").Value = Date.Today.AddDays(10).ToString("dd/MM/yyyy")
                                             p.btnGravar.PerformClick()
                                         End Sub)
            Dim f As frmPDV = AbrePDV()
            Insere(f, "10*" & NovoProduto(10, 50))
            f.lblCodCliente.Text = vComprador.ToString
            f.btnCondPgto.PerformClick()
            ' The condition that gives the three instalments asserted below.
            f.cboCodCondicaoPagamento.SelectedItem = "3X " & Sufixo
            Dim vVenda As Integer = CInt(f.txtCodigo.Text)
            Executar("delete from cat.tbcaixamovimento where idorcamento = " & vVenda & "; delete from cat.tbcontacorrente where idorcamento = " & vVenda) ' the service orders of other tests post their quote under idorcamento
            Conclui(j, f, "DINHEIRO " & Sufixo, "100,00")
            Assert.Equal("100,00", vTotal)
            Assert.Contains("A soma das parcelas (106,67) deve ser igual ao total (100,00)", j.Textos)
            Dim vParcelas As DataTable = New clsDados().RetornarDataSet("select parcela, vencimento, valor, idpessoa from cat.tbcontacorrente where tipo = 'R' and idorcamento = @p0 order by parcela", vVenda).Tables(0)
            Assert.Equal({1, 2, 3}, vParcelas.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("parcela"))))
            Assert.Equal({40D, 26.66D, 33.34D}, vParcelas.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("valor"))))
            ' Only the edited first date moved; the other two keep the condition's 60 and 90 days.
            Assert.Equal({Date.Today.AddDays(10), Date.Today.AddDays(60), Date.Today.AddDays(90)}, vParcelas.Rows.Cast(Of DataRow).Select(Function(r) CDate(r("vencimento"))))
            Assert.Equal(vComprador, CInt(vParcelas.Rows(0)("idpessoa")))
            ' A sale on credit posts nothing to the cash movements.
            Assert.Equal(0, CInt(Valor("select count(*) from cat.tbcaixamovimento where idorcamento = " & vVenda)))
        End Using
    End Sub

    <Fact>
    Public Sub Venda_com_entrada_vence_a_primeira_parcela_no_prazo_da_condicao()
        ' A condition with a down payment and two instalments 30 days apart, the first due at 30
        ' days.
        Executar("insert into cat.tbcondicoespgto (descricao, prazomaximo, qtdparcelas, intervaloparcelas, venctoparcela1, entrada) values ('1+2 " & Sufixo & "', 60, 2, 30, 30, 1)")
        Executar("insert into cat.tbformapgtoitens (codcondicoespgto, idformaefetivapg) values (" & Valor("select max(codcondicoespgto) from cat.tbcondicoespgto") & ", " & CodDinheiro & ")")
        Executar("insert into cat.tbclientes (nomerazao, naturezajuridica, cpf, limitecredito) values ('COMPRADOR " & Sufixo & "', 'F', '98765432100', 1000)")
        Dim vComprador As Integer = Valor("select max(codcliente) from cat.tbclientes")
        Using j As New Janelas
            ' The instalments are accepted as proposed.
            j.Quando("frmEditaParcelas", Sub(ep) CType(ep, frmEditaParcelas).btnGravar.PerformClick())
            Dim f As frmPDV = AbrePDV()
            ' Three units at 10,00, so 30,00.
            Insere(f, "3*" & NovoProduto(10, 50))
            f.lblCodCliente.Text = vComprador.ToString
            f.btnCondPgto.PerformClick()
            f.cboCodCondicaoPagamento.SelectedItem = "1+2 " & Sufixo
            Dim vVenda As Integer = CInt(f.txtCodigo.Text)
            Conclui(j, f, "DINHEIRO " & Sufixo, "30,00")
            ' The down payment is due today; the first instalment falls on the condition's first due date.
            Dim vParcelas As DataTable = New clsDados().RetornarDataSet("select vencimento from cat.tbcontacorrente where tipo = 'R' and idorcamento = @p0 and idpessoa = @p1 order by parcela", vVenda, vComprador).Tables(0)
            Assert.Equal({Date.Today, Date.Today.AddDays(30), Date.Today.AddDays(60)}, vParcelas.Rows.Cast(Of DataRow).Select(Function(r) CDate(r("vencimento"))))
        End Using
    End Sub

    <Fact>
    Public Sub Pagamento_menor_que_o_total_recusado_e_cancelar_desfaz_a_venda()
        Using j As New Janelas
            ' Only 10,00 is received against 20,00 due, so the confirm is refused; Sair then
            ' abandons the closing.
            j.Quando("frmFechaVenda", Sub(fv)
                                          Dim vFecha As frmFechaVenda = fv
                                          vFecha.cboFormaefetivapg.SelectedItem = "DINHEIRO " & Sufixo
                                          vFecha.mskValorRecebido.Text = "10,00"
                                          vFecha.btnGravar.PerformClick()
                                          vFecha.cmdConfirmarOperacao.PerformClick()
                                          vFecha.cmdSair.PerformClick()
                                      End Sub)
            Dim f As frmPDV = AbrePDV()
            Insere(f, "2*" & NovoProduto(10, 50))
            Dim vVenda As Integer = CInt(f.txtCodigo.Text)
            f.cmdConfirmarOperacao.PerformClick()
            Application.DoEvents()
            ' Chr(13) separates the two lines of the refusal message.
            Assert.Contains("Valor a receber não confere" & Chr(13) & "Verifique se você incluiu os recebimentos", j.Textos)
            Assert.Contains("Operação não confirmada ", j.Textos)
            ' Nothing from the failed closing remains: the sale stays open with tipooperacao 1,
            ' and it has no payments and no cash rows.
            Assert.Equal(1, CInt(Valor("select tipooperacao from cat.tborcamentos where idorcamento = " & vVenda)))
            Assert.Equal(0, CInt(Valor("select count(*) from cat.tborcamentosfpg where idorcamento = " & vVenda)))
            Assert.Equal(0, CInt(Valor("select count(*) from cat.tbcaixamovimento where idorcamento = " & vVenda)))
        End Using
    End Sub

    <Fact>
    Public Sub Venda_fechada_cancelada_devolve_estoque_e_caixa()
        Dim vProduto As Integer = NovoProduto(10, 50)
        Using j As New Janelas
            Dim f As frmPDV = AbrePDV()
            Insere(f, "3*" & vProduto)
            Dim vVenda As Integer = CInt(f.txtCodigo.Text)
            Conclui(j, f, "DINHEIRO " & Sufixo, "30,00")
            ' 50 − 3 = 47.
            Assert.Equal(47D, CDec(Valor("select qtdestoqueatual from cat.tbprodutos where codproduto = " & vProduto)))
            ' Reloaded through F3, as in the closing test.
            j.Quando("FrmConsulta", Sub(fc)
                                        f.txtCodigo.Text = vVenda.ToString
                                        fc.Close()
                                    End Sub)
            f.cmdPesquisaOperacao.PerformClick()
            ' Ticking cancel on the reloaded sale undoes it at once: stock goes back to 50, the
            ' cash rows are removed, and tipooperacao returns to 1.
            f.chkCancelar.Checked = True
            Application.DoEvents()
            Assert.Equal(50D, CDec(Valor("select qtdestoqueatual from cat.tbprodutos where codproduto = " & vProduto)))
            Assert.Equal(0, CInt(Valor("select count(*) from cat.tbcaixamovimento where idorcamento = " & vVenda)))
            Assert.Equal(1, CInt(Valor("select tipooperacao from cat.tborcamentos where idorcamento = " & vVenda)))
        End Using
    End Sub

    <Fact>
    Public Sub Item_recusado_sem_quantidade_e_alem_do_limite_FREE()
        Using j As New Janelas
            Dim f As frmPDV = AbrePDV()
            Dim vProduto As Integer = NovoProduto(10, 50)
            f.txtPesquisaProduto.Text = CStr(vProduto)
            Sai(f.txtPesquisaProduto, f.mskQtdProduto)
            ' Quantity zero, set after the product has been found.
            f.mskQtdProduto.Text = "0,00"
            f.cmdAdicionaProduto.PerformClick()
            Assert.Contains("Informe a quantidade do produto" & Chr(13), j.Textos)
            ' The refused item creates no sale, so the count stays 0.
            Assert.Equal(0, CInt(Valor("select count(*) from cat.tborcamentos")))
            ' Ten sales inserted directly reach the limit.
            For i As Integer = 1 To 10
                Executar("insert into cat.tborcamentos (dataorcamento, tipooperacao) values (curdate(), 1)")
            Next
            ' Earlier texts are cleared so only the messages from the next add are searched.
            j.Textos.Clear()
            Insere(f, CStr(vProduto))
            Assert.Contains("limitados a 10 registros", String.Join("|", j.Textos))
            ' The add is refused, and no eleventh sale appears.
            Assert.Equal(10, CInt(Valor("select count(*) from cat.tborcamentos")))
        End Using
    End Sub

    <Fact>
    Public Sub F11_entrega_a_venda_na_tela_para_a_impressao()
        Using j As New Janelas
            ' With direct printing off, F11 asks how to print the sale on screen; frmImp prints it as the quote it still is.
            Dim vTitulo As String = "", vCodigo As String = ""
            ' Printing is chosen in the print window. The frmImp handler captures that window's
            ' caption and code label, then closes it.
            j.Quando("frmImprimeVenda", Sub(iv) CType(iv, frmImprimeVenda).btnImprimir.PerformClick())
            j.Quando("frmImp", Sub(fi)
                                   vTitulo = fi.Text
                                   vCodigo = CType(fi, frmImp).lblCod1.Text
                                   fi.Close()
                               End Sub)
            Dim f As frmPDV = AbrePDV()
            ' A stock of 5 is enough for the one unit sold.
            Insere(f, "1*" & NovoProduto(10, 5))
            f.cmdImprimir.PerformClick()
            Application.DoEvents()
            Assert.Equal("Documento Auxiliar de Venda - High", vTitulo)
            ' The printed code is the sale still on screen.
            Assert.Equal(f.txtCodigo.Text, vCodigo)
        End Using
    End Sub

End Class
