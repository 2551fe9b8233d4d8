''' <summary>
''' Maintains genre records, each keyed by a numeric id, through a clnGeneros object. Leaving the
''' code field runs a lookup: a record that is found fills the code and description fields and goes
''' to edit mode, and otherwise the form is cleared and the code shows "&lt;AUT&gt;" for a new
''' record. The include, alter and delete buttons first check permission by form name, then
''' validate, then call Gravar, Editar or Excluir. Afterwards they clear the form and re-enable the
''' code field for the next record. The table name kept in Tag is shared with ConfigForm and the
''' search dialog, and vNovoRegistro carries state between cmdAdd_Click and the lookup.
''' </summary>
Public Class frmGeneros

    ''' <summary>
    ''' True only while cmdAdd_Click runs its forced lookup; it is reset right after, so lookups the
    ''' user starts still find existing records.
    ''' </summary>
    Private vNovoRegistro As Boolean = False

    ''' <summary>
    ''' Enter moves focus to the next control like Tab.
    ''' </summary>
    Private Sub frmGeneros_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        Else
            ' Any other character typed outside the code field while the code is blank starts a
            ' new record through cmdAdd_Click, and the key is not handled further.
            If Not Me.ActiveControl.Name = "txtCodigo" Then
                If txtCodigo.Text.Trim = "" Then
                    cmdAdd_Click(sender, e)
                    Exit Sub
                End If
            End If
        End If
        ' Convert.ToChar(Keys.Right) is character code 39, so this compares the typed character
        ' with code 39 and sends End when it matches. Enter (code 13) never reaches this branch as
        ' a match.
        If e.KeyChar = Convert.ToChar(Keys.Right) Then
            e.Handled = True
            SendKeys.Send("{END}")
        End If
    End Sub

    Private Sub frmGeneros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The table name in Tag is later passed to FrmConsulta in cmdPesquisar_Click.
        Me.Tag = "TBGENEROS"
        ConfigForm(Me)
    End Sub

    Private Sub txtCodigo_KeyUp(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyUp
        Select Case e.KeyCode
            ' Escape in the code field closes the whole form.
            Case Keys.Escape
                Me.Close()
            ' Mouse buttons, Backspace, Shift and Space leave the text as it is.
            Case Keys.LButton, Keys.RButton, Keys.MButton, Keys.Back, Keys.ShiftKey, Keys.Space
                Exit Sub
        End Select
        ' Only top-row digits (&H30-&H39), keypad digits (&H60-&H69) and Backspace (8) are kept;
        ' for any other key, every character with that key's code, ignoring case, is removed from
        ' the text and the caret goes to the end.
        If ((e.KeyValue < Keys.D0) Or (e.KeyValue > Keys.D9)) And _
        ((e.KeyValue < Keys.NumPad0) Or (e.KeyValue > Keys.NumPad9)) And Not e.KeyValue = Keys.Back Then
            txtCodigo.Text = Replace(txtCodigo.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            txtCodigo.SelectionStart = Len(txtCodigo.Text)
        End If
    End Sub

    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.BackColor = vCorPadraoCampo
        ' Blank or non-numeric text stops the lookup and leaves the field enabled. Since "<AUT>"
        ' is not numeric, leaving the field while it holds the marker does not run the lookup
        ' again.
        If txtCodigo.Text.Trim = Nothing Or IsNumeric(txtCodigo.Text) = False Then Exit Sub
        ' Locks the key while a record is shown, until a button handler enables it again.
        txtCodigo.Enabled = False
        Dim vclnGeneros As New clnGeneros
        vclnGeneros.idgenero = txtCodigo.Text
        Call vclnGeneros.Buscar("idgenero", txtCodigo.Text)
        ' Example: typing 12 when id 12 exists loads its code and description. If 12 does not
        ' exist, or the call comes from cmdAdd_Click, the form is cleared instead.
        If vclnGeneros.NumRegistros > 0 And Not vNovoRegistro Then
            mskcodigogenero.Text = vclnGeneros.codigogenero
            txtdescricao.Text = vclnGeneros.descricao
            txtdescricao.Text = txtdescricao.Text.Trim
            Call ParaAlterar(GroupBox2)
        Else
            Call LimparForm(GroupBox1)
            ' This marker is what cmdIncluir_Click checks before it asks BuscarCod for a new id.
            txtCodigo.Text = "<AUT>"
            Call ParaGravar(GroupBox2)
        End If
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        ' Runs the same lookup as leaving the field. The flag sends it to the new-record branch,
        ' even when a record has id 99999.
        vNovoRegistro = True
        txtCodigo.Text = "99999"
        txtCodigo_LostFocus(sender, e)
        vNovoRegistro = False
    End Sub

    Private Sub cmdIncluir_Click(sender As Object, e As EventArgs) Handles cmdIncluir.Click
        If PodeIncluir(Me.Name) = False Then
            MsgBox("Você não tem permissão para essa operação neste local", vbExclamation, Me.Text) : Exit Sub
        End If
        Dim bErro As New Text.StringBuilder
        bErro.Append("")
        ' With a blank code the field is reset to 99999, so leaving it runs the lookup again.
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Necessario informar o Codigo", vbCritical, "Erro")
            txtCodigo.Text = "99999"
            If txtCodigo.Enabled = True Then txtCodigo.Focus()
            Exit Sub
        End If
        If mskcodigogenero.Text.Trim = "" Then
            bErro.Append(" Codigo do Genero e obrigatorio")
            bErro.Append(Chr(13))
        End If
        If txtdescricao.Text.Trim = "" Then
            bErro.Append(" Descricao e obrigatorio")
            bErro.Append(Chr(13))
        End If
        ' Each missing field adds one line ending in a carriage return, so a single message lists
        ' every problem.
        If bErro.ToString <> "" Then
            MsgBox(bErro.ToString, vbInformation, Me.Text)
            Exit Sub
        End If
        Dim vclnGeneros As New clnGeneros
        If Not mskcodigogenero.Text.Trim = "" Then vclnGeneros.codigogenero = mskcodigogenero.Text
        vclnGeneros.descricao = txtdescricao.Text
        ' An id is assigned only for the "<AUT>" marker with vGerarCodigo set. Otherwise idgenero
        ' is never set on this new object before Gravar.
        If txtCodigo.Text = "<AUT>" And vGerarCodigo = True Then
            Dim cAux As New clnGeneros
            vclnGeneros.idgenero = cAux.BuscarCod()
        End If
        Try
            vclnGeneros.Gravar()
            MsgBox("Registro cadastrado com sucesso", MsgBoxStyle.Information, "Sucesso")
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar gravar o registro", MsgBoxStyle.Critical, Me.Text)
        End Try
        ' The form is cleared after both a successful save and a failed one.
        Call LimparForm(GroupBox1)
        Call Liberar(GroupBox2)
        txtCodigo.Enabled = True
        txtCodigo.Focus()

    End Sub

    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click
        If PodeAlterar(Me.Name) = False Then
            MsgBox("Você não tem permissão para essa operação neste local", vbExclamation, Me.Text) : Exit Sub
        End If
        Dim bErro As New Text.StringBuilder
        bErro.Append("")
        ' Only a blank code is rejected. The id sent to Editar is the code field's text.
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Informe o Codigo a pesquisar", vbCritical, "Erro")
            Exit Sub
        End If
        Dim vclnGeneros As New clnGeneros
        If mskcodigogenero.Text.Trim = "" Then
            bErro.Append(" Codigo do Genero e obrigatorio")
            bErro.Append(Chr(13))
        End If
        If txtdescricao.Text.Trim = "" Then
            bErro.Append(" Descricao e obrigatorio")
            bErro.Append(Chr(13))
        End If
        If bErro.ToString <> "" Then
            MsgBox(bErro.ToString, vbInformation, Me.Text)
            Exit Sub
        End If
        vclnGeneros.idgenero = txtCodigo.Text
        If Not mskcodigogenero.Text.Trim = "" Then vclnGeneros.codigogenero = mskcodigogenero.Text
        vclnGeneros.descricao = txtdescricao.Text
        Try
            vclnGeneros.Editar()
            MsgBox("Cadastro Alterado com Sucesso", MsgBoxStyle.Information, "Aviso")
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar alterar o registro", MsgBoxStyle.Critical, Me.Text)
        End Try

        Call LimparForm(GroupBox1)
        Call Liberar(GroupBox2)
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If PodeExcluir(Me.Name) = False Then
            MsgBox("Você não tem permissão para essa operação neste local", vbExclamation, Me.Text) : Exit Sub
        End If
        Dim vReg As Integer
        Dim vclnGeneros As New clnGeneros
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Informe o Codigo", vbCritical, "Erro")
            Exit Sub
        End If
        vclnGeneros.idgenero = txtCodigo.Text
        ' MsgBox returns the clicked button. Only Yes deletes the record, and the form is cleared
        ' after Yes, No or a failed delete alike.
        vReg = MsgBox("Confirma ?", vbQuestion + vbYesNo, "Atencao")
        If vReg = vbYes Then
            Try
                vclnGeneros.Excluir()
                MsgBox("Registro Excluido com Sucesso", 64, "Aviso")
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar excluir o registro", MsgBoxStyle.Critical, Me.Text)
            End Try
        Else
            MsgBox("Operacao Cancelada", 64, "Aviso")
        End If
        Call LimparForm(GroupBox1)
        Call Liberar(GroupBox2)
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Call LimparForm(GroupBox1)
        Call Liberar(GroupBox2)
        ' Resets the form to its empty state, with the code field enabled and focused.
        cmdCancelar.Enabled = True
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click
        ' The form is cleared before the modal search opens, so no half-edited record remains
        ' behind it.
        Call cmdCancelar_Click(sender, e)
        ' Owner and Tag give the search dialog this form and its table name.
        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa"
        FrmConsulta.Tag = Me.Tag
        FrmConsulta.ShowDialog()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub mskcodigogenero_GotFocus(sender As Object, e As EventArgs) Handles mskcodigogenero.GotFocus
        mskcodigogenero.SelectAll()
        ' Focused fields get the highlight colour and go back to the default colour on LostFocus.
        ' txtCodigo is restored the same way in its own LostFocus handler.
        mskcodigogenero.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskcodigogenero_LostFocus(sender As Object, e As EventArgs) Handles mskcodigogenero.LostFocus
        mskcodigogenero.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtdescricao_GotFocus(sender As Object, e As EventArgs) Handles txtdescricao.GotFocus
        txtdescricao.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtdescricao_LostFocus(sender As Object, e As EventArgs) Handles txtdescricao.LostFocus
        txtdescricao.BackColor = vCorPadraoCampo
    End Sub

End Class
