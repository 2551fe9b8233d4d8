<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmComissoes
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As Label
    Friend WithEvents cboprofissional As ComboBox
    Friend WithEvents lblcodprofissional As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents dpDataInicial As DateTimePicker
    Friend WithEvents dpDataFinal As DateTimePicker
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rbDataDocumento As RadioButton
    Friend WithEvents rbDataLancamento As RadioButton
    Friend WithEvents chkTodos As CheckBox
    Friend WithEvents cmdPesquisar As Button
    Friend WithEvents dgvComissoes As DataGridView
    Friend WithEvents Label3 As Label
    Friend WithEvents lblsaldocomissoes As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents lbltotalvales As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lblvalorcompensad As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblsaldovales As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents lblsaldoprofissional As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents rbRelatorio As RadioButton
    Friend WithEvents rbRecibo As RadioButton
    Friend WithEvents btnImprimir As Button
    Friend WithEvents btnSair As Button

    Private Sub InitializeComponent()
        Label1 = Poe(New Label, Me, "Label1", 12, 10, 100, 15, "Profissional:")
        cboprofissional = Poe(New ComboBox, Me, "cboprofissional", 12, 26, 230, 21)
        lblcodprofissional = Poe(New Label, Me, "lblcodprofissional", 246, 29, 40, 15)
        Label2 = Poe(New Label, Me, "Label2", 290, 10, 100, 15, "Período:")
        dpDataInicial = Poe(New DateTimePicker, Me, "dpDataInicial", 290, 26, 95, 20)
        dpDataFinal = Poe(New DateTimePicker, Me, "dpDataFinal", 390, 26, 95, 20)
        dpDataInicial.Format = DateTimePickerFormat.Short
        dpDataFinal.Format = DateTimePickerFormat.Short
        GroupBox1 = Poe(New GroupBox, Me, "GroupBox1", 495, 3, 160, 58, "Período pela")
        rbDataDocumento = Poe(New RadioButton, GroupBox1, "rbDataDocumento", 8, 16, 145, 18, "Data do documento")
        rbDataLancamento = Poe(New RadioButton, GroupBox1, "rbDataLancamento", 8, 35, 145, 18, "Data do lançamento")
        rbDataDocumento.Checked = True
        chkTodos = Poe(New CheckBox, Me, "chkTodos", 12, 52, 200, 20, "Incluir as já pagas")
        cmdPesquisar = Poe(New Button, Me, "cmdPesquisar", 665, 20, 85, 30, "&Pesquisar")
        dgvComissoes = Poe(New DataGridView, Me, "dgvComissoes", 12, 76, 738, 260)
        dgvComissoes.ReadOnly = True
        dgvComissoes.AllowUserToAddRows = False
        dgvComissoes.Columns.Add("nome", "Profissional")
        dgvComissoes.Columns.Add("datadoc", "Data doc.")
        dgvComissoes.Columns.Add("datalancamento", "Lançamento")
        dgvComissoes.Columns.Add("historico", "Histórico")
        dgvComissoes.Columns.Add("valorbase", "Base")
        dgvComissoes.Columns.Add("percentual", "%")
        dgvComissoes.Columns.Add("valor", "Comissão")
        dgvComissoes.Columns.Add("pago", "Paga")
        dgvComissoes.Columns("historico").Width = 180
        Label3 = Poe(New Label, Me, "Label3", 12, 345, 130, 15, "Comissões a pagar:")
        lblsaldocomissoes = Poe(New Label, Me, "lblsaldocomissoes", 145, 345, 90, 15, "0,00")
        Label4 = Poe(New Label, Me, "Label4", 12, 363, 130, 15, "Vales no período:")
        lbltotalvales = Poe(New Label, Me, "lbltotalvales", 145, 363, 90, 15, "0,00")
        Label5 = Poe(New Label, Me, "Label5", 245, 345, 130, 15, "Vales compensados:")
        lblvalorcompensad = Poe(New Label, Me, "lblvalorcompensad", 378, 345, 90, 15, "0,00")
        Label6 = Poe(New Label, Me, "Label6", 245, 363, 130, 15, "Vales em aberto:")
        lblsaldovales = Poe(New Label, Me, "lblsaldovales", 378, 363, 90, 15, "0,00")
        Label7 = Poe(New Label, Me, "Label7", 12, 383, 130, 15, "Saldo do profissional:")
        lblsaldoprofissional = Poe(New Label, Me, "lblsaldoprofissional", 145, 383, 90, 15, "0,00")
        GroupBox2 = Poe(New GroupBox, Me, "GroupBox2", 480, 340, 150, 58, "Imprimir")
        rbRelatorio = Poe(New RadioButton, GroupBox2, "rbRelatorio", 8, 16, 135, 18, "Relatório")
        rbRecibo = Poe(New RadioButton, GroupBox2, "rbRecibo", 8, 35, 135, 18, "Recibo de acerto")
        rbRelatorio.Checked = True
        btnImprimir = Poe(New Button, Me, "btnImprimir", 635, 345, 55, 45, "&Imprimir")
        btnSair = Poe(New Button, Me, "btnSair", 695, 345, 55, 45, "&Sair")
        Me.ClientSize = New Size(762, 405)
        Me.Name = "frmComissoes"
        Me.Text = "Comissões dos Profissionais"
    End Sub
End Class
