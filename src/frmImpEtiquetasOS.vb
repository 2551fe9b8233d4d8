' Prints service-order labels onto a sheet laid out by a label template record. On load the combo
' is filled with templates whose uso is 1, and leaving the combo turns the typed description into
' the template id kept in vidEtiqueta. Confirming rebuilds a temporary label table with the
' requested number of copies of the order shown on frmOrdemServico, loads it into dsPrint, and
' hands a PrintDocument to either a print dialog or a preview window. The PrintPage handler
' rpEtiqueta then walks dsPrint through the shared cursor registroAtual, filling one grid page per
' call, with retornaConteudo supplying each text line.
Imports System.Drawing.Printing

Public Class frmImpEtiquetasOS

    Private WithEvents pdoc As New PrintDocument
    ''' <summary>
    ''' Index of the next dsPrint row to draw. It is kept between PrintPage calls so each page
    ''' resumes where the previous one stopped, and imprimeEtiquetas resets it to 0 before each run.
    ''' </summary>
    Private registroAtual As Integer = 0
    Private dsPrint As DataSet
    ''' <summary>
    ''' Row count of dsPrint, refreshed by rpEtiqueta at the start of each page and used as the loop
    ''' bound there.
    ''' </summary>
    Private qtdRegistros As Integer
    ''' <summary>
    ''' Equals 1 only while the first page of a run is being laid out, because rpEtiqueta adds 1 for
    ''' every grid row it processes. As a result the start row and column boxes affect only the
    ''' first page.
    ''' </summary>
    Private paginaAtual As Integer = 1
    Private RelatorioTitulo As String
    ''' <summary>
    ''' Id of the chosen template. It is set only by cboetiquetas_LostFocus and read both for the
    ''' paper size and by rpEtiqueta.
    ''' </summary>
    Private vidEtiqueta As Integer

    Private Sub frmImpEtiquetasOS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        ' EncheCombo fills the combo first, but carregaEtiquetasOS clears it right after. The list
        ' the user finally sees holds only templates with uso = 1.
        EncheCombo(cboetiquetas, "tbetiquetas", "descricao", 0, 1)
        vidEtiqueta = 0
        carregaEtiquetasOS()
    End Sub

    Private Sub txtqtd_LostFocus(sender As Object, e As EventArgs) Handles txtqtd.LostFocus
        ' Any non-numeric text becomes "0", and numeric text is rounded to a whole number. For
        ' example "abc" becomes "0" and "007" becomes "7". This keeps the later CInt in
        ' imprimeEtiquetas from failing.
        If Not IsNumeric(txtqtd.Text) Then txtqtd.Text = "0"
        txtqtd.Text = CStr(CInt(txtqtd.Text))
    End Sub

    Private Sub txtqtd_TextChanged(sender As Object, e As EventArgs) Handles txtqtd.TextChanged

    End Sub

    Private Sub cboetiquetas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboetiquetas.SelectedIndexChanged

    End Sub

    Private Sub cboetiquetas_LostFocus(sender As Object, e As EventArgs) Handles cboetiquetas.LostFocus
        ' An empty combo leaves vidEtiqueta unchanged.
        If cboetiquetas.Text = "" Then Exit Sub
        Dim objEtiqueta As New clnEtiquetas
        objEtiqueta.Buscar("descricao", cboetiquetas.Text)
        ' A description with no matching template is cleared, which then blocks cmdConfirma until
        ' a valid one is picked. A match stores its id for printing.
        If objEtiqueta.NumRegistros = 0 Then
            MsgBox("Etiqueta não cadastrada", MsgBoxStyle.Information, Text)
            cboetiquetas.Text = ""
            objEtiqueta = Nothing
        Else
            vidEtiqueta = objEtiqueta.idetiqueta
            objEtiqueta = Nothing
        End If
    End Sub

    Private Sub carregaEtiquetasOS()
        Dim objEtiqueta As New clnEtiquetas
        ' Only templates whose uso column equals 1 are listed. This matches the only branch of
        ' retornaConteudo that produces text.
        Dim dsDados As DataSet = objEtiqueta.Pesquisar("uso", "=", CStr(1), "")
        cboetiquetas.Items.Clear()
        For i As Integer = 0 To dsDados.Tables(0).Rows.Count - 1
            cboetiquetas.Items.Add(dsDados.Tables(0).Rows(i)("descricao"))
        Next
        dsDados.Dispose()
        objEtiqueta = Nothing
    End Sub

    Private Sub cmdConfirma_Click(sender As Object, e As EventArgs) Handles cmdConfirma.Click
        ' Printing needs a template description. The quantity falls back to 1 when it is not
        ' numeric.
        If cboetiquetas.Text = "" Then
            MsgBox("Selecione o modelo de etiqueta a utilizar", MsgBoxStyle.Exclamation, Text)
            cboetiquetas.Focus()
        Else
            If Not IsNumeric(txtqtd.Text) Then txtqtd.Text = "1"
            ' The button is disabled and a wait cursor shown for the whole print or preview. This
            ' stops a second click from starting another run while the dialog is open.
            cmdConfirma.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            imprimeEtiquetas()
            Me.Cursor = Cursors.Default
            cmdConfirma.Enabled = True
        End If
    End Sub

    Private Sub imprimeEtiquetas()
        ' Both layout counters are reset so the first page again applies the start row and column.
        paginaAtual = 1
        Dim objImpEtiqueta As New clnImpEtiquetaOS
        ' The temporary label table is emptied and then refilled with one row per requested copy.
        ' Every copy uses the order code in frmOrdemServico's txtCodigo, so a quantity of 3 gives
        ' three identical labels. A quantity of 0 gives none, which leads to the "no records"
        ' branch below.
        objImpEtiqueta.apagatiquetastemp()
        For i As Integer = 1 To CInt(txtqtd.Text)
            objImpEtiqueta.geraetiquetastemp(CInt(My.Forms.frmOrdemServico.txtCodigo.Text), 1)
        Next
        dsPrint = objImpEtiqueta.PesquisarEtiquetasOS()
        If dsPrint.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Text)
            dsPrint.Dispose()
            ' With nothing to print the message is shown and this form closes.
            Close()
        Else
            Try
                Dim documento As New PrintDocument
                registroAtual = 0
                ' rpEtiqueta is called once per page until it sets HasMorePages to False.
                AddHandler documento.PrintPage, AddressOf rpEtiqueta
                Dim objPapel As New clnEtiquetas
                ' The paper size is set only when the template is found. Otherwise the printer's
                ' default size stays in place.
                objPapel.Buscar("idetiqueta", vidEtiqueta)
                ' Template paper size in centimetres, converted to hundredths of an inch.
                If objPapel.NumRegistros > 0 Then documento.DefaultPageSettings.PaperSize = New PaperSize("Etiqueta", CInt(objPapel.largurapapel * 1000 / 25.4), CInt(objPapel.alturapapel * 1000 / 25.4))
                objPapel = Nothing
                ' RadioButton2 sends the job straight to a printer chosen in the dialog, and it
                ' prints only on OK. Any other choice opens a maximized preview at 100% zoom.
                If RadioButton2.Checked Then
                    Dim dlgImpressora As New PrintDialog
                    dlgImpressora.Document = documento
                    Dim resultado As DialogResult = dlgImpressora.ShowDialog()
                    If resultado = Windows.Forms.DialogResult.OK Then documento.Print()
                    dlgImpressora.Dispose()
                Else
                    Dim dlgVisualizar As New PrintPreviewDialog
                    dlgVisualizar.Document = documento
                    dlgVisualizar.PrintPreviewControl.Zoom = 1
                    dlgVisualizar.Text = "Etiquetas"
                    dlgVisualizar.ShowIcon = False
                    dlgVisualizar.WindowState = FormWindowState.Maximized
                    dlgVisualizar.ShowInTaskbar = True
                    dlgVisualizar.ShowDialog()
                    dlgVisualizar.Dispose()
                End If
                documento.Dispose()
            Catch ex As Exception
                ' Any error from building the document or printing is shown with its stack trace,
                ' and the form stays open.
                MsgBox(ex.Message & vbCrLf & ex.StackTrace, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    Private Sub rpEtiqueta(sender As Object, Relatorio As PrintPageEventArgs)
        ' All coordinates below are in millimetres. For that reason template values stored in
        ' centimetres are multiplied by 10.
        Relatorio.Graphics.PageUnit = GraphicsUnit.Millimeter
        Dim formato As New StringFormat
        formato.FormatFlags = StringFormatFlags.DirectionRightToLeft
        Dim formatoTexto As New StringFormat
        Dim fonte1, fonte2, fonte3, fonte4, fonte5, fonte6 As Font
        Dim caneta As New Pen(Color.LightGray, 0.2F)
        Dim linhasCalculadas As Integer = 1
        Dim nomeFonte1 As String = "Arial Narrow"
        Dim nomeFonte2 As String = "Arial Narrow"
        Dim nomeFonte3 As String = "Arial Narrow"
        Dim nomeFonte4 As String = "Arial Narrow"
        Dim nomeFonte5 As String = "Arial Narrow"
        Dim nomeFonte6 As String = "Arial Narrow"
        ' Once every row has been drawn, the cursor and page counter start over. This way a second
        ' pass over the same document, such as printing from the preview window, begins again at
        ' the first record with the first-page offsets.
        If Not registroAtual < dsPrint.Tables(0).Rows.Count Then
            registroAtual = 0
            paginaAtual = 1
        End If
        Dim conteudo1 As String = ""
        Dim conteudo2 As String = ""
        Dim conteudo3 As String = ""
        Dim conteudo4 As String = ""
        Dim conteudo5 As String = ""
        Dim conteudo6 As String = ""
        Dim etiquetasPorLinha As Integer = 0
        Dim linhasPorPagina As Integer = 0
        Dim distanciaHorizontal As Decimal
        Dim distanciaVertical As Decimal
        Dim margemLateral As Decimal
        Dim margemSuperior As Decimal
        Dim larguraEtiqueta As Decimal
        Dim alturaEtiqueta As Decimal
        Dim tamanhoFonte1 As Single = 8
        Dim tamanhoFonte2 As Single = 8
        Dim tamanhoFonte3 As Single = 8
        Dim tamanhoFonte4 As Single = 8
        Dim tamanhoFonte5 As Single = 8
        Dim tamanhoFonte6 As Single = 8
        Dim uso As Integer = 0
        Dim alturaCodBarras As Decimal = 12
        Dim larguraCodBarras As Decimal = 200
        Dim objEtiqueta As New clnEtiquetas
        objEtiqueta.Buscar("idetiqueta", vidEtiqueta)
        ' If the template is missing, only the message appears. HasMorePages stays at its default
        ' of False, so the page is left blank and printing ends.
        If objEtiqueta.NumRegistros = 0 Then
            MsgBox("A etiqueta selecionada não foi encontrada", MsgBoxStyle.Information, Me.Text)
        Else
            uso = objEtiqueta.uso
            alturaCodBarras = objEtiqueta.alturacb
            larguraCodBarras = objEtiqueta.larguracb
            ' Example of the unit conversion: a 21 cm wide template gives 21 * 1000 / 25.4 =
            ' 826.77, stored as 827 hundredths of an inch.
            Relatorio.PageSettings.PaperSize = New PaperSize("Etiqueta", CInt(objEtiqueta.largurapapel * 1000 / 25.4), CInt(objEtiqueta.alturapapel * 1000 / 25.4))
            Relatorio.PageSettings.PaperSize.Height = CInt(objEtiqueta.alturapapel * 1000 / 25.4)
            Relatorio.PageSettings.PaperSize.Width = CInt(objEtiqueta.largurapapel * 1000 / 25.4)
            ' Vertical offsets in mm of the six text lines inside a label, spaced 4 mm apart from
            ' the top edge.
            Dim deslocamento1 As Single = 0.2F
            Dim deslocamento2 As Single = 4.2F
            Dim deslocamento3 As Single = 8.2F
            Dim deslocamento4 As Single = 12.2F
            Dim deslocamento5 As Single = 16.2F
            Dim deslocamento6 As Single = 20.2F
            etiquetasPorLinha = objEtiqueta.etiquetaporlinha
            linhasPorPagina = objEtiqueta.linhasporpagina
            ' Pitches, margins and label size are converted from cm to mm. For example, a vertical
            ' pitch of 2.5 becomes 25 mm between row tops.
            distanciaHorizontal = objEtiqueta.distanciahorizontal * 10
            distanciaVertical = objEtiqueta.distanciavertical * 10
            margemLateral = objEtiqueta.margemlateral * 10
            margemSuperior = objEtiqueta.margemsuperior * 10
            larguraEtiqueta = objEtiqueta.larguradaetiqueta * 10
            alturaEtiqueta = objEtiqueta.alturadaetiqueta * 10
            ' Missing font names keep Arial Narrow and sizes of 0 or less keep 8 points. A nonzero
            ' bold flag turns on bold for that line only.
            If Not IsDBNull(objEtiqueta.nf1) Then nomeFonte1 = objEtiqueta.nf1
            If Not IsDBNull(objEtiqueta.nf2) Then nomeFonte2 = objEtiqueta.nf2
            If Not IsDBNull(objEtiqueta.nf3) Then nomeFonte3 = objEtiqueta.nf3
            If Not IsDBNull(objEtiqueta.nf4) Then nomeFonte4 = objEtiqueta.nf4
            If Not IsDBNull(objEtiqueta.nf5) Then nomeFonte5 = objEtiqueta.nf5
            If Not IsDBNull(objEtiqueta.nf6) Then nomeFonte6 = objEtiqueta.nf6
            If objEtiqueta.tf1 > 0 Then tamanhoFonte1 = CSng(objEtiqueta.tf1)
            If objEtiqueta.tf2 > 0 Then tamanhoFonte2 = CSng(objEtiqueta.tf2)
            If objEtiqueta.tf3 > 0 Then tamanhoFonte3 = CSng(objEtiqueta.tf3)
            If objEtiqueta.tf4 > 0 Then tamanhoFonte4 = CSng(objEtiqueta.tf4)
            If objEtiqueta.tf5 > 0 Then tamanhoFonte5 = CSng(objEtiqueta.tf5)
            If objEtiqueta.tf6 > 0 Then tamanhoFonte6 = CSng(objEtiqueta.tf6)
            Dim estilo1 As FontStyle
            estilo1 = FontStyle.Regular
            If objEtiqueta.bf1 <> 0 Then estilo1 = FontStyle.Bold
            Dim estilo2 As FontStyle
            estilo2 = FontStyle.Regular
            If objEtiqueta.bf2 <> 0 Then estilo2 = FontStyle.Bold
            Dim estilo3 As FontStyle
            estilo3 = FontStyle.Regular
            If objEtiqueta.bf3 <> 0 Then estilo3 = FontStyle.Bold
            Dim estilo4 As FontStyle
            estilo4 = FontStyle.Regular
            If objEtiqueta.bf4 <> 0 Then estilo4 = FontStyle.Bold
            Dim estilo5 As FontStyle
            estilo5 = FontStyle.Regular
            If objEtiqueta.bf5 <> 0 Then estilo5 = FontStyle.Bold
            Dim estilo6 As FontStyle
            estilo6 = FontStyle.Regular
            If objEtiqueta.bf6 <> 0 Then estilo6 = FontStyle.Bold
            fonte1 = New Font(nomeFonte1, tamanhoFonte1, estilo1)
            fonte2 = New Font(nomeFonte2, tamanhoFonte2, estilo2)
            fonte3 = New Font(nomeFonte3, tamanhoFonte3, estilo3)
            fonte4 = New Font(nomeFonte4, tamanhoFonte4, estilo4)
            fonte5 = New Font(nomeFonte5, tamanhoFonte5, estilo5)
            fonte6 = New Font(nomeFonte6, tamanhoFonte6, estilo6)
            linhasCalculadas = CInt(Relatorio.MarginBounds.Height / distanciaVertical)
            qtdRegistros = dsPrint.Tables(0).Rows.Count
            Dim posicaoY As Decimal = margemSuperior
            Dim linhaAtual As Integer = 0
            Dim linhaInicial As Integer = 1
            Dim colunaInicial As Integer = 1
            ' Start row and column are read only on the first page. With a start row of 2, a start
            ' column of 3 and 4 labels per row, row 1 is left empty, columns 1 and 2 of row 2 are
            ' skipped, and the first label goes in column 3.
            If paginaAtual = 1 AndAlso IsNumeric(txtLinhaInicial.Text) Then linhaInicial = CInt(txtLinhaInicial.Text)
            If paginaAtual = 1 AndAlso IsNumeric(txtColunaInicial.Text) Then colunaInicial = CInt(txtColunaInicial.Text)
            ' A page ends when it has filled linhasPorPagina rows or every record has been used.
            Do While linhaAtual < linhasPorPagina AndAlso Not registroAtual > qtdRegistros - 1
                Dim posicaoX As Decimal = margemLateral
                linhaAtual += 1
                ' Rows before the start row still advance posicaoY, so later labels stay in line
                ' with the sheet grid. Resetting linhaInicial to 1 makes the skip happen only
                ' once.
                If Not linhaAtual < linhaInicial Then
                    linhaInicial = 1
                    For coluna As Integer = 1 To etiquetasPorLinha
                        ' Skipped columns still advance posicaoX. colunaInicial is reset after the
                        ' first label that is placed, so it affects only the first row printed.
                        If Not coluna < colunaInicial Then
                            colunaInicial = 1
                            Dim retangulo As New Rectangle(CInt(posicaoX), CInt(posicaoY), CInt(larguraEtiqueta), CInt(alturaEtiqueta))
                            ' A row may have more cells than records left. Those cells still
                            ' advance the cursor but draw nothing, so the closing test sees
                            ' registroAtual past the end.
                            If Not registroAtual > qtdRegistros - 1 Then
                                Relatorio.Graphics.DrawRectangle(caneta, retangulo)
                                ' Each of the six lines draws only when its content code is above
                                ' 0. The text starts 0.5 mm inside the label border.
                                If objEtiqueta.c1 > 0 Then
                                    conteudo1 = retornaConteudo(objEtiqueta.uso, objEtiqueta.c1, registroAtual, CInt(objEtiqueta.larguradaetiqueta))
                                    ' Content equal to "BARRAS" is not drawn as text.
                                    If conteudo1 <> "BARRAS" Then
                                        Relatorio.Graphics.DrawString(conteudo1, fonte1, Brushes.Black, CSng(posicaoX + 0.5), CSng(posicaoY) + deslocamento1, formatoTexto)
                                    End If
                                End If
                                If objEtiqueta.c2 > 0 Then
                                    conteudo2 = retornaConteudo(objEtiqueta.uso, objEtiqueta.c2, registroAtual, CInt(objEtiqueta.larguradaetiqueta))
                                    If conteudo2 <> "BARRAS" Then
                                        Relatorio.Graphics.DrawString(conteudo2, fonte2, Brushes.Black, CSng(posicaoX + 0.5), CSng(posicaoY) + deslocamento2, formatoTexto)
                                    End If
                                End If
                                If objEtiqueta.c3 > 0 Then
                                    conteudo3 = retornaConteudo(objEtiqueta.uso, objEtiqueta.c3, registroAtual, CInt(objEtiqueta.larguradaetiqueta))
                                    If conteudo3 <> "BARRAS" Then
                                        Relatorio.Graphics.DrawString(conteudo3, fonte3, Brushes.Black, CSng(posicaoX + 0.5), CSng(posicaoY) + deslocamento3, formatoTexto)
                                    End If
                                End If
                                If objEtiqueta.c4 > 0 Then
                                    conteudo4 = retornaConteudo(objEtiqueta.uso, objEtiqueta.c4, registroAtual, CInt(objEtiqueta.larguradaetiqueta))
                                    If conteudo4 <> "BARRAS" Then
                                        Relatorio.Graphics.DrawString(conteudo4, fonte4, Brushes.Black, CSng(posicaoX + 0.5), CSng(posicaoY) + deslocamento4, formatoTexto)
                                    End If
                                End If
                                If objEtiqueta.c5 > 0 Then
                                    conteudo5 = retornaConteudo(objEtiqueta.uso, objEtiqueta.c5, registroAtual, CInt(objEtiqueta.larguradaetiqueta))
                                    If conteudo5 <> "BARRAS" Then
                                        Relatorio.Graphics.DrawString(conteudo5, fonte5, Brushes.Black, CSng(posicaoX + 0.5), CSng(posicaoY) + deslocamento5, formatoTexto)
                                    End If
                                End If
                                If objEtiqueta.c6 > 0 Then
                                    conteudo6 = retornaConteudo(objEtiqueta.uso, objEtiqueta.c6, registroAtual, CInt(objEtiqueta.larguradaetiqueta))
                                    If conteudo6 <> "BARRAS" Then
                                        Relatorio.Graphics.DrawString(conteudo6, fonte6, Brushes.Black, CSng(posicaoX + 0.5), CSng(posicaoY) + deslocamento6, formatoTexto)
                                    End If
                                End If
                            End If
                            ' The cursor advances once per used cell, whether or not a record was
                            ' drawn in it.
                            registroAtual += 1
                        End If
                        posicaoX += distanciaHorizontal
                    Next
                End If
                posicaoY += distanciaVertical
                paginaAtual += 1
                ' HasMorePages is rewritten on every row, so the value left by the last row
                ' decides. It is True only when this page reached its row limit and records
                ' remain.
                If linhaAtual >= linhasPorPagina And registroAtual <= qtdRegistros - 1 Then
                    Relatorio.HasMorePages = True
                Else
                    Relatorio.HasMorePages = False
                End If
            Loop
            ' Fonts are created and disposed on every page, because each call reads the template
            ' again.
            fonte1.Dispose()
            fonte2.Dispose()
            fonte3.Dispose()
            fonte4.Dispose()
            fonte5.Dispose()
            fonte6.Dispose()
        End If
        caneta.Dispose()
        formato.Dispose()
        formatoTexto.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the text for one label line from the current dsPrint row. The content codes 1 to 9
    ''' pick the order number, customer, entry date, equipment type, voltage, contact, phone, defect
    ''' and promised date, with their prefixes. A null column gives an empty string, and so does any
    ''' uso other than 1.
    ''' </summary>
    Private Function retornaConteudo(pUso As Integer, pConteudo As Integer, pregistroAtual As Integer, pLarguraEtiqueta As Integer) As String
        Dim retorno As String = ""
        Select Case pUso
            Case 1
                If pConteudo = 1 Then
                    ' The order number is zero-padded to six digits. For example, 123 is shown as
                    ' "Nº OS: 000123".
                    If Not IsDBNull(dsPrint.Tables(0).Rows(pregistroAtual)("idos")) Then retorno = "Nº OS: " & CInt(dsPrint.Tables(0).Rows(pregistroAtual)("idos")).ToString("000000")
                ElseIf pConteudo = 2 Then
                    If Not IsDBNull(dsPrint.Tables(0).Rows(pregistroAtual)("nomerazao")) Then retorno = CStr(dsPrint.Tables(0).Rows(pregistroAtual)("nomerazao"))
                ElseIf pConteudo = 3 Then
                    If Not IsDBNull(dsPrint.Tables(0).Rows(pregistroAtual)("dataentrada")) Then retorno = "Entrada: " & FormatDateTime(CDate(dsPrint.Tables(0).Rows(pregistroAtual)("dataentrada")), DateFormat.ShortDate)
                ElseIf pConteudo = 4 Then
                    If Not IsDBNull(dsPrint.Tables(0).Rows(pregistroAtual)("tipoequipamento")) Then retorno = CStr(dsPrint.Tables(0).Rows(pregistroAtual)("tipoequipamento"))
                ElseIf pConteudo = 5 Then
                    If Not IsDBNull(dsPrint.Tables(0).Rows(pregistroAtual)("tensao")) Then retorno = CStr("Tensão: " & dsPrint.Tables(0).Rows(pregistroAtual)("tensao"))
                ElseIf pConteudo = 6 Then
                    If Not IsDBNull(dsPrint.Tables(0).Rows(pregistroAtual)("contato")) Then retorno = CStr("Contato: " & dsPrint.Tables(0).Rows(pregistroAtual)("contato"))
                ElseIf pConteudo = 7 Then
                    If Not IsDBNull(dsPrint.Tables(0).Rows(pregistroAtual)("telefone")) Then retorno = CStr("Fone: " & dsPrint.Tables(0).Rows(pregistroAtual)("telefone"))
                ElseIf pConteudo = 8 Then
                    If Not IsDBNull(dsPrint.Tables(0).Rows(pregistroAtual)("descdefeito")) Then retorno = CStr(dsPrint.Tables(0).Rows(pregistroAtual)("descdefeito"))
                ElseIf pConteudo = 9 Then
                    If Not IsDBNull(dsPrint.Tables(0).Rows(pregistroAtual)("prometidopara")) Then retorno = "Prometido p/:" & FormatDateTime(CDate(dsPrint.Tables(0).Rows(pregistroAtual)("prometidopara")), DateFormat.ShortDate)
                End If
                ' Text is cut to the character limit from tamanhoMaxString. Mid returns the whole
                ' string when it is shorter than that limit.
                If retorno <> "" Then retorno = Mid(retorno, 1, tamanhoMaxString(retorno, pLarguraEtiqueta))
            Case 0
            Case 2
        End Select
        Return retorno
    End Function

    Private Sub frmImpEtiquetasOS_LostFocus(sender As Object, e As EventArgs) Handles Me.LostFocus

    End Sub

    ''' <summary>
    ''' The character limit depends only on the label width passed in, in whole centimetres. For
    ''' example, a width of 5 gives CInt(5 * 20 / 3.1) = CInt(32.26) = 32 characters.
    ''' </summary>
    Private Function tamanhoMaxString(pString As String, pLargura As Integer) As Integer
        Dim tamanho As Integer = pString.Length
        tamanho = CInt(pLargura * 20 / 3.1)
        Return tamanho
    End Function

End Class
