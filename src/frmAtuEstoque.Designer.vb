<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmAtuEstoque
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.GroupBox1 = New GroupBox With {.Name = "GroupBox1", .Text = "Produtos", .Location = New Point(8, 4), .Size = New Size(744, 100)}
        Me.Label1 = New Label With {.Name = "Label1", .Text = "Departamento:", .Location = New Point(8, 20), .AutoSize = True}
        Me.cboCodDepartamento = New ComboBox With {.Name = "cboCodDepartamento", .Location = New Point(8, 36), .Size = New Size(170, 21), .DropDownStyle = ComboBoxStyle.DropDownList, .TabIndex = 0}
        Me.Label2 = New Label With {.Name = "Label2", .Text = "Grupo:", .Location = New Point(186, 20), .AutoSize = True}
        Me.cboCodGrupoProduto = New ComboBox With {.Name = "cboCodGrupoProduto", .Location = New Point(186, 36), .Size = New Size(170, 21), .DropDownStyle = ComboBoxStyle.DropDownList, .TabIndex = 1}
        Me.Label3 = New Label With {.Name = "Label3", .Text = "Subgrupo:", .Location = New Point(364, 20), .AutoSize = True}
        Me.cboCodSubGrupo = New ComboBox With {.Name = "cboCodSubGrupo", .Location = New Point(364, 36), .Size = New Size(170, 21), .DropDownStyle = ComboBoxStyle.DropDownList, .TabIndex = 2}
        Me.Label6 = New Label With {.Name = "Label6", .Text = "Tipo controle:", .Location = New Point(542, 20), .AutoSize = True}
        Me.cbotipoproduto = New ComboBox With {.Name = "cbotipoproduto", .Location = New Point(542, 36), .Size = New Size(190, 21), .DropDownStyle = ComboBoxStyle.DropDownList, .TabIndex = 3}
        Me.cbotipoproduto.Items.AddRange(New Object() {"0 - Simples", "1 - Itens unitários", "2 - Kit produtos", "3 - Grade"})
        Me.Label4 = New Label With {.Name = "Label4", .Text = "Fabricante:", .Location = New Point(8, 62), .AutoSize = True}
        Me.cboFabricante = New ComboBox With {.Name = "cboFabricante", .Location = New Point(80, 59), .Size = New Size(200, 21), .DropDownStyle = ComboBoxStyle.DropDownList, .TabIndex = 4}
        Me.Label5 = New Label With {.Name = "Label5", .Text = "Modelo:", .Location = New Point(290, 62), .AutoSize = True}
        Me.cboCodMarcaModelo = New ComboBox With {.Name = "cboCodMarcaModelo", .Location = New Point(342, 59), .Size = New Size(192, 21), .DropDownStyle = ComboBoxStyle.DropDownList, .TabIndex = 5}
        Me.btnFiltrar = New Button With {.Name = "btnFiltrar", .Text = "Listar", .Location = New Point(657, 58), .Size = New Size(75, 23), .TabIndex = 6}
        Me.lblCodDepartamento = New Label With {.Name = "lblCodDepartamento", .Visible = False}
        Me.lblCodGrupoProduto = New Label With {.Name = "lblCodGrupoProduto", .Visible = False}
        Me.lblCodSubGrupo = New Label With {.Name = "lblCodSubGrupo", .Visible = False}
        Me.lblCodFabricante = New Label With {.Name = "lblCodFabricante", .Visible = False}
        Me.lblCodMarcaModelo = New Label With {.Name = "lblCodMarcaModelo", .Visible = False}
        Me.GroupBox1.Controls.AddRange(New Control() {Me.Label1, Me.cboCodDepartamento, Me.Label2, Me.cboCodGrupoProduto, Me.Label3, Me.cboCodSubGrupo,
                                                      Me.Label6, Me.cbotipoproduto, Me.Label4, Me.cboFabricante, Me.Label5, Me.cboCodMarcaModelo,
                                                      Me.btnFiltrar, Me.lblCodDepartamento, Me.lblCodGrupoProduto, Me.lblCodSubGrupo,
                                                      Me.lblCodFabricante, Me.lblCodMarcaModelo})
        Me.dgvProdutos = New DataGridView With {.Name = "dgvProdutos", .Location = New Point(8, 110), .Size = New Size(744, 330), .AllowUserToAddRows = False,
                                                 .AllowUserToDeleteRows = False, .TabIndex = 7}
        Me.Label7 = New Label With {.Name = "Label7", .Text = "Digite o estoque contado na coluna Estoque e clique em Atualizar.", .Location = New Point(8, 452), .AutoSize = True}
        Me.btnAtualizar = New Button With {.Name = "btnAtualizar", .Text = "Atualizar", .Location = New Point(596, 446), .Size = New Size(75, 25), .TabIndex = 8}
        Me.btnSair = New Button With {.Name = "btnSair", .Text = "Sair", .Location = New Point(677, 446), .Size = New Size(75, 25), .TabIndex = 9}
        Me.Controls.AddRange(New Control() {Me.GroupBox1, Me.dgvProdutos, Me.Label7, Me.btnAtualizar, Me.btnSair})
        Me.ClientSize = New Size(760, 480)
        Me.Name = "frmAtuEstoque"
        Me.Text = "Atualização de Estoque"
    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cboCodDepartamento As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cboCodGrupoProduto As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cboCodSubGrupo As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents cbotipoproduto As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cboFabricante As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cboCodMarcaModelo As ComboBox
    Friend WithEvents btnFiltrar As Button
    Friend WithEvents lblCodDepartamento As Label
    Friend WithEvents lblCodGrupoProduto As Label
    Friend WithEvents lblCodSubGrupo As Label
    Friend WithEvents lblCodFabricante As Label
    Friend WithEvents lblCodMarcaModelo As Label
    Friend WithEvents dgvProdutos As DataGridView
    Friend WithEvents Label7 As Label
    Friend WithEvents btnAtualizar As Button
    Friend WithEvents btnSair As Button
End Class
