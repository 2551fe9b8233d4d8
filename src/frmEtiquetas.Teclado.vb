' Keyboard handling and loading for the labels form: KeyPress turns Enter into Tab and an
' apostrophe into End, Load tags the form with its table name, shows btnLog only for admin level
' "3" and logs the access, and KeyUp on txtCodigo closes the form on Escape and strips non-digit
' characters.
Imports MySql.Data.MySqlClient

Partial Public Class frmEtiquetas
    Inherits System.Windows.Forms.Form

    Private Sub frmEtiquetas_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        Else
            ' Any other key pressed outside the code box while it is blank runs cmdAdd_Click, and
            ' the early exit skips the apostrophe handling below.
            If Me.ActiveControl.Name = "txtCodigo" Then
                'Do Nothing
            Else
                If txtCodigo.Text.Trim = "" Then
                    cmdAdd_Click(sender, e)
                    Exit Sub
                End If
            End If
        End If

        If e.KeyChar = Convert.ToChar(39) Then
            e.Handled = True
            SendKeys.Send("{END}")
        End If

    End Sub


    Private Sub frmEtiquetas_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Me.Tag = "TBETIQUETAS"

        btnLog.Visible = vAdmin = "3"
        ConfigForm(Me)

        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.acessar, "", 0, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower())

    End Sub

    Private Sub txtCodigo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.LButton, Keys.RButton, Keys.MButton, Keys.Back, Keys.ShiftKey, Keys.Space
                Exit Sub
        End Select

        ' s is True for keys outside both digit ranges; Keys.A (65) is in neither 48–57 nor
        ' 96–105.
        Dim s As Boolean = ((e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9))
        If s = True And (Not (e.KeyValue = Keys.Back)) Then
            ' The key code is turned back into a character and every copy of it, in either case, is
            ' removed from the code box.
            txtCodigo.Text = Replace(txtCodigo.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            ' Reassigning Text moves the caret, so it is put back at the end.
            txtCodigo.SelectionStart = Len(txtCodigo.Text)
        End If
    End Sub


End Class
