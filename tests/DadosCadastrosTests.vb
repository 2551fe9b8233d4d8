''' <summary>Data classes of clients, products and stock against MariaDB.</summary>
Public Class DadosCadastrosTests
    ''' <summary>
    ''' xUnit creates a new instance of the class for every Fact, so Conectar runs before each test
    ''' here.
    ''' </summary>
    Public Sub New()
        Conectar()
    End Sub

    ''' <summary>
    ''' Saves a product with a random description and the given stock, cost and sale price. It
    ''' returns the product's code as buscarcod minus one, the same read-back these tests use after
    ''' every gravar.
    ''' </summary>
    Private Function NovoProduto(ByVal pEstoque As Decimal, Optional ByVal pCusto As Decimal = 0, Optional ByVal pVenda As Decimal = 0) As Integer
        Dim produto As New clnprodutos
        ' The 32 hex digits of a GUID in "N" format make the description unique, so rows left by
        ' earlier runs are not mistaken for this one.
        produto.descricao = "PRODUTO " & Guid.NewGuid.ToString("N")
        produto.statusproduto = "1"
        produto.qtdestoqueatual = pEstoque
        produto.precocusto = pCusto
        produto.precodevenda = pVenda
        produto.gravar()
        Return produto.buscarcod - 1
    End Function

    Private Function Estoque(ByVal pCodProduto As Integer) As Decimal
        ' Reads the stock straight from the table, so assertions see what the data classes wrote
        ' rather than their in-memory fields. The single value is converted to Decimal on return.
        Return Valor("select qtdestoqueatual from cat.tbprodutos where codproduto = " & pCodProduto)
    End Function

    ''' <summary>An entry with one product, saved the way the entry form's NFe XML saves it.</summary>
    Private Function NovaEntrada(ByVal pCodProduto As Integer, ByVal pQtd As Decimal, ByVal pUnitario As Decimal, Optional ByVal pUndCompra As Integer = 0) As Integer
        ' The header gets a fixed document number, today's date and supplier 3. The item below is
        ' linked to it by the code read back after Gravar.
        Dim entrada As New clnEntradaestoque
        entrada.numdocumento = "000000123"
        entrada.datadocumento = Date.Today
        entrada.codfornecedor = 3
        entrada.Gravar()
        ' Read back right after Gravar, so the item points to this header.
        Dim id As Integer = entrada.BuscarCod - 1
        Dim item As New clnEntradaestoqueprodutos
        item.identradaestoque = id
        item.codproduto = pCodProduto
        ' Zero by default. The unit-conversion test passes 2, so its item is bought in the
        ' product's purchase unit.
        item.undcompra = pUndCompra
        item.qtd = pQtd
        item.unitario = pUnitario
        ' Total is quantity times unit price, for example 10 × 4.5 = 45 in the stock-entry test.
        item.total = pQtd * pUnitario
        item.Gravar()
        Return id
    End Function

    <Fact>
    Public Sub Cliente_gravado_e_achado_pelo_codigo_e_pelo_nome()
        ' The apostrophe checks that the name survives both the save and the quoted lookup below.
        ' The GUID slice keeps the name unique.
        Dim nome As String = "CLIENTE D'AVILA " & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim cliente As New clnclientes
        cliente.nomerazao = nome
        ' The whole combo text is given, yet the record read back is expected to hold only its
        ' leading code "2".
        cliente.naturezajuridica = "2 - Física"
        cliente.cpf = "52998224725"
        cliente.telefonecelular = "(11) 99999-0000"
        cliente.cidadec = "CAMPINAS"
        cliente.status = "1"
        cliente.datainclusao = Date.Today
        cliente.gravar()
        Dim codigo As Integer = cliente.buscarcod - 1

        Dim porCodigo As New clnclientes
        porCodigo.codcliente = codigo
        porCodigo.buscar()
        Dim porNome As New clnclientes
        ' procurar receives the field, the operator and a ready SQL literal, so each ' in the name
        ' is doubled to '' inside the surrounding quotes.
        porNome.procurar("nomerazao", "=", "'" & nome.Replace("'", "''") & "'")

        ' Both lookups, buscar by code and procurar by name, must find exactly one row, and the
        ' name lookup must give back the same code and CPF.
        Assert.Equal(1, porCodigo.NumRegistros)
        Assert.Equal(nome, porCodigo.nomerazao)
        Assert.Equal("2", porCodigo.naturezajuridica)
        Assert.Equal("CAMPINAS", porCodigo.cidadec)
        Assert.Equal(Date.Today, porCodigo.datainclusao)
        Assert.Equal(1, porNome.NumRegistros)
        Assert.Equal(codigo, porNome.codcliente)
        Assert.Equal("52998224725", porNome.cpf)
    End Sub

    <Fact>
    Public Sub Entrada_de_estoque_soma_ao_produto_e_excluida_tira()
        Dim codproduto As Integer = NovoProduto(5)
        Dim identrada As Integer = NovaEntrada(codproduto, 10, 4.5D)

        ' Applying the entry with "+" is expected to raise stock by 5 + 10 = 15 and set the cost
        ' to the entry's unit price of 4.5. It should also stamp today in the entry's
        ' dataatualizacaoestoque.
        Call New clnprodutos().atualizarEstoqueCompra(identrada, "+", False)
        Dim lancada As New clnEntradaestoque
        ' Loaded after the update, so the stamp written by atualizarEstoqueCompra is what gets
        ' read.
        lancada.Buscar("identradaestoque", identrada)
        Assert.Equal(15D, Estoque(codproduto))
        Assert.Equal(4.5D, CDec(Valor("select precocusto from cat.tbprodutos where codproduto = " & codproduto)))
        Assert.Equal(Date.Today, lancada.dataatualizacaoestoque)

        ' Deleting the entry (cmdExcluir) takes out of stock what it put in.
        Call New clnprodutos().atualizarEstoqueCompra(identrada, "-", False)
        lancada.Excluir()
        Assert.Equal(5D, Estoque(codproduto))
        ' count(*) comes back from MariaDB as a 64-bit integer, so the expected value is the Long
        ' 0L for the boxed comparison to match.
        Assert.Equal(0L, Valor("select count(*) from cat.tbentradaestoqueprodutos where identradaestoque = " & identrada))
    End Sub

    <Fact>
    Public Sub Compra_em_outra_unidade_usa_o_fator_de_conversao_e_ajusta_o_preco()
        Dim codproduto As Integer = NovoProduto(0, 2, 3)
        ' The product sells in unit 1 and buys in unit 2, with 12 sale units in each purchase
        ' unit.
        Executar("update cat.tbprodutos set undvenda = 1, undcompra = 2, fatorconversao = 12 where codproduto = " & codproduto)
        ' Two purchase units at 30 each, bought in unit 2 to match the product's undcompra.
        Dim identrada As Integer = NovaEntrada(codproduto, 2, 30, 2)

        ' With True the test expects stock of 2 × 12 = 24 and a cost of 30 / 12 = 2.5 per sale
        ' unit. It also expects the sale price to become 3.75, which equals 3 × 2.5 / 2.
        Call New clnprodutos().atualizarEstoqueCompra(identrada, "+", True)

        Assert.Equal(24D, Estoque(codproduto))
        Assert.Equal(2.5D, CDec(Valor("select precocusto from cat.tbprodutos where codproduto = " & codproduto)))
        Assert.Equal(3.75D, CDec(Valor("select precodevenda from cat.tbprodutos where codproduto = " & codproduto)))
    End Sub

    <Fact>
    Public Sub Venda_tira_do_estoque_do_produto_da_variacao_e_do_item_unitario()
        Dim codproduto As Integer = NovoProduto(10)
        Executar("insert into cat.tbprodutosvariacoes (idproduto, estoqueatualitem) values (" & codproduto & ", 4)")
        ' The highest id is taken as the row just inserted, which holds while nothing else inserts
        ' in between.
        Dim idvariacao As Integer = Valor("select max(idprodutovariacao) from cat.tbprodutosvariacoes")
        ' tipooperacao 2 is how sales are stored; quotes carry 1.
        Executar("insert into cat.tborcamentos (tipooperacao, dataorcamento) values (2, curdate())")
        Dim idvenda As Integer = Valor("select max(idorcamento) from cat.tborcamentos")
        Executar("insert into cat.tborcamentositens (idorcamento, codproduto, idprodutovariacao, qtd) values (" & idvenda & ", " & codproduto & ", " & idvariacao & ", 3)")
        Executar("insert into cat.tbprodutosgrade (codproduto, numserie) values (" & codproduto & ", 'S1'), (" & codproduto & ", 'S2')")
        Dim grade As New clnProdutosgrade
        ' Only the serial unit with the lowest id is tied to the sale, so one of the two should
        ' stay available afterwards.
        grade.EditarCampo(Valor("select min(idprodutosgrade) from cat.tbprodutosgrade where codproduto = " & codproduto), "idorcamento", CStr(idvenda))

        ' With "-" the test expects 3 units taken from the product (10 − 3 = 7) and from the
        ' variation (4 − 3 = 1).
        Call New clnprodutos().atualizarEstoqueUsadoEmVenda(idvenda, "-")

        grade.BuscarDisponivel("codproduto", codproduto)
        Assert.Equal(7D, Estoque(codproduto))
        Assert.Equal(1D, CDec(Valor("select estoqueatualitem from cat.tbprodutosvariacoes where idprodutovariacao = " & idvariacao)))
        Assert.Equal(1, grade.NumRegistros)
    End Sub

    <Fact>
    Public Sub Estoque_livre_desconta_orcamentos_validos_e_emprestimos()
        Dim codproduto As Integer = NovoProduto(20)
        ' Two quotes of type 1: one still valid for 5 more days and one that expired yesterday.
        Executar("insert into cat.tborcamentos (tipooperacao, validade) values (1, date_add(curdate(), interval 5 day)), (1, date_sub(curdate(), interval 1 day))")
        ' Relies on the two rows of the multi-row insert having consecutive ids, so ultimo is the
        ' expired quote and ultimo − 1 is the valid one.
        Dim ultimo As Integer = Valor("select max(idorcamento) from cat.tborcamentos")
        ' 3 units go on the valid quote and 4 on the expired one.
        Executar("insert into cat.tborcamentositens (idorcamento, codproduto, qtd) values (" & ultimo - 1 & ", " & codproduto & ", 3), (" & ultimo & ", " & codproduto & ", 4)")
        ' A loan of 5 with 2 already returned leaves 3 units lent.
        Executar("insert into cat.tbemprestimositens (codproduto, qtd, qtddevolvida) values (" & codproduto & ", 5, 2)")

        Dim produto As New clnprodutos
        produto.buscarestoque(codproduto, 0)

        Assert.Equal(20D, produto.qtdestoqueatual)
        Assert.Equal(3D, produto.qtdestoquereservado)
        Assert.Equal(3D, produto.qtdestoqueemprestado)
        ' Free stock is expected as 20 − 3 reserved − 3 lent = 14. The expired quote's 4 units are
        ' not counted as reserved.
        Assert.Equal(14D, produto.qtdestoquelivre)
    End Sub

    <Fact>
    Public Sub Horarios_vigentes_no_dia()
        ' Empties the whole table, so only the three rows below count.
        Executar("delete from cat.tbhorarios")
        ' One row with no validity bounds, one bounded to a single year, and one that starts the
        ' following year with no end.
        Executar("insert into cat.tbhorarios (horario, vigenciainicial, vigenciafinal) values ('08:00', null, null), ('09:00', '2020-01-01', '2020-12-31'), ('10:00', '2021-01-01', null)")

        ' The day is passed as a day/month/year string. It falls inside the bounded row's year and
        ' before the open-ended row starts.
        Dim ds As DataSet = New clnHorarios().PesquisarVigente("15/06/2020")

        ' Expected result: the unbounded row and then the bounded one, in that order. The row
        ' whose validity starts later is left out.
        Assert.Equal(2, ds.Tables(0).Rows.Count)
        Assert.Equal("08:00", ds.Tables(0).Rows(0)("horario"))
        Assert.Equal("09:00", ds.Tables(0).Rows(1)("horario"))
    End Sub
End Class
