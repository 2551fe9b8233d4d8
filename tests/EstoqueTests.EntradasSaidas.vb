Imports System.Globalization
Imports System.Reflection

''' <summary>The stock screens' jobs and rules that open other forms (FrmConsulta, frmImp, frmFechaVenda...).</summary>
Partial Public Class EstoqueTests

    '------------------------------------------------------------ jobs

    <Fact>
    Public Sub Entrada_com_produto_e_fatura_lanca_o_estoque_e_o_contas_a_pagar()
        Dim vFornecedor As String = Unico("FORNECEDOR")
        ' The supplier's name is what the entry screen's combo box is later expected to show.
        Dim codfornecedor As Integer = NovoFornecedor(vFornecedor)
        Dim vProduto As String = Unico("PARAFUSO")
        ' Starting stock is 4, so posting 6 units should leave 4 + 6 = 10.
        Dim codproduto As Integer = NovoProduto(vProduto, 4, 10)
        ' The FREE edition does not include entries through the screen (see the test below), so the
        ' header is written as an NF-e import writes it; products and invoices go in through the screen.
        Dim vEntrada As New clnEntradaestoque
        vEntrada.numdocumento = "000000777"
        vEntrada.datadocumento = Date.Today
        vEntrada.dataexpedicao = Date.Today
        vEntrada.codfornecedor = codfornecedor
        vEntrada.tipodocumento = 2
        vEntrada.Gravar()
        ' The header's code is read back as BuscarCod minus one and then typed into the screen.
        Dim identrada As Integer = vEntrada.BuscarCod - 1

        Dim f As frmEntradaestoque = Abre(Of frmEntradaestoque)()
        ' Typing the entry's code loads the saved header, and the test expects the supplier combo
        ' to follow it.
        Digita(f, "txtCodigo", identrada, "txtnumdocumento")
        Assert.Equal(vFornecedor, C(Of ComboBox)(f, "cbocodfornecedor").Text)

        Escolhe(f, "cbocodproduto", vProduto)
        Assert.Equal(codproduto.ToString, C(Of Label)(f, "lblcodproduto").Text)
        ' Amounts use a comma as the decimal separator, the format the masked boxes expect.
        C(Of MaskedTextBox)(f, "mskqtd").Text = "6,000"
        C(Of MaskedTextBox)(f, "mskunitario").Text = "8,00"
        C(Of MaskedTextBox)(f, "mskdesconto").Text = "3,00"
        ' The IPI base of 48,00 is 6 × 8,00, and 10% of it gives the 4,80 typed on the next lines.
        C(Of MaskedTextBox)(f, "mskbcalcipi").Text = "48,00"
        C(Of MaskedTextBox)(f, "mskaliqipi").Text = "10,00"
        C(Of MaskedTextBox)(f, "mskvaloripi").Text = "4,80"
        Clica(f, "btnadd")
        ' The entry's total: 6 x 8,00 - 3,00 of discount + 4,80 of IPI.
        Assert.Equal("49,80", C(Of Label)(f, "lbltotalpedido").Text)

        C(Of TabControl)(f, "TabControl1").SelectedIndex = 1
        ' Pumps pending window messages so the tab switch takes effect before the invoice fields
        ' are filled.
        Application.DoEvents()
        C(Of TextBox)(f, "txtnumero").Text = "777-1"
        ' The single invoice carries the full 49,80 and falls due in 30 days.
        C(Of MaskedTextBox)(f, "mskvalor").Text = "49,80"
        C(Of MaskedTextBox)(f, "mskvencimento").Text = Date.Today.AddDays(30).ToString("dd/MM/yyyy")
        Clica(f, "btnAddFatura")
        Assert.Equal(1, C(Of DataGridView)(f, "dgv2").Rows.Count)

        ' Posting the invoices is expected to create an account payable of 49,80 for the supplier
        ' under number 777-1 and to stamp dataatualizacaofatura.
        Clica(f, "btnAtualizaFinanceiro")
        C(Of TabControl)(f, "TabControl1").SelectedIndex = 0
        Application.DoEvents()
        ' Stock is posted from the first tab, and the entry is then stamped with today in
        ' dataatualizacaoestoque.
        Clica(f, "btnAtualizaEstoque")

        Assert.Equal(10D, CDec(Valor("select qtdestoqueatual from cat.tbprodutos where codproduto = " & codproduto)))
        Assert.Equal(Date.Today, CDate(Valor("select dataatualizacaoestoque from cat.tbentradaestoque where identradaestoque = " & identrada)))
        Assert.Equal(49.8D, CDec(Valor("select valor from cat.tbcontacorrente where tipo = 'P' and numerodoc = '777-1' and idpessoa = " & codfornecedor)))
        Assert.Equal(Date.Today, CDate(Valor("select dataatualizacaofatura from cat.tbentradaestoque where identradaestoque = " & identrada)))
        ' After posting, both the stock button and the invoice button are expected to be disabled.
        Assert.False(C(Of Button)(f, "btnAtualizaEstoque").Enabled)
        Assert.False(C(Of Button)(f, "btnAddFatura").Enabled)
    End Sub

    <Fact>
    Public Sub Saida_orcamento_com_produto_e_desconto_da_condicao_confirmado()
        Executar("delete from cat.tborcamentositens; delete from cat.tborcamentos")
        Dim vProduto As String = Unico("CANETA")
        Dim codproduto As Integer = NovoProduto(vProduto, 50, 20)
        Dim codcliente As Integer = NovoCliente(Unico("CLIENTE"))
        Dim vCondicao As String = Unico("A VISTA 10%")
        ' The condition gives 10 off parts in one installment. Its code is compared with the saved
        ' quote at the end.
        Dim codcondicao As Integer = Inserir("insert into cat.tbcondicoespgto (descricao, descontopecas, qtdparcelas) values ('" & vCondicao & "', 10, 1)", "tbcondicoespgto", "codcondicoespgto")

        Dim f As frmSaidaEstoque = Abre(Of frmSaidaEstoque)()
        Clica(f, "btnNovo")
        Digita(f, "txtPesquisaProduto", codproduto, "mskQtdProduto")
        Assert.Equal(vProduto, C(Of Label)(f, "lblDescricaoProduto").Text)
        C(Of MaskedTextBox)(f, "mskQtdProduto").Text = "3,00"
        Clica(f, "btnAdicionaProduto")
        ' Adding the first product creates the quote, whose code then appears in txtCodigo.
        Dim idorcamento As Integer = CInt(C(Of TextBox)(f, "txtCodigo").Text)
        Assert.Equal(1, C(Of DataGridView)(f, "dtvProdutos").Rows.Count)
        ' 3 units at 20,00 make 60,00.
        Assert.Equal("60,00", C(Of Label)(f, "lblValorTotalOperacao").Text)

        ' The customer search writes the chosen code here; the payment condition gives 10% off.
        C(Of Label)(f, "lblCodCliente").Text = codcliente
        Escolhe(f, "cboCodCondicaoPagamento", vCondicao)
        ' 10% of 60,00 is 6,00, leaving 54,00 to pay.
        Assert.Equal("6,00", C(Of MaskedTextBox)(f, "mskDescontoPg").Text)
        Assert.Equal("54,00", C(Of Label)(f, "lblValorTotalPg").Text)
        Clica(f, "btnConfirmarOperacao")

        Assert.True(Dlg.Contem("Operação realizada com sucesso"))
        Dim vOrcamento As New clnOrcamentos
        vOrcamento.Buscar("idorcamento", idorcamento)
        ' A confirmed quote is stored with tipooperacao 1; the sale test below expects 2.
        Assert.Equal(1, vOrcamento.tipooperacao)
        Assert.Equal(codcliente, vOrcamento.codcliente)
        Assert.Equal(codcondicao, vOrcamento.codcondicaopg)
        Assert.Equal(54D, vOrcamento.valortotal)
        Assert.Equal(6D, vOrcamento.desconto)
        Assert.Equal(3D, CDec(Valor("select qtd from cat.tborcamentositens where idorcamento = " & idorcamento & " and codproduto = " & codproduto)))
    End Sub

    <Fact>
    Public Sub Orcamento_aberto_pela_consulta_de_produtos_recusa_produto_sem_estoque()
        Dim codproduto As Integer = NovoProduto(Unico("SEM ESTOQUE"), 0, 10)
        ' Parameter row 1 blocks quotes for products with zero stock. The Finally block switches
        ' it off again even if an assertion fails.
        Executar("update cat.tbparametros set bloqorcamentoestoquezero = 1 where idparametro = 1")
        Try
            ' The product chosen in the lookup opened from the menu starts a new quote (its code in Tag).
            Dim f As frmSaidaEstoque = Abre(Of frmSaidaEstoque)(codproduto.ToString)
            ' On failure the message lists every dialog text shown, joined by " | ".
            Assert.True(Dlg.Contem("Orçamento não permitido!"), String.Join(" | ", Dlg.Textos))
            Assert.Equal("", C(Of Label)(f, "lblCodigoProduto").Text)
        Finally
            Executar("update cat.tbparametros set bloqorcamentoestoquezero = 0 where idparametro = 1")
        End Try
    End Sub

    <Fact>
    Public Sub Saida_venda_a_vista_fechada_pelo_fechamento_de_venda()
        Executar("delete from cat.tborcamentositens; delete from cat.tborcamentos")
        ' The sale's payment is later summed from tbcaixamovimento, so a register open today, with
        ' no closing date, is created if none exists.
        If CInt(Valor("select count(*) from cat.tbcaixa where dataabertura = curdate() and datafechamento is null")) = 0 Then
            Executar("insert into cat.tbcaixa (dataabertura, horarioabertura) values (curdate(), '08:00')")
        End If
        Dim vProduto As String = Unico("CADERNO")
        Dim codproduto As Integer = NovoProduto(vProduto, 10, 15)
        Dim vCondicao As String = Unico("DINHEIRO A VISTA")
        Dim codcondicao As Integer = Inserir("insert into cat.tbcondicoespgto (descricao, qtdparcelas) values ('" & vCondicao & "', 1)", "tbcondicoespgto", "codcondicoespgto")
        Dim idforma As Integer = Inserir("insert into cat.tbformaefetivapg (descricao) values ('" & Unico("DINHEIRO") & "')", "tbformaefetivapg", "idformaefetivapg")
        ' Links the one-installment condition to the new payment form.
        Executar("insert into cat.tbformapgtoitens (codcondicoespgto, idformaefetivapg) values (" & codcondicao & ", " & idforma & ")")

        Dim f As frmSaidaEstoque = Abre(Of frmSaidaEstoque)()
        Clica(f, "btnNovo")
        Digita(f, "txtPesquisaProduto", codproduto, "mskQtdProduto")
        C(Of MaskedTextBox)(f, "mskQtdProduto").Text = "2,00"
        Clica(f, "btnAdicionaProduto")
        Dim idorcamento As Integer = CInt(C(Of TextBox)(f, "txtCodigo").Text)
        C(Of Label)(f, "lblCodCliente").Text = NovoCliente(Unico("COMPRADOR"))
        Escolhe(f, "cboCodCondicaoPagamento", vCondicao)
        ' Index 1 turns the operation into a sale, which is saved with tipooperacao 2.
        C(Of ComboBox)(f, "cboOperacao").SelectedIndex = 1
        ' In the sale closing the cashier takes the amount in the condition's payment form and confirms.
        Dlg.AoAbrir("frmFechaVenda") = Sub(fv)
                                           C(Of Button)(fv, "btnGravar").PerformClick()
                                           C(Of Button)(fv, "cmdConfirmarOperacao").PerformClick()
                                       End Sub
        Clica(f, "btnConfirmarOperacao")

        Dim vOrcamento As New clnOrcamentos
        vOrcamento.Buscar("idorcamento", idorcamento)
        Assert.Equal(2, vOrcamento.tipooperacao)
        ' 2 units at 15 make 30. Stock should drop to 10 − 2 = 8, and 30 should be posted to the
        ' cash movements.
        Assert.Equal(30D, vOrcamento.valortotal)
        Assert.Equal(8D, CDec(Valor("select qtdestoqueatual from cat.tbprodutos where codproduto = " & codproduto)))
        Assert.Equal(30D, CDec(Valor("select sum(valor) from cat.tbcaixamovimento where idorcamento = " & idorcamento)))
    End Sub

    <Fact>
    Public Sub Aviso_de_baixa_gravado_com_a_conta_a_receber_agrupada()
        Dim vCodigoBaixa As String = Unico("PAGO EM CARTORIO")
        Executar("insert into cat.tbcodbaixa (descricao) values ('" & vCodigoBaixa & "')")
        Dim codcliente As Integer = NovoCliente(Unico("DEVEDOR"))
        ' An open receivable of 150 for the debtor, to be grouped under the notice.
        Dim idcc As Integer = Inserir("insert into cat.tbcontacorrente (tipo, idpessoa, valor, vencimento, historico) values ('R', " & codcliente & ", 150, '2024-05-10', 'PARCELA 1')", "tbcontacorrente", "idcc")

        Dim f As frmAvisodebaixa = Abre(Of frmAvisodebaixa)()
        Clica(f, "cmdAdd")
        ' Before saving, the code box shows the "<AUT>" placeholder.
        Assert.Equal("<AUT>", C(Of TextBox)(f, "txtCodigo").Text)
        Escolhe(f, "cboidcodbaixa", vCodigoBaixa)
        C(Of TextBox)(f, "txtDescricao").Text = "Baixa das parcelas em atraso"
        C(Of MaskedTextBox)(f, "mskdata").Text = "20/05/2024"
        ' Saving the notice replaces the placeholder with the new idaviso.
        Clica(f, "cmdIncluir")
        Dim idaviso As Integer = CInt(Valor("select max(idaviso) from cat.tbavisodebaixa"))
        Assert.Equal(idaviso.ToString, C(Of TextBox)(f, "txtCodigo").Text)
        ' Saving with no account given keeps the notice open.
        Clica(f, "btnSavetbcalculos")
        Assert.True(Dlg.Contem("Necessário selecionar uma conta"))
        Assert.Equal(idaviso.ToString, C(Of TextBox)(f, "txtCodigo").Text)

        ' Typing the account's id shows its value of 150,00. Saving then writes the notice's id
        ' into the account.
        Digita(f, "txtidCC", idcc, "mskdata")
        Assert.Equal("150,00", C(Of Label)(f, "lblValor").Text)
        Clica(f, "btnSavetbcalculos")

        Assert.Equal("Baixa das parcelas em atraso", Valor("select descricao from cat.tbavisodebaixa where idaviso = " & idaviso))
        Assert.Equal(idaviso, CInt(Valor("select idaviso from cat.tbcontacorrente where idcc = " & idcc)))
        ' The grouped account appears as the one row of the notice's grid.
        Assert.Equal(1, C(Of DataGridView)(f, "Dgv1").Rows.Count)
    End Sub

    <Fact>
    Public Sub Modelo_de_etiqueta_gravado_com_conteudo_e_fonte_das_linhas()
        Dim vDescricao As String = Unico("ETIQUETA 3 COLUNAS")
        Dim f As frmEtiquetas = Abre(Of frmEtiquetas)()
        Clica(f, "cmdAdd")
        C(Of TextBox)(f, "txtdescricao").Text = vDescricao
        ' The label is 2,50 high and 6,35 wide, with 3 labels per row and 10 rows per page.
        C(Of MaskedTextBox)(f, "mskalturadaetiqueta").Text = "2,50"
        C(Of MaskedTextBox)(f, "msklarguradaetiqueta").Text = "6,35"
        C(Of MaskedTextBox)(f, "msketiquetaporlinha").Text = "3"
        C(Of MaskedTextBox)(f, "msklinhasporpagina").Text = "10"
        C(Of ComboBox)(f, "cbouso").SelectedIndex = 0
        ' The chosen indexes of the content combos are stored as c1, c2 and c3. c4 is never chosen
        ' and is expected to be stored as -1.
        C(Of ComboBox)(f, "cboc1").SelectedIndex = 2
        C(Of ComboBox)(f, "cboc2").SelectedIndex = 8
        C(Of ComboBox)(f, "cboc3").SelectedIndex = 7
        ' What the font dialog writes for line 1.
        C(Of Label)(f, "lblnf1").Text = "Arial"
        C(Of MaskedTextBox)(f, "msktf1").Text = "9"
        C(Of CheckBox)(f, "chkbf1").Checked = True
        Clica(f, "cmdIncluir")

        Dim vModelo As New clnEtiquetas
        ' Looked up by its unique description; its id must match the code the screen shows.
        vModelo.Buscar("descricao", vDescricao)
        Assert.Equal(1, vModelo.NumRegistros)
        Assert.Equal(vModelo.idetiqueta.ToString, C(Of TextBox)(f, "txtCodigo").Text)
        Assert.Equal(2, vModelo.c1)
        Assert.Equal(8, vModelo.c2)
        Assert.Equal(7, vModelo.c3)
        Assert.Equal(-1, vModelo.c4)
        Assert.Equal("Arial", vModelo.nf1)
        Assert.Equal(9D, vModelo.tf1)
        ' Blank paper size and spacing take the defaults: A4 paper, distances equal to the label size.
        Assert.Equal(29.7D, vModelo.alturapapel)
        Assert.Equal(6.35D, vModelo.distanciahorizontal)
        Assert.Equal(2.5D, vModelo.distanciavertical)
    End Sub

    <Fact>
    Public Sub Etiquetas_de_codigo_de_barras_dos_produtos_escolhidos_impressas_pelo_modelo()
        Dim vProduto As String = Unico("ETIQUETADO")
        Dim codproduto As Integer = NovoProduto(vProduto, 7, 12.5D)
        Dim vModelo As String = Unico("BARRAS")
        ' The model includes barcode sizes, three labels per row and the contents 2, 8 and 7.
        Executar("insert into cat.tbetiquetas (descricao, uso, margemsuperior, margemlateral, distanciavertical, distanciahorizontal, alturadaetiqueta, larguradaetiqueta, " &
                 "alturacb, larguracb, etiquetaporlinha, linhasporpagina, alturapapel, largurapapel, c1, c2, c3) values ('" & vModelo &
                 "', 0, 0.5, 0.5, 2.5, 6.5, 2.5, 6.3, 10, 40, 3, 10, 29.7, 21, 2, 8, 7)")
        ' Removes the product's stored barcode picture (ordem 88), so the check at the end sees a
        ' fresh one.
        Executar("delete from cat.tbimagens where entidade = 'tbprodutos' and ordem = 88 and identidade = " & codproduto)
        vTamanhoMaximoImagens = 0 ' the barcode picture is stored whatever image limit another test left
        ' A service order's label waiting in the same table is not cleared by the products' labels.
        Executar("insert into cat.tbetiquetastmp (idos, qtd) values (999999, 1)")
        ' The id of the service-order label, which must still be there after the products' labels
        ' are written.
        Dim idEtiquetaOS As Integer = CInt(Valor("select max(idetiquetatmp) from cat.tbetiquetastmp"))

        Dim f As frmImpEtiquetasBarras = Abre(Of frmImpEtiquetasBarras)()
        Digita(f, "cboetiquetas", vModelo, "txtqtd")
        ' Lists the products so that only this product's row can be selected below.
        Clica(f, "btnAtualizaAprovacao")
        Dim vProdutos As DataGridView = C(Of DataGridView)(f, "dgvProdutos")
        vProdutos.ClearSelection()
        For Each vLinha As DataGridViewRow In vProdutos.Rows
            vLinha.Selected = (CInt(vLinha.Cells("codproduto").Value) = codproduto)
        Next
        ' With chkqtd off, the quantity typed in txtqtd is used, giving 2 labels.
        C(Of CheckBox)(f, "chkqtd").Checked = False
        C(Of TextBox)(f, "txtqtd").Text = "2"
        ' Moves the selected product into the labels grid, which should then have one row.
        Clica(f, "Button1")
        Assert.Equal(1, C(Of DataGridView)(f, "dgvEtiq").Rows.Count)
        ' Confirming is expected to write two label rows for the product and leave the service
        ' order's row alone.
        Clica(f, "cmdConfirma")

        Assert.Equal(2, CInt(Valor("select count(*) from cat.tbetiquetastmp where codproduto = " & codproduto)))
        Assert.Equal(1, CInt(Valor("select count(*) from cat.tbetiquetastmp where idetiquetatmp = " & idEtiquetaOS)))
        If Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0 Then
            ' With no printer installed the preview cannot lay out the sheet, and says so.
            Assert.True(Dlg.Contem("No printers are installed"))
        Else
            ' The preview drew the labels, and with them the product's barcode, kept as an image.
            Assert.NotNull(Valor("select logo from cat.tbimagens where entidade = 'tbprodutos' and ordem = 88 and identidade = " & codproduto))
        End If
    End Sub

    <Fact>
    Public Sub Pedido_de_cotacao_gravado_com_os_produtos()
        Dim vFornecedor As String = Unico("ATACADISTA")
        Dim codfornecedor As Integer = NovoFornecedor(vFornecedor)
        Dim vProduto As String = Unico("ARRUELA")
        Dim codproduto As Integer = NovoProduto(vProduto, 0, 1)

        Dim f As frmPedidos = Abre(Of frmPedidos)()
        Clica(f, "cmdAdd")
        Escolhe(f, "cbocodfornecedor", vFornecedor)
        C(Of TextBox)(f, "txtcontatofornecedor").Text = "MARIA"
        ' The supplier chosen and the contact details are saved with the order header, whose id
        ' then appears in txtCodigo.
        C(Of TextBox)(f, "txtemail").Text = "compras@atacado.example"
        Clica(f, "cmdIncluir")
        Dim idpedido As Integer = CInt(C(Of TextBox)(f, "txtCodigo").Text)

        Escolhe(f, "cbocodproduto", vProduto)
        ' 100 units at 0,35 make 35,00. The saved order is expected to have tipo 0 and today's
        ' date.
        C(Of MaskedTextBox)(f, "mskqtd").Text = "100,000"
        C(Of MaskedTextBox)(f, "mskunitario").Text = "0,35"
        Clica(f, "btnadd")

        Assert.Equal("35,00", C(Of Label)(f, "lbltotalpedido").Text)
        Dim vPedido As New clnPedidos
        vPedido.Buscar("idpedido", idpedido)
        Assert.Equal(codfornecedor, vPedido.codfornecedor)
        Assert.Equal("MARIA", vPedido.contatofornecedor)
        Assert.Equal(0, vPedido.tipo)
        Assert.Equal(Date.Today, vPedido.datapedido)
        Assert.Equal(100D, CDec(Valor("select qtd from cat.tbpedidosprodutos where idpedido = " & idpedido & " and codproduto = " & codproduto)))
    End Sub

    <Fact>
    Public Sub Emprestimo_de_produto_e_sua_devolucao()
        Dim vCliente As String = Unico("VIZINHO")
        Dim codcliente As Integer = NovoCliente(vCliente)
        Dim vProduto As String = Unico("FURADEIRA")
        Dim codproduto As Integer = NovoProduto(vProduto, 3, 200)

        ' The form opened with "1" is used to lend. The one opened with "2" is used for returns,
        ' and there btnadd is expected to be hidden.
        Dim f As frmEmprestimos = Abre(Of frmEmprestimos)("1")
        Clica(f, "cmdAdd")
        Escolhe(f, "cbocodcliente", vCliente)
        Clica(f, "cmdIncluir")
        Dim idemprestimo As Integer = CInt(C(Of TextBox)(f, "txtCodigo").Text)
        Escolhe(f, "cbocodproduto", vProduto)
        C(Of MaskedTextBox)(f, "mskqtd").Text = "2,000"
        Clica(f, "btnadd")
        Dim vLivre As New clnprodutos
        vLivre.buscarestoque(codproduto, 0)
        ' Lending 2 of the 3 units leaves 1 free.
        Assert.Equal(1D, vLivre.qtdestoquelivre)

        Dim d As frmEmprestimos = Abre(Of frmEmprestimos)("2")
        Assert.False(C(Of Button)(d, "btnadd").Visible)
        Digita(d, "txtCodigo", idemprestimo, "mskdata")
        Assert.Equal(vCliente, C(Of ComboBox)(d, "cbocodcliente").Text)
        Dim vItens As DataGridView = C(Of DataGridView)(d, "Dgv1")
        ' Putting the current cell on the first row picks the loaned item to return.
        vItens.CurrentCell = vItens.Rows(0).Cells("qtd")
        C(Of MaskedTextBox)(d, "mskqtddevolvida").Text = "1,000"
        Clica(d, "btnDevolver")

        Assert.Equal(1D, CDec(Valor("select qtddevolvida from cat.tbemprestimositens where idemprestimo = " & idemprestimo)))
        Assert.Equal(Date.Today, CDate(Valor("select datadevolucao from cat.tbemprestimositens where idemprestimo = " & idemprestimo)))
        vLivre.buscarestoque(codproduto, 0)
        ' With 1 of the 2 units back, 3 − 1 = 2 are free.
        Assert.Equal(2D, vLivre.qtdestoquelivre)
    End Sub

    '------------------------------------------------------------ rules

    <Fact>
    Public Sub Linhas_da_etiqueta_impressas_dentro_da_etiqueta()
        ' Mono placed the lines at their millimetres taken as device points: all of them in the
        ' sheet's corner, above the first label.
        Dim codproduto As Integer = NovoProduto(Unico("ETIQUETADO"), 1, 3.5D)
        ' A model without barcode sizes, three labels per row and the contents 2 and 7.
        Dim vModelo As String = Unico("LINHAS")
        Executar("insert into cat.tbetiquetas (descricao, uso, margemsuperior, margemlateral, distanciavertical, distanciahorizontal, alturadaetiqueta, larguradaetiqueta, " &
                 "etiquetaporlinha, linhasporpagina, alturapapel, largurapapel, c1, c2) values ('" & vModelo & "', 0, 0.5, 0.5, 2.5, 6.5, 2.5, 6.3, 3, 10, 29.7, 21, 2, 7)")
        Dim vPagina As Drawing.Bitmap = Nothing
        ' The handler fills vPagina from the preview dialog. The wait loop below stops as soon as
        ' it is set.
        Dlg.AoAbrir("") = Sub(p)
                              ' The preview's document drawn once more, onto a picture of the page.
                              Dim vPrevia As New Drawing.Printing.PreviewPrintController
                              Dim vDocumento As Drawing.Printing.PrintDocument = CType(p, PrintPreviewDialog).Document
                              vDocumento.PrintController = vPrevia
                              vDocumento.Print()
                              ' Keeps the first page's image, which the pixel scan below reads.
                              vPagina = CType(vPrevia.GetPreviewPageInfo()(0).Image, Drawing.Bitmap)
                              ' Closing the preview lets the test carry on.
                              p.Close()
                          End Sub

        Dim f As frmImpEtiquetasBarras = Abre(Of frmImpEtiquetasBarras)()
        Digita(f, "cboetiquetas", vModelo, "txtqtd")
        Clica(f, "btnAtualizaAprovacao")
        Dim vProdutos As DataGridView = C(Of DataGridView)(f, "dgvProdutos")
        For Each vLinha As DataGridViewRow In vProdutos.Rows
            vLinha.Selected = (CInt(vLinha.Cells("codproduto").Value) = codproduto)
        Next
        Clica(f, "Button1")
        Clica(f, "cmdConfirma")
        ' Pumps messages for up to 10 seconds, until the preview handler has produced the page.
        Dim vEspera As Date = Now.AddSeconds(10)
        While vPagina Is Nothing And Now < vEspera
            Application.DoEvents()
        End While

        ' The first row of the frame (light grey) and of the text (blue) in the page's top left corner.
        Dim vTopoQuadro As Integer = -1, vTopoTexto As Integer = -1
        ' Scans the top-left 300×300 pixels row by row, so each value found is the topmost one.
        ' Grey is R = G = B below 240, which excludes white; blue text is any pixel whose blue
        ' exceeds its red by more than 60.
        For y As Integer = 0 To 299
            For x As Integer = 0 To 299
                Dim vCor As Drawing.Color = vPagina.GetPixel(x, y)
                If vTopoQuadro < 0 And vCor.R = vCor.G And vCor.G = vCor.B And vCor.R < 240 Then vTopoQuadro = y
                If vTopoTexto < 0 And vCor.B - vCor.R > 60 Then vTopoTexto = y
            Next
        Next
        ' The frame must begin below the first row, and the text must begin no higher than the
        ' frame. For example, a frame top of 20 allows text from row 20 down.
        Assert.InRange(vTopoQuadro, 1, 299)
        Assert.InRange(vTopoTexto, vTopoQuadro, 299)
    End Sub

    <Fact>
    Public Sub NFe_importada_grava_fornecedor_entrada_produto_impostos_e_faturas_uma_vez_so()
        Executar("delete from cat.tbentradaestoque where numdocumento = '000012345'")
        ' Removes a previous import's entry and product, so this import creates them afresh.
        Executar("delete from cat.tbprodutos where codigodebarras = '7891234567895'")
        Dim f As frmEntradaestoque = Abre(Of frmEntradaestoque)()
        f.LeituraXML(ArquivoDeTeste("nfe-exemplo.xml"))

        Dim vEntrada As New clnEntradaestoque
        vEntrada.Buscar("numdocumento", "000012345")
        Assert.Equal(1, vEntrada.NumRegistros)
        ' The expected total matches the item's 10 × 12,5 = 125, minus the 5 discount, plus 6 of
        ' IPI and 15 of freight, which is 141.
        Assert.Equal(141D, vEntrada.valortotal)
        Assert.Equal(15D, vEntrada.valorfrete)
        Assert.Equal(2.35D, vEntrada.pesoliquido)
        Assert.Equal(1, vEntrada.tipopgtofrete)
        Assert.Equal(New Date(2024, 5, 10), vEntrada.datadocumento)
        Assert.Equal("12345678000199", Valor("select cnpj from cat.tbfornecedores where codfornecedor = " & vEntrada.codfornecedor))

        Dim vItem As New clnEntradaestoqueprodutos
        vItem.Buscar("identradaestoque", vEntrada.identradaestoque)
        Assert.Equal("CABO USB TIPO C 1M", Valor("select descricao from cat.tbprodutos where codproduto = " & vItem.codproduto))
        Assert.Equal("7891234567895", Valor("select codigodebarras from cat.tbprodutos where codproduto = " & vItem.codproduto))
        Assert.Equal(10D, vItem.qtd)
        Assert.Equal(12.5D, vItem.unitario)
        Assert.Equal(125D, vItem.total)
        Assert.Equal(5D, vItem.desconto)
        Assert.Equal(18D, vItem.aliqicms)
        ' 18% ICMS on 125 − 5 = 120 gives 21,6.
        Assert.Equal(21.6D, vItem.valoricms)
        Assert.Equal(6D, vItem.valoripi)
        Assert.Equal("85444200", vItem.ncmsh)
        ' The product's taxes: ICMS at 18% on the whole price, PIS at 1,65%.
        Assert.Equal(18D, CDec(Valor("select pe.percentual from cat.tbprodutosencargos pe join cat.tbencargos e on e.idencargo = pe.idencargo " &
                                     "where e.descricao like '%ICMS%' and pe.codproduto = " & vItem.codproduto)))
        Assert.Equal(1.65D, CDec(Valor("select pe.percentual from cat.tbprodutosencargos pe join cat.tbencargos e on e.idencargo = pe.idencargo " &
                                       "where e.descricao like '%PIS%' and pe.codproduto = " & vItem.codproduto)))

        Dim vFaturas As DataTable = New clnEntradaestoquefaturas().Pesquisar(vEntrada.identradaestoque).Tables(0)
        ' Two invoices of 70,5 each add up to the entry's 141.
        Assert.Equal(2, vFaturas.Rows.Count)
        Assert.Equal("12345-01", vFaturas.Rows(0)("numero"))
        Assert.Equal(70.5D, CDec(vFaturas.Rows(0)("valor")))
        Assert.Equal(New Date(2024, 6, 10), CDate(vFaturas.Rows(0)("vencimento")))

        ' Importing again keeps what the supplier's record already holds.
        Executar("update cat.tbfornecedores set observacoes = 'FORNECEDOR DESDE 2010' where codfornecedor = " & vEntrada.codfornecedor)
        f.LeituraXML(ArquivoDeTeste("nfe-exemplo.xml"))
        Assert.True(Dlg.Contem("Esta NFe já foi importada"))
        Assert.Equal("FORNECEDOR DESDE 2010", Valor("select observacoes from cat.tbfornecedores where codfornecedor = " & vEntrada.codfornecedor))
        Assert.Equal(1, CInt(Valor("select count(*) from cat.tbentradaestoque where numdocumento = '000012345'")))
        ' The repeated import is expected to show the entry already saved rather than create one.
        Assert.Equal(vEntrada.identradaestoque.ToString, C(Of TextBox)(f, "txtCodigo").Text)
    End Sub

    <Fact>
    Public Sub Venda_com_senha_do_vendedor_errada_nao_segue_para_o_fechamento()
        Executar("delete from cat.tborcamentositens; delete from cat.tborcamentos")
        ' Spaces are removed from the login.
        Dim vLogin As String = Unico("VEND").Replace(" ", "")
        ' The stored password is ClsCrypto's output for "segredo" with this login. The dialog
        ' later receives a different text.
        Dim vSenha As String = New ClsCrypto().clsCrypto("segredo", True, vLogin, True)
        Dim vNome As String = Unico("VENDEDORA")
        Executar("insert into cat.tbusuario (usuario, nome, perfilempresa, senhausuario) values ('" & vLogin & "', '" & vNome & "', '1', '" & vSenha & "')")
        Dim codproduto As Integer = NovoProduto(Unico("LAPIS"), 10, 2)
        Dim vCondicao As String = Unico("A VISTA")
        Executar("insert into cat.tbcondicoespgto (descricao, qtdparcelas) values ('" & vCondicao & "', 1)")
        ' Makes the sale ask for the seller's password. The Finally block turns the prompt off
        ' again.
        vSolicitarSenhaVendedor = True
        Try
            Dim f As frmSaidaEstoque = Abre(Of frmSaidaEstoque)()
            Clica(f, "btnNovo")
            Escolhe(f, "cboVendedor", vNome)
            Digita(f, "txtPesquisaProduto", codproduto, "mskQtdProduto")
            Clica(f, "btnAdicionaProduto")
            Dim idorcamento As Integer = CInt(C(Of TextBox)(f, "txtCodigo").Text)
            ' Postings of other tests with the same number (the service orders post theirs under idorcamento) would stop the sale before the password.
            Executar("delete from cat.tbcaixamovimento where idorcamento = " & idorcamento & "; delete from cat.tbcontacorrente where idorcamento = " & idorcamento)
            C(Of Label)(f, "lblCodCliente").Text = NovoCliente(Unico("CLIENTE"))
            Escolhe(f, "cboCodCondicaoPagamento", vCondicao)
            C(Of ComboBox)(f, "cboOperacao").SelectedIndex = 1
            ' The handler types a wrong password, presses OK and then leaves the dialog.
            Dlg.AoAbrir("frmSolicitaSenha") = Sub(fs)
                                                  C(Of TextBox)(fs, "txtSenha").Text = "errada"
                                                  C(Of Button)(fs, "cmdOk").PerformClick()
                                                  C(Of Button)(fs, "btnSair").PerformClick()
                                              End Sub
            Clica(f, "btnConfirmarOperacao")

            Assert.True(Dlg.Contem("Senha incorreta!"), String.Join(" | ", Dlg.Textos))
            ' The operation must still be a quote with tipooperacao 1, and the stock of 10 must be
            ' untouched.
            Assert.Equal(1, CInt(Valor("select tipooperacao from cat.tborcamentos where idorcamento = " & idorcamento)))
            Assert.Equal(10D, CDec(Valor("select qtdestoqueatual from cat.tbprodutos where codproduto = " & codproduto)))
        Finally
            vSolicitarSenhaVendedor = False
        End Try
    End Sub

    <Fact>
    Public Sub Entrada_nova_pela_tela_e_recusada_na_versao_FREE()
        ' The entry count is taken before the attempt and must be the same after the refusal.
        Dim vEntradas As Integer = CInt(Valor("select count(*) from cat.tbentradaestoque"))
        Dim f As frmEntradaestoque = Abre(Of frmEntradaestoque)()
        Clica(f, "cmdAdd")
        Clica(f, "cmdIncluir")
        Assert.True(Dlg.Contem("Desculpe, opção não disponível para versões FREE"))
        Assert.Equal(vEntradas, CInt(Valor("select count(*) from cat.tbentradaestoque")))
    End Sub

    <Fact>
    Public Sub Produto_sem_quantidade_nao_entra_na_entrada_e_entrada_excluida_tira_do_estoque()
        Dim vProduto As String = Unico("PORCA")
        Dim codproduto As Integer = NovoProduto(vProduto, 1, 2)
        Dim vEntrada As New clnEntradaestoque
        vEntrada.datadocumento = Date.Today
        vEntrada.Gravar()
        ' A header with only a date, read back as BuscarCod minus one.
        Dim identrada As Integer = vEntrada.BuscarCod - 1

        Dim f As frmEntradaestoque = Abre(Of frmEntradaestoque)()
        Digita(f, "txtCodigo", identrada, "txtnumdocumento")
        Escolhe(f, "cbocodproduto", vProduto)
        C(Of MaskedTextBox)(f, "mskunitario").Text = "2,00"
        Clica(f, "btnadd")
        ' Adding without a quantity must show the warning and add no row.
        Assert.True(Dlg.Contem("Informe a quantidade"))
        Assert.Equal(0, C(Of DataGridView)(f, "Dgv1").Rows.Count)

        C(Of MaskedTextBox)(f, "mskqtd").Text = "5,000"
        Clica(f, "btnadd")
        ' Posting 5 units onto the existing 1 gives 6.
        Clica(f, "btnAtualizaEstoque")
        Assert.Equal(6D, CDec(Valor("select qtdestoqueatual from cat.tbprodutos where codproduto = " & codproduto)))
        ' Excluding shows the stock warning, takes the 5 units back out to leave 1, and deletes
        ' the entry.
        Clica(f, "cmdExcluir")
        Assert.True(Dlg.Contem("Isso reverterá as informações sobre estoque"))
        Assert.Equal(1D, CDec(Valor("select qtdestoqueatual from cat.tbprodutos where codproduto = " & codproduto)))
        Assert.Equal(0, CInt(Valor("select count(*) from cat.tbentradaestoque where identradaestoque = " & identrada)))
    End Sub

End Class
