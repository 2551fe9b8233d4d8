''' <summary>
''' Lets the user mark a device unlock pattern on a picture and save it with a service order's PIN.
''' Each mouse release stamps the next marker from ImageList1 at the cursor and draws a line from
''' the previous marker; all drawing goes to the off-screen PintarBitmap through Pintura and is then
''' shown in PictureBox1. On load the order's stored image is fetched, or the blank background is
''' used when none is found, so Pintura must exist before any click. Button1 stores the PIN, saves
''' the bitmap to a file, records it through clsDados and then closes the form.
''' </summary>
Public Class frmDesenhoPadraoSenha
    ''' <summary>
    ''' Pintura always draws on the current PintarBitmap; reseta and buscarDados replace the two
    ''' together.
    ''' </summary>
    Dim Pintura As Graphics
    Dim MinhaCor As Color = Color.Blue
    Dim MeuBrush As New SolidBrush(Color.Red)
    Dim MeuBrushLargura As Integer = 6
    ''' <summary>
    ''' Blue pen, 6 pixels wide, used for the lines between markers.
    ''' </summary>
    Dim Caneta As New Pen(MinhaCor, MeuBrushLargura)
    Dim vx As Integer
    Dim vy As Integer
    Dim oldx As Integer
    Dim oldy As Integer
    Dim firstDraw As Boolean
    ''' <summary>
    ''' Index in ImageList1 of the next marker to stamp; it wraps back to 0.
    ''' </summary>
    Dim vClique As Integer
    Dim PintarBitmap As Bitmap
    Dim vNomeArqImagem As String
    Private Sub frmDesenhoPadraoSenha_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call modMileRo.ConfigForm(Me)
        ' The form closes if c:\temp is missing and cannot be created.
        If Not IO.Directory.Exists("c:\temp") Then
            Try
                IO.Directory.CreateDirectory("c:\temp")
            Catch ex As Exception
                MsgBox("Erro durante a tentativa de criação da pasta c:\temp. Cheque se você possui permissão sobre a mesma ou a crie manualmente", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                Me.Close()
            End Try
        End If
        firstDraw = True
        buscarDados()
    End Sub

    Private Sub drawMyline(ByVal px As Integer, ByVal py As Integer)
        ' The first marker after a reset or load only records the start point. Lines begin from the
        ' second marker.
        Dim pT As Point = New Point(px + 2, py + 2)
        If Not firstDraw Then
            Pintura.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            Pintura.DrawLine(Caneta, pontoInicial, pT)
            PictureBox1.Image = PintarBitmap
        End If
        pontoInicial = pT
        firstDraw = False
    End Sub
    ''' <summary>
    ''' Anchor of the previous marker, where the next line starts.
    ''' </summary>
    Dim pontoInicial As New Point(0, 0)
    Dim pontoFinal As New Point(1, 1)
    Private Sub reseta()
        vClique = 0
        firstDraw = True
        vx = 0
        vy = 0
        oldx = 0
        oldy = 0
        ' Copies the PIN from the order form; printing is enabled only when that PIN is non-empty.
        txtpindesbloqueio.Text = frmOrdemServico.txtpindesbloqueio.Text
        btnImprimir.Enabled = (txtpindesbloqueio.Text <> "")
        ' Showing the background again drops all markers; the old bitmap and Graphics are disposed
        ' before a fresh copy replaces them.
        PictureBox1.Image = PictureBox1.BackgroundImage
        If Pintura IsNot Nothing Then Pintura.Dispose()
        If PintarBitmap IsNot Nothing Then PintarBitmap.Dispose()
        PintarBitmap = New Bitmap(PictureBox1.Image)
        Pintura = Graphics.FromImage(PintarBitmap)
    End Sub
    Private Sub buscarDados()
        btnImprimir.Enabled = False
        Dim oImagens As New clnImagens
        ' The stored image is loaded only when exactly one record is found; zero or several
        ' records fall back to a blank reset.
        oImagens.Buscar("tbos", frmOrdemServico.txtCodigo.Text, 99, False)
        If oImagens.NumRegistros = 1 Then
            lblidimagem.Text = oImagens.imagemid
            lblordem.Text = oImagens.ordem
            txtFoto1.Text = oImagens.arquivoimagem
            Dim oDados As New clsDados
            If oDados.retornaBlobDeArquivoMy("tbimagens", "imagemid", oImagens.imagemid, "logo", , PictureBox1) = False Then
                MsgBox("A foto não pôde ser carregada", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                reseta()
            Else
                ' Wraps the loaded picture so new markers are drawn over the saved pattern.
                PintarBitmap = New Bitmap(PictureBox1.Image)
                Pintura = Graphics.FromImage(PintarBitmap)
                btnImprimir.Enabled = True
            End If
        Else
            reseta()
        End If
    End Sub
    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub PictureBox1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            oldx = e.X
            oldy = e.Y
        End If
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove

    End Sub
    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        reseta()
    End Sub
    Private Sub txtsemnhadesbloqueio_MaskInputRejected(sender As System.Object, e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles txtpindesbloqueio.MaskInputRejected

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    Private Sub PictureBox1_MouseLeave(sender As System.Object, e As System.EventArgs) Handles PictureBox1.MouseLeave

    End Sub

 
    Private Sub PictureBox1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        Dim P As Point = New Point(e.X, e.Y)
        Pintura.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        ' Draws the marker with its top-left corner at the cursor, then advances the index. With 3
        ' images, after stamping index 2 vClique becomes 3, and 3 + 1 > 3 resets it to 0.
        Pintura.DrawImage(ImageList1.Images(vClique), P)
        PictureBox1.Image = PintarBitmap
        vClique += 1
        If vClique + 1 > ImageList1.Images.Count Then vClique = 0
        ' The line is drawn after the marker, so it lies on top of it.
        drawMyline(e.X, e.Y)
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' The PIN is saved only when filled in, but the image is always saved before closing.
        If txtpindesbloqueio.Text <> "" Then
            Dim oOs As New clnOs
            oOs.idos = frmOrdemServico.txtCodigo.Text
            oOs.pindesbloqueio = txtpindesbloqueio.Text
            oOs.Editarpindesbloqueio()
            oOs = Nothing
        End If
        salvarImagemDesbloqueio()
        btnSair_Click(sender, e)
    End Sub
    Private Sub salvarImagemDesbloqueio()
        Dim pID As Integer = 0
        Dim pOrdemItem As Integer = 99
        Dim Banco As New clsDados
        ' A loaded record is updated in place; otherwise ID 0 and order item 99 are used, the same
        ' 99 passed to Buscar.
        If IsNumeric(lblidimagem.Text) Then
            pID = lblidimagem.Text
            pOrdemItem = lblordem.Text
        End If
        Dim vNomeArquivo As String

        Dim Texto As New System.Text.StringBuilder

        vNomeArqImagem = "imgdes-" & CStr(frmOrdemServico.txtCodigo.Text) & "-" & varCodUsuario.ToString.Trim & ""
        ' Prefixing the time of day makes the hashed file name differ between saves of the same
        ' order and user.
        Texto.Append(Date.Now.TimeOfDay.ToString)
        Texto.Append(vNomeArqImagem)
        vNomeArquivo = Texto.ToString
        Dim MyMD5 As System.Security.Cryptography.MD5
        MyMD5 = New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim StringToEncrypt As [String] = vNomeArquivo
        Dim textBytes As [Byte]() = System.Text.Encoding.ASCII.GetBytes(StringToEncrypt)
        Dim hashedBytes As [Byte]() = MyMD5.ComputeHash(textBytes)
        ' The MD5 hash bytes are turned into text by ByteArrayToString to form the file name.
        vNomeArquivo = ByteArrayToString(hashedBytes)

        ' Replace collapses doubled backslashes from the join, which also cuts a UNC prefix to one
        ' backslash. For "\\srv\img" the path becomes "\srv\img\img….bmp", and the next line
        ' restores "\\srv\img\img….bmp".
        txtFoto1.Text = (vPathImagens.Trim & "\" & "img" & vNomeArquivo & ".bmp").ToString.Replace("\\", "\")
        If vPathImagens.Trim.StartsWith("\\") Then txtFoto1.Text = "\" & txtFoto1.Text

        ' The bitmap is written to disk first, because its path is what gets passed for recording.
        PintarBitmap.Save(txtFoto1.Text)
        If Banco.gravaBlobDeArquivoMyTbImagens("Padrão de desbloqueio OS " & frmOrdemServico.txtCodigo.Text, 0, pID, "tbos", frmOrdemServico.txtCodigo.Text, pOrdemItem, txtFoto1.Text) = False Then
            ' The size limit is shown in kilobytes by dividing the byte limit by 1024.
            MsgBox("A imagem não foi gravada" & Chr(13) & "Verifique se o tamanho da imagem e/ou o tamanho da descrição do caminho da imagem" & Chr(13) & "Tamanho máximo imagem: " & vTamanhoMaximoImagens / 1024 & " kb" & Chr(13) & "Tamanho máximo do caminho da imagem: 255 caracteres", MsgBoxStyle.Critical, "Gravação de Imagem desbloqueio")
        Else
        End If

    End Sub
    Private Sub btnImprimir_Click(sender As System.Object, e As System.EventArgs) Handles btnImprimir.Click
        ' Nothing is printed unless the order code is numeric.
        If Not IsNumeric(frmOrdemServico.txtCodigo.Text) Then Exit Sub
        frmImp.Text = "Padrão de desbloqueio/Pin"
        frmImp.Owner = Nothing
        ' The owner is cleared and then set to this form before the modal print dialog.
        frmImp.Owner = Me
        frmImp.PictureBox2.Image = PictureBox1.Image
        frmImp.lblCod1.Text = frmOrdemServico.txtCodigo.Text
        frmImp.ShowDialog()
    End Sub

    Private Sub txtsemnhadesbloqueio_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtpindesbloqueio.GotFocus
        txtpindesbloqueio.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtsemnhadesbloqueio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtpindesbloqueio.LostFocus
        txtpindesbloqueio.BackColor = vCorPadraoCampo
        ' Cuts the PIN to 20 characters and writes it back to the order form, where reseta reads
        ' it again.
        If txtpindesbloqueio.Text <> "" Then txtpindesbloqueio.Text = Mid(txtpindesbloqueio.Text, 1, 20)
        frmOrdemServico.txtpindesbloqueio.Text = txtpindesbloqueio.Text
    End Sub
End Class
