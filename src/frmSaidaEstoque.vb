' Declares the designer half of a Windows Forms form: one field per control, among them buttons,
' labels, masked text boxes, check boxes, a tab control with two pages and the columns of a data
' grid, plus private fields for per-form state. Because the class is Partial, these declarations
' merge with every other Partial frmSaidaEstoque declaration in the assembly into one type.
' Control fields are Friend WithEvents, so Handles clauses in the class can bind to their events
' and code elsewhere in the assembly can reach them. Until assigned, the private fields hold their
' type defaults: False, zero or Nothing.
Imports Npgsql
Imports Telegram.Bot
Imports Telegram.Bot.Args
Imports MySql.Data.MySqlClient
Imports MileRo.clsUtil
Imports System.Data.OleDb


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSaidaEstoque
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Disposing an IContainer disposes every component added to it, so anything registered here is
    ''' released together with it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' When a WithEvents field is reassigned, its Handles-bound handlers move to the new control,
    ''' and setting the field to Nothing detaches them.
    ''' </summary>
    Friend WithEvents btnAdicionaProduto As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPesqCliente As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblTelefone As System.Windows.Forms.Label
    Friend WithEvents lblUf As System.Windows.Forms.Label
    Friend WithEvents lblCidade As System.Windows.Forms.Label
    Friend WithEvents lblCep As System.Windows.Forms.Label
    Friend WithEvents lblbairro As System.Windows.Forms.Label
    Friend WithEvents lblEndereco As System.Windows.Forms.Label
    Friend WithEvents lblCpfCnpj As System.Windows.Forms.Label
    Friend WithEvents lblNomeRazao As System.Windows.Forms.Label
    Friend WithEvents lblInscricaoEstadual As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents lblCodCondicaoPg As System.Windows.Forms.Label
    Friend WithEvents lblCodCliente As System.Windows.Forms.Label
    Friend WithEvents mskValidade As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskUnitarioProduto As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblCodUnd As System.Windows.Forms.Label
    Friend WithEvents lblHash As System.Windows.Forms.Label
    Friend WithEvents lblItem As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblValorTotalOperacao As System.Windows.Forms.Label
    Friend WithEvents lblValorTotalPg As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents picLogo As PictureBox
    Friend WithEvents lblidfoto As Label
    Friend WithEvents chkCancelar As CheckBox
    Friend WithEvents Label5 As Label
    Friend WithEvents lblund As Label
    Friend WithEvents lblSaldoCliente As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents lblcodprodutograde As Label
    Friend WithEvents lblqtdparcelas As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblprecocusto As Label
    Friend WithEvents lblIdLote As Label
    Friend WithEvents btnLog As Button
    Friend WithEvents chkInativo As CheckBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents txtobservacoes As TextBox
    Friend WithEvents lblLargura As Label
    Friend WithEvents lblaltura As Label
    Friend WithEvents lblidprodutovariacao As Label
    ''' <summary>
    ''' These fields reference grid columns. In the text columns, each cell holds its value as an
    ''' Object, and perecivel below is the only check box column, whose cells show a Boolean state.
    ''' </summary>
    Friend WithEvents item As DataGridViewTextBoxColumn
    Friend WithEvents descricao As DataGridViewTextBoxColumn
    Friend WithEvents qtd As DataGridViewTextBoxColumn
    Friend WithEvents und As DataGridViewTextBoxColumn
    Friend WithEvents desconto As DataGridViewTextBoxColumn
    Friend WithEvents unitario As DataGridViewTextBoxColumn
    Friend WithEvents total As DataGridViewTextBoxColumn
    Friend WithEvents codigo As DataGridViewTextBoxColumn
    Friend WithEvents codigodebarras As DataGridViewTextBoxColumn
    Friend WithEvents descricaoamp As DataGridViewTextBoxColumn
    Friend WithEvents undvenda As DataGridViewTextBoxColumn
    Friend WithEvents foto01 As DataGridViewTextBoxColumn
    Friend WithEvents precocusto As DataGridViewTextBoxColumn
    Friend WithEvents casasdecimais As DataGridViewTextBoxColumn
    Friend WithEvents perecivel As DataGridViewCheckBoxColumn
    Friend WithEvents idprodutovariacao As DataGridViewTextBoxColumn
    Friend WithEvents Label26 As Label
    Friend WithEvents mskPercAcrescimoPg As MaskedTextBox
    Friend WithEvents mskPercDescontoPg As MaskedTextBox

    ''' <summary>
    ''' At class level, Dim makes a field Private, so this Boolean starts False and the Point starts
    ''' at (0, 0).
    ''' </summary>
    Dim isMouseDown As Boolean
    Dim mouseOffset As Point

    ''' <summary>
    ''' In VB.NET one As clause types every name in its list, so mDesconto and mAcrescimo are both
    ''' Decimal and both start at 0.
    ''' </summary>
    Dim mDesconto, mAcrescimo As Decimal
    Dim mPrazodias As Integer

    ''' <summary>
    ''' The shared As clause makes both names Boolean, and each starts False.
    ''' </summary>
    Dim EhVendedor, mVenda As Boolean
    ''' <summary>
    ''' Typed as System.Array, these fields accept an array of any element type and rank. They stay
    ''' Nothing until assigned, so indexing them before then throws NullReferenceException.
    ''' </summary>
    Dim vdadosoriginais As Array
    Dim vdadosatuais As Array
    Dim vPodeDarDesconto As Boolean
    ''' <summary>
    ''' Unlike the Decimal fields above, Double is binary floating point, so a value such as 0.1 is
    ''' stored only approximately.
    ''' </summary>
    Dim vVlUnitarioOriginal As Double
    Dim vVlDesconto As Double

    Dim vbloqorcamentoestoquezero As Boolean
    Dim vbloqvendaestoquezero As Boolean
    Dim vpermitirvendaaprazoconsumidor As Boolean
    Dim vCasasDecimais As Integer
    Dim vPerecivel As Boolean
    Dim vKitProdutos As Boolean
    Dim vEncontrouVariacaoPeloCodigoDeBarras As Boolean
End Class
