Partial Public Class frmEtiquetas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The one shared FontDialogX serves this field as well. On OK, the family goes to the button
    ''' and to lblnf1, and the size goes to msktf1.
    ''' </summary>
    Private Sub btnfonte1_Click(sender As Object, e As EventArgs) Handles btnfonte1.Click
        Dim resp As DialogResult = FontDialogX.ShowDialog()
        If resp = DialogResult.OK Then
            btnfonte1.Text = FontDialogX.Font.Name
            lblnf1.Text = FontDialogX.Font.Name
            ' Font.Size is a Single put into Text. configBotao later reads it back with IsNumeric
            ' and CDec, and builds a font only when the value is above zero.
            msktf1.Text = FontDialogX.Font.Size
        End If
        resp = DialogResult.None
        ' This runs after Cancel too. It rebuilds the button's font and caption from lblnf1,
        ' msktf1 and chkbf1, so the caption set above is replaced.
        configBotao(1)
    End Sub

    ''' <summary>
    ''' Each field turns vCorDestaqueCampo while it has focus and returns to vCorPadraoCampo when it
    ''' loses focus.
    ''' </summary>
    Private Sub cboc5_GotFocus(sender As Object, e As EventArgs) Handles cboc5.GotFocus
        cboc5.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboc5_LostFocus(sender As Object, e As EventArgs) Handles cboc5.LostFocus
        cboc5.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cboc6_GotFocus(sender As Object, e As EventArgs) Handles cboc6.GotFocus
        cboc6.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboc6_LostFocus(sender As Object, e As EventArgs) Handles cboc6.LostFocus
        cboc6.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskalturacb_GotFocus(sender As Object, e As EventArgs) Handles mskalturacb.GotFocus
        ' Selecting everything on entry means the first key typed replaces the whole value.
        mskalturacb.SelectAll()
        mskalturacb.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskalturacb_KeyUp(sender As Object, e As KeyEventArgs) Handles mskalturacb.KeyUp
        ' Tab is ignored so that tabbing into the box does not reformat the text GotFocus has just
        ' selected.
        If e.KeyCode = Keys.Tab Then Exit Sub
        ' Every other key passes the box, the key event and the numbers 6 and 2 to FormataNum, and
        ' its result replaces the text.
        mskalturacb.Text = FormataNum(mskalturacb, 6, e, 2)
        ' Setting Text moves the caret, so it is put back at the end and typing keeps appending.
        mskalturacb.SelectionStart = Len(mskalturacb.Text)
    End Sub

    Private Sub mskalturacb_LostFocus(sender As Object, e As EventArgs) Handles mskalturacb.LostFocus
        mskalturacb.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskalturacb_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskalturacb.MaskInputRejected
    End Sub

    Private Sub msklarguracb_GotFocus(sender As Object, e As EventArgs) Handles msklarguracb.GotFocus
        msklarguracb.SelectAll()
        msklarguracb.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub msklarguracb_KeyUp(sender As Object, e As KeyEventArgs) Handles msklarguracb.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        msklarguracb.Text = FormataNum(msklarguracb, 6, e, 2)
        msklarguracb.SelectionStart = Len(msklarguracb.Text)
    End Sub

    Private Sub msklarguracb_LostFocus(sender As Object, e As EventArgs) Handles msklarguracb.LostFocus
        msklarguracb.BackColor = vCorPadraoCampo
    End Sub

    Private Sub msklarguracb_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles msklarguracb.MaskInputRejected
    End Sub

    ''' <summary>
    ''' The paper height and width boxes use the same highlight, select-all and KeyUp formatting as
    ''' the two boxes above, with the same arguments 6 and 2.
    ''' </summary>
    Private Sub mskalturapapel_GotFocus(sender As Object, e As EventArgs) Handles mskalturapapel.GotFocus
        mskalturapapel.SelectAll()
        mskalturapapel.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskalturapapel_KeyUp(sender As Object, e As KeyEventArgs) Handles mskalturapapel.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskalturapapel.Text = FormataNum(mskalturapapel, 6, e, 2)
        mskalturapapel.SelectionStart = Len(mskalturapapel.Text)
    End Sub

    Private Sub mskalturapapel_LostFocus(sender As Object, e As EventArgs) Handles mskalturapapel.LostFocus
        mskalturapapel.BackColor = vCorPadraoCampo
    End Sub

    Private Sub msklargurapapel_GotFocus(sender As Object, e As EventArgs) Handles msklargurapapel.GotFocus
        msklargurapapel.SelectAll()
        msklargurapapel.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub msklargurapapel_KeyUp(sender As Object, e As KeyEventArgs) Handles msklargurapapel.KeyUp
        ' As above, Tab is skipped so the selection made on focus stays intact.
        If e.KeyCode = Keys.Tab Then Exit Sub
        msklargurapapel.Text = FormataNum(msklargurapapel, 6, e, 2)
        msklargurapapel.SelectionStart = Len(msklargurapapel.Text)
    End Sub

    Private Sub msklargurapapel_LostFocus(sender As Object, e As EventArgs) Handles msklargurapapel.LostFocus
        msklargurapapel.BackColor = vCorPadraoCampo
    End Sub

End Class
