' Shows a web page in an embedded WebBrowser control for checking a device IMEI, and closes on the
' exit button. On load it either opens the configured link vLinkConsultaIMEI directly or, when
' that link equals one specific address, opens it with a token query and fills in the IMEI from
' the service order form once the page finishes loading. A separate function picks a value from
' the installed WebBrowser version and writes it to the current user's registry under this
' process's executable name.
Imports Microsoft.Win32
Imports System.Data.OleDb

Public Class frmNavegadorImei


    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub frmNavegadorImei_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only an exact string match takes the autofill path; any other text, even the same
        ' address with a trailing slash, is simply navigated to.
        If vLinkConsultaIMEI = "https://www.consultaserialaparelho.com.br/public-web/homeSiga" Then
            webb1.Navigate("https://www.consultaserialaparelho.com.br/public-web/homeSiga?token=2015001")

            ' The IMEI is read once here, before navigation finishes, so the handler captures this
            ' value rather than rereading the order form later.
            Dim imei As String = ""
            imei = frmOrdemServico.txtimei.Text
            AddHandler webb1.DocumentCompleted,
                Sub(s As Object, ev As WebBrowserDocumentCompletedEventArgs)
                    Try
                        webb1.Document.GetElementById("form:imeiInput").SetAttribute("value", imei)
                    Catch ex As Exception

                    End Try
                End Sub

        Else
            webb1.Navigate(vLinkConsultaIMEI)
        End If


    End Sub

    Private Function VerificaNavegador() As Boolean

        Try
            Dim browserVer As Integer
            Using webCtl As New WebBrowser()
                browserVer = webCtl.Version.Major
            End Using
            Dim registrarVer As Integer
            ' Every version from 11 up gets the same value; for example version 10 gives 10001,
            ' and anything below 8 falls to 7000.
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

            ' OpenSubKey returns Nothing when the key is absent, so Key.SetValue then throws and
            ' the function returns False through the Catch.
            Dim Key As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Internet Explorer\Main\FeatureControl\FEATURE_BROWSER_EMULATION", True)
            Key.SetValue(System.Diagnostics.Process.GetCurrentProcess().ProcessName + ".exe", registrarVer, RegistryValueKind.DWord)
            Key.Close()
            Return True

        Catch ex As Exception
            Return False
        End Try


    End Function

End Class
