' Remaps keystrokes form-wide: Enter acts as Tab, other keys typed outside an empty txtCodigo call
' cmdAdd_Click, and a single quote becomes End.
Imports System.Net.Mail
Imports System.ServiceModel.Duplex
Imports MessagingToolkit.QRCode.Codec
Imports MySql.Data.MySqlClient

Partial Public Class frmContasAReceber
    Inherits System.Windows.Forms.Form

    Private Sub frmContasAReceber_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

        If e.KeyChar = Convert.ToChar(13) Then
            ' Enter is marked handled so the control never receives it, then moves focus onward.
            e.Handled = True
            SendKeys.Send("{TAB}") 'call sendkeys statement
        Else

            If ActiveControl.Name <> "txtCodigo" Then
                If txtCodigo.Text.Trim = "" Then
                    ' Exit Sub means the quote check below never runs for this key.
                    cmdAdd_Click(sender, e)
                    Exit Sub
                End If
            End If

        End If

        If e.KeyChar = Convert.ToChar(39) Then
            ' The quote is discarded rather than typed.
            e.Handled = True

            SendKeys.Send("{END}") 'call sendkeys statement
        End If

    End Sub

End Class
