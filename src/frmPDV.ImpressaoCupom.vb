' Prints an order receipt page by page through the pdoc PrintDocument events and builds the QR
' code image that appears on that receipt. It also handles focus and key events for the quantity,
' unit price and discount entry fields. BeginPrint resets the item cursor and can show a printer
' dialog. Each PrintPage call draws the header from the first row of dsPrint, then item rows
' starting at the saved cursor, then totals, payments, the picImagem image, a message and a
' footer. It stores in vProximoItemCupom the row where the next page resumes. GerarQRCode or
' CarregarQRCode must fill picImagem before printing, because rptCupom draws whatever image it
' holds.
Imports System.Drawing.Printing
Imports System.Text
Imports MessagingToolkit.QRCode.Codec

Partial Public Class frmPDV
    Inherits System.Windows.Forms.Form

#Region "Rotinas de impressão de rpt do orçamento"

    ''' <summary>
    ''' Index in dsPrint.Tables(0) of the first item row to draw on the next page. It is set to 0 at
    ''' BeginPrint and after the last page, and is advanced once the item loop ends.
    ''' </summary>
    Private vProximoItemCupom As Integer = 0


    ''' <summary>
    ''' Runs once per printed page. Every y coordinate is computed as vY + contador * line height,
    ''' so contador counts text lines below the header. The header, payments and footer are redrawn
    ''' on every page, while the items continue from vProximoItemCupom.
    ''' </summary>
    Private Sub rptCupom(ByVal sender As Object, ByVal Relatorio As PrintPageEventArgs) Handles pdoc.PrintPage

        Dim vMaxCaracteresPermitido As Integer

        ' The line width in characters sets the separator length and picks the column layout. At
        ' 44 the wide layout adds the product code and discount columns; on 57mm paper the width
        ' drops to 36 and the narrow layout is used.
        vMaxCaracteresPermitido = 44

        Dim MargemEsquerda As Single = 0
        Dim MargemSuperior As Single = Relatorio.MarginBounds.Top
        Dim MargemDireita As Single = Relatorio.MarginBounds.Right
        Dim MargemInferior As Single = Relatorio.MarginBounds.Bottom
        Dim formato As New StringFormat
        formato.FormatFlags = StringFormatFlags.DirectionRightToLeft

        If vCupom57mm = True Then vMaxCaracteresPermitido = 36

        Dim barcodeEnt As Drawing.Font
        Dim barcodeTam As Drawing.Font
        Dim Fonte10 As Drawing.Font
        Dim Fonte10Negrito As Drawing.Font

        Dim caneta As New Pen(Color.Black, 1)

        Dim vQtdLinhas As Integer = 1
        Dim contador As Integer = 0
        Dim vPosY As Integer = 0

        Dim vNomeFonteMenor As String = "Courier New"
        Dim vNomeFonteMaior As String = "Courier New"
        Dim vItemQtd As Integer = 0
        Dim vMudouPagina As Boolean = False

        ' All fonts are 6pt Courier New. barcodeTam's height is the unit for every vertical step
        ' on the page.
        Fonte10 = New Font(vNomeFonteMenor, 6)
        barcodeTam = New Font(vNomeFonteMenor, 6)
        barcodeEnt = New Font(vNomeFonteMaior, 6)
        Fonte10Negrito = New Font(vNomeFonteMenor, 6, FontStyle.Bold)

        Dim DrawFormat As New StringFormat
        DrawFormat.Alignment = StringAlignment.Far

        Dim vNomeCliente As String
        Dim vCodOrcamento As String
        Dim vDataHora As String
        Dim vCelular As String
        Dim vCPFCNPJ As String = ""
        Dim vMsgRelat As String
        Dim vCondicaoPgto As String

        ' vItemQtd is still 0 here, so the header fields always come from the first row and an
        ' empty table fails at this point. Mid keeps at most 40 characters of the name.
        vNomeCliente = Mid(dsPrint.Tables(0).Rows(vItemQtd).Item("nomerazao"), 1, 40)
        vCodOrcamento = dsPrint.Tables(0).Rows(vItemQtd).Item("idorcamento")
        vDataHora = dsPrint.Tables(0).Rows(vItemQtd).Item("dataorcamento") & " " & dsPrint.Tables(0).Rows(vItemQtd).Item("horarioorcamento")
        vCelular = dsPrint.Tables(0).Rows(vItemQtd).Item("telefonecelular")
        vCPFCNPJ = MascaraCpfCnpj(dsPrint.Tables(0).Rows(vItemQtd).Item("cpf"), dsPrint.Tables(0).Rows(vItemQtd).Item("naturezajuridica"))
        vMsgRelat = ""


        Dim vY As Object

        ' The value CabecalhoCupom returns becomes the base y for every following line on the
        ' page.
        vY = CabecalhoCupom(Relatorio, "OPERAÇÃO Nº " & vCodOrcamento, 10)

        ' contador is 0 here, so the client line sits exactly at vY.
        vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))

        Relatorio.Graphics.DrawString("Cliente: " & vNomeCliente, barcodeTam, Brushes.Black, MargemEsquerda, vPosY, New StringFormat)

        contador = contador + 1
        vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))
        Relatorio.Graphics.DrawString("CPF/CNPJ: " & vCPFCNPJ, barcodeTam, Brushes.Black, MargemEsquerda, vPosY, New StringFormat)

        contador = contador + 1
        vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))
        Relatorio.Graphics.DrawString("Celular: " & vCelular, barcodeTam, Brushes.Black, MargemEsquerda, vPosY, New StringFormat)

        contador = contador + 1
        vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))
        Relatorio.Graphics.DrawString("Data: " & vDataHora, barcodeTam, Brushes.Black, MargemEsquerda, vPosY, New StringFormat)

        contador = contador + 1
        vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))
        Relatorio.Graphics.DrawString(StrDup(vMaxCaracteresPermitido, "-"), Fonte10, Brushes.Black, MargemEsquerda, vPosY, New StringFormat)

        contador = contador + 1
        vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))
        ' The wide layout uses two header lines: item, code and description, then qty, unit, unit
        ' price, discount and total. The narrow layout drops the code and discount columns.
        If vMaxCaracteresPermitido > 36 Then
            Relatorio.Graphics.DrawString("Item", barcodeEnt, Brushes.Black, MargemEsquerda, vPosY, New StringFormat)
            Relatorio.Graphics.DrawString("Código", barcodeEnt, Brushes.Black, MargemEsquerda + 30, vPosY, New StringFormat)
            Relatorio.Graphics.DrawString("Produto", barcodeEnt, Brushes.Black, MargemEsquerda + 78, vPosY, New StringFormat)

            contador = contador + 1
            vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))
            Relatorio.Graphics.DrawString("Qtd", barcodeEnt, Brushes.Black, MargemEsquerda + 10, vPosY, New StringFormat)
            Relatorio.Graphics.DrawString("UN", barcodeEnt, Brushes.Black, MargemEsquerda + 40, vPosY, New StringFormat)
            ' DrawFormat has Far alignment, so the x value is the right edge of the text and the
            ' numbers line up on their last digit.
            Relatorio.Graphics.DrawString("Unitário", barcodeEnt, Brushes.Black, MargemEsquerda + 113, vPosY, DrawFormat)
            Relatorio.Graphics.DrawString("Desconto", barcodeEnt, Brushes.Black, MargemEsquerda + 163, vPosY, DrawFormat)
            Relatorio.Graphics.DrawString("Total", barcodeEnt, Brushes.Black, MargemEsquerda + 228, vPosY, DrawFormat)
        Else
            Relatorio.Graphics.DrawString("Item", barcodeEnt, Brushes.Black, MargemEsquerda, vPosY, New StringFormat)
            Relatorio.Graphics.DrawString("Produto", barcodeEnt, Brushes.Black, MargemEsquerda + 35, vPosY, New StringFormat)

            contador = contador + 1
            vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))
            Relatorio.Graphics.DrawString("Qtd", barcodeEnt, Brushes.Black, MargemEsquerda + 10, vPosY, New StringFormat)
            Relatorio.Graphics.DrawString("UN", barcodeEnt, Brushes.Black, MargemEsquerda + 40, vPosY, New StringFormat)
            Relatorio.Graphics.DrawString("Unit.", barcodeEnt, Brushes.Black, MargemEsquerda + 113, vPosY, DrawFormat)
            Relatorio.Graphics.DrawString("Total", barcodeEnt, Brushes.Black, MargemEsquerda + 190, vPosY, DrawFormat)
        End If

        contador = contador + 1
        vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))
        Relatorio.Graphics.DrawString(StrDup(vMaxCaracteresPermitido, "-"), Fonte10, Brushes.Black, MargemEsquerda, vPosY, New StringFormat)

        contador = contador + 1
        vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))

        ' Line budget for item rows: the margin height in lines, minus 10. For example, a height
        ' of 1000 with 10-unit lines gives 100 - 10 = 90. CType rounds the quotient to an Integer.
        vQtdLinhas = CType(Relatorio.MarginBounds.Height / barcodeTam.GetHeight(Relatorio.Graphics) - 10, Integer)

        ' Resume from the row saved by the previous page, or from 0 on the first page.
        vItemQtd = vProximoItemCupom

        qtdRegistros = dsPrint.Tables(0).Rows.Count

        Dim vContaQtd As Double = 0
        Dim vVlrSomaGeral As Double = 0
        Dim vContaUnit As Double = 0
        Dim vContaTotal As Double = 0

        vMsgRelat = ""
        vCondicaoPgto = ""

        Dim vTotalDesconto As Decimal = 0

        ' Stops when the line budget is reached or the rows run out. The check runs only before
        ' each item, and each item takes two lines, so the last item can end one line past
        ' vQtdLinhas.
        Do While contador < vQtdLinhas AndAlso Not (vItemQtd > qtdRegistros - 1)
            ' Both values are overwritten by each row, so the last row drawn on the page decides
            ' them. They stay empty if no item is drawn on this page.
            vMsgRelat = dsPrint.Tables(0).Rows(vItemQtd).Item("msgrptcompvendas")
            vCondicaoPgto = dsPrint.Tables(0).Rows(vItemQtd).Item("condicaopgto")

            vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))

            ' Line total is qtd * (unitario - descontoitem). For example, qtd 3, unit price 10.00
            ' and discount 1.50 give 3 * 8.50 = 25.50.
            vContaQtd = CType(dsPrint.Tables(0).Rows(vItemQtd).Item("qtd") * (dsPrint.Tables(0).Rows(vItemQtd).Item("unitario") - dsPrint.Tables(0).Rows(vItemQtd).Item("descontoitem")), Double)

            ' The x values for qty and unit are right edges because of DrawFormat, while item,
            ' code and description are left-aligned.
            If vMaxCaracteresPermitido > 36 Then
                Relatorio.Graphics.DrawString(dsPrint.Tables(0).Rows(vItemQtd).Item("item").ToString.PadLeft(3, "0"), barcodeEnt, Brushes.Black, MargemEsquerda, vPosY, New StringFormat)
                Relatorio.Graphics.DrawString(dsPrint.Tables(0).Rows(vItemQtd).Item("codproduto").ToString.PadLeft(6, "0"), barcodeEnt, Brushes.Black, MargemEsquerda + 30, vPosY, New StringFormat)
                Relatorio.Graphics.DrawString(dsPrint.Tables(0).Rows(vItemQtd).Item("descricaored"), barcodeEnt, Brushes.Black, MargemEsquerda + 78, vPosY, New StringFormat)

                contador = contador + 1

                vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))

                Relatorio.Graphics.DrawString(dsPrint.Tables(0).Rows(vItemQtd).Item("qtd"), barcodeEnt, Brushes.Black, MargemEsquerda + 28, vPosY, DrawFormat)
                Relatorio.Graphics.DrawString(dsPrint.Tables(0).Rows(vItemQtd).Item("und"), barcodeEnt, Brushes.Black, MargemEsquerda + 60, vPosY, DrawFormat)
                Relatorio.Graphics.DrawString(FormatNumber(dsPrint.Tables(0).Rows(vItemQtd).Item("unitario"), 2), barcodeEnt, Brushes.Black, MargemEsquerda + 113, vPosY, DrawFormat)
                Relatorio.Graphics.DrawString(FormatNumber(dsPrint.Tables(0).Rows(vItemQtd).Item("descontoitem"), 2), barcodeEnt, Brushes.Black, MargemEsquerda + 163, vPosY, DrawFormat)
                Relatorio.Graphics.DrawString(FormatNumber(vContaQtd, 2), barcodeEnt, Brushes.Black, MargemEsquerda + 228, vPosY, DrawFormat)
            Else
                Relatorio.Graphics.DrawString(dsPrint.Tables(0).Rows(vItemQtd).Item("item").ToString.PadLeft(3, "0"), barcodeEnt, Brushes.Black, MargemEsquerda, vPosY, New StringFormat)
                Relatorio.Graphics.DrawString(dsPrint.Tables(0).Rows(vItemQtd).Item("descricaored"), barcodeEnt, Brushes.Black, MargemEsquerda + 35, vPosY, New StringFormat)

                contador = contador + 1

                vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))

                Relatorio.Graphics.DrawString(dsPrint.Tables(0).Rows(vItemQtd).Item("qtd"), barcodeEnt, Brushes.Black, MargemEsquerda + 28, vPosY, DrawFormat)
                Relatorio.Graphics.DrawString(dsPrint.Tables(0).Rows(vItemQtd).Item("und"), barcodeEnt, Brushes.Black, MargemEsquerda + 60, vPosY, DrawFormat)
                Relatorio.Graphics.DrawString(FormatNumber(dsPrint.Tables(0).Rows(vItemQtd).Item("unitario"), 2), barcodeEnt, Brushes.Black, MargemEsquerda + 111, vPosY, DrawFormat)
                ' Only the narrow layout sums discounts, because it has no per-item discount
                ' column. Discount 1.50 on qty 3 adds 4.50.
                vTotalDesconto += dsPrint.Tables(0).Rows(vItemQtd).Item("descontoitem") * dsPrint.Tables(0).Rows(vItemQtd).Item("qtd")
                Relatorio.Graphics.DrawString(FormatNumber(vContaQtd, 2), barcodeEnt, Brushes.Black, MargemEsquerda + 190, vPosY, DrawFormat)
            End If

            contador = contador + 1
            vItemQtd = vItemQtd + 1

            ' Starts at 0 on every PrintPage call, so the total below the items covers only the
            ' items drawn on this page.
            vVlrSomaGeral = vVlrSomaGeral + vContaQtd

        Loop

        ' Saved before the totals are drawn, so the next page continues from the first item not
        ' yet printed.
        vProximoItemCupom = vItemQtd

        ' The "Descontos" summary line appears only in the narrow layout, and only when some item
        ' had a positive discount.
        If vMaxCaracteresPermitido = 36 And vTotalDesconto > 0 Then

            contador = contador + 1
            vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))
            Relatorio.Graphics.DrawString("Descontos: ", barcodeEnt, Brushes.Black, MargemEsquerda, vPosY, New StringFormat)
            Relatorio.Graphics.DrawString(FormatNumber(vTotalDesconto, 2), barcodeEnt, Brushes.Black, MargemEsquerda + 111, vPosY, DrawFormat)

        End If

        contador = contador + 1

        vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))
        Relatorio.Graphics.DrawString(StrDup(vMaxCaracteresPermitido, "-"), Fonte10, Brushes.Black, MargemEsquerda, vPosY, New StringFormat)

        contador = contador + 1
        vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))

        ' The sum is drawn at the same right edge as the item totals for the active layout, 228
        ' wide or 190 narrow.
        If vMaxCaracteresPermitido > 36 Then
            Relatorio.Graphics.DrawString(FormatNumber(vVlrSomaGeral, 2), barcodeEnt, Brushes.Black, MargemEsquerda + 228, vPosY, DrawFormat)
        Else
            Relatorio.Graphics.DrawString(FormatNumber(vVlrSomaGeral, 2), barcodeEnt, Brushes.Black, MargemEsquerda + 190, vPosY, DrawFormat)
        End If

        contador = contador + 1
        vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))

        Dim ds As New DataSet
        Dim clsd As New clsDados
        Dim msgerro As New StringBuilder
        Dim j As Integer
        Dim oCaixa As New clnCaixamovimento
        Dim vTotalEntrada As Double = 0

        'carrega o caixa
        ds = oCaixa.impressaoCaixaDiario("idorcamento", "=", vCodOrcamento, "System.Integer")

        Dim vTotalEntradaRecebido As Decimal
        Dim vMargemLogo As Integer
        Dim rectDestino As Rectangle

        ' ds holds the cash movements for this order, fetched by oCaixa.impressaoCaixaDiario with
        ' idorcamento equal to vCodOrcamento. When no rows match, the whole "VALORES RECEBIDOS"
        ' block is skipped; when rows exist, it is printed on every page.
        If ds.Tables(0).Rows.Count > 0 Then

            contador = contador + 1
            vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))
            Relatorio.Graphics.DrawString("VALORES RECEBIDOS ", barcodeEnt, Brushes.Black, MargemEsquerda, vPosY, New StringFormat)

            contador = contador + 1
            vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))
            Relatorio.Graphics.DrawString("Forma de pagamento ", barcodeEnt, Brushes.Black, MargemEsquerda + 5, vPosY, New StringFormat)
            ' The narrow layout leaves out the "Valor Recebido" heading but still prints each
            ' value at x 190.
            If vMaxCaracteresPermitido > 36 Then
                Relatorio.Graphics.DrawString("Valor Recebido ", barcodeEnt, Brushes.Black, MargemEsquerda + 228, vPosY, DrawFormat)
            End If

            For j = 0 To ds.Tables(0).Rows.Count - 1

                contador = contador + 1

                vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))

                ' The sum is taken from the vlentrada column, while the line shows the valor
                ' column.
                vTotalEntrada += ds.Tables(0).Rows(j).Item("vlentrada")

                ' The payment description is cut to 20 characters so it stays left of the value
                ' column.
                Relatorio.Graphics.DrawString(Mid(ds.Tables(0).Rows(j).Item("especiedescricao").ToString, 1, 20), barcodeEnt, Brushes.Black, MargemEsquerda + 5, vPosY, New StringFormat)
                If vMaxCaracteresPermitido > 36 Then
                    Relatorio.Graphics.DrawString(FormatNumber(ds.Tables(0).Rows(j).Item("valor").ToString, 2), barcodeEnt, Brushes.Black, MargemEsquerda + 228, vPosY, DrawFormat)
                Else
                    Relatorio.Graphics.DrawString(FormatNumber(ds.Tables(0).Rows(j).Item("valor").ToString, 2), barcodeEnt, Brushes.Black, MargemEsquerda + 190, vPosY, DrawFormat)
                End If
            Next
        End If

        vTotalEntradaRecebido = vTotalEntrada

        contador = contador + 1
        vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))

        ' Shows the payment condition taken from the last item row drawn on this page.
        Relatorio.Graphics.DrawString("Cond. Pgto.: " & vCondicaoPgto, barcodeEnt, Brushes.Black, MargemEsquerda, vPosY, New StringFormat)

        contador = contador + 1
        vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))

        ' Horizontal offset of the image: 70 in the wide layout, 50 in the narrow one.
        If vMaxCaracteresPermitido > 36 Then
            vMargemLogo = MargemEsquerda + 70
        Else
            vMargemLogo = MargemEsquerda + 50
        End If

        ' The image is drawn at the PictureBox's own width and height, 12 units below the current
        ' line.
        rectDestino = New Rectangle(vMargemLogo, vPosY + 12, picImagem.Width, picImagem.Height)

        ' picImagem must hold an image, for example one from GerarQRCode. Graphics.DrawImage
        ' throws when the image is Nothing.
        Call Relatorio.Graphics.DrawImage(picImagem.Image, rectDestino)

        ' Reserves 12 line heights for the image. This is a fixed count that does not depend on
        ' the image's real height.
        contador = contador + 12

        vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))

        ' The message is split at 36 characters. Shorter text takes one line with a line skipped
        ' before and after it. Exactly 36 characters gives one line at the current position. A
        ' 50-character message prints characters 1-36, then Mid(msg, 37, 14) on the next line.
        If vMsgRelat.ToString.Length < 36 Then
            contador = contador + 1
            vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))
            Relatorio.Graphics.DrawString(Mid(vMsgRelat, 1, 36), barcodeEnt, Brushes.Black, MargemEsquerda, vPosY, New StringFormat)
            contador = contador + 1
            vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))
        Else
            Relatorio.Graphics.DrawString(Mid(vMsgRelat, 1, 36), barcodeEnt, Brushes.Black, MargemEsquerda, vPosY, New StringFormat)

            If vMsgRelat.Length > 36 Then
                contador = contador + 1
                vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))

                Relatorio.Graphics.DrawString(Mid(vMsgRelat, 37, vMsgRelat.ToString.Length - 36), barcodeEnt, Brushes.Black, MargemEsquerda, vPosY, New StringFormat)
                contador = contador + 1
                vPosY = vY + (contador * barcodeTam.GetHeight(Relatorio.Graphics))
            End If
        End If

        ' The footer goes at the last computed vPosY and receives the current page number.
        RodapeCupom(Relatorio, paginaAtual, vPosY)

        paginaAtual += 1
        ' Another page is requested only if the item loop used up its line budget and rows remain.
        ' Otherwise the cursor is reset so a later print starts from the first item again.
        If contador > vQtdLinhas And vItemQtd <= qtdRegistros - 1 Then
            Relatorio.HasMorePages = True
        Else
            Relatorio.HasMorePages = False
            vProximoItemCupom = 0
        End If

        ' Releases the GDI objects created in this call. A new set is created on the next page.
        Fonte10.Dispose()
        barcodeTam.Dispose()
        barcodeEnt.Dispose()
        Fonte10Negrito.Dispose()
        caneta.Dispose()
        formato.Dispose()
        DrawFormat.Dispose()

    End Sub

    ''' <summary>
    ''' BeginPrint handler that restarts item paging from row 0. When MostrarCaixaDeImpressoras is
    ''' True it shows a PrintDialog, and Cancel there cancels the whole job. The flag is always set
    ''' back to True at the end, so setting it False skips the dialog for only one print.
    ''' </summary>
    Private Sub InicializaRelatorio(ByVal sender As Object, ByVal Relatorio As PrintEventArgs) Handles pdoc.BeginPrint
        vProximoItemCupom = 0

        If MostrarCaixaDeImpressoras = True Then
            Dim dialogo As New PrintDialog
            If dialogo.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Relatorio.Cancel = True
            Else
                Try
                    ' If copying the chosen settings fails, the error is shown and printing
                    ' continues with pdoc's previous settings.
                    pdoc.PrinterSettings = dialogo.PrinterSettings
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
        MostrarCaixaDeImpressoras = True
    End Sub

