' Builds and shows the stock, cash, account and price reports in this form's ReportViewer, one
' private routine per report. Each routine asks a data class for a DataSet, then closes the form
' with a warning if its first table is empty. Otherwise it points the viewer at a local RDLC file
' under Relatorios and binds that table under the dataset name the layout expects. It then passes
' the title to buscaDadosEmpresa, sets any report parameters and calls RefreshReport last, so the
' layout renders with everything already in place. The daily cash report also hooks
' SubreportProcessing, whose handlers feed the subreports from this form's date pickers.
Imports Microsoft.Reporting.WinForms
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class frmImp
    Inherits System.Windows.Forms.Form

#Region "Relatório para Imprimir"

    ''' <summary>
    ''' Prints one stock entry, keyed by the code in frmEntradaestoque's txtCodigo, using the
    ''' entry-mirror layout.
    ''' </summary>
    Private Sub impEntradaEstoque()
        Dim Adp As New MySqlDataAdapter
        Dim rel As New clnImpEntradaEstoque
        Dim Ds As DataSet
        Dim param As ReportParameter

        Ds = rel.PesquisarRPTEntradaEstoque("tbentradaestoque.identradaestoque", "=",
                                              frmEntradaestoque.txtCodigo.Text, "System.Integer", "", "", False)
        ' An empty result ends the flow here: the user is warned and the form closes without
        ' touching the viewer.
        If Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", vbExclamation, Me.Text)
            Me.Close()
        Else
            ReportViewer1.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
            ' The path is resolved against the process's current directory when this line runs, so
            ' that directory must contain the Relatorios folder.
            ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\m_espelho-entrada-produtos.rdlc"
            ' Lets the layout show images referenced by path or URL rather than only embedded
            ' ones.
            ReportViewer1.LocalReport.EnableExternalImages = True

            ' Clearing first leaves the table added next as the report's only source, even if the
            ' viewer already held one; "dsEstradaEstoque" must match the dataset name inside the
            ' RDLC.
            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(
                New ReportDataSource("dsEstradaEstoque", Ds.Tables(0)))

            ReportViewer1.DocumentMapCollapsed = True

            buscaDadosEmpresa(Me.Text, ReportViewer1)

            ' Prefixing "0" turns an empty label into 0 instead of a conversion error, and leaves
            ' a plain count unchanged: "" becomes "0" and gives 0, "15" becomes "015" and gives
            ' 15.
            Dim qtdTotal = CDec("0" & lblQtd.Text)
            ' Each parameter name must be defined in the loaded layout, or SetParameters throws;
            ' the True argument marks the parameter as visible.
            param = New ReportParameter("pTotalProdutos", qtdTotal, True)
            ReportViewer1.LocalReport.SetParameters(param)

            Dim qtdTotal2 = CDec("0" & lblQtd2.Text)
            param = New ReportParameter("pTotalFaturas", qtdTotal2, True)
            ReportViewer1.LocalReport.SetParameters(param)

            ReportViewer1.RefreshReport()

        End If
    End Sub

    ''' <summary>
    ''' Prints all stock entries between the two date pickers; chkordem both goes to the query and
    ''' picks the per-product layout.
    ''' </summary>
    Private Sub impEntradaEstoqueGeral()
        Dim Adp As New MySqlDataAdapter
        Dim rel As New clnImpEntradaEstoque
        Dim Ds As DataSet
        Dim param As ReportParameter

        Ds = rel.PesquisarRPTEntradaEstoqueRel("", "", "", "",
                                               dpDataInicial.Value.ToShortDateString, dpDataFinal.Value.ToShortDateString, chkordem.Checked)
        If Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", vbExclamation, Me.Text)
            Me.Close()
        Else
            ' The title becomes "<form text> - <start> a <end>", with " - por Produto" appended
            ' below when chkordem is checked.
            Dim nometrel As String = Me.Text & " - " & dpDataInicial.Value.ToShortDateString & " a " & dpDataFinal.Value.ToShortDateString

            ReportViewer1.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
            If chkordem.Checked = True Then
                ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\m_entrada-produtos2.rdlc"
                nometrel = nometrel + " - por Produto"
            Else
                ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\m_entrada-produtos.rdlc"
            End If

            ReportViewer1.LocalReport.EnableExternalImages = True

            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(
                New ReportDataSource("dsEstradaEstoque", Ds.Tables(0)))

            ReportViewer1.DocumentMapCollapsed = True

            ' Unlike the single-entry report, the date-range title built above is passed here
            ' instead of the bare form text.
            buscaDadosEmpresa(nometrel, ReportViewer1)

            Dim qtdTotal = CDec("0" & lblQtd.Text)
            param = New ReportParameter("pTotalProdutos", qtdTotal, True)
            ReportViewer1.LocalReport.SetParameters(param)

            Dim qtdTotal2 = CDec("0" & lblQtd2.Text)
            param = New ReportParameter("pTotalFaturas", qtdTotal2, True)
            ReportViewer1.LocalReport.SetParameters(param)

            ReportViewer1.RefreshReport()

        End If
    End Sub

    ''' <summary>
    ''' Prints the cash summary for the single day in pData, converted by FormatoDataSql before it
    ''' filters tbcaixa.dataabertura.
    ''' </summary>
    Private Sub impCaixaDiario(pData As String)
        Dim Adp As New MySqlDataAdapter
        Dim rel As New clnCaixamovimento
        Dim Ds As DataSet
        Dim param As ReportParameter

        Ds = rel.impressaoCaixaDiario("tbcaixa.dataabertura",
                                              "=", FormatoDataSql(pData), "System.Integer")
        If Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", vbExclamation, Me.Text)
            Me.Close()
        Else
            ReportViewer1.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
            ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\m_caixadiario.rdlc"
            ' SubreportProcessing fires each time the viewer processes a subreport instance; both
            ' handlers below are attached to it.
            AddHandler ReportViewer1.LocalReport.SubreportProcessing,
                 AddressOf LocalReport_SubreportProcessingSaldoInicial

            AddHandler ReportViewer1.LocalReport.SubreportProcessing,
             AddressOf LocalReport_SubreportProcessingSaldoFinal

            ReportViewer1.LocalReport.EnableExternalImages = True

            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(
                New ReportDataSource("dsCaixaMovimento", Ds.Tables(0)))

            ReportViewer1.DocumentMapCollapsed = True

            buscaDadosEmpresa(Me.Text, ReportViewer1)
            ' Mid(pData, 1, 10) keeps only the first ten characters, so a date followed by a time
            ' is cut to its date part; start and end parameters get the same value because the
            ' report covers one day.
            param = New ReportParameter("pDataInicial", Mid(pData, 1, 10), True)
            Dim param2 = New ReportParameter("pDataFinal", Mid(pData, 1, 10), True)

            ReportViewer1.LocalReport.SetParameters(param)
            ReportViewer1.LocalReport.SetParameters(param2)

            ReportViewer1.RefreshReport()
        End If
    End Sub

    ''' <summary>
    ''' Subreport handler that supplies the "dsDet" source for the opening balance, taken from the
    ''' cash details whose dataabertura equals dpDataInicial rather than the pData given to
    ''' impCaixaDiario.
    ''' </summary>
    Private Sub LocalReport_SubreportProcessingSaldoInicial(ByVal sender As Object,
                                       ByVal e As SubreportProcessingEventArgs)
        Dim rel As New clnCaixadetalhes
        Dim Ds As DataSet

        Ds = rel.PesquisarResumoRPT("dataabertura", "=", FormatoDataSql(dpDataInicial.Value.ToString))
        ' The subreport reads its data only from e.DataSources, so the table must be added here on
        ' every firing.
        e.DataSources.Add(
                    New ReportDataSource("dsDet", Ds.Tables(0)))

    End Sub
    ''' <summary>
    ''' Same as the handler above, but filters the cash details by dpDataFinal for the closing
    ''' balance.
    ''' </summary>
    Private Sub LocalReport_SubreportProcessingSaldoFinal(ByVal sender As Object,
                                       ByVal e As SubreportProcessingEventArgs)
        Dim rel As New clnCaixadetalhes
        Dim Ds As DataSet

        Ds = rel.PesquisarResumoRPT("dataabertura", "=", FormatoDataSql(dpDataFinal.Value.ToString))
        e.DataSources.Add(
                    New ReportDataSource("dsDet", Ds.Tables(0)))

    End Sub

    ''' <summary>
    ''' Prints one loan record; its id is read from lblQtd, which here holds the loan key rather
    ''' than a quantity.
    ''' </summary>
    Private Sub impEmprestimo(pData As String)
        Dim Adp As New MySqlDataAdapter
        Dim rel As New clnEmprestimos
        Dim Ds As DataSet
        Dim param As ReportParameter

        ' lblQtd.Text is passed with the "System.Integer" type name so the data class treats the
        ' value as a numeric id.
        Ds = rel.PesquisarRpt("tbemprestimos.idemprestimo", "=", lblQtd.Text, "System.Integer")
        If Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", vbExclamation, Me.Text)
            Me.Close()
        Else
            ReportViewer1.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
            ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\m_emprestimos.rdlc"
            ReportViewer1.LocalReport.EnableExternalImages = True

            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(
                New ReportDataSource("dsEmprestimos", Ds.Tables(0)))

            ReportViewer1.DocumentMapCollapsed = True
            buscaDadosEmpresa(Me.Text, ReportViewer1)

            ReportViewer1.RefreshReport()

        End If

    End Sub

    ''' <summary>
    ''' Prints cash movements between two dates, choosing one of five layouts from the options on
    ''' frmImpCaixa.
    ''' </summary>
    Private Sub impMovimentoCaixa(pDataInicial As String, pDataFinal As String)
        Dim Adp As New MySqlDataAdapter
        Dim rel As New clnCaixamovimento
        Dim Ds As DataSet
        Dim param As ReportParameter

        ' The filter idcaixamovimento <> "0" keeps all rows with a nonzero id, so the date range
        ' passed next does the real narrowing.
        Ds = rel.PesquisarRpt("idcaixamovimento",
                                              "<>", "0", pDataInicial, pDataFinal)
        If Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", vbExclamation, Me.Text)
            Me.Close()
        Else
            ReportViewer1.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
            ' chkContabil outranks chkFormaRec: with both checked the accounting layouts are used.
            ' chkGrafico switches to the chart version under either option but has no effect when
            ' neither is checked. For example, FormaRec with Grafico gives m_caixamovimentogf, and
            ' no options give m_caixamovimento.
            If frmImpCaixa.chkContabil.Checked = True Then
                If frmImpCaixa.chkGrafico.Checked = True Then
                    ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\m_caixamovimentog.rdlc"
                Else
                    ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\m_caixamovimentoc.rdlc"
                End If
            Else
                If frmImpCaixa.chkFormaRec.Checked = True Then
                    If frmImpCaixa.chkGrafico.Checked = True Then
                        ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\m_caixamovimentogf.rdlc"
                    Else
                        ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\m_caixamovimentof.rdlc"
                    End If
                Else
                    ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\m_caixamovimento.rdlc"
                End If
            End If

            ReportViewer1.LocalReport.EnableExternalImages = True

            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(
                New ReportDataSource("dsCaixaMovimento", Ds.Tables(0)))

            ReportViewer1.DocumentMapCollapsed = True

            buscaDadosEmpresa(Me.Text, ReportViewer1)
            ' The date strings go to the report exactly as received, with no FormatoDataSql
            ' conversion.
            Dim param1 = New ReportParameter("pDataInicial", pDataInicial, True)
            Dim param2 = New ReportParameter("pDataFinal", pDataFinal, True)

            ReportViewer1.LocalReport.SetParameters(param1)
            ReportViewer1.LocalReport.SetParameters(param2)

            ReportViewer1.RefreshReport()

        End If

    End Sub

    ''' <summary>
    ''' Prints payable or receivable accounts for pTipo, filtered by the picker dates and by the
    ''' criteria the caller left in this form's hidden labels.
    ''' </summary>
    Private Sub impContasPR(pTipo As String)
        Dim Adp As New MySqlDataAdapter
        Dim rel As New clnImpContaCorrente
        Dim Ds As DataSet
        Dim param As ReportParameter
        Dim pRelatorio As String = "m_contaspr.rdlc"

        ' Each picker date is first reduced to a short date string by FormatDateTime, then put in
        ' SQL form by FormatoDataSql before reaching the query.
        Ds = rel.PesquisarRpt(FormatoDataSql(FormatDateTime(dpDataInicial.Value, DateFormat.ShortDate)),
                              FormatoDataSql(FormatDateTime(dpDataFinal.Value, DateFormat.ShortDate)),
                              lblCodInicial.Text, lblCodFinal.Text, lblStatus.Text,
                              pTipo, lblReferencia.Text, lblCod1.Text, lblcampo.Text, lblparametro.Text, lblvalor.Text,
                              lblordem.Text, chkordem.Checked, lblreferencia2.Text)
        If Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", vbExclamation, Me.Text)
            Me.Close()
        Else
            ' Reading Me.Owner.Name requires the form to have an owner; the grouped layout is used
            ' only when that owner is frmImpContas and its chkAgrupar is checked, otherwise
            ' m_contaspr.rdlc stays.
            If Me.Owner.Name = "frmImpContas" Then
                If frmImpContas.chkAgrupar.Checked = True Then
                    pRelatorio = "m_contaspr-grup.rdlc"
                End If
            End If
            ReportViewer1.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
            ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\" & pRelatorio
            ReportViewer1.LocalReport.EnableExternalImages = True

            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(
                New ReportDataSource("dsContaCorrente", Ds.Tables(0)))

            ReportViewer1.DocumentMapCollapsed = True

            buscaDadosEmpresa(Me.Text, ReportViewer1)
            ' Any casing of "vencimento" gives the label "Vencimento"; every other value,
            ' including an empty one, gives "Pagamento".
            Dim ref2 As String = IIf(lblReferencia.Text.ToUpper = "VENCIMENTO", "Vencimento", "Pagamento")
            ' The report receives the raw picker values, not the SQL-formatted strings used by the
            ' query.
            Dim param2 = New ReportParameter("pDataInicial", dpDataInicial.Value, True)
            Dim param3 = New ReportParameter("pDataFinal", dpDataFinal.Value, True)
            Dim param1 = New ReportParameter("pTipo", pTipo, True)
            Dim param4 = New ReportParameter("pReferencia", ref2, True)

            ReportViewer1.LocalReport.SetParameters(param2)
            ReportViewer1.LocalReport.SetParameters(param3)
            ReportViewer1.LocalReport.SetParameters(param1)
            ReportViewer1.LocalReport.SetParameters(param4)

            ReportViewer1.RefreshReport()

        End If

    End Sub

    ''' <summary>
    ''' Prints a payment booklet for the record range in lblCod1 to lblCod2, where lblCodInicial
    ''' says which key column identifies the record.
    ''' </summary>
    Private Sub impCarne()
        Dim Adp As New MySqlDataAdapter
        Dim rel As New clnImpContaCorrente
        Dim Ds As DataSet
        Dim param As ReportParameter
        Dim tbChave As String = ""

        ' "1" selects idorcamento, "2" idos and "3" idchamado; any other value leaves tbChave as
        ' its initial empty string, and it is passed on as such.
        If lblCodInicial.Text = "1" Then
            tbChave = "idorcamento"
        ElseIf lblCodInicial.Text = "2" Then
            tbChave = "idos"
        ElseIf lblCodInicial.Text = "3" Then
            tbChave = "idchamado"
        End If

        Ds = rel.PesquisarCarne(lblCod1.Text, lblCod2.Text, tbChave)
        If Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", vbExclamation, Me.Text)
            Me.Close()
        Else
            ReportViewer1.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
            ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\m_carne-pgto-venda.rdlc"
            ReportViewer1.LocalReport.EnableExternalImages = True

            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(
                New ReportDataSource("dsCarne", Ds.Tables(0)))

            ReportViewer1.DocumentMapCollapsed = True

            ' This layout receives no report parameters beyond whatever buscaDadosEmpresa sets.
            buscaDadosEmpresa(Me.Text, ReportViewer1)

            ReportViewer1.RefreshReport()

        End If

    End Sub

    ''' <summary>
    ''' Prints a price table of products whose statusproduto equals lblStatus, using the layout file
    ''' named by the caller.
    ''' </summary>
    Private Sub impTabelaDePrecosProdutos(pArquivoReport As String)
        Dim Adp As New MySqlDataAdapter
        Dim rel As New clnImpPrecos
        Dim Ds As DataSet
        Dim param As ReportParameter

        Ds = rel.PesquisarRPT("statusproduto",
                                               "=", lblStatus.Text)
        If Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", vbExclamation, Me.Text)
            Me.Close()
        Else
            ReportViewer1.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
            ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\" & pArquivoReport
            ReportViewer1.LocalReport.EnableExternalImages = True

            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(
                New ReportDataSource("dsPrecosProdutos", Ds.Tables(0)))

            ReportViewer1.DocumentMapCollapsed = True

            buscaDadosEmpresa(Me.Text, ReportViewer1)
            ' The same status label that filtered the query is shown to the report as pStatus.
            param = New ReportParameter("pStatus", lblStatus.Text, True)
            ReportViewer1.LocalReport.SetParameters(param)

            ReportViewer1.RefreshReport()

        End If
    End Sub

    ''' <summary>
    ''' Prints a stock table for active products only: status is fixed to "1" in the query,
    ''' pMinOuMax and pTipoProduto (default 4) pass through, and the last two query arguments are
    ''' literal zeros.
    ''' </summary>
    Private Sub impTabelaDeProdutos(pArquivoReport As String, pMinOuMax As String, Optional pTipoProduto As Integer = 4, Optional pVariacaoLinha As Integer = 0, Optional pVariacaoColuna As Integer = 0)
        Dim Adp As New MySqlDataAdapter
        Dim rel As New clnImpPrecos
        Dim Ds As DataSet
        Dim param As ReportParameter

        Ds = rel.PesquisarRPTEstoque("statusproduto", "=", "1", pMinOuMax, pTipoProduto, 0, 0)

        If Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", vbExclamation, Me.Text)
            Me.Close()
        Else
            ReportViewer1.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
            ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\" & pArquivoReport
            ReportViewer1.LocalReport.EnableExternalImages = True

            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(
                New ReportDataSource("dsPrecosProdutos", Ds.Tables(0)))

            ReportViewer1.DocumentMapCollapsed = True

            buscaDadosEmpresa(Me.Text, ReportViewer1)
            ' pStatus still comes from lblStatus even though the query above used the fixed status
            ' "1".
            param = New ReportParameter("pStatus", lblStatus.Text, True)
            ReportViewer1.LocalReport.SetParameters(param)

            ReportViewer1.RefreshReport()

        End If
    End Sub

    ''' <summary>
    ''' Stock table by grade: like the routine above, but the row and column variation values go to
    ''' PesquisarRPTEstoqueGrade and no product type is sent.
    ''' </summary>
    Private Sub impTabelaDeProdutosGrade(pArquivoReport As String, pMinOuMax As String, Optional pVariacaoLinha As Integer = 0, Optional pVariacaoColuna As Integer = 0)
        Dim Adp As New MySqlDataAdapter
        Dim rel As New clnImpPrecos
        Dim Ds As DataSet
        Dim param As ReportParameter

        ' Both variation values default to 0 when the caller omits them.
        Ds = rel.PesquisarRPTEstoqueGrade("statusproduto", "=", "1", pMinOuMax, pVariacaoLinha, pVariacaoColuna)

        If Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", vbExclamation, Me.Text)
            Me.Close()
        Else
            ReportViewer1.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
            ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\" & pArquivoReport
            ReportViewer1.LocalReport.EnableExternalImages = True

            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(
                New ReportDataSource("dsPrecosProdutos", Ds.Tables(0)))

            ReportViewer1.DocumentMapCollapsed = True

            buscaDadosEmpresa(Me.Text, ReportViewer1)
            param = New ReportParameter("pStatus", lblStatus.Text, True)
            ReportViewer1.LocalReport.SetParameters(param)

            ReportViewer1.RefreshReport()

        End If
    End Sub

    ''' <summary>
    ''' Stock table limited to products pending on service orders, still with status fixed to "1";
    ''' the query's final flag is always False here.
    ''' </summary>
    Private Sub impTabelaDeProdutosPendentesOS(pArquivoReport As String, pMinOuMax As String)
        Dim Adp As New MySqlDataAdapter
        Dim rel As New clnImpPrecos
        Dim Ds As DataSet
        Dim param As ReportParameter

        Ds = rel.PesquisarRPTEstoqueOS("statusproduto", "=", "1", pMinOuMax, False)

        If Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", vbExclamation, Me.Text)
            Me.Close()
        Else
            ReportViewer1.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
            ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\" & pArquivoReport
            ReportViewer1.LocalReport.EnableExternalImages = True

            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(
                New ReportDataSource("dsPrecosProdutos", Ds.Tables(0)))

            ReportViewer1.DocumentMapCollapsed = True

            buscaDadosEmpresa(Me.Text, ReportViewer1)
            param = New ReportParameter("pStatus", lblStatus.Text, True)
            ReportViewer1.LocalReport.SetParameters(param)

            ReportViewer1.RefreshReport()

        End If
    End Sub

    ''' <summary>
    ''' Lists products used on service orders between the two given dates; the query gets a False
    ''' flag and 0 as its last arguments.
    ''' </summary>
    Private Sub impTabelaDeProdutosUsadosOS(pArquivoReport As String, pDataInicial As String, pDataFinal As String)
        Dim Adp As New MySqlDataAdapter
        Dim rel As New clnImpPrecos
        Dim Ds As DataSet
        Dim param As ReportParameter

        Ds = rel.PesquisarRPTUsadoOS(pDataInicial, pDataFinal, False, 0)

        If Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", vbExclamation, Me.Text)
            Me.Close()
        Else
            ReportViewer1.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
            ' The layout path here is the fixed m_produtos-usados_os.rdlc file, not one built from
            ' the caller's file name.
            ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\m_produtos-usados_os.rdlc"
            ReportViewer1.LocalReport.EnableExternalImages = True

            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(
                New ReportDataSource("dsPrecosProdutos", Ds.Tables(0)))

            ReportViewer1.DocumentMapCollapsed = True

            buscaDadosEmpresa(Me.Text, ReportViewer1)
            ' All routines from the price tables onward share the "dsPrecosProdutos" dataset name,
            ' so their layouts must declare that same name.
            param = New ReportParameter("pStatus", lblStatus.Text, True)
            ReportViewer1.LocalReport.SetParameters(param)

            ReportViewer1.RefreshReport()

        End If
    End Sub
#End Region

End Class
