' Builds the client form's designer controls on construction and, on disposal, frees the
' designer's component container before the base form disposes.
Imports System
Imports System.Drawing.Printing
Imports System.Drawing.Bitmap
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports System.Drawing.Image
Imports System.Windows.Forms
Imports BarCode
Imports BarCode.Qr
Imports Microsoft.Reporting.WinForms
Imports System.Net.Mail
Imports System.Drawing.Text
Imports MileRo.Funcoes
Imports FluentFTP
Imports System.Web.Script.Serialization
Imports System.Net.WebRequestMethods

Partial Public Class FrmClientes
    Inherits System.Windows.Forms.Form

    Dim isMouseDown As Boolean = False
    Dim vUltimaNaturezaJuridica As Int32 = 0

    ''' <summary>
    ''' Controls exist only after InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, not finalization; the Nothing check
        ' covers a form with no designer components.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
