' Declares the controls and state fields of a Windows Forms form that is marked for the Windows
' Form Designer. Because the class is Partial, its members merge with any other Partial
' declaration of FrmClientes into a single type. Controls are Friend WithEvents fields, so other
' code in the assembly can reach them, and Handles clauses bind to whichever instance a field
' currently holds. The last five fields hold class-level state and have no initializers.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmClientes
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is WithEvents, so assigning a different instance detaches Handles-bound
    ''' handlers from the old control and attaches them to the new one. Setting a field to Nothing
    ''' leaves no handler attached.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents cboSexo As System.Windows.Forms.ComboBox
    Friend WithEvents txtInscricaoEstadual As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtNomeFantasia As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents cboCodRamoAtuacao As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' With the default TextMaskFormat, a masked box's Text includes literal characters but
    ''' excludes prompt characters. Code that reads Text therefore gets the formatted string rather
    ''' than bare digits.
    ''' </summary>
    Friend WithEvents mskCPF As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskCNPJ As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtEnderecoWeb As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtEmailGeral As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtTelefoneFax As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents lblEstadoC As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboUFC As System.Windows.Forms.ComboBox
    Friend WithEvents txtComplementoC As System.Windows.Forms.TextBox
    Friend WithEvents txtNumeroC As System.Windows.Forms.TextBox
    Friend WithEvents txtLogradouroC As System.Windows.Forms.TextBox
    Friend WithEvents txtBairroC As System.Windows.Forms.TextBox
    Friend WithEvents lblidtipodocumento As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents cboidtipodocumento As System.Windows.Forms.ComboBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvC As System.Windows.Forms.DataGridView
    Friend WithEvents btnClonar1 As System.Windows.Forms.Button
    Friend WithEvents btnClonar2 As System.Windows.Forms.Button

    ''' <summary>
    ''' Point is a value type, so this field holds (0, 0) until it is assigned.
    ''' </summary>
    Private mouseOffset As Point
    ''' <summary>
    ''' Dim at class level declares a Private field. Both Array fields start as Nothing, so they
    ''' must be assigned before indexing or reading Length.
    ''' </summary>
    Dim vdadosoriginais As Array
    Dim vdadosatuais As Array
    ''' <summary>
    ''' A Date field with no initializer holds Date.MinValue rather than Nothing, so a check for
    ''' Nothing cannot show that it was never set.
    ''' </summary>
    Dim DataInclusao As Date

    ''' <summary>
    ''' This String field starts as Nothing, so calling instance members such as Length or Trim on
    ''' it throws until a value is assigned.
    ''' </summary>
    Dim vCepAtual As String
End Class
