Imports System.Globalization
Imports System.Threading

''' <summary>
''' While a test drives a form: answers its message boxes (Yes, else OK), keeping their texts, and
''' runs the test's action on each dialog of the names given when it opens.
''' </summary>
Friend Class Janelas
    Implements IDisposable

    Public ReadOnly Textos As New List(Of String)
    Private ReadOnly Acoes As New Dictionary(Of String, Action(Of Form))
    Private ReadOnly Tratadas As New HashSet(Of Form)
    Private WithEvents Relogio As New System.Windows.Forms.Timer With {.Interval = 50}

    Public Sub New()
        Relogio.Start()
    End Sub

    Public Sub Quando(ByVal pNome As String, ByVal pAcao As Action(Of Form))
        Acoes(pNome) = pAcao
    End Sub

    Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
        For Each Janela As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not Janela.Visible Then Continue For
            If Janela.GetType.Name = "MessageBoxForm" Then
                Textos.Add(CStr(Janela.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Janela)))
                Dim Botoes = Janela.Controls.OfType(Of Button).ToList
                Dim Botao As Button = Botoes.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                If Botao Is Nothing Then Botao = Botoes.First
                Botao.PerformClick()
            ElseIf Acoes.ContainsKey(Janela.Name) AndAlso Tratadas.Add(Janela) Then
                Dim Acao As Action(Of Form) = Acoes(Janela.Name)
                Dim Alvo As Form = Janela
                Janela.BeginInvoke(Sub() Acao(Alvo))
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Relogio.Stop()
        Relogio.Dispose()
    End Sub
End Class

