' Loads one page of service orders into dgvOs with each order's status, amount and payment
' situation, and turns Enter into Tab for the form's fields. AtualizaGridOS builds a column,
' operator and value filter from the form's Tag or the search box, and asks clnOs for the page and
' for the total record count. It then filters each returned row on the client, gets its amount
' through valorOS and, for delivered orders, its payment text through situacaoPgto. A second pass
' colours each grid row by the status label written in the first pass, so both passes must use
' identical label texts. The page counter, trackbar range and grand total are refreshed last.
Imports MileRo.clsEnviaEmail
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports Npgsql
Imports BarCode
Imports System.Text
Imports Selenium
Imports OpenQA.Selenium.IE
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Firefox

Partial Public Class frmConsultaServicos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads vNumPagina and the display flags, and overwrites the shared ds and vUltimaPagina, so
    ''' the page number must be set before this runs.
    ''' </summary>
    Private Sub AtualizaGridOS()
        Dim objDados As New clsDados
        Dim vQuery As New System.Text.StringBuilder
        Dim i As Integer
        Dim j As Integer
        Dim p1 As String = ""
        Dim p2 As String = ""
        ' p3 starts as the typed search text, while p1 and p2 stay empty unless the Tag sets them;
        ' p4 is passed as System.String even when the Tag searches by order number.
        Dim p3 As String = txtPesquisa.Text
        Dim p4 As String = "System.String"
        Dim vTotal As Decimal = 0
        Dim vValor As Decimal = 0
        Dim x As Double
        Dim a As Integer
        Dim vTotalRegistros As Integer = 0

        a = 0
        Dim vLaboratorio As Boolean = chklaboratorio.Checked

        ' Stripping apostrophes keeps the value from closing the single quotes that the Tag
        ' branches wrap around it.
        p3 = Replace(p3, "'", "")   'retirar apostrofe
        'tratamento para o caso do uso do scaner de código de barras da tela inicial
        If Me.Tag.ToString.Trim <> "" Then
            If IsNumeric(Me.Tag.ToString.Trim) = False Then  '' se não é número (nomerazao)
                p1 = "b.nomerazao"
                p2 = "Like "
                p3 = "'%" & Replace(Me.Tag.ToString.Trim.Trim, "'", "") & "%'"
                ' And binds tighter than Or here, so either a dash at position 4 followed by four
                ' digits, or three non-digits followed by a digit while vMostrarPlaca is on, turns
                ' the search into an exact plate match. "ABC-1234" matches the first test even
                ' when plates are hidden. "ABC1D23" needs the flag.
                If Mid(Me.Tag.ToString, 4, 1) = "-" And IsNumeric(Mid(Me.Tag.ToString, 5, 4)) Or IsNumeric(Mid(Me.Tag.ToString, 1, 3)) = False And IsNumeric(Mid(Me.Tag.ToString, 4, 1)) And modMileRo.vMostrarPlaca Then  '' se nao é numero e é a placa do veiculo
                    p1 = "a.placa"
                    p2 = "="
                    p3 = "'" & Replace(Me.Tag.ToString.Trim.Trim, "'", "") & "'"
                End If
            Else                        '' se é número (idos)
                ' A numeric Tag searches by order number; p3 takes the Tag, not the typed search
                ' text.
                p1 = "a.idos"
                p2 = "="
                p3 = Me.Tag.ToString.Trim
            End If


            txtPesquisa.Text = Me.Tag.ToString
        End If


        Dim vstatus As String = ""
        Dim voStatus As New clnOs
        Dim vfiltrostatus As String = cboStatus.Text
        If vfiltrostatus = "Todos" Then vfiltrostatus = ""
        If vfiltrostatus = "Serviço em Atraso" Then vfiltrostatus = ""
        If vfiltrostatus = "Serviço/Bem Entregue" Then vfiltrostatus = "Entregue"
        If vfiltrostatus = "Orçamento não Iniciado" Then vfiltrostatus = "Orçamento não realizado"
        If vfiltrostatus = "Aguardando Peças/Componentes para Conclusão" Then vfiltrostatus = "Conclusão Dependendo Peças"
        If IsNumeric(lblidstatus.Text) Then vstatus = lblidstatus.Text
        ds = voStatus.PesquisarOSPag(p1, p2, p3, p4, mskEntradaInicial.Text, mskEntradaFinal.Text, vstatus, vfiltrostatus, mskRegistrosPorPagina.Text, vNumPagina, rbEntrada.Checked, vLaboratorio)

        ' Zero or less records per page skips the count, which also avoids dividing by zero;
        ' vUltimaPagina then keeps its earlier value, as it does when the mask holds no number.
        If IsNumeric(mskRegistrosPorPagina.Text) AndAlso CInt(mskRegistrosPorPagina.Text) > 0 Then
            vTotalRegistros = voStatus.PesquisarOSPagNumRegistros(p1, p2, p3, p4, mskEntradaInicial.Text, mskEntradaFinal.Text, vstatus, vfiltrostatus, mskRegistrosPorPagina.Text, vNumPagina)
            ' With an integer vUltimaPagina this gives a ceiling. 23 records at 10 per page store
            ' 2, x = 0.3 adds a page, and the result is 3. 27 records round to 3, x = -0.3, and it
            ' stays 3.
            vUltimaPagina = vTotalRegistros / CInt(mskRegistrosPorPagina.Text)
            x = vTotalRegistros / CInt(mskRegistrosPorPagina.Text) - vUltimaPagina
            If x > 0 Then
                vUltimaPagina = vUltimaPagina + 1
            End If
        End If

        dgvOs.Rows.Clear()
        '' alimenta gridOs
        pbConsulta.Visible = True
        pbConsulta.Minimum = 0
        ' The maximum is the number of fetched rows, not the rows that survive filtering; both
        ' loops below call PerformStep.
        pbConsulta.Maximum = ds.Tables(0).Rows.Count
        pbConsulta.Step = 1
        Dim vstatus2 As String = ""
        Dim voStatus2 As New clnOs
        Dim vincluir As Boolean = False
        Dim vDataEntrada As String = ""
        Dim vDataEntrega As String = ""
        Dim vDataPrevista As String = ""
        Dim vGarantia As Integer
        Dim vDataFimGarantia As String = ""
        Dim vPagoNaEntrega As Boolean = False
        Dim vSituacaoPagamento As String = ""
        Dim vStatusManual As String = ""
        Dim vDiasAtraso As Integer = 0
        Dim vCelular As String = ""
        Dim vRetornoValorOS As Decimal = 0
        Dim vRetornoValorOSTotal As Decimal = 0
        For i = 0 To ds.Tables(0).Rows.Count - 1
            '' situação dos servicos

            vstatus2 = voStatus2.StatusOS(CInt(ds.Tables(0).Rows(i).Item("idos")))

            Select Case vstatus2
                Case "0" : vstatus2 = "Orçamento não Iniciado"
                Case "1" : vstatus2 = "Orçamento Iniciado"
                Case "2" : vstatus2 = "Dependendo de Peças/Componentes"
                Case "3" : vstatus2 = "Aguardando Aprovação"
                Case "4" : vstatus2 = "Orçamento não Aprovado"
                Case "5" : vstatus2 = "Aguardando Peças/Componentes para Conclusão"
                Case "6" : vstatus2 = "Serviço em Andamento"
                Case "7" : vstatus2 = "Serviço Concluído"
                Case "8" : vstatus2 = "Aguardando Retirada"
                Case "9" : vstatus2 = "Aguardando Entrega"
                Case "10" : vstatus2 = "Serviço/Bem Entregue"
                Case Else : vstatus2 = ""
            End Select


            ' Dates are kept as short-date text, so the filters below test them with IsDate and
            ' CDate rather than with DBNull.
            vDataEntrada = FormatDateTime(ds.Tables(0).Rows(i).Item("dataentrada"), DateFormat.ShortDate)
            vDataEntrega = ""
            vDataFimGarantia = ""
            vDataPrevista = ""
            vStatusManual = ""
            vGarantia = 0

            vDiasAtraso = 0
            vCelular = ""

            If Not IsDBNull(ds.Tables(0).Rows(i).Item("celularcliente")) Then
                vCelular = ds.Tables(0).Rows(i).Item("celularcliente")
            End If

            If Not IsDBNull(ds.Tables(0).Rows(i).Item("dataentrega")) Then
                vDataEntrega = FormatDateTime(ds.Tables(0).Rows(i).Item("dataentrega"), DateFormat.ShortDate)
                If Not IsDBNull(ds.Tables(0).Rows(i).Item("garantiaemdias")) Then vGarantia = ds.Tables(0).Rows(i).Item("garantiaemdias")
                ' Warranty end is the delivery date plus garantiaemdias, or plus 0 days when that
                ' column is null. A delivery on the 1st with 30 days gives the 31st, stored as
                ' text.
                vDataFimGarantia = CDate(ds.Tables(0).Rows(i).Item("dataentrega")).AddDays(vGarantia)
            End If
            ' Every row starts included; each filter below can only switch it off, except the
            ' overdue filter, which first excludes and then re-includes.
            vincluir = True


            If Not IsDBNull(ds.Tables(0).Rows(i).Item("prometidopara")) Then
                vDataPrevista = FormatDateTime(ds.Tables(0).Rows(i).Item("prometidopara"), DateFormat.ShortDate)
            End If

            ' For "Serviço em Atraso", a row is shown only if it has a promised date. If it has a
            ' delivery value, that value must not be a date, so delivered orders drop out. If it
            ' has no delivery value, the promise must be before today and the status must not be
            ' "Serviço Concluído". A promise for yesterday on an order in progress is shown.
            If cboStatus.Text = "Serviço em Atraso" Then
                vincluir = False
                If IsDate(vDataPrevista) Then
                    If Not IsDBNull(ds.Tables(0).Rows(i).Item("dataentrega")) Then
                        If Not IsDate(ds.Tables(0).Rows(i).Item("dataentrega")) Then
                            vincluir = True
                        End If
                    Else
                        If CDate(vDataPrevista) < Date.Today Then
                            If vstatus2 <> "Serviço Concluído" Then
                                vincluir = True
                            End If
                        End If
                    End If
                End If
            End If

            ' Any order with a delivery date is hidden when only undelivered orders are wanted.
            If chkNaoEntregues.Checked Then
                If vDataEntrega <> "" Then vincluir = False
            End If

            If vstatus2 = "Orçamento não Aprovado" Then
                ' The refusal-reason filter applies only when a reason is chosen and the row has
                ' one, so rejected orders with a null reason still pass.
                If cbomotivonaoaprovacao.Text <> "" And Not IsDBNull(ds.Tables(0).Rows(i).Item("motivaonaoaprovacao")) Then
                    If ds.Tables(0).Rows(i).Item("motivaonaoaprovacao") <> cbomotivonaoaprovacao.Text Then vincluir = False
                End If
            End If

            Dim vimei As String = ""
            Dim vhorimetro As String = ""
            Dim vplaca As String = ""
            Dim vnaoaprovacao As String = ""
            ' ToString turns a DBNull into an empty string, so these fields show blank for null
            ' columns.
            If Not IsDBNull(ds.Tables(0).Rows(i).Item("imei").ToString) Then vimei = ds.Tables(0).Rows(i).Item("imei").ToString
            If Not IsDBNull(ds.Tables(0).Rows(i).Item("horimetro").ToString) Then vhorimetro = ds.Tables(0).Rows(i).Item("horimetro").ToString
            If Not IsDBNull(ds.Tables(0).Rows(i).Item("placa").ToString) Then vplaca = ds.Tables(0).Rows(i).Item("placa").ToString
            If Not IsDBNull(ds.Tables(0).Rows(i).Item("motivaonaoaprovacao").ToString) Then vnaoaprovacao = ds.Tables(0).Rows(i).Item("motivaonaoaprovacao").ToString
            If Not IsDBNull(ds.Tables(0).Rows(i).Item("qtd_dias")) Then vDiasAtraso = ds.Tables(0).Rows(i).Item("qtd_dias")

            ' Visibility is set again on every row with the same flags; the value, payment and
            ' paid-on-delivery columns show only when vAdmin is above zero.
            dgvOs.Columns("imei").Visible = vMostrarImei
            dgvOs.Columns("placa").Visible = vMostrarPlaca
            dgvOs.Columns("horimetro").Visible = vMostrarHorimetro

            dgvOs.Columns("situacaopagamento").Visible = vAdmin > 0
            dgvOs.Columns("valor").Visible = vAdmin > 0
            dgvOs.Columns("pagonaentrega").Visible = vAdmin > 0


            vPagoNaEntrega = False
            vSituacaoPagamento = ""

            If Not IsDBNull(ds.Tables(0).Rows(i).Item("pagonaentrega")) Then
                vPagoNaEntrega = ds.Tables(0).Rows(i).Item("pagonaentrega")
            End If

            ' Only included rows fetch their amount, so lblTotal sums exactly the orders shown in
            ' the grid.
            If vincluir Then
                vRetornoValorOS = valorOS(ds.Tables(0).Rows(i).Item("idos"))
                vRetornoValorOSTotal = vRetornoValorOSTotal + vRetornoValorOS

                ' The payment text is looked up only for delivered orders with a positive amount
                ' that were not rejected; otherwise the column stays empty.
                If IsDate(vDataEntrega) And vRetornoValorOS > 0 And vstatus2 <> "Orçamento não Aprovado" Then
                    vSituacaoPagamento = situacaoPgto(CInt(ds.Tables(0).Rows(i).Item("idos")), vPagoNaEntrega)
                End If
            End If

            Dim vFabMarca As String
            vFabMarca = ds.Tables(0).Rows(i).Item("fabricante").ToString
            ' Fabricante "X" with marca "Y" gives "X/Y". An empty marca leaves just "X", and an
            ' empty fabricante with marca "Y" gives "/Y".
            If ds.Tables(0).Rows(i).Item("marca").ToString <> "" Then vFabMarca = vFabMarca & "/" & ds.Tables(0).Rows(i).Item("marca").ToString

            Dim vIdOs As String
            ' Order 42 is shown as "00042".
            vIdOs = CInt(ds.Tables(0).Rows(i).Item("idos")).ToString("00000")
            If Not IsDBNull(ds.Tables(0).Rows(i).Item("statusmanual")) Then vStatusManual = ds.Tables(0).Rows(i).Item("statusmanual").ToString

            If vincluir Then
                ' Rows.Add fills cells by position, so this array must follow the grid's column
                ' order. The label in vstatus2's slot is what the colour pass reads back from the
                ' "status" cell.
                dgvOs.Rows.Add(New Object() {False, vIdOs, ds.Tables(0).Rows(i).Item("nomerazao").ToString, ds.Tables(0).Rows(i).Item("equipamento").ToString, ds.Tables(0).Rows(i).Item("contato").ToString, ds.Tables(0).Rows(i).Item("telefone").ToString, vCelular, vFabMarca, vDataEntrada,
                                vDataPrevista, ds.Tables(0).Rows(i).Item("garantia").ToString, vstatus2, ds.Tables(0).Rows(i).Item("entregarnocampo").ToString, vRetornoValorOS, vDataEntrega, ds.Tables(0).Rows(i).Item("entreguepara").ToString, vPagoNaEntrega, vSituacaoPagamento, ds.Tables(0).Rows(i).Item("emailgeral").ToString, ds.Tables(0).Rows(i).Item("codcliente").ToString, vimei, vhorimetro, vplaca, vGarantia, vDataFimGarantia, vnaoaprovacao, vStatusManual, vDiasAtraso})
            Else
            End If
            pbConsulta.PerformStep()
        Next

        ' Each label must match a Select Case text from the first pass exactly; unmatched or empty
        ' labels keep the default row style.
        For Each item As DataGridViewRow In dgvOs.Rows
            Select Case dgvOs.Rows(item.Index).Cells("status").Value.ToString
                Case "Orçamento não Iniciado"
                    dgvOs.Rows.Item(item.Index).DefaultCellStyle.BackColor = vCorOrcNaoRealizado
                Case "Orçamento Iniciado"
                    dgvOs.Rows.Item(item.Index).DefaultCellStyle.BackColor = vCorOrcNaoIniciado
                Case "Dependendo de Peças/Componentes"
                    dgvOs.Rows.Item(item.Index).DefaultCellStyle.BackColor = Color.BlueViolet
                Case "Aguardando Aprovação"
                    dgvOs.Rows.Item(item.Index).DefaultCellStyle.BackColor = vCorOrcAguardaAprovacao
                Case "Orçamento não Aprovado"
                    dgvOs.Rows.Item(item.Index).DefaultCellStyle.BackColor = vCorNaoAprovado
                Case "Aguardando Peças/Componentes para Conclusão"
                    dgvOs.Rows.Item(item.Index).DefaultCellStyle.BackColor = Color.DarkOrange
                Case "Serviço em Andamento"
                    dgvOs.Rows.Item(item.Index).DefaultCellStyle.BackColor = vCorEmAndamento
                Case "Serviço Concluído"
                    dgvOs.Rows.Item(item.Index).DefaultCellStyle.BackColor = vCorConcluido
                Case "Aguardando Retirada"
                    dgvOs.Rows.Item(item.Index).DefaultCellStyle.BackColor = vCorAguardandoRetirada
                Case "Aguardando Entrega"
                    dgvOs.Rows.Item(item.Index).DefaultCellStyle.BackColor = vCorAguardandoEntrega
                Case "Serviço/Bem Entregue"
                    dgvOs.Rows.Item(item.Index).DefaultCellStyle.BackColor = vCorEntregue
                Case Else
            End Select

            pbConsulta.PerformStep()
        Next

        If a > 0 AndAlso CInt(mskRegistrosPorPagina.Text) > 0 Then
            vTotalRegistros = vTotalRegistros - a
            vUltimaPagina = vTotalRegistros / CInt(mskRegistrosPorPagina.Text)
            x = vTotalRegistros / CInt(mskRegistrosPorPagina.Text) - vUltimaPagina
            If x > 0 Then
                vUltimaPagina = vUltimaPagina + 1
            End If
        End If

        ' Shows the current page over the page count worked out above, such as "Pág.: 2/3".
        lblQtd.Text = "Pág.: " & vNumPagina.ToString & "/" & vUltimaPagina.ToString

        ' The trackbar spans pages 1 to the last page, or 0 to 0 when there are no pages.
        TrackBar1.Minimum = IIf(vUltimaPagina > 0, 1, 0)
        TrackBar1.Maximum = vUltimaPagina
        pbConsulta.Value = 0
        pbConsulta.Visible = False

        ' Grand total of the amounts of the shown orders, with two decimals.
        lblTotal.Text = FormatNumber(vRetornoValorOSTotal, 2)

        dgvOs.Refresh()
    End Sub

    ''' <summary>
    ''' Builds the payment text for one order from cash movements or receivables, choosing the
    ''' source by whether the order is paid on delivery.
    ''' </summary>
    Private Function situacaoPgto(ByVal pidOs As Integer, ByVal pPagoNaEntrega As Boolean) As String
        situacaoPgto = ""

        ' The FREE edition returns this notice instead of a payment status and queries nothing.
        If versaoComercial() = "FREE" Then Return "APENAS VERSÕES SINGLE/PRO"

        Dim vComprou As Decimal = 0
        Dim vValorParcela As Decimal = 0
        Dim vVencimento As Date = Date.Today
        Dim ds As DataSet

        If pPagoNaEntrega Then
            Dim voCaixaMov As New clnCaixamovimento
            ds = voCaixaMov.Pesquisar("idos", "=", pidOs, "System.Integer")
            For i = 0 To ds.Tables(0).Rows.Count() - 1
                ' Only non-reversed movements with operation "C" add to the amount received in
                ' cash.
                If ds.Tables(0).Rows(i).Item("operacao") = "C" And Not ds.Tables(0).Rows(i).Item("estornado") Then
                    vComprou = vComprou + ds.Tables(0).Rows(i).Item("valor")
                End If
            Next

            ' With no cash received, the order falls back to its receivables; the due date kept is
            ' the one on the last row returned.
            If vComprou > 0 Then
                situacaoPgto = "Recebido R$ " & FormatNumber(vComprou, 2) & " em Caixa"
            Else
                Dim vocontasreceber As New clnContacorrente
                ds = vocontasreceber.PesquisarAReceber("idos", "=", pidOs, "R", "", "", "vencimento", True)
                For j = 0 To ds.Tables(0).Rows.Count() - 1
                    vValorParcela = vValorParcela + ds.Tables(0).Rows(j).Item("valor")
                    vComprou = vComprou + ds.Tables(0).Rows(j).Item("valorpago")
                    vVencimento = CDate(ds.Tables(0).Rows(j).Item("vencimento"))
                Next

                ' With no receivable rows or all-zero values, there is no financial record. With
                ' nothing paid, the due date decides between late and on time. Otherwise, parcels
                ' of 100 and 50 with 60 paid give "Recebido R$ 60 de R$ 150", and paying 150 drops
                ' the "de" part.
                If vComprou = 0 And vValorParcela = 0 Then
                    situacaoPgto = "Sem registro financeiro!"
                Else
                    If vComprou = 0 Then
                        If vVencimento < Date.Today Then
                            situacaoPgto = "A receber. Em atraso"
                        Else
                            situacaoPgto = "A receber. Em dia"
                        End If
                    Else
                        If vComprou <> vValorParcela Then
                            situacaoPgto = "Recebido R$ " & FormatNumber(vComprou, 2) & " de R$ " & FormatNumber(vValorParcela, 2) & " em Contas a receber"
                        Else
                            situacaoPgto = "Recebido R$ " & FormatNumber(vComprou, 2) & " em Contas a receber"
                        End If
                    End If

                End If
            End If
        Else
            Dim vocontasreceber As New clnContacorrente
            ds = vocontasreceber.PesquisarAReceber("idos", "=", pidOs, "R", "", "", "", False)
            For j = 0 To ds.Tables(0).Rows.Count() - 1
                vValorParcela = vValorParcela + ds.Tables(0).Rows(j).Item("valor")
                vComprou = vComprou + ds.Tables(0).Rows(j).Item("valorpago")
                ' The first row seeds the due date and later rows replace it only when earlier, so
                ' the earliest due date decides whether the order is late.
                If j = 0 OrElse CDate(ds.Tables(0).Rows(j).Item("vencimento")) < vVencimento Then vVencimento = CDate(ds.Tables(0).Rows(j).Item("vencimento"))
            Next

            If vComprou = 0 And vValorParcela = 0 Then
                situacaoPgto = "Sem registro financeiro!"
            Else
                If vComprou = 0 Then
                    If vVencimento < Date.Today Then
                        situacaoPgto = "A receber. Em atraso"
                    Else
                        situacaoPgto = "A receber. Em dia"
                    End If
                Else
                    If vComprou <> vValorParcela Then
                        situacaoPgto = "Recebido R$ " & FormatNumber(vComprou, 2) & " de R$ " & FormatNumber(vValorParcela, 2) & " em Contas a receber"
                    Else
                        situacaoPgto = "Recebido R$ " & FormatNumber(vComprou, 2) & " em Contas a receber"
                    End If

                End If
            End If
        End If
        ds.Dispose()
    End Function

    ''' <summary>
    ''' Returns the total of the order's budget only when exactly one budget record matches the
    ''' order; none or several give 0, which also keeps situacaoPgto from running for that row.
    ''' </summary>
    Private Function valorOS(ByVal pIdos As Integer) As Decimal
        Dim vocontasreceber As New clnOrcamentosserv
        Dim vTotal As Decimal = 0
        vocontasreceber.Buscar("idos", pIdos)
        If vocontasreceber.NumRegistros = 1 Then
            vTotal = vocontasreceber.valortotal
        End If
        vocontasreceber = Nothing
        valorOS = vTotal
    End Function

    Private Sub frmConsultaServicos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter on any control other than dgvOs is swallowed and sent as Tab to move focus. On the
        ' grid it confirms through btnOK_Click, but only when lblCodigo holds a number.
        If e.KeyChar = Convert.ToChar(13) Then
            If Me.ActiveControl IsNot dgvOs Then
                e.Handled = True
                SendKeys.Send("{TAB}")
            Else
                If IsNumeric(lblCodigo.Text) Then btnOK_Click(sender, e)
            End If
        End If
    End Sub

End Class
