' Declares one part of a partial Windows Forms class: the form's controls and its form-level
' state. The Imports bring in printing, drawing, web and Telegram bot namespaces for use anywhere
' in the class. The controls are Friend WithEvents fields, so handlers declared with Handles can
' bind to them and code in the same assembly can reach them. The fields in the Declarações region
' are instance state that any method of the form can read or change.
Imports MileRo.AcoesGlobais
Imports MileRo.ClassesDiversas
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Text
Imports System.ComponentModel
Imports System.Web
Imports System.Drawing.Imaging
Imports System.Environment
Imports Telegram.Bot
Imports Telegram.Bot.Types
Imports Telegram.Bot.Types.ReplyMarkups


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrdemServico
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The grid and its five columns (idhistorico to texto) are separate fields, so code can refer
    ''' to a column directly instead of looking it up by index or name.
    ''' </summary>
    Friend WithEvents dgvtbhistorico As DataGridView
    Friend WithEvents Label75 As Label
    Friend WithEvents lbldataultimosms2 As Label
    Friend WithEvents Label77 As Label
    Friend WithEvents lbldataultimoemail2 As Label
    Friend WithEvents Label82 As Label
    Friend WithEvents Label83 As Label
    Friend WithEvents cboassunto As ComboBox
    Friend WithEvents Label84 As Label
    Friend WithEvents txttexto As TextBox
    Friend WithEvents btnAddtbhistorico As Button
    Friend WithEvents lblidhistorico As Label
    Friend WithEvents Label62 As Label
    Friend WithEvents LblEquipamento4 As Label
    Friend WithEvents Label73 As Label
    Friend WithEvents lblCliente4 As Label
    Friend WithEvents idhistorico As DataGridViewTextBoxColumn
    Friend WithEvents idos_resumo As DataGridViewTextBoxColumn
    Friend WithEvents data_contato As DataGridViewTextBoxColumn
    Friend WithEvents horario_contato As DataGridViewTextBoxColumn
    Friend WithEvents texto As DataGridViewTextBoxColumn
    Friend WithEvents lblidcliente As Label
    Friend WithEvents dtpdata_contato As DateTimePicker
    Friend WithEvents btnAcao As Button
    Friend WithEvents txtFoto02 As TextBox
    Friend WithEvents picFoto02 As PictureBox
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents chkMostrarLogo1 As CheckBox
    ''' <summary>
    ''' Because it is WithEvents, a Handles clause can catch its events. A DataReceived handler runs
    ''' on a secondary thread and must marshal to the UI thread before touching controls.
    ''' </summary>
    Friend WithEvents SerialPort1 As IO.Ports.SerialPort
    Friend WithEvents Label60 As Label
    Friend WithEvents cbocor As ComboBox
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents lblrotulo06 As Label
    Friend WithEvents lblrotulo05 As Label
    Friend WithEvents lblrotulo04 As Label
    ''' <summary>
    ''' The six txtcampo boxes pair with the lblrotulo labels of the same number suffix.
    ''' </summary>
    Friend WithEvents txtcampo06 As TextBox
    Friend WithEvents txtcampo05 As TextBox
    Friend WithEvents txtcampo04 As TextBox
    Friend WithEvents lblrotulo03 As Label
    Friend WithEvents lblrotulo02 As Label
    Friend WithEvents lblrotulo01 As Label
    Friend WithEvents txtcampo03 As TextBox
    Friend WithEvents txtcampo02 As TextBox
    Friend WithEvents txtcampo01 As TextBox
    Friend WithEvents Label74 As Label
    Friend WithEvents Label70 As Label
    Friend WithEvents mskgarantiaemdias As MaskedTextBox
    Friend WithEvents btnAtualizarStatus As Button
    Friend WithEvents mskproximokm As MaskedTextBox
    Friend WithEvents Label76 As Label
    Friend WithEvents btnDesenhar As Button
    Friend WithEvents txtpindesbloqueio As TextBox
    Friend WithEvents chkDiretoImp As CheckBox
    Friend WithEvents btnWhatsapp As Button
    Friend WithEvents btnTelegram As Button

#Region "Declarações"

    ''' <summary>
    ''' Class-level Dim fields are Private and start at their type defaults: Nothing for String,
    ''' DataSet, TabPage and Array, 0 for Integer, and False for Boolean.
    ''' </summary>
    Private DefaultPrinterName As String

    Dim waittime As Integer
    Dim waittimelong As Integer
    Dim waittimesmall As Integer
    Private mouseOffset As Selenium.Point


    Dim dsPrint As DataSet
    Dim qtdRegistros As Integer
    Dim RelatorioTitulo As String

    ''' <summary>
    ''' An unset DateTime holds DateTime.MinValue, not Nothing, so a test for "not yet set" must
    ''' compare against MinValue.
    ''' </summary>
    Dim DataInclusao As DateTime

    Dim tmpTab As TabPage
    Dim mStatus As String

    ''' <summary>
    ''' Both are typed as plain System.Array, so reading an element needs GetValue or late binding.
    ''' </summary>
    Dim vdadosoriginais As Array
    Dim vdadosatuais As Array

    Dim vEnviarSMS As Boolean
    Dim vCelularCliente As String

    Dim vPermiteEdicaoAdiantamento As Boolean


#End Region

End Class
