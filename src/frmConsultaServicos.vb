' Holds the designer-side half of a Windows Forms form that lists service orders. It declares the
' form's grid columns, radio buttons and checkbox as event-capable fields. It also keeps per-form
' state: status colors, paging counters, SMS settings, snapshot arrays and two datasets.
' Construction runs designer setup, and disposal releases the component container before the base
' form.
Imports MySql.Data.MySqlClient
Imports MileRo.ModRotinasBD
Imports System.Text
Imports System.Net.Sockets
Imports System.Data.SqlClient

Imports MessagingToolkit.QRCode.Codec
Imports CefSharp.WinForms
Imports OpenQA.Selenium
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Web.UI
Imports MileRo.ModRotinasBD.ModTelegram
Imports Telegram.Bot.Types
Imports WebEye.Controls.WinForms.WebCameraControl
Imports Telegram.Bot.Types.ReplyMarkups
Imports Telegram.Bot
Imports Npgsql

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmConsultaServicos
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' AndAlso skips the call when components is Nothing, and the container is released
            ' only when disposing is True.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, base disposal still runs if releasing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind to these columns through Handles clauses, and Friend exposes
    ''' them to the rest of the assembly.
    ''' </summary>
    Friend WithEvents telefone As DataGridViewTextBoxColumn
    Friend WithEvents celularcliente As DataGridViewTextBoxColumn
    Friend WithEvents marca As DataGridViewTextBoxColumn
    Friend WithEvents dataentrada As DataGridViewTextBoxColumn
    Friend WithEvents prometidopara As DataGridViewTextBoxColumn
    Friend WithEvents garantia As DataGridViewCheckBoxColumn
    Friend WithEvents status As DataGridViewTextBoxColumn
    Friend WithEvents entregarnocampo As DataGridViewCheckBoxColumn
    Friend WithEvents valor As DataGridViewTextBoxColumn
    Friend WithEvents dataentrega As DataGridViewTextBoxColumn
    Friend WithEvents entreguepara As DataGridViewTextBoxColumn
    Friend WithEvents pagonaentrega As DataGridViewCheckBoxColumn
    Friend WithEvents situacaopagamento As DataGridViewTextBoxColumn
    Friend WithEvents email As DataGridViewTextBoxColumn
    Friend WithEvents codcliente As DataGridViewTextBoxColumn
    Friend WithEvents imei As DataGridViewTextBoxColumn
    Friend WithEvents horimetro As DataGridViewTextBoxColumn
    Friend WithEvents placa As DataGridViewTextBoxColumn
    Friend WithEvents garantiaemdias As DataGridViewTextBoxColumn
    Friend WithEvents finalgarantia As DataGridViewTextBoxColumn
    Friend WithEvents motivaonaoaprovacao As DataGridViewTextBoxColumn
    Friend WithEvents statusmanual As DataGridViewTextBoxColumn
    Friend WithEvents qtd_dias As DataGridViewTextBoxColumn
    Friend WithEvents rbEntrega As System.Windows.Forms.RadioButton
    Friend WithEvents rbEntrada As System.Windows.Forms.RadioButton
    Friend WithEvents chklaboratorio As System.Windows.Forms.CheckBox

    Dim isMouseDown As Boolean = False
    Dim mouseOffset As Point
    ''' <summary>
    ''' Background colors keyed by order status. The awaiting-approval, awaiting-pickup and
    ''' awaiting-delivery entries all hold Gold, so those states look identical.
    ''' </summary>
    Dim vCorOrcNaoIniciado As System.Drawing.Color = Color.NavajoWhite
    Dim vCorOrcNaoRealizado As System.Drawing.Color = Color.OrangeRed
    Dim vCorOrcAguardaAprovacao As System.Drawing.Color = Color.Gold
    Dim vCorEmAndamento As System.Drawing.Color = Color.MediumTurquoise
    Dim vCorConcluido As System.Drawing.Color = Color.SpringGreen
    Dim vCorNaoAprovado As System.Drawing.Color = Color.Violet
    Dim vCorEntregue As System.Drawing.Color = Color.Silver
    Dim vCorAguardandoRetirada As System.Drawing.Color = Color.Gold
    Dim vCorAguardandoEntrega As System.Drawing.Color = Color.Gold
    Dim vNumPagina As Integer 'Var para controlar a qtd de paginas e n carregar todos os dados de uma vez
    ''' <summary>
    ''' Like vNumPagina, this starts at 0 until assigned.
    ''' </summary>
    Dim vUltimaPagina As Integer
    Dim vEnviarSMS As Boolean 'Var para verificar se vai mandar SMS ou não ao cliente
    Dim vCelularCliente As String 'Var com o numero do celular do cliente, para enviar o SMS
    ''' <summary>
    ''' One builder per form instance, so appended text accumulates until it is cleared.
    ''' </summary>
    Dim strMsgSMS As New StringBuilder 'Var para montar a msg do SMS
    Dim vTextoModem As String = "" 'Var de retorno para a janela de msg no proprio sistema
    Dim vmetodoenviosms As Integer
    Dim pChave As String

    ''' <summary>
    ''' Both arrays stay Nothing until assigned, so reading them earlier fails.
    ''' </summary>
    Dim vdadosoriginais As Array
    Dim vdadosatuais As Array

    ''' <summary>
    ''' Created with the form, giving each instance its own empty datasets.
    ''' </summary>
    Dim ds As New DataSet
    Dim dsPrc As New DataSet

    ''' <summary>
    ''' InitializeComponent runs first, so designer setup happens before any other construction
    ''' step.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
