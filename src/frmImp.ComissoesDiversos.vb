' Builds printable reports in frmImp's ReportViewer1 from MySQL-backed query classes. Each method
' asks a data-access object for a DataSet, and if its first table has no rows it warns, closes the
' form and stops. Otherwise it points the viewer at an .rdlc file under Relatorios in the current
' working directory and binds that table under a fixed data source name. Most methods then pass
' the window title and viewer to buscaDadosEmpresa, set report parameters and refresh. Filters
' come from this form's labels, date pickers and checkboxes, and for commissions and lots also
' from controls on frmComissoes and frmImpLotes, read through their default instances.
Imports Microsoft.Reporting.WinForms
Imports MySql.Data.MySqlClient


Partial Public Class frmImp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' flagVerTodos becomes True only when the owner is frmComissoes and its rbRecibo is checked.
    ''' The period uses the short-date text of the two date pickers, and lblCod1 and lblCod2 pass
    ''' through as the other filters.
    ''' </summary>
    Private Sub impComissoes()
        Dim mAux As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim oComissoes As New clnComissoes
        Dim dsImpComissoes As DataSet
        Dim flagVerTodos As Boolean = False

        'INICIO
        If Me.Owner.Name = "frmComissoes" Then
            If frmComissoes.rbRecibo.Checked Then
                flagVerTodos = True
            End If

        End If

        ' IIf evaluates both branches and returns Object, which is converted to Integer here. The
        ' result is 0 when rbDataDocumento is checked and 1 otherwise, and frmComissoes is read
        ' even when another form owns this one.
        Dim vDataDoc As Integer = IIf(frmComissoes.rbDataDocumento.Checked = True, 0, 1)
        dsImpComissoes = oComissoes.PesquisarRDLC(FormatDateTime(dpDataInicial.Value, DateFormat.ShortDate), FormatDateTime(dpDataFinal.Value, DateFormat.ShortDate), Me.lblCod1.Text, Me.lblCod2.Text, flagVerTodos, vDataDoc)

        ' On an empty result the viewer is never configured, and Exit Sub keeps the code below
        ' from running against the closing form.
        If dsImpComissoes.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.Close()
            Exit Sub
        End If

        With Me.ReportViewer1
            .ProcessingMode = ProcessingMode.Local
            ' A title of exactly "Acerto de Comissões" selects the receipt layout. The same test
            ' further down adds pExtenso and pValorPago, so only that layout receives those two
            ' parameters.
            If Me.Text = "Acerto de Comissões" Then
                .LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_comissoes-recibo.rdlc"
            Else
                .LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_comissoes.rdlc"
            End If
            .LocalReport.EnableExternalImages = True

            ' Clearing first means a reprint replaces the earlier binding instead of adding a
            ' second one. The name "dsComissoes" must match the dataset name inside the .rdlc.
            Me.ReportViewer1.LocalReport.DataSources.Clear()
            Me.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("dsComissoes", dsImpComissoes.Tables(0)))

            'FORMATACAO DO RELATORIO
            Me.ReportViewer1.DocumentMapCollapsed = True

            'CABECALHO E RODAPE DO RELATORIO
            buscaDadosEmpresa(Me.Text, Me.ReportViewer1)

            ' The totals are taken as the already formatted label text on frmComissoes, not
            ' recomputed. The report shows whatever those labels displayed at the moment of
            ' printing.
            Dim pValesPeriodo As String = frmComissoes.lbltotalvales.Text
            Dim pSaldosVales As String = frmComissoes.lblsaldovales.Text
            Dim pCompensados As String = frmComissoes.lblvalorcompensad.Text
            Dim pSaldoComissoes As String = frmComissoes.lblsaldocomissoes.Text
            Dim pSaldoProfissional As String = frmComissoes.lblsaldoprofissional.Text

            ' The True argument marks each parameter as visible, and every name must exist in the
            ' chosen layout or SetParameters fails.
            Dim reportParameter3 As New ReportParameter("pValesPeriodo", pValesPeriodo, True)
            Dim reportParameter4 As New ReportParameter("pSaldosVales", pSaldosVales, True)
            Dim reportParameter5 As New ReportParameter("pCompensados", pCompensados, True)
            Dim reportParameter6 As New ReportParameter("pSaldoComissoes", pSaldoComissoes, True)
            Dim reportParameter7 As New ReportParameter("pSaldoProfissional", pSaldoProfissional, True)

            Me.ReportViewer1.LocalReport.SetParameters(reportParameter3)
            Me.ReportViewer1.LocalReport.SetParameters(reportParameter4)
            Me.ReportViewer1.LocalReport.SetParameters(reportParameter5)
            Me.ReportViewer1.LocalReport.SetParameters(reportParameter6)
            Me.ReportViewer1.LocalReport.SetParameters(reportParameter7)

            If Me.Text = "Acerto de Comissões" Then
                ' The text of lblQtd goes to pExtenso and the text of lblQtd2 goes to pValorPago.
                ' Both are set before RefreshReport, so the render includes them.
                Dim pValorEmPorExtenso As String = Me.lblQtd.Text
                Dim pValorEmPorExtensoRP As New ReportParameter("pExtenso", pValorEmPorExtenso, True)
                Me.ReportViewer1.LocalReport.SetParameters(pValorEmPorExtensoRP)

                Dim pValorPago As String = Me.lblQtd2.Text
                Dim pValorPagoRP As New ReportParameter("pValorPago", pValorPago, True)
                Me.ReportViewer1.LocalReport.SetParameters(pValorPagoRP)

            End If

            .RefreshReport()
        End With

    End Sub

    ''' <summary>
    ''' The voucher is looked up by idvale equal to lblCod1, with the value typed as System.Integer
    ''' for the query.
    ''' </summary>
    Private Sub impVales()
        Dim mAux As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim oVales As New clnVales
        Dim dsImpVales As DataSet

        dsImpVales = oVales.PesquisarVale("idvale", "=", lblCod1.Text, "System.Integer")

        If dsImpVales.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.Close()
            Exit Sub
        End If

        With Me.ReportViewer1
            .ProcessingMode = ProcessingMode.Local
            .LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_vale.rdlc"
            .LocalReport.EnableExternalImages = True

            Me.ReportViewer1.LocalReport.DataSources.Clear()
            Me.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("dsVales", dsImpVales.Tables(0)))

            'FORMATACAO DO RELATORIO
            Me.ReportViewer1.DocumentMapCollapsed = True

            'CABECALHO E RODAPE DO RELATORIO
            buscaDadosEmpresa(Me.Text, Me.ReportViewer1)

            ' The QR image held in PictureBox2 is written to disk under a name built from the
            ' voucher id, for example "qrcode_vale_15.jpg" for id 15. The returned path feeds
            ' pLocalQrCode, and EnableExternalImages set above lets the report load that file.
            Dim qrCode As String = gravaImagemEmDisco(Me.PictureBox2, "qrcode_vale_" + lblCod1.Text + ".jpg")
            Dim pNumeroVale As String = lblCod2.Text
            Dim qrCodeRP As New ReportParameter("pLocalQrCode", qrCode, True)
            ' pExtenso receives the text of lblCod2, while pCidade and pUF take the values already
            ' held in vCidade and vUf.
            Dim pValorEmPorExtensoRP As New ReportParameter("pExtenso", pNumeroVale, True)
            Dim pCidadeRP As New ReportParameter("pCidade", vCidade, True)
            Dim pUFRP As New ReportParameter("pUF", vUf, True)

            Me.ReportViewer1.LocalReport.SetParameters(qrCodeRP)
            Me.ReportViewer1.LocalReport.SetParameters(pValorEmPorExtensoRP)
            Me.ReportViewer1.LocalReport.SetParameters(pCidadeRP)
            Me.ReportViewer1.LocalReport.SetParameters(pUFRP)

            .RefreshReport()

        End With
    End Sub

    ''' <summary>
    ''' The first three filters are passed as empty strings, so only the period given by the caller
    ''' narrows the call listing.
    ''' </summary>
    Private Sub impChamados(pDataInicial As String, pDataFinal As String)
        Dim mAux As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim oImpChamado As New clnImpChamado
        Dim dsImpChamados As DataSet

        dsImpChamados = oImpChamado.PesquisarRPTChamadosPeriodo("", "", "", pDataInicial, pDataFinal)

        If dsImpChamados.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.Close()
            Exit Sub
        End If

        With Me.ReportViewer1
            .ProcessingMode = ProcessingMode.Local
            .LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_chamados.rdlc"
            .LocalReport.EnableExternalImages = True

            Me.ReportViewer1.LocalReport.DataSources.Clear()
            Me.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("dsChamados", dsImpChamados.Tables(0)))

            'FORMATACAO DO RELATORIO
            Me.ReportViewer1.DocumentMapCollapsed = True

            'CABECALHO E RODAPE DO RELATORIO
            buscaDadosEmpresa(Me.Text, Me.ReportViewer1)

            ' Mid keeps the first ten characters, so "dd/mm/yyyy hh:mm:ss" prints as "dd/mm/yyyy".
            ' Shorter strings print unchanged.
            Dim reportParameter As New ReportParameter("pDataInicial", Mid(pDataInicial, 1, 10), True)
            Dim reportParameter2 As New ReportParameter("pDataFinal", Mid(pDataFinal, 1, 10), True)

            Me.ReportViewer1.LocalReport.SetParameters(reportParameter)
            Me.ReportViewer1.LocalReport.SetParameters(reportParameter2)

            .RefreshReport()
        End With
    End Sub

    ''' <summary>
    ''' pData and pData2 must be date strings that CDate can parse under the current culture,
    ''' otherwise InvalidCastException is raised after the query has already run.
    ''' </summary>
    Private Sub impAgenda(pData As String, pData2 As String)
        Dim mAux As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim oImpAgenda As New clnAgenda
        Dim dsImpAgenda As DataSet

        dsImpAgenda = oImpAgenda.PesquisarAgendaRPT(pData, pData2)

        If dsImpAgenda.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.Close()
            Exit Sub
        End If

        With Me.ReportViewer1
            .ProcessingMode = ProcessingMode.Local
            .LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_agenda.rdlc"
            .LocalReport.EnableExternalImages = True

            Me.ReportViewer1.LocalReport.DataSources.Clear()
            Me.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("dsAgenda", dsImpAgenda.Tables(0)))

            'FORMATACAO DO RELATORIO
            Me.ReportViewer1.DocumentMapCollapsed = True

            'CABECALHO E RODAPE DO RELATORIO
            buscaDadosEmpresa(Me.Text, Me.ReportViewer1)
            Dim pDataFormatada As String = CDate(pData).ToShortDateString

            ' A single day prints one date. A range prints "first a second", both in short-date
            ' form.
            If CDate(pData) <> CDate(pData2) Then
                pDataFormatada = CDate(pData).ToShortDateString + " a " + CDate(pData2).ToShortDateString
            End If
            Dim reportParameter As New ReportParameter("pData", pDataFormatada, True)

            Me.ReportViewer1.LocalReport.SetParameters(reportParameter)

            .RefreshReport()
        End With
    End Sub



    Private Sub impCotacao(pIdPedido As String)
        Dim mAux As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim oCotacao As New clnImpCotacao
        Dim dsCotacao As DataSet

        ' A pIdPedido value together with both date pickers, converted by FormatoDataSql, selects
        ' the orders or quotations.
        dsCotacao = oCotacao.PesquisarRPTPedido(pIdPedido, FormatoDataSql(dpDataInicial.Value), FormatoDataSql(dpDataFinal.Value))


        If dsCotacao.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.Close()
            Exit Sub
        End If

        Dim relPath As String = "\Relatorios\m_pedido_cotacao.rdlc"

        ' The picker text "01/01/1900" marks that no period was chosen. With a real period and
        ' pIdPedido "0", the list layout is used and the title is rewritten before
        ' buscaDadosEmpresa receives it.
        If dpDataInicial.Text <> "01/01/1900" And pIdPedido = "0" Then
            relPath = "\Relatorios\m_pedidos.rdlc"
            Me.Text = "Relação de Pedidos/Cotações por período - " + dpDataInicial.Value.ToShortDateString + " a " + dpDataFinal.Value.ToShortDateString
        End If

        With Me.ReportViewer1
            .ProcessingMode = ProcessingMode.Local
            .LocalReport.ReportPath = Environment.CurrentDirectory + relPath
            .LocalReport.EnableExternalImages = True

            Me.ReportViewer1.LocalReport.DataSources.Clear()
            Me.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("dsPedidos", dsCotacao.Tables(0)))

            'FORMATACAO DO RELATORIO
            Me.ReportViewer1.DocumentMapCollapsed = True

            'CABECALHO E RODAPE DO RELATORIO
            buscaDadosEmpresa(Me.Text, Me.ReportViewer1)

            ' REPPDF starts as a new, unconfigured viewer and is swapped for ReportViewer1 only
            ' when chkGerarPDF is checked. It is used only inside that same condition, so the PDF
            ' is always produced from the configured viewer.
            Dim REPPDF As ReportViewer = New ReportViewer
            If chkGerarPDF.Checked Then
                REPPDF = ReportViewer1
            End If

            If chkGerarPDF.Checked Then
                ' The returned path is kept in vNomeArquivoPDFGerado. An empty string means there
                ' is no file to open.
                Dim NomeArquivoPDF As String = retornaCaminhoArquivoPDF(REPPDF, 1)

                vNomeArquivoPDFGerado = NomeArquivoPDF

                If NomeArquivoPDF <> "" And chkNaoMostrar.Checked = False Then
                    Try
                        ' Process.Start opens the PDF with the application associated with that
                        ' file type, and any exception there is reported as a missing PDF reader.
                        Process.Start(NomeArquivoPDF)
                    Catch ex As Exception
                        MsgBox("Erro na visualização do arquivo. Certifique-se que você tenha um leitor de PDF padrão instalado em seu computador", MsgBoxStyle.Critical, "Visualizar em PDF")
                        Me.Close()
                    End Try
                End If
                ' In PDF mode the form closes whether or not the file was opened, and the viewer
                ' is never refreshed on screen.
                Me.Close()
            Else
                .RefreshReport()
            End If
        End With
    End Sub

    Private Sub impContratoItens(pIdContrato As String)
        Dim mAux As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim oContratosItens As New clnClientecontratoitens
        Dim dsContratosItens As DataSet

        ' The filter is a.idclientecontrato equal to pIdContrato, and the fourth argument is left
        ' empty.
        dsContratosItens = oContratosItens.PesquisarRpt("a.idclientecontrato", "=", pIdContrato, "")


        If dsContratosItens.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.Close()
            Exit Sub
        End If

        With Me.ReportViewer1
            .ProcessingMode = ProcessingMode.Local
            .LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_contratositens.rdlc"
            .LocalReport.EnableExternalImages = True

            Me.ReportViewer1.LocalReport.DataSources.Clear()
            Me.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("dsContratos", dsContratosItens.Tables(0)))

            'FORMATACAO DO RELATORIO
            Me.ReportViewer1.DocumentMapCollapsed = True

            'CABECALHO E RODAPE DO RELATORIO
            buscaDadosEmpresa(Me.Text, Me.ReportViewer1)

            .RefreshReport()
        End With
    End Sub

    ''' <summary>
    ''' The owner's name decides the data source. frmAlertas lists lots through
    ''' PesquisarGridVencidosPrazo(True), and frmImpLotes uses its date range, its active and
    ''' only-expired checkboxes, and a date column chosen by rbDataAquisicao. Any other owner prints
    ''' the single lot pIdLote. Every path uses the same layout.
    ''' </summary>
    Private Sub impLotes(pIdLote As String)
        Dim mAux As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim oLotes As New clnLotes
        Dim dsLotes As DataSet

        ' Like the commission report, this needs a non-Nothing Owner before Name can be read.
        If Me.Owner.Name = "frmAlertas" Then
            dsLotes = oLotes.PesquisarGridVencidosPrazo(True)
        ElseIf Me.Owner.Name = "frmImpLotes" Then
            Dim vCampoData As String = "a.datavalidade"
            If frmImpLotes.rbDataAquisicao.Checked Then
                vCampoData = "dataaquisicao"
            End If
            dsLotes = oLotes.PesquisarRDP2(frmImpLotes.dtInicial.Text, frmImpLotes.dtFinal.Text, frmImpLotes.chkAtivo.Checked, frmImpLotes.chkSoVencidos.Checked, vCampoData)
        Else
            dsLotes = oLotes.PesquisarRDP("a.idlote", "=", pIdLote)
        End If

        If dsLotes.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.Close()
            Exit Sub
        End If

        With Me.ReportViewer1
            .ProcessingMode = ProcessingMode.Local
            .LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_lotes_01.rdlc"
            .LocalReport.EnableExternalImages = True

            Me.ReportViewer1.LocalReport.DataSources.Clear()
            Me.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("dsLotes", dsLotes.Tables(0)))

            'FORMATACAO DO RELATORIO
            Me.ReportViewer1.DocumentMapCollapsed = True

            'CABECALHO E RODAPE DO RELATORIO
            buscaDadosEmpresa(Me.Text, Me.ReportViewer1)

            .RefreshReport()
        End With
    End Sub

    ''' <summary>
    ''' Price labels are queried with lblCod1, lblCod2 and the fixed "1". Unlike the other reports,
    ''' this one sets no parameters and does not call buscaDadosEmpresa.
    ''' </summary>
    Private Sub impEtiquetaProdutosPreco()
        Dim mAux As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim odb As New clnImpEtiquetaProduto

        Dim dsBarras As DataSet

        dsBarras = odb.pesquisarBarrasPreco(Me.lblCod1.Text, Me.lblCod2.Text, "1")


        If dsBarras.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.Close()
            Exit Sub
        End If


        With Me.ReportViewer1
            .ProcessingMode = ProcessingMode.Local
            .LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_etiqueta_preco1.rdlc"
            .LocalReport.EnableExternalImages = True

            Me.ReportViewer1.LocalReport.DataSources.Clear()
            Me.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("dsImpEtiquetaProdutos", dsBarras.Tables(0)))

            'FORMATACAO DO RELATORIO
            Me.ReportViewer1.DocumentMapCollapsed = True

            .RefreshReport()
        End With
    End Sub

End Class
