''' <summary>Data classes of sales, finance and cash against MariaDB.</summary>
Public Class DadosMovimentosTests
    Public Sub New()
        Conectar()
    End Sub

    <Fact>
    Public Sub Venda_com_itens_e_pagamentos_gravada_e_lida()
        Dim venda As New clnOrcamentos
        ' A unique authentication text lets BuscarCod find this sale's id by that value instead of
        ' by the minus-one read-back.
        venda.autenticacao = "TESTE-" & Guid.NewGuid.ToString("N")
        venda.tipooperacao = 2
        venda.codvendedor = 1
        venda.dataorcamento = Date.Today
        venda.horarioorcamento = "10:30"
        venda.Gravar()
        Dim id As Integer = venda.BuscarCod(venda.autenticacao)

        For Each produto As Integer In {7, 8}
            Dim item As New clnOrcamentositens
            item.idorcamento = id
            ' idorcamento is set first because BuscarCod is expected to give the next item number
            ' within that sale. The assertions expect the items back numbered 1 and 2.
            item.item = item.BuscarCod
            item.codproduto = produto
            item.qtd = 2
            item.unitario = 50
            item.desconto = 5
            item.Gravar()
        Next
        For Each forma As Integer In {1, 2}
            Dim pagamento As New clnOrcamentosformaspg
            pagamento.idorcamento = id
            pagamento.codformapgto = forma
            ' Two payments of 90 make 180, the same as the items' total.
            pagamento.valor = 90
            pagamento.Gravar()
        Next

        Dim lida As New clnOrcamentos
        lida.Buscar("idorcamento", id)
        Dim itens As DataSet = New clnOrcamentositens().Pesquisar("idorcamento", "=", id, "System.Integer")
        Dim total As Decimal = New clnOrcamentositens().totalOrcamento(id)
        Dim pago As Decimal = New clnOrcamentosformaspg().TotalPago(id)
        ' Cleanup runs before the assertions, so a failing assertion leaves no rows behind.
        Executar("delete from cat.tborcamentos where idorcamento = " & id)
        Executar("delete from cat.tborcamentositens where idorcamento = " & id)
        Executar("delete from cat.tborcamentosfpg where idorcamento = " & id)

        Assert.Equal(1, CInt(lida.NumRegistros))
        Assert.Equal(2, lida.tipooperacao)
        Assert.Equal("10:30", lida.horarioorcamento)
        ' Item numbers are pulled from the DataSet rows and compared as an array, so their order
        ' matters.
        Assert.Equal({1, 2}, itens.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("item"))).ToArray)
        Assert.Equal(180D, total) ' discount per unit: 2 x (50 - 5) on each item
        Assert.Equal(180D, pago)
    End Sub

    <Fact>
    Public Sub Conta_a_receber_gravada_paga_e_seu_montante()
        Dim conta As New clnContacorrente
        conta.tipo = "R"
        conta.idpessoa = 3
        conta.historico = "TESTE RECEBER"
        ' With these figures the expected montante is 100 + 2 + 1.5 − 0.5 = 103, equal to the
        ' amount paid below.
        conta.vencimento = Date.Today.AddDays(10)
        conta.valor = 100
        conta.multa = 2
        conta.juros = 1.5D
        conta.desconto = 0.5D
        conta.somar = True
        conta.Gravar()
        Dim id As Integer = conta.BuscarCod - 1

        ' The payment goes through a fresh object that carries only the account id, amount, date,
        ' fine and interest.
        Dim pagamento As New clnContacorrente
        pagamento.idcc = id
        pagamento.valorpago = 103
        pagamento.datapgamento = Date.Today
        pagamento.multa = 2
        pagamento.juros = 1.5D
        pagamento.GravaPagamento()

        Dim lida As New clnContacorrente
        ' Buscar takes the account type as its third argument. The same id looked up as "P" is
        ' expected to find nothing.
        lida.Buscar("idcc", id, "R")
        Dim comoPagar As New clnContacorrente
        comoPagar.Buscar("idcc", id, "P")
        Executar("delete from cat.tbcontacorrente where idcc = " & id)

        Assert.Equal(1, CInt(lida.NumRegistros))
        Assert.Equal(103D, lida.valorpago)
        Assert.Equal(Date.Today, lida.datapgamento)
        Assert.Equal(103D, lida.montante) ' value + fine + interest - discount
        Assert.Equal(0, CInt(comoPagar.NumRegistros))
    End Sub

    <Fact>
    Public Sub Caixa_aberto_no_dia_responde_CaixaAberto()
        ' Each cash-register test uses its own day and deletes that day's rows before and after,
        ' so reruns start clean.
        Dim dia As Date = New Date(2031, 3, 14)
        Executar("delete from cat.tbcaixa where dataabertura = '2031-03-14'")
        Dim caixa As New clnCaixaAbertura
        ' Before saving, no register exists for the day, so CaixaAberto is expected to return
        ' False. The day reaches it through Date.ToString, in the current culture's format.
        Dim antes As Boolean = caixa.CaixaAberto(dia.ToString)
        caixa.dataabertura = dia
        caixa.horarioabertura = "08:00"
        caixa.operadorabertura = 1
        caixa.saldoinicialdinheiro = 50
        caixa.Gravar()

        Dim aberto As Boolean = caixa.CaixaAberto(dia.ToString)
        ' Buscar is given the SQL date form, while CaixaAberto takes the culture-formatted string.
        caixa.Buscar("dataabertura", FormatoDataSql(dia))
        Executar("delete from cat.tbcaixa where dataabertura = '2031-03-14'")

        Assert.False(antes)
        Assert.True(aberto)
        ' A register that was never closed reads back datafechamento as an empty string.
        Assert.Equal("", caixa.datafechamento)
        Assert.Equal(50D, caixa.saldoinicialdinheiro)
    End Sub

    <Fact>
    Public Sub Caixa_fechado_e_reaberto()
        Dim dia As Date = New Date(2031, 3, 15)
        Executar("delete from cat.tbcaixa where dataabertura = '2031-03-15'")
        Dim caixa As New clnCaixaAbertura
        caixa.dataabertura = dia
        ' Saved with only the day; Buscar then loads the row so that FecharCaixa acts on it.
        caixa.Gravar()
        caixa.Buscar("dataabertura", FormatoDataSql(dia))

        caixa.horarioabertura = "18:00"
        caixa.saldofinaltotal = 80
        caixa.FecharCaixa()
        ' After the first FecharCaixa, the day is expected to read as closed.
        Dim fechado As Boolean = caixa.CaixaAberto(dia.ToString)
        ' With dataabertura overwritten by this string, a second FecharCaixa is expected to undo
        ' the closing, so CaixaAberto turns True again.
        caixa.dataabertura = "01/01/1900"
        caixa.FecharCaixa()
        Dim reaberto As Boolean = caixa.CaixaAberto(dia.ToString)
        Executar("delete from cat.tbcaixa where dataabertura = '2031-03-15'")

        Assert.False(fechado)
        Assert.True(reaberto)
    End Sub

    <Fact>
    Public Sub Movimentos_automaticos_nao_saem_de_caixa_fechado()
        Dim dia As Date = New Date(2031, 3, 16)
        Executar("delete from cat.tbcaixa where dataabertura = '2031-03-16'")
        ' The idos values 90001 and 90002 tag this test's movements, so the deletes touch only
        ' them.
        Executar("delete from cat.tbcaixamovimento where idos in (90001, 90002)")
        ' A register opened and closed on the test day; the following day has no register row.
        Executar("insert into cat.tbcaixa (dataabertura, datafechamento) values ('2031-03-16', '2031-03-16')")
        For Each os As Integer In {90001, 90002}
            Dim movimento As New clnCaixamovimento
            ' IIf evaluates both branches and returns Object. Movement 90001 falls on the closed
            ' day and 90002 on the day after.
            movimento.datamovimento = IIf(os = 90001, dia, dia.AddDays(1))
            movimento.idos = os
            movimento.operacao = "C"
            movimento.valor = 10
            movimento.Gravar()
        Next

        Dim movimentos As New clnCaixamovimento
        ' Expected to return False and keep the row for the closed day, and to return True and
        ' delete the row for the other day.
        Dim doFechado As Boolean = movimentos.ExcluirMvAutomatico("idos", 90001)
        Dim doAberto As Boolean = movimentos.ExcluirMvAutomatico("idos", 90002)
        ' group_concat joins the remaining idos into one string, so "90001" means only the closed
        ' day's movement survived.
        Dim restam As Object = Valor("select group_concat(idos) from cat.tbcaixamovimento where idos in (90001, 90002)")
        Executar("delete from cat.tbcaixa where dataabertura = '2031-03-16'")
        Executar("delete from cat.tbcaixamovimento where idos in (90001, 90002)")

        Assert.False(doFechado)
        Assert.True(doAberto)
        Assert.Equal("90001", CStr(restam))
    End Sub

    <Fact>
    Public Sub Situacao_da_OS_do_orcamento_a_entrega()
        Executar("insert into cat.tbos (nomecontato) values ('TESTE STATUS')")
        Dim idos As Integer = CInt(Valor("select max(idos) from cat.tbos"))
        Dim os As New clnOs
        ' Each change to the order is followed by StatusOS, which is expected to give "0", "2",
        ' "5", "9" and "10" in turn.
        Dim semOrcamento As String = os.StatusOS(idos)
        ' A pending intervention is expected to move the status from "0" to "2".
        Executar("insert into cat.tbosintervencoes (idos, pendente) values (" & idos & ", 1)")
        Dim pecaPendente As String = os.StatusOS(idos)
        os.idos = idos
        os.aprovado = True
        os.dataaprovacao = Date.Today
        ' Approval is written through AtualizaAprovacao with idos, aprovado and dataaprovacao set
        ' on the object beforehand.
        os.AtualizaAprovacao()
        Dim aprovada As String = os.StatusOS(idos)
        ' Concluding today with entregarnocampo set is expected to give "9". Delivery through
        ' AtualizaEntrega should then give "10".
        Executar("update cat.tbos set dataconclusao = curdate(), entregarnocampo = 1 where idos = " & idos)
        Dim concluida As String = os.StatusOS(idos)
        os.dataentrega = Date.Today
        os.AtualizaEntrega()
        Dim entregue As String = os.StatusOS(idos)
        Executar("delete from cat.tbosintervencoes where idos = " & idos)
        Executar("delete from cat.tbos where idos = " & idos)

        Assert.Equal({"0", "2", "5", "9", "10"}, {semOrcamento, pecaPendente, aprovada, concluida, entregue})
    End Sub

    <Fact>
    Public Sub Recalculo_poe_multa_e_juros_so_nas_contas_vencidas_em_aberto()
        Executar("delete from cat.tbcontacorrente where historico = 'TESTE JUROS'")
        ' Three accounts of 300 with a 2% fine and 3% monthly interest: one overdue and unpaid,
        ' one overdue but fully paid, and one unpaid but due in 10 days.
        Executar("insert into cat.tbcontacorrente (tipo, historico, valor, multaperc, jurosperc, vencimento, valorpago) values " &
                 "('R', 'TESTE JUROS', 300, 2, 3, date_sub(curdate(), interval 10 day), 0), " &
                 "('R', 'TESTE JUROS', 300, 2, 3, date_sub(curdate(), interval 10 day), 300), " &
                 "('R', 'TESTE JUROS', 300, 2, 3, date_add(curdate(), interval 10 day), 0)")

        ' atualizaContas takes no arguments and works over the table's accounts; only the three
        ' tagged rows are read back.
        Call New clnContacorrente().atualizaContas()
        ' Ordered by idcc, so rows 0, 1 and 2 follow the insertion order.
        Dim ds As DataSet = New clsDados().RetornarDataSet("select multa, juros from cat.tbcontacorrente where historico = 'TESTE JUROS' order by idcc")
        Executar("delete from cat.tbcontacorrente where historico = 'TESTE JUROS'")

        ' Monthly interest on the overdue unpaid row is 300 × 3% = 9, and 10 of 30 days gives 9 ×
        ' 10 / 30 = 3. The paid row gets no fine, and the not-yet-due row gets no interest.
        Assert.Equal(6D, CDec(ds.Tables(0).Rows(0)("multa"))) ' 2% of 300
        Assert.Equal(3D, CDec(ds.Tables(0).Rows(0)("juros"))) ' 3% a month of 300 for 10 days
        Assert.Equal(0D, CDec(ds.Tables(0).Rows(1)("multa")))
        Assert.Equal(0D, CDec(ds.Tables(0).Rows(2)("juros")))
    End Sub
End Class
