<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmConsultaContasAPagar
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As Label
    Friend WithEvents mskvencimentoinicial As DateTimePicker
    Friend WithEvents mskvencimentofinal As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents cboStatus As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtBusca As TextBox
    Friend WithEvents cmdFiltrar As Button
    Friend WithEvents Dgv1 As DataGridView
    Friend WithEvents Label4 As Label
    Friend WithEvents lblAPagar As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lblPago As Label
    Friend WithEvents lblTotRegistros As Label
    Friend WithEvents btnOk As Button
    Friend WithEvents btnAdd As Button
    Friend WithEvents btnSair As Button

    Private Sub InitializeComponent()
        Label1 = Poe(New Label, Me, "Label1", 12, 12, 200, 15, "Período de Vencimento:")
        mskvencimentoinicial = Poe(New DateTimePicker, Me, "mskvencimentoinicial", 12, 30, 100, 20)
        mskvencimentofinal = Poe(New DateTimePicker, Me, "mskvencimentofinal", 118, 30, 100, 20)
        mskvencimentoinicial.Format = DateTimePickerFormat.Short
        mskvencimentofinal.Format = DateTimePickerFormat.Short
        Label2 = Poe(New Label, Me, "Label2", 230, 12, 100, 15, "Situação:")
        cboStatus = Poe(New ComboBox, Me, "cboStatus", 230, 30, 100, 21)
        cboStatus.DropDownStyle = ComboBoxStyle.DropDownList
        cboStatus.Items.AddRange(New Object() {"Todas", "A Pagar", "Pagas"})
        Label3 = Poe(New Label, Me, "Label3", 342, 12, 250, 15, "Fornecedor/histórico contém:")
        TxtBusca = Poe(New TextBox, Me, "TxtBusca", 342, 30, 250, 20)
        cmdFiltrar = Poe(New Button, Me, "cmdFiltrar", 600, 27, 80, 26, "&Filtrar")
        Dgv1 = Poe(New DataGridView, Me, "Dgv1", 12, 62, 780, 330)
        Dgv1.ReadOnly = True
        Dgv1.AllowUserToAddRows = False
        Dgv1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Dgv1.Columns.Add("idcc", "Código")
        Dgv1.Columns.Add("vencimento", "Vencimento")
        Dgv1.Columns.Add("fornecedor", "Fornecedor")
        Dgv1.Columns.Add("historico", "Histórico")
        Dgv1.Columns.Add("valoraPagar", "A pagar")
        Dgv1.Columns.Add("valorpago", "Valor pago")
        Dgv1.Columns.Add("datapgamento", "Pagamento")
        Dgv1.Columns("fornecedor").Width = 200
        Dgv1.Columns("historico").Width = 200
        Label4 = Poe(New Label, Me, "Label4", 12, 400, 60, 15, "A pagar:")
        lblAPagar = Poe(New Label, Me, "lblAPagar", 75, 400, 90, 15, "0,00")
        Label5 = Poe(New Label, Me, "Label5", 175, 400, 50, 15, "Pago:")
        lblPago = Poe(New Label, Me, "lblPago", 228, 400, 90, 15, "0,00")
        lblTotRegistros = Poe(New Label, Me, "lblTotRegistros", 330, 400, 150, 15)
        btnOk = Poe(New Button, Me, "btnOk", 552, 398, 75, 28, "&Abrir")
        btnAdd = Poe(New Button, Me, "btnAdd", 633, 398, 75, 28, "&Nova")
        btnSair = Poe(New Button, Me, "btnSair", 714, 398, 75, 28, "&Sair")
        Me.ClientSize = New Size(805, 435)
        Me.Name = "frmConsultaContasAPagar"
        Me.Text = "Consulta Contas a Pagar"
    End Sub
End Class