#End Region

    ''' <summary>
    ''' Builds a text from the operation number, date, client name and total shown on the form,
    ''' copies it into txtUrl, and encodes it with QRCodeEncoder into a bitmap. The bitmap is placed
    ''' in picImagem, which rptCupom later prints.
    ''' </summary>
    Private Sub GerarQRCode()
        Dim vgeraTexto As New StringBuilder
        vgeraTexto.Append("Operação Nº " & txtCodigo.Text)

        vgeraTexto.Append(" Data: " & vDataOrcamento.ToString)
        vgeraTexto.Append(" Cliente: " & lblNomeRazao.Text)
        vgeraTexto.Append(" Valor: " & lblValorTotalPg.Text)

        ' txtUrl is the source the encoder reads back, so any edit there changes what the QR code
        ' holds.
        txtUrl.Text = vgeraTexto.ToString

        If Not String.IsNullOrWhiteSpace(txtUrl.Text) Then
            Try
                'instancia variável p/ receber texto
                Dim url As String = txtUrl.Text
                'instancia API p/ criar QRCode
                Dim objEncoder As New QRCodeEncoder()
                'recebe o QRCode
                Dim objBitmap As Bitmap = objEncoder.Encode(url)
                'atribui imagem
                picImagem.Image = objBitmap
            Catch ex As Exception
                'caso erro, exibe msg
                MessageBox.Show("Erro : " & ex.Message, "Erro", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("Informe uma texto para gerar o QRCode", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Saves picImagem's current image in the format picked by the dialog's filter. Cancelling the
    ''' dialog saves nothing, and any save error is shown in a message box.
    ''' </summary>
    Private Sub SalvarQRCode()
        'se imagem não for null, salva imagem QRCode
        If Not IsNothing(picImagem.Image) Then

            Try
                'cria objeto p/ local para download
                Dim objSave As New SaveFileDialog
                'abre diretório específico para o app
                objSave.InitialDirectory = "c:\QrCode\"
                'define opções no tipo do arquivo
                objSave.Filter = "PNG | *.png| JPEG| *.jpg | BMP| *.bmp"
                'se usuário selecionou o local, executa
                If objSave.ShowDialog = Windows.Forms.DialogResult.OK Then
                    'salva na pasta informada
                    Select Case objSave.FilterIndex
                        ' FilterIndex is 1-based in the order of the Filter string: 2 is JPEG, 3
                        ' is BMP, and 1 or anything else falls to PNG. The file name's extension
                        ' is not checked against the format.
                        Case 2
                            picImagem.Image.Save(objSave.FileName, Drawing.Imaging.ImageFormat.Jpeg)
                        Case 3
                            picImagem.Image.Save(objSave.FileName, Drawing.Imaging.ImageFormat.Bmp)
                        Case Else
                            picImagem.Image.Save(objSave.FileName, Drawing.Imaging.ImageFormat.Png)
                    End Select
                End If
            Catch ex As Exception
                MessageBox.Show("Erro : " & ex.Message, "Erro", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
            End Try

        Else
            'caso não exista QRCode, exibe msg
            MessageBox.Show("Não existem imagem QRCode", "Aviso", _
                              MessageBoxButtons.OK, _
                              MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Loads an image chosen by the user into picImagem through ImageLocation. That image then
    ''' replaces the generated QR code on the next printed receipt.
    ''' </summary>
    Private Sub CarregarQRCode()
        Try
            'cria obj para abrir imagem QRCode
            Dim objOpen As New OpenFileDialog
            'define caminho default
            objOpen.InitialDirectory = "c:\QrCode\"
            'se selecionou imagem, exibe
            If objOpen.ShowDialog = Windows.Forms.DialogResult.OK Then
                picImagem.ImageLocation = objOpen.FileName
            End If
        Catch ex As Exception
            'caso ocorra erro exibe msg
            MessageBox.Show("Erro : " & ex.Message, "Erro", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Highlights Label3 in yellow while the product search box has focus.
    ''' </summary>
    Private Sub txtPesquisaProduto_GotFocus(sender As Object, e As EventArgs) Handles txtPesquisaProduto.GotFocus
        Label3.ForeColor = Color.Yellow
    End Sub
    Private Sub mskQtdProduto_MaskInputRejected(sender As Object, e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskQtdProduto.MaskInputRejected

    End Sub
    ''' <summary>
    ''' Runs apagaValorZero on the field, then selects all of its text so typing replaces the
    ''' contents.
    ''' </summary>
    Private Sub mskQtdProduto_GotFocus(sender As Object, e As EventArgs) Handles mskQtdProduto.GotFocus
        Call apagaValorZero(mskQtdProduto)
        mskQtdProduto.SelectAll()
    End Sub

    ''' <summary>
    ''' Tab is ignored so that moving focus away does not reformat the field. Every other key
    ''' rebuilds the text through FormataNum, with 6 and vCasasDecimais, and puts the caret at the
    ''' end.
    ''' </summary>
    Private Sub mskQtdProduto_KeyUp(sender As Object, e As KeyEventArgs) Handles mskQtdProduto.KeyUp

        If e.KeyCode = Keys.Tab Then
            Exit Sub
        End If

        mskQtdProduto.Text = FormataNum(mskQtdProduto, 6, e, vCasasDecimais).ToString
        mskQtdProduto.SelectionStart = Len(mskQtdProduto.Text)

    End Sub
    ''' <summary>
    ''' Runs geraValorZero first. If the text is still blank the method stops; otherwise the value
    ''' is formatted with vCasasDecimais places.
    ''' </summary>
    Private Sub mskQtdProduto_LostFocus(sender As Object, e As EventArgs) Handles mskQtdProduto.LostFocus
        Call geraValorZero(mskQtdProduto)
        If mskQtdProduto.Text.Trim = "" Then
            Exit Sub
        End If

        mskQtdProduto.Text = FormatNumber(mskQtdProduto.Text, vCasasDecimais)

        ' When aceitaFracionamento rejects the unit in lblCodUnd, the quantity is formatted again
        ' with zero decimal places.
        If Not aceitaFracionamento(lblCodUnd.Text) Then
            mskQtdProduto.Text = FormatNumber(mskQtdProduto.Text, 0)
        End If

    End Sub

    Private Sub mskUnitarioProduto_MaskInputRejected(sender As Object, e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskUnitarioProduto.MaskInputRejected

    End Sub
    ''' <summary>
    ''' Same pattern as the quantity field: apagaValorZero on focus, then select all.
    ''' </summary>
    Private Sub mskUnitarioProduto_GotFocus(sender As Object, e As EventArgs) Handles mskUnitarioProduto.GotFocus

        Call apagaValorZero(mskUnitarioProduto)
        mskUnitarioProduto.SelectAll()

    End Sub
    ''' <summary>
    ''' Like the quantity field's KeyUp, except the unit price always uses 2 decimal places instead
    ''' of vCasasDecimais.
    ''' </summary>
    Private Sub mskUnitarioProduto_KeyUp(sender As Object, e As KeyEventArgs) Handles mskUnitarioProduto.KeyUp

        If e.KeyCode = Keys.Tab Then
            Exit Sub
        End If

        mskUnitarioProduto.Text = FormataNum(mskUnitarioProduto, 6, e, 2).ToString
        mskUnitarioProduto.SelectionStart = Len(mskUnitarioProduto.Text)
    End Sub

    Private Sub mskDescontoProduto_MaskInputRejected(sender As Object, e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mskDescontoProduto.MaskInputRejected

    End Sub
    ''' <summary>
    ''' Same focus behaviour as the other entry fields: apagaValorZero, then select all.
    ''' </summary>
    Private Sub mskDescontoProduto_GotFocus(sender As Object, e As EventArgs) Handles mskDescontoProduto.GotFocus
        Call apagaValorZero(mskDescontoProduto)
        mskDescontoProduto.SelectAll()
    End Sub
End Class
