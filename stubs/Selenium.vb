' Stand-in for SeleniumBasic (namespace Selenium), which drives a real Chrome and can't be had here.
' No browser is opened: the driver keeps the pages it was sent to (Pages) and what it was told to
' type (Typed), finds every element it is asked for, and Wait returns at once.
Namespace Selenium

    Public Class ChromeDriver
        Private baseUrl As String = ""

        Public ReadOnly Property Pages As New List(Of String)
        Public ReadOnly Property Typed As New List(Of String)
        Public ReadOnly Property Window As New Window

        Public Sub Start(browser As String, baseUrl As String)
            Me.baseUrl = baseUrl
        End Sub

        Public Sub [Get](url As String, timeout As Integer, raise As Boolean)
            Pages.Add(If(url.StartsWith("/"), baseUrl.TrimEnd("/"c) & url, url))
        End Sub

        Public Function FindElement(by As By, timeout As Integer, raise As Boolean) As WebElement
            Return New WebElement(Me)
        End Function

        Public Function FindElementByXPath(xpath As String, timeout As Integer, raise As Boolean) As WebElement
            Return New WebElement(Me)
        End Function

        Public Sub SendKeys(keys As String)
            Typed.Add(keys)
        End Sub

        Public Sub Wait(timems As Integer)
        End Sub

        Public Sub Close()
        End Sub
    End Class

    Public Class WebElement
        Private ReadOnly driver As ChromeDriver

        Friend Sub New(driver As ChromeDriver)
            Me.driver = driver
        End Sub

        Public Sub Click()
        End Sub

        Public Sub SendKeys(keys As String)
            driver.Typed.Add(keys)
        End Sub
    End Class

    Public Class Window
        Public Sub SetPosition(x As Integer, y As Integer)
        End Sub

        Public Sub SetSize(width As Integer, height As Integer)
        End Sub
    End Class

    Public Class By
        Public Shared Function XPath(expressao As String) As By
            Return New By
        End Function
    End Class

    Public Class Keys
        ''' <summary>
        ''' The one caller (frmOrdemServico.Teclado.vb, where its Imports Selenium makes Keys this class)
        ''' reads it as the Windows key code, ChrW(Keys.Enter).
        ''' </summary>
        Public Const Enter As System.Windows.Forms.Keys = System.Windows.Forms.Keys.Enter
    End Class

    Public Class Point
    End Class

End Namespace
