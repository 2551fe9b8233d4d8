' Windows Forms form class for accounts payable data entry. It declares the form's controls,
' releases the designer's component container on disposal, and keeps private fields for mouse
' state and two pairs of original and current data arrays. The constructor calls
' InitializeComponent before anything else can reach the controls.
Imports Npgsql
Imports Microsoft.Reporting.WinForms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmContasAPagar
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when called from the finalizer, where managed objects must not be
        ' touched, and components stays Nothing when the form has no non-visual components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs on every path, so the form's own handle and controls are released
        ' even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls, and assigning a new instance to a
    ''' field moves its handlers to that instance.
    ''' </summary>
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboformacobranca As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents mskvalor As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents mskjurosperc As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mskmultaperc As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents mskdescontoperc As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtnossonumero As System.Windows.Forms.TextBox
    Friend WithEvents txtnumerodoc As System.Windows.Forms.TextBox
    Friend WithEvents txthistorico As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSoma As System.Windows.Forms.Button
    Friend WithEvents Label31 As Label
    Friend WithEvents lblMontante As Label
    Friend WithEvents cboNumBanco As ComboBox
    Friend WithEvents txtnumcheque As TextBox
    Friend WithEvents btnLog As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnRepetir As Button
    Friend WithEvents lblIdformaefetivapg As Label
    Friend WithEvents chksomar As CheckBox

    Private isMouseDown As Boolean = False
    Private mouseOffset As Point

    ''' <summary>
    ''' Typed as System.Array with no element type, so each field is Nothing until something assigns
    ''' it.
    ''' </summary>
    Private vdadosoriginais As Array
    Private vdadosatuais As Array

    Private vdadosoriginais2 As Array
    Private vdadosatuais2 As Array

    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents fields are set before any caller or
    ''' handler uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
