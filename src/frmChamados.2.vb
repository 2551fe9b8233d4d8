Partial Public Class frmChamados
    Inherits System.Windows.Forms.Form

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

        montaHorarios()

        gravaLog(vUsuario, vOperador, Name, Text, 1, "", 0, vdadosoriginais, vdadosatuais, "tbchamados")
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

            rst = oclsHorarios.PesquisarVigente(dtpdata.Text.ToString())
        Else
            rst = oclsHorarios.PesquisarVigente(Date.Today.ToString())
        End If

        For i As Integer = 0 To rst.Tables(0).Rows.Count - 1 Step 1
            cboHorario.Items.Add(rst.Tables(0).Rows(i).Item("horario").ToString())
        Next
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

            Case Keys.LButton Or Keys.RButton Or Keys.MButton Or Keys.Back Or Keys.ShiftKey Or Keys.Space
                Exit Sub
        End Select

        ' Keys 48–57 are the top-row digits and 96–105 the numeric keypad digits; for any other
        ' key, every character whose code equals the key value is stripped from the text, e.g.
        ' pressing A (65) removes all "A" characters.
        If ((e.KeyValue < 48 Or e.KeyValue > 57) And (e.KeyValue < 96 Or e.KeyValue > 105)) Then
            ' Key value 8 is Backspace, which must never strip a character.
            If e.KeyValue <> 8 Then
                txtCodigo.Text = Replace(txtCodigo.Text, Chr(e.KeyValue), "")
                ' The caret goes back to the end, because rewriting Text resets the selection.
                txtCodigo.SelectionStart = Len(txtCodigo.Text)
            End If
        End If
    End Sub

End Class
