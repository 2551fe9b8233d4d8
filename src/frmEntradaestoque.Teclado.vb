' Form-level KeyPress turns Enter into a Tab and calls cmdAdd_Click on other keys when focus is
' outside an empty txtCodigo; Load sets the form's Tag, calls ConfigForm, fills the lookup combos
' and focuses txtCodigo; txtCodigo's KeyUp strips non-digit characters as they are typed.
Partial Public Class frmEntradaestoque
    Inherits System.Windows.Forms.Form

    Private Sub frmEntradaestoque_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        Else
            ' Any non-Enter key pressed while focus is outside txtCodigo and the code is blank
            ' calls cmdAdd_Click and returns before the Right-arrow check.
            If Not Me.ActiveControl.Name = "txtCodigo" Then
                If txtCodigo.Text.Trim = "" Then
                    cmdAdd_Click(sender, e)
                    Exit Sub
                End If

            End If
        End If

        ' Keys.Right is 39, so this matches a typed apostrophe (character 39), which is swallowed
        ' and sent as an End key.
        If e.KeyChar = Convert.ToChar(Keys.Right) Then
            e.Handled = True
            SendKeys.Send("{END}")
        End If

    End Sub

    Private Sub frmEntradaestoque_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Tag = "TBENTRADAESTOQUE"
        ConfigForm(Me)
        ' The wait cursor covers only the combo fills; MontaUf runs after it is reset.
        Me.Cursor = Cursors.WaitCursor
        EncheComboDesc(cbocodfornecedor, "tbfornecedores", "nomerazao", "codfornecedor", "nomerazao")
        EncheComboCondicao(cbocodtransportadora, "tbfornecedores", "nomerazao", 0, 6, "transportadora", "=", True)
        EncheComboDesc(cbocodproduto, "tbprodutos", "descricao", "codproduto", "descricao")
        EncheComboDesc(cboundcompra, "tbunidades", "sigla", "codunidade", "sigla")
        EncheComboDesc(cbocfop, "tbcfop", "cfop", "cfop", "cfop")
        Me.Cursor = Cursors.Default
        MontaUf(cboufplacaveiculo)
        txtCodigo.Focus()
        ' The log button is shown only when vAdmin equals "3".
        btnLog.Visible = vAdmin = "3"
    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtCodigo_KeyUp(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.LButton, Keys.RButton, Keys.MButton, Keys.Back, Keys.ShiftKey, Keys.Space
                Exit Sub
        End Select
        ' Runs on key release, so the typed character is already in the text. Any key outside the
        ' top-row and keypad digits strips every occurrence of the character matching its key code,
        ' in either case, from the whole field, not just the last one.
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And e.KeyValue <> Keys.Back Then
            ' Typing "a" gives KeyValue 65 (Keys.A), Chr(65) is "A", and the text comparison
            ' removes every "a" and "A".
            txtCodigo.Text = Replace(txtCodigo.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            txtCodigo.SelectionStart = Len(txtCodigo.Text)
        End If
    End Sub

End Class
