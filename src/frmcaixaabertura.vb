' Partial form class that declares its child controls, holds a few form-level state fields, and
' builds and releases them. The WithEvents control fields, including the buttons, masked text
' boxes, combo box and a grid with typed columns, stay Nothing until InitializeComponent, called
' from the constructor, creates them. Dispose frees the designer's component container before
' handing off to the base Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmcaixaabertura
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnAddtbcaixadetalhes As System.Windows.Forms.Button
    Friend WithEvents btnSavetbcaixadetalhes As System.Windows.Forms.Button
    Friend WithEvents btnRemovetbcaixadetalhes As System.Windows.Forms.Button
    Friend WithEvents msksaldofinal As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblidcaixa As System.Windows.Forms.Label
    Friend WithEvents lblidcaixadetalhes As System.Windows.Forms.Label
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents lblidformaefetivapg As System.Windows.Forms.Label
    Friend WithEvents cboidformaefetivapg As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents msksaldoinicial As MaskedTextBox
    Friend WithEvents Label11 As Label
    ''' <summary>
    ''' Its columns are declared below. The descricao column is the only combo-box column among
    ''' them.
    ''' </summary>
    Friend WithEvents dgvsaldoanterior As DataGridView
    Friend WithEvents lblSaldoAnterior As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents saldoanteriorfinal As DataGridViewTextBoxColumn
    Friend WithEvents idcaixadetalhes As DataGridViewTextBoxColumn
    Friend WithEvents idcaixa As DataGridViewTextBoxColumn
    Friend WithEvents idformaefetivapg As DataGridViewTextBoxColumn
    Friend WithEvents descricao As DataGridViewComboBoxColumn
    Friend WithEvents saldoinicial As DataGridViewTextBoxColumn
    Friend WithEvents saldofinal As DataGridViewTextBoxColumn
    Friend WithEvents btnLog As Button
    Friend WithEvents ImageList4 As ImageList
    Friend WithEvents cmdreabrir As Button

    Dim isMouseDown As Boolean = False
    Dim mouseOffset As Point
    ''' <summary>
    ''' Both Array fields start as Nothing, so any reader must check them before indexing.
    ''' </summary>
    Dim vdadosoriginais As Array
    Dim vdadosatuais As Array
    ''' <summary>
    ''' These flags default to False until other code sets them.
    ''' </summary>
    Dim caixalogado As Boolean
    Dim supervisorlogado As Boolean

    ''' <summary>
    ''' Any access to a control before InitializeComponent runs would hit a Nothing reference.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only a disposing call touches managed components. The container may be Nothing when no
        ' component was placed in it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Form call still runs when the check above is skipped, so the form and its child
        ' controls are always released.
        MyBase.Dispose(disposing)
    End Sub
End Class
