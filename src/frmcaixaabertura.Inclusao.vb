' Opens the cash register (caixa) for a chosen date. On load the form fills the operator and
' supervisor combos and the grid's payment-form column, and sets the date to today. Enter moves
' focus like Tab. A blank code field causes the placeholder code "999999" to be written, which
' starts a new opening. cmdIncluir_Click checks permission, the previous balance, the operator and
' supervisor and the grid. It then inserts or edits the caixa record for that date, writes the
' log, saves the grid and clears the form. The globals vCaixaAberto, vAberturaCaixa and vAdmin
' steer which controls are enabled or shown.
Imports System.Text
Partial Public Class frmcaixaabertura
    Inherits System.Windows.Forms.Form

    Private Sub frmcaixaabertura_GotFocus(sender As Object, e As System.EventArgs) Handles Me.GotFocus

    End Sub

    Private Sub frmcaixaabertura_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Character 13 (Enter) is swallowed and turned into Tab. Any other key typed outside
        ' txtCodigo while the code is blank first fills the placeholder code.
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        Else
            If ActiveControl.Name <> "txtCodigo" Then
                If txtCodigo.Text.Trim = "" Then
                    Me.cmdAdd_Click(sender, e)
                    Exit Sub
                End If
            End If
        End If

        ' Character 39 (apostrophe) never reaches the control; the caret is sent to the end
        ' instead.
        If e.KeyChar = Convert.ToChar(39) Then
            e.Handled = True
            SendKeys.Send("{END}")
        End If
    End Sub

    Private Sub frmcaixaabertura_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The table tag is set before the form is passed to ConfigForm.
        Me.Tag = "TBCAIXA"
        ConfigForm(Me)
        EncheCombo(cbooperadorabertura, "tbusuario", "nome", 0, 1)
        ' Supervisors are limited by the perfilsistema and perfilempresa conditions, passed as
        ' quoted string literals.
        EncheComboCondicao2Ou(cbosupervisorabertura, "tbusuario", "nome", 0, 1, "perfilsistema", ">=", "'1'", "perfilempresa", ">=", "'3'")
        EncheComboGrid(descricao, "idformaefetivapg", "tbformaefetivapg", "descricao", "descricao")
        ' When vAberturaCaixa is 0, the operator choice and password are locked.
        If vAberturaCaixa = 0 Then
            cbooperadorabertura.Enabled = False
            txtsenhaoperador.Enabled = False
        Else
            cbooperadorabertura.Enabled = True
            txtsenhaoperador.Enabled = True
        End If
        ' The picker is briefly given a blank custom format, then set to today's date and back to
        ' short format, so it ends up showing today's date.
        dtpdataabertura.Format = DateTimePickerFormat.Custom
        dtpdataabertura.CustomFormat = " "
        dtpdataabertura.Value = Date.Today()
        dtpdataabertura.Format = DateTimePickerFormat.Short
        ' The log button is visible only when vAdmin is "3".
        btnLog.Visible = If(vAdmin = "3", True, False)
    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigo.GotFocus
        ' With no register open, focusing the code field starts a new opening. It locks the date,
        ' Cancel and Search, then moves focus to the operator combo.
        If Not (vCaixaAberto) Then
            Call cmdAdd_Click(sender, e)
            dtpdataabertura.Enabled = False
            cmdCancelar.Enabled = False
            cmdPesquisar.Enabled = False
            cbooperadorabertura.Focus()
        End If
    End Sub

    Private Sub txtCodigo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyUp
        Select Case e.KeyCode
            ' Escape closes the form, and navigation keys leave the text untouched.
            Case Keys.Escape
                Me.Close()
            Case Keys.Right, Keys.Left, Keys.Down, Keys.Up, Keys.Enter, Keys.Delete, Keys.PageDown, Keys.PageUp, Keys.Insert, Keys.Tab, Keys.PrintScreen
                Exit Sub
        End Select
        ' KeyValue &H30-&H39 are the top-row digits, &H60-&H69 the keypad digits and &H8 is
        ' Backspace. The character of any other key is stripped from the text, ignoring case, so
        ' the code ends up holding digits only.
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And e.KeyValue <> Keys.Back Then
            ' The replace starts at position 1 with count -1, so every match is removed. For
            ' example, KeyValue 65 strips both "A" and "a".
            txtCodigo.Text = Replace(txtCodigo.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            ' The caret is put back at the end after the text is rewritten.
            txtCodigo.SelectionStart = Len(txtCodigo.Text)
        End If
    End Sub

    Private Sub txtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus
        ' Leaving the field restores the default field colour.
        txtCodigo.BackColor = vCorPadraoCampo
        If txtCodigo.Text.Trim = Nothing Or Not (IsNumeric(txtCodigo.Text)) Then Exit Sub
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        ' The fixed placeholder code marks a new record until a real id is written back after
        ' saving.
        txtCodigo.Text = "999999"
        txtCodigo_LostFocus(sender, e)
    End Sub

    Private Sub cmdIncluir_Click(sender As Object, e As EventArgs) Handles cmdIncluir.Click
        If Not (PodeIncluir(Me.Name)) Then
            MsgBox("Você não possui permissão para essa operação nesse formulário", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If

        ' Validation messages are collected here and shown together, and the save runs only if
        ' none were added.
        Dim sMsg As New StringBuilder
        sMsg.Append("")

        'Valida se o codigo inicial nao esta em branco
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Não existem dados para incluir", MsgBoxStyle.Critical, "Erro")
            txtCodigo.Text = "99999"
            If txtCodigo.Enabled = True Then
                txtCodigo.Focus()
            End If
            Exit Sub
        End If
        ' A False result from the previous-balance check aborts before any other checks.
        If Not checasaldoanterior(False) Then
            Exit Sub
        End If
        ' The operator and supervisor ids are read from labels and must be numeric. The passwords
        ' are only checked for being non-blank here.
        If Not IsNumeric(lbloperadorabertura.Text) Then
            sMsg.Append("Informe o operador do caixa")
        Else
            If txtsenhaoperador.Text.Trim = "" Then
                sMsg.Append("Informe a senha do operador do caixa")
            End If
        End If
        If Not IsNumeric(lblsupervisorabertura.Text) Then
            sMsg.Append("Informe o supervisor do caixa")
        Else
            If txtsenhasupervisor.Text.Trim = "" Then
                sMsg.Append("Informe a senha do supervisor")
            End If
        End If

        ' A failing grid validation aborts even when other messages are pending.
        If Not validarGrid() Then
            Exit Sub
        End If

        If sMsg.ToString <> "" Then
            MsgBox(sMsg.ToString, MsgBoxStyle.Information, Text)
        Else
            Dim clnCaixaAbertura As New clnCaixaAbertura
            ' The lookup by formatted date decides below whether this opening inserts a new record
            ' or edits an existing one.
            clnCaixaAbertura.Buscar("dataabertura", FormatoDataSql(dtpdataabertura.Text))
            clnCaixaAbertura.numerocaixa = txtnumerocaixa.Text.Trim
            clnCaixaAbertura.idcomputador = txtidcomputador.Text.Trim
            clnCaixaAbertura.dataabertura = CDate(dtpdataabertura.Text.Trim)
            clnCaixaAbertura.horarioabertura = mskhorarioabertura.Text.Trim
            clnCaixaAbertura.operadorabertura = CInt(lbloperadorabertura.Text.Trim)
            clnCaixaAbertura.supervisorabertura = CInt(lblsupervisorabertura.Text.Trim)
            ' Non-numeric amounts are reset to "0,00" so the CDec conversions below get a zero
            ' instead of failing.
            If Not IsNumeric(msksaldoinicialdinheiro.Text) Then
                msksaldoinicialdinheiro.Text = "0,00"
            End If
            If Not IsNumeric(msksaldoinicialcheque.Text) Then
                msksaldoinicialcheque.Text = "0,00"
            End If

            If Not IsNumeric(msksaldoinicialoutros.Text) Then
                msksaldoinicialoutros.Text = "0,00"
            End If

            If Not IsNumeric(lblsaldoinicialtotal.Text) Then
                lblsaldoinicialtotal.Text = "0,00"
            End If


            clnCaixaAbertura.saldoinicialdinheiro = CDec(msksaldoinicialdinheiro.Text.Trim)
            clnCaixaAbertura.saldoinicialcheque = CDec(msksaldoinicialcheque.Text.Trim)
            clnCaixaAbertura.saldoinicialoutros = CDec(msksaldoinicialoutros.Text.Trim)
            clnCaixaAbertura.saldoinicialtotal = CDec(lblsaldoinicialtotal.Text.Trim)
            Try
                'se achar atualiza senão, inclui/grava
                If clnCaixaAbertura.NumRegistros = 0 Then
                    clnCaixaAbertura.Gravar()
                    ' The new id is taken as BuscarCod() minus one. For example, a result of 43
                    ' writes "42" into the code field.
                    txtCodigo.Text = clnCaixaAbertura.BuscarCod() - 1
                    gravaLog(vUsuario, vOperador, Name, Text, OpLogAcao.incluir, "ABERTURA DO CAIXA DO DIA " & dtpdataabertura.Text.Trim, CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tbcaixa")
                Else
                    ' A record already exists for the date, so its id is reused and the record is
                    ' edited. The opening is logged as a probable duplicate from another station.
                    txtCodigo.Text = clnCaixaAbertura.idcaixa
                    clnCaixaAbertura.idcaixa = clnCaixaAbertura.idcaixa
                    clnCaixaAbertura.Editar()
                    gravaLog(vUsuario, vOperador, Name, Text, OpLogAcao.outro, "ABERTURA DO CAIXA DO DIA " & dtpdataabertura.Text.Trim & " QUE JÁ ESTAVA ABERTO ANTERIORMENTE (PROVÁVEL AÇÃO DUPLICADA EM OUTRA ESTAÇÃO)", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tbcaixa")
                End If
                ' Only an opening dated today sets vCaixaAberto. A past date leaves the flag as it
                ' was.
                If CDate(dtpdataabertura.Text) = CDate(Date.Today.ToString) Then
                    vCaixaAberto = True
                End If

                ' This second log entry is written in both branches.
                gravaLog(vUsuario, vOperador, Name, Text, OpLogAcao.outro, "ABERTURA DO CAIXA DO DIA " & dtpdataabertura.Text.Trim, CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tbcaixa")
                ' The grid is saved only after the header insert or edit has succeeded.
                gravarGrid()

                MsgBox("Caixa aberto com sucesso", MsgBoxStyle.Information, "Sucesso")
            Catch ex As Exception
                ' Any failure shows its message and clears the group but skips habbotoes, so the
                ' button state stays unchanged.
                MsgBox("Ocorreu o erro: " + ex.Message)
                LimparForm(GroupBox1)
                Exit Sub
            End Try
            LimparForm(GroupBox1)
            habbotoes(0, 1, 0)
        End If

    End Sub

End Class
