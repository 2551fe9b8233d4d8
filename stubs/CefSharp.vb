' Stand-in for CefSharp.WinForms.ChromiumWebBrowser (the Chromium browser control), which can't be
' had here: a plain control that keeps the address it was given and the scripts it was asked to run,
' and shows the address. No page is loaded and no script runs.
Namespace CefSharp.WinForms

    Public Class ChromiumWebBrowser
        Inherits Control

        Public ReadOnly Property Address As String
        Public ReadOnly Property Scripts As New List(Of String)

        Public Sub New()
            Me.New("")
        End Sub

        Public Sub New(address As String)
            Me.Address = address
            BackColor = Color.White
        End Sub

        Public Sub ExecuteScriptAsyncWhenPageLoaded(script As String, oneTime As Boolean)
            Scripts.Add(script)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, Address, Font, ClientRectangle, ForeColor, TextFormatFlags.WordBreak)
        End Sub
    End Class

End Namespace
