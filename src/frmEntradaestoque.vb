' Declares the controls and private state of a Windows Forms form used for stock entry. It covers
' buttons, check boxes, a combo box, labels, masked text boxes and DataGridView columns. The form
' derives from Form, and these Friend WithEvents fields let any method with a matching Handles
' clause receive the controls' events. Only field declarations appear here; the private fields
' start at their type defaults until code assigns them.
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Imports Telegram.Bot.Types.InputFiles
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEntradaestoque
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field rewires its Handles-bound handlers whenever the field is reassigned,
    ''' so replacing a control instance keeps its events connected.
    ''' </summary>
    Friend WithEvents cbocfop As System.Windows.Forms.ComboBox
    Friend WithEvents lblDataAtualizacaoestoque As System.Windows.Forms.Label
    Friend WithEvents btnAtualizaEstoque As System.Windows.Forms.Button
    Friend WithEvents btnAtualizaFinanceiro As System.Windows.Forms.Button
    Friend WithEvents btnImprimir As System.Windows.Forms.Button
    Friend WithEvents cmdImpNfe As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnImportarXML As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents txtNomeArquivo As System.Windows.Forms.TextBox
    Friend WithEvents txtid As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents chkAtualizarCaixa As System.Windows.Forms.CheckBox
    Friend WithEvents idpedidoprodutos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codprodfornecedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents qtd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unitario As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A check box column's cell Value stays Nothing until it is set or ticked, so code reading it
    ''' should not assume a Boolean is always present.
    ''' </summary>
    Friend WithEvents controlaritensunitarios As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents chkAtuPrecoVenda As System.Windows.Forms.CheckBox
    Friend WithEvents btnLog As System.Windows.Forms.Button
    Friend WithEvents lblfatorconversao As System.Windows.Forms.Label
    Friend WithEvents lblundvenda As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnadditemfatura As System.Windows.Forms.Button
    Friend WithEvents lblidentradaestoquefaturas As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents cboreferentea As System.Windows.Forms.ComboBox
    Friend WithEvents lblDataAtualizacaofatura As System.Windows.Forms.Label
    ''' <summary>
    ''' By default, MaskedTextBox.Text includes literal mask characters depending on TextMaskFormat,
    ''' so parsing it as a number or date must account for those characters.
    ''' </summary>
    Friend WithEvents mskmulta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents mskmoradia As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents mskvencimento As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskvalor As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtnumero As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The seven column fields that follow belong to dgv2 in the designer layout.
    ''' </summary>
    Friend WithEvents dgv2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nTituloFatura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vencimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mora As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents multa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents referentea As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Boolean defaults to False and Point is a value type, so mouseOffset starts at (0,0) until
    ''' assigned.
    ''' </summary>
    Private isMouseDown As Boolean
    Private mouseOffset As Point
    Private incluirproduto As Boolean
    ''' <summary>
    ''' This starts as Nothing, and in VB an equality test against "" treats Nothing as equal.
    ''' </summary>
    Private extensao As String
    ''' <summary>
    ''' Typed only as Array, these have no element type, so reading elements needs GetValue or late
    ''' binding, and both are Nothing until assigned.
    ''' </summary>
    Private vdadosoriginais As Array
    Private vdadosatuais As Array

End Class
