Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' <summary>
''' The reports: each opened from the form that opens it (or as its caller opens frmImp),
''' then what the report was given: its data sources' rows and its parameters.
''' </summary>
Public Class RelatoriosTests
    Implements IDisposable

    ''' <summary>
    ''' Built with each test instance, so its timer answers the boxes of every step of the test.
    ''' </summary>
    Private ReadOnly Dlg As New Dialogos
    Private ReadOnly Telas As New List(Of Form)

    ''' <summary>
    ''' vEmitirOSPreenchida is what the OS report passes on as pPreencher "1".
    ''' </summary>
    Public Sub New()
        Conectar()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        vAdmin = "3"
        vUsuario = "TESTE"
        vEmitirOSPreenchida = True
        ' Inserts parameter row 1 only when it is missing, so later runs do not fail on the key.
        Executar("insert into cat.tbparametros (idparametro) select 1 from dual where not exists (select 1 from cat.tbparametros where idparametro = 1)")
        ' The company name, state and phone that the reports show, asserted as pEmpresa and pUF.
        Executar("update cat.tbparametros set nomerazao = 'EMPRESA TESTE LTDA', nomefantasia = 'EMPRESA TESTE', uf = 'SP', telefone = '(11) 3333-4444' where idparametro = 1")
    End Sub

    ''' <summary>
    ''' The forms go first, then Dlg and its timer. Disposing a default instance makes the next
    ''' My.Forms read create a new one, so the next test starts from fresh forms.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Telas
            f.Dispose()
        Next
        Dlg.Dispose()
    End Sub

    ''' <summary>
    ''' Answers each message box (its text kept in Textos) and closes any other modal window (the
    ''' report, a print preview) once it has been up for a moment.
    ''' </summary>
    Private Class Dialogos
        Implements IDisposable
        ''' <summary>
        ''' Tests compare this whole list, so one box too many or too few fails them.
        ''' </summary>
        Public ReadOnly Textos As New List(Of String)
        ''' <summary>
        ''' How many ticks each modal window other than a message box has been seen open.
        ''' </summary>
        Private ReadOnly Vistas As New Dictionary(Of Form, Integer)
        ''' <summary>
        ''' WithEvents lets Relogio_Tick use Handles. The timer is enabled from construction on, so
        ''' it answers boxes as soon as the test instance exists.
        ''' </summary>
        Private WithEvents Relogio As New Windows.Forms.Timer With {.Interval = 50, .Enabled = True}

        Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
            ' ToList snapshots OpenForms, because closing a form during the loop changes it.
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                ' Forms opened with Show are not modal, so they are never closed here.
                If Not f.Modal Or Not f.Visible Then Continue For
                If f.GetType.Name = "MessageBoxForm" Then
                    Textos.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                    ' Setting DialogResult on a modal form closes it and returns from its
                    ' ShowDialog.
                    f.DialogResult = DialogResult.OK
                Else
                    Vistas(f) = If(Vistas.ContainsKey(f), Vistas(f), 0) + 1
                    ' A window is closed on its fifth tick, about 250 ms at 50 ms each. It is then
                    ' dropped from the count so the same default frmImp, shown again later, starts
                    ' again from zero.
                    If Vistas(f) > 4 Then
                        Vistas.Remove(f)
                        f.Close()
                    End If
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Dispose()
        End Sub
    End Class

    ''' <summary>The form's default instance (the one the program shows and frmImp reads), shown.</summary>
    Private Function Abre(Of T As Form)(Optional ByVal pTag As String = "") As T
        ' The My.Forms property named after the type is read by reflection, so T's class name must
        ' match that property. That instance is the one other forms and frmImp read through
        ' My.Forms. Tag is set before Show, so Load already sees it.
        Dim f As T = CType(GetType(MileRo.My.MyProject.MyForms).GetProperty(GetType(T).Name).GetValue(MileRo.My.MyProject.Forms), T)
        f.Tag = pTag
        Telas.Add(f)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>The report window (frmImp's default instance, the one every caller opens).</summary>
    Private Shared ReadOnly Property Imp As frmImp
        Get
            Return MileRo.My.MyProject.Forms.frmImp
        End Get
    End Property

    ''' <summary>Opens the report pTitulo as its caller pDono (a form of that name) does.</summary>
    Private Sub Mostra(ByVal pTitulo As String, Optional ByVal pDono As String = "frmTeste")
        ' Title and owner are set before ShowDialog, which blocks until Dlg closes the report. The
        ' report's data sources and parameters are read after that.
        Dim Dono As New Form With {.Name = pDono}
        Telas.Add(Dono)
        Dono.Show()
        Imp.Text = pTitulo
        Imp.Owner = Dono
        Imp.ShowDialog()
    End Sub

    Private Shared Function Dados(ByVal pNome As String) As DataTable
        ' Single throws unless exactly one data source has that name.
        Return CType(Imp.ReportViewer1.LocalReport.DataSources.Single(Function(d) d.Name = pNome).Value, DataTable)
    End Function

    Private Shared Function Coluna(ByVal pNome As String, ByVal pColuna As String) As List(Of String)
        ' Each row's value as text; DBNull gives an empty string.
        Return Dados(pNome).Rows.Cast(Of DataRow).Select(Function(r) r(pColuna).ToString).ToList
    End Function

    Private Shared Function Parametro(ByVal pNome As String) As String
        Return Imp.ReportViewer1.LocalReport.Parameters(pNome)
    End Function

    Private Shared Function Id(ByVal pSQL As String) As Integer
        ' last_insert_id in MySQL gives the auto-increment key of the last insert on the same
        ' connection.
        Executar(pSQL)
        Return CInt(Valor("select last_insert_id()"))
    End Function

    Private Shared Function NovoCliente(ByVal pNome As String) As Integer
        ' The CPF is stored as bare digits; the receipt test expects it back formatted with dots
        ' and a dash.
        Return Id("insert into cat.tbclientes (naturezajuridica, nomerazao, cpf, status) values ('2', '" & pNome & "', '52998224725', '1')")
    End Function

    Private Shared Function Dia(ByVal pDias As Integer) As String
        ' A quoted yyyy-MM-dd literal pDias from today, so callers concatenate it straight into
        ' SQL; for example Dia(-5) is five days ago. NovaOS's default "null" gives an order with
        ' no delivery date.
        Return "'" & Date.Today.AddDays(pDias).ToString("yyyy-MM-dd") & "'"
    End Function

    ''' <summary>An order of a new customer for a new equipment type, entered pEntrada days from today.</summary>
    Private Shared Function NovaOS(ByVal pCliente As String, ByVal pEntrada As Integer, Optional ByVal pEntrega As String = "null") As Integer
        ' A new equipment type and a new customer for each order, all entered with status
        ' 'Orçamento Iniciado'.
        Dim Tipo As Integer = Id("insert into cat.tbtipoequipamento (descricao) values ('NOTEBOOK')")
        Return Id("insert into cat.tbos (codcliente, codtipoequipamento, dataentrada, dataentrega, descdefeito, statusdaos) values (" &
                  NovoCliente(pCliente) & ", " & Tipo & ", " & Dia(pEntrada) & ", " & pEntrega & ", 'NAO LIGA', 'Orçamento Iniciado')")
    End Function

    ''' <summary>A technician (a user) named pNome.</summary>
    Private Shared Function NovoTecnico(ByVal pNome As String) As Integer
        ' The user name is the first 8 characters of pNome, so names shorter than 8 throw.
        ' "TECNICO RELATORIO DOIS" gives "TECNICO ".
        Return Id("insert into cat.tbusuario (usuario, nome) values ('" & pNome.Substring(0, 8) & "', '" & pNome & "')")
    End Function

    ''' <summary>frmImpServ opened with pTag, its period from pInicio to pFim days from today, confirmed.</summary>
    Private Function ImprimeServ(ByVal pTag As String, ByVal pInicio As Integer, ByVal pFim As Integer) As frmImpServ
        ' The period is set before the confirm click, which opens the report that Dlg then closes.
        Dim f As frmImpServ = Abre(Of frmImpServ)(pTag)
        f.dtInicial.Value = Date.Today.AddDays(pInicio)
        f.dtFinal.Value = Date.Today.AddDays(pFim)
        f.cmdConfirma.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub Tabela_do_sistema_escolhida_em_frmImpTabelas()
        Executar("insert into cat.tbbancos (numbanco, descricao) values ('341', 'BANCO TESTE RELATORIO')")
        ' The bank row inserted above must reach dsBancos. The title goes both to the window and
        ' to pTitulo.
        Dim f As frmImpTabelas = Abre(Of frmImpTabelas)()
        f.cboTabela.Text = "Bancos"
        f.cmdFiltrar.PerformClick()
        Assert.Equal("TABELA DE BANCOS", Imp.Text)
        Assert.Contains("BANCO TESTE RELATORIO", Coluna("dsBancos", "descricao"))
        Assert.Equal("TABELA DE BANCOS", Parametro("pTitulo"))
        Assert.Equal("EMPRESA TESTE", Parametro("pEmpresa"))
    End Sub

    <Fact>
    Public Sub Demais_tabelas_de_frmImpTabelas_impressas_com_seus_registros()
        ' One row per table, each with the same description the loop below looks for.
        For Each Tabela As String In {"tbformaefetivapg", "tbcondicoespgto", "tbmetodoformpreco", "tbramoatuacao", "tbunidades", "tbtipoequipamento", "tbdefeitos", "tbcausas", "tbsolucoes"}
            Executar("insert into cat." & Tabela & " (descricao) values ('TABELA TESTE RELATORIO')")
        Next
        ' Links the latest payment condition to the latest payment form, so the payment
        ' configuration list has a row to show.
        Executar("insert into cat.tbformapgtoitens (codcondicoespgto, idformaefetivapg) values ((select max(codcondicoespgto) from cat.tbcondicoespgto), (select max(idformaefetivapg) from cat.tbformaefetivapg))")
        ' replace keeps a second run from failing on the same CEP.
        Executar("replace into cat.tbcep (cep, descricao) values ('99999999', 'TABELA TESTE RELATORIO')")
        Dim f As frmImpTabelas = Abre(Of frmImpTabelas)()
        ' Each case gives the combo text, the data source it fills and the column that must hold
        ' the test row.
        For Each Caso As String() In New String()() {
                New String() {"Formas de Pagamento", "dsFormaPgto", "descricao"},
                New String() {"Configurar Formas de Pagamento", "dsFormaPgtoItens", "forma"},
                New String() {"Métodos de Formação de Preços", "dsMetodo", "descricao"},
                New String() {"CEP", "dsCep", "descricao"},
                New String() {"Ramos de Atuação", "dsRamo", "descricao"},
                New String() {"Unidades de Medida", "dsUnidade", "descricao"},
                New String() {"Preços/Tipos de Bens/Equipamentos", "dsTipoEquipamento", "descricao"},
                New String() {"Danos/Defeitos Padrão", "dsDefeito", "descricao"},
                New String() {"Causas de Danos/Defeitos Padrão", "dsCausa", "descricao"},
                New String() {"Soluções de Danos/Defeitos Padrão", "dsSolucao", "descricao"}}
            f.cboTabela.Text = Caso(0)
            f.cmdFiltrar.PerformClick()
            Assert.Contains("TABELA TESTE RELATORIO", Coluna(Caso(1), Caso(2)))
        Next
    End Sub

    <Fact>
    Public Sub Recibo_avulso_com_o_valor_por_extenso()
        Dim f As frmImpRecibo = Abre(Of frmImpRecibo)()
        f.lblCodCliente.Text = NovoCliente("PAGADOR DO RECIBO").ToString
        ' 1.234,56 gives the words asserted below, with "Reais" and "centavos".
        f.mskValor.Text = "1.234,56"
        f.txtReferente.Text = "conserto do portão"
        f.cmdImprimir.PerformClick()
        Assert.Equal("PAGADOR DO RECIBO", Parametro("pRecebemosDe"))
        Assert.Equal("529.982.247-25", Parametro("pCpfCnpj"))
        Assert.Equal("1.234,56", Parametro("pValor"))
        Assert.Equal("mil duzentos e trinta e quatro Reais e cinquenta e seis centavos", Parametro("pExtenso"))
        Assert.Equal("conserto do portão", Parametro("pReferente"))
        ' UF comes from the parameter row set in the constructor.
        Assert.Equal("SP", Parametro("pUF"))
    End Sub

    <Fact>
    Public Sub Teste_da_impressora_de_cupom_serial()
        ' Responder answers "OK" to any text sent, and the form shows that reply in TextBox2.
        Dim Impressora As New DispositivoSerial With {.Responder = Function(t) "OK"}
        DispositivoSerial.Conectar("COM9", Impressora)
        Dim f As frmImpSerial = Abre(Of frmImpSerial)()
        f.portComoBox.Text = "COM9"
        ' Opening the port is what enables writeButton.
        f.Button2.PerformClick()
        Assert.True(f.writeButton.Enabled)
        f.TextBox1.Text = "TESTE DE CUPOM"
        f.writeButton.PerformClick()
        Application.DoEvents()
        ' The text is sent with ESC "4" before and after it and a carriage return at the end.
        Assert.Equal(ChrW(27) & "4TESTE DE CUPOM" & ChrW(27) & "4" & vbCr, Impressora.Recebido.ToString)
        Assert.Equal("OK", f.TextBox2.Text)
        ' Button3 closes the port.
        f.Button3.PerformClick()
        Assert.False(f.SerialPort1.IsOpen)
    End Sub

    <Fact>
    Public Sub Ordem_de_servico_impressa_com_defeito_solucao_e_total()
        Dim IdOS As Integer = NovaOS("CLIENTE DA OS IMPRESSA", 0)
        Executar("insert into cat.tbosintervencoes (idos, data, descdefeitoconstatado, descsolucao) values (" & IdOS & ", curdate(), 'FONTE QUEIMADA', 'TROCA DA FONTE')")
        ' Products 100 + services 50 + surcharge 5, less the discounts 10 and 2, gives the 143,00
        ' checked below.
        Executar("insert into cat.tborcamentosserv (idos, valorprodutos, valorservicos, acrescimoreal, descontoreal, descontorealprod) values (" & IdOS & ", 100, 50, 5, 10, 2)")
        ' Set for this report and put back at the end of the test.
        vMostrarImei = True
        ' frmImp takes the order's id from lblCod1.
        Imp.lblCod1.Text = IdOS.ToString
        Mostra("Ordem de Serviço", "frmOrdemServico")
        Assert.Equal({IdOS.ToString}, Coluna("dsOS", "idos"))
        Assert.Equal("CLIENTE DA OS IMPRESSA", Coluna("dsOS", "nomerazao")(0))
        Assert.Equal("FONTE QUEIMADA. Serviço Realizado: TROCA DA FONTE", Parametro("pDefeitoApresentado"))
        ' 100 + 50 + 5 - (10 + 2)
        Assert.Equal("143,00", Parametro("pValor"))
        Assert.Equal("010000", Parametro("pStringMostra"))
        ' "1" follows from vEmitirOSPreenchida, set in the constructor.
        Assert.Equal("1", Parametro("pPreencher"))
        vMostrarImei = False
    End Sub

    <Fact>
    Public Sub Laudo_tecnico_com_as_intervencoes_da_OS()
        Dim IdOS As Integer = NovaOS("CLIENTE DO LAUDO", 0)
        Executar("insert into cat.tbosintervencoes (idos, data, descdefeitoconstatado, descsolucao) values (" & IdOS & ", curdate(), 'TELA', 'TROCA DA TELA'), (" & IdOS & ", curdate(), 'BATERIA', 'TROCA DA BATERIA')")
        ' The technical report takes the order's id from the default frmOrdemServico's txtCodigo.
        MileRo.My.MyProject.Forms.frmOrdemServico.txtCodigo.Text = IdOS.ToString
        Mostra("Laudo Técnico", "frmOrdemServico")
        Assert.Equal({"TROCA DA TELA", "TROCA DA BATERIA"}, Coluna("dsOS", "descsolucao"))
        Assert.EndsWith("m_laudo-mod0.rdlc", Imp.ReportViewer1.LocalReport.ReportPath)
    End Sub

    <Fact>
    Public Sub Etiquetas_da_OS_em_frmImpEtiquetasOS()
        Dim IdOS As Integer = NovaOS("CLIENTE DA ETIQUETA", 0)
        ' A label layout of 2 labels per line and 5 lines per page; it must appear in
        ' cboetiquetas.
        Executar("insert into cat.tbetiquetas (descricao, uso, etiquetaporlinha, linhasporpagina, alturadaetiqueta, larguradaetiqueta, distanciavertical, distanciahorizontal, alturapapel, largurapapel, c1, c2) " &
                 "values ('ETIQUETA OS TESTE', 1, 2, 5, 2.5, 5, 2.6, 5.2, 29.7, 21, 1, 2)")
        MileRo.My.MyProject.Forms.frmOrdemServico.txtCodigo.Text = IdOS.ToString
        Dim f As frmImpEtiquetasOS = Abre(Of frmImpEtiquetasOS)()
        Assert.Contains("ETIQUETA OS TESTE", f.cboetiquetas.Items.Cast(Of Object).Select(Function(i) i.ToString))
        ' Focus moves field by field as a user would, and DoEvents lets their events run before
        ' the confirm click.
        f.cboetiquetas.Focus()
        f.cboetiquetas.Text = "ETIQUETA OS TESTE"
        f.txtqtd.Focus()
        f.txtqtd.Text = "3"
        f.cmdConfirma.Focus()
        Application.DoEvents()
        f.cmdConfirma.PerformClick()
        ' Without any installed printer the preview raises one message; with one, none is
        ' expected.
        If Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0 Then
            ' With no printer installed the preview cannot lay out the sheet, and says so.
            Assert.Equal({"No printers are installed."}, Dlg.Textos)
        Else
            Assert.Empty(Dlg.Textos)
        End If
        ' A quantity of 3 gives three rows in the temporary labels table for this order.
        Assert.Equal(3, CInt(Valor("select count(*) from cat.tbetiquetastmp where idos = " & IdOS)))
    End Sub

    <Fact>
    Public Sub Venda_impressa_em_folha_com_itens_e_pagamentos()
        ' No where clause, so every parameter row gets the footer message asserted as pMsgRodape2.
        Executar("update cat.tbparametros set msginfoadicionais = 'TROCAS EM 7 DIAS'")
        ' tipooperacao 2 is a sale; Vendas_do_periodo_sem_os_orcamentos shows that 1 is a quote.
        Dim IdVenda As Integer = Id("insert into cat.tborcamentos (dataorcamento, tipooperacao, codcliente, valortotal) values (curdate(), 2, " & NovoCliente("COMPRADOR DA VENDA") & ", 30)")
        Dim Produto As Integer = Id("insert into cat.tbprodutos (descricao) values ('CANETA AZUL')")
        ' The item totals, 2 × 10 = 20 and 1 × 10 = 10, appear in that order in dsItens.
        Executar("insert into cat.tborcamentositens (idorcamento, item, codproduto, qtd, unitario) values (" & IdVenda & ", 1, " & Produto & ", 2, 10), (" & IdVenda & ", 2, " & Produto & ", 1, 10)")
        Executar("insert into cat.tborcamentosfpg (idorcamento, codformapgto, valor) values (" & IdVenda & ", 1, 30)")
        ' The sale's id goes to frmImprimeVenda through Tag.
        Dim f As frmImprimeVenda = Abre(Of frmImprimeVenda)(IdVenda.ToString)
        f.rbFolha.Checked = True
        f.btnImprimir.PerformClick()
        Assert.Equal("Documento Auxiliar de Venda - Draft", Imp.Text)
        Assert.Equal({"COMPRADOR DA VENDA"}, Coluna("dsOrcamento", "cliente"))
        Assert.Equal({20D, 10D}, Dados("dsItens").Rows.Cast(Of DataRow).Select(Function(r) CDec(r("total"))))
        Assert.Equal({"30,00"}, Coluna("dsFormasPg", "valor"))
        Assert.Equal("TROCAS EM 7 DIAS", Parametro("pMsgRodape2"))
    End Sub

    <Fact>
    Public Sub Nota_promissoria_com_extenso_documento_e_QRCode()
        Dim f As frmImpPromissoria = Abre(Of frmImpPromissoria)()
        f.txtNumero.Text = "7"
        f.txtNome.Text = "EMITENTE DA NOTA LTDA"
        f.mskCNPJ.Text = "11222333000181"
        f.mskValor.Text = "250,00"
        f.dtpVencimento.Value = New Date(2030, 3, 15)
        f.cmdImprimir.PerformClick()
        Assert.Equal("DUZENTOS E CINQUENTA REAIS", Parametro("pExtenso"))
        Assert.Equal("11.222.333/0001-81", Parametro("pCpfCnpj"))
        Assert.Equal("EMITENTE DA NOTA LTDA", Parametro("pEmitente"))
        ' Compared with the long date format of the pt-BR culture set in the constructor.
        Assert.Equal(FormatDateTime(New Date(2030, 3, 15), DateFormat.LongDate), Parametro("pVencimentoExtenso"))
        ' pLocalQRCode is a file URI, and the image file must exist at its local path.
        Assert.True(IO.File.Exists(New Uri(Parametro("pLocalQRCode")).LocalPath))
    End Sub

    <Fact>
    Public Sub Movimento_do_caixa_so_do_periodo()
        ' One movement today and one 60 days ago; the default period takes only today's.
        Executar("insert into cat.tbcaixamovimento (datamovimento, historico, valor, operacao) values (curdate(), 'VENDA DE HOJE', 10, 'C'), (" & Dia(-60) & ", 'VENDA ANTIGA', 20, 'C')")
        Dim f As frmImpCaixa = Abre(Of frmImpCaixa)("Movimento do Caixa")
        f.cmdConfirma.PerformClick()
        Assert.Contains("VENDA DE HOJE", Coluna("dsCaixaMovimento", "historico"))
        Assert.DoesNotContain("VENDA ANTIGA", Coluna("dsCaixaMovimento", "historico"))
        Assert.EndsWith("m_caixamovimento.rdlc", Imp.ReportViewer1.LocalReport.ReportPath)
        Assert.Equal(Date.Today.ToShortDateString, Parametro("pDataFinal"))
    End Sub

    <Fact>
    Public Sub Contas_a_receber_em_aberto_pelo_vencimento()
        Dim Cliente As Integer = NovoCliente("DEVEDOR DO RELATORIO")
        ' Three rows: an open receivable, a receivable paid in full (valorpago equals valor) and a
        ' payable. Status index 1 must list only the first.
        Executar("insert into cat.tbcontacorrente (tipo, idpessoa, vencimento, valor, valorpago, somar, historico) values " &
                 "('R', " & Cliente & ", curdate(), 100, 0, 1, 'PARCELA EM ABERTO'), ('R', " & Cliente & ", curdate(), 50, 50, 1, 'PARCELA PAGA'), " &
                 "('P', " & Cliente & ", curdate(), 70, 0, 1, 'CONTA A PAGAR')")
        Dim f As frmImpContas = Abre(Of frmImpContas)()
        f.cboStatus.SelectedIndex = 1
        f.cmdConfirma.PerformClick()
        Assert.Equal("Contas a Receber", Imp.Text)
        Dim Historicos As List(Of String) = Coluna("dsContaCorrente", "historico")
        Assert.Contains("PARCELA EM ABERTO", Historicos)
        Assert.DoesNotContain("PARCELA PAGA", Historicos)
        Assert.DoesNotContain("CONTA A PAGAR", Historicos)
        Assert.Equal("R", Parametro("pTipo"))
        Assert.Equal("Vencimento", Parametro("pReferencia"))
    End Sub

    <Fact>
    Public Sub Contas_a_receber_da_consulta_pelo_nome_igual_com_barra()
        ' In a MySQL string literal \\ stands for one backslash, so the stored name is JOAO
        ' D\SILVA, the same text searched below.
        Dim Cliente As Integer = NovoCliente("JOAO D\\SILVA")
        Dim Outro As Integer = NovoCliente("JOAO DA SILVA")
        Executar("insert into cat.tbcontacorrente (tipo, idpessoa, vencimento, valor, valorpago, somar, historico) values " &
                 "('R', " & Cliente & ", curdate(), 100, 0, 1, 'PARCELA DO JOAO'), ('R', " & Outro & ", curdate(), 100, 0, 1, 'PARCELA DO OUTRO')")
        Dim f As frmConsultaContasAReceber = Abre(Of frmConsultaContasAReceber)()
        f.cboStatus.SelectedIndex = 0
        f.cmbCampo.SelectedIndex = f.cmbCampo.FindStringExact("Cliente")
        f.cmbParam.SelectedIndex = f.cmbParam.FindStringExact("=")
        ' With the "=" operator only the exact name matches, so JOAO DA SILVA must stay out.
        f.TxtBusca.Text = "JOAO D\SILVA"
        f.btnPrint.PerformClick()
        Assert.Contains("PARCELA DO JOAO", Coluna("dsContaCorrente", "historico"))
        Assert.DoesNotContain("PARCELA DO OUTRO", Coluna("dsContaCorrente", "historico"))
    End Sub

    <Fact>
    Public Sub Lotes_que_vencem_no_periodo()
        ' One lot that expired five days ago and one valid for 100 more days; only the first falls
        ' in the default period.
        Executar("insert into cat.tblotes (numerolote, datavalidade, ativo) values ('LOTE-VENCE-JA', " & Dia(-5) & ", 1), ('LOTE-VENCE-DEPOIS', " & Dia(100) & ", 1)")
        Dim f As frmImpLotes = Abre(Of frmImpLotes)()
        f.cmdConfirma.PerformClick()
        Assert.Contains("LOTE-VENCE-JA", Coluna("dsLotes", "numerolote"))
        Assert.DoesNotContain("LOTE-VENCE-DEPOIS", Coluna("dsLotes", "numerolote"))
    End Sub

    <Fact>
    Public Sub Listagem_escolhida_em_frmImpRels()
        NovoCliente("CLIENTE DA LISTAGEM")
        ' Tag "4" selects the list of reports this form offers.
        Dim f As frmImpRels = Abre(Of frmImpRels)("4")
        ' The row is found by its second cell's text, then made the only selected row.
        Dim Linha As DataGridViewRow = f.dgv1.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(1).Value.ToString = "CADASTRO DE CLIENTES")
        f.dgv1.ClearSelection()
        Linha.Selected = True
        f.cmdFiltrar.PerformClick()
        Assert.Equal("m_clientes.rdlc", Imp.lblNomeRpt.Text)
        Assert.Contains("CLIENTE DA LISTAGEM", Coluna("dsClientes", "nomerazao"))
    End Sub

    <Fact>
    Public Sub Chamados_do_periodo_em_frmImpServ()
        Dim Cliente As Integer = NovoCliente("CLIENTE DO CHAMADO")
        ' A call from today and one from 90 days ago; the period from -30 to 0 keeps only today's.
        Executar("insert into cat.tbchamados (codcliente, data, instrucoes) values (" & Cliente & ", curdate(), 'CHAMADO DE HOJE'), (" & Cliente & ", " & Dia(-90) & ", 'CHAMADO ANTIGO')")
        ImprimeServ("CHAMADOS", -30, 0)
        Assert.Equal("Chamados", Imp.Text)
        Assert.Contains("CHAMADO DE HOJE", Coluna("dsChamados", "instrucoes"))
        Assert.DoesNotContain("CHAMADO ANTIGO", Coluna("dsChamados", "instrucoes"))
    End Sub

    <Fact>
    Public Sub Vendas_do_periodo_sem_os_orcamentos()
        Dim Cliente As Integer = NovoCliente("CLIENTE DAS VENDAS")
        Dim Venda As Integer = Id("insert into cat.tborcamentos (dataorcamento, tipooperacao, codcliente, valortotal) values (curdate(), 2, " & Cliente & ", 80)")
        Dim Orcamento As Integer = Id("insert into cat.tborcamentos (dataorcamento, tipooperacao, codcliente, valortotal) values (curdate(), 1, " & Cliente & ", 90)")
        ' Both records fall in the period; only tipooperacao 2 counts as a sale.
        ImprimeServ("VENDAS", -1, 0)
        Assert.Equal("Vendas por Período", Imp.Text)
        Assert.Contains(Venda.ToString, Coluna("dsvendas", "idorcamento"))
        Assert.DoesNotContain(Orcamento.ToString, Coluna("dsvendas", "idorcamento"))
    End Sub

    <Fact>
    Public Sub Lucro_por_cliente_com_TODOS_lista_as_vendas_do_periodo()
        Dim Vendas As New List(Of String)
        For Each Nome As String In {"CLIENTE LUCRO UM", "CLIENTE LUCRO DOIS"}
            Vendas.Add(Id("insert into cat.tborcamentos (dataorcamento, tipooperacao, codcliente) values (curdate(), 2, " & NovoCliente(Nome) & ")").ToString)
            ' One item each: 1 unit at 30 with a cost of 20.
            Executar("insert into cat.tborcamentositens (idorcamento, item, qtd, unitario, precocusto) values (" & Vendas.Last & ", 1, 1, 30, 20)")
        Next
        Dim f As frmImpServ = ImprimeServ("VENDAS - LUCRO OBTIDO POR CLIENTE", -1, 0)
        Assert.Equal("TODOS", f.cboSelecao.Text)
        ' Intersect keeps the report's order, so both sales must be listed, in the order they were
        ' created.
        Assert.Equal(Vendas, Coluna("dsOrcamentoProd", "idorcamento").Intersect(Vendas).ToList)
    End Sub

    <Fact>
    Public Sub OS_por_tecnico_escolhido()
        ' The time suffix makes the name unique, because cboSelecao picks the technician by this
        ' text.
        Dim Nome As String = "TECNICO RELATORIO UM " & DateTime.Now.ToString("HHmmssfff")
        Dim Tecnico As Integer = NovoTecnico(Nome)
        Dim Outro As Integer = NovoTecnico("TECNICO RELATORIO DOIS")
        Dim Minha As Integer = NovaOS("CLIENTE DO TECNICO", 0)
        Dim DoOutro As Integer = NovaOS("CLIENTE DO OUTRO", 0)
        ' Each order gets one intervention by its own technician; only Minha must be listed.
        Executar("insert into cat.tbosintervencoes (idos, codtecnico, data) values (" & Minha & ", " & Tecnico & ", curdate()), (" & DoOutro & ", " & Outro & ", curdate())")
        Dim f As frmImpServ = Abre(Of frmImpServ)("OS-TECNICO")
        f.cboSelecao.Text = Nome
        f.cmdConfirma.PerformClick()
        Assert.Equal({Minha.ToString}, Coluna("dsOsSintetico", "idos"))
        Assert.Equal("O.S. por Técnico por data de abertura", Parametro("pTitulo"))
    End Sub

    <Fact>
    Public Sub Relacao_sintetica_de_OS_do_periodo()
        ' Entered 2 and 40 days ago; the period from -30 to 0 keeps only the first.
        Dim Dentro As Integer = NovaOS("CLIENTE SINTETICO", -2)
        Dim Fora As Integer = NovaOS("CLIENTE FORA DO PERIODO", -40)
        ImprimeServ("OS-SINTÉTICO", -30, 0)
        Assert.Equal("Relação de Ordem de Serviços - Sintético", Imp.Text)
        Assert.Contains(Dentro.ToString, Coluna("dsOsSintetico", "idos"))
        Assert.DoesNotContain(Fora.ToString, Coluna("dsOsSintetico", "idos"))
        Assert.EndsWith("m_os_sintetico.rdlc", Imp.ReportViewer1.LocalReport.ReportPath)
    End Sub

    <Fact>
    Public Sub Relacao_analitica_de_OS_com_as_intervencoes()
        Dim IdOS As Integer = NovaOS("CLIENTE ANALITICO", -1)
        ' 1 × 80 and 2 × 15, so the service totals are 80 and 30.
        Executar("insert into cat.tbosintervencoes (idos, data, descsolucao, qtd, unitario) values (" & IdOS & ", curdate(), 'LIMPEZA', 1, 80), (" & IdOS & ", curdate(), 'AJUSTE', 2, 15)")
        ImprimeServ("Relação de Ordem de Serviços - Analítico", -3, 0)
        ' DataTable.Select keeps only this order's rows from a report that may hold others.
        Dim Linhas As DataRow() = Dados("dsPrecosProdutos").Select("idos = " & IdOS)
        Assert.Equal({"LIMPEZA", "AJUSTE"}, Linhas.Select(Function(r) r("descsolucao").ToString))
        Assert.Equal({80D, 30D}, Linhas.Select(Function(r) CDec(r("totalservico"))))
    End Sub

    <Fact>
    Public Sub Entradas_x_saidas_de_OS_por_dia()
        NovaOS("ENTRADA UM", -27)
        ' Both orders are entered on day -27 and one is delivered on day -26. The period from -28
        ' to -25 covers both days.
        NovaOS("ENTRADA DOIS", -27, Dia(-26))
        ImprimeServ("OS-ENTRADAS-X-SAIDAS-GRAF", -28, -25)
        ' ToDictionary throws if the report gives the same day twice.
        Dim PorDia As Dictionary(Of Date, DataRow) = Dados("dsOS").Rows.Cast(Of DataRow).ToDictionary(Function(r) CDate(r("dia")))
        ' The day's counts of every order in the table (other tests' too), this test's two among them.
        Assert.Equal(CInt(Valor("select count(*) from cat.tbos where dataentrada = " & Dia(-27))), CInt(PorDia(Date.Today.AddDays(-27))("entradas")))
        Assert.Equal(CInt(Valor("select count(*) from cat.tbos where dataentrega = " & Dia(-27))), CInt(PorDia(Date.Today.AddDays(-27))("saidas")))
        Assert.Equal(CInt(Valor("select count(*) from cat.tbos where dataentrega = " & Dia(-26))), CInt(PorDia(Date.Today.AddDays(-26))("saidas")))
    End Sub

    <Fact>
    Public Sub Comissoes_em_aberto_do_profissional()
        Dim Profissional As Integer = NovoTecnico("PROFISSIONAL COMISSAO")
        Executar("insert into cat.tbcomissoes (idprofissional, datadoc, datalancamento, historico, valor, pago) values (" & Profissional & ", curdate(), curdate(), 'COMISSAO A PAGAR', 12, 0), (" &
                 Profissional & ", curdate(), curdate(), 'COMISSAO JA PAGA', 8, 1)")
        ' Period and professional are set directly on frmImp, as frmComissoes would before opening
        ' it.
        Imp.dpDataInicial.Value = Date.Today
        Imp.dpDataFinal.Value = Date.Today
        Imp.lblCod1.Text = Profissional.ToString
        Imp.lblCod2.Text = Profissional.ToString
        ' The balance shown by frmComissoes is what becomes pSaldoComissoes.
        MileRo.My.MyProject.Forms.frmComissoes.lblsaldocomissoes.Text = "12,00"
        Mostra("Comissões dos Profissionais", "frmComissoes")
        ' Only the unpaid commission is listed.
        Assert.Equal({"COMISSAO A PAGAR"}, Coluna("dsComissoes", "historico"))
        Assert.Equal("12,00", Parametro("pSaldoComissoes"))
        Assert.EndsWith("m_comissoes.rdlc", Imp.ReportViewer1.LocalReport.ReportPath)
    End Sub

    <Fact>
    Public Sub Vale_com_o_valor_por_extenso_e_a_cidade()
        Dim IdVale As Integer = Id("insert into cat.tbvales (data, valor, idprofissional) values (curdate(), 45, " & NovoTecnico("PROFISSIONAL DO VALE") & ")")
        vCidade = "CAMPINAS"
        Imp.lblCod1.Text = IdVale.ToString
        ' FormatNumber(45, 2) gives "45,00" under pt-BR; its words in upper case go to frmImp
        ' through lblCod2.
        Imp.lblCod2.Text = Extenso(FormatNumber(45, 2), "reais", "real").ToUpper
        Mostra("VALE", "frmVales")
        Assert.Equal({"PROFISSIONAL DO VALE"}, Coluna("dsVales", "nome"))
        Assert.Equal("QUARENTA E CINCO REAIS", Parametro("pExtenso"))
        Assert.Equal("CAMPINAS", Parametro("pCidade"))
        ' Put back so later tests see no city.
        vCidade = ""
    End Sub

    <Fact>
    Public Sub Itens_sob_contrato()
        Dim Contrato As Integer = Id("insert into cat.tbclientecontratos (codcliente, numerocontrato) values (" & NovoCliente("CLIENTE DO CONTRATO") & ", 'CT-1')")
        Executar("insert into cat.tbclientecontratoitens (idclientecontrato, nrserie) values (" & Contrato & ", 'SERIE-A'), (" & Contrato & ", 'SERIE-B')")
        Imp.lblCod1.Text = Contrato.ToString
        Mostra("Itens sob contrato", "frmClientecontratos")
        ' Sorted so the assert does not depend on the report's row order.
        Assert.Equal({"SERIE-A", "SERIE-B"}, Coluna("dsContratos", "nrserie").OrderBy(Function(x) x))
    End Sub

    <Fact>
    Public Sub RAT_do_chamado_com_os_itens()
        Dim Chamado As Integer = Id("insert into cat.tbchamados (codcliente, data, instrucoes) values (" & NovoCliente("CLIENTE DO RAT") & ", curdate(), 'VISITA')")
        Executar("insert into cat.tbchamadositens (idchamado, descdefeitoreclamado) values (" & Chamado & ", 'NAO IMPRIME'), (" & Chamado & ", 'PAPEL ENROSCA')")
        Imp.lblCod1.Text = Chamado.ToString
        Mostra("RAT - Relatório de Atendimento Técnico", "frmChamados")
        Assert.Equal({"CLIENTE DO RAT"}, Coluna("dsChamado", "Nome"))
        Assert.Equal({"NAO IMPRIME", "PAPEL ENROSCA"}, Coluna("dsItens", "descdefeitoreclamado"))
    End Sub

    <Fact>
    Public Sub Agenda_do_periodo()
        ' A visit 3 days ahead, inside the period from +2 to +4 set below.
        Executar("insert into cat.tbagenda (data, horario, observacao, codcliente) values (" & Dia(3) & ", '09:00', 'VISITA AGENDADA', " & NovoCliente("CLIENTE DA AGENDA") & ")")
        Imp.dpDataInicial.Value = Date.Today.AddDays(2)
        Imp.dpDataFinal.Value = Date.Today.AddDays(4)
        Mostra("Agenda Geral", "frmAgenda")
        Assert.Contains("VISITA AGENDADA", Coluna("dsAgenda", "observacao"))
        ' pData joins the two short dates with " a ".
        Assert.Equal(Date.Today.AddDays(2).ToShortDateString & " a " & Date.Today.AddDays(4).ToShortDateString, Parametro("pData"))
    End Sub

    ' The rules the reports rest on.

    <Fact>
    Public Sub Relatorio_sem_registros_avisa_e_fecha()
        ' A period in 1990, where no call of these tests falls.
        Imp.dpDataInicial.Value = New Date(1990, 1, 1)
        Imp.dpDataFinal.Value = New Date(1990, 1, 2)
        ' With no rows frmImp shows the message, returns from ShowDialog and is not visible.
        Mostra("Chamados")
        Assert.Equal({"Não há registros para imprimir"}, Dlg.Textos)
        Assert.False(Imp.Visible)
    End Sub

    <Fact>
    Public Sub Tabela_vazia_escolhida_em_frmImpTabelas_avisa_e_fecha()
        ' Every row of the table is deleted, so the report has nothing to print.
        Executar("delete from cat.tbramoatuacao")
        Dim f As frmImpTabelas = Abre(Of frmImpTabelas)()
        f.cboTabela.Text = "Ramos de Atuação"
        f.cmdFiltrar.PerformClick()
        Assert.Equal({"Não há registros para imprimir"}, Dlg.Textos)
        Assert.False(Imp.Visible)
    End Sub

    <Fact>
    Public Sub Periodo_invertido_e_recibo_sem_valor_sao_recusados()
        Dim Caixa As frmImpCaixa = Abre(Of frmImpCaixa)("Movimento do Caixa")
        Caixa.dtInicial.Value = Date.Today
        ' The start date after the end date must be refused before any report opens.
        Caixa.dtFinal.Value = Date.Today.AddDays(-1)
        Caixa.cmdConfirma.PerformClick()
        Dim Recibo As frmImpRecibo = Abre(Of frmImpRecibo)()
        Recibo.txtNome.Text = "SEM VALOR"
        ' A name with no value must be refused as well; both messages are expected in this order.
        Recibo.cmdImprimir.PerformClick()
        Assert.Equal({"A data inicial não pode ser maior que a data final!", "Informe quem pagou e o valor"}, Dlg.Textos)
    End Sub

    <Fact>
    Public Sub Vendas_e_orcamentos_juntos()
        Dim Cliente As Integer = NovoCliente("CLIENTE VENDAS E ORCAMENTOS")
        Dim Venda As Integer = Id("insert into cat.tborcamentos (dataorcamento, tipooperacao, codcliente) values (curdate(), 2, " & Cliente & ")")
        Dim Orcamento As Integer = Id("insert into cat.tborcamentos (dataorcamento, tipooperacao, codcliente) values (curdate(), 1, " & Cliente & ")")
        Dim f As frmImpServ = Abre(Of frmImpServ)("VENDAS")
        ' Index 2 lists sales and quotes together, and the title changes to say so.
        f.cboVendas.SelectedIndex = 2
        f.cmdConfirma.PerformClick()
        Assert.Equal("Vendas/Orçamentos por Período", Imp.Text)
        Assert.Contains(Venda.ToString, Coluna("dsvendas", "idorcamento"))
        Assert.Contains(Orcamento.ToString, Coluna("dsvendas", "idorcamento"))
    End Sub

    <Fact>
    Public Sub Titulo_pela_data_de_entrega()
        Dim IdOS As Integer = NovaOS("CLIENTE ENTREGUE", -3, Dia(-1))
        Dim f As frmImpServ = Abre(Of frmImpServ)("OS-SINTÉTICO")
        ' Index 1 filters by delivery date. The order entered 3 days ago but delivered yesterday
        ' falls in a period starting 2 days ago.
        f.cboCampoData.SelectedIndex = 1
        f.dtInicial.Value = Date.Today.AddDays(-2)
        f.cmdConfirma.PerformClick()
        Assert.Equal("Relação de Ordem de Serviços - Sintético por data de entrega", Parametro("pTitulo"))
        Assert.Contains(IdOS.ToString, Coluna("dsOsSintetico", "idos"))
    End Sub

    <Fact>
    Public Sub Nao_entregues_sem_as_entregues()
        Dim Aberta As Integer = NovaOS("CLIENTE NAO ENTREGUE", -1)
        Dim Entregue As Integer = NovaOS("CLIENTE JA ENTREGUE", -1, Dia(0))
        Dim f As frmImpServ = Abre(Of frmImpServ)("OS-SINTÉTICO")
        ' Only orders with no delivery date remain.
        f.chkNaoEntregues.Checked = True
        f.cmdConfirma.PerformClick()
        Assert.Contains(Aberta.ToString, Coluna("dsOsSintetico", "idos"))
        Assert.DoesNotContain(Entregue.ToString, Coluna("dsOsSintetico", "idos"))
    End Sub

    <Fact>
    Public Sub Recibo_da_OS_com_os_pagamentos()
        Dim IdOS As Integer = NovaOS("CLIENTE DO RECIBO DA OS", 0)
        Dim Orcamento As Integer = Id("insert into cat.tborcamentosserv (idos, valorservicos) values (" & IdOS & ", 150)")
        Dim Forma As Integer = Id("insert into cat.tbformaefetivapg (descricao) values ('PIX')")
        ' The payment is linked to the order's quote, and its form's description is what dsRecibo
        ' lists.
        Executar("insert into cat.tborcamentosservfpg (idorcamentoserv, codformapgto, valor) values (" & Orcamento & ", " & Forma & ", 150)")
        MileRo.My.MyProject.Forms.frmOrdemServico.txtCodigo.Text = IdOS.ToString
        ' The value comes from lblQtd and is also written out in words.
        Imp.lblQtd.Text = "150,00"
        Mostra("Recibo de Pagamento OS", "frmOrdemServico")
        Assert.Equal({"PIX"}, Coluna("dsRecibo", "descricao"))
        Assert.Equal("cento e cinquenta Reais", Parametro("pExtenso"))
        Assert.Equal("150,00", Parametro("pValor"))
    End Sub

    <Fact>
    Public Sub Pedidos_do_periodo_cada_um_com_o_seu_total()
        Dim Fornecedor As Integer = Id("insert into cat.tbfornecedores (naturezajuridica, nomerazao) values ('2', 'FORNECEDOR DA COTAÇÃO')")
        Dim Produto As Integer = Id("insert into cat.tbprodutos (descricao, statusproduto) values ('PRODUTO DA COTAÇÃO', '1')")
        Dim Pedidos As New List(Of Integer)
        For Each Itens As String In {"2, 10", "1, 5"}
            Pedidos.Add(Id("insert into cat.tbpedidos (codfornecedor, datapedido) values (" & Fornecedor & ", curdate())"))
            Executar("insert into cat.tbpedidosprodutos (idpedido, codproduto, qtd, unitario) values (" & Pedidos.Last & ", " & Produto & ", " & Itens & ")")
        Next
        ' lblCod1 "0" with today as the period; both orders fall in it.
        Imp.lblCod1.Text = "0"
        Imp.dpDataInicial.Value = Date.Today
        Imp.dpDataFinal.Value = Date.Today
        Mostra("COTAÇÃO/PEDIDO")
        ' Each order's own total: 2 × 10 = 20 and 1 × 5 = 5.
        Dim Total = Function(pPedido As Integer) CDec(Dados("dsPedidos").Rows.Cast(Of DataRow).First(Function(r) CInt(r("idpedido")) = pPedido)("totalgeral"))
        Assert.Equal({20D, 5D}, {Total(Pedidos(0)), Total(Pedidos(1))})
    End Sub

End Class
