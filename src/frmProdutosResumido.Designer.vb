<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmProdutosResumido
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.Label1 = New Label With {.Name = "Label1", .Text = "Descrição:", .Location = New Point(12, 15), .AutoSize = True}
        Me.txtDescricao = New TextBox With {.Name = "txtDescricao", .Location = New Point(110, 12), .Size = New Size(330, 20), .MaxLength = 150, .CharacterCasing = CharacterCasing.Upper, .TabIndex = 0}
        Me.Label2 = New Label With {.Name = "Label2", .Text = "Und. venda:", .Location = New Point(12, 45), .AutoSize = True}
        Me.cboUndVenda = New ComboBox With {.Name = "cboUndVenda", .Location = New Point(110, 42), .Size = New Size(160, 21), .DropDownStyle = ComboBoxStyle.DropDownList, .TabIndex = 1}
        Me.lblUndVenda = New Label With {.Name = "lblUndVenda", .Location = New Point(280, 45), .Size = New Size(0, 16), .Visible = False}
        Me.Label3 = New Label With {.Name = "Label3", .Text = "Grupo:", .Location = New Point(12, 75), .AutoSize = True}
        Me.cboCodGrupoProduto = New ComboBox With {.Name = "cboCodGrupoProduto", .Location = New Point(110, 72), .Size = New Size(200, 21), .DropDownStyle = ComboBoxStyle.DropDownList, .TabIndex = 2}
        Me.lblCodGrupoProduto = New Label With {.Name = "lblCodGrupoProduto", .Location = New Point(320, 75), .Size = New Size(0, 16), .Visible = False}
        Me.Label4 = New Label With {.Name = "Label4", .Text = "Subgrupo:", .Location = New Point(12, 105), .AutoSize = True}
        Me.cboCodSubGrupo = New ComboBox With {.Name = "cboCodSubGrupo", .Location = New Point(110, 102), .Size = New Size(200, 21), .DropDownStyle = ComboBoxStyle.DropDownList, .TabIndex = 3}
        Me.lblCodSubGrupo = New Label With {.Name = "lblCodSubGrupo", .Location = New Point(320, 105), .Size = New Size(0, 16), .Visible = False}
        Me.Label5 = New Label With {.Name = "Label5", .Text = "Código de barras:", .Location = New Point(12, 135), .AutoSize = True}
        Me.txtCodigoDeBarras = New TextBox With {.Name = "txtCodigoDeBarras", .Location = New Point(110, 132), .Size = New Size(160, 20), .MaxLength = 14, .TabIndex = 4}
        Me.Label6 = New Label With {.Name = "Label6", .Text = "Preço de custo:", .Location = New Point(12, 165), .AutoSize = True}
        Me.mskPrecoCusto = New MaskedTextBox With {.Name = "mskPrecoCusto", .Location = New Point(110, 162), .Size = New Size(90, 20), .TextAlign = HorizontalAlignment.Right, .Text = "0,00", .TabIndex = 5}
        Me.Label7 = New Label With {.Name = "Label7", .Text = "Preço de venda:", .Location = New Point(215, 165), .AutoSize = True}
        Me.mskPrecoDeVenda = New MaskedTextBox With {.Name = "mskPrecoDeVenda", .Location = New Point(310, 162), .Size = New Size(90, 20), .TextAlign = HorizontalAlignment.Right, .Text = "0,00", .TabIndex = 6}
        Me.cmdIncluir = New Button With {.Name = "cmdIncluir", .Text = "Gravar", .Location = New Point(284, 200), .Size = New Size(75, 25), .TabIndex = 7}
        Me.btnSair = New Button With {.Name = "btnSair", .Text = "Cancelar", .Location = New Point(365, 200), .Size = New Size(75, 25), .TabIndex = 8}
        Me.Controls.AddRange(New Control() {Me.Label1, Me.txtDescricao, Me.Label2, Me.cboUndVenda, Me.lblUndVenda, Me.Label3, Me.cboCodGrupoProduto,
                                            Me.lblCodGrupoProduto, Me.Label4, Me.cboCodSubGrupo, Me.lblCodSubGrupo, Me.Label5, Me.txtCodigoDeBarras,
                                            Me.Label6, Me.mskPrecoCusto, Me.Label7, Me.mskPrecoDeVenda, Me.cmdIncluir, Me.btnSair})
        Me.ClientSize = New Size(455, 238)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.Name = "frmProdutosResumido"
        Me.Text = "Cadastro Rápido de Produto"
    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txtDescricao As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cboUndVenda As ComboBox
    Friend WithEvents lblUndVenda As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cboCodGrupoProduto As ComboBox
    Friend WithEvents lblCodGrupoProduto As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cboCodSubGrupo As ComboBox
    Friend WithEvents lblCodSubGrupo As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtCodigoDeBarras As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents mskPrecoCusto As MaskedTextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents mskPrecoDeVenda As MaskedTextBox
    Friend WithEvents cmdIncluir As Button
    Friend WithEvents btnSair As Button
End Class
