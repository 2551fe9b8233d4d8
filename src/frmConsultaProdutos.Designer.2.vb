<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmConsultaProdutos
    Inherits System.Windows.Forms.Form

    ' Pesquisa (GroupBox1), lista (GroupBox2), detalhes do produto escolhido (GroupBox3) e os preços dele em cada
    ' condição de pagamento (GroupBox4).
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ImageList1 = New ImageList(Me.components)
        Me.ToolTip1 = New ToolTip(Me.components)

        Me.GroupBox1 = New GroupBox With {.Text = "Pesquisa", .Location = New Point(8, 4), .Size = New Size(884, 78)}
        Me.Label2 = New Label With {.Text = "Descrição, código ou código de barras:", .Location = New Point(8, 18), .AutoSize = True}
        Me.txtPesquisaProduto = New TextBox With {.Location = New Point(8, 34), .Size = New Size(300, 20), .TabIndex = 0}
        Me.Label23 = New Label With {.Text = "Grupo:", .Location = New Point(318, 18), .AutoSize = True}
        Me.cboCodGrupoProduto = New ComboBox With {.Location = New Point(318, 34), .Size = New Size(170, 21), .DropDownStyle = ComboBoxStyle.DropDownList, .TabIndex = 1}
        Me.lblCodGrupoProduto = New Label With {.Location = New Point(360, 18), .Size = New Size(0, 13), .Visible = False}
        Me.Label24 = New Label With {.Text = "Subgrupo:", .Location = New Point(496, 18), .AutoSize = True}
        Me.cboCodSubGrupo = New ComboBox With {.Location = New Point(496, 34), .Size = New Size(170, 21), .DropDownStyle = ComboBoxStyle.DropDownList, .TabIndex = 2}
        Me.lblCodSubGrupo = New Label With {.Location = New Point(560, 18), .Size = New Size(0, 13), .Visible = False}
        Me.lblCodFabricante = New Label With {.Location = New Point(600, 18), .Size = New Size(0, 13), .Visible = False}
        Me.Label92 = New Label With {.Text = "Status:", .Location = New Point(674, 18), .AutoSize = True}
        Me.cboStatusProduto = New ComboBox With {.Location = New Point(674, 34), .Size = New Size(110, 21), .DropDownStyle = ComboBoxStyle.DropDownList, .TabIndex = 3}
        Me.cmdPesquisaSimilar = New Button With {.Text = "Similares", .Location = New Point(792, 32), .Size = New Size(84, 23), .TabIndex = 4}
        Me.chkTodos = New CheckBox With {.Text = "Todos os listados", .Location = New Point(8, 57), .AutoSize = True, .Visible = False}
        Me.pbConsulta = New ProgressBar With {.Location = New Point(318, 60), .Size = New Size(558, 12), .Visible = False}
        Me.GroupBox1.Controls.AddRange(New Control() {Me.Label2, Me.txtPesquisaProduto, Me.Label23, Me.cboCodGrupoProduto, Me.lblCodGrupoProduto, Me.Label24,
                                                      Me.cboCodSubGrupo, Me.lblCodSubGrupo, Me.lblCodFabricante, Me.Label92, Me.cboStatusProduto,
                                                      Me.cmdPesquisaSimilar, Me.chkTodos, Me.pbConsulta})

        Me.GroupBox2 = New GroupBox With {.Text = "Produtos", .Location = New Point(8, 86), .Size = New Size(420, 420)}
        Me.descricao = New DataGridViewTextBoxColumn With {.Name = "descricao", .DataPropertyName = "descricao", .HeaderText = "Descrição", .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill}
        Me.dtvProdutos = New DataGridView With {.Location = New Point(8, 18), .Size = New Size(404, 394), .AutoGenerateColumns = False, .ReadOnly = True,
                                                 .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False,
                                                 .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .TabIndex = 5}
        Me.dtvProdutos.Columns.Add(Me.descricao)
        Me.GroupBox2.Controls.Add(Me.dtvProdutos)

        Me.GroupBox3 = New GroupBox With {.Text = "Produto", .Location = New Point(436, 86), .Size = New Size(456, 240)}
        Me.Label1 = New Label With {.Text = "Código:", .Location = New Point(8, 20), .AutoSize = True}
        Me.lblCodigo = New Label With {.Location = New Point(90, 20), .Size = New Size(70, 13), .Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold)}
        Me.lblDescricaoProduto = New Label With {.Location = New Point(165, 20), .Size = New Size(280, 13), .Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold)}
        Me.Label3 = New Label With {.Text = "Detalhes:", .Location = New Point(8, 38), .AutoSize = True}
        Me.lblDescricaoDetalhada = New Label With {.Location = New Point(90, 38), .Size = New Size(355, 28)}
        Me.Label4 = New Label With {.Text = "Grupo:", .Location = New Point(8, 70), .AutoSize = True}
        Me.lblGrupo = New Label With {.Location = New Point(90, 70), .Size = New Size(150, 13)}
        Me.Label5 = New Label With {.Text = "Subgrupo:", .Location = New Point(240, 70), .AutoSize = True}
        Me.lblSubGrupo = New Label With {.Location = New Point(305, 70), .Size = New Size(145, 13)}
        Me.Label6 = New Label With {.Text = "Fabricante:", .Location = New Point(8, 88), .AutoSize = True}
        Me.lblFabricante = New Label With {.Location = New Point(90, 88), .Size = New Size(150, 13)}
        Me.Label7 = New Label With {.Text = "Modelo:", .Location = New Point(240, 88), .AutoSize = True}
        Me.lblModelo = New Label With {.Location = New Point(305, 88), .Size = New Size(145, 13)}
        Me.Label8 = New Label With {.Text = "Cód. barras:", .Location = New Point(8, 106), .AutoSize = True}
        Me.lblEan = New Label With {.Location = New Point(90, 106), .Size = New Size(150, 13)}
        Me.Label11 = New Label With {.Text = "Und. compra:", .Location = New Point(8, 124), .AutoSize = True}
        Me.lblUndCompra = New Label With {.Location = New Point(90, 124), .Size = New Size(60, 13)}
        Me.Label13 = New Label With {.Text = "Und. venda:", .Location = New Point(160, 124), .AutoSize = True}
        Me.lblUndVenda = New Label With {.Location = New Point(230, 124), .Size = New Size(60, 13)}
        Me.lblCodUndVenda = New Label With {.Location = New Point(290, 124), .Size = New Size(0, 13), .Visible = False}
        Me.Label12 = New Label With {.Text = "Localização:", .Location = New Point(8, 142), .AutoSize = True}
        Me.lblLocalizacao = New Label With {.Location = New Point(90, 142), .Size = New Size(200, 13)}
        Me.Label14 = New Label With {.Text = "Equivalente:", .Location = New Point(8, 160), .AutoSize = True}
        Me.lblProdutoEquivalente = New Label With {.Location = New Point(90, 160), .Size = New Size(200, 13)}
        Me.lblEstoque = New Label With {.Location = New Point(8, 182), .Size = New Size(150, 13)}
        Me.Label9 = New Label With {.Text = "Preço:", .Location = New Point(8, 204), .AutoSize = True}
        Me.lblPreco = New Label With {.Location = New Point(90, 200), .Size = New Size(110, 20), .Font = New Font("Microsoft Sans Serif", 12.0!, FontStyle.Bold)}
        Me.lblPrecoPromocional = New Label With {.Location = New Point(8, 222), .Size = New Size(200, 13), .ForeColor = Color.Red}
        Me.picFoto01 = New PictureBox With {.Location = New Point(296, 120), .Size = New Size(150, 112), .SizeMode = PictureBoxSizeMode.Zoom, .BorderStyle = BorderStyle.FixedSingle}
        Me.txtFoto01 = New TextBox With {.Location = New Point(296, 100), .Size = New Size(0, 20), .Visible = False}
        Me.lblidfoto = New Label With {.Location = New Point(296, 100), .Size = New Size(0, 13), .Visible = False}
        Me.GroupBox3.Controls.AddRange(New Control() {Me.Label1, Me.lblCodigo, Me.lblDescricaoProduto, Me.Label3, Me.lblDescricaoDetalhada, Me.Label4, Me.lblGrupo,
                                                      Me.Label5, Me.lblSubGrupo, Me.Label6, Me.lblFabricante, Me.Label7, Me.lblModelo, Me.Label8, Me.lblEan,
                                                      Me.Label11, Me.lblUndCompra, Me.Label13, Me.lblUndVenda, Me.lblCodUndVenda, Me.Label12, Me.lblLocalizacao,
                                                      Me.Label14, Me.lblProdutoEquivalente, Me.lblEstoque, Me.Label9, Me.lblPreco, Me.lblPrecoPromocional,
                                                      Me.picFoto01, Me.txtFoto01, Me.lblidfoto})

        Me.GroupBox4 = New GroupBox With {.Text = "Preço por condição de pagamento", .Location = New Point(436, 330), .Size = New Size(456, 176)}
        Me.codcondicoespgto = New DataGridViewTextBoxColumn With {.Name = "codcondicoespgto", .DataPropertyName = "codcondicoespgto", .Visible = False}
        Me.DataGridViewTextBoxColumn2 = New DataGridViewTextBoxColumn With {.DataPropertyName = "descricao", .HeaderText = "Condição", .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill}
        Me.DataGridViewTextBoxColumn3 = New DataGridViewTextBoxColumn With {.DataPropertyName = "desconto", .HeaderText = "Desconto", .Width = 75}
        Me.DataGridViewTextBoxColumn4 = New DataGridViewTextBoxColumn With {.DataPropertyName = "acrescimo", .HeaderText = "Acréscimo", .Width = 75}
        Me.DataGridViewTextBoxColumn5 = New DataGridViewTextBoxColumn With {.Name = "valor", .DataPropertyName = "valor", .HeaderText = "Valor", .Width = 85}
        Me.dtvPrecos = New DataGridView With {.Location = New Point(8, 18), .Size = New Size(440, 150), .AutoGenerateColumns = False, .ReadOnly = True,
                                               .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False,
                                               .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .TabStop = False}
        Me.dtvPrecos.Columns.AddRange(New DataGridViewColumn() {Me.codcondicoespgto, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3,
                                                                 Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        Me.lblcodcondicoespgto = New Label With {.Location = New Point(400, 0), .Size = New Size(0, 13), .Visible = False}
        Me.GroupBox4.Controls.AddRange(New Control() {Me.dtvPrecos, Me.lblcodcondicoespgto})

        Me.cmdOk = New Button With {.Text = "OK", .Location = New Point(736, 512), .Size = New Size(75, 25), .Enabled = False, .TabIndex = 6}
        Me.btnSair = New Button With {.Text = "Sair", .Location = New Point(817, 512), .Size = New Size(75, 25), .TabIndex = 7}
        Me.ToolTip1.SetToolTip(Me.cmdPesquisaSimilar, "Lista os produtos equivalentes ao escolhido")
        Me.ToolTip1.SetToolTip(Me.cmdOk, "Usa o produto escolhido")
        Me.Controls.AddRange(New Control() {Me.GroupBox1, Me.GroupBox2, Me.GroupBox3, Me.GroupBox4, Me.cmdOk, Me.btnSair})
        Me.ClientSize = New Size(900, 545)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Name = "frmConsultaProdutos"
        Me.Text = "Consulta de Produtos"
    End Sub

End Class
