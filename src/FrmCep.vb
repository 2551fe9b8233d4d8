''' <summary>
''' A Windows Forms screen for keeping CEP records. Leaving txtCEP looks the code up through ClnCep:
''' a stored record fills the fields and switches GroupBox2 to editing. Otherwise it tries the XML
''' service set in My.Settings, registering a missing municipality and the CEP, or falls back to
''' blank entry. The include, alter and delete buttons check permission by form name, copy the
''' fields into a MileRo.clncep and call gravar, editar or excluir, then reset the form for the next
''' code. The mouse handlers share isMouseDown and mouseOffset to drag the form, and Paint draws a
''' vertical title when vFlatForm is set.
''' </summary>
Public Class FrmCep
    ''' <summary>
    ''' Set by a left-button press on the form and cleared on left-button release; while it is True,
    ''' mouse moves reposition the form.
    ''' </summary>
    Dim isMouseDown As Boolean = False
    ''' <summary>
    ''' Holds the negated click position inside the form, so adding it to the screen cursor gives
    ''' the new top-left: a click at (40,12) stores (-40,-12), and a cursor at (500,300) then puts
    ''' the form at (460,288).
    ''' </summary>
    Dim mouseOffset As Point

    Private Sub FrmCep_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Focus is requested only while txtCEP is enabled, so after a lookup has locked the field,
        ' reactivating the form leaves focus where it was.
        If txtCEP.Enabled Then txtCEP.Focus()
    End Sub

    Private Sub FrmCep_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Enter is swallowed and replaced by a Tab keystroke, so it moves to the next control
        ' instead of reaching the focused one.
        If (e.KeyChar = Convert.ToChar(Keys.Enter)) Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{TAB}")
        ElseIf Me.ActiveControl.Name() <> "txtCEP" Then
            If txtCEP.Text.Trim = "" Then
                MsgBox("Informe o CEP antes de atualizar dados", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        End If

        'Evento responsável por desabilitar aspas simples nos formulários
        'esse evento também será disparado quando estiver com o foco no combobox
        If e.KeyChar = Convert.ToChar(39) Then
            e.Handled = True                                                  '-Desab Aspas Simples
            System.Windows.Forms.SendKeys.Send("{END}")
        End If
    End Sub

    Private Sub FrmCep_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is configured before cboUF and the street-type list are filled.
        MileRo.ConfigForm(Me)
        MontaUf(cboUF)
        txtCEP.Focus()
        MontaTipoLogra()
    End Sub

    Private Sub btnSair_Click_1(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlterar.Click
        ' Permission is checked by the form's Name, the same key used by the include and delete
        ' buttons.
        If Not PodeAlterar(Me.Name) Then
            MsgBox("Você não possui permissão para essa operação nesse formulário", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim vCep As New MileRo.clncep
        ' Comparing a String to Nothing in VB treats Nothing as an empty string, so this catches
        ' blank or whitespace-only CEPs.
        If txtCEP.Text.Trim = Nothing Then
            MsgBox("Informe o CEP a pesquisar", vbCritical, "Erro")
        Else
            vCep.cep = txtCEP.Text
            vCep.municipio = cboMunicipio.Text
            vCep.descricao = txtDescricao.Text
            vCep.uf = cboUF.Text
            vCep.tipologra = cboTipoLogra.Text
            vCep.bairrosetor = txtBairroSetor.Text


            ' On failure the group is cleared and the handler returns, so GroupBox2 and txtCEP
            ' stay as they were instead of being reset for a new lookup.
            Try
                vCep.editar()
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message)
                LimparForm(GroupBox1)
                Exit Sub
            End Try
            MsgBox("Cadastro Alterado com Sucesso", MsgBoxStyle.Information, "Aviso")
            ' Success clears the fields, reopens GroupBox2 and unlocks txtCEP so the next code can
            ' be typed.
            LimparForm(GroupBox1)
            Liberar(GroupBox2)
            txtCEP.Enabled = True
            txtCEP.Focus()
        End If

    End Sub

    Private Sub cmdExcluir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcluir.Click
        If Not PodeExcluir(Me.Name) Then
            MsgBox("Você não possui permissão para essa operação nesse formulário", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim vCep As New MileRo.clncep
        If txtCEP.Text.Trim = Nothing Then
            MsgBox("Informe o CEP a pesquisar", vbCritical, "Erro")
        Else
            vCep.cep = txtCEP.Text
            vCep.descricao = txtDescricao.Text
            Dim resp As Integer
            resp = MsgBox("Deseja excluir: CEP " & vCep.cep & " " & vCep.descricao.Trim & " ?", vbQuestion + vbYesNo, "Atenção")
            ' 6 is the value MsgBox returns for Yes; any other answer counts as a cancel.
            If resp = 6 Then
                Try
                    vCep.excluir()
                    MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information, "Aviso")
                Catch ex As Exception
                    MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar excluir o registro", MsgBoxStyle.Critical, Me.Text)
                End Try
            Else
                MsgBox("Operação Cancelada", MsgBoxStyle.Information, "Aviso")
            End If
            ' The reset runs whether the delete succeeded, failed or was cancelled.
            LimparForm(GroupBox1)
            Liberar(GroupBox2)
            txtCEP.Enabled = True
        End If
    End Sub
    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        LimparForm(GroupBox1)
        Liberar(GroupBox2)
        ' Puts the state label's image back at index 0, since MontaUfLbl changes it after a
        ' lookup.
        LblUF.ImageIndex = 0
        txtCEP.Enabled = True
        txtCEP.Focus()
    End Sub

    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click
        ' The form is reset first, then FrmConsulta opens modally with this form as Owner and Tag
        ' set to "TbCEP".
        cmdCancelar_Click(sender, e)
        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa CEP"
        FrmConsulta.Tag = "TbCEP"
        FrmConsulta.ShowDialog()

    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub cmdIncluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIncluir.Click
        If Not PodeIncluir(Me.Name) Then
            MsgBox("Você não possui permissão para essa operação nesse formulário", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim vCep As New MileRo.clncep
        If txtCEP.Text.Trim = Nothing Then
            MsgBox("Necessário informar o CEP", vbCritical, "Erro")
        Else
            vCep.cep = txtCEP.Text
            vCep.municipio = cboMunicipio.Text
            vCep.descricao = txtDescricao.Text
            vCep.uf = cboUF.Text
            vCep.tipologra = cboTipoLogra.Text
            vCep.bairrosetor = txtBairroSetor.Text

            Try
                vCep.gravar()
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message)
                LimparForm(GroupBox1)
                Exit Sub
            End Try
            ' The message reads vCep.cep after gravar, so it shows whatever value the object holds
            ' once saved.
            MsgBox("CEP Cadastrado com o código:" & vCep.cep, MsgBoxStyle.Information, "Sucesso")
            LimparForm(GroupBox1)
            Liberar(GroupBox2)
            txtCEP.Enabled = True
            txtCEP.Focus()
        End If
    End Sub

    Private Sub txtCEP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCEP.GotFocus
        txtCEP.BackColor = Color.Aquamarine
    End Sub

    Private Sub txtCEP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCEP.KeyUp
        Dim aChar As String
        ' Upper-casing first lets the filter below work on letters: pressing A gives KeyValue 65,
        ' Chr(65) is "A", and the upper-cased text then contains "A" to remove even if it was
        ' typed lower-case.
        txtCEP.Text = UCase(txtCEP.Text)
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            ' Mouse buttons, Backspace, Shift and Space leave the text untouched.
            Case Keys.LButton, Keys.RButton, Keys.MButton, Keys.Back, Keys.ShiftKey, Keys.Space
                Exit Sub
        End Select
        'Verifica se é número
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And e.KeyValue <> Keys.Back Then
            aChar = Chr(e.KeyValue)
            txtCEP.Text = Replace(txtCEP.Text, aChar, "") 'substitui caracteres não numéricos
            ' Assigning Text moves the caret to the start, so it is moved back to the end for
            ' further typing.
            txtCEP.SelectionStart = Len(txtCEP.Text) 'põe o ponto de inserção no fim do campo
        End If
    End Sub

    Private Sub txtCEP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCEP.LostFocus
        txtCEP.BackColor = vCorPadraoCampo
        ' The lookup runs only for a non-blank numeric CEP; anything else leaves the field
        ' editable and does nothing more.
        If txtCEP.Text.Trim = Nothing Or Not IsNumeric(txtCEP.Text) Then Exit Sub
        ' Locks the key field while a record is shown; the include, alter, delete and cancel paths
        ' unlock it again.
        txtCEP.Enabled = False
        ' The street types are listed before the record is shown: listing them again afterwards
        ' put the first type in place of the one stored.
        MontaTipoLogra()
        Dim cep As New ClnCep
        cep.cep = txtCEP.Text
        cep.buscar()
        ' buscar fills the object's properties, and a non-empty descricao is what counts as a
        ' found record.
        If cep.descricao <> "" Then
            txtCEP.Text = cep.cep
            cboMunicipio.Text = cep.municipio.Trim
            txtDescricao.Text = cep.descricao.Trim
            cboUF.Text = cep.uf.Trim
            cboTipoLogra.Text = cep.tipologra.Trim
            txtBairroSetor.Text = cep.bairrosetor.Trim
            If Len(Trim(cboUF.Text)) = 2 Then MontaUfLbl(cboUF.Text, LblUF)

            ' A found record switches GroupBox2 to alter mode; the not-found paths below end in
            ' ParaGravar or in an automatic save.
            ParaAlterar(GroupBox2)
        Else
            'buscar ceps faltantes na internet
            If conectadoInternet() Then
                Try
                    Dim vArquivo As New DataSet
                    ' The configured URL carries an @cep placeholder that is replaced by the typed
                    ' code.
                    Dim vUrl = My.Settings.urlServicoCep.Replace("@cep", txtCEP.Text)
                    ' ReadXml loads the service response, and the code expects the first row of
                    ' the first table to have logradouro, bairro, uf, localidade and ibge columns;
                    ' a missing column or empty result throws and lands in the Catch.
                    vArquivo.ReadXml(vUrl)
                    txtDescricao.Text = vArquivo.Tables(0).Rows(0)("logradouro").ToString
                    txtBairroSetor.Text = vArquivo.Tables(0).Rows(0)("bairro").ToString
                    cboUF.Text = vArquivo.Tables(0).Rows(0)("uf").ToString
                    cboUF.SelectedText = vArquivo.Tables(0).Rows(0)("uf").ToString
                    cboUF_SelectedIndexChanged(sender, e)

                    cboMunicipio.Text = vArquivo.Tables(0).Rows(0)("localidade").ToString
                    If cboMunicipio.Text <> "" Then
                        Dim vMun As New clnmunicipio
                        ' The municipality is first matched by name within the returned UF, then
                        ' by IBGE code, and is created only when both searches return no rows.
                        vMun.buscarMunicipio("descricao", cboMunicipio.Text, vArquivo.Tables(0).Rows(0)("uf").ToString)
                        If vMun.NumRegistros = 0 Then
                            ' The IBGE code is split by position: for a seven-character code
                            ' "1234567", codUF is "12" and codMun is "34567".
                            Dim codUF As String = Mid(vArquivo.Tables(0).Rows(0)("ibge").ToString, 1, 2)

                            Dim codMun As String = Mid(vArquivo.Tables(0).Rows(0)("ibge").ToString, 3, 5)
                            vMun.BuscarMun("codmunibge", codMun, vArquivo.Tables(0).Rows(0)("uf").ToString)
                            If vMun.NumRegistros = 0 Then
                                vMun.coduf = codUF
                                vMun.codmunibge = codMun
                                vMun.descricao = vArquivo.Tables(0).Rows(0)("localidade").ToString
                                vMun.siglauf = vArquivo.Tables(0).Rows(0)("uf").ToString
                                vMun.nomeuf = MileRo.retornaEstado(vArquivo.Tables(0).Rows(0)("uf").ToString)
                                vMun.gravar()
                            End If
                        End If
                    End If

                    ' The CEP is saved only when the service gave a street name.
                    If txtDescricao.Text <> "" Then
                        cep.cep = txtCEP.Text
                        cep.buscar()
                        ' The database is checked again, and the record is written only when this
                        ' second buscar leaves descricao as Nothing, a stricter test than the
                        ' empty-string check above.
                        If IsNothing(cep.descricao) Then
                            cep.uf = vArquivo.Tables(0).Rows(0)("uf").ToString
                            cep.municipio = vArquivo.Tables(0).Rows(0)("localidade").ToString
                            cep.bairrosetor = vArquivo.Tables(0).Rows(0)("bairro").ToString
                            ' The service response gives no street type, so it is stored empty.
                            cep.tipologra = ""
                            cep.descricao = vArquivo.Tables(0).Rows(0)("logradouro").ToString
                            cep.gravar()
                            MsgBox("O CEP foi importado e gravado automaticamente pelo sistema!", vbInformation, Me.Text)
                        End If
                    End If

                Catch ex As Exception
                    ' Any failure during the import falls back to manual entry with cleared
                    ' fields.
                    editaCep()
                End Try
            Else
                editaCep()
            End If
        End If

    End Sub
    Private Sub editaCep()
        ' A blank key is replaced by "<AUT>", and the other fields are cleared before GroupBox2
        ' switches to include mode.
        If txtCEP.Text.Trim = "" Then txtCEP.Text = "<AUT>"
        cboMunicipio.Text = ""
        txtDescricao.Text = ""
        cboUF.Text = ""
        cboTipoLogra.Text = ""
        txtBairroSetor.Text = ""
        ParaGravar(GroupBox2)
    End Sub

    Private Sub cboUF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboUF.KeyPress
        ' A lower-case letter is inserted upper-case at the caret through SelectedText, and the
        ' original keystroke is suppressed.
        If Char.IsLower(e.KeyChar) Then
            cboUF.SelectedText = Char.ToUpper(e.KeyChar)
            e.Handled = True
        End If
    End Sub

    Private Sub cboUF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUF.LostFocus
        ' The state label is refreshed only for a two-character UF.
        If Len(Trim(cboUF.Text)) = 2 Then MontaUfLbl(cboUF.Text, LblUF)

        Dim dsMun As New DataSet
        Dim dados As New clsDados
        ' Single quotes are doubled so the typed UF stays inside the SQL string literal;
        ' vNomeEsquema is prefixed to the table name.
        Dim sqlmun = "Select * From " & vNomeEsquema & "TbMunicipio where SiglaUF='" & cboUF.Text.Trim.Replace("'", "''") & "'"
        dsMun = dados.RetornarDataSet(sqlmun)
        cboMunicipio.DataSource = dsMun.Tables("TbMunicipio")
        cboMunicipio.DisplayMember = "Descricao"
        ' Value and display are both the municipality name, so cboMunicipio.Text holds the same
        ' name that is stored on the CEP record.
        cboMunicipio.ValueMember = "Descricao"

    End Sub

    Private Sub cboMunicipio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMunicipio.KeyPress
        If Char.IsLower(e.KeyChar) Then
            cboMunicipio.SelectedText = Char.ToUpper(e.KeyChar)
            e.Handled = True
        End If
    End Sub

    Private Sub cboTipoLogra_GotFocus(sender As Object, e As EventArgs) Handles cboTipoLogra.GotFocus

    End Sub

    Private Sub cboTipoLogra_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboTipoLogra.KeyPress
        If Char.IsLower(e.KeyChar) Then
            cboTipoLogra.SelectedText = Char.ToUpper(e.KeyChar)
            e.Handled = True
        End If
    End Sub

    Private Sub MontaTipoLogra()
        Dim vItems() As String = {"AVENIDA", "ALAMEDA", "QUADRA",
                                  "BAIRRO", "SETOR", "PRAÇA", "LARGO", "RUA", "VIELA"}
        ' Binding a new array on each call resets the selection to the first item, AVENIDA.
        cboTipoLogra.DataSource = vItems

    End Sub

    Private Sub txtCEP_TextChanged(sender As Object, e As EventArgs) Handles txtCEP.TextChanged

    End Sub

    Private Sub cboUF_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUF.SelectedIndexChanged

    End Sub

    Private Sub LblUF_Click(sender As Object, e As EventArgs) Handles LblUF.Click

    End Sub

    Private Sub md_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' The offset is taken only for the left button, matching the release check in
            ' mu_MouseUp.
            mouseOffset = New Point(-e.X, 0 - e.Y)
            isMouseDown = True
        End If
    End Sub
    Private Sub mm_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If isMouseDown Then
            Dim mousePos As Point = _
              System.Windows.Forms.Control.MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            ' MousePosition is in screen coordinates, which is also what Location uses for a
            ' top-level form.
            Location = mousePos
        End If
    End Sub
    Private Sub mu_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            isMouseDown = False
        End If
    End Sub
    Private Sub mp_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If vFlatForm Then
            Dim vFont As System.Drawing.Font
            Dim vFontStyle As String = "Arial"
            vFont = New Font(vFontStyle, 10, FontStyle.Bold)

            Dim vTexto As String = Me.Text.ToUpper
            ' Moving the origin near the bottom-left and rotating by -90 degrees makes the
            ' upper-cased title run upward along the left edge.
            e.Graphics.TranslateTransform(5, ClientSize.Height - 15)
            e.Graphics.RotateTransform(-90)
            e.Graphics.DrawString(vTexto, vFont, Brushes.White, 0, 0, StringFormat.GenericTypographic)
            ' A new font is made on each paint, so it is disposed here to release its handle.
            vFont.Dispose()
        End If
    End Sub

End Class
