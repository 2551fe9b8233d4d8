<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmProdutoskit
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.Label1 = New Label With {.Name = "Label1", .Text = "Kit:", .Location = New Point(12, 15), .AutoSize = True}
        Me.txtCodigo = New TextBox With {.Name = "txtCodigo", .Location = New Point(70, 12), .Size = New Size(60, 20), .ReadOnly = True, .TabStop = False}
        Me.lblcodproduto = New Label With {.Name = "lblcodproduto", .Location = New Point(12, 40), .Size = New Size(0, 16), .Visible = False}
        Me.lblDescricaoProduto = New Label With {.Name = "lblDescricaoProduto", .Location = New Point(140, 15), .Size = New Size(440, 16), .Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold)}
        Me.Label2 = New Label With {.Name = "Label2", .Text = "Produto:", .Location = New Point(12, 48), .AutoSize = True}
        Me.cbocodprodutoitem = New ComboBox With {.Name = "cbocodprodutoitem", .Location = New Point(70, 45), .Size = New Size(330, 21), .AutoCompleteMode = AutoCompleteMode.SuggestAppend, .AutoCompleteSource = AutoCompleteSource.ListItems, .TabIndex = 1}
        Me.lblcodprodutoitem = New Label With {.Name = "lblcodprodutoitem", .Location = New Point(405, 48), .Size = New Size(50, 16)}
        Me.Label3 = New Label With {.Name = "Label3", .Text = "Qtd.:", .Location = New Point(12, 78), .AutoSize = True}
        Me.mskqtd = New MaskedTextBox With {.Name = "mskqtd", .Location = New Point(70, 75), .Size = New Size(80, 20), .TextAlign = HorizontalAlignment.Right, .TabIndex = 2}
        Me.Label4 = New Label With {.Name = "Label4", .Text = "Unitário:", .Location = New Point(160, 78), .AutoSize = True}
        Me.mskvalorunitario = New MaskedTextBox With {.Name = "mskvalorunitario", .Location = New Point(215, 75), .Size = New Size(90, 20), .TextAlign = HorizontalAlignment.Right, .TabIndex = 3}
        Me.btnadd = New Button With {.Name = "btnadd", .Text = "Gravar", .Location = New Point(320, 73), .Size = New Size(75, 23), .TabIndex = 4}
        Me.btnremove = New Button With {.Name = "btnremove", .Text = "Remover", .Location = New Point(400, 73), .Size = New Size(75, 23), .TabIndex = 5}
        Me.lblidprodutokit = New Label With {.Name = "lblidprodutokit", .Location = New Point(480, 78), .Size = New Size(0, 16), .Visible = False}
        Me.dgvitens = New DataGridView With {.Name = "dgvitens", .Location = New Point(12, 105), .Size = New Size(576, 250), .ReadOnly = True, .AllowUserToAddRows = False,
                                              .AllowUserToDeleteRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .TabIndex = 6}
        Me.Label5 = New Label With {.Name = "Label5", .Text = "Preço do kit:", .Location = New Point(12, 368), .AutoSize = True}
        Me.lblTotal = New Label With {.Name = "lblTotal", .Location = New Point(90, 368), .Size = New Size(100, 16), .Text = "0,00", .Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold)}
        Me.btnSair = New Button With {.Name = "btnSair", .Text = "Sair", .Location = New Point(513, 362), .Size = New Size(75, 23), .TabIndex = 7}
        Me.Controls.AddRange(New Control() {Me.Label1, Me.txtCodigo, Me.lblcodproduto, Me.lblDescricaoProduto, Me.Label2, Me.cbocodprodutoitem,
                                            Me.lblcodprodutoitem, Me.Label3, Me.mskqtd, Me.Label4, Me.mskvalorunitario, Me.btnadd, Me.btnremove,
                                            Me.lblidprodutokit, Me.dgvitens, Me.Label5, Me.lblTotal, Me.btnSair})
        Me.ClientSize = New Size(600, 395)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Name = "frmProdutoskit"
        Me.Text = "Kit de Produtos"
    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txtCodigo As TextBox
    Friend WithEvents lblcodproduto As Label
    Friend WithEvents lblDescricaoProduto As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents cbocodprodutoitem As ComboBox
    Friend WithEvents lblcodprodutoitem As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents mskqtd As MaskedTextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents mskvalorunitario As MaskedTextBox
    Friend WithEvents btnadd As Button
    Friend WithEvents btnremove As Button
    Friend WithEvents lblidprodutokit As Label
    Friend WithEvents dgvitens As DataGridView
    Friend WithEvents Label5 As Label
    Friend WithEvents lblTotal As Label
    Friend WithEvents btnSair As Button
End Class
