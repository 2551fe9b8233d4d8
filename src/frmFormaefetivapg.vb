Public Class frmFormaefetivapg

    Protected Overrides Function NovoDados() As Object
        Return New clnFormaefetivapg With {.arquivoimagem = "", .imagempadrao = ""}
    End Function

    ' clnFormaefetivapg.buscar reads by the code already set.
    Protected Overrides Sub Buscar(ByVal Dados As Object, ByVal Codigo As String)
        Dados.idformaefetivapg = CInt(Codigo)
        Dados.buscar()
    End Sub

    ' The payment method's image is kept in the logo blob (what frmQrcodePix shows in a sale by Pix).
    Protected Overrides Function Carregar(ByVal Codigo As String) As Boolean
        If Not MyBase.Carregar(Codigo) Then Return False
        If txtarquivoimagem.Text <> "" AndAlso Not New clsDados().retornaBlobDeArquivoMy("tbformaefetivapg", "idformaefetivapg", CInt(Codigo), "logo", "", picFoto) Then
            MsgBox("A imagem não pôde ser carregada", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
        End If
        Return True
    End Function

    Protected Overrides Function Incluir() As Integer
        Dim Codigo As Integer = MyBase.Incluir()
        GravaImagem(Codigo)
        Return Codigo
    End Function

    Protected Overrides Sub Alterar(ByVal Codigo As String)
        MyBase.Alterar(Codigo)
        GravaImagem(CInt(Codigo))
    End Sub

    ' As in the product group: the file goes to the logo blob and its path to arquivoimagem.
    Private Sub GravaImagem(ByVal Codigo As Integer)
        If Not New clsDados().gravaBlobDeArquivoMy("tbformaefetivapg", "idformaefetivapg", "logo", "arquivoimagem", "", Codigo, txtarquivoimagem.Text.Trim) Then
            MsgBox("A imagem não foi gravada" & Chr(13) &
                   "Verifique se o tamanho da imagem e/ou o tamanho da descrição do caminho da imagem" & Chr(13) &
                   "Tamanho máximo imagem: " & vTamanhoMaximoImagens / 1024 & " kb" & Chr(13) &
                   "Tamanho máximo do caminho da imagem: 255 caracteres", MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    Private Sub cmdFoto_Click(sender As Object, e As EventArgs) Handles cmdFoto.Click
        Dim vJanela As New OpenFileDialog
        vJanela.Filter = "Imagens (*.png;*.jpg;*.gif;*.bmp)|*.png;*.jpg;*.gif;*.bmp"
        vJanela.Title = "Selecione a imagem a adicionar"
        If vJanela.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        Try
            picFoto.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(vJanela.FileName)))
            txtarquivoimagem.Text = vJanela.FileName
        Catch ex As Exception
            MsgBox("Não foi possível carregar a imagem", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
        End Try
    End Sub

    ' With no file (cancel, new, another record) the picture leaves the screen.
    Private Sub txtarquivoimagem_TextChanged(sender As Object, e As EventArgs) Handles txtarquivoimagem.TextChanged
        If txtarquivoimagem.Text = "" Then picFoto.Image = Nothing
    End Sub

End Class
