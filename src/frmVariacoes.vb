' Maintains a variation record (a code and a description) and the list of detail items that belong
' to it. Leaving the code field with a numeric value looks the record up. A found record puts the
' form in edit mode, enables the item panel and keeps a snapshot of the fields for the change log.
' An unknown code clears the form and shows "<AUT>" for insertion. Include, alter and delete check
' permissions, validate through critica, persist through clnVariacoes and write a log entry.
' Picking a grid row sets the item id label, whose TextChanged handler loads that item for saving
' or removal.
Imports System.Text

Public Class frmVariacoes
    ''' <summary>
    ''' Set on a left-button press and cleared on its release. While it is True, MouseMove drags the
    ''' form.
    ''' </summary>
    Dim isMouseDown As Boolean = False

    ''' <summary>
    ''' Holds the negated click point in client coordinates. Adding it to the screen cursor position
    ''' keeps the grabbed spot under the cursor. A click at (30,10) stores (-30,-10), and a cursor
    ''' at (500,300) then places the form at (470,290).
    ''' </summary>
    Dim mouseOffset As Point

    ''' <summary>
    ''' Snapshot of GroupBox1 taken when an existing record loads. gravaLog receives it as the
    ''' "before" values, and it is still unset for the access entry written on Load.
    ''' </summary>
    Dim vdadosoriginais As Array

    ''' <summary>
    ''' Refreshed only after a successful Editar. Every other gravaLog call passes whatever value it
    ''' last held.
    ''' </summary>
    Dim vdadosatuais As Array

    Dim DataInclusao As Date

    ''' <summary>
    ''' True only while cmdAdd_Click runs txtCodigo_LostFocus. It forces the not-found branch even
    ''' when a record coded 99999 exists.
    ''' </summary>
    Private vNovoRegistro As Boolean = False

    Private Sub frmVariacoes_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter (char 13) is swallowed and turned into a TAB, so Enter moves between fields.
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        Else
            ' Any other key typed outside the code field while the code is blank starts a new
            ' record first. The key itself is not marked handled.
            If Not Me.ActiveControl.Name = "txtCodigo" Then
                If txtCodigo.Text.Trim = "" Then
                    cmdAdd_Click(sender, e)
                    Exit Sub
                End If
            End If
        End If

        ' Char 39 is the single quote. It is discarded and the caret jumps to the end. This is
        ' reached only when the branch above did not exit.
        If e.KeyChar = Convert.ToChar(39) Then
            e.Handled = True
            SendKeys.Send("{END}")
        End If
    End Sub

    Private Sub frmVariacoes_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SuppressKeyPress also suppresses the KeyPress event for this key, so a single Enter
            ' does not send a second TAB through the handler above.
            e.SuppressKeyPress = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub frmVariacoes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The table name kept in Tag is lowercased for every log call and handed to FrmConsulta.
        ' The log button appears only when vAdmin is "3".
        Me.Tag = "TBVARIACOES"
        btnLog.Visible = (vAdmin = "3")

        ConfigForm(Me)

        ' Logs the access with code 0 while both snapshots are still unset.
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.acessar, "", 0, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
    End Sub

    Private Sub txtCodigo_KeyUp(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape 'Sair
                Me.Close()
            ' Backspace, Space, Shift and mouse buttons leave the text untouched.
            Case Keys.LButton, Keys.RButton, Keys.MButton, Keys.Back, Keys.ShiftKey, Keys.Space
                Exit Sub
        End Select

        ' Keys outside 48-57 (main-row digits), other than Backspace (8), have their character
        ' removed from the whole text, ignoring case. Typing "A" (65) removes every "A" and "a".
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And e.KeyValue <> Keys.Back Then   'Não deixa digitar nada invalido em campos só numericos
            ' Because the test uses key codes, numeric-keypad digits (96 to 105) fall outside the
            ' range. Their Chr values are "`" and "a" to "i", so typing keypad 1 removes any "a"
            ' and keeps the "1" just typed.
            txtCodigo.Text = Replace(txtCodigo.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            txtCodigo.SelectionStart = Len(txtCodigo.Text)
        End If
    End Sub

    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        Dim vConta As clnVariacoes

        txtCodigo.BackColor = vCorPadraoCampo

        ' A blank or non-numeric code leaves the field enabled and does nothing else.
        If txtCodigo.Text.Trim = Nothing Or Not IsNumeric(txtCodigo.Text) Then
            Exit Sub
        End If

        ' The code field is locked once a numeric code is accepted. Only Cancel, the post-delete
        ' reset and the Pesquisar reset enable it again.
        txtCodigo.Enabled = False
        ' Removes separators that IsNumeric tolerates, so "1.234" becomes "1234" before the
        ' lookup.
        txtCodigo.Text = Replace(Replace(Replace(txtCodigo.Text, ",", ""), ".", ""), "-", "")

        'Verifica se conta existe no banco de dados
        vConta = New clnVariacoes
        vConta.idvariacao = txtCodigo.Text
        vConta.Buscar("idvariacao", txtCodigo.Text)

        ' An existing record enters edit mode. Its snapshot becomes the "before" data that
        ' cmdAlterar later logs.
        If vConta.NumRegistros > 0 And Not vNovoRegistro Then 'Existe
            txtdescricao.Text = vConta.descricao

            txtdescricao.Text = txtdescricao.Text.Trim

            'Bloqueando botões
            GroupBox3.Enabled = True

            ParaAlterar(GroupBox2)

            'Tudo ok gravando os dados originais para gerar o log depois
            vdadosoriginais = dadosatuais(GroupBox1)

            cmdAdd.Focus()
        Else    'Não existe
            ' Not found, or forced by cmdAdd: the item panel is disabled because items need a
            ' saved variation. "<AUT>" is the marker cmdIncluir tests before asking for a
            ' generated code.
            GroupBox3.Enabled = False

            LimparForm(GroupBox1)
            txtCodigo.Text = "<AUT>"

            ParaGravar(GroupBox2)

        End If

        ' Runs in both branches. With "<AUT>" the code is not numeric, so the grid is loaded from
        ' the empty placeholder query.
        carregaGridtbvariacoesitens()

    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        ' The code has to be numeric to pass the check in txtCodigo_LostFocus. The flag sends that
        ' handler to its not-found branch, which clears the form and switches to insert mode with
        ' "<AUT>".
        vNovoRegistro = True
        txtCodigo.Text = "99999"
        GroupBox3.Enabled = False
        txtCodigo_LostFocus(sender, e)
        ' The flag is reset right after the synchronous call, so later lookups use the database
        ' result again.
        vNovoRegistro = False
    End Sub

    Private Sub cmdIncluir_Click(sender As Object, e As EventArgs) Handles cmdIncluir.Click
        If Not PodeIncluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub

        End If

        ' A blank code is replaced by "99999", which lets a later LostFocus take the new-record
        ' path.
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Necessário informar o Código", MsgBoxStyle.Critical, "Erro")
            Me.txtCodigo.Text = "99999"
            If txtCodigo.Enabled = True Then
                txtCodigo.Focus()
            End If
            Exit Sub

        End If

        ' Separators are stripped here as well, because the code may not have passed through
        ' LostFocus.
        txtCodigo.Text = Replace(Replace(Replace(txtCodigo.Text.Trim, ",", ""), ".", ""), "-", "")

        Dim vCodRetorno As Integer

        Dim vCritica As String = critica()
        If Not vCritica = "" Then
            MsgBox(vCritica, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        Dim vConta As New clnVariacoes
        vConta.descricao = txtdescricao.Text

        ' A key is generated only for "<AUT>" with vGerarCodigo on. Otherwise idvariacao keeps its
        ' default on the new object.
        If txtCodigo.Text = "<AUT>" And vGerarCodigo Then
            Dim vVariacao As New clnVariacoes
            vConta.idvariacao = vVariacao.BuscarCod()
        End If

        Try
            vCodRetorno = vConta.Gravar()

            ' A return of 0 is turned into 1 before it is logged and shown.
            If vCodRetorno = 0 Then vCodRetorno = 1

            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "", vCodRetorno, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)

        Catch ex As Exception
            MsgBox("Ocorreu o erro: " + ex.Message + "Ao tentar gravar o registro", MsgBoxStyle.Critical, Me.Text)
            Exit Sub

        End Try

        MsgBox("Registro cadastrado com sucesso", MsgBoxStyle.Information, "Sucesso")
        ' Reloading through LostFocus with the returned code puts the saved record in edit mode
        ' and takes its snapshot. A return of 15 shows record 15, ready for alteration.
        txtCodigo.Text = vCodRetorno
        txtCodigo_LostFocus(sender, e)

    End Sub

    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click
        If Not PodeAlterar(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim vMsg As New StringBuilder
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Informe o Código a pesquisar", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If

        Dim vCritica As String = critica()
        If Not vCritica = "" Then
            MsgBox(vCritica, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        Dim vConta As New clnVariacoes
        ' CInt is applied to the code, which holds a numeric value once a record has loaded in
        ' edit mode.
        vConta.idvariacao = CInt(txtCodigo.Text)

        vConta.descricao = txtdescricao.Text

        Try
            vConta.Editar()

            ' The "after" snapshot is taken only once Editar succeeds, and is paired with the
            ' snapshot from load.
            vdadosatuais = dadosatuais(GroupBox1)

            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)

        Catch ex As Exception
            MsgBox("Ocorreu o erro: " + ex.Message + "Ao tentar alterar o registro", MsgBoxStyle.Critical, Me.Text)
            Exit Sub

        End Try

        MsgBox("Registro Alterado com Sucesso", MsgBoxStyle.Information, "Aviso")
    End Sub

    ''' <summary>
    ''' Returns "" when the form is valid. Each failing rule adds one line, and callers reject on
    ''' any non-empty result. A blank description yields "descricao é obrigatorio" followed by a
    ''' newline.
    ''' </summary>
    Private Function critica() As String
        Dim vMsg As New StringBuilder
        vMsg.Append("")

        If txtdescricao.Text.Trim = "" Then
            vMsg.Append("descricao é obrigatorio").Append(Environment.NewLine)
        End If

        Return vMsg.ToString
    End Function

    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If Not PodeExcluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Informe o Código", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If

        ' The grid holds this variation's items as loaded by carregaGridtbvariacoesitens. Deletion
        ' waits until that list is empty.
        If dgvtbvariacoesitens.Rows.Count > 0 Then
            MsgBox("Essa variação possui vários itens de detalhamento. Remova-os primeiro antes de tentar excluir", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        Dim vConta As New clnVariacoes
        vConta.idvariacao = CInt(txtCodigo.Text)

        Dim vResp As Integer = MsgBox("Confirma ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção")
        If vResp = MsgBoxResult.Yes Then
            Try
                vConta.Excluir()
                ' The log uses the snapshots left from the last load or alteration.
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
                MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information, "Aviso")
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " + ex.Message + "Ao tentar excluir o registro", MsgBoxStyle.Critical, Me.Text)
            End Try
        Else
            MsgBox("Operação Cancelada", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        ' Both success and a caught error reach the reset below. Only a No answer returns early
        ' and leaves the form as it is.
        LimparForm(GroupBox1)
        Liberar(GroupBox2)

        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        LimparForm(GroupBox1)
        Liberar(GroupBox2)
        ' With the code now empty, the reload shows an empty grid and clears the item fields.
        carregaGridtbvariacoesitens()
        cmdCancelar.Enabled = True

        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click
        ' Resets the form before the search dialog opens. Owner and Tag are set so the dialog can
        ' read them while it is shown modally.
        cmdCancelar_Click(sender, e)

        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa"

        FrmConsulta.Tag = Me.Tag

        FrmConsulta.ShowDialog()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub btnlog_Click(sender As Object, e As EventArgs) Handles btnLog.Click
        ' The log viewer opens only when the code is numeric, meaning a record is loaded. It
        ' receives the form name in Tag.
        If IsNumeric(txtCodigo.Text) Then
            frmConsultaLog.Owner = Me
            frmConsultaLog.Tag = Me.Name
            frmConsultaLog.ShowDialog()
        End If
    End Sub

#Region "Cores dos campos especiais, colocados nos gotfocus e lostfocus dos campos chaves"

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtdescricao_GotFocus(sender As Object, e As EventArgs) Handles txtdescricao.GotFocus
        txtdescricao.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtdescricao_LostFocus(sender As Object, e As EventArgs) Handles txtdescricao.LostFocus
        txtdescricao.BackColor = vCorPadraoCampo
    End Sub

#End Region

    Private Sub frmVariacoes_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = MouseButtons.Left Then
            mouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If
    End Sub

    Private Sub frmVariacoes_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        If isMouseDown Then
            ' MousePosition is in screen coordinates. Adding the negated click point gives the new
            ' top-left corner.
            Dim mousePos = MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            Location = mousePos

        End If
    End Sub

    Private Sub frmVariacoes_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
        If e.Button = MouseButtons.Left Then
            isMouseDown = False
        End If

    End Sub

    Private Sub frmVariacoes_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        If vFlatForm Then
            Dim font_name As String = "Arial"
            Dim fonte As Font = New Font(font_name, 10, FontStyle.Bold)
            Dim the_text As String = Me.Text.ToUpper
            ' Moves the origin 5 px from the left and 15 px above the bottom, then rotates by -90
            ' degrees. The upper-case title reads bottom-to-top along the left edge. The font is
            ' created and disposed on every paint.
            e.Graphics.TranslateTransform(5, Me.ClientSize.Height - 15)
            e.Graphics.RotateTransform(-90)
            e.Graphics.DrawString(the_text, fonte, Brushes.White, 0, 0, StringFormat.GenericTypographic)
            fonte.Dispose()
        End If
    End Sub

    Private Sub btnAddtbvariacoesitens_Click(sender As Object, e As EventArgs) Handles btnAddtbvariacoesitens.Click
        ' Clears the item fields so the next save inserts, because an empty item id is not
        ' numeric.
        limpatbvariacoesitens()
        lblidvariacao.Focus()
    End Sub

    Private Sub limpatbvariacoesitens()
        ' Clearing the item id fires its TextChanged handler, which exits at once on an empty
        ' value.
        lblidvariacaoitem.Text = ""
        lblidvariacao.Text = ""
        lblidvariacao.Text = ""
        txtdescricaoitem.Text = ""
    End Sub

    Private Sub lblidvariacao_LostFocus(sender As Object, e As EventArgs) Handles lblidvariacao.LostFocus
        lblidvariacao.BackColor = vCorPadraoCampo

        ' An empty code exits quietly so the user can leave the field blank.
        If lblidvariacao.Text.Trim = "" Then
            lblidvariacao.Text = ""
            Exit Sub
        End If

        'Buscando a descrição do item e já verificando se é um código valido
        If Not BuscaDescricao(lblidvariacao, "tbvariacoes", "Descricao", lblidvariacao.Text, "idvariacao") Then
            MsgBox("Item não cadastrado", MsgBoxStyle.Information, Me.Text)

            lblidvariacao.Text = ""
            lblidvariacao.Text = ""
            lblidvariacao.Focus()
            Exit Sub
        End If

        Dim vtbvariacoesitens As New clnVariacoesitens
        ' Exactly one match copies its item id into the label, and that label's TextChanged
        ' handler then loads the item.
        vtbvariacoesitens.Buscar2("idvariacao", lblidvariacao.Text, txtCodigo.Text)
        If vtbvariacoesitens.NumRegistros = 1 Then 'existe
            lblidvariacaoitem.Text = vtbvariacoesitens.idvariacaoitem
        End If
        vtbvariacoesitens = Nothing
    End Sub

    Private Sub txtdescricaoitem_GotFocus(sender As Object, e As EventArgs) Handles txtdescricaoitem.GotFocus
        txtdescricaoitem.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtdescricaoitem_LostFocus(sender As Object, e As EventArgs) Handles txtdescricaoitem.LostFocus
        txtdescricaoitem.BackColor = vCorPadraoCampo
    End Sub

    Private Sub Dgvtbvariacoesitens_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvtbvariacoesitens.CellClick
        ' Routes a click anywhere in a cell through the same handler as a content click.
        Dgvtbvariacoesitens_CellContentClick(sender, e)
    End Sub


    Private Sub Dgvtbvariacoesitens_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvtbvariacoesitens.CellContentClick
        ' Header clicks report row -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        mostraItemtbvariacoesitens(e.RowIndex)
    End Sub

    Private Sub mostraItemtbvariacoesitens(ByVal pLinha As Integer)
        ' Column 0 holds idvariacaoitem as filled by mostragridtbvariacoesitens. Setting it fires
        ' the label's TextChanged handler, which loads the item.
        Me.lblidvariacaoitem.Text = dgvtbvariacoesitens.Rows(pLinha).Cells(0).Value.ToString
    End Sub

    Private Sub Dgvtbvariacoesitens_CurrentCellChanged(sender As Object, e As EventArgs) Handles dgvtbvariacoesitens.CurrentCellChanged
        ' CurrentRow is Nothing while the grid is empty or being cleared. The exception this
        ' raises is ignored.
        Try
            mostraItemtbvariacoesitens(dgvtbvariacoesitens.CurrentRow.Index)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub carregaGridtbvariacoesitens()
        Dim vtbvariacoesitens As DataSet = New DataSet
        Dim vDados As New clsDados
        Dim sql As New StringBuilder
        Dim vClnVariacoesitens As New clnVariacoesitens

        If IsNumeric(txtCodigo.Text) Then
            ' A numeric code lists that variation's items. Anything else, such as "<AUT>" or "",
            ' takes the placeholder branch.
            vtbvariacoesitens = vClnVariacoesitens.Pesquisar("idvariacao", " = ", txtCodigo.Text, "System.Integer")
        Else
            'Retorno registro vazio
            vtbvariacoesitens = vClnVariacoesitens.Pesquisar("idvariacao", " = ", "99999990", "System.Integer")
        End If

        ' The rows are cleared before filling so that a reload does not duplicate them. The item
        ' fields are reset afterwards.
        dgvtbvariacoesitens.Rows.Clear()
        mostragridtbvariacoesitens(vtbvariacoesitens)
        limpatbvariacoesitens()

    End Sub

    Private Sub mostragridtbvariacoesitens(ByVal pds As DataSet)
        Dim i As Integer
        For i = 0 To pds.Tables(0).Rows.Count - 1
            ' The third column is read by position 2 rather than by name. The first two are read
            ' by name.
            dgvtbvariacoesitens.Rows.Add(pds.Tables(0).Rows(i).Item("idvariacaoitem"), pds.Tables(0).Rows(i)("idvariacao").ToString, pds.Tables(0).Rows(i)(2).ToString)
        Next
    End Sub

    Private Sub lblidvariacaoitem_TextChanged(sender As Object, e As EventArgs) Handles lblidvariacaoitem.TextChanged
        ' Empty or non-numeric ids are ignored, so clearing the label does not trigger a lookup.
        If lblidvariacaoitem.Text.Trim = Nothing Or Not IsNumeric(lblidvariacaoitem.Text) Then
            Exit Sub
        End If

        'Verifica se cod existe no banco de dados
        Dim vVariacaoitem As New clnVariacoesitens
        vVariacaoitem.idvariacaoitem = lblidvariacaoitem.Text
        vVariacaoitem.Buscar("idvariacaoitem", lblidvariacaoitem.Text)
        If vVariacaoitem.NumRegistros > 0 Then 'Existe
            txtdescricaoitem.Text = vVariacaoitem.descricao
            txtdescricaoitem.Text = txtdescricaoitem.Text.Trim
            ' When BuscaDescricao succeeds, the item's own variation id is shown. Otherwise "XXX"
            ' is shown, which the save below does not treat as numeric.
            If BuscaDescricao(lblidvariacao, "tbvariacoes", "idvariacao", vVariacaoitem.idvariacao, "Descricao") Then
                lblidvariacao.Text = vVariacaoitem.idvariacao
            Else
                lblidvariacao.Text = "XXX"
            End If
        Else    'Não existe
            ' An unknown id clears the item fields, which fires this handler again with an empty
            ' value that exits at once.
            limpatbvariacoesitens()
        End If

    End Sub

    Private Sub btnRemovetbvariacoesitens_Click(sender As Object, e As EventArgs) Handles btnRemovetbvariacoesitens.Click
        Dim vclnVariacoesitens As New clnVariacoesitens


        ' Both an empty id and "0" mean no item is selected.
        If lblidvariacaoitem.Text = Nothing Then
            MsgBox("Selecione um registro para excluir", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If

        If lblidvariacaoitem.Text = "0" Then
            MsgBox("Selecione um registro para excluir", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If

        Dim vProdutosvariacoes As New clnProdutosvariacoes

        ' The item cannot be removed while clnProdutosvariacoes finds it in either the line column
        ' or the column column. Both are checked with the same object.
        vProdutosvariacoes.Buscar("idvariacaoitemlinha", lblidvariacaoitem.Text)
        If vProdutosvariacoes.NumRegistros > 0 Then
            MsgBox("Essa variação está em uso e não pode ser removida", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        vProdutosvariacoes.Buscar("idvariacaoitemcoluna", lblidvariacaoitem.Text)
        If vProdutosvariacoes.NumRegistros > 0 Then
            MsgBox("Essa variação está em uso e não pode ser removida", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        vclnVariacoesitens.idvariacaoitem = lblidvariacaoitem.Text
        Dim vResp As Integer = MsgBox("Confirma ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção")

        If vResp = MsgBoxResult.Yes Then
            ' Excluir runs outside a Try, and the grid is reloaded afterwards so the removed row
            ' disappears.
            vclnVariacoesitens.Excluir()
        Else
            MsgBox("Operação Cancelada", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information, "Aviso")

        limpatbvariacoesitens()
        carregaGridtbvariacoesitens()

    End Sub

    Private Sub btnSavetbvariacoesitens_Click(sender As Object, e As EventArgs) Handles btnSavetbvariacoesitens.Click

        Dim vMsg As New StringBuilder
        vMsg.Append("")

        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Necessário informar o Código", MsgBoxStyle.Critical, "Erro")
            txtCodigo.Text = ""
            If txtCodigo.Enabled = True Then
                txtCodigo.Focus()
            End If
            Exit Sub
        End If

        ' Separators are stripped so that "1.2" becomes "12" before the IsNumeric test below.
        lblidvariacao.Text = Replace(Replace(Replace(lblidvariacao.Text.Trim, ",", ""), ".", ""), "-", "")

        If txtCodigo.Text.Trim = "" Then
            vMsg.Append(" Variação é obrigatório")
            vMsg.Append(vbCr)
        End If

        If txtdescricaoitem.Text.Trim = "" Then
            vMsg.Append(" Descrição é obrigatório")
            vMsg.Append(vbCr)
        End If

        ' Messages are joined with vbCr. Any message cancels the save.
        If vMsg.ToString <> "" Then
            MsgBox(vMsg.ToString(), MsgBoxStyle.Information, Me.Text)
        Else
            Dim vclnVariacoesitens As New clnVariacoesitens
            ' The variation defaults to the form's code and is overridden by the item panel's code
            ' when that value is numeric.
            vclnVariacoesitens.idvariacao = txtCodigo.Text
            vclnVariacoesitens.descricao = txtdescricaoitem.Text

            If IsNumeric(lblidvariacao.Text) Then
                vclnVariacoesitens.idvariacao = lblidvariacao.Text.Trim
            End If

            Try
                ' A non-numeric item id, as left by clearing or by an add, means insert. A numeric
                ' id means update that item.
                If Not IsNumeric(lblidvariacaoitem.Text) Then
                    vclnVariacoesitens.Gravar()
                Else 'Update
                    vclnVariacoesitens.idvariacaoitem = lblidvariacaoitem.Text
                    vclnVariacoesitens.Editar()
                End If
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " + ex.Message + "Ao tentar gravar o registro", MsgBoxStyle.Critical, Me.Text)
                Exit Sub

            End Try

            MsgBox("Registro cadastrado com sucesso", MsgBoxStyle.Information, "Sucesso")

            limpatbvariacoesitens()
            ' Reloading the grid also clears the item fields again.
            carregaGridtbvariacoesitens()

        End If

    End Sub

End Class
