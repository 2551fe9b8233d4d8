<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImpRecibo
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
        Me.lblCodCliente = New System.Windows.Forms.Label()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCpfCnpj = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mskValor = New System.Windows.Forms.TextBox()
        Me.lblExtenso = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtReferente = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtpData = New System.Windows.Forms.DateTimePicker()
        Me.cmdImprimir = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.Text = "Cliente:"
        Me.lblCodCliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCodCliente.Location = New System.Drawing.Point(105, 12)
        Me.lblCodCliente.Name = "lblCodCliente"
        Me.lblCodCliente.Size = New System.Drawing.Size(70, 21)
        Me.btnPesquisar.Location = New System.Drawing.Point(180, 10)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(90, 25)
        Me.btnPesquisar.TabIndex = 0
        Me.btnPesquisar.Text = "&Pesquisar"
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.Text = "Recebemos de:"
        Me.txtNome.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNome.Location = New System.Drawing.Point(105, 42)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(360, 20)
        Me.txtNome.TabIndex = 1
        Me.Label3.Location = New System.Drawing.Point(12, 73)
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.Text = "CPF/CNPJ:"
        Me.txtCpfCnpj.Location = New System.Drawing.Point(105, 70)
        Me.txtCpfCnpj.Name = "txtCpfCnpj"
        Me.txtCpfCnpj.Size = New System.Drawing.Size(160, 20)
        Me.txtCpfCnpj.TabIndex = 2
        Me.Label4.Location = New System.Drawing.Point(12, 101)
        Me.Label4.Size = New System.Drawing.Size(90, 20)
        Me.Label4.Text = "Valor (R$):"
        Me.mskValor.Location = New System.Drawing.Point(105, 98)
        Me.mskValor.Name = "mskValor"
        Me.mskValor.Size = New System.Drawing.Size(110, 20)
        Me.mskValor.TabIndex = 3
        Me.mskValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblExtenso.Location = New System.Drawing.Point(105, 122)
        Me.lblExtenso.Name = "lblExtenso"
        Me.lblExtenso.Size = New System.Drawing.Size(360, 30)
        Me.Label5.Location = New System.Drawing.Point(12, 158)
        Me.Label5.Size = New System.Drawing.Size(90, 20)
        Me.Label5.Text = "Referente a:"
        Me.txtReferente.Location = New System.Drawing.Point(105, 155)
        Me.txtReferente.Multiline = True
        Me.txtReferente.Name = "txtReferente"
        Me.txtReferente.Size = New System.Drawing.Size(360, 50)
        Me.txtReferente.TabIndex = 4
        Me.Label6.Location = New System.Drawing.Point(12, 215)
        Me.Label6.Size = New System.Drawing.Size(90, 20)
        Me.Label6.Text = "Data:"
        Me.dtpData.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpData.Location = New System.Drawing.Point(105, 212)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(110, 20)
        Me.dtpData.TabIndex = 5
        Me.cmdImprimir.Location = New System.Drawing.Point(270, 245)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.Size = New System.Drawing.Size(95, 30)
        Me.cmdImprimir.TabIndex = 6
        Me.cmdImprimir.Text = "&Imprimir"
        Me.btnSair.Location = New System.Drawing.Point(370, 245)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(95, 30)
        Me.btnSair.TabIndex = 7
        Me.btnSair.Text = "&Sair"
        Me.ClientSize = New System.Drawing.Size(480, 287)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.lblCodCliente, Me.btnPesquisar, Me.Label2, Me.txtNome, Me.Label3, Me.txtCpfCnpj,
            Me.Label4, Me.mskValor, Me.lblExtenso, Me.Label5, Me.txtReferente, Me.Label6, Me.dtpData, Me.cmdImprimir, Me.btnSair})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmImpRecibo"
        Me.Text = "Recibo Avulso"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCodCliente As System.Windows.Forms.Label
    Friend WithEvents btnPesquisar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCpfCnpj As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mskValor As System.Windows.Forms.TextBox
    Friend WithEvents lblExtenso As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtReferente As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtpData As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdImprimir As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class
