''' <summary>
''' Lists video tutorials read from a database in the grid dgv1 and lets the user open or copy the
''' selected video's link. On load, after an internet check, carregadados points the shared
''' strConexao at the tutorials database, fills the grid, and then restores the saved original.
''' Clicking a row copies its id, link and description into labels. btnVideo and btnCopy act only on
''' lbllink, so a row must be chosen first.
''' </summary>
Public Class frmvideotutoriais

    ''' <summary>
    ''' Captured when the form is created, so carregadados can put the shared connection string back
    ''' after pointing it elsewhere.
    ''' </summary>
    Dim stringConexaoOriginal As String = strConexao

    Private Sub Frmvideotutoriais_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)

        ' Without a connection the form stays open with an empty grid.
        If Not ExisteConexaoInternet("https://www.google.com") Then
            MsgBox("Sem conexão com a internet", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        carregadados()
    End Sub

    Private Sub carregadados()

        ' Overwrites the shared strConexao for the duration of the query; both the Catch path and
        ' the normal path below restore it.
        strConexao = "server=" & vIPServer & ";" & "User Id=" & "tutoriaisdb" & ";" & "password=" & UnEncryptStr("ÚÁæÆÉ¼²È¼´Ì", "CAT") & ";" & "Persist Security Info=True" & ";" & "database=" & "tutoriaisdb" & ";" & "port=" & vPortaBase

        Dim ds As DataSet
        Dim strSQL As New Text.StringBuilder
        Dim objdados As New clsDados

        strSQL.Append("select * from tutoriaisdb.tbvideos where idsistema = 1 and tipo <> 0; ")

        Dim vtextosql As String = strSQL.ToString

        Try
            ds = objdados.RetornarDataSet(strSQL.ToString)
            dgv1.Rows.Clear()
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                ' Columns are filled in order: id, title, link, short date, description. CDate
                ' throws on a null or unparseable date, which jumps to the Catch and stops the
                ' load, though rows already added stay in the grid.
                dgv1.Rows.Add(ds.Tables(0).Rows(i)("idvideo"), ds.Tables(0).Rows(i)("titulo"), ds.Tables(0).Rows(i)("link"), FormatDateTime(CDate(ds.Tables(0).Rows(i)("data")), DateFormat.ShortDate), ds.Tables(0).Rows(i)("descricao"))
            Next
        Catch ex As Exception
            Cursor = Cursors.Default
            strConexao = stringConexaoOriginal
            MsgBox("Erro na tentativa de buscar os vídeos disponíveis" & vbCr & ex.Message, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End Try
        strConexao = stringConexaoOriginal

        ds.Dispose()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub btnVideo_Click(sender As Object, e As EventArgs) Handles btnVideo.Click

        If lbllink.Text = "" Then MsgBox("Selecione um vídeo !", MsgBoxStyle.Exclamation, Me.Text) : Exit Sub

        Dim uriVideo As Uri = Nothing
        ' Only absolute http or https links are launched; a relative path or a file: link is
        ' rejected before Process.Start.
        If Not Uri.TryCreate(lbllink.Text, UriKind.Absolute, uriVideo) OrElse
            (uriVideo.Scheme <> Uri.UriSchemeHttp AndAlso uriVideo.Scheme <> Uri.UriSchemeHttps) Then
            MsgBox("Link inválido !", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        Process.Start(uriVideo.AbsoluteUri)

    End Sub

    Private Sub dgv1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv1.CellContentClick
        Dim vRows As Integer
        Dim vCols As Integer

        vRows = e.RowIndex
        vCols = e.ColumnIndex
        ' Header clicks report RowIndex -1 and are ignored.
        If vRows < 0 Then Exit Sub

        mostraItemvideo(vRows)
    End Sub

    Private Sub mostraItemvideo(pLinha As Integer)

        lbldescricao.Text = ""
        lblidvideo.Text = ""
        lbllink.Text = ""

        ' The labels were cleared first, so if a cell value is Nothing and ToString throws, they
        ' are left partly filled; the click wrappers discard that exception.
        lblidvideo.Text = dgv1.Rows(pLinha).Cells("idvideo").Value.ToString
        lbllink.Text = dgv1.Rows(pLinha).Cells("link").Value.ToString
        lbldescricao.Text = dgv1.Rows(pLinha).Cells("descricao").Value.ToString

    End Sub

    ''' <summary>
    ''' Routes a click anywhere in a cell, not only on its content, through the same handler.
    ''' </summary>
    Private Sub dgv1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv1.CellClick
        Try

            dgv1_CellContentClick(sender, e)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub dgv1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv1.CellDoubleClick
        Try

            dgv1_CellContentClick(sender, e)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnInsc_Click(sender As Object, e As EventArgs) Handles btnInsc.Click
        Process.Start("https://www.youtube.com/user/canaltutoriais?sub_confirmation=1")
    End Sub

    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        ' Clipboard.SetText throws on an empty string, so this guard also prevents that exception.
        If lbllink.Text = "" Then MsgBox("Selecione um vídeo !", MsgBoxStyle.Exclamation, Me.Text) : Exit Sub
        Clipboard.SetText(lbllink.Text)
    End Sub
End Class
