' Builds and prints product labels from a label template. The filter combos fill dgvProdutos
' through carregarDados, and chosen products with a copy count are moved into dgvEtiq.
' imprimeEtiquetas turns dgvEtiq into a temporary label set, loads it into dsPrint and hands a
' PrintDocument to a print dialog or preview. rpEtiqueta then draws one page per call, placing one
' dsPrint row per label position in a grid taken from the template chosen by vidEtiqueta.
' registroAtual, paginaAtual and the starting row and column are form fields, so each page call
' carries on where the last one stopped. Barcode fields are made as Code39 images, saved to disk,
' stored as a blob under order "88" and read back as a stream to be drawn.
Imports System.Drawing.Printing


''' <summary>
''' Most handlers below either filter products, build the label list, or look up a template;
''' printing state lives in the fields that follow.
''' </summary>
Public Class frmImpEtiquetasBarras
    Private WithEvents pdoc As New Printing.PrintDocument
    ''' <summary>
    ''' Index of the next dsPrint row to place on a label. It lives outside rpEtiqueta because each
    ''' page is a separate call that must continue from the row the previous page reached. It is set
    ''' to 0 before printing, and rpEtiqueta sets it back to 0 when a rendering has used every row.
    ''' </summary>
    Dim registroAtual As Integer = 0
    ''' <summary>
    ''' Label rows for the current print job, loaded by imprimeEtiquetas; rpEtiqueta and
    ''' retornaConteudo read only its first table, one row per label drawn.
    ''' </summary>
    Dim dsPrint As DataSet
    ''' <summary>
    ''' Row count of dsPrint, refreshed at the start of every page call before the layout loop
    ''' compares registroAtual against it.
    ''' </summary>
    Dim qtdRegistros As Integer
    ''' <summary>
    ''' Set to 1 before a job and raised by one after every row of labels, not every page.
    ''' rpEtiqueta reads the starting row and column from the text boxes only while it is still 1,
    ''' so they are read once at the start of a rendering.
    ''' </summary>
    Dim paginaAtual As Integer = 1
    Dim RelatorioTitulo As String
    ''' <summary>
    ''' Filled in Load from the default template and when cboetiquetas loses focus. Used only to
    ''' check the starting row and column.
    ''' rpEtiqueta declares locals with the same names that hide these fields.
    ''' </summary>
    Dim vQtdEl As Integer = 0
    Dim vQtdLp As Integer = 0
    ''' <summary>
    ''' 1-based row where the first page starts. rpEtiqueta fills it from txtLinhaInicial and puts
    ''' it back to 1 as soon as that row is reached, so later rows and pages start at the top.
    ''' </summary>
    Dim vLinhaInicial As Integer = 1
    ''' <summary>
    ''' 1-based column where the first label goes on the starting row; reset to 1 after the first
    ''' label is placed, the same way as the row.
    ''' </summary>
    Dim vColunaInicial As Integer = 1
    ''' <summary>
    ''' Id of the template used for layout and paper size: 1 after Load, replaced by the id found
    ''' when cboetiquetas loses focus. imprimeEtiquetas and each rpEtiqueta call look it up again.
    ''' </summary>
    Dim vidEtiqueta As Integer

    ''' <summary>
    ''' Refills cboetiquetas with the descriptions of templates whose uso equals the selected index.
    ''' Changing this list does not change vidEtiqueta; that happens only when cboetiquetas loses
    ''' focus.
    ''' </summary>
    Private Sub cboTipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipo.SelectedIndexChanged
        ' An index of -1 means nothing is selected, so there is no uso value to search for.
        If cboTipo.SelectedIndex < 0 Then Exit Sub
        Dim objetoNegocios As New clnEtiquetas
        Dim ds As DataSet
        ds = objetoNegocios.Pesquisar("uso", "=", CStr(cboTipo.SelectedIndex), "")
        ' Cleared first so the list holds only templates for the chosen use, not those of an
        ' earlier choice.
        cboetiquetas.Items.Clear()
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            cboetiquetas.Items.Add(ds.Tables(0).Rows(i)("descricao"))
        Next
        ds.Dispose()
        objetoNegocios = Nothing
    End Sub


    ''' <summary>
    ''' Regenerates and stores the barcode image of every product in the code range given by the two
    ''' text boxes. Each code is padded to seven digits before encoding, for example 42 becomes
    ''' "0000042".
    ''' </summary>
    Private Sub geraBarrasProdutos()

        Dim objetoNegocios As New clnprodutos
        Dim ds As DataSet = objetoNegocios.pesquisarBarrasPreco(txtCodigoInicial.Text, txtCodigoFinal.Text, "1")
        ' An empty result only warns and returns, leaving any stored images as they are.
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Não existem dados para impressão", MsgBoxStyle.Exclamation, Me.Text)
            ds.Dispose()
            Exit Sub
        End If

        For ii As Integer = 0 To ds.Tables(0).Rows.Count - 1
            gerabarrasBanco(ds.Tables(0).Rows(ii)("codproduto"), CInt(ds.Tables(0).Rows(ii)("codproduto")).ToString("0000000"), ds.Tables(0).Rows(ii)("descricao"), FormatNumber(ds.Tables(0).Rows(ii)("precodevenda"), 2))
        Next

    End Sub

    Private Sub frmImpEtiquetasBarras_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        dgvEtiq.ForeColor = Color.Black
        dgvProdutos.ForeColor = Color.Black
        EncheCombo(cboetiquetas, "tbetiquetas", "descricao", 0, 1)
        EncheCombo(cboCodDepartamento, "tbdepartamento", "descricao", 0, 1)
        EncheCombo(cboCodGrupoProduto, "tbgrupoproduto", "descricao", 0, 1)
        EncheCombo(cboFabricante, "tbfabricante", "nomefabricante", 0, 1)


        cboCodDepartamento.Items.Add("TODOS")
        cboCodDepartamento.Text = "TODOS"
        cboCodGrupoProduto.Items.Add("TODOS")
        cboCodGrupoProduto.Text = "TODOS"
        cboFabricante.Items.Add("TODOS")
        cboFabricante.Text = "TODOS"

        ' Template 1 is loaded so the starting row and column checks have limits before the user
        ' picks a template. If it is not found, vQtdEl and vQtdLp stay 0, and any number typed
        ' into those boxes is sent back to "1".
        vidEtiqueta = 1
        Dim objEtiqueta As New clnEtiquetas
        objEtiqueta.Buscar("idetiqueta", vidEtiqueta)
        If objEtiqueta.NumRegistros > 0 Then
            vQtdEl = objEtiqueta.etiquetaporlinha
            vQtdLp = objEtiqueta.linhasporpagina
        End If
        ' Index 0 is set after the combos are filled so the handlers it fires see complete data.
        cboTipo.SelectedIndex = 0
        cbotipoproduto.SelectedIndex = 0
    End Sub


    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The button is disabled and a wait cursor shown while imprimeEtiquetas runs, which includes
    ''' the modal print or preview dialog, so a second job cannot start from a double click.
    ''' </summary>
    Private Sub cmdConfirma_Click(sender As Object, e As EventArgs) Handles cmdConfirma.Click

        cmdConfirma.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        imprimeEtiquetas()
        Me.Cursor = Cursors.Default
        cmdConfirma.Enabled = True

    End Sub

    ''' <summary>
    ''' Encodes pCodigo as a Code39 image, writes it to a PNG through gravaImagemEmDisco, deletes
    ''' the file recorded for the product's current order-88 image, and stores the new file as a
    ''' blob with order "88". rpEtiqueta reads that same blob back by entity, product code and "88",
    ''' so the two must keep the same order value.
    ''' </summary>
    Private Sub gerabarrasBanco(pCodigoProduto As Integer, pCodigo As String, pLegenda As String, pPreco As String)
        Try


            Dim objBarra As New BarCode.Code39(pCodigo)
            ' The image goes through PictureBox1 because gravaImagemEmDisco takes its image from a
            ' PictureBox.
            PictureBox1.Image = objBarra.Paint()
            PictureBox1.Refresh()
            Dim vArquivoImagem As String = gravaImagemEmDisco(PictureBox1, pCodigo & ".png")
            ' An empty name means both save attempts in gravaImagemEmDisco failed, and then
            ' nothing is deleted or stored.
            If vArquivoImagem <> "" Then
                ' gravaImagemEmDisco returns a file URI; LocalPath turns it back into a plain file
                ' path for the blob writer.
                Dim vBarra As String = New Uri(vArquivoImagem).LocalPath
                Dim objetoNegocios As New clnImagens
                Dim vImagemId As Integer = 0
                ' Looks for the product's existing image at order 88. When exactly one is found,
                ' its id is passed to the blob writer and its old file is removed; otherwise 0 is
                ' passed as the id.
                objetoNegocios.Buscar("tbprodutos", pCodigoProduto, 88, False)
                If objetoNegocios.NumRegistros = 1 Then
                    vImagemId = objetoNegocios.imagemid
                    Dim vBarra2 As String = Replace(Replace(objetoNegocios.arquivoimagem, "file:///", ""), "/", "\")
                    If System.IO.File.Exists(vBarra2) Then System.IO.File.Delete(vBarra2)
                End If
                Dim objDados As New clsDados
                objDados.gravaBlobDeArquivoMyTbImagens("Barras Código", 0, vImagemId, "tbprodutos", pCodigoProduto, "88", vBarra)
                objetoNegocios = Nothing
            End If
        Catch Excecao As Exception
            MessageBox.Show(Excecao.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same image generation as gerabarrasBanco, but the result is kept as an image record at order
    ''' 2 that holds the file URI rather than a blob. The code is padded to seven digits.
    ''' </summary>
    Private Sub gerabarras(pCodigo As Integer, pLegenda As String, pPreco As String)
        Try
            Dim objBarra As New BarCode.Code39(pCodigo.ToString("0000000"))
            PictureBox1.Image = objBarra.Paint()
            PictureBox1.Refresh()
            Dim vArquivoImagem As String = gravaImagemEmDisco(PictureBox1, pCodigo.ToString("0000000") & ".png")
            If vArquivoImagem <> "" Then
                Dim objetoNegocios As New clnImagens
                Dim vImagemId As Integer = 0
                objetoNegocios.Buscar("tbprodutos", pCodigo, 2, False)
                If objetoNegocios.NumRegistros = 1 Then
                    vImagemId = objetoNegocios.imagemid
                    Dim vBarra As String = Replace(Replace(objetoNegocios.arquivoimagem, "file:///", ""), "/", "\")
                    If System.IO.File.Exists(vBarra) Then System.IO.File.Delete(vBarra)
                End If
                ' Both the file and the default image fields get the URI form returned by
                ' gravaImagemEmDisco.
                objetoNegocios.arquivoimagem = vArquivoImagem
                objetoNegocios.entidade = "tbprodutos"
                objetoNegocios.identidade = pCodigo
                objetoNegocios.ordem = 2
                objetoNegocios.momento = 0
                objetoNegocios.legenda = ""
                objetoNegocios.imagempadrao = vArquivoImagem
                ' A positive id means an order-2 record already exists for the product, so it is
                ' edited in place; with none found a new record is written.
                If vImagemId > 0 Then
                    objetoNegocios.Editar()
                Else
                    objetoNegocios.Gravar()
                End If
                objetoNegocios = Nothing
            End If
        Catch Excecao As Exception
            MessageBox.Show(Excecao.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens frmImp modally with the code range, owned by this form so it stays on top of it.
    ''' </summary>
    Private Sub imprime()
        frmImp.Text = "Etiqueta Produto - Preço"
        frmImp.lblCod1.Text = txtCodigoInicial.Text
        frmImp.lblCod2.Text = txtCodigoFinal.Text
        frmImp.Owner = Me
        frmImp.ShowDialog()
    End Sub

    ''' <summary>
    ''' Saves the PictureBox image as PNG and returns its location as a file URI string. The name
    ''' gets a date-and-time prefix so repeated runs don't collide. The temporary folder is tried
    ''' first and vPathImagens second. "" is returned only when the second save throws.
    ''' </summary>
    Private Function gravaImagemEmDisco(pBox As PictureBox, pNomeImagem As String) As String
        Dim vImagem As Image = pBox.Image
        ' Slashes are removed from the date text and colons from the short time. Date.ToString
        ' also carries a time part, and the next line removes any colons left from it, along with
        ' "%".
        pNomeImagem = Replace(Date.Today.ToString, "/", "") & Replace(TimeOfDay.ToShortTimeString, ":", "") & "_" & pNomeImagem
        pNomeImagem = Replace(Replace(pNomeImagem, ":", ""), "%", "")
        Dim vArquivoImagem As String = New Uri(System.IO.Path.GetTempPath() & pNomeImagem).ToString
        Dim vArquivoImagemBase As String = New Uri(System.IO.Path.GetTempPath() & pNomeImagem).LocalPath
        ' "%" is stripped from both forms in the same way, so the returned URI names the file
        ' actually written. Both forms are unescaped, so a space or an accented letter is kept.
        vArquivoImagemBase = Replace(vArquivoImagemBase, "%", "")
        vArquivoImagem = Replace(vArquivoImagem, "%", "")
        ' An existing file of the same name is deleted first so Save writes a fresh file instead
        ' of failing on it.
        If System.IO.File.Exists(vArquivoImagemBase) Then
            System.IO.File.Delete(vArquivoImagemBase)
        End If
        ' Save errors are ignored here; success is judged by whether the file exists afterwards.
        Try
            vImagem.Save(vArquivoImagemBase, System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception

        End Try
        ' The fallback folder is tried only when the temporary file did not appear and a fallback
        ' path is set.
        If Not System.IO.File.Exists(vArquivoImagemBase) Then
            If vPathImagens <> "" Then
                vArquivoImagem = New Uri(vPathImagens & pNomeImagem).ToString
                vArquivoImagemBase = New Uri(vPathImagens & pNomeImagem).LocalPath
                vArquivoImagemBase = Replace(vArquivoImagemBase, "%", "")
                vArquivoImagem = Replace(vArquivoImagem, "%", "")
                If System.IO.File.Exists(vArquivoImagemBase) Then
                    System.IO.File.Delete(vArquivoImagemBase)
                End If
                Try
                    vImagem.Save(vArquivoImagemBase, System.Drawing.Imaging.ImageFormat.Png)
                Catch ex As Exception
                    ' A failure on the fallback save returns "", which makes both barcode callers
                    ' skip storing anything.
                    gravaImagemEmDisco = ""
                    Exit Function
                End Try
            End If
        End If
        gravaImagemEmDisco = vArquivoImagem
    End Function

    ''' <summary>
    ''' Copying the start code into the end code makes the default range a single product; the end
    ''' box can still be edited afterwards.
    ''' </summary>
    Private Sub txtCodigoInicial_TextChanged(sender As Object, e As EventArgs) Handles txtCodigoInicial.TextChanged
        txtCodigoFinal.Text = txtCodigoInicial.Text
    End Sub

    ''' <summary>
    ''' Selecting all text on focus lets a new code replace the old one as it is typed.
    ''' </summary>
    Private Sub txtCodigoInicial_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoInicial.GotFocus
        txtCodigoInicial.SelectAll()
    End Sub

    Private Sub txtCodigoFinal_TextChanged(sender As Object, e As EventArgs) Handles txtCodigoFinal.TextChanged

    End Sub

    Private Sub txtCodigoFinal_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoFinal.GotFocus
        txtCodigoFinal.SelectAll()
    End Sub

    ''' <summary>
    ''' Empties the temporary label table, regenerates it from every dgvEtiq row, loads dsPrint for
    ''' the selected product type, and prints or previews with rpEtiqueta as the page handler. Paper
    ''' size comes from the template in vidEtiqueta.
    ''' </summary>
    Private Sub imprimeEtiquetas()
        ' Reset so rpEtiqueta reads the starting row and column again for this job.
        paginaAtual = 1
        Dim objetoNegocios As New clnImpEtiquetaProduto
        ' Emptied first so the job holds only the rows now in dgvEtiq, not those of an earlier
        ' run.
        objetoNegocios.apagatiquetastemp()
        For pRow As Integer = 0 To dgvEtiq.RowCount - 1
            ' The quantity cell is converted to Integer, rounding halves to even, so 2.5 becomes
            ' 2. Zero or a negative value skips the inner loop; a quantity of 3 makes three calls
            ' for that row.
            Dim vQtd As Integer = dgvEtiq.Rows(pRow).Cells("qtd").Value
            For pRowI As Integer = 1 To vQtd
                objetoNegocios.geraetiquetastemp(dgvEtiq.Rows(pRow).Cells("codprodutosel").Value, dgvEtiq.Rows(pRow).Cells("qtd").Value, dgvEtiq.Rows(pRow).Cells("idprodutovariacao2").Value)
            Next
        Next
        ' The product type index filters the rows that become labels, the same index carregarDados
        ' uses for the product grid.
        dsPrint = objetoNegocios.pesquisarEtiquetasProdutos(cbotipoproduto.SelectedIndex)
        If dsPrint.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há registros para imprimir", MsgBoxStyle.Exclamation, Me.Text)
            dsPrint.Dispose()
            ' With nothing to print the form itself is closed, not only the job.
            Me.Close()
            Exit Sub
        End If
        Try
            Dim rp As New PrintDocument
            ' Starts the new document at the first row whatever an earlier job left.
            registroAtual = 0
            ' rpEtiqueta is called once per page until it sets HasMorePages to False.
            AddHandler rp.PrintPage, AddressOf rpEtiqueta
            ' The paper size comes from the template, in hundredths of an inch.
            Dim objEtiqueta As New clnEtiquetas
            objEtiqueta.Buscar("idetiqueta", vidEtiqueta)
            If objEtiqueta.NumRegistros > 0 Then
                ' Worked case: a width of 10 becomes 100 mm, and 100 / 25.4 * 100 = 393.7, rounded
                ' to 394 hundredths of an inch. If the template is missing, the printer's default
                ' paper stays.
                rp.DefaultPageSettings.PaperSize = New PaperSize("Etiqueta", Convert.ToInt32(objEtiqueta.largurapapel * 10 / 25.4 * 100), Convert.ToInt32(objEtiqueta.alturapapel * 10 / 25.4 * 100))
            End If
            ' RadioButton2 means print directly after the printer dialog, and only on OK;
            ' otherwise a maximized preview is shown, from which the user can also print.
            If RadioButton2.Checked Then
                Dim pd As New PrintDialog
                pd.Document = rp
                Dim resp2 As DialogResult = pd.ShowDialog
                If resp2 = Windows.Forms.DialogResult.OK Then
                    rp.Print()
                End If
                pd.Dispose()
            Else
                Dim pd As New PrintPreviewDialog
                pd.Document = rp
                ' A zoom of 1.0 shows the page at full size.
                pd.PrintPreviewControl.Zoom = 1.0
                pd.Text = "Etiquetas"
                pd.ShowIcon = False
                pd.WindowState = FormWindowState.Maximized
                pd.ShowInTaskbar = True
                pd.ShowDialog()
                pd.Dispose()
            End If
            rp.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Draws one page of labels. It sets millimetres as the unit, reloads the template, sets the
    ''' paper size and builds six fonts. It then walks the grid row by row and column by column.
    ''' Positions before the starting row and column are skipped on the first page. Each used
    ''' position takes the next dsPrint row and draws its outline and up to six fields. HasMorePages
    ''' stays true only when a full page was drawn and rows remain.
    ''' </summary>
    Private Sub rpEtiqueta(sender As Object, Relatorio As PrintPageEventArgs)
        ' All coordinates, sizes and offsets below are in millimetres.
        Relatorio.Graphics.PageUnit = GraphicsUnit.Millimeter


        Dim sf As New StringFormat
        sf.FormatFlags = StringFormatFlags.DirectionRightToLeft

        'Milimeter	6	The unit of measure of the page is the millimeter.

        Dim f As Font
        Dim Cor As Brush
        ' Label outlines are drawn 0.2 mm wide in light gray.
        Dim pen As New System.Drawing.Pen(Color.LightGray, 0.2)
        Dim Total As Double
        Dim TotalItens As Double
        Dim TotalGeral As Double
        Dim MaxLinhas As Integer = 1
        Dim Linhas As Integer = 0
        Dim i As Integer = 0
        Dim X As Integer = 0
        Dim TotalBase As Double
        ' Default font name for each field, kept when the template's name for that field is
        ' DBNull.
        Dim nf1 As String = "Arial Narrow"
        Dim nf2 As String = "Arial Narrow"
        Dim nf3 As String = "Arial Narrow"
        Dim nf4 As String = "Arial Narrow"
        Dim nf5 As String = "Arial Narrow"
        Dim nf6 As String = "Arial Narrow"

        ' If a previous rendering used up all rows, the count starts again at 0 and the starting
        ' row and column are read again. This lets a second rendering of the same document, such
        ' as printing from the preview, start from the same position.
        If registroAtual >= dsPrint.Tables(0).Rows.Count Then
            registroAtual = 0
            paginaAtual = 1
        End If
        Dim vC1 As String = ""
        Dim vC2 As String = ""
        Dim vC3 As String = ""
        Dim vC4 As String = ""
        Dim vC5 As String = ""
        Dim vC6 As String = ""
        Dim vQtdEl As Integer = 0
        Dim vQtdLp As Integer = 0
        Dim vMargemEsquerda As Decimal = 0
        Dim vMargemSuperior As Decimal = 0
        Dim vDistanciaHorizontal As Decimal = 0
        Dim vDistanciaVertical As Decimal = 0
        Dim vLarguraEtiqueta As Decimal = 0
        Dim vAlturaEtiqueta As Decimal = 0
        ' Default size in points for each field, replaced only by a positive template value.
        Dim tf1 As Single = 8
        Dim tf2 As Single = 8
        Dim tf3 As Single = 8
        Dim tf4 As Single = 8
        Dim tf5 As Single = 8
        Dim tf6 As Single = 8
        Dim auso As Integer = 0
        ' Defaults for the barcode box, overwritten from the template below. They are used
        ' directly as millimetres, without the ×10 applied to the other template sizes.
        Dim vAlturaBarras As Decimal = 12
        Dim vLarguraBarras As Decimal = 200
        Dim objetoNegocios As New clnEtiquetas
        ' The template is read again on every page. If it is missing, the page returns with
        ' HasMorePages unset, which ends the job after a blank page.
        objetoNegocios.Buscar("idetiqueta", vidEtiqueta)
        If objetoNegocios.NumRegistros = 0 Then
            MsgBox("A etiqueta selecionada não foi encontrada", MsgBoxStyle.Information, Me.Text)
            Return
        End If
        auso = objetoNegocios.uso
        vAlturaBarras = objetoNegocios.alturacb
        vLarguraBarras = objetoNegocios.larguracb
        ' The page's paper is set from the template with the same hundredths-of-an-inch formula
        ' used in imprimeEtiquetas.
        Relatorio.PageSettings.PaperSize = New System.Drawing.Printing.PaperSize("Etiqueta", Convert.ToInt32(objetoNegocios.largurapapel * 10 / 25.4 * 100), Convert.ToInt32(objetoNegocios.alturapapel * 10 / 25.4 * 100))
        Relatorio.PageSettings.PaperSize.Height = Convert.ToInt32(objetoNegocios.alturapapel * 10 / 25.4 * 100)
        Relatorio.PageSettings.PaperSize.Width = Convert.ToInt32(objetoNegocios.largurapapel * 10 / 25.4 * 100)
        ' Top offsets of fields 1 to 6 inside a label, 4 mm apart starting at 0.2 mm. With a label
        ' top at 15 mm, field 3 is drawn at 23.2 mm.
        Dim vDeslocamento1 As Single = 0.2
        Dim vDeslocamento2 As Single = 4.2
        Dim vDeslocamento3 As Single = 8.2
        Dim vDeslocamento4 As Single = 12.2
        Dim vDeslocamento5 As Single = 16.2
        Dim vDeslocamento6 As Single = 20.2
        vQtdEl = objetoNegocios.etiquetaporlinha
        vQtdLp = objetoNegocios.linhasporpagina
        ' Template distances, margins and label sizes are multiplied by 10 to give millimetres. A
        ' horizontal distance of 3.5 gives a 35 mm step from one label column to the next.
        vDistanciaHorizontal = objetoNegocios.distanciahorizontal * 10
        vDistanciaVertical = objetoNegocios.distanciavertical * 10
        vMargemEsquerda = objetoNegocios.margemlateral * 10
        vMargemSuperior = objetoNegocios.margemsuperior * 10
        vLarguraEtiqueta = objetoNegocios.larguradaetiqueta * 10
        vAlturaEtiqueta = objetoNegocios.alturadaetiqueta * 10
        If Not IsDBNull(objetoNegocios.nf1) Then nf1 = objetoNegocios.nf1
        If Not IsDBNull(objetoNegocios.nf2) Then nf2 = objetoNegocios.nf2
        If Not IsDBNull(objetoNegocios.nf3) Then nf3 = objetoNegocios.nf3
        If Not IsDBNull(objetoNegocios.nf4) Then nf4 = objetoNegocios.nf4
        If Not IsDBNull(objetoNegocios.nf5) Then nf5 = objetoNegocios.nf5
        If Not IsDBNull(objetoNegocios.nf6) Then nf6 = objetoNegocios.nf6
        If objetoNegocios.tf1 > 0 Then tf1 = objetoNegocios.tf1
        If objetoNegocios.tf2 > 0 Then tf2 = objetoNegocios.tf2
        If objetoNegocios.tf3 > 0 Then tf3 = objetoNegocios.tf3
        If objetoNegocios.tf4 > 0 Then tf4 = objetoNegocios.tf4
        If objetoNegocios.tf5 > 0 Then tf5 = objetoNegocios.tf5
        If objetoNegocios.tf6 > 0 Then tf6 = objetoNegocios.tf6
        ' Any nonzero bold flag in the template makes that field's font bold; zero keeps it
        ' regular.
        Dim vbf1 As FontStyle = FontStyle.Regular
        If objetoNegocios.bf1 <> 0 Then vbf1 = FontStyle.Bold
        Dim vbf2 As FontStyle = FontStyle.Regular
        If objetoNegocios.bf2 <> 0 Then vbf2 = FontStyle.Bold
        Dim vbf3 As FontStyle = FontStyle.Regular
        If objetoNegocios.bf3 <> 0 Then vbf3 = FontStyle.Bold
        Dim vbf4 As FontStyle = FontStyle.Regular
        If objetoNegocios.bf4 <> 0 Then vbf4 = FontStyle.Bold
        Dim vbf5 As FontStyle = FontStyle.Regular
        If objetoNegocios.bf5 <> 0 Then vbf5 = FontStyle.Bold
        Dim vbf6 As FontStyle = FontStyle.Regular
        If objetoNegocios.bf6 <> 0 Then vbf6 = FontStyle.Bold
        ' f is field 1's font; fields 2 to 6 use fEt2 to fEt6.
        f = New Font(nf1, tf1, vbf1)
        Dim fEt2 As Font = New Font(nf2, tf2, vbf2)
        Dim fEt3 As Font = New Font(nf3, tf3, vbf3)
        Dim fEt4 As Font = New Font(nf4, tf4, vbf4)
        Dim fEt5 As Font = New Font(nf5, tf5, vbf5)
        Dim fEt6 As Font = New Font(nf6, tf6, vbf6)

        MaxLinhas = Convert.ToInt32(Relatorio.MarginBounds.Height / vDistanciaVertical)

        qtdRegistros = dsPrint.Tables(0).Rows.Count
        ' Each page starts its first row at the top margin.
        Dim vPosicaoY As Decimal = vMargemSuperior
        Dim vLp1 As Integer = 0
        ' paginaAtual is 1 only before the first row of a rendering, so the boxes are read once.
        ' For example, row 3 and column 2 on a 4-across template leave two rows and one position
        ' empty, and labels start at the second position of row 3.
        If paginaAtual = 1 Then
            If IsNumeric(txtLinhaInicial.Text) Then vLinhaInicial = CInt(txtLinhaInicial.Text)
            If IsNumeric(txtColunaInicial.Text) Then vColunaInicial = CInt(txtColunaInicial.Text)
        End If
        ' One pass per row of labels, for at most the template's rows per page; it also stops once
        ' every dsPrint row has been placed.
        Do While vLp1 < vQtdLp
            If registroAtual > qtdRegistros - 1 Then Exit Do
            ' x goes back to the left margin at the start of every row.
            Dim vPosicaoX As Decimal = vMargemEsquerda
            vLp1 += 1
            ' Rows above the starting row are skipped but still move y down. Once the starting row
            ' is reached, vLinhaInicial becomes 1, so every later row and page is drawn in full.
            If vLp1 >= vLinhaInicial Then
                vLinhaInicial = 1
                For vEt As Integer = 1 To vQtdEl
                    ' Columns before the starting column are skipped without using a record, but x
                    ' still advances. vColunaInicial becomes 1 at the first drawn label.
                    If vEt >= vColunaInicial Then
                        vColunaInicial = 1
                        ' Convert.ToInt32 rounds to whole millimetres, halves to even, so the
                        ' outline can differ from the template by up to half a millimetre.
                        Dim rect As Rectangle = New Rectangle(Convert.ToInt32(vPosicaoX), Convert.ToInt32(vPosicaoY), Convert.ToInt32(vLarguraEtiqueta), Convert.ToInt32(vAlturaEtiqueta))
                        ' The last row may have more positions than rows left, so each position
                        ' checks that a record remains.
                        If registroAtual <= qtdRegistros - 1 Then
                            Relatorio.Graphics.DrawRectangle(pen, rect)
                            '' exibe campo 1
                            If objetoNegocios.c1 > 0 Then
                                vC1 = retornaConteudo(objetoNegocios.uso, objetoNegocios.c1, registroAtual)
                                If vC1 <> "BARRAS" Then
                                    ' The text is shortened until it fits the label width, less
                                    ' the 0.5 mm offset it is drawn at.
                                    If chkCortar.Checked Then vC1 = cortaTexto(Relatorio.Graphics, vC1, f, Convert.ToSingle(vLarguraEtiqueta - 0.5))
                                    escreveLinha(Relatorio.Graphics, vC1, f, Convert.ToSingle(vPosicaoX + 0.5), vPosicaoY + vDeslocamento1)
                                ElseIf vC1 = "BARRAS" Then
                                    ' The barcode value is the product code padded to six digits,
                                    ' so 42 gives "000042". Content code 9 uses the codigodebarras
                                    ' column instead.
                                    Dim vCod As String = CInt(dsPrint.Tables(0).Rows(registroAtual)("codproduto")).ToString("000000")
                                    If objetoNegocios.c1 = 9 Then
                                        vCod = dsPrint.Tables(0).Rows(registroAtual)("codigodebarras")
                                    End If
                                    ' The image is regenerated and stored for this product on each
                                    ' barcode field of each label, just before it is read back.
                                    gerabarrasBanco(dsPrint.Tables(0).Rows(registroAtual)("codproduto"), vCod, dsPrint.Tables(0).Rows(registroAtual)("descricao"), FormatNumber(dsPrint.Tables(0).Rows(registroAtual)("precodevenda"), 2))
                                    Dim ms As System.IO.MemoryStream = Nothing
                                    Dim oDados As New clsDados
                                    ' Reads back the blob stored under order "88"; Nothing means
                                    ' none was found, and the barcode is left out.
                                    ms = oDados.retornaBlobDeArquivoImagemMyEmStream("tbprodutos", "identidade", dsPrint.Tables(0).Rows(registroAtual)("codproduto"), "logo", "88")
                                    If ms IsNot Nothing Then
                                        ' The barcode box starts at the field's offset and uses
                                        ' the template barcode width and height, rounded to whole
                                        ' millimetres.
                                        Dim rect1a As Rectangle = New Rectangle(CInt(vPosicaoX + 0.5), CInt(vPosicaoY + vDeslocamento1), CInt(vLarguraBarras), CInt(vAlturaBarras))
                                        ' Create Image from Memory Stream and Draw It on Graphics
                                        Using vImg As Image = Image.FromStream(ms)
                                            Relatorio.Graphics.DrawImage(vImg, rect1a)
                                        End Using
                                        ms.Dispose()
                                    End If
                                End If
                            End If
                            ' Field 2 repeats field 1's logic with its own content code, font and
                            ' offset; fields 3 to 6 do the same below.
                            If objetoNegocios.c2 > 0 Then
                                vC2 = retornaConteudo(objetoNegocios.uso, objetoNegocios.c2, registroAtual)
                                If vC2 <> "BARRAS" Then
                                    If chkCortar.Checked Then vC2 = cortaTexto(Relatorio.Graphics, vC2, fEt2, Convert.ToSingle(vLarguraEtiqueta - 0.5))
                                    escreveLinha(Relatorio.Graphics, vC2, fEt2, Convert.ToSingle(vPosicaoX + 0.5), vPosicaoY + vDeslocamento2)
                                ElseIf vC2 = "BARRAS" Then
                                    Dim vCod As String = CInt(dsPrint.Tables(0).Rows(registroAtual)("codproduto")).ToString("000000")
                                    If objetoNegocios.c2 = 9 Then
                                        vCod = dsPrint.Tables(0).Rows(registroAtual)("codigodebarras")
                                    End If
                                    gerabarrasBanco(dsPrint.Tables(0).Rows(registroAtual)("codproduto"), vCod, dsPrint.Tables(0).Rows(registroAtual)("descricao"), FormatNumber(dsPrint.Tables(0).Rows(registroAtual)("precodevenda"), 2))
                                    Dim ms As System.IO.MemoryStream = Nothing
                                    Dim oDados As New clsDados
                                    ms = oDados.retornaBlobDeArquivoImagemMyEmStream("tbprodutos", "identidade", dsPrint.Tables(0).Rows(registroAtual)("codproduto"), "logo", "88")
                                    If ms IsNot Nothing Then
                                        Dim rect2a As Rectangle = New Rectangle(CInt(vPosicaoX + 0.5), CInt(vPosicaoY + vDeslocamento2), CInt(vLarguraBarras), CInt(vAlturaBarras))
                                        ' Create Image from Memory Stream and Draw It on Graphics
                                        Using vImg As Image = Image.FromStream(ms)
                                            Relatorio.Graphics.DrawImage(vImg, rect2a)
                                        End Using
                                        ms.Dispose()
                                    End If
                                End If
                            End If
                            If objetoNegocios.c3 > 0 Then
                                vC3 = retornaConteudo(objetoNegocios.uso, objetoNegocios.c3, registroAtual)
                                If vC3 <> "BARRAS" Then
                                    If chkCortar.Checked Then vC3 = cortaTexto(Relatorio.Graphics, vC3, fEt3, Convert.ToSingle(vLarguraEtiqueta - 0.5))
                                    escreveLinha(Relatorio.Graphics, vC3, fEt3, Convert.ToSingle(vPosicaoX + 0.5), vPosicaoY + vDeslocamento3)
                                ElseIf vC3 = "BARRAS" Then
                                    Dim vCod As String = CInt(dsPrint.Tables(0).Rows(registroAtual)("codproduto")).ToString("000000")
                                    If objetoNegocios.c3 = 9 Then
                                        vCod = dsPrint.Tables(0).Rows(registroAtual)("codigodebarras")
                                    End If
                                    gerabarrasBanco(dsPrint.Tables(0).Rows(registroAtual)("codproduto"), vCod, dsPrint.Tables(0).Rows(registroAtual)("descricao"), FormatNumber(dsPrint.Tables(0).Rows(registroAtual)("precodevenda"), 2))
                                    Dim ms As System.IO.MemoryStream = Nothing
                                    Dim oDados As New clsDados
                                    ms = oDados.retornaBlobDeArquivoImagemMyEmStream("tbprodutos", "identidade", dsPrint.Tables(0).Rows(registroAtual)("codproduto"), "logo", "88")
                                    If ms IsNot Nothing Then
                                        Dim rect3a As Rectangle = New Rectangle(CInt(vPosicaoX + 0.5), CInt(vPosicaoY + vDeslocamento3), CInt(vLarguraBarras), CInt(vAlturaBarras))
                                        ' Create Image from Memory Stream and Draw It on Graphics
                                        Using vImg As Image = Image.FromStream(ms)
                                            Relatorio.Graphics.DrawImage(vImg, rect3a)
                                        End Using
                                        ms.Dispose()
                                    End If
                                End If
                            End If
                            If objetoNegocios.c4 > 0 Then
                                vC4 = retornaConteudo(objetoNegocios.uso, objetoNegocios.c4, registroAtual)
                                If vC4 <> "BARRAS" Then
                                    If chkCortar.Checked Then vC4 = cortaTexto(Relatorio.Graphics, vC4, fEt4, Convert.ToSingle(vLarguraEtiqueta - 0.5))
                                    escreveLinha(Relatorio.Graphics, vC4, fEt4, Convert.ToSingle(vPosicaoX + 0.5), vPosicaoY + vDeslocamento4)
                                ElseIf vC4 = "BARRAS" Then
                                    Dim vCod As String = CInt(dsPrint.Tables(0).Rows(registroAtual)("codproduto")).ToString("000000")
                                    If objetoNegocios.c4 = 9 Then
                                        vCod = dsPrint.Tables(0).Rows(registroAtual)("codigodebarras")
                                    End If
                                    gerabarrasBanco(dsPrint.Tables(0).Rows(registroAtual)("codproduto"), vCod, dsPrint.Tables(0).Rows(registroAtual)("descricao"), FormatNumber(dsPrint.Tables(0).Rows(registroAtual)("precodevenda"), 2))
                                    Dim ms As System.IO.MemoryStream = Nothing
                                    Dim oDados As New clsDados
                                    ms = oDados.retornaBlobDeArquivoImagemMyEmStream("tbprodutos", "identidade", dsPrint.Tables(0).Rows(registroAtual)("codproduto"), "logo", "88")
                                    If ms IsNot Nothing Then
                                        Dim rect4a As Rectangle = New Rectangle(CInt(vPosicaoX + 0.5), CInt(vPosicaoY + vDeslocamento4), CInt(vLarguraBarras), CInt(vAlturaBarras))
                                        ' Create Image from Memory Stream and Draw It on Graphics
                                        Using vImg As Image = Image.FromStream(ms)
                                            Relatorio.Graphics.DrawImage(vImg, rect4a)
                                        End Using
                                        ms.Dispose()
                                    End If
                                End If
                            End If
                            If objetoNegocios.c5 > 0 Then
                                vC5 = retornaConteudo(objetoNegocios.uso, objetoNegocios.c5, registroAtual)
                                If vC5 <> "BARRAS" Then
                                    If chkCortar.Checked Then vC5 = cortaTexto(Relatorio.Graphics, vC5, fEt5, Convert.ToSingle(vLarguraEtiqueta - 0.5))
                                    escreveLinha(Relatorio.Graphics, vC5, fEt5, Convert.ToSingle(vPosicaoX + 0.5), vPosicaoY + vDeslocamento5)
                                ElseIf vC5 = "BARRAS" Then
                                    Dim vCod As String = CInt(dsPrint.Tables(0).Rows(registroAtual)("codproduto")).ToString("000000")
                                    If objetoNegocios.c5 = 9 Then
                                        vCod = dsPrint.Tables(0).Rows(registroAtual)("codigodebarras")
                                    End If
                                    gerabarrasBanco(dsPrint.Tables(0).Rows(registroAtual)("codproduto"), vCod, dsPrint.Tables(0).Rows(registroAtual)("descricao"), FormatNumber(dsPrint.Tables(0).Rows(registroAtual)("precodevenda"), 2))
                                    Dim ms As System.IO.MemoryStream = Nothing
                                    Dim oDados As New clsDados
                                    ms = oDados.retornaBlobDeArquivoImagemMyEmStream("tbprodutos", "identidade", dsPrint.Tables(0).Rows(registroAtual)("codproduto"), "logo", "88")
                                    If ms IsNot Nothing Then
                                        Dim rect5a As Rectangle = New Rectangle(CInt(vPosicaoX + 0.5), CInt(vPosicaoY + vDeslocamento5), CInt(vLarguraBarras), CInt(vAlturaBarras))
                                        ' Create Image from Memory Stream and Draw It on Graphics
                                        Using vImg As Image = Image.FromStream(ms)
                                            Relatorio.Graphics.DrawImage(vImg, rect5a)
                                        End Using
                                        ms.Dispose()
                                    End If
                                End If
                            End If
                            ' Field 6 sits 20.2 mm below the label top, so a label shorter than
                            ' that clips or overlaps it.
                            If objetoNegocios.c6 > 0 Then
                                vC6 = retornaConteudo(objetoNegocios.uso, objetoNegocios.c6, registroAtual)
                                If vC6 <> "BARRAS" Then
                                    If chkCortar.Checked Then vC6 = cortaTexto(Relatorio.Graphics, vC6, fEt6, Convert.ToSingle(vLarguraEtiqueta - 0.5))
                                    escreveLinha(Relatorio.Graphics, vC6, fEt6, Convert.ToSingle(vPosicaoX + 0.5), vPosicaoY + vDeslocamento6)
                                ElseIf vC6 = "BARRAS" Then
                                    Dim vCod As String = CInt(dsPrint.Tables(0).Rows(registroAtual)("codproduto")).ToString("000000")
                                    If objetoNegocios.c6 = 9 Then
                                        vCod = dsPrint.Tables(0).Rows(registroAtual)("codigodebarras")
                                    End If
                                    gerabarrasBanco(dsPrint.Tables(0).Rows(registroAtual)("codproduto"), vCod, dsPrint.Tables(0).Rows(registroAtual)("descricao"), FormatNumber(dsPrint.Tables(0).Rows(registroAtual)("precodevenda"), 2))

                                    Dim ms As System.IO.MemoryStream = Nothing
                                    Dim oDados As New clsDados
                                    ms = oDados.retornaBlobDeArquivoImagemMyEmStream("tbprodutos", "identidade", dsPrint.Tables(0).Rows(registroAtual)("codproduto"), "logo", "88")
                                    If ms IsNot Nothing Then
                                        Dim rect6a As Rectangle = New Rectangle(CInt(vPosicaoX + 0.5), CInt(vPosicaoY + vDeslocamento6), CInt(vLarguraBarras), CInt(vAlturaBarras))
                                        ' Create Image from Memory Stream and Draw It on Graphics
                                        Using vImg As Image = Image.FromStream(ms)
                                            Relatorio.Graphics.DrawImage(vImg, rect6a)
                                        End Using
                                        ms.Dispose()
                                    End If
                                End If
                            End If
                        End If
                        ' Each drawn position uses one record, including a trailing position with
                        ' no record left; the row loop then stops at its next check.
                        registroAtual += 1
                    End If
                    ' The column step happens for skipped and drawn positions alike, so skipping
                    ' never shifts later labels sideways.
                    vPosicaoX += vDistanciaHorizontal
                Next
            End If
            vPosicaoY += vDistanciaVertical
            ' Raised once per row, which is what stops the starting row and column from being
            ' reread after the first row.
            paginaAtual += 1
            ' Set after every row, so the value from the last processed row is what the printing
            ' engine sees. It is True only when the page's last row was drawn and records remain.
            If vLp1 >= vQtdLp And registroAtual <= qtdRegistros - 1 Then
                Relatorio.HasMorePages = True
            Else
                Relatorio.HasMorePages = False
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Draws a label line at pX, pY millimetres. Mono takes a string's own x and y in device units
    ''' whatever the PageUnit (the lines piled up at the sheet's corner), but moves it by the
    ''' transform in page units.
    ''' </summary>
    Private Sub escreveLinha(pGrafico As Graphics, pTexto As String, pFonte As Font, pX As Single, pY As Single)
        ' The translation moves the origin to the field position in page units, and the text is
        ' then drawn at 0,0.
        pGrafico.TranslateTransform(pX, pY)
        pGrafico.DrawString(pTexto, pFonte, Brushes.Blue, 0, 0, New StringFormat())
        ' Undoing the translation restores the transform, so later labels and outlines are not
        ' offset by this one.
        pGrafico.TranslateTransform(-pX, -pY)
    End Sub

    ''' <summary>
    ''' Maps a content code to the text of the current dsPrint row. Only uso 0 is mapped; uso 1 and
    ''' 2 give "".
    ''' </summary>
    Private Function retornaConteudo(pUso As Integer, pConteudo As Integer, pregistroAtual As Integer) As String
        ' "" is the result for DBNull values, unknown codes and unmapped uses, and an empty string
        ' draws nothing.
        retornaConteudo = ""
        Select Case pUso
            Case 0
                If pConteudo = 1 Then
                    ' The product code is padded to six digits, the same width used for the
                    ' barcode value.
                    If Not IsDBNull(dsPrint.Tables(0).Rows(pregistroAtual)("codproduto")) Then retornaConteudo = CInt(dsPrint.Tables(0).Rows(pregistroAtual)("codproduto")).ToString("000000")
                ElseIf pConteudo = 2 Then
                    If Not IsDBNull(dsPrint.Tables(0).Rows(pregistroAtual)("descricao")) Then retornaConteudo = dsPrint.Tables(0).Rows(pregistroAtual)("descricao")
                ElseIf pConteudo = 3 Then
                    If Not IsDBNull(dsPrint.Tables(0).Rows(pregistroAtual)("descricaored")) Then retornaConteudo = dsPrint.Tables(0).Rows(pregistroAtual)("descricaored")
                ElseIf pConteudo = 4 Then
                    If Not IsDBNull(dsPrint.Tables(0).Rows(pregistroAtual)("codfabricante")) Then retornaConteudo = dsPrint.Tables(0).Rows(pregistroAtual)("codfabricante").ToString
                ElseIf pConteudo = 5 Then
                    If Not IsDBNull(dsPrint.Tables(0).Rows(pregistroAtual)("codigodebarras")) Then retornaConteudo = dsPrint.Tables(0).Rows(pregistroAtual)("codigodebarras")
                ElseIf pConteudo = 6 Then
                    If Not IsDBNull(dsPrint.Tables(0).Rows(pregistroAtual)("unidadev")) Then retornaConteudo = dsPrint.Tables(0).Rows(pregistroAtual)("unidadev")
                ElseIf pConteudo = 7 Then
                    ' The price is shown with two decimals in the current culture after "R$ ", so
                    ' 12.5 gives "R$ 12.50" or "R$ 12,50".
                    If Not IsDBNull(dsPrint.Tables(0).Rows(pregistroAtual)("precodevenda")) Then retornaConteudo = "R$ " & FormatNumber(dsPrint.Tables(0).Rows(pregistroAtual)("precodevenda"), 2)
                ElseIf pConteudo = 8 Then
                    ' Codes 8, 9 and 10 all return the marker; rpEtiqueta tells them apart only by
                    ' testing for 9.
                    retornaConteudo = "BARRAS"
                ElseIf pConteudo = 9 Then
                    retornaConteudo = "BARRAS"
                ElseIf pConteudo = 10 Then
                    retornaConteudo = "BARRAS"
                End If
            Case 1
            Case 2
        End Select
    End Function

    ''' <summary>
    ''' Shortens pTexto from the end until it fits pLargura millimetres. The text is measured in
    ''' pixels and turned into millimetres, because Mono measures in device units whatever the
    ''' PageUnit.
    ''' </summary>
    Private Function cortaTexto(g As Graphics, pTexto As String, pFonte As Font, pLargura As Single) As String
        ' The caller's unit is saved and restored, because every later drawing call on this page
        ' expects millimetres.
        Dim vUnidade As GraphicsUnit = g.PageUnit
        g.PageUnit = GraphicsUnit.Pixel
        ' Width in millimetres is pixels × 25.4 / DpiX. At 300 dpi a 300-pixel string is 25.4 mm;
        ' against 24.5 mm, characters are dropped from the end until it fits. An empty string ends
        ' the loop.
        Do While pTexto.Length > 0 AndAlso g.MeasureString(pTexto, pFonte).Width * 25.4 / g.DpiX > pLargura
            pTexto = pTexto.Substring(0, pTexto.Length - 1)
        Loop
        g.PageUnit = vUnidade
        Return pTexto
    End Function

    ''' <summary>
    ''' A non-numeric start code becomes "1" so the range search always gets a number.
    ''' </summary>
    Private Sub txtCodigoInicial_LostFocus(sender As Object, e As EventArgs) Handles txtCodigoInicial.LostFocus
        If Not IsNumeric(txtCodigoInicial.Text) Then txtCodigoInicial.Text = "1"
    End Sub

    Private Sub txtCodigoFinal_LostFocus(sender As Object, e As EventArgs) Handles txtCodigoFinal.LostFocus
        If Not IsNumeric(txtCodigoFinal.Text) Then txtCodigoFinal.Text = "1"
    End Sub

    Private Sub cboetiquetas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboetiquetas.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Looks up the typed or chosen description. An unknown one is cleared. A known one sets
    ''' vidEtiqueta for printing and the row and column counts used by the starting position checks.
    ''' </summary>
    Private Sub cboetiquetas_LostFocus(sender As Object, e As EventArgs) Handles cboetiquetas.LostFocus
        If cboetiquetas.Text = "" Then
            Exit Sub
        Else
            Dim objetoNegocias As New clnEtiquetas
            objetoNegocias.Buscar("descricao", cboetiquetas.Text)
            If objetoNegocias.NumRegistros = 0 Then
                MsgBox("Etiqueta não cadastrada", MsgBoxStyle.Information, Me.Text)
                cboetiquetas.Text = ""
                objetoNegocias = Nothing
            Else
                vidEtiqueta = objetoNegocias.idetiqueta
                vQtdEl = objetoNegocias.etiquetaporlinha
                vQtdLp = objetoNegocias.linhasporpagina
                objetoNegocias = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Alternative page handler with a fixed layout. Each label holds the stored barcode image and
    ''' the first 25 characters of descricaored, and there is no starting position.
    ''' </summary>
    Private Sub rpEtiquetaBKP(sender As Object, Relatorio As PrintPageEventArgs)
        Relatorio.Graphics.PageUnit = GraphicsUnit.Millimeter
        Relatorio.PageSettings.PaperSize = New System.Drawing.Printing.PaperSize("Etiqueta", 210, 297)
        Relatorio.PageSettings.PaperSize.Height = 297
        Relatorio.PageSettings.PaperSize.Width = 210
        Dim sf As New StringFormat
        sf.FormatFlags = StringFormatFlags.DirectionRightToLeft
        'Milimeter	6	The unit of measure of the page is the millimeter.

        Dim f As Font
        Dim fEt2 As Font
        Dim fEt3 As Font
        Dim fEt4 As Font
        Dim fEt5 As Font
        Dim fEt6 As Font
        Dim Cor As Brush
        Dim pen As New System.Drawing.Pen(Color.LightGray, 0.2)
        Dim Total As Double
        Dim TotalItens As Double
        Dim TotalGeral As Double
        Dim MaxLinhas As Integer = 1
        Dim Linhas As Integer = 0
        Dim i As Integer = 0
        Dim X As Integer = 0
        Dim TotalBase As Double
        Dim nf1 As String = "Arial Narrow"
        Dim nf2 As String = "Arial Narrow"
        Dim nf3 As String = "Arial Narrow"
        Dim nf4 As String = "Arial Narrow"
        Dim nf5 As String = "Arial Narrow"
        Dim nf6 As String = "Arial Narrow"

        ' Only the record index is reset here; paginaAtual is left as it is.
        If registroAtual >= dsPrint.Tables(0).Rows.Count Then registroAtual = 0
        Dim vC1 As String = ""
        Dim vC2 As String = ""
        Dim vC3 As String = ""
        Dim vC4 As String = ""
        Dim vC5 As String = ""
        Dim vC6 As String = ""
        Dim vQtdEl As Integer = 0
        Dim vQtdLp As Integer = 0
        Dim vMargemEsquerda As Decimal = 0
        Dim vMargemSuperior As Decimal = 0
        Dim vDistanciaHorizontal As Decimal = 0
        Dim vDistanciaVertical As Decimal = 0
        Dim vLarguraEtiqueta As Decimal = 0
        Dim vAlturaEtiqueta As Decimal = 0
        Dim tf1 As Single = 8
        Dim tf2 As Single = 8
        Dim tf3 As Single = 8
        Dim tf4 As Single = 8
        Dim tf5 As Single = 8
        Dim tf6 As Single = 8
        Dim auso As Integer = 0
        Dim objetoNegocios As New clnEtiquetas
        objetoNegocios.Buscar("idetiqueta", vidEtiqueta)
        If objetoNegocios.NumRegistros = 0 Then
            MsgBox("A etiqueta selecionada não foi encontrada", MsgBoxStyle.Information, Me.Text)
            Return
        End If
        auso = objetoNegocios.uso
        vQtdEl = objetoNegocios.etiquetaporlinha
        vQtdLp = objetoNegocios.linhasporpagina
        vDistanciaHorizontal = objetoNegocios.distanciahorizontal * 10
        vDistanciaVertical = objetoNegocios.distanciavertical * 10
        vMargemEsquerda = objetoNegocios.margemlateral * 10
        vMargemSuperior = objetoNegocios.margemsuperior * 10
        vLarguraEtiqueta = objetoNegocios.larguradaetiqueta * 10
        vAlturaEtiqueta = objetoNegocios.alturadaetiqueta * 10
        If Not IsDBNull(objetoNegocios.nf1) Then nf1 = objetoNegocios.nf1
        If Not IsDBNull(objetoNegocios.nf2) Then nf2 = objetoNegocios.nf2
        If Not IsDBNull(objetoNegocios.nf3) Then nf3 = objetoNegocios.nf3
        If Not IsDBNull(objetoNegocios.nf4) Then nf4 = objetoNegocios.nf4
        If Not IsDBNull(objetoNegocios.nf5) Then nf5 = objetoNegocios.nf5
        If Not IsDBNull(objetoNegocios.nf6) Then nf6 = objetoNegocios.nf6
        If objetoNegocios.tf1 > 0 Then tf1 = objetoNegocios.tf1
        If objetoNegocios.tf2 > 0 Then tf2 = objetoNegocios.tf2
        If objetoNegocios.tf3 > 0 Then tf3 = objetoNegocios.tf3
        If objetoNegocios.tf4 > 0 Then tf4 = objetoNegocios.tf4
        If objetoNegocios.tf5 > 0 Then tf5 = objetoNegocios.tf5
        If objetoNegocios.tf6 > 0 Then tf6 = objetoNegocios.tf6
        f = New Font(nf1, tf1)
        fEt2 = New Font(nf2, tf2)
        fEt3 = New Font(nf3, tf3)
        fEt4 = New Font(nf4, tf4)
        fEt5 = New Font(nf5, tf5)
        fEt6 = New Font(nf6, tf6)

        MaxLinhas = Convert.ToInt32(Relatorio.MarginBounds.Height / vDistanciaVertical)

        qtdRegistros = dsPrint.Tables(0).Rows.Count
        Dim vPosicaoY As Decimal = vMargemSuperior
        Dim vLp As Integer = 0
        Do While vLp < vQtdLp
            If registroAtual > qtdRegistros - 1 Then Exit Do
            Dim vPosicaoX As Decimal = vMargemEsquerda
            ' Every position uses a record, counting even one with no record left, since the
            ' increment is outside the record check.
            For vEt As Integer = 0 To vQtdEl - 1
                Dim rect1 As Rectangle = New Rectangle(Convert.ToInt32(vPosicaoX), Convert.ToInt32(vPosicaoY), Convert.ToInt32(vLarguraEtiqueta), Convert.ToInt32(vAlturaEtiqueta))
                If registroAtual <= qtdRegistros - 1 Then
                    Relatorio.Graphics.DrawRectangle(pen, rect1)
                    '' código de barras
                    Dim ms As System.IO.MemoryStream = Nothing
                    Dim oDados As New clsDados
                    ms = oDados.retornaBlobDeArquivoImagemMyEmStream("tbprodutos", "identidade", dsPrint.Tables(0).Rows(registroAtual)("codproduto"), "logo", "88")
                    If ms IsNot Nothing Then
                        ' The barcode spans the label width less 0.5 mm, is 14 mm high and sits
                        ' 0.2 mm below the top.
                        Dim rect1a As Rectangle = New Rectangle(CInt(vPosicaoX + 0.5), CInt(vPosicaoY + 0.2), CInt(vLarguraEtiqueta - 0.5), 14)
                        ' Create Image from Memory Stream and Draw It on Graphics
                        Relatorio.Graphics.DrawImage(Image.FromStream(ms), rect1a)
                    End If

                    ' Mid takes at most the first 25 characters, drawn 13 mm below the label top,
                    ' just under the barcode.
                    Relatorio.Graphics.DrawString(Mid(dsPrint.Tables(0).Rows(registroAtual)("descricaored"), 1, 25), f, Brushes.Black, Convert.ToSingle(vPosicaoX + 0.5), vPosicaoY + 13, New StringFormat())
                End If
                vPosicaoX += vDistanciaHorizontal
                registroAtual += 1
            Next
            vLp += 1
            vPosicaoY += vDistanciaVertical
            paginaAtual += 1
            If vLp >= vQtdLp And registroAtual <= qtdRegistros - 1 Then
                Relatorio.HasMorePages = True
            Else
                Relatorio.HasMorePages = False
            End If
        Loop
    End Sub

    Private Sub cboCodGrupoProduto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodGrupoProduto.SelectedIndexChanged
        If Trim(cboCodGrupoProduto.Text) = "" Or cboCodGrupoProduto.Text = "TODOS" Then Exit Sub
        If cboCodGrupoProduto.Text = "" Then lblCodGrupoProduto.Text = ""
        If Not BuscaCodigoLabel(lblCodGrupoProduto, "TbGrupoProduto", "Descricao", cboCodGrupoProduto.Text, "CodGrupoProduto") Then
            MsgBox("Grupo não cadastrado", MsgBoxStyle.Information, Me.Text)
            cboCodGrupoProduto.Text = ""
        Else
            ' The code that BuscaCodigoLabel left in the label is the filter for the subgroup
            ' list.
            EncheComboCondicao(cboCodSubGrupo, "TbSubGrupoProduto", "Descricao", 0, 2, "CodGrupoProduto", "=", CInt(lblCodGrupoProduto.Text))
            cboCodSubGrupo.Items.Add("TODOS")
        End If
    End Sub

    Private Sub cboCodSubGrupo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodSubGrupo.SelectedIndexChanged
        If cboCodSubGrupo.Text = "" Or cboCodSubGrupo.Text.Trim = "TODOS" Then
            lblCodSubGrupo.Text = ""
            Exit Sub
        End If
        If Not BuscaCodigoLabel(lblCodSubGrupo, "TbSubGrupoProduto", "Descricao", cboCodSubGrupo.Text, "CodSubGrupoProduto") Then
            MsgBox("SubGrupo não cadastrado", MsgBoxStyle.Information, Me.Text)
            cboCodSubGrupo.Text = ""
            Exit Sub
        End If
    End Sub


    Private Sub cboCodGrupoProduto_GotFocus(sender As Object, e As EventArgs) Handles cboCodGrupoProduto.GotFocus
        cboCodGrupoProduto.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboCodGrupoProduto_LostFocus(sender As Object, e As EventArgs) Handles cboCodGrupoProduto.LostFocus
        cboCodGrupoProduto.BackColor = vCorPadraoCampo
        lblCodGrupoProduto.Text = ""

        If cboCodGrupoProduto.Text.Trim = "" Or cboCodGrupoProduto.Text = "TODOS" Then
            carregarDados()
            Exit Sub
        End If
        If Not BuscaDescricao(lblCodGrupoProduto, "tbgrupoproduto", "descricao", cboCodGrupoProduto.Text, "codgrupoproduto") Then
            MsgBox("Grupo não cadastrado", MsgBoxStyle.Exclamation, Me.Text)
            lblCodGrupoProduto.Text = ""
            cboCodGrupoProduto.Text = ""
            cboCodGrupoProduto.Focus()
        Else
            carregarDados()
        End If

    End Sub

    Private Sub cboCodSubGrupo_GotFocus(sender As Object, e As EventArgs) Handles cboCodSubGrupo.GotFocus
        cboCodSubGrupo.BackColor = vCorDestaqueCampo
    End Sub

    ''' <summary>
    ''' An unknown subgroup only shows a message; the grid is not reloaded and the text stays.
    ''' </summary>
    Private Sub cboCodSubGrupo_LostFocus(sender As Object, e As EventArgs) Handles cboCodSubGrupo.LostFocus
        cboCodSubGrupo.BackColor = vCorPadraoCampo
        If cboCodSubGrupo.Text.Trim = "" Or cboCodSubGrupo.Text.Trim = "TODOS" Then
            carregarDados()
            Exit Sub
        End If
        If Not BuscaDescricao(lblCodSubGrupo, "tbsubgrupoproduto", "descricao", cboCodSubGrupo.Text, "codsubgrupoproduto") Then
            MsgBox("Subrupo não cadastrado", MsgBoxStyle.Exclamation, Me.Text)
        Else
            carregarDados()
        End If
    End Sub

    Private Sub cboFabricante_GotFocus(sender As Object, e As EventArgs) Handles cboFabricante.GotFocus
        cboFabricante.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboFabricante_LostFocus(sender As Object, e As EventArgs) Handles cboFabricante.LostFocus
        cboFabricante.BackColor = vCorPadraoCampo
        cboFabricante.Text = cboFabricante.Text.ToUpper

        If Trim(cboFabricante.Text) = "" Or cboFabricante.Text = "TODOS" Then
            lblCodFabricante.Text = ""
            carregarDados()
            Exit Sub
        End If
        If Not BuscaCodigoLabel(lblCodFabricante, "TbFabricante", "NomeFabricante", cboFabricante.Text, "CodFabricante") Then
            MsgBox("Fabricante não cadastrado", MsgBoxStyle.Exclamation, Me.Text)
            lblCodFabricante.Text = ""
            cboFabricante.Text = ""
            cboFabricante.Focus()
        Else
            carregarDados()
        End If
    End Sub

    Private Sub cboFabricante_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFabricante.SelectedIndexChanged
        If Trim(cboFabricante.Text) = "" Or cboFabricante.Text = "TODOS" Then Exit Sub

        If cboFabricante.Text = "" Then lblCodFabricante.Text = ""

        If Not BuscaCodigoLabel(lblCodFabricante, "TbFabricante", "NomeFabricante", cboFabricante.Text, "CodFabricante") Then
            MsgBox("Fabricante não cadastrado", MsgBoxStyle.Information, Me.Text)
            cboFabricante.Text = ""
        Else
            EncheComboCondicao(cboCodMarcaModelo, "TbMarcaModelo", "Descricao", 0, 2, "CodFabricante", "=", CInt(lblCodFabricante.Text))
            cboCodMarcaModelo.Items.Add("TODOS")
        End If
    End Sub

    Private Sub cboCodDepartamento_GotFocus(sender As Object, e As EventArgs) Handles cboCodDepartamento.GotFocus
        cboCodDepartamento.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub cboCodDepartamento_LostFocus(sender As Object, e As EventArgs) Handles cboCodDepartamento.LostFocus
        cboCodDepartamento.BackColor = vCorPadraoCampo
        lblCodDepartamento.Text = ""

        If cboCodDepartamento.Text.Trim = "" Or cboCodDepartamento.Text = "TODOS" Then
            carregarDados()
            Exit Sub
        End If

        If Not BuscaDescricao(lblCodDepartamento, "tbdepartamento", "descricao", cboCodDepartamento.Text, "CodDepartamento") Then
            MsgBox("Departamento não cadastrado", MsgBoxStyle.Exclamation, Me.Text)
            lblCodDepartamento.Text = ""
            cboCodDepartamento.Text = ""
            cboCodDepartamento.Focus()
            lblCodDepartamento.Text = ""
        Else
            carregarDados()
        End If
    End Sub

    ''' <summary>
    ''' Sets the department code when a listed department is picked; the grid reloads only when the
    ''' combo loses focus.
    ''' </summary>
    Private Sub cboCodDepartamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodDepartamento.SelectedIndexChanged
        If Trim(cboCodDepartamento.Text) = "" Or cboCodDepartamento.Text = "TODOS" Then Exit Sub
        If Not BuscaCodigoLabel(lblCodDepartamento, "TbDepartamento", "Descricao", cboCodDepartamento.Text, "CodDepartamento") Then
            MsgBox("Departamento não cadastrado", MsgBoxStyle.Information, Me.Text)
            cboCodDepartamento.Text = ""
        Else
        End If
    End Sub

    Private Sub cboCodMarcaModelo_GotFocus(sender As Object, e As EventArgs) Handles cboCodMarcaModelo.GotFocus
        cboCodMarcaModelo.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboCodMarcaModelo_LostFocus(sender As Object, e As EventArgs) Handles cboCodMarcaModelo.LostFocus
        cboCodMarcaModelo.BackColor = vCorPadraoCampo

        If cboCodMarcaModelo.Text.Trim = "" Or cboCodMarcaModelo.Text = "TODOS" Then
            lblCodMarcaModelo.Text = ""
            carregarDados()
            Exit Sub
        End If

        If Not BuscaDescricao(lblCodMarcaModelo, "tbmarcamodelo", "descricao", cboCodMarcaModelo.Text, "codmarcamodelo") Then
            MsgBox("Modelo não cadastrado", MsgBoxStyle.Exclamation, Me.Text)
            lblCodMarcaModelo.Text = ""
            cboCodMarcaModelo.Text = ""
        Else
            carregarDados()
        End If
    End Sub

    ''' <summary>
    ''' Any exception from the lookup is ignored, so a failure leaves the combo and label as they
    ''' are.
    ''' </summary>
    Private Sub cboCodMarcaModelo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodMarcaModelo.SelectedIndexChanged
        Try
            If Trim(cboCodMarcaModelo.Text) = "" Or cboCodMarcaModelo.Text = "TODOS" Then Exit Sub

            If cboCodMarcaModelo.Text = "" Then lblCodMarcaModelo.Text = ""

            If Not BuscaCodigoLabel(lblCodMarcaModelo, "TbMarcaModelo", "Descricao", cboCodMarcaModelo.Text, "CodMarcaModelo") Then
                MsgBox("Marca/modelo não cadastrado", MsgBoxStyle.Information, Me.Text)
                cboCodMarcaModelo.Text = ""
                Exit Sub
            Else
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Reloads dgvProdutos using every filter combo with its code label and the product type. The
    ''' five values per row go in column order. Button1 and Button2 read them back by the column
    ''' names codproduto, descricao, estoqueatual and idprodutovariacao, so the grid's columns must
    ''' keep those names and order.
    ''' </summary>
    Private Sub carregarDados()

        Dim objetoNegocios As New clnprodutos
        Dim ds As DataSet = objetoNegocios.filtraDadosProdutos(cboCodDepartamento, lblCodDepartamento, cboCodGrupoProduto, lblCodGrupoProduto, cboCodSubGrupo, lblCodSubGrupo, cboFabricante, lblCodFabricante, cboCodMarcaModelo, lblCodMarcaModelo, cbotipoproduto.SelectedIndex)
        ' The grid is cleared first so each reload shows only the current filter's products.
        dgvProdutos.Rows.Clear()
        dgvProdutos.Refresh()
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            dgvProdutos.Rows.Add(ds.Tables(0).Rows(i)("codproduto"), ds.Tables(0).Rows(i)("descricao"), ds.Tables(0).Rows(i)("qtdestoqueatual"), ds.Tables(0).Rows(i)("controlaritensunitarios"), ds.Tables(0).Rows(i)("idprodutovariacao"))
        Next
        ds.Dispose()

    End Sub

    ''' <summary>
    ''' Adds each selected product to dgvEtiq. The copy count comes from txtqtd, or from stock when
    ''' chkqtd is checked. A count of zero or less becomes 1, so a stock of -2 still gives one
    ''' label.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim vQtd As Decimal = 0
        For pRow As Integer = 0 To dgvProdutos.RowCount - 1
            If dgvProdutos.Rows(pRow).Selected = True Then
                ' txtqtd is kept numeric by its LostFocus handler before this implicit conversion.
                vQtd = txtqtd.Text
                If chkqtd.Checked Then
                    vQtd = dgvProdutos.Rows(pRow).Cells("estoqueatual").Value
                End If
                If vQtd <= 0 Then vQtd = 1
                ' dgvEtiq columns are code, description, quantity and variation id.
                ' imprimeEtiquetas reads them as codprodutosel, qtd and idprodutovariacao2.
                dgvEtiq.Rows.Add(dgvProdutos.Rows(pRow).Cells("codproduto").Value, dgvProdutos.Rows(pRow).Cells("descricao").Value, vQtd, dgvProdutos.Rows(pRow).Cells("idprodutovariacao").Value)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same as Button1 but adds every listed product, selected or not.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim vQtd As Decimal = 0
        For pRow As Integer = 0 To dgvProdutos.RowCount - 1
            vQtd = txtqtd.Text
            If chkqtd.Checked Then
                vQtd = dgvProdutos.Rows(pRow).Cells("estoqueatual").Value
            End If
            If vQtd <= 0 Then vQtd = 1
            dgvEtiq.Rows.Add(dgvProdutos.Rows(pRow).Cells("codproduto").Value, dgvProdutos.Rows(pRow).Cells("descricao").Value, vQtd, dgvProdutos.Rows(pRow).Cells("idprodutovariacao").Value)
        Next
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim vQtd As Decimal = 0
        ' Rows are visited from last to first, so removing one does not shift the rows still to be
        ' visited.
        For pRow As Integer = dgvEtiq.RowCount - 1 To 0 Step -1
            If pRow > dgvEtiq.RowCount - 1 Then Exit For
            If dgvEtiq.Rows(pRow).Selected = True Then
                ' The row is deselected before removal, so the grid does not carry the selection
                ' over to a neighbouring row.
                dgvEtiq.Rows(pRow).Selected = False
                dgvEtiq.Rows.Remove(dgvEtiq.Rows(pRow))
            End If
        Next
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        dgvEtiq.Rows.Clear()
    End Sub

    Private Sub chkqtd_CheckedChanged(sender As Object, e As EventArgs) Handles chkqtd.CheckedChanged
        ' The typed quantity is locked while stock quantities are used, since Button1 and Button2
        ' then ignore it.
        txtqtd.Enabled = Not chkqtd.Checked
    End Sub

    Private Sub txtqtd_TextChanged(sender As Object, e As EventArgs) Handles txtqtd.TextChanged
    End Sub

    ''' <summary>
    ''' Non-numeric text becomes "0", which the add buttons turn into 1. CInt rounds a fraction to a
    ''' whole number, halves to even.
    ''' </summary>
    Private Sub txtqtd_LostFocus(sender As Object, e As EventArgs) Handles txtqtd.LostFocus
        If Not IsNumeric(txtqtd.Text) Then
            txtqtd.Text = "0"
        End If
        txtqtd.Text = CInt(txtqtd.Text)
    End Sub

    Private Sub btnAtualizaAprovacao_Click(sender As Object, e As EventArgs) Handles btnAtualizaAprovacao.Click
        carregarDados()
    End Sub

    Private Sub txtLinhaInicial_TextChanged(sender As Object, e As EventArgs) Handles txtLinhaInicial.TextChanged

    End Sub

    ''' <summary>
    ''' Checked against linhasporpagina of the template in use, the default one until a choice is
    ''' made in cboetiquetas.
    ''' </summary>
    Private Sub txtLinhaInicial_LostFocus(sender As Object, e As EventArgs) Handles txtLinhaInicial.LostFocus
        If Not IsNumeric(txtLinhaInicial.Text) Then txtLinhaInicial.Text = "1"
        ' With a template of 8 rows per page, entering 9 shows the message and sets the box back
        ' to "1".
        If CInt(txtLinhaInicial.Text) > vQtdLp Then
            MsgBox("A etiqueta possui apenas " & vQtdLp.ToString & " linhas por página" & vbCr & "Informe uma quantidade inferior à essa", MsgBoxStyle.Exclamation, Me.Text)
            txtLinhaInicial.Text = "1"
        End If
    End Sub

    Private Sub txtColunaInicial_TextChanged(sender As Object, e As EventArgs) Handles txtColunaInicial.TextChanged

    End Sub

    ''' <summary>
    ''' Same check against etiquetaporlinha.
    ''' </summary>
    Private Sub txtColunaInicial_LostFocus(sender As Object, e As EventArgs) Handles txtColunaInicial.LostFocus
        If Not IsNumeric(txtColunaInicial.Text) Then txtColunaInicial.Text = "1"
        ' With 3 labels per row, column 4 is refused and set back to "1".
        If CInt(txtColunaInicial.Text) > vQtdEl Then
            MsgBox("A etiqueta possui apenas " & vQtdEl.ToString & " etiquetas po linhas" & vbCr & "Informe uma coluna inferior à essa", MsgBoxStyle.Exclamation, Me.Text)
            txtColunaInicial.Text = "1"
        End If
    End Sub

    Private Sub cboCodMarcaModelo_Layout(sender As Object, e As LayoutEventArgs) Handles cboCodMarcaModelo.Layout

    End Sub

    Private Sub cbotipoproduto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbotipoproduto.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Changing the product type reloads the grid only when the combo loses focus, using the new
    ''' index as the type filter.
    ''' </summary>
    Private Sub cbotipoproduto_LostFocus(sender As Object, e As EventArgs) Handles cbotipoproduto.LostFocus
        carregarDados()
    End Sub
End Class
