' Runs a Windows form that maintains product groups (a code, a description and a default image)
' and the charges (encargos) linked to each group, each with two percentages. The main path is
' txtCodigo_LostFocus: a numeric code is looked up through clngrupoproduto, and the form goes to
' edit mode when a description comes back, or to insert mode with the code shown as "<AUT>" when
' none does. Where the image lives depends on vSGBD: with 0 only a file path is stored and the
' picture is read from disk, and with other values the bytes go into the imagempadrao2 blob
' through clsDados. The fields vHouveAlteracaoFoto and vNovoRegistro are shared between handlers
' and steer saving and lookup. The charge grid is rebuilt by atualizaGridEncargos, a row click
' fills the charge inputs, and btnadd and btnremove write through clnGrupoprodutosencargos before
' rebuilding the grid.
Option Explicit On 

Imports System.Text

Public Class frmGrupoProduto


    ''' <summary>
    ''' Set to True when the code box gets focus, when a photo is chosen and when the image is
    ''' removed. Nothing in this form sets it back to False, so after any of these the MySQL-side
    ''' saves (vSGBD = 1) rewrite the blob from txtNomeArquivo.
    ''' </summary>
    Private vHouveAlteracaoFoto As Boolean
    Dim clnTabela
    ''' <summary>
    ''' True only for the span of cmdAdd_Click. It makes txtCodigo_LostFocus take the insert branch
    ''' whatever buscar returns.
    ''' </summary>
    Private vNovoRegistro As Boolean = False

    Private Sub FrmTabelas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter becomes Tab, so the user moves field to field. Any other key typed outside the
        ' code box while the code is blank starts a new record first and is then dropped by the
        ' Exit Sub.
        If e.KeyChar = Convert.ToChar(Keys.Return) Then 'CARACTER ENTER
            e.Handled = True
            SendKeys.Send("{TAB}")
        Else
            If Me.ActiveControl.Name <> "txtCodigo" Then
                If txtCodigo.Text.Trim() = "" Then
                    cmdAdd_Click(sender, e)
                    Exit Sub
                End If
            End If
        End If

        ' A key with character code 39 is swallowed and replaced by an End key press. This check
        ' is reached only when the branch above did not exit.
        If e.KeyChar = Convert.ToChar(39) Then
            e.Handled = True
            SendKeys.Send("{END}")
        End If
    End Sub

    Private Sub FrmTabelas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The table name in Tag is read later. cmdPesquisar_Click hands the same Tag to
        ' FrmConsulta.
        Me.Tag = "TBGRUPOPRODUTO"
        ConfigForm(Me)
        EncheCombo(Me.cboidencargo, "tbencargos", "descricao", 0, 1) 'acrescentei agora em 2008
    End Sub

    ''' <summary>
    ''' Each time the code box gets focus, the stored file name is cleared, the photo flag is armed
    ''' and the charge grid is rebuilt for whatever the box holds. A blank or "&lt;AUT&gt;" code
    ''' hits the non-numeric branch of atualizaGridEncargos.
    ''' </summary>
    Private Sub txtCodigo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.BackColor = vCorDestaqueCampo
        txtNomeArquivo.Text = ""
        HabilitaCampos()
        vHouveAlteracaoFoto = True
        atualizaGridEncargos()
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress

    End Sub

    Private Sub txtCodigo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyUp
        ' Uppercasing comes first on purpose. For a letter key the Keys value equals the uppercase
        ' letter's character code, so Chr(e.KeyValue) below matches the typed letter only once the
        ' text is uppercase.
        txtCodigo.Text = txtCodigo.Text.ToUpper
        Select Case e.KeyCode 'Acrescentei em 14/03/2008 
            Case Keys.Escape
                Me.Close()
            Case Keys.LButton, Keys.RButton, Keys.MButton, Keys.Back, Keys.ShiftKey, Keys.Space
                Exit Sub
        End Select

        ' Any key outside the top-row and numeric-keypad digits has its character stripped from
        ' the text, and the caret goes back to the end. Mouse buttons, Backspace, Shift and Space
        ' have already left through the Select Case.
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And _
         (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And _
         e.KeyValue <> Keys.Back Then


            txtCodigo.Text = Replace(txtCodigo.Text, Chr(e.KeyValue), "")
            txtCodigo.SelectionStart = Len(txtCodigo.Text)
        End If
    End Sub

    Private Sub txtCodigo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.BackColor = vCorPadraoCampo

        ' A blank or non-numeric code (including the "<AUT>" placeholder) does nothing, so moving
        ' focus away from an insert in progress does not trigger a lookup.
        If txtCodigo.Text.Trim() = Nothing Or IsNumeric(txtCodigo.Text) = False Then Exit Sub
        ' The code box is locked for the rest of the edit or insert. cmdAlterar_Click,
        ' cmdExcluir_Click and cmdCancelar_Click re-enable it.
        txtCodigo.Enabled = False
        btnRemoverImagem.Enabled = False
        Dim grupoproduto As New clngrupoproduto()
        grupoproduto.codgrupoproduto = CInt(txtCodigo.Text)
        grupoproduto.buscar()

        ' A record counts as existing only when buscar leaves a non-empty descricao, so a stored
        ' row with an empty description is treated like a missing one and opens in insert mode.
        If grupoproduto.descricao <> "" And Not vNovoRegistro Then
            txtDescricao.Text = grupoproduto.descricao

            If vSGBD = 0 Then

                ' With vSGBD = 0 the stored value is a path on disk. MostraImagem reads that file,
                ' and a missing or unreadable file only produces a message while the rest of the
                ' record still loads.
                txtNomeArquivo.Text = grupoproduto.arquivoimagem
                If grupoproduto.arquivoimagem.Trim <> "" Then
                    Try
                        MostraImagem(grupoproduto.arquivoimagem)
                    Catch ex As Exception
                        MsgBox("A imagem não pôde ser carregada", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                    End Try
                    btnRemoverImagem.Enabled = True
                Else
                    btnRemoverImagem.Enabled = False
                End If
            Else
                txtNomeArquivo.Text = grupoproduto.arquivoimagem
                If grupoproduto.arquivoimagem.Trim <> "" Then
                    Dim dados As New clsDados
                    ' With other vSGBD values the picture comes from the imagempadrao2 blob of
                    ' this row, and retornaBlobDeArquivoMy is given picFoto to fill. A False
                    ' return shows the message but does not stop the load.
                    If dados.retornaBlobDeArquivoMy("tbgrupoproduto", "codgrupoproduto", CInt(txtCodigo.Text), "imagempadrao2", "", picFoto) = False Then
                        MsgBox("A imagem não pôde ser carregada", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                    End If
                    btnRemoverImagem.Enabled = True
                Else
                    btnRemoverImagem.Enabled = False
                End If
            End If

            atualizaGridEncargos()
            ParaAlterar(GroupBox2)
        Else
            LimparForm(GroupBox1)
            ' Setting the placeholder fires txtCodigo_TextChanged, which disables the charge
            ' inputs until a numeric code is back. cmdIncluir_Click looks for this exact text to
            ' decide whether to generate a code.
            txtCodigo.Text = "<AUT>"
            ParaGravar(GroupBox2)
        End If
    End Sub

    Private Sub HabilitaCampos()
    End Sub

    ''' <summary>
    ''' Puts 99999 in the code and runs the lookup directly. The flag sends it to new-record mode,
    ''' even when buscar finds a description for that code.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        vNovoRegistro = True
        txtCodigo.Text = "99999"
        txtCodigo_LostFocus(sender, e)
        ' Reset straight away, because txtCodigo_LostFocus is also reached by ordinary focus
        ' changes and by the reload at the end of cmdIncluir_Click, and both must find existing
        ' records.
        vNovoRegistro = False
        txtDescricao.Focus()
    End Sub

    Private Sub CarregarImagem()
        Dim CmdStr As String
        Dim dtsFotos As DataSet

        If Not IsNumeric(txtCodigo.Text.Trim) Then Exit Sub
        ' The code is joined into the SQL text only after the IsNumeric check above, and
        ' vNomeEsquema is prefixed to the table name.
        CmdStr = "Select imagempadrao2 From " & vNomeEsquema & "tbgrupoproduto where codgrupoproduto = " & (txtCodigo.Text) & ""
        Dim dados As New clsDados
        dtsFotos = dados.RetornarDataSet(CmdStr)
        If dtsFotos.Tables(0).Rows.Count > 0 Then
            Try

                ' A NULL blob leaves whatever picFoto already shows. Bytes that are not a readable
                ' image make the Bitmap constructor throw, which the Catch turns into a message
                ' and an empty picture box.
                If Not IsDBNull(dtsFotos.Tables(0).Rows(0).Item("imagempadrao2")) Then
                    Dim imageData As Byte() = DirectCast(dtsFotos.Tables(0).Rows(0)("imagempadrao2"), Byte())
                    Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream(imageData)
                    Dim vImagem As New System.Drawing.Bitmap(stream)
                    picFoto.Image = vImagem
                    dtsFotos.Dispose()
                Else

                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Não é possível exibir a foto", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                'Sem foto.
                picFoto.Image = Nothing
                ' Serve pra atualizar o picturebox.
                picFoto.Refresh()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this only reads the file named in txtNomeArquivo into picFoto. It returns
    ''' False for a blank name or any exception (after showing it) and True once the picture is set.
    ''' </summary>
    Private Function GravarImagem(ByVal codigoRegistro As Integer) As Boolean
        Dim Arquivo As Boolean = False
        Dim NomeArquivo As String = ""
        Try
            If txtNomeArquivo.Text.Trim = "" Then
                Return False
            Else
                NomeArquivo = txtNomeArquivo.Text
                Arquivo = True
            End If

            'carrega a foto na PictureBox e converte em Byte


            If Arquivo = True Then
                Dim FS As New System.IO.FileStream(NomeArquivo, IO.FileMode.Open, IO.FileAccess.Read)
                Dim FI As New System.IO.FileInfo(NomeArquivo)
                Dim CL As Long = FI.Length
                ' Convert.ToInt32 throws OverflowException for a file over Int32.MaxValue bytes,
                ' which lands in the Catch. New Byte(BL) makes an array of BL + 1 bytes because VB
                ' takes the upper bound, so one trailing byte stays zero.
                Dim BL As Long = System.Convert.ToInt32(CL)
                Dim FileData As Byte() = New Byte(BL) {}
                FS.Read(FileData, 0, CInt(BL))
                FS.Close()
                Dim dados As New clsDados

                Dim imageData As Byte() = DirectCast(FileData, Byte())
                Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream(imageData)
                Dim vImagem As New System.Drawing.Bitmap(stream)
                picFoto.Image = vImagem
                'Retorno True deu certo.
                Return True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
        Return True
    End Function


    Private Function SelecionarImagem() As Boolean
        Dim Arquivo As Boolean = False
        Dim NomeArquivo As String = ""
        ' The file name is cleared before the dialog opens, so Cancel leaves txtNomeArquivo empty.
        ' Cancel also returns False, which cmdFoto_Click reports with its failure message.
        txtNomeArquivo.Text = NomeArquivo
        Try
            'Abri a janela de pesquisa para carregar a foto do produto.
            Dim vJanela As New OpenFileDialog
            Dim IMG As String
            vJanela.Filter = "JPEG Compressed Image(*.jpg)|*.jpg|Graphic Interchange Format (*.gif)|*.gif|Bitmap File (*.bmp)|*.bmp"
            IMG = vJanela.Filter
            vJanela.Title = "Selecione a imagem a adicionar"
            If vJanela.ShowDialog = Windows.Forms.DialogResult.OK Then
                'Verifica se o arquivo é GIF, JPG ou BMP
                Dim arqinfo As IO.FileInfo
                arqinfo = New IO.FileInfo(vJanela.FileName)
                ' The extension test is case-insensitive and only warns. The chosen file is still
                ' taken, and data that cannot be read as an image makes MostraImagem throw into
                ' the Catch below, which returns False.
                If String.Compare(arqinfo.Extension, ".GIF", True) <> 0 And String.Compare(arqinfo.Extension, ".JPG", True) <> 0 And String.Compare(arqinfo.Extension, ".BMP", True) <> 0 Then
                    MessageBox.Show("Esse tipo de arquivo não é suportado. Apenas GIF, JPG ou BMP." & Chr(13) & "Por favor tente novamente.", "Alerta")
                End If
                NomeArquivo = vJanela.FileName
                txtNomeArquivo.Text = NomeArquivo
            Else
                Return False
            End If

            MostraImagem(NomeArquivo)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' There is no Try here. A missing or unreadable file raises into the caller. SelecionarImagem
    ''' and txtCodigo_LostFocus catch it.
    ''' </summary>
    Private Function MostraImagem(ByVal nmArquivo As String)
        Dim FS As New System.IO.FileStream(nmArquivo, IO.FileMode.Open, IO.FileAccess.Read)
        Dim FI As New System.IO.FileInfo(nmArquivo)
        Dim CL As Long = FI.Length
        Dim BL As Long = System.Convert.ToInt32(CL)
        ' As in GravarImagem, the array is one byte longer than the file because New Byte(BL)
        ' takes an upper bound.
        Dim FileData As Byte() = New Byte(BL) {}
        FS.Read(FileData, 0, CInt(BL))
        FS.Close()
        Dim imageData As Byte() = DirectCast(FileData, Byte())
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream(imageData)
        ' A GDI+ Bitmap built on a stream needs that stream to stay open for the bitmap's
        ' lifetime, so the MemoryStream is left undisposed while picFoto holds the image.
        Dim vImagem As New System.Drawing.Bitmap(stream)
        picFoto.Image = vImagem
        'Retorno True deu certo.
        Return True
    End Function

    ''' <summary>
    ''' Follows the same steps as MostraImagem line for line, with the same exceptions on a missing
    ''' or unreadable file.
    ''' </summary>
    Private Function MostraImagem2(ByVal nmArquivo As String)
        Dim FS As New System.IO.FileStream(nmArquivo, IO.FileMode.Open, IO.FileAccess.Read)
        Dim FI As New System.IO.FileInfo(nmArquivo)
        Dim CL As Long = FI.Length
        Dim BL As Long = System.Convert.ToInt32(CL)
        Dim FileData As Byte() = New Byte(BL) {}
        FS.Read(FileData, 0, CInt(BL))
        FS.Close()
        Dim imageData As Byte() = DirectCast(FileData, Byte())
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream(imageData)
        Dim vImagem As New System.Drawing.Bitmap(stream)
        picFoto.Image = vImagem
        'Retorno True deu certo.
        Return True
    End Function

    ''' <summary>
    ''' With a blank code the click does nothing. Otherwise the photo flag is armed before the
    ''' dialog, so it stays True even if the selection fails or is cancelled.
    ''' </summary>
    Private Sub cmdFoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFoto.Click
        If txtCodigo.Text.Trim = "" Then
        Else
            vHouveAlteracaoFoto = True
            If SelecionarImagem() = False Then
                MsgBox("Não foi possível carregar a imagem", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Else
            End If
        End If
    End Sub


    Private Sub cmdIncluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIncluir.Click 'Grava a tabela atual(txtTabela.text)
        'Faz teste para ver se o usuário pode fazer essa operação
        If PodeIncluir(Me.Name) = False Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        ' Validation messages are gathered here, one per line, so a single box can list every
        ' missing field. Only the description is checked at present.
        Dim vMsg As New System.Text.StringBuilder

        vMsg.Append("")

        ' A blank code is refilled with "99999" before focus returns, so leaving the box runs the
        ' lookup again (see cmdAdd_Click).
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Necessário informar o Código", MsgBoxStyle.Critical, "Erro")
            txtCodigo.Text = "99999"
            If txtCodigo.Enabled = True Then
                txtCodigo.Focus()
            End If
            Exit Sub
        End If
        'OBRIGA DIGITAR OUTROS CAMPOS
        If Me.txtDescricao.Text.Trim = "" Then
            vMsg.Append("Informe a descricao")
            vMsg.Append(Chr(13))
        End If
        'FIM PARTE PARA OBRIGAR DIGITAR CAMPO

        If vMsg.ToString <> "" Then
            MsgBox(vMsg.ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        Dim clndados As New clngrupoproduto()
        ' A code is fetched from buscarcod only when the box holds "<AUT>" and vGerarCodigo is
        ' set. Otherwise codgrupoproduto keeps whatever a new clngrupoproduto starts with.
        If Me.txtCodigo.Text = "<AUT>" And vGerarCodigo Then
            Dim cln As New clngrupoproduto()
            clndados.codgrupoproduto = cln.buscarcod() 'acrescentei a regra 16/07/2009
        End If
        clndados.descricao = Me.txtDescricao.Text.Trim

        'limpa o campo imagempadrao para nao ocorrer erro na gravacao do nome do arquivo no campo imagempadrao
        If txtNomeArquivo.Text.Trim() <> "" Then

            ' Backslashes are turned into forward slashes before storing, so "C:\img\a.jpg" is
            ' saved as "C:/img/a.jpg". With vSGBD = 0 the path goes in imagempadrao, and otherwise
            ' in arquivoimagem alongside the blob written further down.
            If vSGBD = 0 Then
                clndados.imagempadrao = Replace(txtNomeArquivo.Text.Trim, "\", "/")
            Else
                clndados.arquivoimagem = Replace(txtNomeArquivo.Text.Trim, "\", "/")
            End If
        Else
            If vSGBD = 0 Then clndados.imagempadrao = "" Else clndados.arquivoimagem = ""
        End If
        'grava aqui tando por sql quanto por MY
        Try
            clndados.gravar()
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message)
            ' A failed insert clears the form and stops here, so no blob is written and no success
            ' message appears.
            LimparForm(GroupBox1)
            Exit Sub
        End Try

        If vSGBD = 1 Then
            'grava a imagem
            Dim codigoRegistro As Integer = clndados.buscarcod - 1
            Dim dados As New clsDados
            ' Paths over 254 characters skip the blob write with only a message. The record itself
            ' is already saved at this point.
            If txtNomeArquivo.Text.Length > 254 Then
                MsgBox("Descrição do caminho muito longo (superior a 254 caracteres) " & Chr(13) &
        "Mova a imagem para outro caminho mais próximo da pasta raiz e tente novamente. Ex.: c:\temp", MsgBoxStyle.Information, Me.Text)
            Else
                If vHouveAlteracaoFoto Then
                    If dados.gravaBlobDeArquivoMy("tbgrupoproduto", "codgrupoproduto", _
                                   "imagempadrao2", "", "", codigoRegistro,
                                   txtNomeArquivo.Text) = False Then
                        ' The size limit is shown in kilobytes, so a vTamanhoMaximoImagens of
                        ' 524288 reads as 512 kb.
                        MsgBox("A imagem não foi gravada" & Chr(13) & _
                               "Verifique se o tamanho da imagem e/ou o tamanho da descrição do caminho da imagem" & Chr(13) & _
                               "Tamanho máximo imagem: " & vTamanhoMaximoImagens / 1024 & " kb" & Chr(13) & _
                               "Tamanho máximo do caminho da imagem: 255 caracteres", MsgBoxStyle.Critical, Me.Text)

                    End If
                End If
            End If
        End If

        MsgBox("Registro cadastrado com sucesso", MsgBoxStyle.Information, "Sucesso")
        txtCodigo.Text = CStr(clndados.buscarcod - 1) 'acrescentei 16/07/2009
        ' Reloading through the lookup, with vNovoRegistro already False, shows the saved row and
        ' moves the form into edit mode.
        txtCodigo_LostFocus(sender, e)
    End Sub

    Private Sub cmdAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlterar.Click
        If PodeAlterar(Me.Name) = False Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Informe o código a pesquisar", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If
        Dim clngrupoproduto As clngrupoproduto = New clngrupoproduto
        clngrupoproduto.codgrupoproduto = CInt(txtCodigo.Text)
        clngrupoproduto.descricao = Me.txtDescricao.Text.Trim
        ' imagempadrao is always blanked on edit. arquivoimagem is set only when a path is
        ' present, so an empty path leaves that property as the new object has it.
        clngrupoproduto.imagempadrao = "" ' acrescentei 21/03/2009
        If txtNomeArquivo.Text.Trim <> "" Then

            clngrupoproduto.arquivoimagem = Replace(txtNomeArquivo.Text.Trim, "\", "/")
        End If

        Try
            clngrupoproduto.editar()
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message)
            LimparForm(GroupBox1)
            Exit Sub
        End Try

        If vSGBD = 1 Then
            Dim dados As New clsDados
            If txtNomeArquivo.Text.Length > 254 Then
                MsgBox("Descrição do caminho muito longo (superior a 254 caracteres) " & Chr(13) &
        "Mova a imagem para outro caminho mais próximo da pasta raiz e tente novamente. Ex.: c:\temp", MsgBoxStyle.Information, Me.Text)
            Else
                If vHouveAlteracaoFoto Then
                    ' The blob goes to the code already in the box, because an edited row keeps
                    ' its code. It is written only when the photo flag is set.
                    If dados.gravaBlobDeArquivoMy("tbgrupoproduto", "codgrupoproduto", _
                                  "imagempadrao2", "", "", CInt(txtCodigo.Text),
                                  txtNomeArquivo.Text) = False Then
                        MsgBox("A imagem não foi gravada" & Chr(13) & _
                               "Verifique se o tamanho da imagem e/ou o tamanho da descrição do caminho da imagem" & Chr(13) & _
                               "Tamanho máximo imagem: " & vTamanhoMaximoImagens / 1024 & " kb" & Chr(13) & _
                               "Tamanho máximo do caminho da imagem: 255 caracteres", MsgBoxStyle.Critical, Me.Text)

                    End If
                End If
            End If
        End If

        MsgBox("Cadastro Alterado com Sucesso", MsgBoxStyle.Information, "Aviso")
        ' After a successful edit the form is reset to take a new code, rather than staying on the
        ' record.
        LimparForm(Me.GroupBox1)
        Liberar(Me.GroupBox2)
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    Private Sub cmdExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcluir.Click
        If PodeExcluir(Me.Name) = False Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        Dim clngrupoproduto As clngrupoproduto = New clngrupoproduto

        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Informe o código", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If

        clngrupoproduto.codgrupoproduto = CInt(txtCodigo.Text)
        clngrupoproduto.descricao = Me.txtDescricao.Text.Trim.Trim
        Dim vbRESULT As Integer = CInt(MsgBox("Deseja excluir: " & Chr(13) & clngrupoproduto.codgrupoproduto & _
                                              " " & clngrupoproduto.descricao.Trim.Trim & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção"))
        ' 6 is the MsgBoxResult.Yes value. Whatever the answer or outcome, the form is reset below
        ' and the code box reopened.
        If vbRESULT = 6 Then 'SIM
            Try
                clngrupoproduto.excluir()
                MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information, "Aviso")
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar excluir o registro", MsgBoxStyle.Critical, Me.Text)
            End Try
        Else
            MsgBox("Operação Cancelada", MsgBoxStyle.Information, "Aviso")
        End If

        LimparForm(Me.GroupBox1)
        Liberar(Me.GroupBox2)
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        LimparForm(GroupBox1)
        Liberar(GroupBox2)
        cmdCancelar.Enabled = True
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    Private Sub cmdPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPesquisar.Click
        ' Resetting first means the search form opens over an empty screen with the code box
        ' enabled.
        cmdCancelar_Click(sender, e)
        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa Tabela"
        FrmConsulta.Tag = Me.Tag
        ' FrmConsulta is the default instance, shown modally with this form as owner. It gets the
        ' table name through Tag.
        FrmConsulta.ShowDialog()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged

        ' The charge inputs and buttons work only when the code is numeric, so they stay off for a
        ' blank code and for "<AUT>" until the record exists.
        If IsNumeric(txtCodigo.Text) = False Then
            cboidencargo.Enabled = False
            mskpercentual.Enabled = False
            mskpercentualbasedecalculo.Enabled = False
            btnadd.Enabled = False
            btnremove.Enabled = False
        Else
            cboidencargo.Enabled = True
            mskpercentual.Enabled = True
            mskpercentualbasedecalculo.Enabled = True
            btnadd.Enabled = True
            btnremove.Enabled = True
        End If
    End Sub

    Private Sub btnRemoverImagem_Click(sender As System.Object, e As System.EventArgs) Handles btnRemoverImagem.Click

        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Informe o código a pesquisar", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If

        Dim vbResultado = MsgBox("Deseja remover a imagem padrão  ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção")

        If vbResultado = MsgBoxResult.Yes Then
            Dim entidade As New clngrupoproduto
            entidade.codgrupoproduto = CInt(txtCodigo.Text)
            ' apagaimagem runs straight away, before any save. The picture box and file name are
            ' then cleared to match.
            entidade.apagaimagem()
            txtNomeArquivo.Text = ""
            vHouveAlteracaoFoto = True
            picFoto.Image = Nothing
            picFoto.Refresh()
            ' A confirmation is shown only when vSGBD = 0. Other values clear the image without a
            ' message.
            If vSGBD = 0 Then
                MsgBox("Imagem removida com Sucesso", MsgBoxStyle.Information, "Aviso")
            Else
            End If
        End If
    End Sub

    Private Sub txtDescricao_GotFocus(sender As Object, e As EventArgs) Handles txtDescricao.GotFocus
        txtDescricao.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtDescricao_LostFocus(sender As Object, e As EventArgs) Handles txtDescricao.LostFocus
        txtDescricao.BackColor = vCorPadraoCampo
    End Sub

    Private Sub atualizaGridEncargos()
        Dim dset As New DataSet
        Dim dados As New clsDados
        Dim sql As New StringBuilder

        ' The charge inputs are reset on every rebuild, with percentages written as "0,00" (comma
        ' decimal) to match the LostFocus defaults below.
        lblidencargo.Text = ""
        cboidencargo.Text = ""
        mskpercentual.Text = "0,00"

        mskpercentualbasedecalculo.Text = "0,00"

        'tambem pode ser feito de forma direta.. mais tem que fazer um if, para testar se o 
        'nomenomeEsquema termina com "." para que eu possa acrecentar "cat."
        sql.Append("select b.idencargo, b.descricao from cat.tbgrupoprodutosencargos as a ")
        sql.Append(" inner join cat.tbencargos as b on a.idencargo =  b.idencargo ")
        ' A non-numeric code still runs the query, with the fixed value 999999 in the filter, so
        ' the grid is always rebound and its columns configured.
        If IsNumeric(txtCodigo.Text.Trim) Then
            sql.Append(" where a.codgrupoproduto = " & (txtCodigo.Text) & "")
        Else
            sql.Append(" where a.codgrupoproduto = 999999")
        End If
        sql.Append(" order by b.descricao")
        Cursor = Cursors.WaitCursor
        Me.Refresh()
        dset = dados.RetornarDataSet(sql.ToString)
        Dgv1.AutoGenerateColumns = True
        Dgv1.DataSource = dset.Tables(0)
        ' The column setup relies on the SELECT returning idencargo then descricao. Changing the
        ' column list or its order changes what these indexes size and title.
        Dgv1.Columns(0).Width = 50
        Dgv1.Columns(1).Width = 300
        Dgv1.Columns(0).HeaderText = "Código"
        Dgv1.Columns(1).HeaderText = "Descrição"
        Cursor = Cursors.Default

    End Sub

    Private Sub Dgv1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv1.CellContentClick
        ' Clicks on the header row arrive with RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then
        Else
            mostraItem(e.RowIndex)
        End If

    End Sub

    Private Sub mostraItem(ByVal pLinha As Integer)
        ' Column 0 holds idencargo. Buscar2 then loads the two percentages for that charge and
        ' this group, and BuscaDescricao sets the combo to the charge's description.
        lblidencargo.Text = Dgv1.Rows(pLinha).Cells(0).Value.ToString
        If IsNumeric(lblidencargo.Text) Then
            Dim cliGrupoProduto As New clnGrupoprodutosencargos
            cliGrupoProduto.idencargo = CInt(lblidencargo.Text)
            ' CInt throws here if the code box is not numeric. The grid is only filled with rows
            ' after a numeric code has been looked up.
            cliGrupoProduto.codgrupoproduto = CInt(txtCodigo.Text)
            cliGrupoProduto.Buscar2()
            BuscaDescricao(cboidencargo, "tbencargos", "idencargo", lblidencargo.Text, "descricao")
            mskpercentual.Text = CStr(cliGrupoProduto.percentual)
            mskpercentualbasedecalculo.Text = CStr(cliGrupoProduto.percentualbasedecalculo)
        End If
        ' DoEvents lets the filled controls repaint before the handler returns.
        Application.DoEvents()
    End Sub

    Private Sub Dgv1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dgv1.CurrentCellChanged

        Try
            ' CurrentRow is Nothing while the grid is being rebound or is empty, and the resulting
            ' exception is deliberately swallowed.
            mostraItem(Dgv1.CurrentRow.Index)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnadd_Click(sender As Object, e As EventArgs) Handles btnadd.Click
        ' Both ids must be numeric. lblidencargo is filled by a grid row (mostraItem) or by
        ' choosing from the combo (cboidencargo_SelectedIndexChanged).
        If IsNumeric(lblidencargo.Text) And IsNumeric(txtCodigo.Text) Then
            Dim clnGrupoprodutosencargos As New clnGrupoprodutosencargos
            clnGrupoprodutosencargos.idencargo = CInt(lblidencargo.Text)
            clnGrupoprodutosencargos.codgrupoproduto = CInt(txtCodigo.Text)

            ' A non-numeric percentage leaves that property as the new object has it, instead of
            ' raising.
            If IsNumeric(mskpercentual.Text) Then clnGrupoprodutosencargos.percentual = CDec(mskpercentual.Text)
            If IsNumeric(mskpercentualbasedecalculo.Text) Then clnGrupoprodutosencargos.percentualbasedecalculo = CDec(mskpercentualbasedecalculo.Text)

            Try
                clnGrupoprodutosencargos.Gravar()
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & Chr(13) & _
                       "Na gravação de encargos", MsgBoxStyle.Critical, Me.Text)
                ' On a failed save or delete the whole GroupBox1 is cleared and the grid is not
                ' rebuilt.
                LimparForm(GroupBox1)
                Exit Sub
            End Try
            atualizaGridEncargos()
        End If
    End Sub

    Private Sub btnremove_Click(sender As Object, e As EventArgs) Handles btnremove.Click
        If IsNumeric(lblidencargo.Text) And IsNumeric(txtCodigo.Text) Then
            Dim clnGrupoprodutosencargos As New clnGrupoprodutosencargos
            clnGrupoprodutosencargos.idencargo = CInt(lblidencargo.Text)
            clnGrupoprodutosencargos.codgrupoproduto = CInt(txtCodigo.Text)

            Try
                clnGrupoprodutosencargos.Excluir()

            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & Chr(13) & _
                       "Na exclusão de encargos", MsgBoxStyle.Critical, Me.Text)
                LimparForm(GroupBox1)
                Exit Sub
            End Try

            atualizaGridEncargos()
        End If
    End Sub

    Private Sub cboidencargo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboidencargo.SelectedIndexChanged
        ' A blank combo text exits without a lookup. Otherwise BuscaCodigoLabel maps the chosen
        ' description to its idencargo in lblidencargo, and an unknown description clears the
        ' combo.
        If sender.Name = "cmdIncluir" Or Trim(cboidencargo.Text) = "" Then
            Exit Sub
        End If
        If BuscaCodigoLabel(lblidencargo, "tbencargos", "descricao", cboidencargo.Text, "idencargo") = False Then
            MsgBox("Encargo não cadastrado", MsgBoxStyle.Information, Me.Text)
            cboidencargo.Text = ""
        Else

        End If
    End Sub


    Private Sub mskpercentual_GotFocus(sender As Object, e As EventArgs) Handles mskpercentual.GotFocus
        ' Selecting everything on entry lets typed digits replace the old value.
        mskpercentual.SelectAll()
    End Sub

    Private Sub mskpercentual_KeyUp(sender As Object, e As KeyEventArgs) Handles mskpercentual.KeyUp
        ' Tab is skipped so that tabbing into the field does not reformat it and undo the
        ' selection made on focus.
        If e.KeyCode = Keys.Tab Then
            Exit Sub
        End If
        ' FormataNum rebuilds the text after each key, and the caret is then put back at the end
        ' so typing keeps appending.
        mskpercentual.Text = FormataNum(mskpercentual, 6, e, 2).ToString
        mskpercentual.SelectionStart = Len(mskpercentual.Text)
    End Sub

    Private Sub mskpercentual_LostFocus(sender As Object, e As EventArgs) Handles mskpercentual.LostFocus
        ' A blank field falls back to "0,00", the same value atualizaGridEncargos writes, so
        ' btnadd_Click finds a number there.
        If mskpercentual.Text.Trim = "" Then mskpercentual.Text = "0,00"
    End Sub

    Private Sub mskpercentualbasedecalculo_GotFocus(sender As Object, e As EventArgs) Handles mskpercentualbasedecalculo.GotFocus
        mskpercentualbasedecalculo.SelectAll()
    End Sub

    Private Sub mskpercentualbasedecalculo_KeyUp(sender As Object, e As KeyEventArgs) Handles mskpercentualbasedecalculo.KeyUp
        If e.KeyCode = Keys.Tab Then
            Exit Sub
        End If
        ' Uses the same key handling and FormataNum call as mskpercentual_KeyUp, for the
        ' base-of-calculation percentage.
        mskpercentualbasedecalculo.Text = FormataNum(mskpercentualbasedecalculo, 6, e, 2).ToString
        mskpercentualbasedecalculo.SelectionStart = Len(mskpercentualbasedecalculo.Text)
    End Sub

    Private Sub mskpercentualbasedecalculo_LostFocus(sender As Object, e As EventArgs) Handles mskpercentualbasedecalculo.LostFocus
        ' Falls back to "0,00" when blank, like mskpercentual_LostFocus.
        If mskpercentualbasedecalculo.Text.Trim = "" Then mskpercentualbasedecalculo.Text = "0,00"
    End Sub
End Class
