<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmConsultaProdutos
    Inherits System.Windows.Forms.Form

    ' Search (GroupBox1), list (GroupBox2), details of the chosen product (GroupBox3) and its prices in each
    ' payment condition (GroupBox4).
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ImageList1 = New ImageList(Me.components)
        Me.ToolTip1 = New ToolTip(Me.components)

        Me.GroupBox1 = New GroupBox With {.Name = "GroupBox1", .Text = "Pesquisa", .Location = New Point(8, 4), .Size = New Size(884, 78)}
        Me.Label2 = New Label With {.Name = "Label2", .Text = "Descrição, código ou código de barras:", .Location = New Point(8, 18), .AutoSize = True}
        Me.txtPesquisaProduto = New TextBox With {.Name = "txtPesquisaProduto", .Location = New Point(8, 34), .Size = New Size(300, 20), .TabIndex = 0}
        Me.Label23 = New Label With {.Name = "Label23", .Text = "Grupo:", .Location = New Point(318, 18), .AutoSize = True}
        Me.cboCodGrupoProduto = New ComboBox With {.Name = "cboCodGrupoProduto", .Location = New Point(318, 34), .Size = New Size(170, 21), .DropDownStyle = ComboBoxStyle.DropDownList, .TabIndex = 1}
        Me.lblCodGrupoProduto = New Label With {.Name = "lblCodGrupoProduto", .Location = New Point(360, 18), .Size = New Size(0, 16), .Visible = False}
        Me.Label24 = New Label With {.Name = "Label24", .Text = "Subgrupo:", .Location = New Point(496, 18), .AutoSize = True}
        Me.cboCodSubGrupo = New ComboBox With {.Name = "cboCodSubGrupo", .Location = New Point(496, 34), .Size = New Size(170, 21), .DropDownStyle = ComboBoxStyle.DropDownList, .TabIndex = 2}
        Me.lblCodSubGrupo = New Label With {.Name = "lblCodSubGrupo", .Location = New Point(560, 18), .Size = New Size(0, 16), .Visible = False}
        Me.lblCodFabricante = New Label With {.Name = "lblCodFabricante", .Location = New Point(600, 18), .Size = New Size(0, 16), .Visible = False}
        Me.Label92 = New Label With {.Name = "Label92", .Text = "Status:", .Location = New Point(674, 18), .AutoSize = True}
        Me.cboStatusProduto = New ComboBox With {.Name = "cboStatusProduto", .Location = New Point(674, 34), .Size = New Size(110, 21), .DropDownStyle = ComboBoxStyle.DropDownList, .TabIndex = 3}
        Me.cmdPesquisaSimilar = New Button With {.Name = "cmdPesquisaSimilar", .Text = "Similares", .Location = New Point(792, 32), .Size = New Size(84, 23), .TabIndex = 4}
        Me.chkTodos = New CheckBox With {.Name = "chkTodos", .Text = "Todos os listados", .Location = New Point(8, 57), .AutoSize = True, .Visible = False}
        Me.pbConsulta = New ProgressBar With {.Name = "pbConsulta", .Location = New Point(318, 60), .Size = New Size(558, 12), .Visible = False}
        Me.GroupBox1.Controls.AddRange(New Control() {Me.Label2, Me.txtPesquisaProduto, Me.Label23, Me.cboCodGrupoProduto, Me.lblCodGrupoProduto, Me.Label24,
                                                      Me.cboCodSubGrupo, Me.lblCodSubGrupo, Me.lblCodFabricante, Me.Label92, Me.cboStatusProduto,
                                                      Me.cmdPesquisaSimilar, Me.chkTodos, Me.pbConsulta})

        Me.GroupBox2 = New GroupBox With {.Name = "GroupBox2", .Text = "Produtos", .Location = New Point(8, 86), .Size = New Size(420, 420)}
        Me.descricao = New DataGridViewTextBoxColumn With {.Name = "descricao", .DataPropertyName = "descricao", .HeaderText = "Descrição", .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill}
        Me.dtvProdutos = New DataGridView With {.Name = "dtvProdutos", .Location = New Point(8, 18), .Size = New Size(404, 394), .AutoGenerateColumns = False, .ReadOnly = True,
                                                 .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False,
                                                 .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .TabIndex = 5}
        Me.dtvProdutos.Columns.Add(Me.descricao)
        Me.GroupBox2.Controls.Add(Me.dtvProdutos)

        Me.GroupBox3 = New GroupBox With {.Name = "GroupBox3", .Text = "Produto", .Location = New Point(436, 86), .Size = New Size(456, 240)}
        Me.Label1 = New Label With {.Name = "Label1", .Text = "Código:", .Location = New Point(8, 20), .AutoSize = True}
        Me.lblCodigo = New Label With {.Name = "lblCodigo", .Location = New Point(90, 20), .Size = New Size(70, 16), .Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold)}
        Me.lblDescricaoProduto = New Label With {.Name = "lblDescricaoProduto", .Location = New Point(165, 20), .Size = New Size(280, 16), .Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold)}
        Me.Label3 = New Label With {.Name = "Label3", .Text = "Detalhes:", .Location = New Point(8, 38), .AutoSize = True}
        Me.lblDescricaoDetalhada = New Label With {.Name = "lblDescricaoDetalhada", .Location = New Point(90, 38), .Size = New Size(355, 28)}
        Me.Label4 = New Label With {.Name = "Label4", .Text = "Grupo:", .Location = New Point(8, 70), .AutoSize = True}
        Me.lblGrupo = New Label With {.Name = "lblGrupo", .Location = New Point(90, 70), .Size = New Size(150, 16)}
        Me.Label5 = New Label With {.Name = "Label5", .Text = "Subgrupo:", .Location = New Point(240, 70), .AutoSize = True}
        Me.lblSubGrupo = New Label With {.Name = "lblSubGrupo", .Location = New Point(305, 70), .Size = New Size(145, 16)}
        Me.Label6 = New Label With {.Name = "Label6", .Text = "Fabricante:", .Location = New Point(8, 88), .AutoSize = True}
        Me.lblFabricante = New Label With {.Name = "lblFabricante", .Location = New Point(90, 88), .Size = New Size(150, 16)}
        Me.Label7 = New Label With {.Name = "Label7", .Text = "Modelo:", .Location = New Point(240, 88), .AutoSize = True}
        Me.lblModelo = New Label With {.Name = "lblModelo", .Location = New Point(305, 88), .Size = New Size(145, 16)}
        Me.Label8 = New Label With {.Name = "Label8", .Text = "Cód. barras:", .Location = New Point(8, 106), .AutoSize = True}
        Me.lblEan = New Label With {.Name = "lblEan", .Location = New Point(90, 106), .Size = New Size(150, 16)}
        Me.Label11 = New Label With {.Name = "Label11", .Text = "Und. compra:", .Location = New Point(8, 124), .AutoSize = True}
        Me.lblUndCompra = New Label With {.Name = "lblUndCompra", .Location = New Point(90, 124), .Size = New Size(60, 16)}
        Me.Label13 = New Label With {.Name = "Label13", .Text = "Und. venda:", .Location = New Point(160, 124), .AutoSize = True}
        Me.lblUndVenda = New Label With {.Name = "lblUndVenda", .Location = New Point(230, 124), .Size = New Size(60, 16)}
        Me.lblCodUndVenda = New Label With {.Name = "lblCodUndVenda", .Location = New Point(290, 124), .Size = New Size(0, 16), .Visible = False}
        Me.Label12 = New Label With {.Name = "Label12", .Text = "Localização:", .Location = New Point(8, 142), .AutoSize = True}
        Me.lblLocalizacao = New Label With {.Name = "lblLocalizacao", .Location = New Point(90, 142), .Size = New Size(200, 16)}
        Me.Label14 = New Label With {.Name = "Label14", .Text = "Equivalente:", .Location = New Point(8, 160), .AutoSize = True}
        Me.lblProdutoEquivalente = New Label With {.Name = "lblProdutoEquivalente", .Location = New Point(90, 160), .Size = New Size(200, 16)}
        Me.lblEstoque = New Label With {.Name = "lblEstoque", .Location = New Point(8, 182), .Size = New Size(150, 16)}
        Me.Label9 = New Label With {.Name = "Label9", .Text = "Preço:", .Location = New Point(8, 204), .AutoSize = True}
        Me.lblPreco = New Label With {.Name = "lblPreco", .Location = New Point(90, 200), .Size = New Size(110, 20), .Font = New Font("Microsoft Sans Serif", 12.0!, FontStyle.Bold)}
        Me.lblPrecoPromocional = New Label With {.Name = "lblPrecoPromocional", .Location = New Point(8, 222), .Size = New Size(200, 16), .ForeColor = Color.Red}
        Me.picFoto01 = New PictureBox With {.Name = "picFoto01", .Location = New Point(296, 120), .Size = New Size(150, 112), .SizeMode = PictureBoxSizeMode.Zoom, .BorderStyle = BorderStyle.FixedSingle}
        Me.txtFoto01 = New TextBox With {.Name = "txtFoto01", .Location = New Point(296, 100), .Size = New Size(0, 20), .Visible = False}
        Me.lblidfoto = New Label With {.Name = "lblidfoto", .Location = New Point(296, 100), .Size = New Size(0, 16), .Visible = False}
        Me.GroupBox3.Controls.AddRange(New Control() {Me.Label1, Me.lblCodigo, Me.lblDescricaoProduto, Me.Label3, Me.lblDescricaoDetalhada, Me.Label4, Me.lblGrupo,
                                                      Me.Label5, Me.lblSubGrupo, Me.Label6, Me.lblFabricante, Me.Label7, Me.lblModelo, Me.Label8, Me.lblEan,
                                                      Me.Label11, Me.lblUndCompra, Me.Label13, Me.lblUndVenda, Me.lblCodUndVenda, Me.Label12, Me.lblLocalizacao,
                                                      Me.Label14, Me.lblProdutoEquivalente, Me.lblEstoque, Me.Label9, Me.lblPreco, Me.lblPrecoPromocional,
                                                      Me.picFoto01, Me.txtFoto01, Me.lblidfoto})

        Me.GroupBox4 = New GroupBox With {.Name = "GroupBox4", .Text = "Preço por condição de pagamento", .Location = New Point(436, 330), .Size = New Size(456, 176)}
        Me.codcondicoespgto = New DataGridViewTextBoxColumn With {.Name = "codcondicoespgto", .DataPropertyName = "codcondicoespgto", .Visible = False}
        Me.DataGridViewTextBoxColumn2 = New DataGridViewTextBoxColumn With {.Name = "DataGridViewTextBoxColumn2", .DataPropertyName = "descricao", .HeaderText = "Condição", .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill}
        Me.DataGridViewTextBoxColumn3 = New DataGridViewTextBoxColumn With {.Name = "DataGridViewTextBoxColumn3", .DataPropertyName = "desconto", .HeaderText = "Desconto", .Width = 75, .DefaultCellStyle = New DataGridViewCellStyle With {.Format = "N2"}}
        Me.DataGridViewTextBoxColumn4 = New DataGridViewTextBoxColumn With {.Name = "DataGridViewTextBoxColumn4", .DataPropertyName = "acrescimo", .HeaderText = "Acréscimo", .Width = 75, .DefaultCellStyle = New DataGridViewCellStyle With {.Format = "N2"}}
        Me.DataGridViewTextBoxColumn5 = New DataGridViewTextBoxColumn With {.Name = "DataGridViewTextBoxColumn5", .DataPropertyName = "valor", .HeaderText = "Valor", .Width = 85, .DefaultCellStyle = New DataGridViewCellStyle With {.Format = "N2"}}
        Me.dtvPrecos = New DataGridView With {.Name = "dtvPrecos", .Location = New Point(8, 18), .Size = New Size(440, 150), .AutoGenerateColumns = False, .ReadOnly = True,
                                               .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False,
                                               .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .TabStop = False}
        Me.dtvPrecos.Columns.AddRange(New DataGridViewColumn() {Me.codcondicoespgto, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3,
                                                                 Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        Me.lblcodcondicoespgto = New Label With {.Name = "lblcodcondicoespgto", .Location = New Point(400, 0), .Size = New Size(0, 16), .Visible = False}
        Me.GroupBox4.Controls.AddRange(New Control() {Me.dtvPrecos, Me.lblcodcondicoespgto})

        Me.cmdOk = New Button With {.Name = "cmdOk", .Text = "OK", .Location = New Point(736, 512), .Size = New Size(75, 25), .Enabled = False, .TabIndex = 6}
        Me.btnSair = New Button With {.Name = "btnSair", .Text = "Sair", .Location = New Point(817, 512), .Size = New Size(75, 25), .TabIndex = 7}
        Me.ToolTip1.SetToolTip(Me.cmdPesquisaSimilar, "Lista os produtos equivalentes ao escolhido")
        Me.ToolTip1.SetToolTip(Me.cmdOk, "Usa o produto escolhido")
        Me.Controls.AddRange(New Control() {Me.GroupBox1, Me.GroupBox2, Me.GroupBox3, Me.GroupBox4, Me.cmdOk, Me.btnSair})
        Me.ClientSize = New Size(900, 545)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Name = "frmConsultaProdutos"
        Me.Text = "Consulta de Produtos"
    End Sub

End Class
