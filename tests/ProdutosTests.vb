Imports System.Globalization
Imports System.Threading

''' <summary>The products: register, groups, kinds, variations, lots, unit items, searches, service charges and stock.</summary>
Partial Public Class ProdutosTests
    Implements IDisposable

    ''' <summary>
    ''' Six upper-case hex characters from a new GUID, put into every description a test inserts.
    ''' Each test can then find its own unit, group and products by text in a database that other
    ''' tests and earlier runs also fill.
    ''' </summary>
    Private ReadOnly Sufixo As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
    ''' <summary>
    ''' Forms this instance opened itself, all disposed in Dispose; forms the code under test opens
    ''' on its own are not tracked here.
    ''' </summary>
    Private ReadOnly Abertas As New List(Of Form)
    ''' <summary>
    ''' Keys of the unit and group the constructor creates; NovoProduto uses CodUnidade as both sale
    ''' and purchase unit.
    ''' </summary>
    Private CodUnidade, CodGrupo As Integer

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own unit and group. The
    ''' pt-BR culture makes the forms read and show decimals with a comma, which every "12,50"-style
    ''' string in these tests relies on.
    ''' </summary>
    Public Sub New()
        Conectar()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        vAdmin = "3"
        vUsuario = "TESTE"
        vOperador = "Teste"
        ' The unit is created as not fractional with 2 decimal places.
        Executar("insert into cat.tbunidades (descricao, sigla, fracionado, casasdecimais) values ('UNIDADE " & Sufixo & "', 'U" & Sufixo & "', 0, 2)")
        ' The new key is taken as the largest code right after the insert.
        CodUnidade = Valor("select max(codunidade) from cat.tbunidades")
        Executar("insert into cat.tbgrupoproduto (descricao) values ('GRUPO " & Sufixo & "')")
        CodGrupo = Valor("select max(codgrupoproduto) from cat.tbgrupoproduto")
        ' Methods 1 to 3 are inserted with insert ignore, so rows already holding those codes stay
        ' as they are and a second run does not fail on the key.
        ' Preco_de_venda_pelo_custo_margem_e_metodo selects them by these codes.
        For i As Integer = 1 To 3
            Executar("insert ignore into cat.tbmetodoformpreco (codmetodoformpreco, descricao) values (" & i & ", 'MÉTODO " & i & "')")
        Next
    End Sub

    ''' <summary>
    ''' Only forms in Abertas are disposed; the class keeps no other state to release.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Abertas
            f.Dispose()
        Next
    End Sub

    ''' <summary>The control pNome of the form, as the user reaches it.</summary>
    Private Shared Function C(f As Form, pNome As String) As Object
        ' Find with True searches nested containers such as tab pages and panels. (0) takes the
        ' first match and throws when none exists, so a renamed control fails the test at this
        ' call. The result is an Object, so callers reach Text, Enabled or PerformClick by late
        ' binding.
        Return f.Controls.Find(pNome, True)(0)
    End Function

    ''' <summary>
    ''' The New constraint gives a fresh instance each call. Show followed by DoEvents lets Load and
    ''' the queued messages run before the test reads any control.
    ''' </summary>
    Private Function Abre(Of T As {Form, New})() As T
        Dim f As New T
        Abertas.Add(f)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Depth first: each child is listed, then all of its own descendants, so controls inside
    ''' panels of a dialog box are found too.
    ''' </summary>
    Private Shared Function Todos(pControle As Control) As List(Of Control)
        Dim lista As New List(Of Control)
        For Each filho As Control In pControle.Controls
            lista.Add(filho)
            lista.AddRange(Todos(filho))
        Next
        Return lista
    End Function

    ''' <summary>
    ''' Runs the action answering, in order, the boxes it opens: "Yes", "No" or "OK" clicks that button; any other
    ''' text is typed in the input box before OK, or is the file chosen in the open file dialog. Returns the text of each message box shown.
    ''' </summary>
    Private Function Respondendo(acao As Action, ParamArray respostas() As String) As List(Of String)
        ' Texts of the message boxes, in the order the boxes were answered.
        Dim mensagens As New List(Of String)
        ' One answer is taken per box, in the order the boxes are met.
        Dim fila As New Queue(Of String)(respostas)
        ' A box stays in OpenForms until its click is processed, so it is remembered here to be
        ' answered only once.
        Dim respondidas As New HashSet(Of Form)
        ' A Windows Forms timer ticks on the UI thread and keeps ticking inside the modal loop of
        ' a shown box. The handler therefore runs while acao is still blocked in that box.
        Dim relogio As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler relogio.Tick,
            Sub()
                ' ToArray snapshots the open forms, because clicking a button closes a box and
                ' changes OpenForms during the loop.
                For Each caixa As Form In Application.OpenForms.Cast(Of Form).ToArray
                    Dim tipo As String = caixa.GetType.Name
                    ' Only message boxes, file dialogs (DialogForm) and plain Form instances such
                    ' as an input box are answered; the form under test and every other subclass
                    ' are skipped.
                    If respondidas.Contains(caixa) Or Not (tipo = "MessageBoxForm" Or tipo = "DialogForm" Or caixa.GetType Is GetType(Form)) Then Continue For
                    respondidas.Add(caixa)
                    ' Boxes met after the answers run out get "OK".
                    Dim resposta As String = If(fila.Count > 0, fila.Dequeue, "OK")
                    Dim campos = Todos(caixa)
                    ' In a file dialog the answer is written into every empty ComboBox of exactly
                    ' that type, then the "Open" button is looked for.
                    If tipo = "DialogForm" Then
                        For Each nome In campos.OfType(Of ComboBox).Where(Function(c) c.Text = "" And c.GetType Is GetType(ComboBox))
                            nome.Text = resposta
                        Next
                        resposta = "Open"
                    ElseIf Not {"Yes", "No", "OK"}.Contains(resposta) Then
                        ' Text other than a button name goes into the box's first TextBox, which
                        ' must exist, and OK is then clicked.
                        campos.OfType(Of TextBox).First.Text = resposta
                        resposta = "OK"
                    End If
                    ' The message text is read from the private field msgbox_text of the box's own
                    ' type.
                    If tipo = "MessageBoxForm" Then mensagens.Add(CStr(caixa.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(caixa)))
                    Dim botoes = campos.OfType(Of Button).ToList
                    Dim botao = botoes.FirstOrDefault(Function(b) b.Text = resposta)
                    ' With no button of that text the first button is clicked, so "OK" on a Yes/No
                    ' box clicks whichever button comes first.
                    If botao Is Nothing Then botao = botoes.First
                    botao.PerformClick()
                Next
            End Sub
        ' The timer starts before the action because the action does not return until its boxes
        ' are closed.
        relogio.Start()
        Try
            acao()
        Finally
            ' Stopped and disposed even when the action throws, so it cannot answer boxes of a
            ' later step of the test.
            relogio.Stop()
            relogio.Dispose()
        End Try
        Return mensagens
    End Function

    ''' <summary>A product saved with the least, for the tests that start from an existing product.</summary>
    Private Function NovoProduto(descricao As String, Optional custo As Decimal = 0, Optional venda As Decimal = 0) As Integer
        ' The product is saved as status '1' and stock type '1' with zero stock; cost and price
        ' default to 0.
        Executar("insert into cat.tbprodutos (descricao, undvenda, undcompra, codgrupoproduto, statusproduto, tipoestoque, precocusto, precodevenda, qtdestoqueatual) values ('" &
                 descricao & "', " & CodUnidade & ", " & CodUnidade & ", " & CodGrupo & ", '1', '1', " & FormatoDecimalSql(custo) & ", " & FormatoDecimalSql(venda) & ", 0)")
        ' The new code is taken as the largest one right after the insert.
        Return Valor("select max(codproduto) from cat.tbprodutos")
    End Function

    Private Function AbreProduto(codigo As Integer) As frmProdutos
        Dim f = Abre(Of frmProdutos)()
        ' The form loads the product when focus leaves the code field: focusing txtCodProduto and
        ' then txtDescricao does that, as Produto_encontrado_pelo_codigo_alterado_e_excluido
        ' checks on txtDescricao.
        C(f, "txtCodProduto").Text = codigo.ToString
        C(f, "txtCodProduto").Focus()
        C(f, "txtDescricao").Focus()
        ' Lets the focus events and the load they start finish before the caller reads the fields.
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub Produto_novo_e_incluido_com_unidade_grupo_e_precos()
        Dim f = Abre(Of frmProdutos)()
        ' New mode shows "<AUT>" until the record is included. The code given on include then
        ' replaces it, which the CInt below reads.
        C(f, "cmdAdd").PerformClick()
        Assert.Equal("<AUT>", C(f, "txtCodProduto").Text)
        C(f, "txtDescricao").Text = "PRODUTO NOVO " & Sufixo
        C(f, "cboUndVenda").Text = "UNIDADE " & Sufixo
        C(f, "cboCodGrupoProduto").Text = "GRUPO " & Sufixo
        C(f, "mskPrecoCusto").Text = "12,50"
        C(f, "mskPrecoDeVenda").Text = "20,00"
        C(f, "mskQtdEstoqueAtual").Text = "7"
        Dim msgs = Respondendo(Sub() C(f, "cmdIncluir").PerformClick(), "OK")
        Assert.Contains("Produto Alterado com sucesso", msgs)
        Dim codigo As Integer = CInt(C(f, "txtCodProduto").Text)
        Assert.Equal("PRODUTO NOVO " & Sufixo, Valor("select descricao from cat.tbprodutos where codproduto = " & codigo))
        Assert.Equal(CodGrupo, CInt(Valor("select codgrupoproduto from cat.tbprodutos where codproduto = " & codigo)))
        Assert.Equal(12.5D, CDec(Valor("select precocusto from cat.tbprodutos where codproduto = " & codigo)))
        Assert.Equal(7D, CDec(Valor("select qtdestoqueatual from cat.tbprodutos where codproduto = " & codigo)))
        ' The inclusion date is set by the form to today, not taken from any field the test fills.
        Assert.Equal(Today, CDate(Valor("select datainclusao from cat.tbprodutos where codproduto = " & codigo)))
    End Sub


    <Fact>
    Public Sub Produto_encontrado_pelo_codigo_alterado_e_excluido()
        ' Cost 10 and price 15, changed below to 18,90.
        Dim codigo = NovoProduto("PRODUTO ALTERAR " & Sufixo, 10, 15)
        Dim f = AbreProduto(codigo)
        Assert.Equal("PRODUTO ALTERAR " & Sufixo, C(f, "txtDescricao").Text)
        Assert.Equal("UNIDADE " & Sufixo, C(f, "cboUndVenda").Text)
        Assert.True(C(f, "cmdAlterar").Enabled)
        C(f, "txtDescricao").Text = "PRODUTO ALTERADO " & Sufixo
        C(f, "mskPrecoDeVenda").Text = "18,90"
        Respondendo(Sub() C(f, "cmdAlterar").PerformClick(), "OK")
        Assert.Equal("PRODUTO ALTERADO " & Sufixo, Valor("select descricao from cat.tbprodutos where codproduto = " & codigo))
        Assert.Equal(18.9D, CDec(Valor("select precodevenda from cat.tbprodutos where codproduto = " & codigo)))
        ' "Yes" confirms the deletion question, and "OK" closes the success message that follows.
        Dim msgs = Respondendo(Sub() C(f, "cmdExcluir").PerformClick(), "Yes", "OK")
        Assert.Contains("Registro Excluído com Sucesso", msgs)
        ' With the row deleted, the query gives no value at all.
        Assert.Null(Valor("select codproduto from cat.tbprodutos where codproduto = " & codigo))
        ' After a deletion the code field is enabled again for the next search.
        Assert.True(C(f, "txtCodProduto").Enabled)
    End Sub

    <Fact>
    Public Sub Produto_sem_descricao_nem_unidade_nao_e_incluido()
        Dim f = Abre(Of frmProdutos)()
        C(f, "cmdAdd").PerformClick()
        ' Counted before include so a refused include is shown by an unchanged count.
        Dim antes = Valor("select count(*) from cat.tbprodutos")
        Dim msgs = Respondendo(Sub() C(f, "cmdIncluir").PerformClick(), "OK")
        Assert.Equal(antes, Valor("select count(*) from cat.tbprodutos"))
        ' Both missing fields are reported together in the first message, not in two boxes.
        Assert.Contains("Informe a descrição do produto", msgs(0))
        Assert.Contains("Informe a unidade de venda", msgs(0))
    End Sub

    ' Cost 100 + packing 5 + freight 3 + others 2 + a charge of 10% on 50% of the cost (5) = 115.
    <Fact>
    Public Sub Preco_de_venda_pelo_custo_margem_e_metodo()
        Dim codigo = NovoProduto("PRODUTO PRECO " & Sufixo, 100)
        ' custoreposicao is the "others 2" of the sum above. The margin of 25 and the markup of 40
        ' are what the three methods apply to the 115.
        Executar("update cat.tbprodutos set custoembalagemvenda = 5, frete = 3, custoreposicao = 2, margemdelucro = 25, markup = 40 where codproduto = " & codigo)
        Executar("insert into cat.tbencargos (descricao) values ('ENCARGO " & Sufixo & "')")
        Executar("insert into cat.tbprodutosencargos (idencargo, codproduto, percentual, percentualbasedecalculo) values (" & Valor("select max(idencargo) from cat.tbencargos") & ", " & codigo & ", 10, 50)")
        Dim f = AbreProduto(codigo)
        ' The price button sits on TabPage3, so that tab is shown first.
        CType(C(f, "TabControl1"), TabControl).SelectedTab = C(f, "TabPage3")
        Application.DoEvents()
        Dim precos As New List(Of String)
        For Each metodo In {1, 2, 3}
            ' Only the table is changed between clicks, so each different result shows the button
            ' reads the method from the product's row. The three results match 115 × 1,25 =
            ' 143,75, 115 / 0,75 = 153,33 and 115 × 1,40 = 161,00.
            Executar("update cat.tbprodutos set codmetodoformpreco = " & metodo & " where codproduto = " & codigo)
            C(f, "btnCalcPrecoVenda").PerformClick()
            precos.Add(C(f, "mskPrecoDeVenda").Text)
        Next
        Assert.Equal({"143,75", "153,33", "161,00"}, precos.ToArray)
        ' Each calculation also stamps today's date in the price date field.
        Assert.Equal(Today.ToString("dd/MM/yyyy"), C(f, "mskDataPrecoVenda").Text)
        ' With method 0 no price is computed: a message asks for the method and the field keeps
        ' the last value, 161,00.
        Executar("update cat.tbprodutos set codmetodoformpreco = 0 where codproduto = " & codigo)
        Dim msgs = Respondendo(Sub() C(f, "btnCalcPrecoVenda").PerformClick(), "OK")
        Assert.Contains("método de formação de preço", msgs(0))
        Assert.Equal("161,00", C(f, "mskPrecoDeVenda").Text)
    End Sub

    ' Lead time 10 days and turnover 2 a day: minimum 20, reorder point 20 + 20 = 40, maximum 20 + 40 = 60.
    <Fact>
    Public Sub Estoque_minimo_ponto_de_pedido_e_maximo()
        Dim f = AbreProduto(NovoProduto("PRODUTO ESTOQUE " & Sufixo))
        C(f, "mskPrazoReposicao").Text = "10"
        C(f, "mskGiroMedio").Text = "2"
        ' Clicked in this order because the reorder point and the maximum each build on the result
        ' before them, as in the figures above.
        C(f, "btnCalcEM").PerformClick()
        C(f, "btnCalcPontoPedido").PerformClick()
        C(f, "btnEM").PerformClick()
        Assert.Equal("20", C(f, "mskQtdEstoqueMinimo").Text)
        Assert.Equal("40", C(f, "mskPontoPedido").Text)
        Assert.Equal("60", C(f, "mskQtdEstoqueMaximo").Text)
    End Sub

    <Fact>
    Public Sub Tributos_icms_ipi_pis_cofins_e_importacao()
        ' Each tax row is inserted as active and for the simples nacional regime, with the CST the
        ' reopened form shows back.
        Executar("insert into cat.tbtribicms (cst, descricao, ativo, simplesnacional) values ('00', 'ICMS " & Sufixo & "', 1, 1)")
        Executar("insert into cat.tbtribipi (cst, descricao, ativo, simplesnacional) values ('50', 'IPI " & Sufixo & "', 1, 1)")
        Executar("insert into cat.tbtribpis (cst, descricao, ativo, simplesnacional) values ('01', 'PIS " & Sufixo & "', 1, 1)")
        Executar("insert into cat.tbtribcofins (cst, descricao, ativo, simplesnacional) values ('01', 'COFINS " & Sufixo & "', 1, 1)")
        Dim codigo = NovoProduto("PRODUTO TRIBUTOS " & Sufixo)
        Dim f = AbreProduto(codigo)
        f.Height += 160
        Assert.True(C(f, "TabControl3").Visible)
        Dim abas = CType(C(f, "TabControl3"), TabControl)
        abas.SelectedTab = C(f, "TabPage11")
        C(f, "cboididtribicmsProd").Text = "ICMS " & Sufixo
        C(f, "mskvBC").Text = "100,00"
        C(f, "mskpICMS").Text = "18,00"
        ' The ICMS, IPI, PIS and COFINS buttons each save their own tab without a message box;
        ' only the import tax button below shows one.
        C(f, "btnGravaIcms").PerformClick()
        abas.SelectedTab = C(f, "TabPage12")
        C(f, "cboidipiprod").Text = "IPI " & Sufixo
        C(f, "mskvBCIPI").Text = "100,00"
        C(f, "mskpIPI").Text = "5,00"
        C(f, "btnGravaIpi").PerformClick()
        abas.SelectedTab = C(f, "TabPage15")
        C(f, "cboidtribpisprod").Text = "PIS " & Sufixo
        C(f, "mskvbcpis").Text = "100,00"
        C(f, "mskppis").Text = "1,65"
        C(f, "btnGravaPis").PerformClick()
        abas.SelectedTab = C(f, "TabPage13")
        C(f, "cboidtribcofinsprod").Text = "COFINS " & Sufixo
        C(f, "mskvbccofins").Text = "100,00"
        C(f, "mskpcofins").Text = "7,60"
        C(f, "btnGravaCofins").PerformClick()
        abas.SelectedTab = C(f, "TabPage14")
        ' The import tax base is saved on the product row itself (basecalcii), not in a table of
        ' its own.
        C(f, "mskvbii").Text = "250,00"
        Respondendo(Sub() C(f, "btnGravaII").PerformClick(), "OK")
        Assert.Equal(18D, CDec(Valor("select picms from cat.tbprodutosicms where codproduto = " & codigo)))
        Assert.Equal(5D, CDec(Valor("select pipi from cat.tbprodutosipi where codproduto = " & codigo)))
        Assert.Equal(1.65D, CDec(Valor("select ppis from cat.tbprodutospis where codproduto = " & codigo)))
        Assert.Equal(7.6D, CDec(Valor("select pcofins from cat.tbprodutoscofins where codproduto = " & codigo)))
        Assert.Equal(250D, CDec(Valor("select basecalcii from cat.tbprodutos where codproduto = " & codigo)))
        ' A new form instance reads everything back from the table. 18% of a base of 100 gives the
        ' 18,00 shown, and 1,65% of 100 gives 1,65.
        Dim g = AbreProduto(codigo)
        Assert.Equal("ICMS " & Sufixo, C(g, "cboididtribicmsProd").Text)
        Assert.Equal("00", C(g, "lblcst").Text)
        Assert.Equal("18,00", C(g, "mskvICMS").Text)
        Assert.Equal("1,65", C(g, "mskvpis").Text)
    End Sub

    <Fact>
    Public Sub Imagem_do_produto_gravada_e_mostrada()
        ' An 8x8 PNG in the temp folder, named with the suffix so runs do not collide.
        Dim arquivo As String = IO.Path.Combine(IO.Path.GetTempPath, "produto" & Sufixo & ".png")
        Using imagem As New Drawing.Bitmap(8, 8)
            imagem.Save(arquivo, Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim codigo = NovoProduto("PRODUTO IMAGEM " & Sufixo)
        Dim f = AbreProduto(codigo)
        CType(C(f, "TabControl1"), TabControl).SelectedTab = C(f, "TabPage5")
        Application.DoEvents()
        ' The file name is the answer the open file dialog receives.
        Respondendo(Sub() C(f, "cmdAdicionaFoto01").PerformClick(), arquivo)
        Respondendo(Sub() C(f, "cmdAlterar").PerformClick(), "OK")
        Dim g = AbreProduto(codigo)
        Assert.Equal(arquivo, C(g, "txtFoto01").Text)
        Assert.NotNull(C(g, "picFoto01").Image)
        ' The foto01 column read as an integer must be positive once the image is saved.
        Assert.True(CInt(Valor("select foto01 from cat.tbprodutos where codproduto = " & codigo)) > 0)
    End Sub

    <Fact>
    Public Sub Codigo_de_barras_conferido_e_mostrado()
        Dim codigo = NovoProduto("PRODUTO BARRAS " & Sufixo)
        ' Ticks modulo 10^13, padded to 13 digits, so the code always has an accepted length and
        ' differs from run to run.
        Dim barras As String = (DateTime.Now.Ticks Mod 10000000000000L).ToString("0000000000000")
        Dim f = AbreProduto(codigo)
        C(f, "txtCodigoDeBarras").Text = barras
        C(f, "txtCodigoDeBarras").Focus()
        ' Leaving the field validates it and draws the barcode image; any box it raises is
        ' answered with OK.
        Respondendo(Sub() C(f, "txtDescricao").Focus())
        Assert.NotNull(C(f, "PEan").Image)
        Respondendo(Sub() C(f, "cmdAlterar").PerformClick(), "OK")
        Assert.Equal(barras, Valor("select codigodebarras from cat.tbprodutos where codproduto = " & codigo))
        ' Five digits is not one of the accepted lengths, so the form warns and clears the field.
        C(f, "txtCodigoDeBarras").Text = "12345"
        C(f, "txtCodigoDeBarras").Focus()
        Dim msgs = Respondendo(Sub() C(f, "txtDescricao").Focus(), "OK")
        Assert.Contains("8, 12, 13 ou 14 dígitos", msgs(0))
        Assert.Equal("", C(f, "txtCodigoDeBarras").Text)
    End Sub

    ' The kit costs the sum of its items; the grid adds up the stock of its rows in the product.
    <Fact>
    Public Sub Kit_e_grade_do_produto()
        Dim kit = NovoProduto("KIT " & Sufixo)
        NovoProduto("ITEM A " & Sufixo, 0, 10)
        NovoProduto("ITEM B " & Sufixo, 0, 4)
        ' Type 2 makes the product a kit, and type 3 below makes it a grid with row and column
        ' variations.
        Executar("update cat.tbprodutos set tipoproduto = 2 where codproduto = " & kit)
        Dim k As New frmProdutoskit
        Abertas.Add(k)
        ' The code is set before Show, so the kit form loads this kit.
        C(k, "txtCodigo").Text = kit.ToString
        k.Show()
        Application.DoEvents()
        For Each item In {"ITEM A ", "ITEM B "}
            C(k, "cbocodprodutoitem").Text = item & Sufixo
            C(k, "mskqtd").Text = "2"
            C(k, "btnadd").PerformClick()
        Next
        ' Two of each item: 2 × 10 + 2 × 4 = 28. The same total is written to the kit's sale
        ' price.
        Assert.Equal("28,00", C(k, "lblTotal").Text)
        Assert.Equal(28D, CDec(Valor("select precodevenda from cat.tbprodutos where codproduto = " & kit)))

        Executar("insert into cat.tbvariacoes (descricao) values ('COR " & Sufixo & "'), ('TAMANHO " & Sufixo & "')")
        Dim cor As Integer = Valor("select idvariacao from cat.tbvariacoes where descricao = 'COR " & Sufixo & "'")
        Dim tamanho As Integer = Valor("select idvariacao from cat.tbvariacoes where descricao = 'TAMANHO " & Sufixo & "'")
        Executar("insert into cat.tbvariacoesitens (idvariacao, descricao) values (" & cor & ", 'AZUL'), (" & tamanho & ", 'P'), (" & tamanho & ", 'M')")
        Dim grade = NovoProduto("CAMISA " & Sufixo)
        ' Colour gives the grid's rows and size its columns.
        Executar("update cat.tbprodutos set tipoproduto = 3, idvariacaolinha = " & cor & ", idvariacaocoluna = " & tamanho & " where codproduto = " & grade)
        Dim v As New frmProdutosvariacoes
        Abertas.Add(v)
        C(v, "txtCodigo").Text = grade.ToString
        v.Show()
        Application.DoEvents()
        For Each tam In {"P", "M"}
            C(v, "cboidvariacaoitemlinha").Text = "AZUL"
            C(v, "cboidvariacaoitemcoluna").Text = tam
            ' 3 of size P and 5 of size M, so the product's stock becomes 3 + 5 = 8.
            C(v, "mskestoqueatualitem").Text = If(tam = "P", "3", "5")
            C(v, "btnadd").PerformClick()
        Next
        Assert.Equal(2, CType(C(v, "dgvitens"), DataGridView).Rows.Count)
        Assert.Equal(8D, CDec(Valor("select qtdestoqueatual from cat.tbprodutos where codproduto = " & grade)))

        ' The product form lists the kit items and grid rows saved by the two forms above.
        Dim f = AbreProduto(kit)
        Assert.Equal(2, CType(C(f, "dgvtbprodutoskit"), DataGridView).Rows.Count)
        Dim g = AbreProduto(grade)
        Assert.Equal(2, CType(C(g, "dgvtbprodutosvariacoes"), DataGridView).Rows.Count)
        Assert.Equal("8,00", C(g, "mskQtdEstoqueAtual").Text)
    End Sub


    ' Montar Kit from the product form: the kit's price comes back to the sale price field and Alterar keeps it.
    <Fact>
    Public Sub Kit_montado_no_cadastro_traz_o_preco_e_Alterar_o_mantem()
        Dim kit = NovoProduto("KIT PRECO " & Sufixo)
        NovoProduto("ITEM C " & Sufixo, 0, 20)
        NovoProduto("ITEM D " & Sufixo, 0, 25)
        Executar("update cat.tbprodutos set tipoproduto = 2 where codproduto = " & kit)
        Dim f = AbreProduto(kit)
        ' btnMontarKit_Grade shows the kit form modally, so the timer that fills it must run
        ' before the click. It stops itself on the first tick that finds the kit form visible, so
        ' the items are added once.
        Dim relogio As New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
        AddHandler relogio.Tick, Sub()
                                     Dim k = Application.OpenForms.OfType(Of frmProdutoskit).FirstOrDefault(Function(x) x.Visible)
                                     If k Is Nothing Then Exit Sub
                                     relogio.Stop()
                                     For Each item In {({"ITEM C ", "2"}), ({"ITEM D ", "1"})}
                                         k.cbocodprodutoitem.Text = item(0) & Sufixo
                                         k.mskqtd.Text = item(1)
                                         k.btnadd.PerformClick()
                                     Next
                                     ' Closing the kit form ends the modal call. Its total, 2 × 20
                                     ' + 1 × 25 = 65, then appears in the sale price.
                                     k.btnSair.PerformClick()
                                 End Sub
        CType(C(f, "TabControl1"), TabControl).SelectedTab = C(f, "TabPage6")
        C(f, "btnMontarKit_Grade").PerformClick()
        ' Disposed only after the modal call has returned.
        relogio.Dispose()
        Assert.Equal("65,00", C(f, "mskPrecoDeVenda").Text)
        Respondendo(Sub() C(f, "cmdAlterar").PerformClick(), "OK")
        Assert.Equal(65D, CDec(Valor("select precodevenda from cat.tbprodutos where codproduto = " & kit)))
    End Sub

    ' Group and status filters; the product chosen shows its data and its prices in the payment conditions.
    <Fact>
    Public Sub Consulta_de_produtos_por_filtros()
        Dim ativo = NovoProduto("CONSULTA ATIVO " & Sufixo, 0, 30)
        Dim inativo = NovoProduto("CONSULTA INATIVO " & Sufixo, 0, 30)
        ' Status '2' keeps this product out of the default listing.
        Executar("update cat.tbprodutos set statusproduto = '2' where codproduto = " & inativo)
        ' A condition with a 10% parts surcharge, flagged '1' in aplicavela.
        Executar("insert into cat.tbcondicoespgto (descricao, acrescimopecas, descontopecas, aplicavela, imprimir) values ('A PRAZO " & Sufixo & "', 10, 0, '1', 1)")
        Dim f = Abre(Of frmConsultaProdutos)()
        C(f, "txtPesquisaProduto").Text = "CONSULTA"
        C(f, "cboCodGrupoProduto").Text = "GRUPO " & Sufixo
        Dim lista = CType(C(f, "dtvProdutos"), DataGridView)
        ' By default only the active product of the group is listed.
        Assert.Equal(1, lista.Rows.Count)
        Assert.Equal("CONSULTA ATIVO " & Sufixo, lista.Rows(0).Cells("descricao").Value)
        ' Index 3 of the status filter lists both products.
        CType(C(f, "cboStatusProduto"), ComboBox).SelectedIndex = 3
        Assert.Equal(2, lista.Rows.Count)
        ' Making the first row current fills the product's labels and the price grid.
        lista.CurrentCell = lista.Rows(0).Cells(0)
        Assert.Equal(ativo.ToString, C(f, "lblCodigo").Text)
        Assert.Equal("30,00", C(f, "lblPreco").Text)
        Assert.True(C(f, "cmdOk").Enabled)
        Dim precos = CType(C(f, "dtvPrecos"), DataGridView)
        ' The rows are found by the condition's description; its price is 30 + 10% = 33.
        Dim aPrazo = precos.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("DataGridViewTextBoxColumn2").Value = "A PRAZO " & Sufixo)
        Assert.Equal(33D, CDec(aPrazo.Cells("DataGridViewTextBoxColumn5").Value))
    End Sub

    ' The 10% price adjustment applies to the products ticked (here all those listed), and only to them.
    <Fact>
    Public Sub Reajuste_de_precos_pelos_produtos_listados()
        Dim p1 = NovoProduto("UM REAJUSTE " & Sufixo, 0, 10)
        Dim p2 = NovoProduto("DOIS REAJUSTE " & Sufixo, 0, 25)
        Dim fora = NovoProduto("FIXO " & Sufixo, 0, 10)
        ' With this caption the same form works as the price adjustment, as the message asserted
        ' below shows.
        Dim f As New frmConsultaProdutos With {.Text = "Reajuste de Preços"}
        Abertas.Add(f)
        f.Show()
        Application.DoEvents()
        ' The search text matches the two "REAJUSTE" products only, so "FIXO" stays out.
        C(f, "txtPesquisaProduto").Text = "REAJUSTE " & Sufixo
        CType(C(f, "chkTodos"), CheckBox).Checked = True
        ' "10" is typed as the percentage in the input box, then the result message is closed.
        Dim msgs = Respondendo(Sub() C(f, "cmdOk").PerformClick(), "10", "OK")
        Assert.Contains("Preço de venda de 2 produto(s) reajustado em 10%", msgs)
        ' 10 becomes 11 and 25 becomes 27,5, while the product not listed keeps 10.
        Assert.Equal(11D, CDec(Valor("select precodevenda from cat.tbprodutos where codproduto = " & p1)))
        Assert.Equal(27.5D, CDec(Valor("select precodevenda from cat.tbprodutos where codproduto = " & p2)))
        Assert.Equal(10D, CDec(Valor("select precodevenda from cat.tbprodutos where codproduto = " & fora)))
    End Sub

    ' The counted stock goes to the product and stays in the register's log as a change of the current stock.
    <Fact>
    Public Sub Atualizacao_do_estoque_pelo_inventario()
        Dim produto = NovoProduto("INVENTARIO " & Sufixo)
        Dim f = Abre(Of frmAtuEstoque)()
        C(f, "cboCodGrupoProduto").Text = "GRUPO " & Sufixo
        C(f, "btnFiltrar").PerformClick()
        Dim lista = CType(C(f, "dgvProdutos"), DataGridView)
        ' The product's row is found by its code among all the products of the group.
        Dim linha = lista.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("codproduto").Value = produto)
        ' Changing the cell value plays the counted quantity the user would type.
        linha.Cells("qtdestoqueatual").Value = 12D
        Dim msgs = Respondendo(Sub() C(f, "btnAtualizar").PerformClick(), "OK")
        Assert.Contains("Estoque de 1 produto(s) atualizado", msgs)
        Assert.Equal(12D, CDec(Valor("select qtdestoqueatual from cat.tbprodutos where codproduto = " & produto)))
        ' The log keeps the new value as formatted text, so "12,00" is compared as a string.
        Assert.Equal("12,00", Valor("select r.depois from cat.tblogregistro r join cat.tblog l on l.idlog = r.idlog where l.idregistro = " & produto & " and r.campo = 'QtdEstoqueAtual'"))
    End Sub

    ' Product not found in the sale: registered right there and handed back to the sale's form.
    <Fact>
    Public Sub Cadastro_rapido_devolve_o_produto_a_tela_dona()
        ' An owner form named frmSaidaEstoque, holding controls named lblCodigoProduto and
        ' mskUnitarioProduto. The quick register writes the new product into controls of these
        ' names.
        Dim dona As New Form With {.Name = "frmSaidaEstoque"}
        Dim codigo As New Label With {.Name = "lblCodigoProduto"}
        Dim unitario As New TextBox With {.Name = "mskUnitarioProduto"}
        dona.Controls.AddRange({codigo, unitario})
        Abertas.Add(dona)
        Dim f As New frmProdutosResumido With {.Owner = dona}
        Abertas.Add(f)
        f.Show()
        Application.DoEvents()
        C(f, "txtDescricao").Text = "RAPIDO " & Sufixo
        C(f, "cboUndVenda").Text = "UNIDADE " & Sufixo
        C(f, "cboCodGrupoProduto").Text = "GRUPO " & Sufixo
        C(f, "mskPrecoDeVenda").Text = "9,90"
        ' No box is expected here; the new code and price go to the owner's controls and the form
        ' hides.
        C(f, "cmdIncluir").PerformClick()
        Assert.Equal(CInt(Valor("select codproduto from cat.tbprodutos where descricao = 'RAPIDO " & Sufixo & "'")).ToString, codigo.Text)
        Assert.Equal("9,90", unitario.Text)
        Assert.False(f.Visible)
    End Sub


    ' The price of the product searched, with the surcharge of the payment condition chosen.
    <Fact>
    Public Sub Consulta_de_preco_na_condicao_de_pagamento()
        NovoProduto("PRECO CONSULTADO " & Sufixo, 0, 50)
        ' A condition with a 10% surcharge, flagged '0' in aplicavela.
        Executar("insert into cat.tbcondicoespgto (descricao, acrescimopecas, descontopecas, aplicavela, imprimir) values ('CARTAO " & Sufixo & "', 10, 0, '0', 1)")
        Dim f = Abre(Of frmConsultaPrecos)()
        C(f, "txtPesquisaProduto").Focus()
        C(f, "txtPesquisaProduto").Text = "PRECO CONSULTADO " & Sufixo
        ' The product is searched when focus leaves the search field, and DoEvents lets that
        ' search run.
        C(f, "cboCodCondicaoPagamento").Focus()
        Application.DoEvents()
        Assert.Equal("PRECO CONSULTADO " & Sufixo, C(f, "lblDescricaoProduto").Text)
        C(f, "cboCodCondicaoPagamento").Text = "CARTAO " & Sufixo
        ' 50 plus 10% gives R$ 55,00.
        Assert.Equal("R$ 55,00", C(f, "lblpreco").Text)
    End Sub

End Class
