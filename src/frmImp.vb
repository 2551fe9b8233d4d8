' Declares a Windows Forms form that holds a ReportViewer alongside date pickers, labels, picture
' boxes and check boxes, and releases its component container when disposed. The control fields
' are Nothing until assigned, so the constructor calls InitializeComponent before anything else.
' Two Boolean flags start as True and an Integer field starts at 0 until other code in the class
' changes them.
Imports Microsoft.Reporting.WinForms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmImp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for disposable components; it may stay Nothing, which is why Dispose checks it
    ''' before disposing it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class bind to these controls' events, and assigning a
    ''' new object to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents ReportViewer1 As ReportViewer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblQtd As System.Windows.Forms.Label
    Friend WithEvents dpDataFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents dpDataInicial As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblCodInicial As System.Windows.Forms.Label
    Friend WithEvents lblCodFinal As System.Windows.Forms.Label
    Friend WithEvents lblCod1 As System.Windows.Forms.Label
    Friend WithEvents lblCod2 As System.Windows.Forms.Label
    Friend WithEvents chkDiretoImpressora As System.Windows.Forms.CheckBox
    Friend WithEvents lblNomeRpt As System.Windows.Forms.Label
    Friend WithEvents lblQtd2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblReferencia As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents lblcampo As System.Windows.Forms.Label
    Friend WithEvents lblvalor As System.Windows.Forms.Label
    Friend WithEvents lbltipo As System.Windows.Forms.Label
    Friend WithEvents lblparametro As System.Windows.Forms.Label
    Friend WithEvents lblparametro2 As System.Windows.Forms.Label
    Friend WithEvents lbltipo2 As System.Windows.Forms.Label
    Friend WithEvents lblvalor2 As System.Windows.Forms.Label
    Friend WithEvents lblcampo2 As System.Windows.Forms.Label
    Friend WithEvents lblparametro3 As System.Windows.Forms.Label
    Friend WithEvents lbltipo3 As System.Windows.Forms.Label
    Friend WithEvents lblvalor3 As System.Windows.Forms.Label
    Friend WithEvents lblcampo3 As System.Windows.Forms.Label
    Friend WithEvents lblparametro4 As System.Windows.Forms.Label
    Friend WithEvents lbltipo4 As System.Windows.Forms.Label
    Friend WithEvents lblvalor4 As System.Windows.Forms.Label
    Friend WithEvents lblcampo4 As System.Windows.Forms.Label
    Friend WithEvents chkSelecao As System.Windows.Forms.CheckBox
    Friend WithEvents chkGerarPDF As System.Windows.Forms.CheckBox
    Friend WithEvents chkNaoMostrar As System.Windows.Forms.CheckBox
    Friend WithEvents chkOrcamento As System.Windows.Forms.CheckBox
    Friend WithEvents lblordem As System.Windows.Forms.Label
    Friend WithEvents chkordem As System.Windows.Forms.CheckBox
    Friend WithEvents lblreferencia2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Both flags start True, so they read as on unless other code clears them.
    ''' </summary>
    Private vmostrarlogocupom As Boolean = True
    Private vmostrarqrcodecupom As Boolean = True
    ''' <summary>
    ''' Defaults to 0 until assigned.
    ''' </summary>
    Private vIdOsAtual As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit Dispose call, when disposing is True,
            ' and is skipped if it is Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base Form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
