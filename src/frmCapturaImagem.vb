Imports System.IO
Imports WebEye.Controls.WinForms.WebCameraControl

Public Class frmCapturaImagem

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles btnCapturar.Click
        Dim img As Image = webCameraControl1.GetCurrentImage()
        picFoto01.Visible = True
        picFoto01.Image = img

        ' Shows height by width until saving replaces it with the file size.
        lbltamanho.Text = CStr(picFoto01.Image.Height) & " X " & CStr(picFoto01.Image.Width)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnIniciar.Click
        ' Hides the last snapshot so the live preview is the only image shown.
        picFoto01.Visible = False
        lbltamanho.Text = "0 kB"
        ' Iniciar is enabled only while an item is selected, so item is expected to be set here.
        Dim item As ComboBoxItem = CType(ComboBox1.SelectedItem, ComboBoxItem)
        Try
            webCameraControl1.StartCapture(item.Id)
        Finally
            ' Runs even when StartCapture throws, so the buttons match the real IsCapturing state.
            UpdateButtons()
        End Try
    End Sub
    Private Sub UpdateButtons()
        btnIniciar.Enabled = (ComboBox1.SelectedItem IsNot Nothing)
        btnParar.Enabled = webCameraControl1.IsCapturing
        btnCapturar.Enabled = webCameraControl1.IsCapturing
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnParar.Click
        If webCameraControl1.IsCapturing Then
            webCameraControl1.StopCapture()
        End If
        UpdateButtons()
    End Sub

    ''' <summary>
    ''' Stops the preview first, then saves the snapshot, shrinks it if over vTamanhoMaximoImagens
    ''' kB and hands the path to the owner.
    ''' </summary>
    Private Sub btnSalvar_Click(sender As Object, e As EventArgs) Handles btnSalvar.Click
        Dim NomeAleatorio As String

        'chama o botao parar
        Button2_Click(sender, e)

        'gera nome aleatorio
        NomeAleatorio = geraNumeroAleatorio(1, 300).ToString("000") & ".jpg"
        'grava imagem no diretorio temporario do projeto
        txtFoto01.Text = gravaImagemEmDisco2(picFoto01, NomeAleatorio)
        'local path of the file:/// address
        If txtFoto01.Text <> "" Then txtFoto01.Text = New Uri(txtFoto01.Text).LocalPath

        'verifica arquivo gerado para saber seu tamanho
        'caso seja maior que o tamanho maximo tenta redimensionar e grava arquivo como jpg
        If txtFoto01.Text <> "" Then
            Dim Tmn As UInteger = tamanhoArquivo(txtFoto01.Text)
            lbltamanho.Text = "Tamanho " & CStr(Tmn) & " kB " & "Altura " & CStr(picFoto01.Image.Height) & " Largura " & CStr(picFoto01.Image.Width)

            'verifica tamanho da imagem capturada
            If CInt(Tmn) > vTamanhoMaximoImagens Then
                'verifica proporcao que vai reduzir
                Dim nProporcao As Decimal = (CInt(Tmn) / vTamanhoMaximoImagens)
                'guarda dimensao da janela final
                Dim vNovaAltura As Integer = CInt(picFoto01.Image.Height / Math.Sqrt(nProporcao))
                ' Each side is divided by the square root of nProporcao, so the pixel count shrinks
                ' by that factor. With 600 kB against a 300 kB limit, nProporcao is 2, so a height
                ' of 480 becomes 480 / 1.414 = 339.4, stored as 339.
                Dim vNovaLargura As Integer = CInt(picFoto01.Image.Width / Math.Sqrt(nProporcao))

                'redimenciona a imagem
                Dim objImagem As Bitmap
                objImagem = ResizeImage(CType(picFoto01.Image, Bitmap), vNovaLargura, vNovaAltura)

                'atualiza image
                picFoto01.Image = CType(objImagem, Image)
                picFoto01.Refresh()

                'gera nome final
                'grava imagem no diretorio temporario do projeto
                NomeAleatorio = geraNumeroAleatorio(1, 300).ToString("000") & ".jpg"
                ' This second path replaces the first in txtFoto01, so the owner receives the
                ' resized file.
                txtFoto01.Text = gravaImagemEmDiscoRPT(picFoto01, NomeAleatorio)
                'local path of the file:/// address
                If txtFoto01.Text <> "" Then txtFoto01.Text = New Uri(txtFoto01.Text).LocalPath
            End If

            'setar dados no formulario de origem
            If Me.Owner.Name = "frmOrdemServico" Then
                frmOrdemServico.txtFoto1.Text = txtFoto01.Text
                frmOrdemServico.picfoto1.Image = picFoto01.Image
            ElseIf Me.Owner.Name = "frmUsuario" Then
                frmUsuario.picFoto01.Image = picFoto01.Image
                frmUsuario.picCaptura.Image = picFoto01.Image
                frmUsuario.txtFoto01.Text = txtFoto01.Text
            End If
        End If

        Me.Close()
    End Sub

    Private Sub frmCapturaImagem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        picFoto01.Visible = False
        carregaDispositivos2()
    End Sub
    ''' <summary>
    ''' Stops any running capture before the list is rebuilt; errors while stopping are ignored.
    ''' </summary>
    Private Sub carregaDispositivos2()
        Dim ex As Exception
        Try
            If webCameraControl1.IsCapturing Then
                webCameraControl1.StopCapture()
            End If
        Catch ex
        End Try

        ComboBox1.Items.Clear()
        For Each device As WebCameraId In webCameraControl1.GetVideoCaptureDevices()
            ComboBox1.Items.Add(New ComboBoxItem(device))
        Next
        If ComboBox1.Items.Count > 0 Then
            ' Selecting the first camera raises SelectedIndexChanged, which enables Iniciar. With
            ' no cameras, Iniciar stays disabled.
            ComboBox1.SelectedItem = ComboBox1.Items.Item(0)
        End If
    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        UpdateButtons()
    End Sub
    ''' <summary>
    ''' The list shows the camera name through ToString and keeps the id for StartCapture.
    ''' </summary>
    Private Class ComboBoxItem
        Private ReadOnly _id As WebCameraId

        Public Sub New(id As WebCameraId)
            _id = id
        End Sub

        Public ReadOnly Property Id() As WebCameraId
            Get
                Return _id
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return _id.Name
        End Function
    End Class

    ''Redimensiona Imagem------------------------------------------------------------------------------------
    Public Shared Function ResizeImage(ByVal SourceImage As Image, ByVal TargetWidth As Int32, ByVal TargetHeight As Int32) As Bitmap
        ' Bikin Bitmap baru berdasarkan objek Image Stream yang dikirimkan.
        Dim SourceBMP As Object = New Bitmap(SourceImage)
        ' SourceBMP is typed Object, so the overload is picked at run time from its Bitmap type
        ' and this lands in the Bitmap overload.
        Return ResizeImage(SourceBMP, TargetWidth, TargetHeight)
    End Function

    ''' <summary>
    ''' Letterboxes the source into the target size, keeping its aspect ratio and centring it.
    ''' Uncovered strips stay as the new 32bpp ARGB bitmap's initial pixels.
    ''' </summary>
    Public Shared Function ResizeImage(ByVal bmSource As Bitmap, ByVal TargetWidth As Int32, ByVal TargetHeight As Int32) As Bitmap
        ' Buat objek Bitmap
        Dim bmDest As New Bitmap(TargetWidth, TargetHeight, Imaging.PixelFormat.Format32bppArgb)

        ' Hitung aspek ratio dari kedua objek Bitmap ( perbandingan antara lebar dibanding tinggi)
        Dim SourceAspect As Object = bmSource.Width / bmSource.Height
        Dim DestAspect As Object = bmDest.Width / bmDest.Height

        ' Definisikan x,y,w,h dan defaultnya.
        Dim x As Object = 0
        Dim y As Object = 0
        Dim w As Object = bmDest.Width
        Dim h As Object = bmDest.Height

        ' Bandingkan aspek ratio. Jika aspeknya berbeda, hitung lebar, tinggi
        ' dan koordinat x,y menurut aspek rationya.  
        If DestAspect = SourceAspect Then
        ElseIf (DestAspect > SourceAspect) Then
            ' Jika "Destination aspect ratio>Source aspect ratio"
            ' maka setting w dengan cara mengkalikan height dengan ratio sumber.
            ' lalu set x dengan cara mengurangkan width dengan bagian yang direnggangkan
            ' supaya hasilnya center.
            w = Convert.ToInt32(Math.Floor(SourceAspect * h))
            x = Convert.ToInt32(Math.Floor((bmDest.Width - w) / 2))
        Else
            ' Jika "Destination aspect ratio<Source aspect ratio"
            ' maka setting h dengan cara membagi width dengan ratio sumber.
            ' lalu set y dengan cara mengurangkan height dengan bagian yang direnggangkan
            ' supaya hasilnya center.                
            h = Convert.ToInt32(Math.Floor((1 / SourceAspect) * w))
            ' Example: a 640x480 source (1.333) into 300x300 (1.0) gives h = floor(0.75 * 300) =
            ' 225 and y = floor(75 / 2) = 37.
            y = Convert.ToInt32(Math.Floor((bmDest.Height - h) / 2))
        End If

        ' yang pertama-tama, buat objek Graphic dari objek Bitmap yang sudah dibuat
        Using grDest As Object = Graphics.FromImage(bmDest)
            ' dan gambar objek Bitmap ke Graphic objek
            With grDest
                .CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                .InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                .PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                .SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                .CompositingMode = Drawing2D.CompositingMode.SourceOver
                .DrawImage(bmSource, x, y, w, h)
            End With
        End Using

        ' Kembalikan hasilnya
        Return bmDest

    End Function
    ''Redimensiona Imagem------------------------------------------------------------------------------------

End Class
