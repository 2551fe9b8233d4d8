' Declares a Windows Forms form as a partial class, marked as designer-generated, that holds its
' component container and its controls: combo boxes, text boxes, masked text boxes, labels, a
' check box and a button. Alongside the controls it keeps five private fields: a press flag, a
' point offset, two untyped arrays and a date.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientecontratos
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, so methods with Handles clauses naming this field are wired to
    ''' whichever ComboBox it currently holds; assigning another instance moves those handlers to
    ''' it, and assigning Nothing unhooks them.
    ''' </summary>
    Friend WithEvents cbocodmarcamodelo As System.Windows.Forms.ComboBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents cbofabricante As System.Windows.Forms.ComboBox
    Friend WithEvents lblCodTipoEquipamento As System.Windows.Forms.Label
    Friend WithEvents cbocodtipoequipamento As System.Windows.Forms.ComboBox
    Friend WithEvents Label999 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtcor As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A MaskedTextBox checks keystrokes against its Mask property, and with the default
    ''' TextMaskFormat its Text includes the mask's literal characters, so code reading the value
    ''' must expect that format.
    ''' </summary>
    Friend WithEvents mskplaca As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents mskhodometro As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtdescacessorios As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtqtdacessorios As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents mskhorimetro As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskdatanfcompra As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtnumeronfcompra As System.Windows.Forms.TextBox
    Friend WithEvents txtnumero As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtoperadora As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtimei As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtavarias As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboestadoconservacao As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtlocalizacao As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Checked defaults to False unless set elsewhere; CheckedChanged fires on every change,
    ''' including changes made in code.
    ''' </summary>
    Friend WithEvents chkestanocontrato As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtnumeroultimolacre As System.Windows.Forms.TextBox
    Friend WithEvents btnImprimir As System.Windows.Forms.Button
    Friend WithEvents mskproximapreventiva As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskultimapreventida As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskdataultimolacre As System.Windows.Forms.MaskedTextBox

    ''' <summary>
    ''' Dim at class level makes these fields Private to the form; the flag starts as False and the
    ''' offset as Point.Empty, which is (0,0).
    ''' </summary>
    Dim isMouseDown As Boolean
    Dim mouseOffset As Point
    ''' <summary>
    ''' Typed as System.Array rather than a typed array, so they accept arrays of any element type
    ''' and rank; both are Nothing until assigned.
    ''' </summary>
    Dim vdadosoriginais As Array
    Dim vdadosatuais As Array
    ''' <summary>
    ''' DateTime is a value type, so this is never a null reference; it starts as DateTime.MinValue,
    ''' the same value VB gives it when Nothing is assigned.
    ''' </summary>
    Dim DataInclusao As DateTime
End Class
