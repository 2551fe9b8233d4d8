' Declares the controls and private state of a Windows Forms form as a designer-generated partial
' class. The controls are several groups of labels, a tab control with two pages, a grid with text
' and combo-box columns, a text box, a combo box and buttons. None of them has behaviour here.
' Because each is declared WithEvents, handlers in another part of the class can attach to them
' with Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmcaixamovimento
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The lblsaldoinicial labels and the lblSaldoFinal labels end in the same suffixes: total,
    ''' outros, cheque and dinheiro. Code that fills one group by suffix can fill the other the same
    ''' way.
    ''' </summary>
    Friend WithEvents lblsaldoinicialtotal As System.Windows.Forms.Label
    Friend WithEvents lblsaldoinicialoutros As System.Windows.Forms.Label
    Friend WithEvents lblsaldoinicialcheque As System.Windows.Forms.Label
    Friend WithEvents lblsaldoinicialdinheiro As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblsaldofinaltotal As System.Windows.Forms.Label
    Friend WithEvents lblSaldoFinalOutros As System.Windows.Forms.Label
    Friend WithEvents lblSaldoFinalCheque As System.Windows.Forms.Label
    Friend WithEvents lblSaldoFinalDinheiro As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnDetalhes As System.Windows.Forms.Button
    Friend WithEvents lbltotalsaidas As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lbltotalentradas As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtIdcc As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblIdespecie As System.Windows.Forms.Label
    Friend WithEvents cboNumBanco As System.Windows.Forms.ComboBox
    Friend WithEvents cmdRecibo As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents lblIdformaefetivapg As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgvtbcaixadetalhes As System.Windows.Forms.DataGridView
    Friend WithEvents lblentradas As System.Windows.Forms.Label
    Friend WithEvents lblsaidas As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblsaldoconfirmado As System.Windows.Forms.Label
    ''' <summary>
    ''' These fields hold DataGridView column objects, not controls. WithEvents on them only exposes
    ''' component-level events such as Disposed, not cell events.
    ''' </summary>
    Friend WithEvents idcaixamovimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents historico As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codcontabil As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents entrada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents saida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblidosadiantamento As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblsaldomovimento As System.Windows.Forms.Label
    Friend WithEvents idcaixa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idformaefetivapg As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' descricao is the only combo-box column. Each cell value must match an item in its list, or
    ''' the grid raises DataError when it paints that cell.
    ''' </summary>
    Friend WithEvents descricao As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents saldoinicial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents saldofinal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents operacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents saldofinalcalc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Saldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnLog As System.Windows.Forms.Button

    ''' <summary>
    ''' Dim at class level makes Private fields. Until other code sets them, the Booleans are False,
    ''' the Point is (0,0) and the Integer is 0.
    ''' </summary>
    Dim isMouseDown As Boolean
    Dim mouseOffset As Point
    Dim vcaixafechado As Boolean
    Dim vidcaixa As Integer
    ''' <summary>
    ''' Typed as the base Array class, these fields are Nothing until assigned. Their elements come
    ''' back as Object, so readers must convert each value before comparing or using it.
    ''' </summary>
    Dim vdadosoriginais As Array
    Dim vdadosatuais As Array
    Dim vNovoRegistro As Boolean
End Class
