' Handles activation and typing on the service order form: activation refocuses the code box and
' replays its lost-focus handler for numeric codes, while each key press marks the record edited,
' turns Enter into Tab, starts a new record when the code is empty, and drops apostrophes.
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports MileRo.clsFTP
Imports BarCodeSer
Imports MessagingToolkit.QRCode.Codec
Imports WebEye.Controls.WinForms.WebCameraControl
Imports Telegram
Imports System.Data.OleDb
Imports FluentFTP
Imports Selenium
Imports System.Web
Imports CefSharp
Imports System.Web.Script.Serialization

Partial Public Class frmOrdemServico
    Inherits System.Windows.Forms.Form

    Private Sub frmOrdemServico_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        If txtCodigo.Enabled = True Then txtCodigo.Focus()
        If IsNumeric(txtCodigo.Text) = True Then
            Call txtCodigo_LostFocus(sender, e)
        End If
    End Sub

    Private Sub frmOrdemServico_GotFocus(sender As Object, e As System.EventArgs) Handles Me.GotFocus

    End Sub

    Private Sub frmOrdemServico_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Set for every key, including Enter.
        editouRegistro = True
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        Else
            If Me.ActiveControl.Name <> "txtCodigo" Then
                If txtCodigo.Text.Trim = "" Then
                    ' The early exit means an apostrophe typed here skips the check below.
                    Call cmdAdd_Click(sender, e)
                    Exit Sub
                End If
            End If

        End If

        ' Character 39 is the apostrophe; it is discarded and the caret moves to the field's end.
        If e.KeyChar = Convert.ToChar(39) Then
            e.Handled = True
            SendKeys.Send("{END}")
        End If

    End Sub
End Class
