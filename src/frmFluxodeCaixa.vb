' Shows a year's cash-flow totals and prints a month-by-month landscape report of it, in either
' forecast or realized mode. Changing the year or the mode makes clnContacorrente recompute the
' receipt and expense totals into two labels, which the report later reads back for its closing
' lines. Printing loads the year's rows into dsPrint and shows a preview whose PrintPage handler
' draws one page per call. Each page draws the header and month columns, then walks rows grouped
' by tipo, then conta, putting each row's value in its month column and printing per-tipo
' subtotals. Form-level fields carry the next row, page number, month columns and running sums
' from one page call to the next.
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing
Imports System.Drawing.Printing.PrintDocument

Public Class frmFluxodeCaixa
    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rows for the report, filled by imprimeFluxoDeCaixa. The drawing loops compare each row with
    ''' the next, so rows of one tipo and, within it, one conta must be adjacent.
    ''' </summary>
    Private dsPrint As DataSet
    Private qtdRegistros As Integer
    ''' <summary>
    ''' Passed to Rodape; it goes up by one for each extra page and is set back to 1 when printing
    ''' starts and after the last row.
    ''' </summary>
    Private paginaAtual As Integer = 1
    Private RelatorioTitulo As String
    Private vTabela As String
    Private vTitulo As String

    Private fonteNormal As Font
    Private vidatual As Integer

    Private vdatamovimento As String = ""

    ''' <summary>
    ''' Index of the next dataset row to print. Being form-level, it carries over between PrintPage
    ''' calls so each page continues where the previous one stopped.
    ''' </summary>
    Private registroAtualFluxo As Integer = 0

    ''' <summary>
    ''' Horizontal step between month columns, also used to place the Total column one step right of
    ''' December.
    ''' </summary>
    Private vDistanciaCol As Integer = 65
    Private vTotalEntradas As Double = 0.0
    Private vTotalSaidas As Double = 0.0
    Private vSaldo As Double = 0.0
    Private vSaldoAtual As Double = 0.0
    ''' <summary>
    ''' Values of the conta being drawn, one slot per month (index = mes - 1). They are summed into
    ''' that conta's row total and then cleared by zeraMes.
    ''' </summary>
    Private vValorMes As Array = Array.CreateInstance(GetType(Double), 12)
    ''' <summary>
    ''' X offsets from the left margin for each month, recomputed on every page: 280 for January,
    ''' then +65 each, so December sits at 995 and Total at 1060.
    ''' </summary>
    Private vColunaMes As Array = Array.CreateInstance(GetType(Integer), 12)
    ''' <summary>
    ''' Per-month subtotals of the current tipo, added to by detalhe, then printed and cleared by
    ''' totalizadores.
    ''' </summary>
    Private vTotalValorMes As Array = Array.CreateInstance(GetType(Double), 12)
    Private vTipo As String = ""
    Private vContabil As String = ""
    Private vTotalAno As Double = 0.0
    ''' <summary>
    ''' Becomes true once any printed row has retirada set and stays true for the rest of that
    ''' print, which adds the ¹ footnote on the last page. atualizaValores sets it back to False.
    ''' </summary>
    Private vExisteRetirada As Boolean = False
    ''' <summary>
    ''' Lists every year from 2015 through the current one and selects the last. Setting
    ''' SelectedIndex raises SelectedIndexChanged, so the total labels are filled as soon as the
    ''' form opens.
    ''' </summary>
    Private Sub frmFluxodeCaixa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Ano As Integer = Year(Date.Today)

        For i As Integer = 2015 To Ano
            cboAno.Items.Add(i)
        Next
        cboAno.SelectedIndex = cboAno.Items.Count - 1
        ConfigForm(Me)
    End Sub

    Private WithEvents pdoc As PrintDocument = New PrintDocument

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        imprimeFluxoDeCaixa()

    End Sub

    Private Sub cboAno_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAno.SelectedIndexChanged
        ' Only numeric year text triggers a recalculation; otherwise the labels keep their
        ' previous values.
        If IsNumeric(cboAno.Text) Then
            atualizaValores(CInt(cboAno.Text))
        End If
    End Sub

    ''' <summary>
    ''' Uses a single clnContacorrente twice: the RECEITAS call fills totalentradas and the DESPESAS
    ''' call fills totalsaidas, in the mode chosen by the radio buttons. The labels it sets are read
    ''' back, and parsed with CDbl, on the report's last page. So they must reflect the same year
    ''' and mode as the printed rows.
    ''' </summary>
    Private Sub atualizaValores(ByVal pAno As Integer)

        Dim pCaixa As New clnContacorrente
        vExisteRetirada = False
        If rbPrevisto.Checked = True Then
            pCaixa.CalcularFluxoDeCaixaPrevisto("ano", "=", pAno, "RECEITAS")
            lblentradas.Text = FormatNumber(pCaixa.totalentradas, 2)


            pCaixa.CalcularFluxoDeCaixaPrevisto("ano", "=", pAno, "DESPESAS")
            lblsaidas.Text = FormatNumber(pCaixa.totalsaidas, 2)

        Else
            pCaixa.CalcularFluxoDeCaixaRealizado("ano", "=", pAno, "RECEITAS")
            lblentradas.Text = FormatNumber(pCaixa.totalentradas, 2)


            pCaixa.CalcularFluxoDeCaixaRealizado("ano", "=", pAno, "DESPESAS")
            lblsaidas.Text = FormatNumber(pCaixa.totalsaidas, 2)

        End If


    End Sub

    ''' <summary>
    ''' Resets the row and page position so a new print starts at the first row. It picks the title
    ''' and the query by mode, builds a landscape document with a top margin of 50 and a left margin
    ''' of 30, and shows it in a modal, maximized preview. Any exception while previewing is shown
    ''' with its stack trace.
    ''' </summary>
    Private Sub imprimeFluxoDeCaixa()
        paginaAtual = 1
        registroAtualFluxo = 0
        If rbPrevisto.Checked = True Then
            vTitulo = "FLUXO DE CAIXA PREVISTO [ " + cboAno.Text + " ]"
        Else
            vTitulo = "FLUXO DE CAIXA REALIZADO [ " + cboAno.Text + " ]"
        End If

        vdatamovimento = ""
        Dim clnCaixa As New clnContacorrente
        If rbPrevisto.Checked Then
            dsPrint = clnCaixa.PesquisarFluxoDeCaixaPrevisto("ano", "=", cboAno.Text)
        Else
            dsPrint = clnCaixa.PesquisarFluxoDeCaixaRealizado("ano", "=", cboAno.Text)
        End If


        ' Both totals are zeroed here before the first page is drawn.
        qtdRegistros = dsPrint.Tables(0).Rows.Count
        vTotalEntradas = 0.0
        vTotalSaidas = 0.0

        Try

            Dim Doc As New PrintDocument

            With Doc.DefaultPageSettings
                .Landscape = True
                .Margins.Top = 50
                .Margins.Left = 30
            End With
            ' Each page the preview needs raises PrintPage, which is handled by
            ' rptFluxoDeCaixaPrevisto.
            AddHandler Doc.PrintPage, AddressOf Me.rptFluxoDeCaixaPrevisto

            Dim PreviewDlg As New PrintPreviewDialog
            PreviewDlg.Document = Doc
            PreviewDlg.PrintPreviewControl.Zoom = 1
            PreviewDlg.Text = "Impressão do fluxo de caixa previsto do ano de " + cboAno.Text
            PreviewDlg.ShowIcon = False
            PreviewDlg.WindowState = FormWindowState.Maximized
            PreviewDlg.ShowInTaskbar = True
            PreviewDlg.ShowDialog()
            PreviewDlg.Dispose()
            Doc.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' PrintPage handler, called once per page until HasMorePages stays False. Starting at
    ''' registroAtualFluxo, it draws rows until the bottom margin or the last row. vdesloca counts
    ''' lines from the top of the body, and each y position is linha + vdesloca × title-font height.
    ''' </summary>
    Private Sub rptFluxoDeCaixaPrevisto(ByVal sender As Object, ByVal Relatorio As System.Drawing.Printing.PrintPageEventArgs)
        Relatorio.PageSettings.Landscape = False
        Relatorio.PageSettings.Landscape = True
        Dim MargemEsquerda As Single = Relatorio.MarginBounds.Left
        Dim MargemSuperior As Single = Relatorio.MarginBounds.Top
        Dim MargemDireita As Single = Relatorio.MarginBounds.Right + 30
        Dim MargemInferior As Single = Relatorio.MarginBounds.Bottom
        Dim PenDaLinha As New Pen(Color.Black, 1)
        Dim vLinha As Integer = 1
        Dim vdesloca As Integer = 0
        Dim vLinhaAtual As Integer = 0
        Dim vFontePadrao As String = "Verdana"
        Dim vfonte As String = "Arial"
        Dim vRegistroAtual As Integer = registroAtualFluxo
        Dim vTotalMes As Double = 0.0
        Dim Formatacao As New StringFormat()
        Formatacao.FormatFlags = StringFormatFlags.DirectionRightToLeft
        ' Month values and tipo subtotals start from zero on every page, so subtotals only add
        ' rows drawn since this page began.
        zeraMes()
        zeraTotalMes()
        vColunaMes(0) = 280
        vColunaMes(1) = vColunaMes(0) + vDistanciaCol
        vColunaMes(2) = vColunaMes(1) + vDistanciaCol
        vColunaMes(3) = vColunaMes(2) + vDistanciaCol
        vColunaMes(4) = vColunaMes(3) + vDistanciaCol
        vColunaMes(5) = vColunaMes(4) + vDistanciaCol
        vColunaMes(6) = vColunaMes(5) + vDistanciaCol
        vColunaMes(7) = vColunaMes(6) + vDistanciaCol
        vColunaMes(8) = vColunaMes(7) + vDistanciaCol
        vColunaMes(9) = vColunaMes(8) + vDistanciaCol
        vColunaMes(10) = vColunaMes(9) + vDistanciaCol
        vColunaMes(11) = vColunaMes(10) + vDistanciaCol
        Dim Fonte As New Font(vFontePadrao, 8)
        Dim FonteItem As New Font(vFontePadrao, 8)
        Dim FonteTitulo As New Font(vFontePadrao, 8, FontStyle.Bold)

        ' Cabecalho returns the y below the header. titulosColunas then draws the month headings,
        ' creates fonteNormal (needed by the height calculation below and by detalhe) and returns
        ' the first body y.
        Dim linha As Integer = Cabecalho(Relatorio, vTitulo, 0, 30)
        linha = titulosColunas(Relatorio, linha)

        vLinha = Relatorio.MarginBounds.Height / fonteNormal.GetHeight(Relatorio.Graphics) - 10
        qtdRegistros = dsPrint.Tables(0).Rows.Count
        Dim vFimDoRelatorio As Boolean = False
        Dim vvalor As Double = 0.0

        ' vRegistroAtual is local and restarts on every page at the form-level registroAtualFluxo,
        ' the row used for amounts.
        While vRegistroAtual <= dsPrint.Tables(0).Rows.Count - 1 And vLinhaAtual < MargemInferior
            vTipo = dsPrint.Tables(0).Rows(vRegistroAtual)("tipo")
            ' The two-line gap before a tipo heading is skipped only when drawing starts at the
            ' dataset's first row.
            If vRegistroAtual > 0 Then
                vdesloca = vdesloca + 2
            End If
            vLinhaAtual = linha + (vdesloca * FonteTitulo.GetHeight(Relatorio.Graphics))
            Relatorio.Graphics.DrawString(vTipo, FonteTitulo, Brushes.Black, MargemEsquerda, vLinhaAtual, New StringFormat)

            vdesloca = vdesloca + 1
            While vTipo = dsPrint.Tables(0).Rows(vRegistroAtual)("tipo") And vLinhaAtual < MargemInferior
                vContabil = dsPrint.Tables(0).Rows(vRegistroAtual)("conta")
                vLinhaAtual = linha + (vdesloca * FonteTitulo.GetHeight(Relatorio.Graphics))
                Relatorio.Graphics.DrawString(vContabil, fonteNormal, Brushes.Black, MargemEsquerda, vLinhaAtual, New StringFormat)
                ' Rows flagged with retirada = 1 get the conta name drawn again, with a ¹ marker,
                ' at the same position.
                If dsPrint.Tables(0).Rows(vRegistroAtual)("retirada") = 1 Then
                    Relatorio.Graphics.DrawString(vContabil + "¹", fonteNormal, Brushes.Black, MargemEsquerda, vLinhaAtual, New StringFormat)
                End If

                ' Every row of the same conta goes on one line. detalhe returns vdesloca
                ' unchanged, so each month's value lands in its own column on that line.
                While vContabil = dsPrint.Tables(0).Rows(vRegistroAtual)("conta")
                    vdesloca = detalhe(Relatorio, vLinhaAtual, registroAtualFluxo, vdesloca)

                    ' registroAtualFluxo and the local vRegistroAtual move together, so within a
                    ' page they always point at the same row.
                    registroAtualFluxo += 1
                    'CONTROLE DE PAGINACAO
                    If registroAtualFluxo > qtdRegistros - 1 Then
                        vvalor = 0.0
                        For i As Integer = 0 To 11
                            vvalor = vvalor + vValorMes(i)
                        Next
                        zeraMes()

                        ' Row total: the sum of the conta's twelve month slots, drawn in the Total
                        ' column.
                        Relatorio.Graphics.DrawString(FormatNumber(vvalor, 2), fonteNormal, Brushes.Black, MargemEsquerda + vColunaMes(11) + vDistanciaCol, vLinhaAtual, Formatacao)

                        vLinhaAtual = linha + (vdesloca * FonteTitulo.GetHeight(Relatorio.Graphics))
                        vdesloca = totalizadores(Relatorio, vLinhaAtual, registroAtualFluxo, vdesloca)
                        ' From here the line step uses a 7-point bold title font, so the closing
                        ' lines are spaced slightly closer together.
                        FonteTitulo = New Font(vFontePadrao, 7, FontStyle.Bold)
                        vdesloca = vdesloca + 4
                        vLinhaAtual = linha + (vdesloca * FonteTitulo.GetHeight(Relatorio.Graphics))
                        Relatorio.Graphics.DrawString("TOTAL RECEITAS: ", fonteNormal, Brushes.Black, MargemEsquerda, vLinhaAtual, New StringFormat)
                        Relatorio.Graphics.DrawString(lblentradas.Text, FonteTitulo, Brushes.Black, MargemEsquerda + 160, vLinhaAtual, Formatacao)

                        vdesloca = vdesloca + 1
                        vLinhaAtual = linha + (vdesloca * FonteTitulo.GetHeight(Relatorio.Graphics))
                        Relatorio.Graphics.DrawString("TOTAL DESPESAS: ", fonteNormal, Brushes.Black, MargemEsquerda, vLinhaAtual, New StringFormat)
                        Relatorio.Graphics.DrawString(lblsaidas.Text, FonteTitulo, Brushes.Black, MargemEsquerda + 160, vLinhaAtual, Formatacao)

                        vdesloca = vdesloca + 1
                        vLinhaAtual = linha + (vdesloca * FonteTitulo.GetHeight(Relatorio.Graphics))
                        Relatorio.Graphics.DrawString("SALDO: ", fonteNormal, Brushes.Black, MargemEsquerda, vLinhaAtual, New StringFormat)
                        ' The balance is recomputed from the label texts, e.g. receipts 1500 and
                        ' expenses 400 give 1100, shown with two decimals. The labels must
                        ' therefore hold numbers CDbl can parse.
                        Relatorio.Graphics.DrawString(FormatNumber(CDbl(lblentradas.Text) - CDbl(lblsaidas.Text), 2), FonteTitulo, Brushes.Black, MargemEsquerda + 160, vLinhaAtual, Formatacao)
                        vdesloca = vdesloca + 2
                        vLinhaAtual = linha + (vdesloca * FonteTitulo.GetHeight(Relatorio.Graphics))
                        Relatorio.Graphics.DrawString("* Valores não atualizados", FonteItem, Brushes.Black, MargemEsquerda, vLinhaAtual, New StringFormat)

                        If vExisteRetirada = True Then
                            vdesloca = vdesloca + 1
                            vLinhaAtual = linha + (vdesloca * FonteTitulo.GetHeight(Relatorio.Graphics))
                            Relatorio.Graphics.DrawString("¹ Retiradas/Sangrias no caixa não contabilizados como débito", FonteItem, Brushes.Black, MargemEsquerda, vLinhaAtual, New StringFormat)

                        End If
                        ' Resetting to the first row and page lets a later pass over the same
                        ' document, such as printing from the preview, start from the beginning.
                        registroAtualFluxo = 0

                        Rodape(Relatorio, paginaAtual)
                        paginaAtual = 1
                        Relatorio.HasMorePages = False
                        Exit Sub
                    Else
                        ' Once the current y reaches the bottom margin, the next page is
                        ' requested. The HasMorePages check makes sure the footer and the page
                        ' increment happen only once per page.
                        If vLinhaAtual >= MargemInferior Then
                            If Not Relatorio.HasMorePages Then
                                Relatorio.HasMorePages = True
                                Rodape(Relatorio, paginaAtual)
                                paginaAtual += 1
                            End If
                        Else
                            Relatorio.HasMorePages = False
                        End If
                    End If

                    ' The next row exists here because the last row leaves the routine above. When
                    ' its tipo differs, the subtotal line for the tipo just finished is drawn.
                    vRegistroAtual += 1
                    If vTipo <> dsPrint.Tables(0).Rows(vRegistroAtual)("tipo") Then
                        vLinhaAtual = linha + (vdesloca * FonteTitulo.GetHeight(Relatorio.Graphics))
                        vdesloca = totalizadores(Relatorio, vLinhaAtual, registroAtualFluxo, vdesloca)
                    End If

                End While
                ' After the conta's last row, its twelve month values are summed into the Total
                ' column on the same line and then cleared for the next conta.
                vvalor = 0.0
                For i As Integer = 0 To 11
                    vvalor = vvalor + vValorMes(i)
                Next
                zeraMes()
                Relatorio.Graphics.DrawString(FormatNumber(vvalor, 2), fonteNormal, Brushes.Black, MargemEsquerda + vColunaMes(11) + vDistanciaCol, vLinhaAtual, Formatacao)
                vdesloca = vdesloca + 1
                ' This y only feeds the loop tests against the bottom margin; the next drawing
                ' position is recomputed from vdesloca.
                vLinhaAtual = linha + (vdesloca * (fonteNormal.GetHeight(Relatorio.Graphics) * 2))
            End While

        End While

        ' Rows remain but the loops stopped at the margin without setting the flag, so one more
        ' page is requested. With an empty dataset this test fails and a single page holds only
        ' the header and headings.
        If Not Relatorio.HasMorePages And registroAtualFluxo <= qtdRegistros - 1 Then
            Relatorio.HasMorePages = True
            Rodape(Relatorio, paginaAtual)
            paginaAtual += 1
        End If

    End Sub

    ''' <summary>
    ''' Draws "Descrição", the twelve month abbreviations and "Total" 8 units above the given y. It
    ''' then draws a full-width rule one line lower and returns 10 below that rule. vColunaMes must
    ''' already be set, as the handler does before calling it.
    ''' </summary>
    Private Function titulosColunas(ByVal Relatorio As PrintPageEventArgs, ByVal pLinha As Integer) As Integer
        Relatorio.PageSettings.Landscape = False
        Relatorio.PageSettings.Landscape = True
        Dim MargemEsquerda As Single = Relatorio.MarginBounds.Left
        Dim MargemSuperior As Single = Relatorio.MarginBounds.Top
        Dim MargemDireita As Single = Relatorio.MarginBounds.Right + 30
        Dim MargemInferior As Single = Relatorio.MarginBounds.Bottom
        Dim PenDaLinha As New Pen(Color.Black, 1)
        Dim vFontePadrao As String = "Verdana"
        ' fonteNormal, the 7-point body font, is shared with the other drawing routines. detalhe
        ' disposes and recreates it, so this call must come before any detail row.
        fonteNormal = New Font(vFontePadrao, 7)
        Dim FonteTitulo As New Font(vFontePadrao, 8, FontStyle.Bold)
        Dim Formatacao As New StringFormat()
        Formatacao.FormatFlags = StringFormatFlags.DirectionRightToLeft

        fonteNormal = New Font(vFontePadrao, 7)
        pLinha = pLinha + FonteTitulo.GetHeight(Relatorio.Graphics)
        Relatorio.Graphics.DrawString("Descrição", fonteNormal, Brushes.Black, MargemEsquerda, pLinha - 8, New StringFormat)

        Relatorio.Graphics.DrawString("Jan", fonteNormal, Brushes.Black, MargemEsquerda + vColunaMes(0), pLinha - 8, Formatacao)
        Relatorio.Graphics.DrawString("Fev", fonteNormal, Brushes.Black, MargemEsquerda + vColunaMes(1), pLinha - 8, Formatacao)
        Relatorio.Graphics.DrawString("Mar", fonteNormal, Brushes.Black, MargemEsquerda + vColunaMes(2), pLinha - 8, Formatacao)
        Relatorio.Graphics.DrawString("Abr", fonteNormal, Brushes.Black, MargemEsquerda + vColunaMes(3), pLinha - 8, Formatacao)
        Relatorio.Graphics.DrawString("Mai", fonteNormal, Brushes.Black, MargemEsquerda + vColunaMes(4), pLinha - 8, Formatacao)
        Relatorio.Graphics.DrawString("Jun", fonteNormal, Brushes.Black, MargemEsquerda + vColunaMes(5), pLinha - 8, Formatacao)
        Relatorio.Graphics.DrawString("Jul", fonteNormal, Brushes.Black, MargemEsquerda + vColunaMes(6), pLinha - 8, Formatacao)
        Relatorio.Graphics.DrawString("Ago", fonteNormal, Brushes.Black, MargemEsquerda + vColunaMes(7), pLinha - 8, Formatacao)
        Relatorio.Graphics.DrawString("Set", fonteNormal, Brushes.Black, MargemEsquerda + vColunaMes(8), pLinha - 8, Formatacao)
        Relatorio.Graphics.DrawString("Out", fonteNormal, Brushes.Black, MargemEsquerda + vColunaMes(9), pLinha - 8, Formatacao)
        Relatorio.Graphics.DrawString("Nov", fonteNormal, Brushes.Black, MargemEsquerda + vColunaMes(10), pLinha - 8, Formatacao)
        Relatorio.Graphics.DrawString("Dez", fonteNormal, Brushes.Black, MargemEsquerda + vColunaMes(11), pLinha - 8, Formatacao)
        Relatorio.Graphics.DrawString("Total", fonteNormal, Brushes.Black, MargemEsquerda + vColunaMes(11) + vDistanciaCol, pLinha - 8, Formatacao)
        pLinha = pLinha + fonteNormal.GetHeight(Relatorio.Graphics)

        Relatorio.Graphics.DrawLine(PenDaLinha, MargemEsquerda, pLinha, MargemDireita, pLinha)

        Return pLinha + 10
    End Function

    ''' <summary>
    ''' Draws one row's amount. pLinha is the y to draw at and pLinhaAtual is the caller's line
    ''' count, which comes back unchanged. The month column is mes - 1, so mes 1 to 12 maps to slots
    ''' 0 to 11.
    ''' </summary>
    Private Function detalhe(ByVal Relatorio As PrintPageEventArgs, ByVal pLinha As Integer, ByVal pRegistroAtual As Integer, ByVal pLinhaAtual As Integer) As Integer

        Relatorio.PageSettings.Landscape = False
        Relatorio.PageSettings.Landscape = True
        Dim MargemEsquerda As Single = Relatorio.MarginBounds.Left
        Dim MargemSuperior As Single = Relatorio.MarginBounds.Top
        Dim MargemDireita As Single = Relatorio.MarginBounds.Right + 30
        Dim MargemInferior As Single = Relatorio.MarginBounds.Bottom
        Dim PenDaLinha As New Pen(Color.LightGray, 0.5)
        Dim vFontePadrao As String = "Verdana"
        fonteNormal.Dispose()
        fonteNormal = New Font(vFontePadrao, 7)
        Dim FonteTitulo As New Font(vFontePadrao, 8, FontStyle.Bold)
        Dim vdesloca As Integer = 0
        Dim Formatacao As New StringFormat()
        Formatacao.FormatFlags = StringFormatFlags.DirectionRightToLeft
        Dim vValor As Double = 0.0
        Dim vTotal As Double = 0.0
        ' For example, a row with mes = 3 writes into slot 2 and is drawn at the March column, 410
        ' from the left margin.
        Dim vMes As Integer = dsPrint.Tables(0).Rows(pRegistroAtual)("mes") - 1

        ' Realized mode reports the amount actually paid (valorpago); forecast mode reports the
        ' planned amount (valor).
        If rbRealizado.Checked Then
            vValorMes(vMes) = dsPrint.Tables(0).Rows(pRegistroAtual)("valorpago")
        Else
            vValorMes(vMes) = dsPrint.Tables(0).Rows(pRegistroAtual)("valor")
        End If


        vTipo = dsPrint.Tables(0).Rows(pRegistroAtual)("tipo")
        ' Only set from a row while still False, so one flagged row is enough to keep the footnote
        ' on.
        If vExisteRetirada = False Then
            vExisteRetirada = dsPrint.Tables(0).Rows(pRegistroAtual)("retirada")
        End If
        vContabil = dsPrint.Tables(0).Rows(pRegistroAtual)("conta")
        Relatorio.Graphics.DrawString(FormatNumber(vValorMes(vMes), 2), fonteNormal, Brushes.Black, MargemEsquerda + (vColunaMes(vMes)), pLinha, Formatacao)

        ' A light gray separator 12 below the row, starting one column width left of January (x
        ' offset 215) and running to the right margin plus 30.
        Relatorio.Graphics.DrawLine(PenDaLinha, MargemEsquerda + (vColunaMes(0) - vDistanciaCol), pLinha + 12, MargemDireita, pLinha + 12)
        ' Adds the amount to the tipo subtotal that totalizadores prints later.
        vTotalValorMes(vMes) = vTotalValorMes(vMes) + vValorMes(vMes)
        PenDaLinha.Dispose()
        FonteTitulo.Dispose()
        Formatacao.Dispose()

        Return vdesloca + pLinhaAtual
    End Function

    ''' <summary>
    ''' Moves down one body line and draws a black rule 10 below it. One line further down it prints
    ''' each month's tipo subtotal in bold and their sum in the Total column. For example, Jan 100
    ''' and Fev 50 with nothing else give a Total of 150. It then zeroes the subtotals so the next
    ''' tipo starts fresh, and returns the caller's line count plus one.
    ''' </summary>
    Private Function totalizadores(ByVal Relatorio As PrintPageEventArgs, ByVal pLinha As Integer, ByVal pRegistroAtual As Integer, ByVal pLinhaAtual As Integer) As Integer

        Relatorio.PageSettings.Landscape = False
        Relatorio.PageSettings.Landscape = True
        Dim MargemEsquerda As Single = Relatorio.MarginBounds.Left
        Dim MargemSuperior As Single = Relatorio.MarginBounds.Top
        Dim MargemDireita As Single = Relatorio.MarginBounds.Right + 30
        Dim MargemInferior As Single = Relatorio.MarginBounds.Bottom
        Dim PenDaLinha As New Pen(Color.Black, 1)
        Dim vFontePadrao As String = "Verdana"
        fonteNormal = New Font(vFontePadrao, 7)
        Dim vfonttotal As Font = New Font(vFontePadrao, 7, FontStyle.Bold)
        Dim vdesloca As Integer = 1
        Dim Formatacao As New StringFormat()
        Formatacao.FormatFlags = StringFormatFlags.DirectionRightToLeft


        pLinha = pLinha + (vdesloca * fonteNormal.GetHeight(Relatorio.Graphics))
        Relatorio.Graphics.DrawLine(PenDaLinha, MargemEsquerda, pLinha + 10, MargemDireita, pLinha + 10)
        pLinha = pLinha + (vdesloca * fonteNormal.GetHeight(Relatorio.Graphics))
        Dim vTotalTotal As Double = 0.0
        For j As Integer = 0 To 11
            Relatorio.Graphics.DrawString(FormatNumber(vTotalValorMes(j), 2), vfonttotal, Brushes.Black, MargemEsquerda + (vColunaMes(j)), pLinha, Formatacao)
            vTotalTotal = vTotalTotal + vTotalValorMes(j)
        Next
        Relatorio.Graphics.DrawString(FormatNumber(vTotalTotal, 2), vfonttotal, Brushes.Black, MargemEsquerda + vColunaMes(11) + vDistanciaCol, pLinha, Formatacao)
        vTotalTotal = 0.0
        For j As Integer = 0 To 11
            vTotalValorMes(j) = 0
            vTotalTotal = vTotalTotal + vTotalValorMes(j)
        Next

        Return vdesloca + pLinhaAtual
    End Function

    ''' <summary>
    ''' Sums the twelve month slots into vTotalAno and then calls zeraMes.
    ''' </summary>
    Private Sub impTotalAno()        'impressao do total do ano no final do relátono

        vTotalAno = 0.0
        For i As Integer = 0 To 11
            vTotalAno = vTotalAno + vValorMes(i)
        Next
        zeraMes()
    End Sub


    ''' <summary>
    ''' Clears the tipo subtotals; called at the start of every page.
    ''' </summary>
    Private Sub zeraTotalMes()
        For i As Integer = 0 To 11
            vTotalValorMes(i) = 0
        Next
    End Sub

    ''' <summary>
    ''' Clears the current conta's month values and vTotalAno. It runs after each row total is drawn
    ''' so the next conta starts from zero.
    ''' </summary>
    Private Sub zeraMes()
        For i As Integer = 0 To 11
            vValorMes(i) = 0
        Next
        vTotalAno = 0.0
    End Sub

    ''' <summary>
    ''' Switching mode reuses the year handler so the labels follow the selected mode. Toggling
    ''' raises CheckedChanged on both radio buttons, so the totals are recomputed twice.
    ''' </summary>
    Private Sub rbPrevisto_CheckedChanged(sender As Object, e As EventArgs) Handles rbPrevisto.CheckedChanged
        cboAno_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub rbRealizado_CheckedChanged(sender As Object, e As EventArgs) Handles rbRealizado.CheckedChanged
        cboAno_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Joins the help text into one string, line by line, and shows it under the given title
    ''' through ajudaContextual.
    ''' </summary>
    Private Sub btnHelpEstoque_Click(sender As Object, e As EventArgs) Handles btnHelpEstoque.Click
        Dim titulo As String = "Fluxo de Caixa"
        Dim linhas As New System.Text.StringBuilder
        linhas.Append("O CAT mostra para você o fluxo de seu dinheiro que passou pelo sistema.").Append(Environment.NewLine)
        linhas.Append("Todos os movimentos financeiros são lançados automaticamente no Caixa Diário e também em Contas a Pagar/Receber.").Append(Environment.NewLine)
        linhas.Append(" ").Append(Environment.NewLine)
        linhas.Append("Entenda:").Append(Environment.NewLine)
        linhas.Append("").Append(Environment.NewLine)
        linhas.Append("- Fluxo de Caixa - É um recurso de gestão financeira que projeta para períodos futuros todas as entradas e as saídas de recursos financeiros da empresa, indicando como será o saldo de caixa para o período projetado.").Append(Environment.NewLine)
        linhas.Append("").Append(Environment.NewLine)
        linhas.Append("- Previsto: Refere-se aos movimentos financeiros que ainda não geraram recursos em caixa, ou seja, ainda são uma 'previsão' de entrada. Entram nessa conta: Contas a Pagar e a Receber.").Append(Environment.NewLine)
        linhas.Append("").Append(Environment.NewLine)
        linhas.Append("- Realizado: São os movimentos que de fato já ocorreram. Entram nessa conta: Os movimentos do Caixa Diário (entradas e saídas), Contas Pagas e Contas Recebidas (o sistema não duplica os movimentos de contas a pagar/receber que tenham sido movimentos no caixa diário, desde que tenham sido feitas automaticamente pelo sistema. Ex.: Uma conta a receber que foi recebida em dinheiro diretamente no caixa)").Append(Environment.NewLine)
        linhas.Append("").Append(Environment.NewLine)
        linhas.Append("Nota: Os movimentos cujos códigos/contas contáveis estão assinalados como sendo apenas de retirada (sangria, etc.), não são contabilizados como Débitos na soma dos valores desse relatório").Append(Environment.NewLine)
        linhas.Append("").Append(Environment.NewLine)
        linhas.Append(" ** Importante: Se você não tem o costume de Abrir e Fechar seu caixa diariamente pelo CAT para fazer a conferência de seu caixa, dificilmente entendará esses movimentos e os valores poderão não representar a realidade de sua empresa.").Append(Environment.NewLine)

        ajudaContextual(Me, titulo, linhas.ToString)
    End Sub
End Class
