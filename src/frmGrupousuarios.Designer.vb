<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGrupousuarios
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgvAlcadas = New System.Windows.Forms.DataGridView()
        Me.dgvAlcadas.AllowUserToAddRows = False
        Me.dgvAlcadas.AllowUserToDeleteRows = False
        Me.dgvAlcadas.Location = New System.Drawing.Point(10, 102)
        Me.dgvAlcadas.Name = "dgvAlcadas"
        Me.dgvAlcadas.RowHeadersVisible = False
        Me.dgvAlcadas.Size = New System.Drawing.Size(510, 260)
        Me.dgvAlcadas.Columns.Add(New System.Windows.Forms.DataGridViewTextBoxColumn With {.Name = "idalcadagrupo", .Visible = False})
        Me.dgvAlcadas.Columns.Add(New System.Windows.Forms.DataGridViewTextBoxColumn With {.Name = "descricaoform", .HeaderText = "Formulário", .ReadOnly = True, .Width = 180})
        For Each Operacao As String In {"acessar", "incluir", "alterar", "excluir", "imprimir", "outro"}
            Me.dgvAlcadas.Columns.Add(New System.Windows.Forms.DataGridViewCheckBoxColumn With {.Name = Operacao, .HeaderText = StrConv(Operacao, VbStrConv.ProperCase), .Width = 55})
        Next
        Me.dgvAlcadas.Columns.Add(New System.Windows.Forms.DataGridViewTextBoxColumn With {.Name = "descricaooutro", .HeaderText = "Outra operação", .ReadOnly = True, .Width = 120})
        Me.GroupBox1.Controls.Add(Me.dgvAlcadas)
        Me.ClientSize = New System.Drawing.Size(Me.ClientSize.Width, Me.ClientSize.Height + 270)
        Me.Name = "frmGrupousuarios"
        Me.Tag = "TBGRUPOUSUARIOS"
        Me.Text = "Grupos de Usuários - Permissões"
    End Sub

    Friend WithEvents dgvAlcadas As System.Windows.Forms.DataGridView
End Class
