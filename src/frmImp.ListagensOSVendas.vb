' Each method of this part of the form builds one local RDLC report in ReportViewer1 for a date
' range and, in some cases, extra filters. Every method follows the same path: it asks a data
' class for a DataSet, closes the form with a warning when the first table has no rows, points the
' viewer at a .rdlc file under Relatorios in the process working directory, binds table 0 under a
' fixed dataset name, lets buscaDadosEmpresa work on the viewer, sets report parameters and
' finally refreshes. The methods share ReportViewer1 and the form caption, which serves as message
' title and report title. Some also read controls on the default instances of frmConsultaServicos
' and frmImpServ, so those forms must still hold the user's choices when the report is built.
Imports MySql.Data.MySqlClient
Imports Microsoft.Reporting.WinForms

Partial Public Class frmImp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the detailed order report for a date range. pCampoData goes to the query and also
    ''' picks the title suffix.
    ''' </summary>
    Private Sub impOSAnalitico(ByVal pArquivoReport As String, pDataInicial As String, pDataFinal As String, Optional ByVal pCampoData As Integer = 0)

        Dim comm As New MySqlDataAdapter
        Dim dcProdutos As clnImpPrecos = New clnImpPrecos
        Dim ds As DataSet = dcProdutos.PesquisarRPTUsadoOS(pDataInicial, pDataFinal, True, pCampoData)

        ' Only table 0 is checked and bound. Me.Close does not end this method, so Exit Sub is
        ' what stops the viewer from being set up on a form that is already closing.
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Text)
            Me.Close()
            Exit Sub
        End If

        ' Only 0 gives "abertura"; any other value, such as 1 or 2, gives "entrega". With caption
        ' "Ordens" and pCampoData = 1 the title becomes "Ordens por data de entrega".
        Dim mPorData As String = IIf(pCampoData = 0, " por data de abertura", " por data de entrega")

        ReportViewer1.ProcessingMode = ProcessingMode.Local
        ' Environment.CurrentDirectory is the working directory of the process, not necessarily
        ' the executable's folder, so the Relatorios folder must be found relative to wherever the
        ' program was started.
        ReportViewer1.LocalReport.ReportPath = (Environment.CurrentDirectory + "\Relatorios\m_os_analitico.rdlc")
        ' Lets the report load images that it references from outside the .rdlc file.
        ReportViewer1.LocalReport.EnableExternalImages = True

        ' Clearing first drops any binding left by an earlier report on this viewer. The name
        ' "dsPrecosProdutos" must match the dataset name declared inside m_os_analitico.rdlc, or
        ' the report cannot bind the table.
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsPrecosProdutos", ds.Tables(0)))

        ReportViewer1.DocumentMapCollapsed = True

        ' This runs after ReportPath is set, so anything it applies to the viewer targets the
        ' report that was just chosen.
        buscaDadosEmpresa(Text, ReportViewer1)

        'Define Parametros do Relatorio
        Dim pStatus As New ReportParameter("pStatus", lblStatus.Text, True)
        ' The third ReportParameter argument marks the parameter as visible. Its value is whatever
        ' lblStatus on this form shows at the time of the call. SetParameters fails if the report
        ' does not declare a parameter with this name.
        ReportViewer1.LocalReport.SetParameters(pStatus)

        Dim pTitulo As New ReportParameter("pTitulo", Text & mPorData, True)
        ReportViewer1.LocalReport.SetParameters(pTitulo)

        ' Rendering uses the path, data source and parameters set above, so this call must come
        ' last.
        ReportViewer1.RefreshReport()

    End Sub

    ''' <summary>
    ''' Takes four field, operator and value triples plus a date range and pPorEntrada, and passes
    ''' all of them unchanged to PesquisarRPTOS. The status heading is assembled from
    ''' frmConsultaServicos rather than from the arguments.
    ''' </summary>
    Private Sub impEntradaListagemOS(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String,
                ByVal Campo2 As String, ByVal Parametro2 As String, ByVal Valor2 As String,
                ByVal Campo3 As String, ByVal Parametro3 As String, ByVal Valor3 As String,
                ByVal Campo4 As String, ByVal Parametro4 As String, ByVal Valor4 As String,
                ByVal pDataInicial As String, pDataFinal As String, ByVal pPorEntrada As Boolean)

        Dim comm As New MySqlDataAdapter
        Dim dcOs As clnOs = New clnOs
        Dim ds As DataSet

        ' The status text comes from the other form's combo box, not from a parameter. If that
        ' combo is empty and the checkbox is ticked, the text becomes " Não Entregues" with a
        ' leading space.
        Dim mStatus As String = frmConsultaServicos.cboStatus.Text
        If frmConsultaServicos.chkNaoEntregues.Checked Then
            mStatus &= " Não Entregues"
        End If

        If frmConsultaServicos.cboStatus.Text <> "" Then
        End If

        ' The trailing comments give the column that each triple is expected to target.
        ds = dcOs.PesquisarRPTOS(Campo, Parametro, Valor,  'tbos.idsituacao
                                    Campo2, Parametro2, Valor2, 'tbos.reincidencia, ja considera o codtipoos aqui
                                    Campo3, Parametro3, Valor3, 'tbexecucao
                                    Campo4, Parametro4, Valor4, pDataInicial, pDataFinal, pPorEntrada) 'tbexecucao.vistecnico

        ' An empty result closes the form before any report setup is done, the same as in the
        ' other methods.
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Text)
            Me.Close()
            Exit Sub
        End If

        ReportViewer1.ProcessingMode = ProcessingMode.Local
        ReportViewer1.LocalReport.ReportPath = (Environment.CurrentDirectory + "\Relatorios\m_os-listagem.rdlc")
        ReportViewer1.LocalReport.EnableExternalImages = True

        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsOsEntrada", ds.Tables(0)))

        ReportViewer1.DocumentMapCollapsed = True

        buscaDadosEmpresa(Text, ReportViewer1)

        ' The search text is appended after the status. For status "X" with the checkbox ticked
        ' and search "abc", the result is "X Não Entregues - Argumento:  abc", with two spaces
        ' before the argument.
        If frmConsultaServicos.txtPesquisa.Text <> "" Then
            mStatus &= " - Argumento:  " & frmConsultaServicos.txtPesquisa.Text
        End If

        ' Unlike the sales and chart reports, the dates are passed whole here, not cut to 10
        ' characters.
        Dim pDtInicial As ReportParameter = New ReportParameter("pDataInicial", pDataInicial, True)
        Dim pDtFinal As ReportParameter = New ReportParameter("pDataFinal", pDataFinal, True)
        Dim pStatusEscolhido As ReportParameter = New ReportParameter("pStatusEscolhido", mStatus, True)
        ' vMostrarImei and vMostrarPlaca are read from outside this method and passed through as
        ' they are. The .rdlc must declare both parameters, or SetParameters throws.
        Dim pMostrarIMEI As ReportParameter = New ReportParameter("pMostrarIMEI", vMostrarImei, True)
        Dim pMostrarPlaca As ReportParameter = New ReportParameter("pMostrarPlaca", vMostrarPlaca, True)

        ReportViewer1.LocalReport.SetParameters(pDtInicial)
        ReportViewer1.LocalReport.SetParameters(pDtFinal)
        ReportViewer1.LocalReport.SetParameters(pStatusEscolhido)
        ReportViewer1.LocalReport.SetParameters(pMostrarIMEI)
        ReportViewer1.LocalReport.SetParameters(pMostrarPlaca)

        ReportViewer1.RefreshReport()

    End Sub

    ''' <summary>
    ''' The three leading filter arguments are passed empty, so the date range is the only input
    ''' that changes between calls. The result is bound under "dsOsEntrada", the same name used by
    ''' the listing report, but to a different .rdlc.
    ''' </summary>
    Private Sub impEntradaOS(pDataInicial As String, pDataFinal As String)

        Dim comm As New MySqlDataAdapter
        Dim dcOs As clnOs = New clnOs
        Dim ds As DataSet

        ' Both date strings reach the query exactly as the caller passed them.
        ds = dcOs.PesquisarRPTEntradasOS("", "", "", pDataInicial, pDataFinal)

        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Text)
            Me.Close()
            Exit Sub
        End If

        ReportViewer1.ProcessingMode = ProcessingMode.Local
        ReportViewer1.LocalReport.ReportPath = (Environment.CurrentDirectory + "\Relatorios\m_os-entradas.rdlc")
        ReportViewer1.LocalReport.EnableExternalImages = True

        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsOsEntrada", ds.Tables(0)))

        ReportViewer1.DocumentMapCollapsed = True

        buscaDadosEmpresa(Text, ReportViewer1)

        'Define Parametros do Relatorio
        Dim pDtInicial As ReportParameter = New ReportParameter("pDataInicial", pDataInicial, True)
        Dim pDtFinal As ReportParameter = New ReportParameter("pDataFinal", pDataFinal, True)

        ReportViewer1.LocalReport.SetParameters(pDtInicial)
        ReportViewer1.LocalReport.SetParameters(pDtFinal)

        ReportViewer1.RefreshReport()

    End Sub

    ''' <summary>
    ''' Takes the same four filter triples as the listing, plus pCusto and pCampoData. pCusto
    ''' chooses between two report files that are both bound under "dsOsSintetico", so both files
    ''' must declare that dataset and the pDataInicial, pDataFinal and pTitulo parameters.
    ''' </summary>
    Private Sub impOSSintetico2(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String,
                ByVal Campo2 As String, ByVal Parametro2 As String, ByVal Valor2 As String,
                ByVal Campo3 As String, ByVal Parametro3 As String, ByVal Valor3 As String,
                ByVal Campo4 As String, ByVal Parametro4 As String, ByVal Valor4 As String,
                ByVal pDataInicial As String, pDataFinal As String, ByVal pCusto As Boolean, Optional ByVal pCampoData As Integer = 0)

        Dim comm As New MySqlDataAdapter
        Dim dcOs As clnOs = New clnOs
        Dim ds As DataSet

        ' pCampoData goes to the query as well as to the title, so the date column that is
        ' filtered and the suffix shown are chosen by the same value.
        ds = dcOs.PesquisarRPTOsSintetico2(Campo, Parametro, Valor,
                                    Campo2, Parametro2, Valor2,
                                    Campo3, Parametro3, Valor3,
                                    Campo4, Parametro4, Valor4, pDataInicial, pDataFinal, pCampoData)

        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Text)
            Me.Close()
            Exit Sub
        End If

        Dim mPorData As String = IIf(pCampoData = 0, " por data de abertura", " por data de entrega")

        ReportViewer1.ProcessingMode = ProcessingMode.Local
        ' When pCusto is True, the "-custo" variant of the layout is loaded over the same data.
        If pCusto Then
            ReportViewer1.LocalReport.ReportPath = (Environment.CurrentDirectory + "\Relatorios\m_os_sintetico-custo.rdlc")
        Else
            ReportViewer1.LocalReport.ReportPath = (Environment.CurrentDirectory + "\Relatorios\m_os_sintetico.rdlc")
        End If

        ReportViewer1.LocalReport.EnableExternalImages = True

        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsOsSintetico", ds.Tables(0)))

        ReportViewer1.DocumentMapCollapsed = True

        buscaDadosEmpresa(Text, ReportViewer1)

        'Define Parametros do Relatorio
        Dim pDtInicial As ReportParameter = New ReportParameter("pDataInicial", pDataInicial, True)
        Dim pDtFinal As ReportParameter = New ReportParameter("pDataFinal", pDataFinal, True)

        ReportViewer1.LocalReport.SetParameters(pDtInicial)
        ReportViewer1.LocalReport.SetParameters(pDtFinal)

        ' The title is set after the dates. Order between SetParameters calls does not matter,
        ' because each call sets only the parameter it names.
        Dim pTitulo As New ReportParameter("pTitulo", Text & mPorData, True)
        ReportViewer1.LocalReport.SetParameters(pTitulo)

        ReportViewer1.RefreshReport()

    End Sub

    ''' <summary>
    ''' pClienteOuProdutoOuVendedor is passed to the query and also picks the layout. A code outside
    ''' C, P, V, D and G keeps the default file m_produtos-vendidos.rdlc.
    ''' </summary>
    Private Sub impVendasLucro(pDataInicial As String, pDataFinal As String, pClieProd As String, pClienteOuProdutoOuVendedor As String)

        Dim pRelatorio As String
        pRelatorio = "m_produtos-vendidos.rdlc"

        Dim comm As New MySqlDataAdapter
        Dim dcProdutos As clnImpOrcamentoProd = New clnImpOrcamentoProd
        Dim ds As DataSet = dcProdutos.PesquisarRPTLucro(pDataInicial, pDataFinal, pClieProd, pClienteOuProdutoOuVendedor)

        ' The file name is chosen before the empty check, which costs nothing when the form
        ' closes. For example "P" loads m_produtos-vendidos_prod.rdlc and "G" loads
        ' m_produtos-vendidos_grupo.rdlc, all bound under "dsOrcamentoProd".
        If pClienteOuProdutoOuVendedor = "C" Then
            pRelatorio = "m_produtos-vendidos_clie.rdlc"
        ElseIf pClienteOuProdutoOuVendedor = "P" Then
            pRelatorio = "m_produtos-vendidos_prod.rdlc"
        ElseIf pClienteOuProdutoOuVendedor = "V" Then
            pRelatorio = "m_produtos-vendidos_vend.rdlc"
        ElseIf pClienteOuProdutoOuVendedor = "D" Then
            pRelatorio = "m_produtos-vendidos_depto.rdlc"
        ElseIf pClienteOuProdutoOuVendedor = "G" Then
            pRelatorio = "m_produtos-vendidos_grupo.rdlc"
        End If

        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Text)
            Me.Close()
            Exit Sub
        End If

        ReportViewer1.ProcessingMode = ProcessingMode.Local
        ReportViewer1.LocalReport.ReportPath = (Environment.CurrentDirectory + "\Relatorios\" & pRelatorio)
        ReportViewer1.LocalReport.EnableExternalImages = True

        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsOrcamentoProd", ds.Tables(0)))

        ReportViewer1.DocumentMapCollapsed = True

        buscaDadosEmpresa(Text, ReportViewer1)

        'Define Parametros do Relatorio
        Dim pDtInicial As ReportParameter = New ReportParameter("pDataInicial", Mid(pDataInicial, 1, 10), True)
        Dim pDtFinal As ReportParameter = New ReportParameter("pDataFinal", Mid(pDataFinal, 1, 10), True)

        ReportViewer1.LocalReport.SetParameters(pDtInicial)
        ReportViewer1.LocalReport.SetParameters(pDtFinal)

        ReportViewer1.RefreshReport()

    End Sub

    ''' <summary>
    ''' Always uses the grid layout for a single customer. The customer code pClieProd is compared
    ''' with "=" against a.codcliente, and the fixed "R" flag is passed on to pesquisarGridProdutos.
    ''' </summary>
    Private Sub impVendasPorCliente(pDataInicial As String, pDataFinal As String, pClieProd As String)

        Dim pRelatorio As String
        pRelatorio = "m_produtos-vendidos_clie_grid.rdlc"

        Dim comm As New MySqlDataAdapter
        Dim dcClientes As clnclientes = New clnclientes
        Dim ds As DataSet = dcClientes.pesquisarGridProdutos("a.codcliente", "=", pClieProd, "R", pDataInicial, pDataFinal)

        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Text)
            Me.Close()
            Exit Sub
        End If

        ReportViewer1.ProcessingMode = ProcessingMode.Local
        ReportViewer1.LocalReport.ReportPath = (Environment.CurrentDirectory + "\Relatorios\" & pRelatorio)
        ReportViewer1.LocalReport.EnableExternalImages = True

        ReportViewer1.LocalReport.DataSources.Clear()
        ' This uses the same dataset name as impVendasLucro, so the grid .rdlc must declare
        ' "dsOrcamentoProd" even though its rows come from a different query.
        ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsOrcamentoProd", ds.Tables(0)))

        ReportViewer1.DocumentMapCollapsed = True

        buscaDadosEmpresa(Text, ReportViewer1)

        'Define Parametros do Relatorio
        Dim pDtInicial As ReportParameter = New ReportParameter("pDataInicial", Mid(pDataInicial, 1, 10), True)
        Dim pDtFinal As ReportParameter = New ReportParameter("pDataFinal", Mid(pDataFinal, 1, 10), True)

        ReportViewer1.LocalReport.SetParameters(pDtInicial)
        ReportViewer1.LocalReport.SetParameters(pDtFinal)

        ReportViewer1.RefreshReport()

    End Sub

    ''' <summary>
    ''' pTipo filters tborcamentos.tipooperacao with "=". One layout file is used for every type,
    ''' and pTipo itself is not passed to the report as a parameter.
    ''' </summary>
    Private Sub impVendas(pDataInicial As String, pDataFinal As String, pTipo As String)

        Dim comm As New MySqlDataAdapter
        Dim dcFinanceiro As clnOrcamentos = New clnOrcamentos
        Dim ds As DataSet = dcFinanceiro.ImprimeRelVendas("tborcamentos.tipooperacao", "=", pTipo, pDataInicial, pDataFinal)

        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Text)
            Me.Close()
            Exit Sub
        End If

        ReportViewer1.ProcessingMode = ProcessingMode.Local
        ReportViewer1.LocalReport.ReportPath = (Environment.CurrentDirectory + "\Relatorios\m_rel_vendas-mod0.rdlc")
        ReportViewer1.LocalReport.EnableExternalImages = True

        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsvendas", ds.Tables(0)))

        ReportViewer1.DocumentMapCollapsed = True

        buscaDadosEmpresa(Text, ReportViewer1)

        'Define Parametros do Relatorio
        Dim pDtInicial As ReportParameter = New ReportParameter("pDataInicial", Mid(pDataInicial, 1, 10), True)
        Dim pDtFinal As ReportParameter = New ReportParameter("pDataFinal", Mid(pDataFinal, 1, 10), True)

        ReportViewer1.LocalReport.SetParameters(pDtInicial)
        ReportViewer1.LocalReport.SetParameters(pDtFinal)


        ReportViewer1.RefreshReport()

    End Sub

    ''' <summary>
    ''' Has the same shape as impEntradaOS but uses the chart layout and the "dsOS" dataset name.
    ''' Dates reach the query whole and are shown cut to ten characters.
    ''' </summary>
    Private Sub impEntradaOSGrafico(pDataInicial As String, pDataFinal As String)

        Dim comm As New MySqlDataAdapter
        Dim dcOs As clnOs = New clnOs
        Dim ds As DataSet

        ds = dcOs.PesquisarRPTEntradasOSGraf("", "", "", pDataInicial, pDataFinal)

        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Text)
            Me.Close()
            Exit Sub
        End If

        ReportViewer1.ProcessingMode = ProcessingMode.Local
        ReportViewer1.LocalReport.ReportPath = (Environment.CurrentDirectory + "\Relatorios\m_os-entradas-graph.rdlc")
        ReportViewer1.LocalReport.EnableExternalImages = True

        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsOS", ds.Tables(0)))

        ReportViewer1.DocumentMapCollapsed = True

        buscaDadosEmpresa(Text, ReportViewer1)

        'Define Parametros do Relatorio
        Dim pDtInicial As ReportParameter = New ReportParameter("pDataInicial", Mid(pDataInicial, 1, 10), True)
        Dim pDtFinal As ReportParameter = New ReportParameter("pDataFinal", Mid(pDataFinal, 1, 10), True)

        ReportViewer1.LocalReport.SetParameters(pDtInicial)
        ReportViewer1.LocalReport.SetParameters(pDtFinal)

        ReportViewer1.RefreshReport()

    End Sub

    ''' <summary>
    ''' The entries-versus-exits chart also binds under "dsOS", so its .rdlc must declare a dataset
    ''' with that name.
    ''' </summary>
    Private Sub impEntradaxSaidaOSGrafico(pDataInicial As String, pDataFinal As String)

        Dim comm As New MySqlDataAdapter
        Dim dcOs As clnOs = New clnOs
        Dim ds As DataSet

        ds = dcOs.PesquisarRPTEntradasXSaidaOSGraf("", "", "", pDataInicial, pDataFinal)

        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Text)
            Me.Close()
            Exit Sub
        End If

        ReportViewer1.ProcessingMode = ProcessingMode.Local
        ReportViewer1.LocalReport.ReportPath = (Environment.CurrentDirectory + "\Relatorios\m_os-entradasxsaidas-graph.rdlc")
        ReportViewer1.LocalReport.EnableExternalImages = True

        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsOS", ds.Tables(0)))

        ReportViewer1.DocumentMapCollapsed = True

        buscaDadosEmpresa(Text, ReportViewer1)

        'Define Parametros do Relatorio
        Dim pDtInicial As ReportParameter = New ReportParameter("pDataInicial", Mid(pDataInicial, 1, 10), True)
        Dim pDtFinal As ReportParameter = New ReportParameter("pDataFinal", Mid(pDataFinal, 1, 10), True)

        ReportViewer1.LocalReport.SetParameters(pDtInicial)
        ReportViewer1.LocalReport.SetParameters(pDtFinal)

        ReportViewer1.RefreshReport()

    End Sub

    ''' <summary>
    ''' pTecOuClie = "T" filters on the technician name and loads m_os-tecnico.rdlc. Any other value
    ''' filters on nomerazao and loads m_os-cliente.rdlc. Both layouts bind under "dsOsTecnico".
    ''' </summary>
    Private Sub impOSTecnicoCliente(pDataInicial As String, pDataFinal As String, pTecOuClie As String, Optional pCampoData As Integer = 0)

        Dim comm As New MySqlDataAdapter
        Dim dcOs As clnOs = New clnOs
        Dim ds As DataSet

        Dim mCampo As String = "vis_os_tecnico.nome" 'tbos.codtecnico
        Dim RelatorioOS As String = "m_os-tecnico.rdlc"
        If pTecOuClie = "T" Then
            mCampo = "vis_os_tecnico.nome" 'tbos.codtecnico
        Else
            mCampo = "vis_os_tecnico.nomerazao" 'tbos.codcliente
            RelatorioOS = "m_os-cliente.rdlc"
        End If

        If frmImpServ.cboSelecao.Text = "TODOS" Then
            ds = dcOs.PesquisarRPTOSTecnico("", "", "", pDataInicial, pDataFinal, pCampoData)
        Else
            ds = dcOs.PesquisarRPTOSTecnico(mCampo, "=", "'" & MySqlHelper.EscapeString(frmImpServ.cboSelecao.Text) & "'", pDataInicial, pDataFinal, pCampoData)
        End If

        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Text)
            Me.Close()
            Exit Sub
        End If

        ReportViewer1.ProcessingMode = ProcessingMode.Local
        ReportViewer1.LocalReport.ReportPath = (Environment.CurrentDirectory + "\Relatorios\" & RelatorioOS)
        ReportViewer1.LocalReport.EnableExternalImages = True

        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsOsTecnico", ds.Tables(0)))

        ReportViewer1.DocumentMapCollapsed = True

        buscaDadosEmpresa(Text, ReportViewer1)

        'Define Parametros do Relatorio
        Dim pDtInicial As ReportParameter = New ReportParameter("pDataInicial", Mid(pDataInicial, 1, 10), True)
        Dim pDtFinal As ReportParameter = New ReportParameter("pDataFinal", Mid(pDataFinal, 1, 10), True)

        ReportViewer1.LocalReport.SetParameters(pDtInicial)
        ReportViewer1.LocalReport.SetParameters(pDtFinal)

        ' The title suffix follows the same pCampoData rule as the other order reports, so the
        ' query and the title agree on which date column was used.
        Dim mPorData As String = IIf(pCampoData = 0, " por data de abertura", " por data de entrega")
        Dim pTitulo As New ReportParameter("pTitulo", Text & mPorData, True)
        ReportViewer1.LocalReport.SetParameters(pTitulo)

        ReportViewer1.RefreshReport()

    End Sub

    Private Sub impOSTecnicoSintetico(pDataInicial As String, pDataFinal As String, Optional pCampoData As Integer = 0)

        Dim comm As New MySqlDataAdapter
        Dim dcOs As clnOs = New clnOs
        Dim ds As DataSet

        Dim mCampo As String = "tbusuario.nome" 'tbos.codtecnico
        Dim RelatorioOS As String = "m_os_sintetico-tecnico.rdlc"

        ' The selection is read from frmImpServ's default instance, not from a parameter, so that
        ' form's combo box must still hold the user's choice.
        If frmImpServ.cboSelecao.Text = "TODOS" Then
            ds = dcOs.PesquisarRPTOsSinteticoTec("", "", "", pDataInicial, pDataFinal, pCampoData)
        Else
            ds = dcOs.PesquisarRPTOsSinteticoTec(mCampo, "=", "'" & MySqlHelper.EscapeString(frmImpServ.cboSelecao.Text) & "'", pDataInicial, pDataFinal, pCampoData)
        End If

        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Text)
            Me.Close()
            Exit Sub
        End If

        ReportViewer1.ProcessingMode = ProcessingMode.Local
        ReportViewer1.LocalReport.ReportPath = (Environment.CurrentDirectory + "\Relatorios\" & RelatorioOS)
        ReportViewer1.LocalReport.EnableExternalImages = True

        ReportViewer1.LocalReport.DataSources.Clear()
        ' Bound under "dsOsSintetico", the same name as in impOSSintetico2, although the rows come
        ' from PesquisarRPTOsSinteticoTec.
        ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsOsSintetico", ds.Tables(0)))

        ReportViewer1.DocumentMapCollapsed = True

        buscaDadosEmpresa(Text, ReportViewer1)

        'Define Parametros do Relatorio
        Dim pDtInicial As ReportParameter = New ReportParameter("pDataInicial", Mid(pDataInicial, 1, 10), True)
        Dim pDtFinal As ReportParameter = New ReportParameter("pDataFinal", Mid(pDataFinal, 1, 10), True)

        ReportViewer1.LocalReport.SetParameters(pDtInicial)
        ReportViewer1.LocalReport.SetParameters(pDtFinal)

        ' Any non-zero pCampoData gives the "entrega" suffix, matching the value sent to the query
        ' above.
        Dim mPorData As String = IIf(pCampoData = 0, " por data de abertura", " por data de entrega")
        Dim pTitulo As New ReportParameter("pTitulo", Text & mPorData, True)
        ReportViewer1.LocalReport.SetParameters(pTitulo)

        ReportViewer1.RefreshReport()

    End Sub

End Class
