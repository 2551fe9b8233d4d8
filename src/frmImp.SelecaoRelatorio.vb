' Routes a print request to a report routine chosen by the form's caption text. carregaDados first
' sends any caption starting with "TABELA DE", and the three listed cadastro captions, to
' impTabelas. A Select Case on the full caption then picks one imp routine. Arguments come from
' this form's filter labels, date pickers and code labels, and for some reports from the default
' instances of frmImpServ and frmImprimeVenda, so those forms must already hold the user's choices
' when this runs.
Partial Public Class frmImp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Captions must match a case exactly, including accents and trailing spaces. For example,
    ''' "Tabela de Preços " ends in a space and is a different case from "Tabela de Preços Geral".
    ''' </summary>
    Private Sub carregaDados()
        ' Mid returns the whole caption when it is shorter than nine characters, so short captions
        ' fail this test without error. Because this test runs before the Select, a caption whose
        ' first nine characters equal "TABELA DE" never reaches any case below.
        If Mid(Me.Text, 1, 9) = "TABELA DE" Or Me.Text = "CADASTRO DE SERVIÇOS (SERVIÇOS PADRÃO)" Or Me.Text = "CADASTRO DE CLIENTES" Or Me.Text = "CADASTRO DE FORNECEDORES" Then
            impTabelas()
            Exit Sub
        End If
        ' String comparison follows the project's Option Compare setting; under the default binary
        ' mode, letter case must match as well.
        Select Case Me.Text

            Case "Relação de Ordem de Serviços - Sintético"
                ' The four label triples carry up to four field, operator and value filters. Dates
                ' are passed with ToString, so they include the time of day and follow the current
                ' culture. The False flag is the only argument that differs from the Custo case
                ' below.
                impOSSintetico2(lblcampo.Text, lblparametro.Text, lblvalor.Text, lblcampo2.Text, lblparametro2.Text, lblvalor2.Text, lblcampo3.Text, lblparametro3.Text, lblvalor3.Text, lblcampo4.Text, lblparametro4.Text, lblvalor4.Text, dpDataInicial.Value.ToString, dpDataFinal.Value.ToString, False, frmImpServ.cboCampoData.SelectedIndex)

            Case "Relação de Ordem de Serviços - Sintético/Custo"

                ' This is the same call as the synthetic list, with True in the flag position
                ' marking the cost variant.
                impOSSintetico2(lblcampo.Text, lblparametro.Text, lblvalor.Text, lblcampo2.Text, lblparametro2.Text, lblvalor2.Text, lblcampo3.Text, lblparametro3.Text, lblvalor3.Text, lblcampo4.Text, lblparametro4.Text, lblvalor4.Text, dpDataInicial.Value.ToString, dpDataFinal.Value.ToString, True, frmImpServ.cboCampoData.SelectedIndex)

            Case "Ordem de Serviço"
                impOS()

            Case "Checklist"
                impOSCHK()

            Case "Fotos Ordem de Serviço"
                impOSFotos()

            Case "Padrão de desbloqueio/Pin"
                impOSPadraoDesbloqueio()

            Case "Ordem de Serviço - Etiquetas"
                impEtiquetaOS()

            Case "Comprovante de Entrega"
                impComprovanteEntrega()

            Case "Certificado de Garantia"
                impCertificadoGarantia()

            Case "Laudo Técnico"
                impLaudoTecnico()

            Case "Recibo de Pagamento"
                impRecibo()

            Case "Nota Promissória"
                impPromissoria()

            Case "Recibo de Pagamento OS"
                impReciboOS()

            Case "Recibo Avulso"
                impReciboAvulso()

            Case "Orçamento de Serviços"
                impOrcamentoServicos()

            Case "Documento Auxiliar de Venda - Draft"
                ' Owner must be set before this runs, because Owner.Name is read directly. When
                ' the owner is frmImprimeVenda, its cupom radio button decides the last argument;
                ' from any other owner that argument is always True.
                If Owner.Name = "frmImprimeVenda" Then
                    'VENDA
                    impOrcamentoProdutos(vModeloDocVendaDraf, lblCod1.Text, frmImprimeVenda.rbCupom.Checked)
                Else
                    impOrcamentoProdutos(vModeloDocVendaDraf, lblCod1.Text, True)

                End If

            Case "Documento Auxiliar de Venda - High"
                ' This follows the same owner rule as the Draft case and differs only in passing
                ' vModeloDocVendaHigh as the model.
                If Owner.Name = "frmImprimeVenda" Then
                    'VENDA
                    impOrcamentoProdutos(vModeloDocVendaHigh, lblCod1.Text, frmImprimeVenda.rbCupom.Checked)
                Else
                    impOrcamentoProdutos(vModeloDocVendaHigh, lblCod1.Text, True)

                End If
            Case "RAT - Relatório de Atendimento Técnico"
                impRAT()

            Case "Entrada de Produtos no Estoque"
                impEntradaEstoque()
            Case "Movimento do Caixa"
                ' Only this report passes dates through ToShortDateString, which drops the time of
                ' day; the other date reports pass full ToString values.
                impMovimentoCaixa(dpDataInicial.Value.ToShortDateString, dpDataFinal.Value.ToShortDateString)
            Case "Caixa Diário"
                ' Only the initial date is passed, so dpDataFinal has no effect on this report.
                impCaixaDiario(dpDataInicial.Value.ToString)
            Case "Empréstimos"
                impEmprestimo("")
            Case "Contas a Pagar"
                ' The letter is the only difference between the two account reports: "P" here and
                ' "R" below.
                impContasPR("P")
            Case "Contas a Receber"
                impContasPR("R")
            Case "Carnê"
                impCarne()
            Case "Tabela de Preços Geral"
                ' The rdlc file name selects the layout, since all three price and product tables
                ' share impTabelaDePrecosProdutos.
                impTabelaDePrecosProdutos("m_precos-produtos2.rdlc")
            Case "Tabela de Preços "
                impTabelaDePrecosProdutos("m_precos-produtos.rdlc")

            Case "Tabela de Produtos"
                impTabelaDePrecosProdutos("m_produtos_geral.rdlc")
            Case "Entrada de Serviços"
                impEntradaOS(dpDataInicial.Value.ToString, dpDataFinal.Value.ToString)

            Case "Listagem de Serviços"
                impEntradaListagemOS(lblcampo.Text, lblparametro.Text, lblvalor.Text, lblcampo2.Text, lblparametro2.Text, lblvalor2.Text, lblcampo3.Text, lblparametro3.Text, lblvalor3.Text, lblcampo4.Text, lblparametro4.Text, lblvalor4.Text, dpDataInicial.Value.ToString, dpDataFinal.Value.ToString, chkSelecao.Checked)

            Case "O.S. por Técnico"
                impOSTecnicoSintetico(dpDataInicial.Value.ToString, dpDataFinal.Value.ToString, frmImpServ.cboCampoData.SelectedIndex)
            Case "O.S. por Cliente"
                impOSTecnicoCliente(dpDataInicial.Value.ToString, dpDataFinal.Value.ToString, "C", frmImpServ.cboCampoData.SelectedIndex)
            Case "Entradas - Gráfico"
                impEntradaOSGrafico(dpDataInicial.Value.ToString, dpDataFinal.Value.ToString)
            Case "Entradas X Saídas - Gráfico"
                impEntradaxSaidaOSGrafico(dpDataInicial.Value.ToString, dpDataFinal.Value.ToString)
            Case "Tabela de Produtos com Estoque Mínimo Atingido"
                ' CInt throws when lblCod1.Text is empty or not numeric, so the caller must fill
                ' it first. The four stock reports differ only in the second argument, for example
                ' "MÍNIMO" here and "" for inventory, and the last two arguments are always 0.
                impTabelaDeProdutos(lblNomeRpt.Text, "MÍNIMO", CInt(lblCod1.Text), 0, 0)
            Case "Tabela de Produtos com Estoque Máximo Atingido"
                impTabelaDeProdutos(lblNomeRpt.Text, "MÁXIMO", CInt(lblCod1.Text), 0, 0)
            Case "Tabela de Produtos - Estoque Financeiro"
                impTabelaDeProdutos(lblNomeRpt.Text, "FINANCEIRO", CInt(lblCod1.Text), 0, 0)
            Case "Atualização de Estoque/Inventário"
                impTabelaDeProdutos(lblNomeRpt.Text, "", CInt(lblCod1.Text), 0, 0)
            Case "Produtos necessários para conclusão de OSs"
                impTabelaDeProdutosPendentesOS(lblNomeRpt.Text, "ZERADO")
            Case "Tabela de Produtos por Grade - Estoque Financeiro"
                ' The codes run from lblCodInicial to lblCodFinal, and both labels must convert
                ' with CInt.
                impTabelaDeProdutosGrade(lblNomeRpt.Text, "FINANCEIRO", CInt(lblCodInicial.Text), CInt(lblCodFinal.Text))
            Case "Produtos usados em OSs"
                impTabelaDeProdutosUsadosOS(lblNomeRpt.Text, dpDataInicial.Value.ToString, dpDataFinal.Value.ToString)
            Case "Relação de Ordem de Serviços - Analítico"
                impOSAnalitico(lblNomeRpt.Text, dpDataInicial.Value.ToString, dpDataFinal.Value.ToString, frmImpServ.cboCampoData.SelectedIndex)
            ' Both commission captions call impComissoes with no arguments, so they produce the
            ' same call.
            Case "Acerto de Comissões"
                impComissoes()
            Case "Comissões dos Profissionais"
                impComissoes()
            Case "VALE"
                impVales()
            Case "Chamados"
                impChamados(dpDataInicial.Value.ToString, dpDataFinal.Value.ToString)
            Case "Orçamentos por Período"
                ' The third argument selects the record set as the case labels pair it: "1" for
                ' quotes, "2" for sales and "" for both.
                impVendas(dpDataInicial.Value.ToString, dpDataFinal.Value.ToString, "1")
            Case "Vendas por Período"
                impVendas(dpDataInicial.Value.ToString, dpDataFinal.Value.ToString, "2")
            Case "Vendas/Orçamentos por Período"
                impVendas(dpDataInicial.Value.ToString, dpDataFinal.Value.ToString, "")
            Case "Vendas/Lucro Obtido"
                ' The last letter matches the grouping named in each caption: C, V, P, D or G.
                ' This general report passes an empty selection with C.
                impVendasLucro(dpDataInicial.Value.ToString, dpDataFinal.Value.ToString, "", "C")
            Case "Agenda Geral"
                impAgenda(dpDataInicial.Value.ToString, dpDataFinal.Value.ToString)
            Case "COTAÇÃO/PEDIDO"
                impCotacao(lblCod1.Text)
            Case "Etiqueta Produto - Preço"
                impEtiquetaProdutosPreco()
            Case "Vendas/Lucro Obtido por Cliente"
                ' The selection text is read from frmImpServ.cboSelecao, so that form must hold
                ' the chosen client, seller, product, department or group.
                impVendasLucro(dpDataInicial.Value.ToString, dpDataFinal.Value.ToString, frmImpServ.cboSelecao.Text, "C")
            Case "Vendas/Lucro Obtido por Vendedor"
                impVendasLucro(dpDataInicial.Value.ToString, dpDataFinal.Value.ToString, frmImpServ.cboSelecao.Text, "V")
            Case "Vendas/Lucro Obtido por Produto"
                impVendasLucro(dpDataInicial.Value.ToString, dpDataFinal.Value.ToString, frmImpServ.cboSelecao.Text, "P")
            Case "Vendas/Lucro Obtido por Departamento"
                impVendasLucro(dpDataInicial.Value.ToString, dpDataFinal.Value.ToString, frmImpServ.cboSelecao.Text, "D")
            Case "Vendas/Lucro Obtido por Grupo"
                impVendasLucro(dpDataInicial.Value.ToString, dpDataFinal.Value.ToString, frmImpServ.cboSelecao.Text, "G")

            Case "Itens sob contrato"
                impContratoItens(lblCod1.Text)

            Case "Lotes de Produtos"
                impLotes(lblCod1.Text)

            Case "Produtos por cliente"
                ' The code in lblCod1 is passed as text here, so no numeric conversion can fail at
                ' this point.
                impVendasPorCliente(dpDataInicial.Value.ToString, dpDataFinal.Value.ToString, lblCod1.Text)

            Case "Ajuda Contextual"
                impAjudaContextual()

            Case "Entrada de Produtos no Estoque (compras)"
                ' A caption that matches none of these cases falls through the Select, and nothing
                ' is printed and no message is shown.
                impEntradaEstoqueGeral()

        End Select


    End Sub

End Class
