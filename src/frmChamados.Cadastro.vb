Partial Public Class frmChamados
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This flag is true only while cmdAdd_Click runs; it makes txtCodigo_LostFocus start a blank
    ''' call even when a call with the typed number exists.
    ''' </summary>
    Private vNovoRegistro As Boolean = False

    Private Sub frmChamados_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F2, F3 and F4 are shortcuts to add, change and remove an item.
        Select Case e.KeyValue
            Case Keys.F2
                btnAdicionaProduto_Click(sender, e)
            Case Keys.F3
                btnAlteraProduto_Click(sender, e)
            Case Keys.F4
                btnRemoveProduto_Click(sender, e)
        End Select
    End Sub

    Private Sub frmChamados_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter acts like Tab, so the user can move between fields with the Enter key.
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        Else
            ' Any key typed while another control has focus and the code is empty starts a new
            ' record; Exit Sub then skips the apostrophe handling below.
            If ActiveControl.Name <> "txtCodigo" Then
                If txtCodigo.Text.Trim = "" Then
                    cmdAdd_Click(sender, e)
                    Exit Sub
                End If
            End If
        End If
        ' Character 39 is the apostrophe; it is swallowed instead of typed, and the caret moves to
        ' the end.
        If e.KeyChar = Convert.ToChar(39) Then
            e.Handled = True
            SendKeys.Send("{END}")
        End If
    End Sub

    ''' <summary>
    ''' The wording is chosen from the global flags vMostrarHodometro, vMostrarNivelcomb and
    ''' vMostrarPlaca, and Load calls this before anything is shown.
    ''' </summary>
    Private Sub configPerfilRAT()
        ' The plate field stays hidden unless the vehicle wording applies.
        Label48.Visible = False
        mskplaca.Visible = False
        ' Any one of the vehicle flags switches the whole screen to vehicle wording and shows the
        ' plate field.
        If (vMostrarHodometro Or vMostrarNivelcomb Or vMostrarPlaca) Then
            GroupBox3.Text = "Dados dos Veículos"

            Label999.Text = "Tipo Veículo:"
            Label23.Text = "Defeito padrão associado ao veículo e problema informado:"
            Label11.Text = "Nº Chassi:"
            Label8.Text = "Local para atendimento/Detalhes do Veículo (Marca/Modelo):"
            ' Grid column 2 shows the chassis number for vehicles and the serial number otherwise.
            dtvItens.Columns(2).HeaderText = "Nº Chassi"
            Label48.Visible = True
            mskplaca.Visible = True
        Else
            dtvItens.Columns(2).HeaderText = "Nº série"
            GroupBox3.Text = "Dados dos Equipamentos/Bens"

            Label999.Text = "Tipo Equipamento:"
            Label23.Text = "Defeito padrão associado ao equipamento e problema informado:"
            Label11.Text = "Nº de Série:"
            Label8.Text = "Local para atendimento/Detalhes do Equipamento:"
        End If
    End Sub

    Private Sub frmChamados_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Tag is set before ConfigForm so it is already in place when ConfigForm runs.
        Tag = "TBCHAMADOS"
        ConfigForm(Me)

        dtvItens.ForeColor = Color.Black
        configPerfilRAT()

        EncheCombo(cboTipoEquipamento, "tbtipoequipamento", "descricao", 0, 1)
        EncheCombo(cbocodtecnico, "tbusuario", "codusuario", 0, 1)

        ' Schedules are loaded before the visibility check below, because which time field shows
        ' depends on whether any schedule came back.
        montaHorarios()

        ' The access is logged with record 0, since no call is open yet.
        gravaLog(vUsuario, vOperador, Name, Text, OpLogAcao.acessar, "", 0, vdadosoriginais, vdadosatuais, "tbchamados")
        txtCodigo.Focus()
        cboHorario.Visible = False

        ' The free masked time field is the fallback; the schedule combo replaces it only when
        ' there are schedules to choose from.
        mskhorarioprevisto.Visible = True
        If cboHorario.Items.Count > 0 Then
            cboHorario.Visible = True
            mskhorarioprevisto.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Fills cboHorario with the schedule times in force on the date in dtpdata, one per row
    ''' returned by clnHorarios.PesquisarVigente, read from its horario field.
    ''' </summary>
    Private Sub montaHorarios()
        Dim oclsHorarios As New clnHorarios
        Dim rst As DataSet
        Dim vOldValue As String
        ' The current text is kept before Clear so the choice survives a reload of the schedule
        ' list.
        vOldValue = cboHorario.Text()
        cboHorario.Items.Clear()
        ' If the date field does not hold a valid date, today's schedule is loaded instead.
        If IsDate(dtpdata.Text) Then

            ' PesquisarVigente receives the date as text, not as a Date value.
            rst = oclsHorarios.PesquisarVigente(dtpdata.Text.ToString())
        Else
            rst = oclsHorarios.PesquisarVigente(Date.Today.ToString())
        End If

        For i As Integer = 0 To rst.Tables(0).Rows.Count - 1 Step 1
            cboHorario.Items.Add(rst.Tables(0).Rows(i).Item("horario").ToString())
        Next
        ' The old value is written back both as text and as selected item, so an entry still in
        ' the new list is selected again.
        cboHorario.Text = vOldValue
        cboHorario.SelectedItem = vOldValue
    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        btnConfirmarOperacao.Enabled = False
        btnAtendimento.Enabled = False
        ' While the code field has focus, the action buttons and item groups are locked.
        GroupBox4.Enabled = False
        GroupBox5.Enabled = False
        txtCodigo.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtCodigo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()

            ' Mouse buttons, Backspace, Shift and Space return here, before the stripping below,
            ' so they never remove characters.
            Case Keys.LButton, Keys.RButton, Keys.MButton, Keys.Back, Keys.ShiftKey, Keys.Space
                Exit Sub
        End Select

        ' Keys 48–57 are the top-row digits and 96–105 the numeric keypad digits; for any other
        ' key, every character matching the key value, ignoring case, is stripped from the text, e.g.
        ' pressing A (65) removes all "A" and "a" characters.
        If ((e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9)) Then
            ' Key value 8 is Backspace, which must never strip a character.
            If e.KeyValue <> Keys.Back Then
                txtCodigo.Text = Replace(txtCodigo.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
                ' The caret goes back to the end, because rewriting Text resets the selection.
                txtCodigo.SelectionStart = Len(txtCodigo.Text)
            End If
        End If
    End Sub

    Private Sub frmChamados_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' When the window is activated again, focus returns to the code only while it holds a
        ' number and is still editable. Once a call is loaded, txtCodigo is disabled and focus
        ' stays where it was.
        If IsNumeric(txtCodigo.Text) And txtCodigo.Enabled Then txtCodigo.Focus()
    End Sub

    Private Sub frmChamados_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing runs Cancel, so the screen is cleared and unlocked without saving anything.
        cmdCancelar_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Together with the two handlers below, this lets the window be dragged by its body.
    ''' mouseOffset is the click point negated, e.g. a click at (30,10) with the cursor later at
    ''' screen (530,310) puts Location at (500,300), so the grabbed point stays under the cursor.
    ''' </summary>
    Private Sub md_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            mouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If
    End Sub

    Private Sub mm_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If isMouseDown Then
            Dim mousePos As Point = Control.MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            Location = mousePos
        End If
    End Sub

    Private Sub mu_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        If e.Button = MouseButtons.Left Then
            isMouseDown = False
        End If
    End Sub

    Private Sub mp_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        If vFlatForm Then
            Dim myFont1 As New Font("Arial", 10, FontStyle.Bold)
            ' The title is painted vertically on the left edge: the origin moves 5 px from the
            ' left and 15 px above the bottom, then rotates -90 degrees so the text runs upward.
            e.Graphics.TranslateTransform(5, Me.ClientSize.Height - 15)
            e.Graphics.RotateTransform(-90)
            e.Graphics.DrawString(Me.Text.ToUpper, myFont1, Brushes.White, 0, 0, StringFormat.GenericTypographic)
            ' The font is created and disposed on every paint, so nothing is kept between
            ' repaints.
            myFont1.Dispose()
        End If
    End Sub

    Private Sub campos_GotFocus(sender As Object, e As EventArgs) Handles cboDefeitoPadrao.GotFocus, cboTipoEquipamento.GotFocus, cbocodtecnico.GotFocus,
        cbonomecontato.GotFocus, dtpdata.GotFocus, dtpdataprevista.GotFocus, mskhorario.GotFocus, mskhorarioprevisto.GotFocus, mskplaca.GotFocus,
        mskvalordeslocamento.GotFocus, txtcidade.GotFocus, txtcodcliente.GotFocus, txtdescdefeito.GotFocus, txtemailcontato.GotFocus, txtinstrucoes.GotFocus,
        txtlocalparaatendimento.GotFocus, txtnrpatrimonio.GotFocus, txtnrserie.GotFocus, txtnumerochamadoaux.GotFocus, txttelefonecontato.GotFocus
        ' The sender is always one of the listed controls, so the cast to Control holds.
        CType(sender, Control).BackColor = vCorDestaqueCampo
    End Sub

    ''' <summary>
    ''' cboDefeitoPadrao, cboTipoEquipamento and mskvalordeslocamento are not listed here, since
    ''' their own LostFocus handlers reset their colour.
    ''' </summary>
    Private Sub campos_LostFocus(sender As Object, e As EventArgs) Handles cbocodtecnico.LostFocus, cbonomecontato.LostFocus, dtpdata.LostFocus,
        dtpdataprevista.LostFocus, mskhorario.LostFocus, mskhorarioprevisto.LostFocus, mskplaca.LostFocus, txtcidade.LostFocus, txtcodcliente.LostFocus,
        txtdescdefeito.LostFocus, txtemailcontato.LostFocus, txtinstrucoes.LostFocus, txtlocalparaatendimento.LostFocus, txtnrpatrimonio.LostFocus,
        txtnrserie.LostFocus, txtnumerochamadoaux.LostFocus, txttelefonecontato.LostFocus
        CType(sender, Control).BackColor = vCorPadraoCampo
    End Sub

    Private Sub campos_TextChanged(sender As Object, e As EventArgs) Handles txtdescdefeito.TextChanged, txtemailcontato.TextChanged,
        txtlocalparaatendimento.TextChanged, txtnrpatrimonio.TextChanged, txtnrserie.TextChanged, txtCodigo.TextChanged, lblidchamadositens.Click,
        lblidchamadositens.TextChanged, cboDefeitoPadrao.SelectedValueChanged, cboTipoEquipamento.SelectedValueChanged, cbocodtecnico.SelectedValueChanged

    End Sub

    Private Sub mascaras_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskhorario.MaskInputRejected,
        mskhorarioprevisto.MaskInputRejected, mskvalordeslocamento.MaskInputRejected, txttelefonecontato.MaskInputRejected

    End Sub

    Private Sub mskvalordeslocamento_KeyUp(sender As Object, e As KeyEventArgs) Handles mskvalordeslocamento.KeyUp
        ' Tab only moves focus, so it is kept out of the reformatting.
        If e.KeyCode = Keys.Tab Then Exit Sub
        ' After each key, FormataNum rebuilds the value with 2 decimals, and the caret goes to the
        ' end so further digits keep being appended.
        mskvalordeslocamento.Text = FormataNum(mskvalordeslocamento, 12, e, 2)
        mskvalordeslocamento.SelectionStart = Len(mskvalordeslocamento.Text)
    End Sub

    Private Sub mskvalordeslocamento_LostFocus(sender As Object, e As EventArgs) Handles mskvalordeslocamento.LostFocus
        mskvalordeslocamento.BackColor = vCorPadraoCampo
        geraValorZero(mskvalordeslocamento)
    End Sub

    Private Sub txtcodcliente_KeyUp(sender As Object, e As KeyEventArgs) Handles txtcodcliente.KeyUp
        ' Escape here closes the form, as it does in the code field.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>The customer typed (or chosen in frmConsultaPessoas) shows its name and its contacts.</summary>
    Private Sub txtcodcliente_TextChanged(sender As Object, e As EventArgs) Handles txtcodcliente.TextChanged
        ' Clearing first means a code that is not numeric or not found leaves no name and no
        ' contacts behind.
        lblNomeRazao.Text = ""
        cbonomecontato.Items.Clear()
        If IsNumeric(txtcodcliente.Text) Then
            ' Contacts are loaded only when the customer exists, filtered by its code.
            If BuscaDescricao(lblNomeRazao, "tbclientes", "codcliente", CInt(txtcodcliente.Text), "nomerazao") Then
                EncheComboCondicao(cbonomecontato, "tbclientecontatos", "nomecontato", 0, 2, "codcliente", "=", CInt(txtcodcliente.Text))
            End If
        End If
        ' The contact fields follow the name, e.g. typing a code that matches no customer leaves
        ' all three disabled.
        cbonomecontato.Enabled = lblNomeRazao.Text <> ""
        txttelefonecontato.Enabled = cbonomecontato.Enabled
        txtemailcontato.Enabled = cbonomecontato.Enabled
    End Sub

    Private Sub cbonomecontato_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbonomecontato.SelectedIndexChanged
        ' No lookup runs without a numeric customer and a contact name. A contact that is not
        ' found leaves phone and e-mail as they were.
        If Not IsNumeric(txtcodcliente.Text) Or cbonomecontato.Text = "" Then Exit Sub
        Dim contato As New clnclientecontatos
        contato.buscarContato(CInt(txtcodcliente.Text), cbonomecontato.Text)
        If contato.NumRegistros > 0 Then
            txttelefonecontato.Text = contato.telefone
            txtemailcontato.Text = contato.email
        End If
    End Sub

    Private Sub cboTipoEquipamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipoEquipamento.SelectedIndexChanged
        ' The defect list depends on the equipment type and is refilled only when the description
        ' maps to a type code.
        If BuscaCodigoLabel(lblCodTipoEquipamento, "tbtipoequipamento", "descricao", cboTipoEquipamento.Text, "codtipoequipamento") Then
            PopulaComboDefeito(cboDefeitoPadrao, lblCodTipoEquipamento.Text)
        End If
    End Sub

    Private Sub cboTipoEquipamento_LostFocus(sender As Object, e As EventArgs) Handles cboTipoEquipamento.LostFocus
        cboTipoEquipamento.BackColor = vCorPadraoCampo
        ' A blank type also clears its code, so criticaItem then refuses the item.
        If cboTipoEquipamento.Text.Trim = "" Then lblCodTipoEquipamento.Text = ""
    End Sub

    Private Sub cboDefeitoPadrao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDefeitoPadrao.SelectedIndexChanged
        ' The defect id follows the chosen description; preencheItem reads it with Val, so an
        ' empty id saves as 0.
        BuscaCodigoLabel(lbliddefeito, "tbdefeitos", "descricao", cboDefeitoPadrao.Text, "iddefeito")
    End Sub

    Private Sub cboDefeitoPadrao_LostFocus(sender As Object, e As EventArgs) Handles cboDefeitoPadrao.LostFocus
        cboDefeitoPadrao.BackColor = vCorPadraoCampo
        ' A blank defect clears its id, which then saves as 0.
        If cboDefeitoPadrao.Text.Trim = "" Then lbliddefeito.Text = ""
    End Sub

    Private Sub cbocodtecnico_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocodtecnico.SelectedIndexChanged
        ' The technician is matched on the usuario column, and its code is kept in lblcodtecnico,
        ' which preencheChamado saves.
        BuscaCodigoLabel(lblcodtecnico, "tbusuario", "usuario", cbocodtecnico.Text, "codusuario")
    End Sub

    ''' <summary>
    ''' Shows the call of the code typed (or chosen in FrmConsulta). An unknown code starts a new
    ''' call ("&lt;AUT&gt;"); items are added once the call is saved and has its number.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.BackColor = vCorPadraoCampo
        ' A non-numeric code such as <AUT> returns here, so leaving the field of a new, unsaved
        ' call does not reload it.
        If txtCodigo.Text.Trim = "" Or Not IsNumeric(txtCodigo.Text) Then
            Exit Sub
        End If
        ' The code stays locked once a lookup starts; cmdCancelar_Click is what unlocks it.
        txtCodigo.Enabled = False
        Dim chamado As New clnChamados
        chamado.Buscar("idchamado", CInt(txtCodigo.Text))
        ' vNovoRegistro forces the new-call branch even when the number exists, which is how
        ' cmdAdd's 99999 always yields a blank call.
        If chamado.NumRegistros > 0 And Not vNovoRegistro Then
            txtcodcliente.Text = chamado.codcliente
            ' Date.MinValue stands for no stored date, and the picker then keeps its current
            ' value.
            If chamado.data > Date.MinValue Then dtpdata.Value = chamado.data
            mskhorario.Text = chamado.horario
            cbonomecontato.Text = chamado.nomecontato
            txttelefonecontato.Text = chamado.telefonecontato
            txtemailcontato.Text = chamado.emailcontato
            If chamado.dataprevista > Date.MinValue Then dtpdataprevista.Value = chamado.dataprevista
            mskhorarioprevisto.Text = chamado.horarioprevisto
            ' The stored time goes into both time fields, since either one may be the visible one.
            cboHorario.SelectedItem = chamado.horarioprevisto
            cbocodtecnico.Text = ""
            lblcodtecnico.Text = ""
            ' The technician's name and code are shown only when the user is found; otherwise both
            ' stay empty, and saving writes 0.
            If BuscaDescricao(cbocodtecnico, "tbusuario", "codusuario", chamado.codtecnico, "usuario") Then lblcodtecnico.Text = chamado.codtecnico
            mskvalordeslocamento.Text = FormatNumber(chamado.valordeslocamento, 2)
            chkconfirmado.Checked = chamado.confirmado
            chkatendimentogarantia.Checked = chamado.atendimentogarantia
            txtinstrucoes.Text = chamado.instrucoes
            txtlocalparaatendimento.Text = chamado.localparaatendimento
            txtcidade.Text = chamado.cidade
            txtnumerochamadoaux.Text = chamado.numerochamadoaux
            lblprotocolo.Text = chamado.protocolo
            ' An attendance date is shown as dd/MM/yyyy, or left empty when none is stored.
            mskAtendimento.Text = If(chamado.dataatendimento > Date.MinValue, chamado.dataatendimento.ToString("dd/MM/yyyy"), "")
            mskhorarioatendimento.Text = chamado.horarioatendimento
            ParaAlterar(GroupBox2)
            ' This snapshot is the "before" data for the log of the next change.
            vdadosoriginais = dadosatuais(Me)
        Else
            LimparForm(Me)
            ' <AUT> is not numeric, so the item group and the attendance button stay disabled, and
            ' confirming takes the insert path.
            txtCodigo.Text = "<AUT>"
            dtpdata.Value = Date.Today
            mskhorario.Text = Now.ToString("HH:mm")
            dtpdataprevista.Value = Date.Today
            ParaGravar(GroupBox2)
        End If
        ' Items can only be edited for a saved call, which is one with a numeric code.
        GroupBox3.Enabled = IsNumeric(txtCodigo.Text)
        GroupBox4.Enabled = True
        GroupBox5.Enabled = True
        btnConfirmarOperacao.Enabled = True
        btnAtendimento.Enabled = IsNumeric(txtCodigo.Text)
        ' For a new call the code is not numeric, so the grid ends up empty.
        atualizagridItens()
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        vNovoRegistro = True
        ' 99999 only makes the code numeric so txtCodigo_LostFocus does not exit early; with the
        ' flag set, that call is never loaded.
        txtCodigo.Text = "99999"
        txtCodigo_LostFocus(sender, e)
        ' The flag is reset right away, so later lookups of any number, 99999 included, load
        ' normally.
        vNovoRegistro = False
    End Sub

    ''' <summary>The screen's data, into the call (the attendance data it holds are kept).</summary>
    Private Sub preencheChamado(ByVal pChamado As clnChamados)
        ' CInt relies on the customer code being numeric, which critica checks before either save
        ' path calls this.
        pChamado.codcliente = CInt(txtcodcliente.Text)
        pChamado.data = dtpdata.Value.Date
        pChamado.horario = mskhorario.Text
        pChamado.nomecontato = cbonomecontato.Text
        pChamado.telefonecontato = txttelefonecontato.Text
        pChamado.emailcontato = txtemailcontato.Text
        pChamado.dataprevista = dtpdataprevista.Value.Date
        ' The forecast time is taken from whichever of the two fields is visible.
        pChamado.horarioprevisto = If(cboHorario.Visible, cboHorario.Text, mskhorarioprevisto.Text)
        ' Val turns an empty technician code into 0.
        pChamado.codtecnico = Val(lblcodtecnico.Text)
        ' A value that is not numeric is saved as 0.
        pChamado.valordeslocamento = If(IsNumeric(mskvalordeslocamento.Text), CDec(mskvalordeslocamento.Text), 0)
        pChamado.confirmado = chkconfirmado.Checked
        pChamado.atendimentogarantia = chkatendimentogarantia.Checked
        pChamado.instrucoes = txtinstrucoes.Text
        pChamado.localparaatendimento = txtlocalparaatendimento.Text
        pChamado.cidade = txtcidade.Text
        pChamado.numerochamadoaux = txtnumerochamadoaux.Text
    End Sub

    Private Function critica() As String
        Dim msg As New System.Text.StringBuilder
        ' Both conditions are needed, e.g. a numeric code that matches no customer leaves the name
        ' empty and is refused.
        If Not IsNumeric(txtcodcliente.Text) Or lblNomeRazao.Text.Trim = "" Then
            msg.Append("Cliente é obrigatório").Append(Environment.NewLine)
        End If
        Return msg.ToString
    End Function

    ''' <summary>Saves a new call, or the changes of the one shown, and shows it again with its number.</summary>
    Private Sub btnConfirmarOperacao_Click(sender As Object, e As EventArgs) Handles btnConfirmarOperacao.Click
        ' A numeric code means the call already exists, so the button saves changes; <AUT> leads
        ' to an insert.
        If IsNumeric(txtCodigo.Text) Then
            cmdAlterar_Click(sender, e)
            Exit Sub
        End If
        If Not PodeIncluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim msg As String = critica()
        If msg <> "" Then
            MsgBox(msg, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim chamado As New clnChamados
        preencheChamado(chamado)
        Dim result As Integer
        Try
            ' Gravar's return value is used as the new call's number, both in the log and to
            ' reload the screen.
            result = chamado.Gravar()
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "", result, vdadosoriginais, vdadosatuais, "tbchamados")
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar gravar o registro", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' Writing the number and running the LostFocus handler reloads the saved call in change
        ' mode, enabling items and attendance.
        txtCodigo.Text = result
        txtCodigo_LostFocus(sender, e)
    End Sub

    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click
        If Not PodeAlterar(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim msg As String = critica()
        If msg <> "" Then
            MsgBox(msg, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim chamado As New clnChamados
        ' The call is read first, so fields that preencheChamado does not set keep their stored
        ' values.
        chamado.Buscar("idchamado", CInt(txtCodigo.Text))
        preencheChamado(chamado)
        Try
            chamado.Editar()
            ' A fresh snapshot is logged against the previous one, then becomes the base for the
            ' next change.
            vdadosatuais = dadosatuais(Me)
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "", txtCodigo.Text, vdadosoriginais, vdadosatuais, "tbchamados")
            vdadosoriginais = vdadosatuais
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar alterar o registro", MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If Not PodeExcluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        If MsgBox("Confirma a exclusão do chamado e dos seus itens?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") = MsgBoxResult.Yes Then
            Dim chamado As New clnChamados
            ' Only the id is set before Excluir.
            chamado.idchamado = CInt(txtCodigo.Text)
            Try
                chamado.Excluir()
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "", txtCodigo.Text, vdadosoriginais, vdadosatuais, "tbchamados")
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar excluir o registro", MsgBoxStyle.Critical, Me.Text)
            End Try
            ' Cancel runs even when the delete failed, so the screen is cleared either way.
            cmdCancelar_Click(sender, e)
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Cancel clears the call, its items and the item fields, locks the item group, unlocks the
        ' code and puts focus back in it for another code.
        LimparForm(Me)
        lblNomeRazao.Text = ""
        lblprotocolo.Text = ""
        dtvItens.Rows.Clear()
        limparItem()
        Liberar(GroupBox2)
        cmdCancelar.Enabled = True
        GroupBox3.Enabled = False
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>The attendance of the call shown (found defect, values, cancellation), then the call again.</summary>
    Private Sub btnAtendimento_Click(sender As Object, e As EventArgs) Handles btnAtendimento.Click
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        ' The code is written into the default instance of frmChamadosAtendimento before it is
        ' shown modally.
        frmChamadosAtendimento.txtCodigo.Text = txtCodigo.Text
        frmChamadosAtendimento.ShowDialog(Me)
        ' The call is reloaded after the dialog closes, so changes made in the attendance show
        ' here; the check above guarantees a numeric code.
        txtCodigo_LostFocus(sender, e)
    End Sub

    ''' <summary>The items of the call, each column of the grid from the field of its name.</summary>
    Private Sub atualizagridItens()
        dtvItens.Rows.Clear()
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        ' The left join keeps items without an equipment type, and brings the type's descricao for
        ' the grid column of that name.
        Dim ds As DataSet = New clsDados().RetornarDataSet("select a.*, c.descricao from cat.tbchamadositens a left join cat.tbtipoequipamento c " &
                                                           "on c.codtipoequipamento = a.codtipoequipamento where a.idchamado = @p0 order by a.idchamadositens", CInt(txtCodigo.Text))
        For Each linha As DataRow In ds.Tables(0).Rows
            ' Each grid column reads the query field with its own name, so every column name must
            ' exist in the result; values are copied as text.
            Dim valores(dtvItens.Columns.Count - 1) As Object
            For Each coluna As DataGridViewColumn In dtvItens.Columns
                valores(coluna.Index) = linha(coluna.Name).ToString
            Next
            dtvItens.Rows.Add(valores)
        Next
        ' The handler is called directly, so after a reload the current row's item is shown in the
        ' fields.
        dtvItens_CurrentCellChanged(dtvItens, EventArgs.Empty)
    End Sub

    Private Sub limparItem()
        lblidchamadositens.Text = ""
        lblidclientecontratoitem.Text = ""
        cboTipoEquipamento.Text = ""
        lblCodTipoEquipamento.Text = ""
        cboDefeitoPadrao.Text = ""
        lbliddefeito.Text = ""
        txtdescdefeito.Text = ""
        txtnrserie.Text = ""
        txtnrpatrimonio.Text = ""
        mskplaca.Text = ""
    End Sub

    Private Sub mostraItem(ByVal pLinha As Integer)
        Dim linha As DataGridViewRow = dtvItens.Rows(pLinha)
        ' Concatenating with "" turns a null cell into empty text.
        lblidchamadositens.Text = linha.Cells("idchamadositens").Value & ""
        cboTipoEquipamento.Text = linha.Cells("descricao").Value & ""
        lblCodTipoEquipamento.Text = linha.Cells("codtipoequipamento").Value & ""
        lbliddefeito.Text = linha.Cells("iddefeitoreclamado").Value & ""
        cboDefeitoPadrao.Text = ""
        ' The defect description is cleared and then looked up by id, so it stays empty when the
        ' id is not found.
        BuscaDescricao(cboDefeitoPadrao, "tbdefeitos", "iddefeito", Val(lbliddefeito.Text), "descricao")
        txtdescdefeito.Text = linha.Cells("descdefeitoreclamado").Value & ""
        txtnrserie.Text = linha.Cells("nrserie").Value & ""
        txtnrpatrimonio.Text = linha.Cells("nrpatrimonio").Value & ""
        mskplaca.Text = linha.Cells("placa").Value & ""
        lblidclientecontratoitem.Text = linha.Cells("idclientecontratoitem").Value & ""
    End Sub

    Private Sub dtvItens_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtvItens.CellContentClick
        ' A RowIndex of -1 is the header row and is ignored.
        If e.RowIndex >= 0 Then mostraItem(e.RowIndex)
    End Sub

    Private Sub dtvItens_CurrentCellChanged(sender As Object, e As EventArgs) Handles dtvItens.CurrentCellChanged
        If dtvItens.CurrentRow IsNot Nothing Then mostraItem(dtvItens.CurrentRow.Index)
    End Sub

    ''' <summary>The item fields, into the call item (the attendance data it holds are kept).</summary>
    Private Sub preencheItem(ByVal pItem As clnChamadositens)
        ' CInt needs a saved call and a numeric type code; the add and change buttons check both
        ' before calling this.
        pItem.idchamado = CInt(txtCodigo.Text)
        pItem.codtipoequipamento = CInt(lblCodTipoEquipamento.Text)
        ' Val saves 0 for an empty defect or contract item.
        pItem.iddefeitoreclamado = Val(lbliddefeito.Text)
        pItem.descdefeitoreclamado = txtdescdefeito.Text
        pItem.nrserie = txtnrserie.Text
        pItem.nrpatrimonio = txtnrpatrimonio.Text
        pItem.placa = mskplaca.Text
        pItem.idclientecontratoitem = Val(lblidclientecontratoitem.Text)
    End Sub

    Private Function criticaItem() As Boolean
        If IsNumeric(lblCodTipoEquipamento.Text) Then Return True
        MsgBox("Informe o tipo do equipamento", MsgBoxStyle.Information, Me.Text)
        cboTipoEquipamento.Focus()
        Return False
    End Function

    Private Sub btnAdicionaProduto_Click(sender As Object, e As EventArgs) Handles btnAdicionaProduto.Click
        ' An item can be added only to a saved call and only with an equipment type.
        If Not IsNumeric(txtCodigo.Text) OrElse Not criticaItem() Then Exit Sub
        Dim item As New clnChamadositens
        preencheItem(item)
        ' After writing, the grid is reloaded from the database and the fields are cleared for the
        ' next item.
        item.Gravar()
        atualizagridItens()
        limparItem()
        cboTipoEquipamento.Focus()
    End Sub

    Private Sub btnAlteraProduto_Click(sender As Object, e As EventArgs) Handles btnAlteraProduto.Click
        ' Changing needs the id of the selected item, which mostraItem sets.
        If Not IsNumeric(lblidchamadositens.Text) OrElse Not criticaItem() Then Exit Sub
        Dim item As New clnChamadositens
        ' The item is read first, so fields that preencheItem does not set keep their stored
        ' values.
        item.Buscar("idchamadositens", CInt(lblidchamadositens.Text))
        preencheItem(item)
        item.Editar()
        atualizagridItens()
        limparItem()
    End Sub

    Private Sub btnRemoveProduto_Click(sender As Object, e As EventArgs) Handles btnRemoveProduto.Click
        If Not IsNumeric(lblidchamadositens.Text) Then Exit Sub
        If MsgBox("Confirma a remoção do item selecionado?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Yes Then
            Dim item As New clnChamadositens
            ' The item is removed by its id alone.
            item.idchamadositens = CInt(lblidchamadositens.Text)
            item.Excluir()
            atualizagridItens()
            limparItem()
        End If
    End Sub

End Class
