<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPedidos
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New GroupBox With {.Name = "GroupBox1", .Location = New Point(8, 4), .Size = New Size(640, 160)}
        Me.Label1 = New Label With {.Text = "Código:", .Location = New Point(8, 20), .AutoSize = True}
        Me.txtCodigo = New TextBox With {.Name = "txtCodigo", .Location = New Point(95, 17), .Size = New Size(70, 20), .TabIndex = 0}
        Me.cmdAdd = New Button With {.Name = "cmdAdd", .Text = "+", .Location = New Point(170, 16), .Size = New Size(24, 22), .TabStop = False}
        Me.cbotipo = New ComboBox With {.Name = "cbotipo", .Location = New Point(230, 17), .Size = New Size(120, 21), .TabIndex = 1, .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.cbotipo.Items.AddRange(New Object() {"0 - Cotação", "1 - Pedido"})
        Me.Label2 = New Label With {.Text = "Data:", .Location = New Point(480, 20), .AutoSize = True}
        Me.mskdatapedido = New MaskedTextBox With {.Name = "mskdatapedido", .Mask = "00/00/0000", .Location = New Point(520, 17), .Size = New Size(80, 20), .TabIndex = 2}
        Me.Label3 = New Label With {.Text = "Fornecedor:", .Location = New Point(8, 48), .AutoSize = True}
        Me.cbocodfornecedor = New ComboBox With {.Name = "cbocodfornecedor", .Location = New Point(95, 45), .Size = New Size(330, 21), .TabIndex = 3,
            .AutoCompleteMode = AutoCompleteMode.SuggestAppend, .AutoCompleteSource = AutoCompleteSource.ListItems}
        Me.lblcodfornecedor = New Label With {.Name = "lblcodfornecedor", .Location = New Point(430, 48), .AutoSize = True}
        Me.Label4 = New Label With {.Text = "Contato/Fone:", .Location = New Point(8, 76), .AutoSize = True}
        Me.txtcontatofornecedor = New TextBox With {.Name = "txtcontatofornecedor", .Location = New Point(95, 73), .Size = New Size(180, 20), .TabIndex = 4, .MaxLength = 60}
        Me.txttelefonefornecedor = New TextBox With {.Name = "txttelefonefornecedor", .Location = New Point(280, 73), .Size = New Size(110, 20), .TabIndex = 5, .MaxLength = 30}
        Me.Label5 = New Label With {.Text = "E-mail:", .Location = New Point(400, 76), .AutoSize = True}
        Me.txtemail = New TextBox With {.Name = "txtemail", .Location = New Point(445, 73), .Size = New Size(185, 20), .TabIndex = 6, .MaxLength = 100}
        Me.Label6 = New Label With {.Text = "Transportadora:", .Location = New Point(8, 104), .AutoSize = True}
        Me.cbocodtransportadora = New ComboBox With {.Name = "cbocodtransportadora", .Location = New Point(95, 101), .Size = New Size(230, 21), .TabIndex = 7,
            .AutoCompleteMode = AutoCompleteMode.SuggestAppend, .AutoCompleteSource = AutoCompleteSource.ListItems}
        Me.lblcodtransportadora = New Label With {.Name = "lblcodtransportadora", .Location = New Point(330, 104), .AutoSize = True}
        Me.txtcontatotransportadora = New TextBox With {.Name = "txtcontatotransportadora", .Location = New Point(370, 101), .Size = New Size(140, 20), .TabIndex = 8, .MaxLength = 60}
        Me.txttelefonetransportadora = New TextBox With {.Name = "txttelefonetransportadora", .Location = New Point(515, 101), .Size = New Size(115, 20), .TabIndex = 9, .MaxLength = 30}
        Me.Label7 = New Label With {.Text = "Pagamento:", .Location = New Point(8, 132), .AutoSize = True}
        Me.txtformapgto = New TextBox With {.Name = "txtformapgto", .Location = New Point(95, 129), .Size = New Size(140, 20), .TabIndex = 10, .MaxLength = 60}
        Me.cbotipopgtofrete = New ComboBox With {.Name = "cbotipopgtofrete", .Location = New Point(240, 129), .Size = New Size(200, 21), .TabIndex = 11, .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.cbotipopgtofrete.Items.AddRange(New Object() {"0 - Por conta do Remetente (CIF)", "1 - Por conta do Destinatário (FOB)", "2 - Por conta de Terceiros", "3 - Transporte próprio do Remetente", "4 - Transporte próprio do Destinatário", "5 - Outros", "6 - Outros", "7 - Outros", "8 - Outros", "9 - Sem Ocorrência de Transporte"})
        Me.Label8 = New Label With {.Text = "Nº Forn.:", .Location = New Point(450, 132), .AutoSize = True}
        Me.txtnumcontrolefornecedor = New TextBox With {.Name = "txtnumcontrolefornecedor", .Location = New Point(510, 129), .Size = New Size(120, 20), .TabIndex = 12, .MaxLength = 30}
        Me.GroupBox1.Controls.AddRange(New Control() {Me.Label1, Me.txtCodigo, Me.cmdAdd, Me.cbotipo, Me.Label2, Me.mskdatapedido, Me.Label3, Me.cbocodfornecedor,
            Me.lblcodfornecedor, Me.Label4, Me.txtcontatofornecedor, Me.txttelefonefornecedor, Me.Label5, Me.txtemail, Me.Label6, Me.cbocodtransportadora,
            Me.lblcodtransportadora, Me.txtcontatotransportadora, Me.txttelefonetransportadora, Me.Label7, Me.txtformapgto, Me.cbotipopgtofrete, Me.Label8,
            Me.txtnumcontrolefornecedor})

        Me.GroupBox3 = New GroupBox With {.Name = "GroupBox3", .Text = "Produtos", .Location = New Point(8, 168), .Size = New Size(640, 230)}
        Me.Label9 = New Label With {.Text = "Produto:", .Location = New Point(8, 22), .AutoSize = True}
        Me.cbocodproduto = New ComboBox With {.Name = "cbocodproduto", .Location = New Point(65, 19), .Size = New Size(280, 21), .TabIndex = 13,
            .AutoCompleteMode = AutoCompleteMode.SuggestAppend, .AutoCompleteSource = AutoCompleteSource.ListItems}
        Me.lblcodproduto = New Label With {.Name = "lblcodproduto", .Location = New Point(350, 22), .AutoSize = True}
        Me.Label10 = New Label With {.Text = "Cód.Forn.:", .Location = New Point(8, 50), .AutoSize = True}
        Me.txtcodprodfornecedor = New TextBox With {.Name = "txtcodprodfornecedor", .Location = New Point(65, 47), .Size = New Size(90, 20), .TabIndex = 14, .MaxLength = 20}
        Me.Label11 = New Label With {.Text = "Qtd.:", .Location = New Point(165, 50), .AutoSize = True}
        Me.mskqtd = New MaskedTextBox With {.Name = "mskqtd", .Location = New Point(200, 47), .Size = New Size(70, 20), .TabIndex = 15, .TextAlign = HorizontalAlignment.Right}
        Me.Label12 = New Label With {.Text = "Unitário:", .Location = New Point(280, 50), .AutoSize = True}
        Me.mskunitario = New MaskedTextBox With {.Name = "mskunitario", .Location = New Point(335, 47), .Size = New Size(80, 20), .TabIndex = 16, .TextAlign = HorizontalAlignment.Right}
        Me.btnadd = New Button With {.Name = "btnadd", .Text = "I&ncluir", .Location = New Point(430, 45), .Size = New Size(75, 24), .TabIndex = 17}
        Me.btnremove = New Button With {.Name = "btnremove", .Text = "&Remover", .Location = New Point(510, 45), .Size = New Size(75, 24), .TabIndex = 18}
        Me.lblidpedidoproduto = New Label With {.Name = "lblidpedidoproduto", .Visible = False}
        Me.Dgv1 = New DataGridView With {.Name = "Dgv1", .Location = New Point(8, 75), .Size = New Size(624, 125), .AllowUserToAddRows = False,
            .ReadOnly = True, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
        Me.Dgv1.Columns.Add("idpedidoproduto", "id")
        Me.Dgv1.Columns.Add("descricao", "Produto")
        Me.Dgv1.Columns.Add("codprodfornecedor", "Cód.Forn.")
        Me.Dgv1.Columns.Add("qtd", "Qtd.")
        Me.Dgv1.Columns.Add("unitario", "Unitário")
        Me.Dgv1.Columns.Add("total", "Total")
        Me.Dgv1.Columns("idpedidoproduto").Visible = False
        Me.Dgv1.Columns("descricao").Width = 260
        Me.lbltotalpedido = New Label With {.Name = "lbltotalpedido", .Text = "0,00", .Location = New Point(500, 205), .Size = New Size(130, 18), .TextAlign = ContentAlignment.MiddleRight}
        Me.GroupBox3.Controls.AddRange(New Control() {Me.Label9, Me.cbocodproduto, Me.lblcodproduto, Me.Label10, Me.txtcodprodfornecedor, Me.Label11, Me.mskqtd,
            Me.Label12, Me.mskunitario, Me.btnadd, Me.btnremove, Me.lblidpedidoproduto, Me.Dgv1, Me.lbltotalpedido})

        Me.GroupBox2 = New GroupBox With {.Name = "GroupBox2", .Location = New Point(8, 400), .Size = New Size(343, 50)}
        Me.cmdIncluir = New Button With {.Name = "cmdIncluir", .Text = "&Incluir", .Location = New Point(6, 14), .Size = New Size(62, 28)}
        Me.cmdAlterar = New Button With {.Name = "cmdAlterar", .Text = "&Alterar", .Location = New Point(71, 14), .Size = New Size(62, 28)}
        Me.cmdExcluir = New Button With {.Name = "cmdExcluir", .Text = "&Excluir", .Location = New Point(136, 14), .Size = New Size(62, 28)}
        Me.cmdCancelar = New Button With {.Name = "cmdCancelar", .Text = "&Voltar", .Location = New Point(201, 14), .Size = New Size(62, 28)}
        Me.cmdPesquisar = New Button With {.Name = "cmdPesquisar", .Text = "&Pesquisar", .Location = New Point(266, 14), .Size = New Size(70, 28)}
        Me.GroupBox2.Controls.AddRange(New Control() {Me.cmdIncluir, Me.cmdAlterar, Me.cmdExcluir, Me.cmdCancelar, Me.cmdPesquisar})
        Me.btnLog = New Button With {.Name = "btnLog", .Text = "Log", .Location = New Point(440, 414), .Size = New Size(50, 28)}
        Me.btnImprimir = New Button With {.Name = "btnImprimir", .Text = "Im&primir", .Location = New Point(500, 414), .Size = New Size(70, 28)}
        Me.btnSair = New Button With {.Name = "btnSair", .Text = "&Sair", .Location = New Point(575, 414), .Size = New Size(70, 28)}

        Me.ClientSize = New Size(656, 456)
        Me.Controls.AddRange(New Control() {Me.GroupBox1, Me.GroupBox3, Me.GroupBox2, Me.btnLog, Me.btnImprimir, Me.btnSair})
        Me.KeyPreview = True
        Me.Name = "frmPedidos"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Pedido/Cotação de preços"
    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtCodigo As TextBox
    Friend WithEvents cmdAdd As Button
    Friend WithEvents cbotipo As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents mskdatapedido As MaskedTextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cbocodfornecedor As ComboBox
    Friend WithEvents lblcodfornecedor As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtcontatofornecedor As TextBox
    Friend WithEvents txttelefonefornecedor As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtemail As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents cbocodtransportadora As ComboBox
    Friend WithEvents lblcodtransportadora As Label
    Friend WithEvents txtcontatotransportadora As TextBox
    Friend WithEvents txttelefonetransportadora As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtformapgto As TextBox
    Friend WithEvents cbotipopgtofrete As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtnumcontrolefornecedor As TextBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label9 As Label
    Friend WithEvents cbocodproduto As ComboBox
    Friend WithEvents lblcodproduto As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents txtcodprodfornecedor As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents mskqtd As MaskedTextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents mskunitario As MaskedTextBox
    Friend WithEvents btnadd As Button
    Friend WithEvents btnremove As Button
    Friend WithEvents lblidpedidoproduto As Label
    Friend WithEvents Dgv1 As DataGridView
    Friend WithEvents lbltotalpedido As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents cmdIncluir As Button
    Friend WithEvents cmdAlterar As Button
    Friend WithEvents cmdExcluir As Button
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents cmdPesquisar As Button
    Friend WithEvents btnLog As Button
    Friend WithEvents btnImprimir As Button
    Friend WithEvents btnSair As Button
End Class
