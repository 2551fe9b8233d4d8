<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmProdutosvariacoes
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.Label1 = New Label With {.Name = "Label1", .Text = "Produto:", .Location = New Point(12, 15), .AutoSize = True}
        Me.txtCodigo = New TextBox With {.Name = "txtCodigo", .Location = New Point(80, 12), .Size = New Size(60, 20), .ReadOnly = True, .TabStop = False}
        Me.lblidproduto = New Label With {.Name = "lblidproduto", .Location = New Point(12, 40), .Size = New Size(0, 16), .Visible = False}
        Me.lblDescricaoProduto = New Label With {.Name = "lblDescricaoProduto", .Location = New Point(150, 15), .Size = New Size(500, 16), .Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold)}
        Me.Label16 = New Label With {.Name = "Label16", .Text = "Linha:", .Location = New Point(12, 48), .Size = New Size(65, 16)}
        Me.cboidvariacaoitemlinha = New ComboBox With {.Name = "cboidvariacaoitemlinha", .Location = New Point(80, 45), .Size = New Size(150, 21), .DropDownStyle = ComboBoxStyle.DropDownList, .TabIndex = 1}
        Me.Label41 = New Label With {.Name = "Label41", .Text = "Coluna:", .Location = New Point(240, 48), .Size = New Size(65, 16)}
        Me.cboidvariacaoitemcoluna = New ComboBox With {.Name = "cboidvariacaoitemcoluna", .Location = New Point(310, 45), .Size = New Size(150, 21), .DropDownStyle = ComboBoxStyle.DropDownList, .TabIndex = 2}
        Me.Label2 = New Label With {.Name = "Label2", .Text = "Cód. barras:", .Location = New Point(12, 78), .AutoSize = True}
        Me.txtcodigodebarras = New TextBox With {.Name = "txtcodigodebarras", .Location = New Point(80, 75), .Size = New Size(150, 20), .TabIndex = 3}
        Me.Label3 = New Label With {.Name = "Label3", .Text = "Referência:", .Location = New Point(240, 78), .AutoSize = True}
        Me.txtreferencia = New TextBox With {.Name = "txtreferencia", .Location = New Point(310, 75), .Size = New Size(150, 20), .TabIndex = 4}
        Me.Label4 = New Label With {.Name = "Label4", .Text = "Estoque:", .Location = New Point(12, 108), .AutoSize = True}
        Me.mskestoqueatualitem = New MaskedTextBox With {.Name = "mskestoqueatualitem", .Location = New Point(80, 105), .Size = New Size(80, 20), .TextAlign = HorizontalAlignment.Right, .TabIndex = 5}
        Me.Label5 = New Label With {.Name = "Label5", .Text = "Custo:", .Location = New Point(170, 108), .AutoSize = True}
        Me.mskvalorcustoitem = New MaskedTextBox With {.Name = "mskvalorcustoitem", .Location = New Point(215, 105), .Size = New Size(80, 20), .TextAlign = HorizontalAlignment.Right, .TabIndex = 6}
        Me.Label6 = New Label With {.Name = "Label6", .Text = "Unitário:", .Location = New Point(305, 108), .AutoSize = True}
        Me.mskvalorunitarioitem = New MaskedTextBox With {.Name = "mskvalorunitarioitem", .Location = New Point(360, 105), .Size = New Size(80, 20), .TextAlign = HorizontalAlignment.Right, .TabIndex = 7}
        Me.btnadd = New Button With {.Name = "btnadd", .Text = "Gravar", .Location = New Point(480, 103), .Size = New Size(75, 23), .TabIndex = 8}
        Me.btnremove = New Button With {.Name = "btnremove", .Text = "Remover", .Location = New Point(560, 103), .Size = New Size(75, 23), .TabIndex = 9}
        Me.lblidprodutovariacao = New Label With {.Name = "lblidprodutovariacao", .Location = New Point(640, 108), .Size = New Size(0, 16), .Visible = False}
        Me.dgvitens = New DataGridView With {.Name = "dgvitens", .Location = New Point(12, 135), .Size = New Size(656, 240), .ReadOnly = True, .AllowUserToAddRows = False,
                                              .AllowUserToDeleteRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .TabIndex = 10}
        Me.btnSair = New Button With {.Name = "btnSair", .Text = "Sair", .Location = New Point(593, 382), .Size = New Size(75, 23), .TabIndex = 11}
        Me.Controls.AddRange(New Control() {Me.Label1, Me.txtCodigo, Me.lblidproduto, Me.lblDescricaoProduto, Me.Label16, Me.cboidvariacaoitemlinha,
                                            Me.Label41, Me.cboidvariacaoitemcoluna, Me.Label2, Me.txtcodigodebarras, Me.Label3, Me.txtreferencia,
                                            Me.Label4, Me.mskestoqueatualitem, Me.Label5, Me.mskvalorcustoitem, Me.Label6, Me.mskvalorunitarioitem,
                                            Me.btnadd, Me.btnremove, Me.lblidprodutovariacao, Me.dgvitens, Me.btnSair})
        Me.ClientSize = New Size(680, 415)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Name = "frmProdutosvariacoes"
        Me.Text = "Grade de Produtos"
    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txtCodigo As TextBox
    Friend WithEvents lblidproduto As Label
    Friend WithEvents lblDescricaoProduto As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents cboidvariacaoitemlinha As ComboBox
    Friend WithEvents Label41 As Label
    Friend WithEvents cboidvariacaoitemcoluna As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtcodigodebarras As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtreferencia As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents mskestoqueatualitem As MaskedTextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents mskvalorcustoitem As MaskedTextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents mskvalorunitarioitem As MaskedTextBox
    Friend WithEvents btnadd As Button
    Friend WithEvents btnremove As Button
    Friend WithEvents lblidprodutovariacao As Label
    Friend WithEvents dgvitens As DataGridView
    Friend WithEvents btnSair As Button
End Class
