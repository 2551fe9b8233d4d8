' Declares the designer-managed half of a Windows Forms form: field references for its labels,
' text and masked boxes, combo boxes, check boxes, buttons, a tooltip and a set of grid text
' columns, plus a few private state fields and a constructor. The constructor runs
' InitializeComponent, the routine where the Windows Forms designer creates these controls and
' assigns the fields. Importing the clsPrincipal, clsSQL and clsFuncoesGlobais types lets their
' shared members be called here without qualifying them by type name.
Imports MileRo.clsPrincipal
Imports MileRo.clsSQL
Imports MileRo.clsFuncoesGlobais
Imports System.Data.OleDb
Imports System.Environment
Imports Microsoft.Reporting.WinForms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmChamados
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is declared WithEvents, so handlers in the class that use Handles clauses
    ''' are attached when the field is assigned and detached if it is later reassigned.
    ''' </summary>
    Friend WithEvents mskhorarioprevisto As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents lblcodtecnico As System.Windows.Forms.Label
    Friend WithEvents cbocodtecnico As System.Windows.Forms.ComboBox
    Friend WithEvents chkconfirmado As System.Windows.Forms.CheckBox
    Friend WithEvents mskvalordeslocamento As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkatendimentogarantia As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtlocalparaatendimento As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtinstrucoes As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtnumerochamadoaux As System.Windows.Forms.TextBox
    Friend WithEvents txtcidade As System.Windows.Forms.TextBox
    Friend WithEvents lblprotocolo As System.Windows.Forms.Label
    Friend WithEvents btnConfirmarOperacao As System.Windows.Forms.Button
    Friend WithEvents lblidchamadositens As System.Windows.Forms.Label
    Friend WithEvents cmdImprimir As System.Windows.Forms.Button
    Friend WithEvents btnAtendimento As System.Windows.Forms.Button
    Friend WithEvents txttelefonecontato As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnaddItem As System.Windows.Forms.Button
    Friend WithEvents mskhorarioatendimento As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents mskAtendimento As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents cboHorario As System.Windows.Forms.ComboBox
    Friend WithEvents lblidclientecontratoitem As System.Windows.Forms.Label
    Friend WithEvents mskplaca As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    ''' <summary>
    ''' These DataGridViewTextBoxColumn fields hold column objects, not values; the value for a
    ''' given row is read through that row's Cells collection.
    ''' </summary>
    Friend WithEvents idchamadositens As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nrserie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nrpatrimonio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents placa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descdefeitoreclamado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iddefeitoreclamado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codtipoequipamento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idclientecontratoitem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkMostrarValores As System.Windows.Forms.CheckBox

    Private isMouseDown As Boolean = False
    Private mouseOffset As Point
    ''' <summary>
    ''' Both fields are typed as the base Array class, so their elements come back as Object and
    ''' need conversion, and both stay Nothing until assigned.
    ''' </summary>
    Private vdadosoriginais As Array
    Private vdadosatuais As Array
    Private vPrimeiroEquipamento As Integer = 0

    ''' <summary>
    ''' Control fields are Nothing until InitializeComponent returns, so any setup that touches them
    ''' must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
