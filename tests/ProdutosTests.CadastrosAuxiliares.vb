' The tests of the product forms that open forms of other parts (FrmConsulta, frmConsultaLog, frmPDV,
' frmSaidaEstoque, frmOrcamentoServ).
Partial Public Class ProdutosTests

    ' The group with no image is saved with no image warning and comes back for editing; the group's charge goes into the grid and on to its products.
    <Fact>
    Public Sub Grupo_de_produtos_com_encargos()
        ' Every name built in these tests ends with Sufixo, and each select looks for the full
        ' name.
        Executar("insert into cat.tbencargos (descricao) values ('FRETE GRUPO " & Sufixo & "')")
        Dim f = Abre(Of frmGrupoProduto)()
        C(f, "txtCodigo").Focus()
        C(f, "cmdAdd").PerformClick()
        C(f, "txtDescricao").Text = "GRUPO NOVO " & Sufixo
        ' msgs holds the texts of the boxes answered with "OK" during the click.
        Dim msgs = Respondendo(Sub() C(f, "cmdIncluir").PerformClick(), "OK")
        Assert.Equal({"Registro cadastrado com sucesso"}, msgs.ToArray)
        Dim grupo As Integer = Valor("select codgrupoproduto from cat.tbgrupoproduto where descricao = 'GRUPO NOVO " & Sufixo & "'")
        Assert.Equal(grupo.ToString, C(f, "txtCodigo").Text)
        C(f, "cboidencargo").Text = "FRETE GRUPO " & Sufixo
        C(f, "mskpercentual").Text = "12,00"
        C(f, "mskpercentualbasedecalculo").Text = "100,00"
        C(f, "btnadd").PerformClick()
        Assert.Equal(1, CType(C(f, "Dgv1"), DataGridView).Rows.Count)
        Assert.Equal(12D, CDec(Valor("select percentual from cat.tbgrupoprodutosencargos where codgrupoproduto = " & grupo)))

        Dim produto = NovoProduto("PRODUTO DO GRUPO " & Sufixo, 50)
        Executar("update cat.tbprodutos set codgrupoproduto = " & grupo & " where codproduto = " & produto)
        Dim p = AbreProduto(produto)
        ' The tab is selected first because a click on a button of a hidden tab page is ignored.
        CType(C(p, "TabControl1"), TabControl).SelectedTab = C(p, "TabPage7")
        Application.DoEvents()
        ' Copies the group's charge into the product's grid and its table.
        C(p, "btnImportaCustos").PerformClick()
        Assert.Equal(1, CType(C(p, "dgv2"), DataGridView).Rows.Count)
        Assert.Equal(12D, CDec(Valor("select percentual from cat.tbprodutosencargos where codproduto = " & produto)))
    End Sub

    <Fact>
    Public Sub Genero_incluido()
        Dim f = Abre(Of frmGeneros)()
        C(f, "cmdAdd").PerformClick()
        ' Typed as "07" and read back as "07", so the leading zero is kept.
        C(f, "mskcodigogenero").Text = "07"
        C(f, "txtdescricao").Text = "GENERO " & Sufixo
        Dim msgs = Respondendo(Sub() C(f, "cmdIncluir").PerformClick(), "OK")
        Assert.Contains("Registro cadastrado com sucesso", msgs)
        Assert.Equal("07", Valor("select codigogenero from cat.tbgeneros where descricao = 'GENERO " & Sufixo & "'"))
    End Sub

    <Fact>
    Public Sub Variacao_incluida_com_seus_itens()
        Dim f = Abre(Of frmVariacoes)()
        C(f, "cmdAdd").PerformClick()
        C(f, "txtdescricao").Text = "TAMANHO " & Sufixo
        Respondendo(Sub() C(f, "cmdIncluir").PerformClick(), "OK")
        Dim variacao As Integer = Valor("select idvariacao from cat.tbvariacoes where descricao = 'TAMANHO " & Sufixo & "'")
        Assert.Equal(variacao.ToString, C(f, "txtCodigo").Text)
        For Each item In {"P", "G"}
            ' For each item: add, type and save. Two items give two grid rows and a count of 2L.
            C(f, "btnAddtbvariacoesitens").PerformClick()
            C(f, "txtdescricaoitem").Text = item
            Respondendo(Sub() C(f, "btnSavetbvariacoesitens").PerformClick(), "OK")
        Next
        Assert.Equal(2, CType(C(f, "dgvtbvariacoesitens"), DataGridView).Rows.Count)
        Assert.Equal(2L, CLng(Valor("select count(*) from cat.tbvariacoesitens where idvariacao = " & variacao)))
    End Sub

    <Fact>
    Public Sub Encargo_sobre_servicos_incluido_e_sem_descricao_recusado()
        Dim f = Abre(Of frmEncargosservicos)()
        C(f, "cmdAdd").PerformClick()
        ' cmdAdd prefills the calculation base as "100,00".
        Assert.Equal("100,00", C(f, "mskpercentualbasecalc").Text)
        ' Saving with no description is refused first; the second save supplies one.
        Dim msgs = Respondendo(Sub() C(f, "cmdIncluir").PerformClick(), "OK")
        Assert.Contains("Descrição é obrigatorio", msgs(0))
        C(f, "txtdescricao").Text = "ISS " & Sufixo
        C(f, "mskpercentual").Text = "5,00"
        Respondendo(Sub() C(f, "cmdIncluir").PerformClick(), "OK")
        Assert.Equal(5D, CDec(Valor("select percentual from cat.tbencargosservicos where descricao = 'ISS " & Sufixo & "'")))
        Assert.True(IsNumeric(C(f, "txtCodigo").Text))
    End Sub

    ' The product's unit items: all of them, and only those the serial number filter lets through.
    <Fact>
    Public Sub Pesquisa_dos_itens_unitarios_do_produto()
        Dim produto = NovoProduto("PRODUTO SERIADO " & Sufixo)
        ' Three grid rows: two serials start with "SN-" and one does not, so the "Começa com"
        ' filter leaves 2.
        Executar("insert into cat.tbprodutosgrade (codproduto, numserie, lote) values (" & produto & ", 'SN-" & Sufixo & "-1', 'L1'), (" & produto & ", 'SN-" & Sufixo & "-2', 'L1'), (" & produto & ", 'OUTRO-" & Sufixo & "', 'L2')")
        Dim dona As New Form With {.Name = "frmTeste"}
        Abertas.Add(dona)
        Dim f As New frmProdutosGradePesquisa With {.Owner = dona}
        Abertas.Add(f)
        ' Both labels are set before Show, so the load reads the mode and the product.
        C(f, "lbltipo").Text = "0"
        C(f, "lblcodproduto").Text = produto.ToString
        f.Show()
        Application.DoEvents()
        Dim grade = CType(C(f, "Dgv1"), DataGridView)
        Assert.Equal(3, grade.Rows.Count)
        C(f, "cmbCampo").Text = "numserie"
        C(f, "cmbParam").Text = "Começa com"
        C(f, "TxtBusca").Text = "SN-"
        C(f, "cmdFiltrar").PerformClick()
        Assert.Equal(2, grade.Rows.Count)
        Assert.Equal("Total de Registros: 2", C(f, "lblTotRegistros").Text)
    End Sub

    ' An expiry date before the manufacture date is refused; once corrected, the perishable product's lot is saved.
    <Fact>
    Public Sub Lote_com_validade_do_produto_perecivel()
        Dim produto = NovoProduto("PERECIVEL " & Sufixo)
        Executar("update cat.tbprodutos set perecivel = 1 where codproduto = " & produto)
        Dim f = Abre(Of frmLotes)()
        C(f, "cmdAdd").PerformClick()
        C(f, "cbocodproduto").Text = "PERECIVEL " & Sufixo
        C(f, "txtnumerolote").Text = "L-" & Sufixo
        C(f, "mskdatafabricacao").Text = "01/06/2030"
        ' The validity date is earlier than the manufacture date, read day-first under pt-BR, so
        ' the first save is refused.
        C(f, "mskdatavalidade").Text = "01/01/2030"
        C(f, "mskqtdadquirida").Text = "10"
        C(f, "mskprazoaviso").Text = "30"
        Dim msgs = Respondendo(Sub() C(f, "cmdIncluir").PerformClick(), "OK")
        Assert.Contains("A data de validade não pode ser menor que a data de fabricação", msgs(0))
        C(f, "mskdatavalidade").Text = "31/12/2030"
        Respondendo(Sub() C(f, "cmdIncluir").PerformClick(), "OK")
        Assert.Equal(New Date(2030, 12, 31), CDate(Valor("select datavalidade from cat.tblotes where numerolote = 'L-" & Sufixo & "'")))
        Assert.Equal(produto, CInt(Valor("select codproduto from cat.tblotes where numerolote = 'L-" & Sufixo & "'")))
    End Sub

End Class
