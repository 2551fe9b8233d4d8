<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFormaefetivapg
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Campo(Of CheckBox)("chkboleto", "Boleto", 10, 100, 80)
        Campo(Of CheckBox)("chkpix", "Pix", 100, 100, 80)
        Campo(Of TextBox)("txtnumbanco", "Banco:", 190, 100, 60)
        Campo(Of TextBox)("txtagencia", "Agência:", 260, 100, 80)
        Campo(Of TextBox)("txtcarteira", "Carteira:", 350, 100, 80)
        Campo(Of TextBox)("txtidleiauteboleto", "Leiaute:", 440, 100, 80)
        Campo(Of TextBox)("txtnumconvenio", "Convênio:", 10, 142, 150)
        Campo(Of TextBox)("txtcodempresa", "Código da empresa:", 170, 142, 150)
        Campo(Of TextBox)("txtinstrucoes", "Instruções do boleto:", 10, 184, 510)
        ' The payment method's image (the Pix QR Code the sale shows): the chosen file, the button and the picture.
        Me.txtarquivoimagem = Campo(Of TextBox)("txtarquivoimagem", "Imagem (QR Code do Pix):", 10, 226, 400)
        Me.cmdFoto = Campo(Of Button)("cmdFoto", "", 420, 226, 100)
        Me.cmdFoto.Text = "Imagem padrão"
        Me.picFoto = Campo(Of PictureBox)("picFoto", "", 10, 268, 150)
        Me.picFoto.Height = 150
        Me.picFoto.BorderStyle = BorderStyle.Fixed3D
        Me.picFoto.SizeMode = PictureBoxSizeMode.Zoom
        Me.ClientSize = New Size(Me.ClientSize.Width, Me.ClientSize.Height + 100)
        Me.Name = "frmFormaefetivapg"
        Me.Tag = "TBFORMAEFETIVAPG"
        Me.Text = "Formas Efetivas de Pagamento"
    End Sub

    Friend WithEvents txtarquivoimagem As TextBox
    Friend WithEvents cmdFoto As Button
    Friend WithEvents picFoto As PictureBox
End Class
