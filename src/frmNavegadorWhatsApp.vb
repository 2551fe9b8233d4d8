' Opens WhatsApp Web in a Chromium browser control inside a panel, prefilled with a message giving
' the service order number and status read from frmOrdemServico. Loading first checks internet
' access and stops with an error box if there is none, leaving the panel empty. After the page
' loads, a script clicks the first element with a given class name. Closing clears the panel and
' disposes the browser. The same registry-writing version function as in the IMEI form is also
' present.
Imports Microsoft.Win32
Imports CefSharp
Imports CefSharp.WinForms
Imports CefSharp.WinForms.ChromiumWebBrowser

Public Class frmNavegadorWhatsApp
    Public WithEvents browser As ChromiumWebBrowser
    Private Sub frmNavegadorWhatsApp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Returning early leaves browser as Nothing, which the Closing handler checks before
        ' disposing.
        If ExisteConexaoInternet("https://www.google.com") = False Then
            MsgBox("Sem conexão com a internet. A OS não será atualizada na internet", MsgBoxStyle.Critical, Text)
            Exit Sub
        End If
        Dim message As String = ""
        ' vbLf splits the message into two lines; for order 15 with status Pronto it reads "Olá!
        ' Sua Ordem de Serviço nº 15", then "Está com o seguinte status: Pronto".
        message = "Olá! Sua Ordem de Serviço nº " + frmOrdemServico.txtCodigo.Text + vbLf +
            "Está com o seguinte status: " + frmOrdemServico.lblStatus.Text

        ' Only the text is passed through Uri.EscapeDataString, so the line break and accented
        ' characters arrive percent-encoded; the phone parameter is inserted verbatim, quotes
        ' included.
        Dim WHATS_WEB_URL As String = "https://web.whatsapp.com/send?phone='+5500900000000'" & "&text=" & Uri.EscapeDataString(message)

        ' The browser field holds the control placed on the panel and given the
        ' script.
        browser = New ChromiumWebBrowser(WHATS_WEB_URL)
        BrowserPanel.Controls.Add(browser)
        browser.Dock = DockStyle.Fill

        Dim script = "document.getElementsByClassName('_1E0Oz')[0].click();"
        ' Passing True runs the script only on the first completed page load, and because it
        ' indexes element 0, the click happens only if that class is present at that moment.
        browser.ExecuteScriptAsyncWhenPageLoaded(script, True)
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub frmNavegadorWhatsApp_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The control is taken off the panel before disposal so the panel does not keep a disposed
        ' child.
        BrowserPanel.Controls.Clear()
        If browser IsNot Nothing Then
            browser.Dispose()
        End If
    End Sub

    Private Function VerificaNavegador() As Boolean

        Try
            Dim browserVer As Integer
            Using webCtl As New WebBrowser()
                browserVer = webCtl.Version.Major
            End Using

            Dim registrarVer As Integer
            ' Same mapping as the IMEI form: for example major version 9 yields 9999, and 12
            ' yields 11000.
            If browserVer >= 11 Then
                registrarVer = 11000
            Else
                Select Case browserVer
                    Case 10
                        registrarVer = 10001
                    Case 9
                        registrarVer = 9999
                    Case 8
                        registrarVer = 8888
                    Case Else
                        registrarVer = 7000
                End Select
            End If

            Dim Key As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Internet Explorer\Main\FeatureControl\FEATURE_BROWSER_EMULATION", True)
            Key.SetValue(System.Diagnostics.Process.GetCurrentProcess().ProcessName + ".exe", registrarVer, RegistryValueKind.DWord)
            Key.Close()
            Return True

        Catch ex As Exception
            Return False
        End Try


    End Function
End Class
