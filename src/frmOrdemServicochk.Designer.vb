<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrdemServicochk
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgvItens = New System.Windows.Forms.DataGridView()
        Me.Label1.Text = "Ordem de serviço:"
        Me.cmdAdd.Visible = False
        Me.cmdIncluir.Visible = False
        Me.Label2.Text = ""
        Me.txtDescricao.Visible = False
        Me.dgvItens.AllowUserToAddRows = False
        Me.dgvItens.AllowUserToDeleteRows = False
        Me.dgvItens.Location = New System.Drawing.Point(10, 80)
        Me.dgvItens.Name = "dgvItens"
        Me.dgvItens.RowHeadersVisible = False
        Me.dgvItens.Size = New System.Drawing.Size(510, 260)
        Me.dgvItens.Columns.Add(New System.Windows.Forms.DataGridViewTextBoxColumn With {.Name = "tipo", .HeaderText = "C/E", .ReadOnly = True, .Width = 40, .ToolTipText = "C: item a verificar; E: item encontrado com o equipamento"})
        Me.dgvItens.Columns.Add(New System.Windows.Forms.DataGridViewTextBoxColumn With {.Name = "iditem", .Visible = False})
        Me.dgvItens.Columns.Add(New System.Windows.Forms.DataGridViewTextBoxColumn With {.Name = "descricao", .HeaderText = "Item", .ReadOnly = True, .Width = 200})
        Me.dgvItens.Columns.Add(New System.Windows.Forms.DataGridViewCheckBoxColumn With {.Name = "marcado", .HeaderText = "OK", .Width = 40})
        Me.dgvItens.Columns.Add(New System.Windows.Forms.DataGridViewTextBoxColumn With {.Name = "observacao", .HeaderText = "Observação", .Width = 200})
        Me.GroupBox1.Controls.Add(Me.dgvItens)
        Me.ClientSize = New System.Drawing.Size(Me.ClientSize.Width, Me.ClientSize.Height + 250)
        Me.Name = "frmOrdemServicochk"
        Me.Tag = "TBOSCHK"
        Me.Text = "Check-list da Ordem de Serviço"
    End Sub

    Friend WithEvents dgvItens As System.Windows.Forms.DataGridView
End Class
