Imports System.Text

Partial Public Class frmUsuario
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These are field snapshots of GroupBox1 passed to every gravaLog call; the originals are
    ''' taken when a user loads, and the current ones just before an edit is logged.
    ''' </summary>
    Dim vdadosoriginais As Array
    Dim vdadosatuais As Array
    ''' <summary>
    ''' Set when a photo is picked, captured or removed, so saving writes the blob only then.
    ''' </summary>
    Dim vHouveAlteracaoFoto As Boolean
    ''' <summary>
    ''' True only while cmdAdd_Click runs txtCodigo_LostFocus, which forces the new-record branch.
    ''' </summary>
    Private vNovoRegistro As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmUsuario_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The Tag is set before ConfigForm and is also the lower-cased table name given to
        ' gravaLog.
        Me.Tag = "TBUSUARIO"
        ConfigForm(Me)
        EncheCombo(cboCodFornecedor, "tbfornecedores", "nomerazao", 0, 6)
        EncheCombo(cboidgrupousuario, "tbgrupousuarios", "descricao", 0, 1)
        ' The access is logged while both snapshot arrays are still unassigned.
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.acessar, "", 0, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
    End Sub

    ''' <summary>
    ''' Loads the user whose code was typed; an unknown code puts the form in new-record mode with
    ''' "&lt;AUT&gt;".
    ''' </summary>
    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.BackColor = vCorPadraoCampo
        ' Blank or non-numeric text, such as "<AUT>", returns before the field is locked, so
        ' leaving a new record's code does nothing.
        If txtCodigo.Text.Trim = Nothing Or Not IsNumeric(txtCodigo.Text) Then Exit Sub
        ' Both branches leave the code locked, and only cmdCancelar_Click enables it again.
        txtCodigo.Enabled = False
        Dim objUsuario As New clnUsuario
        objUsuario.Buscar("codusuario", CInt(txtCodigo.Text))
        ' Loading needs a match and no cmdAdd in progress; a code with no user falls through to
        ' the blank form.
        If objUsuario.NumRegistros > 0 And Not vNovoRegistro Then
            txtUsuario.Text = objUsuario.usuario
            txtNome.Text = objUsuario.nome
            txtDepartamento.Text = objUsuario.departamento
            txtEndereco.Text = objUsuario.endereco
            txtTelefone.Text = objUsuario.telefone
            txtEmail.Text = objUsuario.email
            ' The stored profile character is used as the list index, the reverse of dadosUsuario
            ' taking the item's first character. The round trip holds only while each item's text
            ' starts with its own index, so "2" selects the third item.
            cboPerfilSistema.SelectedIndex = Val(objUsuario.perfilsistema)
            cboPerfilEmpresa.SelectedIndex = Val(objUsuario.perfilempresa)
            cboMomentoComissaoProd.SelectedIndex = Val(objUsuario.momentocomissaoprod)
            cboMomentoComissaoServ.SelectedIndex = Val(objUsuario.momentocomissaoserv)
            mskComissaoVendas.Text = FormatNumber(objUsuario.comissaovendas, 2)
            mskComissaoServicos.Text = FormatNumber(objUsuario.comissaoservicos, 2)
            mskComissaoOutros.Text = FormatNumber(objUsuario.comissaooutros, 2)
            chkComissaoProdOS.Checked = objUsuario.comissaoprodos
            chkpodedesconto.Checked = objUsuario.podedesconto
            ' The code labels are filled only when the related name is found; otherwise they keep
            ' their current text.
            If BuscaDescricao(cboCodFornecedor, "tbfornecedores", "codfornecedor", objUsuario.codfornecedor, "nomerazao") Then lblCodFornecedor.Text = objUsuario.codfornecedor
            If BuscaDescricao(cboidgrupousuario, "tbgrupousuarios", "idgrupousuario", objUsuario.idgrupousuario, "descricao") Then lblidgrupousuario.Text = objUsuario.idgrupousuario
            ' Dates in 1900 or earlier are treated as unset and leave the mask as it is.
            If Year(objUsuario.dataativacao) > 1900 Then mskDataAtivacao.Text = objUsuario.dataativacao
            If Year(objUsuario.databloqueio) > 1900 Then mskDataBloqueio.Text = objUsuario.databloqueio
            If Year(objUsuario.dataexpiracaosenha) > 1900 Then mskDataExpiraracaoSenha.Text = objUsuario.dataexpiracaosenha
            txtMotivoBloqueio.Text = objUsuario.motivobloqueio
            Dim CRY As New ClsCrypto
            ' The stored password is decrypted with the login as key, which matches how
            ' dadosUsuario encrypts it. Filling the box from code does not show the confirmation
            ' field, because txtSenhaUsuario_TextChanged checks focus.
            txtSenhaUsuario.Text = CRY.clsCrypto(objUsuario.senhausuario, False, objUsuario.usuario, True)
            ' The old picture is cleared first, so a user without an image file shows none.
            picFoto01.Image = Nothing
            txtFoto01.Text = objUsuario.arquivoimagem
            If objUsuario.arquivoimagem.Trim <> "" Then
                ' The blob column foto2 is read only when a file name is on record.
                Dim dados As New clsDados
                dados.retornaBlobDeArquivoMy("tbusuario", "codusuario", objUsuario.codusuario, "foto2", "", picFoto01)
            End If
            ' Loading resets the photo flag, so saving without touching the photo leaves the
            ' stored blob alone.
            vHouveAlteracaoFoto = False
            ' The permission grid is built while the numeric code is still in txtCodigo.
            atualizaGridAlcada()
            ParaAlterar(GroupBox2)
            ' The original snapshot is taken after every field is filled, so the edit log compares
            ' against the record as loaded.
            vdadosoriginais = dadosatuais(GroupBox1)
        Else
            LimparForm(GroupBox1)
            ' The placeholder is non-numeric, so cmdAlterar, cmdExcluir and the permission buttons
            ' refuse to act until the user is saved.
            txtCodigo.Text = "<AUT>"
            ParaGravar(GroupBox2)
            picFoto01.Image = Nothing
            Dgv2.Rows.Clear()
            ' A new user starts with today as the activation date.
            mskDataAtivacao.Text = Date.Today
        End If
        ' The confirmation field starts hidden in both branches and appears only once the password
        ' is typed by hand.
        Label13.Visible = False
        txtConfirmaSenha.Visible = False
    End Sub

    ''' <summary>
    ''' The code field is highlighted while it has focus, and LostFocus restores the default color.
    ''' </summary>
    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtCodigo_KeyUp(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.Left, Keys.Right, Keys.Up, Keys.Down, Keys.ShiftKey, Keys.Back, Keys.Space
                Exit Sub
        End Select
        ' Top-row digits, keypad digits and Backspace are kept. The character of any other key is
        ' removed everywhere in the text, ignoring case, so typing "a" into "12a" leaves "12".
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And e.KeyValue <> Keys.Back Then
            txtCodigo.Text = Replace(txtCodigo.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            ' The caret goes back to the end after the text is rewritten.
            txtCodigo.SelectionStart = Len(txtCodigo.Text)
        End If
    End Sub

    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        vNovoRegistro = True
        ' 99999 only serves as a numeric value that lets txtCodigo_LostFocus run. With
        ' vNovoRegistro set, it opens a blank form whether or not such a user exists.
        txtCodigo.Text = "99999"
        txtCodigo_LostFocus(sender, e)
        ' The flag is lowered right away so that later code lookups load real users.
        vNovoRegistro = False
        txtUsuario.Focus()
    End Sub

    ''' <summary>
    ''' Empty when the user can be saved, otherwise one line per problem.
    ''' </summary>
    Private Function critica() As String
        ' Each missing item adds its message followed by a carriage return; an empty result lets
        ' cmdIncluir and cmdAlterar go on.
        Dim sMsgFalta As New StringBuilder
        If txtUsuario.Text.Trim = "" Then
            sMsgFalta.Append("Informe o login do usuário")
            sMsgFalta.Append(vbCr)
        End If
        If txtNome.Text.Trim = "" Then
            sMsgFalta.Append("Informe o nome do usuário")
            sMsgFalta.Append(vbCr)
        End If
        If txtSenhaUsuario.Text.Trim = "" Then
            sMsgFalta.Append("Informe a senha de acesso")
            sMsgFalta.Append(vbCr)
        ElseIf txtConfirmaSenha.Visible And txtConfirmaSenha.Text <> txtSenhaUsuario.Text Then
            sMsgFalta.Append("A senha redigitada não confere com a senha de acesso")
            sMsgFalta.Append(vbCr)
        End If
        If cboPerfilSistema.SelectedIndex < 0 Then
            sMsgFalta.Append("Informe o perfil no sistema")
            sMsgFalta.Append(vbCr)
        End If
        Return sMsgFalta.ToString
    End Function

    ''' <summary>
    ''' Copies the screen into the user; the password is stored as ClsCrypto keyed by the login,
    ''' which is how frmLogin reads it back.
    ''' </summary>
    Private Sub dadosUsuario(ByVal objUsuario As clnUsuario)
        ' The login is assigned first because the password encryption below uses it as its key.
        objUsuario.usuario = txtUsuario.Text.Trim
        objUsuario.nome = txtNome.Text.Trim
        objUsuario.departamento = txtDepartamento.Text
        objUsuario.endereco = txtEndereco.Text
        objUsuario.telefone = txtTelefone.Text
        objUsuario.email = txtEmail.Text
        ' Only the first character of each combo text is stored, so an item beginning "2" saves
        ' "2".
        objUsuario.perfilsistema = Mid(cboPerfilSistema.Text, 1, 1)
        objUsuario.perfilempresa = Mid(cboPerfilEmpresa.Text, 1, 1)
        objUsuario.momentocomissaoprod = Mid(cboMomentoComissaoProd.Text, 1, 1)
        objUsuario.momentocomissaoserv = Mid(cboMomentoComissaoServ.Text, 1, 1)
        ' A non-numeric amount leaves the property at whatever the new object already holds.
        If IsNumeric(mskComissaoVendas.Text) Then objUsuario.comissaovendas = CDec(mskComissaoVendas.Text)
        If IsNumeric(mskComissaoServicos.Text) Then objUsuario.comissaoservicos = CDec(mskComissaoServicos.Text)
        If IsNumeric(mskComissaoOutros.Text) Then objUsuario.comissaooutros = CDec(mskComissaoOutros.Text)
        objUsuario.comissaoprodos = chkComissaoProdOS.Checked
        objUsuario.podedesconto = chkpodedesconto.Checked
        ' Val turns a blank label into 0.
        objUsuario.codfornecedor = Val(lblCodFornecedor.Text)
        objUsuario.idgrupousuario = Val(lblidgrupousuario.Text)
        ' Text that is not a date leaves the date property untouched.
        If IsDate(mskDataAtivacao.Text) Then objUsuario.dataativacao = mskDataAtivacao.Text
        If IsDate(mskDataBloqueio.Text) Then objUsuario.databloqueio = mskDataBloqueio.Text
        If IsDate(mskDataExpiraracaoSenha.Text) Then objUsuario.dataexpiracaosenha = mskDataExpiraracaoSenha.Text
        objUsuario.motivobloqueio = txtMotivoBloqueio.Text
        Dim CRY As New ClsCrypto
        ' The password is lower-cased before encryption, so "Abc" and "abc" store the same value
        ' and reloading shows the lower-case form.
        objUsuario.senhausuario = CRY.clsCrypto(txtSenhaUsuario.Text.ToLower, True, objUsuario.usuario, True)
        objUsuario.arquivoimagem = txtFoto01.Text.Trim
    End Sub

    Private Sub gravaFoto(ByVal pCodUsuario As Integer)
        ' Nothing is written unless the photo changed since load and a file path is present.
        If Not vHouveAlteracaoFoto Or txtFoto01.Text.Trim = "" Then Exit Sub
        Dim dados As New clsDados
        If Not dados.gravaBlobDeArquivoMy("tbusuario", "codusuario", "foto2", "", "", pCodUsuario, txtFoto01.Text) Then
            ' The limit is shown in kilobytes, so a vTamanhoMaximoImagens of 524288 reads as 512
            ' kb.
            MsgBox("A foto não foi gravada" & Chr(13) &
                   "Tamanho máximo imagem: " & vTamanhoMaximoImagens / 1024 & " kb", MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' The steps run in order: permission, validation, copy to the object, save, photo, then log.
    ''' </summary>
    Private Sub cmdIncluir_Click(sender As Object, e As EventArgs) Handles cmdIncluir.Click
        If Not PodeIncluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim sMsgFalta As String = critica()
        If sMsgFalta <> "" Then
            MsgBox(sMsgFalta, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim objUsuario As New clnUsuario
        dadosUsuario(objUsuario)
        Dim Codigo As Integer
        Try
            objUsuario.Gravar()
            ' The new code is one less than BuscarCod returns. A return of 42 makes this user 41,
            ' and the photo, the log and the reload below all use that value.
            Codigo = objUsuario.BuscarCod - 1
            ' The photo needs the saved code, so it is written only after Gravar.
            gravaFoto(Codigo)
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "", Codigo, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message, vbOKOnly)
            ' An error stops here, skipping the success message and the reload.
            Exit Sub
        End Try
        MsgBox("Usuário Cadastrado com sucesso", MsgBoxStyle.Information, "Sucesso")
        txtCodigo.Text = Codigo
        ' Reloading the new code through txtCodigo_LostFocus switches the form to edit mode and
        ' creates the user's permission rows.
        txtCodigo_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' Editing needs alterar permission and a saved code, and the record and photo are saved before
    ''' the log entry.
    ''' </summary>
    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click
        If Not PodeAlterar(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' A non-numeric code, including "<AUT>", means no saved user is on screen.
        If Not IsNumeric(txtCodigo.Text) Then
            MsgBox("Informe o código do usuário", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If
        Dim sMsgFalta As String = critica()
        If sMsgFalta <> "" Then
            MsgBox(sMsgFalta, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim objUsuario As New clnUsuario
        objUsuario.codusuario = CInt(txtCodigo.Text)
        dadosUsuario(objUsuario)
        Try
            objUsuario.Editar()
            gravaFoto(objUsuario.codusuario)
            ' The current snapshot is taken after the save, so the log pairs it with the snapshot
            ' taken at load.
            vdadosatuais = dadosatuais(GroupBox1)
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "", txtCodigo.Text, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message, vbOKOnly)
            Exit Sub
        End Try
        MsgBox("Cadastro Alterado com Sucesso", MsgBoxStyle.Information, "Aviso")
        ' Cancel clears the form and unlocks the code for the next lookup.
        cmdCancelar_Click(sender, e)
    End Sub

    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If Not PodeExcluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        If Not IsNumeric(txtCodigo.Text) Then
            MsgBox("Informe o código do usuário", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If
        Dim objUsuario As New clnUsuario
        objUsuario.codusuario = CInt(txtCodigo.Text)
        If MsgBox("Deseja excluir: " & Chr(13) & txtCodigo.Text & " " & txtNome.Text.Trim & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") = MsgBoxResult.Yes Then
            Try
                ' The user row is deleted first, then every permission row for that code. An error
                ' in the first step skips the second and the log.
                objUsuario.Excluir()
                Dim alcada As New clnAlcada
                alcada.codusuario = objUsuario.codusuario
                alcada.excluir()
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "", txtCodigo.Text, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
                MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information, "Aviso")
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar excluir o registro", MsgBoxStyle.Critical, Me.Text)
            End Try
        Else
            MsgBox("Operação Cancelada", MsgBoxStyle.Information, "Aviso")
        End If
        ' The form is cleared in every outcome: deleted, declined or failed.
        cmdCancelar_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' This resets the screen to its lookup state, clearing the photo, the permission grid and
        ' the confirmation field.
        LimparForm(GroupBox1)
        Liberar(GroupBox2)
        cmdCancelar.Enabled = True
        picFoto01.Image = Nothing
        Dgv2.Rows.Clear()
        Label13.Visible = False
        txtConfirmaSenha.Visible = False
        ' The code field, locked by txtCodigo_LostFocus, is enabled again here.
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click
        ' The form is cleared before the modal search opens; the search gets this form as owner
        ' and its table tag.
        cmdCancelar_Click(sender, e)
        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa Usuários"
        FrmConsulta.Tag = Me.Tag
        FrmConsulta.ShowDialog()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lists the user's permission on every registered form; forms the user has no row for yet get
    ''' one with nothing allowed, so each can be ticked.
    ''' </summary>
    Private Sub atualizaGridAlcada()
        Dim dados As New clsDados
        ' This inserts a row for each form in tbformularios that has none for this user. The
        ' not-exists test makes a repeat call insert nothing, and @p0 is the user code in both
        ' places.
        dados.ExecutarComando("insert into cat.tbalcada (codusuario, idformulario, nomeform) select @p0, f.idformulario, f.nomeform from cat.tbformularios f " &
                              "where not exists (select 1 from cat.tbalcada a where a.codusuario = @p0 and a.idformulario = f.idformulario)", CInt(txtCodigo.Text))
        Dim alcada As New clnAlcada
        ' Only the rows with this user's code are fetched.
        Dim ds As DataSet = alcada.PesquisarGridAlcada("tbalcada.codusuario", "=", CInt(txtCodigo.Text), "System.Integer")
        Dgv2.Rows.Clear()
        For Each vRow As DataRow In ds.Tables(0).Rows
            ' Each flag column becomes a tick when Val of its text is nonzero, so "1" ticks while
            ' "0", blank or null leaves it clear. The values must follow the order of Dgv2's
            ' columns.
            Dgv2.Rows.Add(vRow("idalcada"), vRow("codusuario"), vRow("idformulario"), vRow("descricaoform").ToString,
                          Val(vRow("acessar").ToString) <> 0, Val(vRow("incluir").ToString) <> 0, Val(vRow("alterar").ToString) <> 0,
                          Val(vRow("excluir").ToString) <> 0, Val(vRow("imprimir").ToString) <> 0, Val(vRow("outro").ToString) <> 0,
                          vRow("descricaooutro").ToString)
        Next
    End Sub

    ''' <summary>
    ''' Saves the ticks of the permission grid, one row per form.
    ''' </summary>
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        ' Without a saved code there are no permission rows to save.
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        ' EndEdit commits a checkbox that is still being edited; otherwise its last click would be
        ' read as the old value.
        Dgv2.EndEdit()
        Dim alcada As New clnAlcada
        For Each vRow As DataGridViewRow In Dgv2.Rows
            ' Ticks are stored as 1 and empty boxes as 0.
            alcada.acessar = IIf(CBool(vRow.Cells("acessar").Value), 1, 0)
            alcada.incluir = IIf(CBool(vRow.Cells("incluir").Value), 1, 0)
            alcada.alterar = IIf(CBool(vRow.Cells("alterar").Value), 1, 0)
            alcada.excluirreg = IIf(CBool(vRow.Cells("excluir").Value), 1, 0)
            alcada.imprimir = IIf(CBool(vRow.Cells("imprimir").Value), 1, 0)
            alcada.outro = IIf(CBool(vRow.Cells("outro").Value), 1, 0)
            ' The same clnAlcada is reused, every flag is reassigned on each pass, and the row is
            ' updated by its idalcada.
            alcada.EditarGrid(vRow.Cells("idalcada").Value.ToString)
        Next
        ' One log entry covers the whole grid, under the table tbalcada.
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "Permissões", txtCodigo.Text, vdadosoriginais, vdadosatuais, "tbalcada")
        MsgBox("Permissões gravadas", MsgBoxStyle.Information, Me.Text)
    End Sub

    ''' <summary>
    ''' Gives the user the permissions of the group chosen in cboidgrupousuario.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        ' The group id is looked up from the combo text into lblidgrupousuario, and a name that is
        ' not found stops here.
        If Not BuscaCodigoLabel(lblidgrupousuario, "tbgrupousuarios", "descricao", cboidgrupousuario.Text, "idgrupousuario") Then
            MsgBox("Informe o grupo de usuários", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim dados As New clsDados
        ' This copies the six flags from the group's rows onto the user's rows for the same form.
        ' Forms without a group row keep their current flags.
        dados.ExecutarComando("update cat.tbalcada a join cat.tbalcadasgrupo g on g.idformulario = a.idformulario " &
                              "set a.acessar = g.acessar, a.incluir = g.incluir, a.alterar = g.alterar, a.excluir = g.excluir, a.imprimir = g.imprimir, a.outro = g.outro " &
                              "where a.codusuario = @p0 and g.idgrupousuario = @p1", CInt(txtCodigo.Text), CInt(lblidgrupousuario.Text))
        ' The grid is reloaded to show the copied flags, which are already saved, unlike ticks
        ' made by hand.
        atualizaGridAlcada()
    End Sub

    Private Sub btnCapturar_Click(sender As Object, e As EventArgs) Handles btnCapturar.Click
        frmCapturaImagem.Owner = Me
        frmCapturaImagem.ShowDialog()
        ' The flag is raised only when a path is in txtFoto01 after the capture dialog closes.
        If txtFoto01.Text.Trim <> "" Then vHouveAlteracaoFoto = True
    End Sub

    Private Sub cmdAdicionaFoto01_Click(sender As Object, e As EventArgs) Handles cmdAdicionaFoto01.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = "Imagens|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
        ' Cancelling the dialog leaves the path, the picture and the flag unchanged.
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        txtFoto01.Text = dlg.FileName
        picFoto01.Image = Image.FromFile(dlg.FileName)
        vHouveAlteracaoFoto = True
    End Sub

    Private Sub cmdRemoveFoto01_Click(sender As Object, e As EventArgs) Handles cmdRemoveFoto01.Click
        txtFoto01.Text = ""
        picFoto01.Image = Nothing
        vHouveAlteracaoFoto = True
    End Sub

    Private Sub cboCodFornecedor_LostFocus(sender As Object, e As EventArgs) Handles cboCodFornecedor.LostFocus
        ' Leaving the combo reruns the lookup, so a typed name resolves just as a picked one does.
        cboCodFornecedor_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub cboCodFornecedor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodFornecedor.SelectedIndexChanged
        If Trim(cboCodFornecedor.Text) = "" Then
            lblCodFornecedor.Text = ""
            Exit Sub
        End If
        ' The label gets the supplier code when the name is found and is cleared otherwise;
        ' dadosUsuario saves a cleared label as 0.
        If Not BuscaCodigoLabel(lblCodFornecedor, "tbfornecedores", "nomerazao", cboCodFornecedor.Text, "codfornecedor") Then
            lblCodFornecedor.Text = ""
        End If
    End Sub

    Private Sub cboMomentoComissaoServ_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMomentoComissaoServ.SelectedIndexChanged
    End Sub

    Private Sub cboMomentoComissaoServ_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboMomentoComissaoServ.SelectedValueChanged
    End Sub

    Private Sub cboPerfilEmpresa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPerfilEmpresa.SelectedIndexChanged
    End Sub

    Private Sub cboPerfilEmpresa_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboPerfilEmpresa.SelectedValueChanged
    End Sub

    Private Sub cboPerfilSistema_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPerfilSistema.SelectedIndexChanged
    End Sub

    Private Sub cboPerfilSistema_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboPerfilSistema.SelectedValueChanged
    End Sub

    Private Sub mskComissaoVendas_GotFocus(sender As Object, e As EventArgs) Handles mskComissaoVendas.GotFocus
        mskComissaoVendas.SelectAll()
    End Sub

    Private Sub mskComissaoVendas_KeyUp(sender As Object, e As KeyEventArgs) Handles mskComissaoVendas.KeyUp
        ' Tab is ignored, so entering the field by keyboard does not reformat it.
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskComissaoVendas.Text = FormataNum(mskComissaoVendas, 6, e, 2).ToString
        ' The caret is moved to the end after the text is rebuilt.
        mskComissaoVendas.SelectionStart = Len(mskComissaoVendas.Text)
    End Sub

    Private Sub mskComissaoServicos_GotFocus(sender As Object, e As EventArgs) Handles mskComissaoServicos.GotFocus
        mskComissaoServicos.SelectAll()
    End Sub

    Private Sub mskComissaoServicos_KeyUp(sender As Object, e As KeyEventArgs) Handles mskComissaoServicos.KeyUp
        ' This uses the same formatting and Tab rule as mskComissaoVendas_KeyUp.
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskComissaoServicos.Text = FormataNum(mskComissaoServicos, 6, e, 2).ToString
        mskComissaoServicos.SelectionStart = Len(mskComissaoServicos.Text)
    End Sub

    Private Sub mskComissaoServicos_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskComissaoServicos.MaskInputRejected
    End Sub

    Private Sub mskComissaoOutros_GotFocus(sender As Object, e As EventArgs) Handles mskComissaoOutros.GotFocus
        mskComissaoOutros.SelectAll()
    End Sub

    Private Sub mskComissaoOutros_KeyUp(sender As Object, e As KeyEventArgs) Handles mskComissaoOutros.KeyUp
        ' This uses the same formatting and Tab rule as mskComissaoVendas_KeyUp.
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskComissaoOutros.Text = FormataNum(mskComissaoOutros, 6, e, 2).ToString
        mskComissaoOutros.SelectionStart = Len(mskComissaoOutros.Text)
    End Sub

    Private Sub mskComissaoOutros_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskComissaoOutros.MaskInputRejected
    End Sub

    Private Sub mskDataAtivacao_GotFocus(sender As Object, e As EventArgs) Handles mskDataAtivacao.GotFocus
        mskDataAtivacao.SelectAll()
    End Sub

    Private Sub mskDataAtivacao_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskDataAtivacao.MaskInputRejected
    End Sub

    Private Sub mskDataBloqueio_GotFocus(sender As Object, e As EventArgs) Handles mskDataBloqueio.GotFocus
        mskDataBloqueio.SelectAll()
    End Sub

    Private Sub mskDataBloqueio_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskDataBloqueio.MaskInputRejected
    End Sub

    ''' <summary>
    ''' A password typed by the user asks to be typed again in txtConfirmaSenha.
    ''' </summary>
    Private Sub txtSenhaUsuario_TextChanged(sender As Object, e As EventArgs) Handles txtSenhaUsuario.TextChanged
        ' Only a change made while the box has focus counts, so the decryption in
        ' txtCodigo_LostFocus does not reveal the confirmation field.
        If txtSenhaUsuario.Focused Then
            Label13.Visible = True
            txtConfirmaSenha.Visible = True
        End If
    End Sub

    Private Sub txtSenhaUsuario_LostFocus(sender As Object, e As EventArgs) Handles txtSenhaUsuario.LostFocus
    End Sub

    ''' <summary>
    ''' A login can belong to one user only.
    ''' </summary>
    Private Sub txtUsuario_LostFocus(sender As Object, e As EventArgs) Handles txtUsuario.LostFocus
        ' A blank login skips the check; critica reports it when saving.
        If txtUsuario.Text.Trim = "" Then Exit Sub
        Dim objUsuario As New clnUsuario
        objUsuario.Buscar("usuario", txtUsuario.Text.Trim)
        ' A match conflicts only when it belongs to another code. Editing user 7, whose login is
        ' "ana", passes, while the same login on an "<AUT>" record is refused and cleared.
        If objUsuario.NumRegistros > 0 And objUsuario.codusuario.ToString <> txtCodigo.Text Then
            MsgBox("Este login já pertence ao usuário " & objUsuario.codusuario & " - " & objUsuario.nome, MsgBoxStyle.Information, Me.Text)
            txtUsuario.Text = ""
        End If
    End Sub

    Private Sub txtUsuario_TextChanged(sender As Object, e As EventArgs) Handles txtUsuario.TextChanged
    End Sub
End Class
