<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImpPromissoria
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.mskCPF = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mskCNPJ = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtEndereco = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCidade = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.mskValor = New System.Windows.Forms.TextBox()
        Me.lblExtenso = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dtpData = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtpVencimento = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtResponsavel = New System.Windows.Forms.TextBox()
        Me.lblnaturezajuridica = New System.Windows.Forms.Label()
        Me.pictureBoxRPT = New System.Windows.Forms.PictureBox()
        Me.picImagem = New System.Windows.Forms.PictureBox()
        Me.cmdImprimir = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.Text = "Número:"
        Me.txtNumero.Location = New System.Drawing.Point(95, 12)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(80, 20)
        Me.txtNumero.TabIndex = 0
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.Text = "Emitente:"
        Me.txtNome.Location = New System.Drawing.Point(95, 40)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(360, 20)
        Me.txtNome.TabIndex = 1
        Me.txtNome.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Label3.Location = New System.Drawing.Point(12, 71)
        Me.Label3.Size = New System.Drawing.Size(80, 20)
        Me.Label3.Text = "CPF:"
        Me.mskCPF.Location = New System.Drawing.Point(95, 68)
        Me.mskCPF.Name = "mskCPF"
        Me.mskCPF.Size = New System.Drawing.Size(120, 20)
        Me.mskCPF.TabIndex = 2
        Me.mskCPF.Mask = "000\.000\.000-00"
        Me.Label4.Location = New System.Drawing.Point(12, 99)
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.Text = "CNPJ:"
        Me.mskCNPJ.Location = New System.Drawing.Point(95, 96)
        Me.mskCNPJ.Name = "mskCNPJ"
        Me.mskCNPJ.Size = New System.Drawing.Size(140, 20)
        Me.mskCNPJ.TabIndex = 3
        Me.mskCNPJ.Mask = "00\.000\.000/0000-00"
        Me.Label5.Location = New System.Drawing.Point(12, 127)
        Me.Label5.Size = New System.Drawing.Size(80, 20)
        Me.Label5.Text = "Endereço:"
        Me.txtEndereco.Location = New System.Drawing.Point(95, 124)
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.Size = New System.Drawing.Size(360, 20)
        Me.txtEndereco.TabIndex = 4
        Me.txtEndereco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Label6.Location = New System.Drawing.Point(12, 155)
        Me.Label6.Size = New System.Drawing.Size(80, 20)
        Me.Label6.Text = "Cidade:"
        Me.txtCidade.Location = New System.Drawing.Point(95, 152)
        Me.txtCidade.Name = "txtCidade"
        Me.txtCidade.Size = New System.Drawing.Size(200, 20)
        Me.txtCidade.TabIndex = 5
        Me.txtCidade.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Label7.Location = New System.Drawing.Point(12, 183)
        Me.Label7.Size = New System.Drawing.Size(80, 20)
        Me.Label7.Text = "Valor (R$):"
        Me.mskValor.Location = New System.Drawing.Point(95, 180)
        Me.mskValor.Name = "mskValor"
        Me.mskValor.Size = New System.Drawing.Size(110, 20)
        Me.mskValor.TabIndex = 6
        Me.mskValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblExtenso.Location = New System.Drawing.Point(95, 208)
        Me.lblExtenso.Name = "lblExtenso"
        Me.lblExtenso.Size = New System.Drawing.Size(360, 30)
        Me.Label8.Location = New System.Drawing.Point(12, 245)
        Me.Label8.Size = New System.Drawing.Size(80, 20)
        Me.Label8.Text = "Emissão:"
        Me.dtpData.Location = New System.Drawing.Point(95, 242)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(110, 20)
        Me.dtpData.TabIndex = 7
        Me.dtpData.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Label9.Location = New System.Drawing.Point(12, 273)
        Me.Label9.Size = New System.Drawing.Size(80, 20)
        Me.Label9.Text = "Vencimento:"
        Me.dtpVencimento.Location = New System.Drawing.Point(95, 270)
        Me.dtpVencimento.Name = "dtpVencimento"
        Me.dtpVencimento.Size = New System.Drawing.Size(110, 20)
        Me.dtpVencimento.TabIndex = 8
        Me.dtpVencimento.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Label10.Location = New System.Drawing.Point(12, 301)
        Me.Label10.Size = New System.Drawing.Size(80, 20)
        Me.Label10.Text = "Avalista:"
        Me.txtResponsavel.Location = New System.Drawing.Point(95, 298)
        Me.txtResponsavel.Name = "txtResponsavel"
        Me.txtResponsavel.Size = New System.Drawing.Size(360, 20)
        Me.txtResponsavel.TabIndex = 9
        Me.txtResponsavel.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.lblnaturezajuridica.Name = "lblnaturezajuridica"
        Me.lblnaturezajuridica.Visible = False
        Me.picImagem.Name = "picImagem"
        Me.picImagem.Visible = False
        Me.pictureBoxRPT.Location = New System.Drawing.Point(370, 6)
        Me.pictureBoxRPT.Name = "pictureBoxRPT"
        Me.pictureBoxRPT.Size = New System.Drawing.Size(85, 30)
        Me.pictureBoxRPT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.cmdImprimir.Location = New System.Drawing.Point(265, 332)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.Size = New System.Drawing.Size(95, 30)
        Me.cmdImprimir.TabIndex = 10
        Me.cmdImprimir.Text = "&Imprimir"
        Me.btnSair.Location = New System.Drawing.Point(360, 332)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(95, 30)
        Me.btnSair.TabIndex = 11
        Me.btnSair.Text = "&Sair"
        Me.ClientSize = New System.Drawing.Size(470, 374)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtNumero, Me.Label2, Me.txtNome, Me.Label3, Me.mskCPF, Me.Label4, Me.mskCNPJ, Me.Label5, Me.txtEndereco, Me.Label6, Me.txtCidade, Me.Label7, Me.mskValor, Me.lblExtenso, Me.Label8, Me.dtpData, Me.Label9, Me.dtpVencimento, Me.Label10, Me.txtResponsavel, Me.lblnaturezajuridica, Me.pictureBoxRPT, Me.picImagem, Me.cmdImprimir, Me.btnSair})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmImpPromissoria"
        Me.Text = "Nota Promissória"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNumero As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents mskCPF As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mskCNPJ As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtEndereco As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCidade As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents mskValor As System.Windows.Forms.TextBox
    Friend WithEvents lblExtenso As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtpData As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtpVencimento As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtResponsavel As System.Windows.Forms.TextBox
    Friend WithEvents lblnaturezajuridica As System.Windows.Forms.Label
    Friend WithEvents pictureBoxRPT As System.Windows.Forms.PictureBox
    Friend WithEvents picImagem As System.Windows.Forms.PictureBox
    Friend WithEvents cmdImprimir As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class
