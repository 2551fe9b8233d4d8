' Declares the designer-managed part of a Windows Forms form: the masked text boxes, labels,
' buttons, check box, image list and tooltip it shows, plus the private fields that hold its
' state. As a partial class, these members belong to the same class as the form's other part.
' Nothing here runs logic; it only declares members.
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports System.Text
Imports System.IO.Ports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrcamentoServicoRapido
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These controls are declared Friend WithEvents, so handlers in this class can bind to their
    ''' events through Handles clauses, and other code in the same assembly can reach them.
    ''' </summary>
    Friend WithEvents mskPrazoPgDias As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskAcrescimoPg As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskDescontoPg As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblPrazoMaximoPg As System.Windows.Forms.Label
    Friend WithEvents lblPercAcrescimoPg As System.Windows.Forms.Label
    Friend WithEvents lblPercDescontoPg As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lbladiantamento As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents lblgarantia As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents mskAcrescimoServ As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskDescontoServ As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lblPercAcrescimoServ As System.Windows.Forms.Label
    Friend WithEvents lblPercDescontoServ As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents lblTotalGeral As System.Windows.Forms.Label
    Friend WithEvents lblTotalOrcamento As System.Windows.Forms.Label
    Friend WithEvents lblValorServicos As System.Windows.Forms.Label
    Friend WithEvents lblValorPecas As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cmdAlterar As System.Windows.Forms.Button
    Friend WithEvents btnImprimir As System.Windows.Forms.Button
    Friend WithEvents chkCupom As System.Windows.Forms.CheckBox
    Friend WithEvents btnEmail As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents cmdExcluir As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label10 As Label
    Friend WithEvents txtCodigo As TextBox
    Friend WithEvents lblStatus As Label
    Friend WithEvents lblIdOrcamento As Label
    Friend WithEvents lblidosintervencoes As Label
    Friend WithEvents lblCodCliente As Label
    Friend WithEvents lblchave As Label

    ''' <summary>
    ''' None of the fields below has an initializer. Until they are assigned, the strings, arrays
    ''' and StringBuilder are Nothing, the Booleans are False and the numeric fields are zero.
    ''' </summary>
    Private mStatus As String
    ''' <summary>
    ''' These fields are typed as plain System.Array, so the declaration fixes neither element type
    ''' nor length. They come in matching originais/atuais pairs: general, Int, Pec and Orc.
    ''' </summary>
    Private vdadosoriginais As Array
    Private vdadosatuais As Array
    Private vCodEquipamento As Integer
    Private vdadosoriginaisInt As Array
    Private vdadosatuaisInt As Array
    Private vdadosoriginaisPec As Array
    Private vdadosatuaisPec As Array
    Private vdadosoriginaisOrc As Array
    Private vdadosatuaisOrc As Array
    Private vEnviarSMS As Boolean
    Private vCelularCliente As String
    ''' <summary>
    ''' This field stays Nothing until a StringBuilder is created, so appending to it before then
    ''' raises a NullReferenceException.
    ''' </summary>
    Private strMsgSMS As System.Text.StringBuilder
    Private vPrimeiroAcesso As Boolean
    Private vCondicaoPadraoCliente As Integer
    ''' <summary>
    ''' As a Decimal rather than a Double, this value holds base-10 amounts such as 0.1 exactly, so
    ''' sums of them do not drift.
    ''' </summary>
    Private mAdiantamento As Decimal
End Class
