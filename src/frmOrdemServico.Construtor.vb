' Holds the service-order form's shared state: contact e-mails, receipt printer name, edit and SMS
' flags, a browser driver, a print document with page counter, and an SMS text buffer, all created
' with the form; the constructor builds the designer controls and Dispose releases them.
Imports MileRo.CatWhats
Imports System.Text
Imports FluentFTP
Imports BarCode
Imports System.ComponentModel
Imports CefSharp
Imports CefSharp.WinForms
Imports System.Drawing.Printing
Imports Npgsql
Imports MessagingToolkit.QRCode.Codec
Imports Telegram.Bot
Imports Telegram.Bot.Types
Imports FonteCat

Partial Public Class frmOrdemServico
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Dim vEmailCliente As String = ""
    Dim vEmailContato As String = ""
    Dim vImpressoraCupom As String = ""
    Dim printer As New PrinterSettings
    Dim editouRegistro As Boolean = False
    Dim querSms As Boolean = True
    Dim bot As New Selenium.ChromeDriver
    Dim press As New Selenium.Keys
    Dim isMouseDown As Boolean = False
    Private WithEvents pdoc As New Printing.PrintDocument
    Dim paginaAtual As Integer = 1
    Dim MostrarCaixaDeImpressoras As Boolean = False

    Private strMsgSMS As New StringBuilder

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only on an explicit dispose, not when called from the
        ' finalizer path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
