' Declares the controls and state fields of a Windows Forms form: buttons, combo boxes, masked
' text boxes, labels, check boxes, picture boxes, two image lists and a font dialog. Every control
' is a Friend WithEvents field, so any handler in the class can bind to it with a Handles clause.
' The class also keeps a mouse-down flag and an offset Point for dragging the window, a Font, two
' Array slots and a Date. All of these start at their default values (False, an empty Point,
' Nothing, Nothing, Nothing and Date.MinValue) until code in the class assigns them. The
' DesignerGenerated attribute marks the class for the Windows Forms designer, which rebuilds this
' kind of declaration when the form layout changes.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEtiquetas
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means Visual Basic unhooks any Handles-bound handlers from the old control and
    ''' hooks them to the new one whenever the field is reassigned. Each declaration in this list
    ''' behaves the same way.
    ''' </summary>
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cmdAlterar As System.Windows.Forms.Button
    Friend WithEvents cbouso As System.Windows.Forms.ComboBox
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtdescricao As System.Windows.Forms.TextBox
    Friend WithEvents cmdExcluir As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdPesquisar As System.Windows.Forms.Button
    Friend WithEvents cmdIncluir As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnLog As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' A MaskedTextBox keeps its Text in the shape set by its Mask property. Code that reads these
    ''' boxes as numbers must cope with placeholder or literal characters that the mask leaves in
    ''' the text.
    ''' </summary>
    Friend WithEvents mskalturadaetiqueta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents msklarguradaetiqueta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboc4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboc3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboc2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents msketiquetaporlinha As System.Windows.Forms.MaskedTextBox
    Friend WithEvents msklinhasporpagina As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents mskmargemlateral As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskmargemsuperior As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboc1 As System.Windows.Forms.ComboBox
    Friend WithEvents mskdistanciahorizontal As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents mskdistanciavertical As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cboc6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboc5 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' These short-named labels have no code shown here, so their role rests only on how other code
    ''' in the class uses them.
    ''' </summary>
    Friend WithEvents ldh As System.Windows.Forms.Label
    Friend WithEvents ll As System.Windows.Forms.Label
    Friend WithEvents llpp As System.Windows.Forms.Label
    Friend WithEvents la As System.Windows.Forms.Label
    Friend WithEvents lepl As System.Windows.Forms.Label
    Friend WithEvents ldv As System.Windows.Forms.Label
    Friend WithEvents lms As System.Windows.Forms.Label
    Friend WithEvents lml As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents msklargurapapel As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents mskalturapapel As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents btnfonte1 As System.Windows.Forms.Button
    ''' <summary>
    ''' A FontDialog sets its Font property only when ShowDialog returns DialogResult.OK. Code that
    ''' reads the font after a cancel therefore gets the dialog's earlier value.
    ''' </summary>
    Friend WithEvents FontDialogX As System.Windows.Forms.FontDialog
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents chkbf1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblnf6 As System.Windows.Forms.Label
    Friend WithEvents lblnf5 As System.Windows.Forms.Label
    Friend WithEvents lblnf4 As System.Windows.Forms.Label
    Friend WithEvents lblnf3 As System.Windows.Forms.Label
    Friend WithEvents lblnf2 As System.Windows.Forms.Label
    Friend WithEvents lblnf1 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents chkbf4 As System.Windows.Forms.CheckBox
    Friend WithEvents btnfonte4 As System.Windows.Forms.Button
    ''' <summary>
    ''' Six MaskedTextBox fields, msktf1 to msktf6, are declared alongside six labels, check boxes
    ''' and buttons with matching digits. Any loop or Select Case over these controls must keep the
    ''' same digit in step across each group.
    ''' </summary>
    Friend WithEvents msktf6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents msktf5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents msktf4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents msktf3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents msktf2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents msktf1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents chkbf6 As System.Windows.Forms.CheckBox
    Friend WithEvents btnfonte6 As System.Windows.Forms.Button
    Friend WithEvents chkbf5 As System.Windows.Forms.CheckBox
    Friend WithEvents btnfonte5 As System.Windows.Forms.Button
    Friend WithEvents chkbf3 As System.Windows.Forms.CheckBox
    Friend WithEvents btnfonte3 As System.Windows.Forms.Button
    Friend WithEvents chkbf2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnfonte2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents mskalturacb As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents msklarguracb As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label

    'Para mover a tela
    Private isMouseDown As Boolean
    ''' <summary>
    ''' Holds the offset used with isMouseDown while the window is being dragged. Point is a
    ''' structure, so it defaults to (0, 0) rather than Nothing.
    ''' </summary>
    Private mouseOffset As Point
    'Declaração
    Dim fonteBotao As Font
    ''' <summary>
    ''' Declared with Dim at class level, so the field is Private. It stays Nothing until assigned,
    ''' which means any comparison that uses it must check for Nothing first.
    ''' </summary>
    Dim vdadosoriginais As Array
    ''' <summary>
    ''' Typed as the base Array class, so indexing it is resolved at run time, and out-of-range or
    ''' element-type errors appear only when the code runs.
    ''' </summary>
    Dim vdadosatuais As Array
    ''' <summary>
    ''' Until it is assigned, this holds Date.MinValue (midnight on the first day of year 1), not
    ''' Nothing. A check for an unset value must compare against that minimum.
    ''' </summary>
    Dim DataInclusao As Date 'pra usar para saber da data de inclusão no momento das alterações

End Class
