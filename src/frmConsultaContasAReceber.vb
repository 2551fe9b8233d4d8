' Partial Windows Forms class for a receivables query screen. It declares the grid's columns and
' buttons, status colours, MySQL connection, adapter and DataSet fields, paging counters,
' per-status totals and SMS state. The constructor builds the controls through
' InitializeComponent, and Dispose releases the designer's component container before the base
' form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmConsultaContasAReceber
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnAdd As Button
    ''' <summary>
    ''' The checkbox column lets individual grid rows be marked; the text columns that follow hold
    ''' each record's fields.
    ''' </summary>
    Friend WithEvents selecao As DataGridViewCheckBoxColumn
    Friend WithEvents idcc As DataGridViewTextBoxColumn
    Friend WithEvents vencimento As DataGridViewTextBoxColumn
    Friend WithEvents numerodoc As DataGridViewTextBoxColumn
    Friend WithEvents tipodoc As DataGridViewTextBoxColumn
    Friend WithEvents datadoc As DataGridViewTextBoxColumn
    Friend WithEvents parcela As DataGridViewTextBoxColumn
    Friend WithEvents valor As DataGridViewTextBoxColumn
    Friend WithEvents cliente As DataGridViewTextBoxColumn
    Friend WithEvents historico As DataGridViewTextBoxColumn
    Friend WithEvents codcontabil As DataGridViewTextBoxColumn
    Friend WithEvents referencia As DataGridViewTextBoxColumn
    Friend WithEvents multa As DataGridViewTextBoxColumn
    Friend WithEvents juros As DataGridViewTextBoxColumn
    Friend WithEvents desconto As DataGridViewTextBoxColumn
    Friend WithEvents atualizacao As DataGridViewTextBoxColumn
    Friend WithEvents encargos As DataGridViewTextBoxColumn
    Friend WithEvents valoracobrar As DataGridViewTextBoxColumn
    Friend WithEvents valorpago As DataGridViewTextBoxColumn
    Friend WithEvents datapgamento As DataGridViewTextBoxColumn
    Friend WithEvents celularcliente As DataGridViewTextBoxColumn
    Friend WithEvents emailgeral As DataGridViewTextBoxColumn
    Friend WithEvents idcliente As DataGridViewTextBoxColumn
    Friend WithEvents Button1 As Button

    ''' <summary>
    ''' Drag state starts as not pressed, with mouseOffset at Point (0,0).
    ''' </summary>
    Dim isMouseDown As Boolean = False
    Dim mouseOffset As Point

    ''' <summary>
    ''' One highlight colour per status, as named in the trailing comments.
    ''' </summary>
    Dim vCorVencido As Color = Color.OrangeRed          '             Vencido 
    Dim vCorAVencer As Color = Color.MediumTurquoise    '             A Vencer
    Dim vCorVenceHoje As Color = Color.Gold             '             Vence Hoje
    Dim vCorRecebido As Color = Color.SpringGreen       '             Recebido
    Dim vCorOrcNaoIniciado As Color = Color.NavajoWhite '             Orçamento Não Iniciado (Branco)
    ''' <summary>
    ''' The connection, adapter and DataSet are Nothing until assigned.
    ''' </summary>
    Dim conn As MySql.Data.MySqlClient.MySqlConnection
    Dim dsGrid As DataSet
    Dim daGrid As MySql.Data.MySqlClient.MySqlDataAdapter
    ''' <summary>
    ''' Pages hold 10 records by default; pagAtual and totRegistros start at 0.
    ''' </summary>
    Dim tamPagina As Integer = 10, pagAtual As Integer, totRegistros As Integer
    ''' <summary>
    ''' Decimal totals start at 0, one for each status that has a colour above.
    ''' </summary>
    Dim vVencido As Decimal, vAVencer As Decimal, vVenceHoje As Decimal, vRecebido As Decimal
    Dim tipoCampo As Type
    Dim tipo As String
    Dim vEnviarSMS As Boolean
    Dim vCelularCliente As String

    ' SMS
    Dim strMsgSMS As New Text.StringBuilder
    ''' <summary>
    ''' Both arrays start as Nothing.
    ''' </summary>
    Dim vdadosoriginais As Array
    Dim vdadosatuais As Array
    Dim vTextoModem As String = ""
    Dim vmetodoenviosms As Integer
    Dim pChave As String

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control above is created there.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose (disposing True) and only if the
        ' container was created; the base Dispose runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
