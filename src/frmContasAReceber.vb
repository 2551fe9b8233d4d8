' Designer-generated partial class of a Windows Form that declares the form's controls as
' event-bound fields, plus a few private fields for mouse state and two pairs of array snapshots.
' The constructor builds the controls through InitializeComponent, and Dispose releases the shared
' components container before handing off to the base Form cleanup.
Imports System.ComponentModel
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmContasAReceber
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class handle these controls' events with Handles clauses,
    ''' and assigning a new control to a field moves those handlers from the old control to the new
    ''' one.
    ''' </summary>
    Friend WithEvents txtnossonumero As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents mskdatapgamento As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cbotipobaixa As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents mskjuros As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents mskmulta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents mskdesconto As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskvalorpago As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cboformapagamento As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtnumcheque As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lblidorcamento As System.Windows.Forms.Label
    Friend WithEvents lblidos As System.Windows.Forms.Label
    Friend WithEvents cboespecie As System.Windows.Forms.ComboBox
    Friend WithEvents cmdPgto As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents lblMontante As System.Windows.Forms.Label
    Friend WithEvents btnSoma As System.Windows.Forms.Button
    Friend WithEvents lblNomeRazao As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtcodcliente As System.Windows.Forms.TextBox
    Friend WithEvents cmdBoleto As System.Windows.Forms.Button
    Friend WithEvents cboNumBanco As System.Windows.Forms.ComboBox
    Friend WithEvents btnLog As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnPromissoria As System.Windows.Forms.Button
    Friend WithEvents lblIdformaefetivapg As System.Windows.Forms.Label
    Friend WithEvents btnRepetir As System.Windows.Forms.Button
    Friend WithEvents mskencargosperc As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents mskEncargos As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents chksomar As System.Windows.Forms.CheckBox
    Friend WithEvents lblidccunica As System.Windows.Forms.Label
    Friend WithEvents lblidaviso As System.Windows.Forms.Label
    Friend WithEvents chkAgrupamento As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Dim at class level makes this field Private, the same as the fields declared with Private
    ''' below it.
    ''' </summary>
    Dim isMouseDown As Boolean = False
    Private mouseOffset As Point
    ''' <summary>
    ''' These untyped System.Array fields stay Nothing until code assigns them, so any read before
    ''' that must allow for Nothing.
    ''' </summary>
    Private vdadosoriginais As Array
    Private vdadosatuais As Array
    Private vdadosoriginais2 As Array
    Private vdadosatuais2 As Array

    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents fields hold their controls before any
    ''' later constructor code or event handler uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components is only released on an explicit Dispose (disposing True), not during
        ' finalization, and the Nothing check covers a form that never created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the base Form cleanup is never skipped.
        MyBase.Dispose(disposing)
    End Sub

End Class