''' <summary>Sales (issue 9): the point of sale, its closing, Pix, the coupon printer and the quick service quote.</summary>
Public Class VendasTests
    Implements IDisposable

    Private ReadOnly Sufixo As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
    Private CodVendedor, CodCliente, CodUnidade, CodAVista, Cod3x, CodDinheiro, CodPix As Integer

    Public Sub New()
        Conectar()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        vAdmin = "3"
        vUsuario = "TESTE"
        vOperador = "Teste"
        MileRo.My.MySettings.Default.impdiretopdv = False
        ' The FREE edition keeps 10 sales/quotes: each test starts with none.
        Executar("delete from cat.tborcamentositens")
        Executar("delete from cat.tborcamentos")
        Executar("insert into cat.tbusuario (usuario, nome, perfilempresa, podedesconto) values ('V" & Sufixo & "', 'VENDEDOR " & Sufixo & "', '1', 1)")
        CodVendedor = Valor("select max(codusuario) from cat.tbusuario")
        varCodUsuario = CodVendedor
        Executar("insert into cat.tbclientes (nomerazao, naturezajuridica, cpf, limitecredito) values ('CLIENTE " & Sufixo & "', 'F', '12345678909', 1000)")
        CodCliente = Valor("select max(codcliente) from cat.tbclientes")
        Executar("insert into cat.tbunidades (descricao, sigla, fracionado, casasdecimais) values ('UNIDADE " & Sufixo & "', 'U" & Sufixo & "', 0, 2)")
        CodUnidade = Valor("select max(codunidade) from cat.tbunidades")
        Executar("insert into cat.tbformaefetivapg (descricao) values ('DINHEIRO " & Sufixo & "')")
        CodDinheiro = Valor("select max(idformaefetivapg) from cat.tbformaefetivapg")
        Executar("insert into cat.tbformaefetivapg (descricao, pix, arquivoimagem) values ('PIX " & Sufixo & "', 1, 'pix.png')")
        CodPix = Valor("select max(idformaefetivapg) from cat.tbformaefetivapg")
        Executar("insert into cat.tbcondicoespgto (descricao, prazomaximo, qtdparcelas) values ('A VISTA " & Sufixo & "', 0, 1)")
        CodAVista = Valor("select max(codcondicoespgto) from cat.tbcondicoespgto")
        Executar("insert into cat.tbcondicoespgto (descricao, prazomaximo, qtdparcelas, intervaloparcelas, venctoparcela1) values ('3X " & Sufixo & "', 90, 3, 30, 30)")
        Cod3x = Valor("select max(codcondicoespgto) from cat.tbcondicoespgto")
        For Each vCondicao In {CodAVista, Cod3x}
            For Each vForma In {CodDinheiro, CodPix}
                Executar("insert into cat.tbformapgtoitens (codcondicoespgto, idformaefetivapg) values (" & vCondicao & ", " & vForma & ")")
            Next
        Next
        Executar("update cat.tbparametros set codclienteconsumidor = " & CodCliente & ", codcondicaopgtoavista = " & CodAVista & ", codcodformapgdinheiro = " & CodDinheiro &
                 ", codcodformapgcheque = 0, codcontabilvendaavista = 1, permitiraltcondpgtovendas = 0, bloqvendaestoquezero = 0, bloqorcamentoestoquezero = 0 where idparametro = 1")
        carregaparametros()
        If Valor("select count(*) from cat.tbcaixa where dataabertura = curdate() and datafechamento is null") = 0 Then
            Executar("insert into cat.tbcaixa (dataabertura, horarioabertura) values (curdate(), '08:00')")
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Janela As Form In Application.OpenForms.Cast(Of Form).ToList
            Janela.Dispose()
        Next
    End Sub

    Private Shared Function C(ByVal pForm As Form, ByVal pNome As String) As Object
        Return pForm.Controls.Find(pNome, True)(0)
    End Function

    ''' <summary>Leaves a box as the user does: focus in, then out to pProximo.</summary>
    Private Shared Sub Sai(ByVal pCampo As Control, ByVal pProximo As Control)
        pCampo.Focus()
        Application.DoEvents()
        pProximo.Focus()
        Application.DoEvents()
    End Sub

    Private Function NovoProduto(ByVal pPreco As Decimal, ByVal pEstoque As Decimal, Optional ByVal pPerecivel As Boolean = False) As Integer
        Executar("insert into cat.tbprodutos (descricao, descricaored, undvenda, statusproduto, precodevenda, precocusto, qtdestoqueatual, descontomaximo, perecivel) values ('PRODUTO " &
                 Sufixo & "', 'PROD " & Sufixo & "', " & CodUnidade & ", '1', " & FormatoDecimalSql(pPreco) & ", 1, " & FormatoDecimalSql(pEstoque) & ", 5, " & IIf(pPerecivel, 1, 0) & ")")
        Return Valor("select max(codproduto) from cat.tbprodutos")
    End Function

    Private Function AbrePDV() As frmPDV
        Dim f As frmPDV = MileRo.My.MyProject.Forms.frmPDV
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>The product typed or scanned (with "qtd*" before it) and put in the sale.</summary>
    Private Sub Insere(ByVal f As frmPDV, ByVal pTexto As String, Optional ByVal pDesconto As String = "0,00")
        f.txtPesquisaProduto.Text = pTexto
        Sai(f.txtPesquisaProduto, f.mskQtdProduto)
        f.mskDescontoProduto.Text = pDesconto
        f.cmdAdicionaProduto.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Closes the sale on screen (F10): frmFechaVenda receives pReceber with the method pForma and confirms.</summary>
    Private Sub Conclui(ByVal j As Janelas, ByVal f As frmPDV, ByVal pForma As String, ByVal pReceber As String, Optional ByVal pAntes As Action(Of frmFechaVenda) = Nothing)
        j.Quando("frmFechaVenda", Sub(fv)
                                      Dim vFecha As frmFechaVenda = fv
                                      vFecha.cboFormaefetivapg.SelectedItem = pForma
                                      vFecha.mskValorRecebido.Text = pReceber
                                      vFecha.btnGravar.PerformClick()
                                      If pAntes IsNot Nothing Then pAntes(vFecha)
                                      vFecha.cmdConfirmarOperacao.PerformClick()
                                  End Sub)
        j.Quando("frmImprimeVenda", Sub(iv) CType(iv, frmImprimeVenda).btnSair.PerformClick())
        f.cmdConfirmarOperacao.PerformClick()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Venda_no_PDV_com_produto_por_codigo_lote_desconto_e_total()
        Dim vProduto As Integer = NovoProduto(10, 50)
        Dim vPerecivel As Integer = NovoProduto(4, 50, True)
        Executar("insert into cat.tblotes (numerolote, codproduto, datavalidade, qtdadquirida, ativo) values ('L" & Sufixo & "', " & vPerecivel & ", '2030-01-01', 20, 1)")
        Dim vLote As Integer = Valor("select max(idlote) from cat.tblotes")
        Using j As New Janelas
            j.Quando("frmConsultaLote", Sub(l) CType(l, frmConsultaLote).btnOk.PerformClick())
            Dim f As frmPDV = AbrePDV()
            Insere(f, "2*" & vProduto, "1,00")
            Assert.Equal("18,00", f.lblValorTotalOperacao.Text)
            Insere(f, CStr(vPerecivel))
            Dim vVenda As Integer = CInt(f.txtCodigo.Text)
            Assert.Equal("22,00", f.lblValorTotalOperacao.Text)
            Assert.Equal(2, f.dtvProdutos.Rows.Count)
            Assert.Equal(vLote, CInt(Valor("select idlote from cat.tborcamentositens where idorcamento = " & vVenda & " and codproduto = " & vPerecivel)))
            Assert.Equal(2D, CDec(Valor("select qtd from cat.tborcamentositens where idorcamento = " & vVenda & " and codproduto = " & vProduto)))
            Assert.Equal(1D, CDec(Valor("select desconto from cat.tborcamentositens where idorcamento = " & vVenda & " and codproduto = " & vProduto)))
            Assert.Equal(22D, CDec(Valor("select valortotal from cat.tborcamentos where idorcamento = " & vVenda)))
            Assert.Equal("CLIENTE " & Sufixo, f.lblNomeRazao.Text)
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
            Conclui(j, f, "DINHEIRO " & Sufixo, "50,00", Sub(fv) vTroco = fv.lblTroco.Text)
            Assert.Equal("32,00", vTroco)
            Assert.Equal(2, CInt(Valor("select tipooperacao from cat.tborcamentos where idorcamento = " & vVenda)))
            Assert.Equal(50D, CDec(Valor("select valor from cat.tborcamentosfpg where idorcamento = " & vVenda)))
            Assert.Equal(32D, CDec(Valor("select troco from cat.tborcamentosfpg where idorcamento = " & vVenda)))
            Assert.Equal(18D, CDec(Valor("select sum(valor) from cat.tbcaixamovimento where idorcamento = " & vVenda)))
            Assert.Equal(48D, CDec(Valor("select qtdestoqueatual from cat.tbprodutos where codproduto = " & vProduto)))
            Assert.Equal("", f.txtCodigo.Text)
            ' Found again (F3): the search writes its code back and the closed sale comes back, locked.
            j.Quando("FrmConsulta", Sub(fc)
                                        f.txtCodigo.Text = vVenda.ToString
                                        fc.Close()
                                    End Sub)
            f.cmdPesquisaOperacao.PerformClick()
            Assert.Equal(1, f.dtvProdutos.Rows.Count)
            Assert.Equal("18,00", f.lblValorTotalPg.Text)
            Assert.False(f.cmdAdicionaProduto.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Pix_mostra_o_QR_da_forma_e_o_cupom_leva_o_QR_do_valor()
        Dim vFigura As New IO.MemoryStream
        Call New Drawing.Bitmap(40, 40).Save(vFigura, Drawing.Imaging.ImageFormat.Png)
        Call New clsDados().ExecutarComando("update cat.tbformaefetivapg set logo = @p0 where idformaefetivapg = @p1", vFigura.ToArray, CodPix)
        Dim vProduto As Integer = NovoProduto(10, 50)
        Using j As New Janelas
            Dim vMostrou As Boolean = False
            j.Quando("frmQrcodePix", Sub(q)
                                         vMostrou = CType(q, frmQrcodePix).PicturePix.Image IsNot Nothing
                                         CType(q, frmQrcodePix).Button1.PerformClick()
                                     End Sub)
            Dim f As frmPDV = AbrePDV()
            Insere(f, "2*" & vProduto, "1,00")
            Dim vVenda As Integer = CInt(f.txtCodigo.Text)
            Conclui(j, f, "PIX " & Sufixo, "18,00", Sub(fv) Sai(fv.cboFormaefetivapg, fv.mskValorRecebido))
            Assert.True(vMostrou)
            Assert.Contains("Confirme o recebimento", String.Join("|", j.Textos))
            Assert.Equal(CodPix, CInt(Valor("select idformaefetivapg from cat.tbcaixamovimento where idorcamento = " & vVenda)))
            Dim vLido = New ZXing.BarcodeReader().Decode(CType(f.picImagem.Image, Drawing.Bitmap))
            Assert.StartsWith("Operação Nº " & vVenda & " Data: ", vLido.Text)
            Assert.EndsWith("Cliente: CLIENTE " & Sufixo & " Valor: 18,00", vLido.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Impressora_de_cupom_recebe_os_comandos_da_gaveta_e_a_venda_vai_para_a_impressao()
        Executar("insert into cat.tbcomandosgaveta (descricao, comando1, comando2, comando3, comando4, comando5) values ('MODELO " & Sufixo & "', '27', '112', '0', '25', '250')")
        Using j As New Janelas
            Dim c As New frmImpressoraCupom
            c.Show()
            Application.DoEvents()
            c.cboImpCupom.Text = "CUPOM " & Sufixo
            c.cbodescricao.Text = "MODELO " & Sufixo
            Sai(c.cbodescricao, c.txtnomecompimpcupom)
            c.Button1.PerformClick()
            Assert.Equal("CUPOM " & Sufixo, RawPrinterHelper.Sent.Last.Key)
            Assert.Equal(ChrW(27) & ChrW(112) & ChrW(0) & ChrW(25) & ChrW(250), RawPrinterHelper.Sent.Last.Value)
            c.Close()
            ' F11 on the sale on screen, with direct printing off, asks how to print it.
            Dim vImpressa As String = ""
            j.Quando("frmImprimeVenda", Sub(iv)
                                            vImpressa = CType(iv, frmImprimeVenda).lblidorcamento.Text
                                            CType(iv, frmImprimeVenda).btnSair.PerformClick()
                                        End Sub)
            Dim f As frmPDV = AbrePDV()
            Insere(f, "1*" & NovoProduto(10, 5))
            f.cmdImprimir.PerformClick()
            Application.DoEvents()
            Assert.Equal(f.txtCodigo.Text, vImpressa)
        End Using
    End Sub

    <Fact>
    Public Sub Orcamento_rapido_de_servico_com_pecas_totais_e_gravado()
        Executar("insert into cat.tbusuario (usuario, nome) values ('T" & Sufixo & "', 'TECNICO " & Sufixo & "')")
        Dim vTecnico As Integer = Valor("select max(codusuario) from cat.tbusuario")
        Executar("insert into cat.tbos (codcliente) values (" & CodCliente & ")")
        Dim vOs As Integer = Valor("select max(idos) from cat.tbos")
        Executar("insert into cat.tbsolucoes (descricao) values ('TROCA DA PLACA " & Sufixo & "')")
        Executar("insert into cat.tbcodserv (idsolucao, valormediosolucao) values (" & Valor("select max(idsolucao) from cat.tbsolucoes") & ", 80)")
        Dim vServico As Integer = Valor("select max(idcodserv) from cat.tbcodserv")
        Executar("insert into cat.tbcodservpecas (idcodserv, codproduto, qtd) values (" & vServico & ", " & NovoProduto(15, 10) & ", 2)")
        Using j As New Janelas
            Dim o As New frmOrcamentoServicoRapido
            o.txtCodigo.Text = vOs.ToString
            o.Show()
            Application.DoEvents()
            o.cbocodtecnico.SelectedItem = "T" & Sufixo
            o.txtIdCodServico.Text = vServico.ToString
            Sai(o.txtIdCodServico, o.txtdescsolucao)
            Assert.Equal("TROCA DA PLACA " & Sufixo, o.txtdescsolucao.Text)
            Assert.Equal("80,00", o.mskValor.Text)
            o.cmdAlterar.PerformClick()
            Application.DoEvents()
            Assert.Equal("110,00", o.lblTotalGeral.Text)
            Assert.Equal(vTecnico, CInt(Valor("select codtecnico from cat.tbosintervencoes where idos = " & vOs)))
            Assert.Equal(2D, CDec(Valor("select p.qtd from cat.tborcamentosservprod p join cat.tbosintervencoes i on i.idosintervencoes = p.idosintervencoes where i.idos = " & vOs)))
            Assert.Equal(80D, CDec(Valor("select valorservicos from cat.tborcamentosserv where idos = " & vOs)))
            Assert.Equal(30D, CDec(Valor("select valorprodutos from cat.tborcamentosserv where idos = " & vOs)))
            Assert.Equal(110D, CDec(Valor("select valortotal from cat.tborcamentosserv where idos = " & vOs)))
        End Using
    End Sub

End Class
