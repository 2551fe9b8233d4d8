Partial Public Class frmClientecontratos
    Inherits System.Windows.Forms.Form

    Private Sub frmClientecontratos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then   'tecla enter =  chr(13) 
            e.Handled = True
            SendKeys.Send("{TAB}")
        Else
            ' A keystroke in any field other than the code box, while the code is blank, starts a
            ' new record instead of being typed.
            If Me.ActiveControl.Name <> "txtCodigo" Then
                If txtCodigo.Text.Trim = "" Then
                    cmdAdd_Click(sender, e)
                    ' Leaving here skips the apostrophe check below and leaves the key unhandled,
                    ' so it still reaches the control.
                    Exit Sub
                End If
            End If
        End If

        If e.KeyChar = Convert.ToChar(39) Then   'tecla Apostrofe =  ' Obs: Keys.Oem7 não funcionou
            e.Handled = True
            ' Consumes the apostrophe and moves the caret to the end of the current field.
            SendKeys.Send("{END}")
        End If
    End Sub

    Private Sub frmClientecontratos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The tag holds the table name, and the lowercase form is what goes into the log.
        Me.Tag = "TBCLIENTECONTRATOS"
        ' The log button is shown only for admin level "3".
        btnLog.Visible = (vAdmin = "3")
        configPerfilOs()
        ConfigForm(Me)
        EncheComboDesc(cbocodcliente, "tbclientes", "nomerazao", "codcliente", "nomerazao")
        EncheComboDesc(cboCodcondicoespgto, "tbcondicoespgto", "Descricao", "codcondicoespgto", "Descricao")

        ' Called directly so the screen starts in the same state as after a code change.
        txtCodigo_TextChanged(sender, e)
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, 1, "", 0, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
    End Sub

    Private Sub txtCodigo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.LButton Or Keys.RButton Or Keys.MButton Or Keys.Back Or Keys.ShiftKey Or Keys.Space
                Exit Sub
        End Select

        ' 48-57 are the top-row digits, 96-105 the keypad digits and 8 is Backspace. Any other key
        ' is stripped after it has already been typed, because KeyUp fires after the text changed.
        If (e.KeyValue < 48 Or e.KeyValue > 57) And (e.KeyValue < 96 Or e.KeyValue > 105) And e.KeyValue <> 8 Then
            txtCodigo.Text = Replace(txtCodigo.Text, Chr(e.KeyValue), "")
            ' Assigning Text moves the caret to the start, so it is put back at the end to keep
            ' typing in order.
            txtCodigo.SelectionStart = Len(txtCodigo.Text)
        End If
    End Sub

End Class
