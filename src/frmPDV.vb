' Declares, as one part of a designer-generated partial form class, its buttons, labels, a
' checkbox and data-grid text columns, plus private fields that keep pricing, discount, quote and
' printing state between the class's other members; no methods are defined here.
Imports Npgsql
Imports System.Drawing.Imaging
Imports BarCode

Imports System.Web.Script.Serialization
'para a integração de controle de alcoolico
Imports CefSharp
Imports CefSharp.WinForms


Imports Telegram.Bot
Imports Telegram.Bot.Args
Imports Telegram.Bot.Types
Imports Telegram.Bot.Types.Enums
Imports Telegram.Bot.Types.ReplyMarkups


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPDV
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents Button6 As Button
    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in this class attach to these controls' events,
    ''' and assigning a new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents chkInativo As CheckBox
    Friend WithEvents Button7 As Button
    Friend WithEvents lblLargura As Label
    Friend WithEvents lblaltura As Label
    Friend WithEvents lblidprodutovariacao As Label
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
    Friend WithEvents perecivel As DataGridViewTextBoxColumn
    Friend WithEvents idprodutovariacao As DataGridViewTextBoxColumn
    Friend WithEvents Label11 As Label

    ''' <summary>
    ''' Class-level Dim fields are private and start at zero, False or Nothing, so code that reads
    ''' them before assigning them gets those defaults.
    ''' </summary>
    Dim mDesconto As Decimal
    Dim mAcrescimo As Decimal
    Dim mPrazodias As Integer
    Dim EhVendedor As Boolean
    Dim mVenda As Boolean
    'USADOS PARA CALCULAR DESCONTO E ACRESCIMO
    Dim vdadosoriginais As Array ' armazena os dados dos produtos recebidos
    ''' <summary>
    ''' Both arrays are untyped System.Array and stay Nothing until filled, so access to their
    ''' elements is late-bound.
    ''' </summary>
    Dim vdadosatuais As Array 'armazena os dados calculados
    Dim vPodeDarDesconto As Boolean
    Dim vVlUnitarioOriginal As Double
    Dim vVlDesconto As Double

    ''' <summary>
    ''' Kept as text, so sorting or comparing it works on the string unless it is parsed first.
    ''' </summary>
    Dim vDataOrcamento As String
    Dim vbloqorcamentoestoquezero As Boolean
    Dim vbloqvendaestoquezero As Boolean
    Dim vpermitirvendaaprazoconsumidor As Boolean

    Dim dsPrint As DataSet
    Dim qtdRegistros As Integer
    Dim RelatorioTitulo As String
    Dim DefaultPrinterName As String

End Class
