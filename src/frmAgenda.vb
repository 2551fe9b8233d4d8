''' <summary>
''' Creates, edits and deletes agenda bookings, each tying a technician, client, equipment type,
''' date and time slot together. On load the combos are filled. txtCodigo_LostFocus then either
''' reads a booking into the controls or switches the form to new-entry mode with "&lt;AUT&gt;". The
''' combos hold names, while the codes that actually get saved live in the lbl* labels, which the
''' SelectedIndexChanged and LostFocus handlers keep in step. Include and change validate the
''' fields, check for a time-slot clash through clnAgenda.BuscarAgenda, save, and then call gravaLog
''' with the before and after snapshots kept in vdadosoriginais and vdadosatuais.
''' </summary>
Public Class frmAgenda

    ''' <summary>
    ''' Enter is swallowed and turned into Tab, so Return moves to the next field instead of acting
    ''' on the form. Any other key, pressed while focus is outside txtCodigo and txtCodigo is blank,
    ''' starts a new booking through cmdAdd_Click and returns before the quote handling below.
    ''' </summary>
    Private Sub frmAgenda_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress


        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        Else
            ' Checks the name of the active control, so typing in any field other than the code
            ' box with an empty code box switches the form into new-entry mode.
            If Me.ActiveControl.Name <> "txtCodigo" Then
                If Me.txtCodigo.Text.Trim = "" Then
                    Me.cmdAdd_Click(sender, e)
                    Exit Sub
                End If
            End If
        End If
        'trata a aspas simples'
        If e.KeyChar = Convert.ToChar(39) Then
            ' Swallowing the quote means it never reaches the field, and the caret is sent to the
            ' end of the text.
            e.Handled = True
            SendKeys.Send("{END}")
        End If
    End Sub
    ''' <summary>
    ''' Set while the left button is held on the form; the MouseMove handler only drags the window
    ''' while this is true.
    ''' </summary>
    Private isMouseDown As Boolean = False
    ''' <summary>
    ''' Holds the negated point where the form was clicked, in client coordinates, so the drag keeps
    ''' that point under the cursor.
    ''' </summary>
    Private mouseOffset As Point
    ''' <summary>
    ''' Snapshot of GroupBox1 taken right after an existing booking is loaded; gravaLog receives it
    ''' as the "before" values.
    ''' </summary>
    Dim vdadosoriginais As Array
    ''' <summary>
    ''' Snapshot of GroupBox1 taken after a successful Editar; gravaLog receives it as the "after"
    ''' values.
    ''' </summary>
    Dim vdadosatuais As Array
    Private DataInclusao As Date
    ''' <summary>
    ''' True only while cmdAdd_Click runs, so the lookup of the placeholder code goes to the
    ''' new-entry branch even if that code exists.
    ''' </summary>
    Private vNovoRegistro As Boolean = False
    ''' <summary>
    ''' The steps run in order: fill the combos, build the slot list, then load or prepare the
    ''' record, because the BuscaDescricao calls in txtCodigo_LostFocus need the combos already
    ''' filled.
    ''' </summary>
    Private Sub frmAgenda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Tag carries the table name; it is passed lowercased to gravaLog and handed to
        ' frmConsulta in cmdPesquisar_Click.
        Me.Tag = "TBAGENDA"
        Call ConfigForm(Me)
        Call EncheComboDesc(Me.cboidtecnico, "tbusuario", "nome", "codusuario", "nome")
        Call EncheComboDesc(Me.cbocodtipoequipamento, "tbtipoequipamento", "descricao", "codtipoequipamento", "descricao")
        ' Only clients with codcliente greater than zero are loaded, and the list is capped by the
        ' trailing argument.
        Call EncheComboCondicaoLimitado(Me.cbocodcliente, "tbClientes", "nomerazao", 1, 6, "codcliente", ">", "0", 100)
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.acessar, "", 0, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
        ' montaHorarios must run before the slot from txtHorario is applied, because it clears and
        ' refills the list.
        Call montaHorarios()
        Me.lblidchamado.Text = ""
        Me.lblIdos.Text = ""
        Me.cboHorario.SelectedText = Me.txtHorario.Text
        Me.cboHorario.SelectedItem = Me.txtHorario.Text
        ' Whatever txtCodigo holds at load decides the mode: any value other than "<AUT>" is
        ' looked up as an existing booking, and "<AUT>" opens a blank form with the technician
        ' combo enabled and focus on the client.
        If Me.txtCodigo.Text <> "<AUT>" Then
            Me.txtCodigo_LostFocus(sender, e)
        Else
            Call ParaGravar(Me.GroupBox2)
            Me.cboidtecnico.Enabled = True
            Me.cbocodcliente.Focus()

        End If
    End Sub
    ''' <summary>
    ''' Refills the time-slot combo with the slots clnHorarios reports as valid for the date in
    ''' mskdata, or for today when mskdata does not hold a valid date. The slot already shown is
    ''' saved first and put back afterwards, because Items.Clear would lose it.
    ''' </summary>
    Private Sub montaHorarios()
        Dim objHorarios As New clnHorarios
        Dim rs As DataSet
        Dim vitemselecionado As String
        vitemselecionado = Me.cboHorario.Text
        Me.cboHorario.Items.Clear()
        If IsDate(Me.mskdata.Text) Then
            rs = objHorarios.PesquisarVigente(Me.mskdata.Text.ToString)
        Else
            rs = objHorarios.PesquisarVigente(Date.Today.ToString)
        End If

        ' Each row's "horario" column becomes one combo item, in the order the dataset returns
        ' them.
        For i = 0 To rs.Tables(0).Rows.Count() - 1
            Me.cboHorario.Items.Add(rs.Tables(0).Rows(i)("horario").ToString)
        Next
        ' If the saved slot is not among the new items, SelectedItem does not match, but the text
        ' set here stays visible.
        Me.cboHorario.Text = vitemselecionado
        Me.cboHorario.SelectedItem = vitemselecionado
    End Sub
    ''' <summary>
    ''' Escape closes the form, and navigation, shift, backspace, space and mouse keys are ignored.
    ''' Any other key outside the top-row and keypad digits has its character stripped from the code
    ''' box.
    ''' </summary>
    Private Sub txtCodigo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape : Me.Close()
            Case Keys.Left, Keys.Right, Keys.Up, Keys.Down, Keys.ShiftKey, Keys.Back, Keys.Space,
             Keys.LButton, Keys.RButton, Keys.MButton

                Exit Sub
        End Select
        If e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9 Then
            If (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And e.KeyValue <> Keys.Back Then

                ' Removes the character whose code equals the key value; for example, the A key
                ' (value 65) removes "A", so "12A" becomes "12". The caret then moves to the end
                ' of the text.
                Me.txtCodigo.Text = Replace(Me.txtCodigo.Text, Chr(e.KeyValue), "")
                Me.txtCodigo.SelectionStart = Len(Me.txtCodigo.Text)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Does nothing for a blank or non-numeric code. Otherwise it locks the code box and loads the
    ''' booking. When none is found, or vNovoRegistro is set, it clears the form into new-entry mode
    ''' instead. cmdCancelar_Click is what re-enables the code box.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus

        Me.txtCodigo.BackColor = vCorPadraoCampo
        If Me.txtCodigo.Text.Trim = Nothing Or Not IsNumeric(Me.txtCodigo.Text) Then
            Exit Sub
        Else 'buscar 
            Me.txtCodigo.Enabled = False
            Dim clnAgenda As New clnAgenda
            clnAgenda.idagenda = Me.txtCodigo.Text()

            clnAgenda.Buscar("idagenda", Me.txtCodigo.Text())

            ' Both conditions must hold to load the record; during cmdAdd_Click the flag forces
            ' the else branch even when the record exists.
            If clnAgenda.NumRegistros > 0 And Not vNovoRegistro Then
                ' A stored date whose year is 1900 or earlier is treated as empty, and mskdata is
                ' left as it was.
                If Year(clnAgenda.data) > 1900 Then
                    Me.mskdata.Text = clnAgenda.data
                End If

                Me.cboHorario.Text = clnAgenda.horario
                Me.lblIdos.Text = clnAgenda.idos
                Me.lblidchamado.Text = clnAgenda.idchamado
                ' Status is stored as the combo index itself, and Include and Change save
                ' SelectedIndex back, so the item order of cboStatus must match the stored values.
                Me.cboStatus.SelectedIndex = clnAgenda.status
                Me.txtObservacao.Text = clnAgenda.observacao
                Me.txtObservacao.Text = Me.txtObservacao.Text.Trim
                ' Here BuscaDescricao fills the combo from a code. "XXX" in the label marks a code
                ' that was not found; it is not numeric, so Include and Change skip that field
                ' when saving.
                If BuscaDescricao(Me.cboidtecnico, "tbusuario", "codusuario", clnAgenda.idtecnico, "nome") Then
                    Me.lblidtecnico.Text = clnAgenda.idtecnico
                Else
                    Me.lblidtecnico.Text = "XXX"
                End If
                If BuscaDescricao(Me.cbocodtipoequipamento, "tbtipoequipamento", "codtipoequipamento", clnAgenda.codtipoequipamento, "descricao") Then
                    Me.lblcodtipoequipamento.Text = clnAgenda.codtipoequipamento
                Else
                    Me.lblcodtipoequipamento.Text = "XXX"
                End If
                If BuscaDescricao(Me.cbocodcliente, "tbClientes", "codcliente", clnAgenda.codcliente, "nomerazao") Then
                    Me.lblcodcliente.Text = clnAgenda.codcliente
                    ' The client is looked up again by name to get the phone. Single quotes in the
                    ' name are doubled to form a SQL string literal. A name that matches anything
                    ' other than exactly one client clears the code, phone and carrier.
                    Dim clnclientes As New clnclientes

                    clnclientes.procurar("nomerazao", "=", "'" & Replace(Me.cbocodcliente.Text, "'", "''") & "'")
                    If clnclientes.NumRegistros = 1 Then
                        Me.lblcodcliente.Text = clnclientes.codcliente
                        Me.mskcelular1.Text = clnclientes.telefonecelular
                    Else
                        Me.lblcodcliente.Text = ""
                        Me.mskcelular1.Text = ""
                        Me.cbooperadora1.Text = ""
                    End If
                Else
                    Me.lblcodcliente.Text = "XXX"
                End If

                ' The snapshot is taken only after every field is filled, so the change log
                ' compares against what was actually loaded.
                Call ParaAlterar(Me.GroupBox2)
                Me.vdadosoriginais = dadosatuais(GroupBox1)
            Else
                ' New-entry path: clears the data group, sets the "<AUT>" placeholder, switches
                ' the buttons to save mode and proposes the current slot.
                Call LimparForm(Me.GroupBox1)
                Me.txtCodigo.Text = "<AUT>"
                Call ParaGravar(Me.GroupBox2)
                Call buscaHorarioAtual()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Puts the slot returned by clnHorarios.BuscarAtual into the combo's text, and leaves the
    ''' combo as it is when no slot is returned.
    ''' </summary>
    Private Sub buscaHorarioAtual()
        Dim clnHorario As New clnHorarios
        clnHorario.BuscarAtual()
        If clnHorario.NumRegistros > 0 Then
            Me.cboHorario.SelectedText = clnHorario.horario
        End If
        clnHorario = Nothing
    End Sub
    ''' <summary>
    ''' Looks up code 99999; the flag sends the lookup to its else branch, which puts the form in
    ''' new-booking mode with "&lt;AUT&gt;".
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        vNovoRegistro = True
        Me.txtCodigo.Text = "99999"
        Call txtCodigo_LostFocus(sender, e)
        vNovoRegistro = False
    End Sub

    Private Sub cmdIncluir_Click(sender As Object, e As EventArgs) Handles cmdIncluir.Click
        ' Checks permission first, then the code. Field errors are gathered into one message
        ' joined with carriage returns, so the user sees every problem at once.
        If PodeIncluir(Me.Name) = False Then
            MsgBox("Você não possui permissão para essa operação nesse formulário", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim lcont As New System.Text.StringBuilder
        lcont.Append("")
        If Me.txtCodigo.Text.Trim = Nothing Then
            MsgBox("Necessário informar o código", MsgBoxStyle.Critical, "Erro")
            ' A blank code is reset to the placeholder before returning.
            Me.txtCodigo.Text = "99999"
            If Me.txtCodigo.Enabled = True Then Me.txtCodigo.Focus()
            Exit Sub
        End If
        If Me.cboidtecnico.Text.Trim = "" Then
            lcont.Append("Profissional é obrigatorio")
            lcont.Append(Chr(13))
        End If
        If Me.cbocodtipoequipamento.Text.Trim = "" Then
            lcont.Append("Tipo de equipamento é obrigatorio")
            lcont.Append(Chr(13))
        End If

        If Me.cboHorario.Text.Trim = "" Then
            lcont.Append("Horário é obrigatorio")
            lcont.Append(Chr(13))
        End If

        ' A client must be both typed in and resolved to a code in lblcodcliente; a name that
        ' failed lookup leaves the label empty and blocks saving.
        If Me.cbocodcliente.Text.Trim = "" Or Me.lblcodcliente.Text = "" Then
            lcont.Append("Cliente é obrigatorio")
            lcont.Append(Chr(13))
        End If
        'verificar se existe agendamento no dia e horario
        Dim clnAgenda As New clnAgenda
        ' Clash check on date, slot and technician code. A single matching booking blocks the slot
        ' unless its status index is 5.
        clnAgenda.BuscarAgenda("data", FormatoDataSql(Me.mskdata.Text), Me.cboHorario.Text, Me.lblidtecnico.Text)
        If clnAgenda.NumRegistros = 1 Then
            If clnAgenda.status <> 5 Then
                lcont.Append("Este horário já está comprometido para esse técnico")
                lcont.Append(Chr(13))
            End If

        End If
        If lcont.ToString() <> "" Then
            MsgBox(lcont.ToString(), MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        If IsDate(Me.mskdata.Text) Then
            clnAgenda.data = Me.mskdata.Text
        End If
        clnAgenda.horario = Me.cboHorario.Text
        ' The "0" prefix turns an empty label into "0"; for example, "" gives "0" and "12" gives
        ' "012".
        clnAgenda.idos = "0" + Me.lblIdos.Text
        clnAgenda.idchamado = "0" + Me.lblidchamado.Text
        clnAgenda.status = Me.cboStatus.SelectedIndex
        clnAgenda.observacao = Me.txtObservacao.Text

        ' Codes are copied only when numeric, so empty labels and "XXX" markers leave those fields
        ' unset.
        If IsNumeric(Me.lblidtecnico.Text) Then clnAgenda.idtecnico = Me.lblidtecnico.Text.Trim

        If IsNumeric(Me.lblcodtipoequipamento.Text) Then clnAgenda.codtipoequipamento = Me.lblcodtipoequipamento.Text.Trim
        If IsNumeric(Me.lblcodcliente.Text) Then clnAgenda.codcliente = Me.lblcodcliente.Text.Trim
        ' A new id is requested from a fresh clnAgenda only when the form is in "<AUT>" mode and
        ' vGerarCodigo is on.
        If Me.txtCodigo.Text = "<AUT>" And vGerarCodigo = True Then
            Dim clnAgenda2 As New clnAgenda
            clnAgenda.idagenda = clnAgenda2.BuscarCod()
        End If
        Try
            clnAgenda.Gravar()
            Dim vcod As Integer
            ' The id written to the log is one less than BuscarCod's result after saving, with a
            ' floor of 1; for example, a result of 8 logs 7, and a result of 1 logs 1.
            vcod = (clnAgenda.BuscarCod - 1)
            If vcod = 0 Then
                vcod = 1
            End If
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "", vcod, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar gravar o registro", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        MsgBox("Registro cadastrado com sucesso", MsgBoxStyle.Information, "Sucesso")

        ' Clears the form and closes it after a successful save; any exception returns before this
        ' point and keeps the form open.
        cmdCancelar_Click(sender, e)
        Me.Close()

    End Sub

    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click
        ' Change is refused outright when the booking already has a linked OS or chamado.
        ' Otherwise it gathers field errors, checks status against linked records, checks for a
        ' slot clash, then saves, logs, writes the phone back to the client and closes the form.
        If PodeAlterar(Me.Name) = False Then
            MsgBox("Você não tem alçada para alterar", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim lcont As New System.Text.StringBuilder
        lcont.Append("")
        If Me.txtCodigo.Text.Trim = Nothing Then
            MsgBox("Informe o Codigo a pesquisar", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        Else
            Dim clnAgenda As New clnAgenda
            If Me.cboidtecnico.Text.Trim = "" Then
                lcont.Append(" Profissional é obrigatorio")
                lcont.Append(Chr(13))
            End If
            If Me.cbocodtipoequipamento.Text.Trim = "" Then
                lcont.Append(" Tipo de equipamento é obrigatorio")
                lcont.Append(Chr(13))
            End If

            If Me.cboHorario.Text.Trim = "" Then
                lcont.Append(" Horário é obrigatorio")
                lcont.Append(Chr(13))
            End If

            If Me.cbocodcliente.Text.Trim = "" Then
                lcont.Append(" Cliente é obrigatorio")
                lcont.Append(Chr(13))

            End If
            '===============================================================================
            'Se tiver OS ou Chamado aberto não poderá alterar
            If Not IsNumeric(Me.lblIdos.Text) Then
                ' Non-numeric labels are set to "0" before CInt, so the conversion below cannot
                ' throw on blank text.
                Me.lblIdos.Text = "0"
            End If
            If Not IsNumeric(Me.lblidchamado.Text) Then
                Me.lblidchamado.Text = "0"
            End If
            If CInt(Me.lblIdos.Text) > 0 Or CInt(Me.lblidchamado.Text) > 0 Then
                MsgBox("Não é possível alterar o agendamento" & Chr(13) &
                       "Já existe uma OS ou Chamado Aberto" & Chr(13) &
                       "Faça a alteração que achar necessário na OS/Chamado", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If
            If Me.cboStatus.Text.Trim = "" Then
                lcont.Append(" Status é obrigatório")
                lcont.Append(Chr(13))
            Else
                Dim vexiscoadaberta As Boolean
                vexiscoadaberta = False
                If Not IsNumeric(Me.lblidcomanda.Text) Then
                    Me.lblidcomanda.Text = "0"
                End If
                If Not IsNumeric(Me.lblIdos.Text) Then
                    Me.lblIdos.Text = "0"
                End If
                vexiscoadaberta = (CInt(Me.lblidcomanda.Text) > 0 Or CInt(Me.lblIdos.Text) > 0)
                ' Status indexes 2 and 4 are accepted only when a comanda or OS number greater
                ' than zero is present.
                If (Me.cboStatus.SelectedIndex = 2 Or Me.cboStatus.SelectedIndex = 4) And vexiscoadaberta = False Then
                    lcont.Append(" Status é inválido, pois não há OS/Chamado aberta para esse agendamento")
                    lcont.Append(Chr(13))
                End If
            End If
            'verificar se existe agendamento no dia e horario
            clnAgenda.BuscarAgenda("data", FormatoDataSql(Me.mskdata.Text), Me.cboHorario.Text, Me.lblidtecnico.Text)
            If clnAgenda.NumRegistros = 1 Then
                ' A match in the same slot counts as a clash only when it belongs to a different
                ' booking, so re-saving a booking in its own slot passes.
                If clnAgenda.idagenda <> Me.txtCodigo.Text Then
                    lcont.Append("Este horário já está comprometido para esse profissional")
                    lcont.Append(Chr(13))
                End If
            End If

            If lcont.ToString() <> "" Then
                MsgBox(lcont.ToString(), MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            clnAgenda.idagenda = Me.txtCodigo.Text()
            If IsDate(Me.mskdata.Text) Then
                clnAgenda.data = Me.mskdata.Text
            End If
            clnAgenda.horario = Me.cboHorario.Text
            clnAgenda.idos = "0" + Me.lblIdos.Text
            clnAgenda.idchamado = "0" + Me.lblidchamado.Text
            clnAgenda.status = Me.cboStatus.SelectedIndex
            clnAgenda.observacao = Me.txtObservacao.Text

            If IsNumeric(Me.lblidtecnico.Text) Then clnAgenda.idtecnico = Me.lblidtecnico.Text.Trim

            If IsNumeric(Me.lblcodtipoequipamento.Text) Then clnAgenda.codtipoequipamento = Me.lblcodtipoequipamento.Text.Trim
            If IsNumeric(Me.lblcodcliente.Text) Then clnAgenda.codcliente = Me.lblcodcliente.Text.Trim

            Try

                clnAgenda.Editar()
                ' The "after" snapshot is taken only once Editar succeeds, so a failed edit writes
                ' no log entry.
                Me.vdadosatuais = dadosatuais(Me.GroupBox1)
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "", Me.txtCodigo.Text, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar alterar o registro", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try
            ' Runs only after the booking edit has succeeded, pushing the phone shown on the form
            ' into the client record.
            Call atualizacelular()
            MsgBox("Agendamento Alterado com Sucesso", MsgBoxStyle.Information, "Aviso")
            Call btnSair_Click(sender, e)

        End If

    End Sub
    ''' <summary>
    ''' Writes the phone from mskcelular1 to the client identified by lblcodcliente, through
    ''' clnclientes.EditarCelular.
    ''' </summary>
    Private Sub atualizacelular()
        Dim clncliente As New clnclientes
        clncliente.codcliente = Me.lblcodcliente.Text
        clncliente.telefonecelular = Me.mskcelular1.Text
        clncliente.EditarCelular()
    End Sub

    '================================================================================================================
    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        ' Deletion follows the same rule as editing: a linked OS or chamado blocks it. After
        ' confirmation it deletes and logs. Only answering No returns early; after either success
        ' or a caught error, the form is cleared and closed.
        If PodeExcluir(Me.Name) = False Then
            MsgBox("Você não tem alçada para excluir", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim clnAgenda As New clnAgenda
        If Me.txtCodigo.Text.Trim = Nothing Then
            MsgBox("Informe o Codigo", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If

        If Not IsNumeric(Me.lblIdos.Text) Then Me.lblIdos.Text = "0"
        If Not IsNumeric(Me.lblidchamado.Text) Then Me.lblidchamado.Text = "0"
        If CInt(Me.lblIdos.Text) > 0 Or CInt(Me.lblidchamado.Text) > 0 Then
            MsgBox("Não é possível alterar o agendamento" & Chr(13) &
                   "Já existe uma OS ou Chamado Aberto" & Chr(13) &
                   "Faça a alteração que achar necessário na OS/Chamado", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        clnAgenda.idagenda = Me.txtCodigo.Text()
        Dim Msgs As Integer
        Msgs = MsgBox("Confirma ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Atenção")
        If Msgs = vbYes Then
            Try
                clnAgenda.Excluir()
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "", Me.txtCodigo.Text, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
                MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information, "Aviso")
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar excluir o registro", MsgBoxStyle.Critical, Me.Text)
            End Try
        Else
            MsgBox("Operação Cancelada", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        Call LimparForm(Me.GroupBox1)
        Call Liberar(Me.GroupBox2)
        Me.txtCodigo.Enabled = True
        Me.txtCodigo.Focus()
        Call btnSair_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Returns the form to its idle state: data cleared, buttons released, code box re-enabled and
    ''' focused. FormClosing also calls this method, so closing always leaves the controls reset.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Call LimparForm(Me.GroupBox1)
        Call Liberar(Me.GroupBox2)
        Me.cmdCancelar.Enabled = True
        Me.txtCodigo.Enabled = True
        Me.txtCodigo.Focus()

    End Sub

    '===========================================================================================
    'pesquisar
    Private Sub cmdPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPesquisar.Click
        ' Clears the current record before opening the search dialog modally with this form as
        ' owner.
        Me.cmdCancelar_Click(sender, e)
        frmConsulta.Owner = Me
        frmConsulta.Text = "Pesquisa"
        frmConsulta.Tag = Me.Tag 'o Tag deste form é o nome da tabela
        frmConsulta.ShowDialog()
    End Sub
    ''' <summary>
    ''' Cancel runs here and then again from FormClosing when Close fires; clearing twice leaves the
    ''' same state.
    ''' </summary>
    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.cmdCancelar_Click(sender, e)
        Me.Close()
    End Sub
    Private Sub btnlog_Click(sender As Object, e As EventArgs) Handles btnlog.Click
        ' The log viewer opens only for a numeric code, so it never opens on a blank form or on
        ' "<AUT>".
        If IsNumeric(txtCodigo.Text) Then
            frmConsultaLog.Owner = Me
            frmConsultaLog.Tag = Me.Name
            frmConsultaLog.ShowDialog()
        End If
    End Sub
    '=========================================================================

    Private Sub cboidtecnico_GotFocus(sender As Object, e As EventArgs) Handles cboidtecnico.GotFocus
        ' Each GotFocus and LostFocus pair swaps between the shared highlight color and the
        ' default color; some LostFocus handlers below also validate the field.
        Me.cboidtecnico.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cbocodtipoequipamento_GotFocus(sender As Object, e As EventArgs) Handles cbocodtipoequipamento.GotFocus
        Me.cbocodtipoequipamento.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskdata_GotFocus(sender As Object, e As EventArgs) Handles mskdata.GotFocus
        mskdata.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub mskdata_LostFocus(sender As Object, e As EventArgs) Handles mskdata.LostFocus
        mskdata.BackColor = vCorPadraoCampo
    End Sub
    Private Sub cbohorario_GotFocus(sender As Object, e As EventArgs) Handles cboHorario.GotFocus
        cboHorario.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub cbohorario_LostFocus(sender As Object, e As EventArgs) Handles cboHorario.LostFocus
        cboHorario.BackColor = vCorPadraoCampo
    End Sub
    Private Sub cbocodcliente_GotFocus(sender As Object, e As EventArgs) Handles cbocodcliente.GotFocus
        Me.cbocodcliente.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cbostatus_GotFocus(sender As Object, e As EventArgs) Handles cboStatus.GotFocus
        Me.cboStatus.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cbostatus_LostFocus(sender As Object, e As EventArgs) Handles cboStatus.LostFocus
        Me.cboStatus.BackColor = vCorPadraoCampo
    End Sub


    Private Sub txtobservacao_GotFocus(sender As Object, e As EventArgs) Handles txtObservacao.GotFocus
        Me.txtObservacao.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtobservacao_LostFocus(sender As Object, e As EventArgs) Handles txtObservacao.LostFocus
        Me.txtObservacao.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>
    ''' Resolves the chosen name to its code in lblidtecnico; setting that label fires
    ''' lblidtecnico_TextChanged, which loads the photo. An unknown name is cleared.
    ''' </summary>
    Private Sub cboidtecnico_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboidtecnico.SelectedIndexChanged
        Try
            If Trim(Me.cboidtecnico.Text) = "" Then
                Exit Sub
            End If
        Catch ex As Exception

        End Try


        If Not BuscaCodigoLabel(Me.lblidtecnico, "tbusuario", "nome", Me.cboidtecnico.Text, "codusuario") Then
            MsgBox("Profissional não cadastrado", MsgBoxStyle.Information, Me.Text)
            Me.cboidtecnico.Text = ""
            Exit Sub
        End If
    End Sub

    '====================================================================================
    '====================================================================================

    Private Sub cboidtecnico_LostFocus(sender As Object, e As EventArgs) Handles cboidtecnico.LostFocus
        Me.cboidtecnico.BackColor = vCorPadraoCampo
        ' A blank combo clears the code. Otherwise BuscaDescricao runs in the name-to-code
        ' direction with the label as target, the reverse of its use in txtCodigo_LostFocus, and
        ' on failure both controls are cleared and focus returns to the combo.
        If Me.cboidtecnico.Text.Trim = "" Then
            Me.lblidtecnico.Text = ""
            Exit Sub
        End If
        If Not BuscaDescricao(Me.lblidtecnico, "tbusuario", "nome", Me.cboidtecnico.Text, "codusuario") Then
            MsgBox("Profissional não cadastrado", MsgBoxStyle.Information, Me.Text)
            Me.cboidtecnico.Text = ""
            Me.lblidtecnico.Text = ""
            Me.cboidtecnico.Focus()

        End If
    End Sub

    Private Sub cbocodtipoequipamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocodtipoequipamento.SelectedIndexChanged
        If Trim(Me.cbocodtipoequipamento.Text) = "" Then
            Exit Sub
        End If
        ' Same name-to-code resolution as for the technician, writing the equipment-type code into
        ' lblcodtipoequipamento.
        If Not BuscaCodigoLabel(Me.lblcodtipoequipamento, "tbtipoequipamento", "descricao", Me.cbocodtipoequipamento.Text, "codtipoequipamento") Then
            MsgBox("Não cadastrado", MsgBoxStyle.Information, Me.Text)
            Me.cbocodtipoequipamento.Text = ""
            Exit Sub
        End If
    End Sub

    Private Sub cbocodtipoequipamento_LostFocus(sender As Object, e As EventArgs) Handles cbocodtipoequipamento.LostFocus
        Me.cbocodtipoequipamento.BackColor = vCorPadraoCampo
        If Me.cbocodtipoequipamento.Text.Trim = "" Then
            Me.lblcodtipoequipamento.Text = ""
            Exit Sub
        End If
        ' On LostFocus an unresolved equipment type clears both the combo and its label and pulls
        ' focus back.
        If Not BuscaDescricao(Me.lblcodtipoequipamento, "tbtipoequipamento", "descricao", Me.cbocodtipoequipamento.Text, "codtipoequipamento") Then
            MsgBox("Não cadastrado", MsgBoxStyle.Information, Me.Text)
            Me.cbocodtipoequipamento.Text = ""
            Me.lblcodtipoequipamento.Text = ""
            Me.cbocodtipoequipamento.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub cbocodcliente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocodcliente.SelectedIndexChanged
        If Trim(Me.cbocodcliente.Text) = "" Then
            Exit Sub
        End If
        ' Resolves the client name to lblcodcliente. The phone is filled only by the LostFocus
        ' handler below.
        If Not BuscaCodigoLabel(Me.lblcodcliente, "tbClientes", "nomerazao", Me.cbocodcliente.Text, "codcliente") Then
            MsgBox("Cliente não cadastrado", MsgBoxStyle.Information, Me.Text)
            Me.cbocodcliente.Text = ""
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Requires the typed name to match exactly one client, which supplies the code and phone. Any
    ''' other count asks whether to register the client: No clears the client fields and opens the
    ''' client search, while Yes opens the quick registration dialog prefilled with the typed name,
    ''' if the user may add clients.
    ''' </summary>
    Private Sub cbocodcliente_LostFocus(sender As Object, e As EventArgs) Handles cbocodcliente.LostFocus
        Me.cbocodcliente.BackColor = vCorPadraoCampo
        If Me.cbocodcliente.Text.Trim = "" Then
            Me.lblcodcliente.Text = ""
            Exit Sub
        End If
        Dim clnclientes As New clnclientes

        clnclientes.procurar("nomerazao", "=", "'" & Replace(Me.cbocodcliente.Text, "'", "''") & "'")
        If clnclientes.NumRegistros = 1 Then
            Me.lblcodcliente.Text = clnclientes.codcliente
            Me.mskcelular1.Text = clnclientes.telefonecelular
        Else
            Select Case MsgBox("Cliente não cadastrada(o)" & Chr(13) &
                   "Deseja cadastrar agora?",
                   vbYesNo + vbQuestion, Me.Text)
                Case vbNo
                    Me.cbocodcliente.Text = ""
                    Me.lblcodcliente.Text = ""
                    Me.mskcelular1.Text = ""
                    Me.cbooperadora1.Text = ""
                    Me.cbocodcliente.Focus()
                    Call btnpesqcliente_Click(sender, e)
                    Exit Sub
                Case vbYes
                    If PodeIncluir(FrmClientes.Name) Then
                        frmClienteResumido.Tag = Me.Name
                        frmClienteResumido.txtNomeRazao.Text = Me.cbocodcliente.Text
                        frmClienteResumido.MdiParent = Nothing
                        frmClienteResumido.ShowDialog()
                    Else
                        MsgBox("Você não tem acesso ao cadastro de clientes para inclusão", MsgBoxStyle.Exclamation, Me.Text)
                    End If
            End Select

            Exit Sub
        End If
    End Sub
    '======================================================================================
    Private Sub carregaFotoUsuario()

        ' The photo is hidden first, so a technician with no image file, or a failed load, leaves
        ' no earlier photo on screen. The image is read from the "foto2" column of that user's
        ' row.
        Me.picFoto01.Visible = False
        Dim objUsuario As New clnUsuario
        objUsuario.codusuario = Me.lblidtecnico.Text
        objUsuario.Buscar("codusuario", Me.lblidtecnico.Text)
        If objUsuario.NumRegistros > 0 Then
            If objUsuario.arquivoimagem.Trim <> "" Then
                Dim clsDados As New clsDados
                If Not clsDados.retornaBlobDeArquivoMy("tbusuario", "codusuario", objUsuario.codusuario, "foto2", "", Me.picFoto01) Then
                    MsgBox("A foto não pôde ser carregada", MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If
                Me.picFoto01.Visible = True
            End If
        End If
    End Sub
    ' procedimentos para mover a tela
    Private Sub frmAgenda_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        ' Make sure that the left mouse button is currently down.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then

            ' Calculate the offset Point.
            mouseOffset = New Point(-e.X, -e.Y)

            ' Set the MouseDown flag to True.
            isMouseDown = True
        End If
    End Sub

    ''' <summary>
    ''' Adding the negated click offset to the screen cursor position keeps the grabbed point under
    ''' the cursor; for example, a click at (30,10) with the cursor at screen (500,300) places the
    ''' form at (470,290).
    ''' </summary>
    Private Sub frmAgenda_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If isMouseDown Then

            ' Make a copy of the current mouse position.
            Dim mousePos As Point = Control.MousePosition

            ' Offset the mouse position.
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)

            ' Set the form's location to this offset point.
            Me.Location = mousePos
        End If


    End Sub

    Private Sub frmAgenda_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' Is this the correct button.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then

            ' Set the MouseDown flag to False.
            isMouseDown = False
        End If
    End Sub

    ''' <summary>
    ''' When vFlatForm is set, the uppercased caption is drawn in white Arial bold, rotated -90
    ''' degrees. It starts 5 px from the left and 15 px above the bottom and reads upward along the
    ''' left edge.
    ''' </summary>
    Private Sub frmAgenda_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If vFlatForm Then
            Dim BackgrndFont As Font
            Dim sFName As String = "Arial"
            BackgrndFont = New Font(sFName, 10, FontStyle.Bold)
            Dim drawString As String
            drawString = Me.Text.ToUpper
            e.Graphics.TranslateTransform(5, Me.ClientSize.Height - 15)
            e.Graphics.RotateTransform(-90)
            e.Graphics.DrawString(drawString, BackgrndFont, Brushes.White, 0, 0, System.Drawing.StringFormat.GenericTypographic)
            BackgrndFont.Dispose()
        End If
    End Sub


    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged

    End Sub

    Private Sub lblidtecnico_Click(sender As Object, e As EventArgs) Handles lblidtecnico.Click

    End Sub

    ''' <summary>
    ''' Every change to a numeric technician code, whether it comes from a lookup or from loading a
    ''' record, reloads the photo.
    ''' </summary>
    Private Sub lblidtecnico_TextChanged(sender As Object, e As EventArgs) Handles lblidtecnico.TextChanged
        If IsNumeric(lblidtecnico.Text) Then
            carregaFotoUsuario()
        End If
    End Sub

    ''' <summary>
    ''' Opens the shared search dialog on the user table. Afterwards, whatever code lblidtecnico
    ''' holds is turned back into a name in the technician combo.
    ''' </summary>
    Private Sub btnpesqusuario_Click(sender As Object, e As EventArgs) Handles btnpesqusuario.Click
        frmConsulta.Owner = Me
        frmConsulta.Text = "Pesquisa"
        frmConsulta.Tag = "TBUSUARIO" 'o Tag deste form é o nome da tabela
        frmConsulta.ShowDialog()
        Call BuscaDescricao(Me.cboidtecnico, "tbusuario", "codusuario", Me.lblidtecnico.Text, "nome")
        Me.cboidtecnico.Focus()
    End Sub

    ''' <summary>
    ''' Passes the typed client name through Tag to the people search dialog and returns focus to
    ''' the client combo when it closes.
    ''' </summary>
    Private Sub btnpesqcliente_Click(sender As Object, e As EventArgs) Handles btnpesqcliente.Click
        frmConsultaPessoas.Owner = Me
        frmConsultaPessoas.Text = "Pesquisa Clientes"
        frmConsultaPessoas.lblTabela.Text = "TbClientes"
        frmConsultaPessoas.Tag = Me.cbocodcliente.Text
        frmConsultaPessoas.ShowDialog()
        Me.cbocodcliente.Focus()
    End Sub

    ''' <summary>
    ''' Clears the form on every close path, including Escape in the code box and the close after a
    ''' save.
    ''' </summary>
    Private Sub frmAgenda_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        cmdCancelar_Click(sender, e)
    End Sub


    Private Sub cboStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStatus.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Same quick registration as the Yes answer in cbocodcliente_LostFocus; permission is checked
    ''' against the full client form's name.
    ''' </summary>
    Private Sub btnAddCliente_Click(sender As Object, e As EventArgs) Handles btnAddCliente.Click
        If PodeIncluir(FrmClientes.Name) Then
            frmClienteResumido.Tag = Me.Name
            frmClienteResumido.txtNomeRazao.Text = Me.cbocodcliente.Text
            frmClienteResumido.MdiParent = Nothing
            frmClienteResumido.ShowDialog()
        Else
            MsgBox("Você não tem acesso ao cadastro de clientes para inclusão", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub
End Class
