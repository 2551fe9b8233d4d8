Partial Public Class frmImp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With no rows the message is shown and the form closes, as in the other reports; True then.
    ''' </summary>
    Private Function semRegistros(pDados As DataSet) As Boolean
        If pDados.Tables(0).Rows.Count > 0 Then Return False
        MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Me.Text)
        Me.Close()
        Return True
    End Function

    ''' <summary>
    ''' The layout pArquivo under Relatorios\, its data source pNomeDados and the company header
    ''' titled pTitulo, as each report sets them.
    ''' </summary>
    Private Sub preparaRelatorio(pArquivo As String, pNomeDados As String, pDados As DataTable, pTitulo As String)
        ReportViewer1.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
        ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\" & pArquivo
        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource(pNomeDados, pDados))
        ReportViewer1.DocumentMapCollapsed = True
        buscaDadosEmpresa(pTitulo, ReportViewer1)
    End Sub

    Private Sub adicionaDados(pNomeDados As String, pDados As DataSet)
        ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource(pNomeDados, pDados.Tables(0)))
    End Sub

    Private Sub parametro(pNome As String, pValor As String)
        ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter(pNome, pValor, True))
    End Sub

    ''' <summary>The coupon printer: the setting impcupom, else the parameter's (with "@" for "\"), kept in the setting.</summary>
    Private Function impressoraCupom() As String
        If My.Settings.impcupom <> "" Then Return My.Settings.impcupom
        Dim objParam As New clnParametros
        objParam.Buscar("idparametro", 1)
        If objParam.NumRegistros = 1 AndAlso Not IsDBNull(objParam.impcupom) AndAlso objParam.impcupom & "" <> "" Then
            My.Settings.impcupom = Replace(objParam.impcupom, "@", "\")
            My.Settings.Save()
        End If
        Return My.Settings.impcupom
    End Function

    ''' <summary>
    ''' Which of the optional order fields the full-page order shows, as the coupon layouts get them
    ''' one by one: a "1" or "0" each for tension, IMEI, number, fuel level, odometer and plate.
    ''' </summary>
    Private Function retornaStrinMostrar() As String
        Dim vRetorno As String = ""
        For Each vMostrar As Boolean In {vMostrarTensao, vMostrarImei, vMostrarNumero, vMostrarNivelcomb, vMostrarHodometro, vMostrarPlaca}
            vRetorno &= IIf(vMostrar, "1", "0")
        Next
        Return vRetorno
    End Function

    ''' <summary>
    ''' The company header of a report built from another form's fields (the promissory note): the
    ''' caption pNomeTela picks its footer, as buscaDadosEmpresa picks it by this caption, and that
    ''' form's picture pLogo shows the logo printed.
    ''' </summary>
    Private Sub buscaDadosEmpresaReport(pTitulo As String, pReport As Microsoft.Reporting.WinForms.ReportViewer, pNomeTela As String, pLogo As PictureBox)
        Me.Text = pNomeTela
        buscaDadosEmpresa(pTitulo, pReport)
        pLogo.Image = PictureBox1.Image
    End Sub

    ''' <summary>The receipt inside the full-page delivery receipt: the payments of the order vIdOsAtual.</summary>
    Private Sub LocalReport_SubreportProcessingReciboCE(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.SubreportProcessingEventArgs)
        e.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsRecibo", pagamentosDaOS(vIdOsAtual).Tables(0)))
    End Sub

    ''' <summary>The payments of the budget of the order pIdOs (form and amount).</summary>
    Private Function pagamentosDaOS(pIdOs As Integer) As DataSet
        Dim objOrc As New clnOrcamentosserv
        objOrc.Buscar("idos", pIdOs)
        Return New clnOrcamentosservformaspg().Pesquisar("tborcamentosservfpg.idorcamentoserv", "=", CStr(objOrc.idorcamentoserv), "System.Integer")
    End Function

    ''' <summary>
    ''' The checklist of the order open in frmOrdemServico: the order and the check items of its
    ''' equipment type. Its caption becomes the one whose footer and term of responsibility it takes.
    ''' </summary>
    Private Sub impOSCHK()
        Dim dsOS As DataSet = New clnOs().PesquisarRPT("tbos.idos", "=", frmOrdemServico.txtCodigo.Text, "System.Integer")
        If semRegistros(dsOS) Then Exit Sub
        Me.Text = "Checklist Ordem de Serviço"
        preparaRelatorio("m_os-chk.rdlc", "dsOS", dsOS.Tables(0), Me.Text)
        adicionaDados("dsItensChk", New clnItenschk().PesquisarLinhas("codtipoequipamento", "=", dsOS.Tables(0).Rows(0)("codtipoequipamento") & "", "System.Integer", 100))
        ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>The photos of the order open in frmOrdemServico (its images but the unlock pattern, order 99).</summary>
    Private Sub impOSFotos()
        Dim dsOS As DataSet = New clnOs().PesquisarRPT("tbos.idos", "=", frmOrdemServico.txtCodigo.Text, "System.Integer")
        If semRegistros(dsOS) Then Exit Sub
        preparaRelatorio("m_os-fotos.rdlc", "dsOS", dsOS.Tables(0), Me.Text)
        adicionaDados("dsFotos", New clsDados().RetornarDataSet("Select imagemid, arquivoimagem, legenda, ordem From cat.tbimagens " &
            "Where entidade = @p0 And identidade = @p1 And ordem <> 99 Order By ordem, imagemid", "tbos", dsOS.Tables(0).Rows(0)("idos")))
        ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>The unlock pattern (PictureBox2, drawn by frmDesenhoPadraoSenha) of the order lblCod1.</summary>
    Private Sub impOSPadraoDesbloqueio()
        Dim dsOS As DataSet = New clnOs().PesquisarRPT("tbos.idos", "=", lblCod1.Text, "System.Integer")
        If semRegistros(dsOS) Then Exit Sub
        preparaRelatorio("m_os-padrao.rdlc", "dsOS", dsOS.Tables(0), Me.Text)
        parametro("pLocalImagem", gravaImagemEmDisco(PictureBox2, "padrao_os_" & lblCod1.Text & ".png"))
        ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>The technical service report of the call lblCod1: the call and its items.</summary>
    Private Sub impRAT()
        Dim dsChamado As DataSet = New clnChamados().Pesquisar("a.idchamado", "=", lblCod1.Text, "System.Integer", "", "")
        If semRegistros(dsChamado) Then Exit Sub
        preparaRelatorio("m_rat.rdlc", "dsChamado", dsChamado.Tables(0), Me.Text)
        adicionaDados("dsItens", New clnChamadositens().Pesquisar("idchamado", "=", CStr(CInt(lblCod1.Text)), "System.Integer"))
        ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>Payment receipt of the order open in frmOrdemServico, for the amount in lblQtd (in words too).</summary>
    Private Sub impRecibo()
        impReciboDaOS("m_recibo-mod0.rdlc", False)
    End Sub

    ''' <summary>The order's payment receipt with the order's payments one by one.</summary>
    Private Sub impReciboOS()
        impReciboDaOS("m_recibo-os.rdlc", True)
    End Sub

    Private Sub impReciboDaOS(pArquivo As String, pFormasPg As Boolean)
        Dim dsOS As DataSet = New clnOs().PesquisarRPT("tbos.idos", "=", frmOrdemServico.txtCodigo.Text, "System.Integer")
        If semRegistros(dsOS) Then Exit Sub
        ' The company header of "Recibo de Pagamento" brings the amount in words, the city and the state.
        preparaRelatorio(pArquivo, "dsOS", dsOS.Tables(0), "Recibo de Pagamento")
        parametro("pValor", lblQtd.Text)
        If pFormasPg Then adicionaDados("dsRecibo", pagamentosDaOS(CInt(dsOS.Tables(0).Rows(0)("idos"))))
        ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>
    ''' A receipt not tied to a sale, from frmImpRecibo: who paid, the amount (in words too), what
    ''' for and the date.
    ''' </summary>
    Private Sub impReciboAvulso()
        lblQtd.Text = FormatNumber(frmImpRecibo.mskValor.Text, 2)
        ReportViewer1.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
        ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\m_recibo-avulso.rdlc"
        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.DocumentMapCollapsed = True
        buscaDadosEmpresa("Recibo de Pagamento", ReportViewer1)
        parametro("pValor", lblQtd.Text)
        parametro("pRecebemosDe", frmImpRecibo.txtNome.Text.Trim)
        parametro("pCpfCnpj", frmImpRecibo.txtCpfCnpj.Text.Trim)
        parametro("pReferente", frmImpRecibo.txtReferente.Text.Trim)
        parametro("pData", FormatDateTime(frmImpRecibo.dtpData.Value, DateFormat.LongDate))
        ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>
    ''' The budget of the order open in frmOrdemServico: the order with its values and interventions,
    ''' the parts and the services; lblQtd holds the amount already paid.
    ''' </summary>
    Private Sub impOrcamentoServicos()
        Dim dsOS As DataSet = New clnOs().PesquisarRPTLaudo("tbos.idos", "=", frmOrdemServico.txtCodigo.Text, "System.Integer")
        If semRegistros(dsOS) Then Exit Sub
        preparaRelatorio("m_orcamento-servicos.rdlc", "dsOS", dsOS.Tables(0), Me.Text)
        Dim objOrc As New clnOrcamentosserv
        objOrc.Buscar("idos", dsOS.Tables(0).Rows(0)("idos"))
        adicionaDados("dsProdutos", New clnOrcamentosservprods().Pesquisar("tbosintervencoes.idos", "=", dsOS.Tables(0).Rows(0)("idos") & "", "System.Integer"))
        adicionaDados("dsServicos", New clnOrcamentosservitens().Pesquisar("idorcamentoserv", "=", CStr(objOrc.idorcamentoserv), "System.Integer"))
        parametro("pValorPago", lblQtd.Text)
        ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>
    ''' The sale or quote pIdOrcamento: header, items and payments, in the layout pModelo of the
    ''' parameters or, with pCupom, the coupon's (57 or 80 mm), then printed on the coupon printer when
    ''' asked to print directly.
    ''' </summary>
    Private Sub impOrcamentoProdutos(pModelo As String, pIdOrcamento As String, pCupom As Boolean)
        Dim dsOrc As DataSet = New clnOrcamentos().Pesquisar("tborcamentos.idorcamento", "=", pIdOrcamento, "System.Integer")
        If semRegistros(dsOrc) Then Exit Sub
        If pCupom Then pModelo = IIf(vCupom57mm, "m_venda-cupom57.rdlc", "m_venda-cupom80.rdlc")
        ' Only this title brings the additional information message (pMsgRodape2).
        preparaRelatorio(pModelo, "dsOrcamento", dsOrc.Tables(0), "Documento Auxiliar de Venda")
        adicionaDados("dsItens", New clnOrcamentositens().PesquisarGridProdutos(pIdOrcamento, "", True))
        adicionaDados("dsFormasPg", New clnOrcamentosformaspg().Pesquisar("tborcamentosfpg.idorcamento", "=", pIdOrcamento, "System.Integer"))
        parametro("pMostrarlogocupom", CStr(vmostrarlogocupom))
        parametro("pMostrarqrcodecupom", CStr(vmostrarqrcodecupom))
        If pCupom AndAlso chkDiretoImpressora.Checked AndAlso impressoraCupom() <> "" Then
            Using printer As New PrintReportSample.ReportPrintDocument(ReportViewer1.LocalReport, impressoraCupom())
                printer.Print()
            End Using
            Me.Close()
        Else
            ReportViewer1.RefreshReport()
        End If
    End Sub

End Class
