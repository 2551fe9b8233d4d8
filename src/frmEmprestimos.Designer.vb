<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmprestimos
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New GroupBox With {.Name = "GroupBox1", .Location = New Point(8, 4), .Size = New Size(560, 75)}
        Me.Label1 = New Label With {.Text = "Código:", .Location = New Point(8, 20), .AutoSize = True}
        Me.txtCodigo = New TextBox With {.Name = "txtCodigo", .Location = New Point(70, 17), .Size = New Size(70, 20), .TabIndex = 0}
        Me.cmdAdd = New Button With {.Name = "cmdAdd", .Text = "+", .Location = New Point(145, 16), .Size = New Size(24, 22), .TabStop = False}
        Me.Label2 = New Label With {.Text = "Data:", .Location = New Point(400, 20), .AutoSize = True}
        Me.mskdata = New MaskedTextBox With {.Name = "mskdata", .Mask = "00/00/0000", .Location = New Point(440, 17), .Size = New Size(80, 20), .TabIndex = 2}
        Me.Label3 = New Label With {.Text = "Cliente:", .Location = New Point(8, 48), .AutoSize = True}
        Me.cbocodcliente = New ComboBox With {.Name = "cbocodcliente", .Location = New Point(70, 45), .Size = New Size(400, 21), .TabIndex = 1,
            .AutoCompleteMode = AutoCompleteMode.SuggestAppend, .AutoCompleteSource = AutoCompleteSource.ListItems}
        Me.lblcodcliente = New Label With {.Name = "lblcodcliente", .Location = New Point(480, 48), .AutoSize = True}
        Me.GroupBox1.Controls.AddRange(New Control() {Me.Label1, Me.txtCodigo, Me.cmdAdd, Me.Label2, Me.mskdata, Me.Label3, Me.cbocodcliente, Me.lblcodcliente})

        Me.GroupBox3 = New GroupBox With {.Name = "GroupBox3", .Text = "Produtos", .Location = New Point(8, 82), .Size = New Size(560, 250)}
        Me.Label4 = New Label With {.Text = "Produto:", .Location = New Point(8, 22), .AutoSize = True}
        Me.cbocodproduto = New ComboBox With {.Name = "cbocodproduto", .Location = New Point(70, 19), .Size = New Size(330, 21), .TabIndex = 3,
            .AutoCompleteMode = AutoCompleteMode.SuggestAppend, .AutoCompleteSource = AutoCompleteSource.ListItems}
        Me.lblcodproduto = New Label With {.Name = "lblcodproduto", .Location = New Point(405, 22), .AutoSize = True}
        Me.Label5 = New Label With {.Text = "Qtd.:", .Location = New Point(450, 22), .AutoSize = True}
        Me.mskqtd = New MaskedTextBox With {.Name = "mskqtd", .Location = New Point(485, 19), .Size = New Size(65, 20), .TabIndex = 4, .TextAlign = HorizontalAlignment.Right}
        Me.Label6 = New Label With {.Text = "Devolvida:", .Location = New Point(8, 50), .AutoSize = True}
        Me.mskqtddevolvida = New MaskedTextBox With {.Name = "mskqtddevolvida", .Location = New Point(70, 47), .Size = New Size(65, 20), .TabIndex = 5, .TextAlign = HorizontalAlignment.Right}
        Me.Label7 = New Label With {.Text = "Em:", .Location = New Point(145, 50), .AutoSize = True}
        Me.mskdatadevolucao = New MaskedTextBox With {.Name = "mskdatadevolucao", .Mask = "00/00/0000", .Location = New Point(175, 47), .Size = New Size(80, 20), .TabIndex = 6}
        Me.btnadd = New Button With {.Name = "btnadd", .Text = "I&ncluir", .Location = New Point(305, 45), .Size = New Size(75, 24), .TabIndex = 7}
        Me.btnremove = New Button With {.Name = "btnremove", .Text = "&Remover", .Location = New Point(385, 45), .Size = New Size(75, 24), .TabIndex = 8}
        Me.btnDevolver = New Button With {.Name = "btnDevolver", .Text = "&Devolver", .Location = New Point(465, 45), .Size = New Size(85, 24), .TabIndex = 9}
        Me.lblidemprestimoitem = New Label With {.Name = "lblidemprestimoitem", .Visible = False}
        Me.Dgv1 = New DataGridView With {.Name = "Dgv1", .Location = New Point(8, 75), .Size = New Size(544, 168), .AllowUserToAddRows = False,
            .ReadOnly = True, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
        Me.Dgv1.Columns.Add("idemprestimoitem", "id")
        Me.Dgv1.Columns.Add("descricao", "Produto")
        Me.Dgv1.Columns.Add("qtd", "Qtd.")
        Me.Dgv1.Columns.Add("qtddevolvida", "Devolvida")
        Me.Dgv1.Columns.Add("datadevolucao", "Devolução")
        Me.Dgv1.Columns("idemprestimoitem").Visible = False
        Me.Dgv1.Columns("descricao").Width = 250
        Me.GroupBox3.Controls.AddRange(New Control() {Me.Label4, Me.cbocodproduto, Me.lblcodproduto, Me.Label5, Me.mskqtd, Me.Label6, Me.mskqtddevolvida,
                                                      Me.Label7, Me.mskdatadevolucao, Me.btnadd, Me.btnremove, Me.btnDevolver, Me.lblidemprestimoitem, Me.Dgv1})

        Me.GroupBox2 = New GroupBox With {.Name = "GroupBox2", .Location = New Point(8, 335), .Size = New Size(343, 50)}
        Me.cmdIncluir = New Button With {.Name = "cmdIncluir", .Text = "&Incluir", .Location = New Point(6, 14), .Size = New Size(62, 28)}
        Me.cmdAlterar = New Button With {.Name = "cmdAlterar", .Text = "&Alterar", .Location = New Point(71, 14), .Size = New Size(62, 28)}
        Me.cmdExcluir = New Button With {.Name = "cmdExcluir", .Text = "&Excluir", .Location = New Point(136, 14), .Size = New Size(62, 28)}
        Me.cmdCancelar = New Button With {.Name = "cmdCancelar", .Text = "&Voltar", .Location = New Point(201, 14), .Size = New Size(62, 28)}
        Me.cmdPesquisar = New Button With {.Name = "cmdPesquisar", .Text = "&Pesquisar", .Location = New Point(266, 14), .Size = New Size(70, 28)}
        Me.GroupBox2.Controls.AddRange(New Control() {Me.cmdIncluir, Me.cmdAlterar, Me.cmdExcluir, Me.cmdCancelar, Me.cmdPesquisar})
        Me.btnLog = New Button With {.Name = "btnLog", .Text = "Log", .Location = New Point(360, 349), .Size = New Size(50, 28)}
        Me.btnImprimir = New Button With {.Name = "btnImprimir", .Text = "Im&primir", .Location = New Point(420, 349), .Size = New Size(70, 28)}
        Me.btnSair = New Button With {.Name = "btnSair", .Text = "&Sair", .Location = New Point(495, 349), .Size = New Size(70, 28)}

        Me.ClientSize = New Size(576, 392)
        Me.Controls.AddRange(New Control() {Me.GroupBox1, Me.GroupBox3, Me.GroupBox2, Me.btnLog, Me.btnImprimir, Me.btnSair})
        Me.KeyPreview = True
        Me.Name = "frmEmprestimos"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Empréstimos"
    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtCodigo As TextBox
    Friend WithEvents cmdAdd As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents mskdata As MaskedTextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cbocodcliente As ComboBox
    Friend WithEvents lblcodcliente As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cbocodproduto As ComboBox
    Friend WithEvents lblcodproduto As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents mskqtd As MaskedTextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents mskqtddevolvida As MaskedTextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents mskdatadevolucao As MaskedTextBox
    Friend WithEvents btnadd As Button
    Friend WithEvents btnremove As Button
    Friend WithEvents btnDevolver As Button
    Friend WithEvents lblidemprestimoitem As Label
    Friend WithEvents Dgv1 As DataGridView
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
