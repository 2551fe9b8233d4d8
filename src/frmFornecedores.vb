' Partial form class that declares the form's controls plus private fields for mouse state and for
' snapshots of the screen's data; the controls are WithEvents fields so that handlers in the class
' can bind to them with Handles clauses.
Imports System.Data.SqlClient
Imports System.ServiceModel
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Imports BarcodeLib.Barcode.ITF14

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmFornecedores
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control instance to one moves any
    ''' Handles-bound handlers to that new instance.
    ''' </summary>
    Friend WithEvents cboStatus As ComboBox
    Friend WithEvents txtInscricaoMunicipal As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtObservacao As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents btnPesquisaPessoa As Button
    Friend WithEvents btnHoje As Button
    Friend WithEvents chkTransportadora As CheckBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnLog As Button
    Friend WithEvents Label65 As Label
    Friend WithEvents msksuframa As MaskedTextBox
    Friend WithEvents lblcodibge As Label
    Friend WithEvents lblCodTransportadoraPref As Label
    Friend WithEvents cboCodTransportadoraPref As ComboBox
    Friend WithEvents Button1 As Button
    Friend WithEvents mskTelefoneGeral As MaskedTextBox
    Friend WithEvents mskTelefoneFax As MaskedTextBox
    Friend WithEvents mskTelefoneCelular As MaskedTextBox

    Private isMouseDown As Boolean
    Private mouseOffset As Point
    'Guarda os dados originais da tela para verificar se houve alteracao nos dados

    Dim vdadosoriginais As Array
    ''' <summary>
    ''' A class-level Dim makes these fields Private; Array is untyped, so element types are only
    ''' known at run time.
    ''' </summary>
    Dim vdadosatuais As Array
    ''' <summary>
    ''' Holds Date.MinValue until assigned, which cannot be told apart from a real value equal to
    ''' that date.
    ''' </summary>
    Dim DataInclusao As Date
End Class
