' Declares the controls and form-level state of a designer-generated Windows Forms form, as one
' part of a partial class. Controls include masked text boxes, labels, combo boxes, a date picker,
' check boxes, buttons, an image list and the typed columns of a data grid. These are kept as
' WithEvents fields so that Handles clauses elsewhere in the class can bind their events. It also
' holds an offset point, two Array slots and several percentage, amount, day-count and date
' fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmChamadosAtendimento
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents mskhorarioatendimento As System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' WithEvents rebinds any Handles-declared handlers whenever one of these fields is reassigned.
    ''' Friend scope lets other code in the same assembly reach the controls directly.
    ''' </summary>
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents lblcodtecnico As System.Windows.Forms.Label
    Friend WithEvents cbocodtecnico As System.Windows.Forms.ComboBox
    Friend WithEvents dtpdatacancelamento As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkcancelado As System.Windows.Forms.CheckBox
    Friend WithEvents mskvalorcobrado As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdImprimir As System.Windows.Forms.Button
    Friend WithEvents cmdPesquisar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAlterar As System.Windows.Forms.Button
    Friend WithEvents btnConfirmarOperacao As System.Windows.Forms.Button
    Friend WithEvents cmdExcluir As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents chkPago As System.Windows.Forms.CheckBox
    Friend WithEvents btnredu1 As System.Windows.Forms.Button
    Friend WithEvents btnEntrega As System.Windows.Forms.Button
    Friend WithEvents lblCodCondicaoPg As System.Windows.Forms.Label
    Friend WithEvents cboCodCondicaoPagamento As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblValorPecas As System.Windows.Forms.Label
    Friend WithEvents lblValorServicos As System.Windows.Forms.Label
    Friend WithEvents lblTotalOrcamento As System.Windows.Forms.Label
    Friend WithEvents lblidOrcamento As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mskplaca As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label48 As Label
    ''' <summary>
    ''' Each grid column is held as its own field, so code can address it without looking it up by
    ''' index or name in the grid's Columns collection.
    ''' </summary>
    Friend WithEvents idchamadositens As DataGridViewTextBoxColumn
    Friend WithEvents descricao As DataGridViewTextBoxColumn
    Friend WithEvents nrserie As DataGridViewTextBoxColumn
    Friend WithEvents nrpatrimonio As DataGridViewTextBoxColumn
    Friend WithEvents placa As DataGridViewTextBoxColumn
    Friend WithEvents descdefeitoreclamado As DataGridViewTextBoxColumn
    Friend WithEvents iddefeitoreclamado As DataGridViewTextBoxColumn
    Friend WithEvents codtipoequipamento As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Unlike the text columns around it, this column shows check boxes, so its cells carry check
    ''' states rather than strings.
    ''' </summary>
    Friend WithEvents equipamentotrazido As DataGridViewCheckBoxColumn
    Friend WithEvents iddefeitoconstatado As DataGridViewTextBoxColumn
    Friend WithEvents descdefeitoconstatado As DataGridViewTextBoxColumn
    Friend WithEvents tensao As DataGridViewTextBoxColumn
    Friend WithEvents qtdacessorios As DataGridViewTextBoxColumn
    Friend WithEvents descacessorios As DataGridViewTextBoxColumn
    Friend WithEvents nrlacre As DataGridViewTextBoxColumn
    Friend WithEvents valorcobrado As DataGridViewTextBoxColumn
    Friend WithEvents idclientecontratoitem As DataGridViewTextBoxColumn
    Friend WithEvents chkMostrarValores As CheckBox

    ''' <summary>
    ''' Dim at class level makes a Private field. Point is a structure, so this starts at (0, 0)
    ''' until assigned.
    ''' </summary>
    Dim mouseOffset As Point
    ''' <summary>
    ''' Both Array fields start as Nothing, so any read before assignment must allow for that.
    ''' </summary>
    Dim vdadosoriginais As Array
    Dim vdadosatuais As Array
    ''' <summary>
    ''' Double fields start at 0, so a percentage or amount that is never set reads as zero.
    ''' </summary>
    Dim vPercDescontoPg As Double
    Dim vPercAcrescimoPg As Double
    Dim vPercDescontoServ As Double
    Dim vPercAcrescimoServ As Double
    ''' <summary>
    ''' Integer starts at 0 when unassigned.
    ''' </summary>
    Dim vPrazoPgDias As Integer
    ''' <summary>
    ''' A Date can't be Nothing, so when unassigned this holds Date.MinValue.
    ''' </summary>
    Dim vPrazoMaximoPg As Date
    Dim vDescontoPg As Double
    Dim vDescontoServ As Double
    Dim vAcrescimoPg As Double
    Dim vAcrescimoServ As Double
End Class
