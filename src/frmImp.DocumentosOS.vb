' Builds the service-order documents shown in ReportViewer1 from local RDLC layouts under the
' Relatorios folder of the current working directory. The promissory note takes every value as
' report parameters read from frmImpPromissoria. The label, delivery receipt, warranty certificate
' and technical report bind a dataset queried by the order code in frmOrdemServico.txtCodigo. Each
' of these methods sets the processing mode, picks a layout path, clears and rebinds data sources
' and loads company data before output. The last three share one output sequence: print to the
' coupon printer, print directly, or refresh on screen, then optionally export a PDF and open it,
' closing the form as they go.
Imports MySql.Data.MySqlClient
Imports Microsoft.Reporting.WinForms
Imports Microsoft
Imports System.Data
Imports System.Security.Cryptography
Imports System.Xml.Serialization
Imports RawPrint
Partial Public Class frmImp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses no dataset; everything on the note reaches the layout as parameters, so the data
    ''' sources are only cleared.
    ''' </summary>
    Private Sub impPromissoria()
        ReportViewer1.ProcessingMode = ProcessingMode.Local
        ' The path is resolved against Environment.CurrentDirectory, so the layout is found only
        ' when the working directory holds the Relatorios folder.
        ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_promissoria_mod1.rdlc"
        ' Needed because pLocalQRCode hands the layout a path to an image file on disk rather than
        ' embedded image data.
        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.DocumentMapCollapsed = True
        buscaDadosEmpresaReport("Nota Promissória", ReportViewer1, "Nota Promissória", frmImpPromissoria.pictureBoxRPT)

        Dim lpExtenso = frmImpPromissoria.lblExtenso.Text
        Dim lpCidade = frmImpPromissoria.txtCidade.Text
        Dim lpEmitente = frmImpPromissoria.txtNome.Text
        Dim lpNumero = frmImpPromissoria.txtNumero.Text
        Dim lpCpf = frmImpPromissoria.mskCPF.Text
        Dim lpCNPJ = frmImpPromissoria.mskCNPJ.Text
        Dim lpTipoPessoa = frmImpPromissoria.lblnaturezajuridica.Text
        ' A nature code of "1" selects the CNPJ field; any other text, including empty, selects
        ' the CPF field, and MascaraCpfCnpj formats the chosen value with the same code.
        Dim lpCPFCNPJ As String = IIf(lpTipoPessoa = "1", lpCNPJ, lpCpf)
        lpCPFCNPJ = MascaraCpfCnpj(lpCPFCNPJ, lpTipoPessoa)
        Dim lpResponsavel = frmImpPromissoria.txtResponsavel.Text
        Dim lpValor = frmImpPromissoria.mskValor.Text
        Dim lpEmissao = frmImpPromissoria.dtpData.Text
        Dim lpVencimento = frmImpPromissoria.dtpVencimento.Text
        ' The picker text is converted back to a Date here, so it must parse under the current
        ' culture, while pVencimento keeps the text exactly as displayed.
        Dim lpVencimentoExtenso = FormatDateTime(frmImpPromissoria.dtpVencimento.Text, vbLongDate) 'aqui o formato é por extenso
        Dim lpEnderecoCliente As String = frmImpPromissoria.txtEndereco.Text

        ' Each parameter name must match one declared in m_promissoria_mod1.rdlc, since
        ' LocalReport.SetParameters rejects names the layout does not define.
        Dim lpWExtenso As New ReportParameter("pExtenso", lpExtenso, True)
        Dim lpWCidade As New ReportParameter("pCidade", lpCidade, True)
        ' The state comes from the shared vUf value, not from any field on frmImpPromissoria.
        Dim lpWUF As New ReportParameter("pUF", vUf, True)
        Dim lpWNumero As New ReportParameter("pNumero", lpNumero, True)
        Dim lpWVencimento As New ReportParameter("pVencimento", lpVencimento, True)
        Dim lpWVencimentoExtenso As New ReportParameter("pVencimentoExtenso", lpVencimentoExtenso, True)
        Dim lpWCpfCnpj As New ReportParameter("pCpfCnpj", lpCPFCNPJ, True)
        Dim lpWEmitente As New ReportParameter("pEmitente", lpEmitente, True)
        Dim lpWEnderecoCliente As New ReportParameter("pEnderecoCliente", lpEnderecoCliente, True)
        Dim lpWValor As New ReportParameter("pValor", lpValor, True)
        Dim lpWEmissao As New ReportParameter("pEmissao", lpEmissao, True)
        ' The QR image is written to disk under a name built from the trimmed issuer name after
        ' TirarAcento, with spaces turned to underscores, e.g. "Ana Maria" gives
        ' "qrcode_recibo_Ana_Maria.jpg"; notes for the same issuer reuse that file name.
        Dim lpCaminhoQRCodeEnvio = gravaImagemEmDisco(frmImpPromissoria.picImagem, "qrcode_recibo_" & Replace(TirarAcento(frmImpPromissoria.txtNome.Text.Trim), " ", "_") & ".jpg")
        Dim lpLocalQRCode As New ReportParameter("pLocalQRCode", lpCaminhoQRCodeEnvio, True)

        Me.ReportViewer1.LocalReport.SetParameters(lpWCpfCnpj)
        Me.ReportViewer1.LocalReport.SetParameters(lpWVencimento)
        Me.ReportViewer1.LocalReport.SetParameters(lpWVencimentoExtenso)
        Me.ReportViewer1.LocalReport.SetParameters(lpWNumero)
        Me.ReportViewer1.LocalReport.SetParameters(lpWExtenso)
        Me.ReportViewer1.LocalReport.SetParameters(lpWEmitente)
        Me.ReportViewer1.LocalReport.SetParameters(lpWCidade)
        Me.ReportViewer1.LocalReport.SetParameters(lpWValor)
        Me.ReportViewer1.LocalReport.SetParameters(lpWUF)
        Me.ReportViewer1.LocalReport.SetParameters(lpWEmissao)
        Me.ReportViewer1.LocalReport.SetParameters(lpLocalQRCode)
        Me.ReportViewer1.LocalReport.SetParameters(lpWEnderecoCliente)
        ' Rendering happens only here, after every parameter has been set.
        Me.ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>
    ''' Prints order labels; the dataset query also receives the quantity text from lblQtd.
    ''' </summary>
    Private Sub impEtiquetaOS()
        Dim mAdapter As New MySqlDataAdapter
        Dim objOS As New clnOs
        Dim dsOS = objOS.PesquisarRPTEtique("idos", "=", frmOrdemServico.txtCodigo.Text, "System.Integer", lblQtd.Text)

        ' An empty result shows a warning and closes the form before any layout is configured.
        If dsOS.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Me.Text)
            Me.Close()
            Exit Sub
        End If

        ReportViewer1.ProcessingMode = ProcessingMode.Local
        ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_etiq-mod0.rdlc"
        ReportViewer1.LocalReport.EnableExternalImages = True
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        ' The name "dsOSEtiqueta" must match the dataset name inside m_etiq-mod0.rdlc.
        Me.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsOSEtiqueta", dsOS.Tables(0)))
        ReportViewer1.DocumentMapCollapsed = True
        Me.ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>
    ''' vIdOsAtual is cleared first and set to the order code only on the non-coupon path, the same
    ''' path that registers the subreport handler.
    ''' </summary>
    Private Sub impComprovanteEntrega()
        Dim mAdapter As New MySqlDataAdapter
        Dim objOS As New clnOs
        vIdOsAtual = 0
        ReportViewer1.ProcessingMode = ProcessingMode.Local
        Dim dsOS As Data.DataSet
        ' Coupon layouts need chkCupom checked and a version other than "FREE"; VB's And does not
        ' short-circuit, so versaoComercial() is called either way.
        If frmOrdemServico.chkCupom.Checked And versaoComercial() <> "FREE" Then
            dsOS = objOS.PesquisarRPTLaudo("tbos.idos", "=", frmOrdemServico.txtCodigo.Text, "System.Integer")

            If dsOS.Tables(0).Rows.Count = 0 Then
                MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Me.Text)
                Me.Close()
                Exit Sub
            End If
            ' vCupom57mm selects mod2; otherwise the mod1 coupon layout is used.
            If vCupom57mm = True Then
                ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_ce-mod2.rdlc"
            Else
                ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_ce-mod1.rdlc"
            End If
        Else
            dsOS = objOS.PesquisarRPTLaudo("tbos.idos", "=", frmOrdemServico.txtCodigo.Text, "System.Integer")

            If dsOS.Tables(0).Rows.Count = 0 Then
                MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Me.Text)
                Me.Close()
                Exit Sub
            End If
            ' The IMEI/operator flags win over the odometer/plate flags: with vMostrarImei and
            ' vMostrarPlaca both true, the phone layout mod0cel is chosen.
            If vMostrarImei = True Or vMostrarOperadora = True Then
                ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_ce-mod0cel.rdlc"
            ElseIf vMostrarHodometro = True Or vMostrarPlaca = True Then
                ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_ce-mod0vei.rdlc"
            Else
                ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_ce-mod0.rdlc"
            End If
            vIdOsAtual = CInt(frmOrdemServico.txtCodigo.Text)
            ' Subreports in the full-page layouts get their data through
            ' LocalReport_SubreportProcessingReciboCE.
            AddHandler ReportViewer1.LocalReport.SubreportProcessing, AddressOf LocalReport_SubreportProcessingReciboCE
        End If
        ReportViewer1.LocalReport.EnableExternalImages = True
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsOS", dsOS.Tables(0)))
        ReportViewer1.DocumentMapCollapsed = True

        buscaDadosEmpresa("Comprovante de Entrega", ReportViewer1)
        ' A fresh viewer is used unless a PDF is requested, in which case report points at
        ' ReportViewer1 so the export sees the configured layout and data.
        Dim report = New ReportViewer
        If chkGerarPDF.Checked = True Then
            report = ReportViewer1
        End If
        ' Stays False only when the coupon printer path prints; any other outcome falls through to
        ' the direct-print or on-screen step below.
        Dim lpRodapeFixo = False
        If frmOrdemServico.chkCupom.Checked And versaoComercial() <> "FREE" Then
            Dim lpImpCupom As String = ""
            Try
                ' The coupon printer name is cached in My.Settings; when absent it is read from
                ' parameter row 1 with '@' turned into '\', e.g. "@@PC01@Cupom" becomes
                ' "\\PC01\Cupom", then saved so later calls skip the query. Any exception is
                ' swallowed and leaves the name empty.
                If My.Settings.impcupom <> "" Then
                    lpImpCupom = My.Settings.impcupom
                Else
                    Dim objparam As New clnParametros
                    objparam.Buscar("idparametro", 1)

                    If objparam.NumRegistros = 1 Then
                        If IsDBNull(objparam.impcupom) = False Then
                            lpImpCupom = Replace(objparam.impcupom, "@", "\")
                            My.Settings.impcupom = lpImpCupom
                            My.Settings.Save()
                        End If
                    End If

                End If
            Catch ex As Exception
            End Try

            ' Printing to the coupon printer needs both a printer name and chkDiretoImpressora;
            ' execution continues after the Using block, so the PDF step below still runs when
            ' chkGerarPDF is checked.
            If lpImpCupom <> "" And chkDiretoImpressora.Checked = True Then
                Using document = New PrintReportSample.ReportPrintDocument(Me.ReportViewer1.LocalReport, lpImpCupom)
                    document.Print()
                    Me.Close()
                End Using
            Else
                lpRodapeFixo = True
            End If
        Else
            lpRodapeFixo = True
        End If
        If lpRodapeFixo = True Then
            If chkDiretoImpressora.Checked = True Then
                ' Passes an empty printer name instead of the coupon printer; afterwards the form
                ' closes at once unless a PDF was also requested.
                Using document = New PrintReportSample.ReportPrintDocument(Me.ReportViewer1.LocalReport, "")
                    document.Print()
                End Using
                If chkGerarPDF.Checked = False Then
                    Me.Cursor = Cursors.Default
                    Me.Close()
                    Exit Sub
                End If
            Else
                ' Without direct printing the report is rendered in the viewer.
                Me.ReportViewer1.RefreshReport()
            End If
        End If


        ' The exported path is kept in vNomeArquivoPDFGerado and opened through the shell's file
        ' association unless chkNaoMostrar is checked; the form closes whether or not opening
        ' succeeded.
        If chkGerarPDF.Checked = True Then
            Dim lpArquivoGerado = retornaCaminhoArquivoPDF(report, 1)
            vNomeArquivoPDFGerado = lpArquivoGerado
            If lpArquivoGerado <> "" And chkNaoMostrar.Checked = False Then
                Try
                    Process.Start(lpArquivoGerado)
                Catch ex As Exception
                    MsgBox("Erro na visualização do arquivo. Certifique-se que você tenha um leitor de PDF padrão instalado em seu computador", MsgBoxStyle.Critical, "Visualizar em PDF")
                    Me.Close()
                End Try
            End If
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Follows the same layout choice and output sequence as the delivery receipt but queries first
    ''' and adds a warranty footer built from parameters and conditions.
    ''' </summary>
    Private Sub impCertificadoGarantia()
        Dim mAdapter As New MySqlDataAdapter
        Dim objOS As New clnOs
        Dim dsOS As Data.DataSet = objOS.PesquisarRPTLaudo("tbos.idos", "=", frmOrdemServico.txtCodigo.Text, "System.Integer")

        If dsOS.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Me.Text)
            Me.Close()
            Exit Sub
        End If

        ReportViewer1.ProcessingMode = ProcessingMode.Local
        If frmOrdemServico.chkCupom.Checked And versaoComercial() <> "FREE" Then
            If vCupom57mm = True Then
                ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_cg-mod2.rdlc"
            Else
                ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_cg-mod1.rdlc"
            End If
        Else
            If vMostrarImei = True Or vMostrarOperadora = True Then
                ' mod01 serves the IMEI/operator fields and mod02 the odometer/plate fields; the
                ' IMEI/operator check is tested first.
                ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_cg-mod01.rdlc"
            ElseIf vMostrarHodometro = True Or vMostrarPlaca = True Then
                ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_cg-mod02.rdlc"
            Else
                ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_cg-mod0.rdlc"
            End If

        End If

        ReportViewer1.LocalReport.EnableExternalImages = True
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsOS", dsOS.Tables(0)))
        ReportViewer1.DocumentMapCollapsed = True

        buscaDadosEmpresa("Certificado de Garantia", ReportViewer1)

        'Incluindo mensagens de rodapé
        Dim objParam As New clnParametros
        ' The footer text comes from msggarantia in parameter row 1, with #OS#, #Prazo# and
        ' #Empresa# replaced, e.g. "OS #OS#, #Prazo# dias" with order 125 and 90 days becomes "OS
        ' 125, 90 dias".
        objParam.Buscar("idparametro", 1)
        Dim lpImpCupom As String = ""
        ' Unlike the other methods, lpImpCupom starts with the raw parameter value without the '@'
        ' to '\' replacement; the coupon branch below overwrites it only when the settings or the
        ' lookup provide a value.
        If IsDBNull(objParam.impcupom) = False Then lpImpCupom = objParam.impcupom
        Dim lpMensagem As String = objParam.msggarantia
        lpMensagem = Replace(lpMensagem, "#OS#", frmOrdemServico.txtCodigo.Text)
        Dim lpPrazoGarantiaDias As Integer = objParam.garantiaservicosdias
        ' The default warranty period from the parameters is replaced by the order's own
        ' garantiaemdias when the first result row has one.
        If IsDBNull(dsOS.Tables(0).Rows(0).Item("garantiaemdias")) = False Then lpPrazoGarantiaDias = dsOS.Tables(0).Rows(0).Item("garantiaemdias")
        lpMensagem = Replace(lpMensagem, "#Prazo#", lpPrazoGarantiaDias.ToString)
        lpMensagem = Replace(lpMensagem, "#Empresa#", vNomeRazao)

        Dim objCond As New clnCondicionantes
        ' Each condition's description is appended on a new line, separated by commas and ended
        ' with a period, e.g. rows "queda" and "oxidação" give "queda, oxidação."
        Dim dsCond As Data.DataSet = objCond.Pesquisar("idparametro", "=", 1, "System.Integer")
        If dsCond.Tables(0).Rows.Count > 0 Then
            lpMensagem &= vbCr & " A garantia será cancelada caso o bem apresente alguma das características a seguir: "
            For i = 0 To dsCond.Tables(0).Rows.Count - 1
                lpMensagem &= dsCond.Tables(0).Rows.Item(i).Item("descricao") & IIf(i < dsCond.Tables(0).Rows.Count - 1, ", ", ".")
            Next
        End If

        Dim msgRodape As ReportParameter
        msgRodape = New ReportParameter("pMsgRodape", lpMensagem, True)
        ' pMsgRodape must be set before any print, refresh or export so the footer appears in
        ' every output.
        Me.ReportViewer1.LocalReport.SetParameters(msgRodape)


        Dim report = New ReportViewer
        If chkGerarPDF.Checked = True Then
            report = ReportViewer1
        End If
        Dim lpRodapeFixo = False
        If frmOrdemServico.chkCupom.Checked And versaoComercial() <> "FREE" Then
            Try

                If My.Settings.impcupom <> "" Then
                    lpImpCupom = My.Settings.impcupom
                Else
                    Dim objParamCupom As New clnParametros
                    objParamCupom.Buscar("idparametro", 1)

                    If objParamCupom.NumRegistros = 1 Then
                        If IsDBNull(objParamCupom.impcupom) = False Then
                            lpImpCupom = Replace(objParamCupom.impcupom, "@", "\")
                            My.Settings.impcupom = lpImpCupom
                            My.Settings.Save()
                        End If
                    End If

                End If
            Catch ex As Exception
            End Try

            If lpImpCupom <> "" And chkDiretoImpressora.Checked = True Then
                Using document = New PrintReportSample.ReportPrintDocument(Me.ReportViewer1.LocalReport, lpImpCupom)
                    document.Print()
                    Me.Close()
                End Using
            Else
                lpRodapeFixo = True
            End If
        Else
            lpRodapeFixo = True
            ' On the non-coupon path the viewer is refreshed here and, when not printing directly,
            ' again in the step below.
            Me.ReportViewer1.RefreshReport()
        End If

        If lpRodapeFixo = True Then
            If chkDiretoImpressora.Checked = True Then
                Using document = New PrintReportSample.ReportPrintDocument(Me.ReportViewer1.LocalReport, "")
                    document.Print()
                End Using
                If chkGerarPDF.Checked = False Then
                    Me.Cursor = Cursors.Default
                    Me.Close()
                    Exit Sub
                End If
            Else
                Me.ReportViewer1.RefreshReport()
            End If
        End If
        ' Same PDF export and viewing step as the delivery receipt, using report, which points at
        ' ReportViewer1 only when a PDF was requested.
        If chkGerarPDF.Checked = True Then
            Dim lpArquivoGerado = retornaCaminhoArquivoPDF(report, 1)
            vNomeArquivoPDFGerado = lpArquivoGerado
            If lpArquivoGerado <> "" And chkNaoMostrar.Checked = False Then
                Try
                    Process.Start(lpArquivoGerado)
                Catch ex As Exception
                    MsgBox("Erro na visualização do arquivo. Certifique-se que você tenha um leitor de PDF padrão instalado em seu computador", MsgBoxStyle.Critical, "Visualizar em PDF")
                    Me.Close()
                End Try
            End If
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Offers only one full-page layout, mod0, with no IMEI or vehicle variants, and applies page
    ''' setup after binding the data, before any print or export.
    ''' </summary>
    Private Sub impLaudoTecnico()
        Dim mAdapter As New MySqlDataAdapter
        Dim objOS As New clnOs
        Dim dsOS As Data.DataSet = objOS.PesquisarRPTLaudo("tbos.idos", "=", frmOrdemServico.txtCodigo.Text, "System.Integer")

        If dsOS.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Me.Text)
            Me.Close()
            Exit Sub
        End If

        ReportViewer1.ProcessingMode = ProcessingMode.Local
        If frmOrdemServico.chkCupom.Checked And versaoComercial() <> "FREE" Then
            If vCupom57mm = True Then
                ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_laudo-mod2.rdlc"
            Else
                ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_laudo-mod1.rdlc"
            End If
        Else
            ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory + "\Relatorios\m_laudo-mod0.rdlc"
        End If
        ReportViewer1.LocalReport.EnableExternalImages = True
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsOS", dsOS.Tables(0)))
        ReportViewer1.DocumentMapCollapsed = True

        buscaDadosEmpresa("Laudo Técnico", ReportViewer1)
        ' configuraPaginaRpt receives ReportViewer1 after the data source and company data are in
        ' place, so the page setup is part of every output below.
        configuraPaginaRpt(False, 1, 1, 1, 1, ReportViewer1)
        Dim report = New ReportViewer
        If chkGerarPDF.Checked = True Then
            report = ReportViewer1
        End If
        Dim lpRodapeFixo = False
        If frmOrdemServico.chkCupom.Checked And versaoComercial() <> "FREE" Then
            Dim lpImpCupom As String = ""
            Try
                If My.Settings.impcupom <> "" Then
                    lpImpCupom = My.Settings.impcupom
                Else
                    Dim objparam As New clnParametros
                    objparam.Buscar("idparametro", 1)

                    If objparam.NumRegistros = 1 Then
                        If IsDBNull(objparam.impcupom) = False Then
                            lpImpCupom = Replace(objparam.impcupom, "@", "\")
                            My.Settings.impcupom = lpImpCupom
                            My.Settings.Save()
                        End If
                    End If

                End If
            Catch ex As Exception
            End Try

            ' As in the other documents, a coupon print closes the form inside the Using block but
            ' still reaches the PDF step when chkGerarPDF is checked.
            If lpImpCupom <> "" And chkDiretoImpressora.Checked = True Then
                Using document = New PrintReportSample.ReportPrintDocument(Me.ReportViewer1.LocalReport, lpImpCupom)
                    document.Print()
                    Me.Close()
                End Using
            Else
                lpRodapeFixo = True
            End If
        Else
            lpRodapeFixo = True
        End If
        If lpRodapeFixo = True Then
            If chkDiretoImpressora.Checked = True Then
                Using document = New PrintReportSample.ReportPrintDocument(Me.ReportViewer1.LocalReport, "")
                    document.Print()
                End Using
                If chkGerarPDF.Checked = False Then
                    Me.Cursor = Cursors.Default
                    Me.Close()
                    Exit Sub
                End If
            Else
                Me.ReportViewer1.RefreshReport()
            End If
        End If


        ' The exported file path is stored in vNomeArquivoPDFGerado before the optional shell
        ' open; the form is closed afterwards in every case.
        If chkGerarPDF.Checked = True Then
            Dim lpArquivoGerado = retornaCaminhoArquivoPDF(report, 1)
            vNomeArquivoPDFGerado = lpArquivoGerado
            If lpArquivoGerado <> "" And chkNaoMostrar.Checked = False Then
                Try
                    Process.Start(lpArquivoGerado)
                Catch ex As Exception
                    MsgBox("Erro na visualização do arquivo. Certifique-se que você tenha um leitor de PDF padrão instalado em seu computador", MsgBoxStyle.Critical, "Visualizar em PDF")
                    Me.Close()
                End Try
            End If
            Me.Close()
        End If
    End Sub

End Class
