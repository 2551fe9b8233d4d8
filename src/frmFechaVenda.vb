' Designer-side partial class for a Windows Forms form: it declares the form's event-bound
' controls and private per-instance fields, builds the controls in its constructor, and releases
' the designer's component container when disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFechaVenda
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are declared WithEvents, any Handles clauses on them stay attached even if a
    ''' field is reassigned.
    ''' </summary>
    Friend WithEvents cboNumBanco As System.Windows.Forms.ComboBox
    Friend WithEvents chknaoimprimir As System.Windows.Forms.CheckBox
    Friend WithEvents txtCodCondicaoPagamento As System.Windows.Forms.TextBox
    Friend WithEvents lblAdiantamento As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboCodCondicaoPagamento As System.Windows.Forms.ComboBox
    Friend WithEvents lblqtdparcelas As System.Windows.Forms.Label
    Friend WithEvents mskPercAcrescimoPg As MaskedTextBox
    Friend WithEvents mskPercDescontoPg As MaskedTextBox

    ''' <summary>
    ''' Class-level Dim fields are private to each form instance and start at Nothing, 0 or False.
    ''' </summary>
    Dim vDataOrcamento As Date
    Dim vOs, vChamado As Integer

    Dim vPodeDarDesconto As Boolean


    Dim vacrescimopercpro As Decimal = 0
    Dim vacrescimopercserv As Decimal = 0
    Dim vacrescimorealprod As Decimal = 0
    Dim vacrescimorealserv As Decimal = 0

    Dim vdescontopercprod As Decimal = 0
    Dim vdescontopercserv As Decimal = 0
    Dim vdescontorealprod As Decimal = 0
    Dim vdescontorealserv As Decimal = 0

    Dim vvalorPecas As Decimal = 0
    Dim vvalorServicos As Decimal = 0

    ''' <summary>
    ''' The total is held as text with a comma decimal separator, so numeric use requires parsing.
    ''' </summary>
    Dim vValorTotalOriginal As String = "0,00"

    Dim vAlterouCondicaoOriginal As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first; until then every control field is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is released only on an explicit Dispose, never from the
        ' finalizer, and may be Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
