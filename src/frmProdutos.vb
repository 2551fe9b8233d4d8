' Declares the combo boxes for picking row and column variations and a grid whose text columns lay
' out one product's variation records, alongside private state that the rest of the partial form
' class frmProdutos can share.
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmProdutos
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cboidvariacaocoluna As ComboBox
    Friend WithEvents lblidvariacaolinha As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents cboidvariacaolinha As ComboBox
    ''' <summary>
    ''' The grid's columns that follow carry each variation's ids, its row and column item ids and
    ''' descriptions, barcode, reference, cost and unit value.
    ''' </summary>
    Friend WithEvents dgvtbprodutosvariacoes As DataGridView
    Friend WithEvents idprodutovariacao As DataGridViewTextBoxColumn
    Friend WithEvents idproduto As DataGridViewTextBoxColumn
    Friend WithEvents idvariacaoitemlinha As DataGridViewTextBoxColumn
    Friend WithEvents idvariacaoitemcoluna As DataGridViewTextBoxColumn
    Friend WithEvents descriacaoprodutoitemlinha As DataGridViewTextBoxColumn
    Friend WithEvents descriacaoprodutoitemcoluna As DataGridViewTextBoxColumn
    Friend WithEvents codigodebarras As DataGridViewTextBoxColumn
    Friend WithEvents referencia As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents valorcustoitem As DataGridViewTextBoxColumn
    Friend WithEvents valorunitarioitem As DataGridViewTextBoxColumn

    Private mouseOffset As Point
    Private vHouveAlteracaoFoto As Boolean
    ''' <summary>
    ''' One As clause covers both names, so both are typed Array and stay Nothing until assigned.
    ''' </summary>
    Private vdadosoriginais, vdadosatuais As Array
    ''' <summary>
    ''' Integer fields default to zero, so this reads 0 until code assigns it.
    ''' </summary>
    Private Vdepartamento As Integer

End Class
