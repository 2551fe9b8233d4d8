<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConsultaLote
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDescricaoProduto = New System.Windows.Forms.Label()
        Me.lblcodproduto = New System.Windows.Forms.Label()
        Me.dgvLotes = New System.Windows.Forms.DataGridView()
        Me.idlote = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numerolote = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.datavalidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        CType(Me.dgvLotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lblDescricaoProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblDescricaoProduto.Location = New System.Drawing.Point(12, 9)
        Me.lblDescricaoProduto.Name = "lblDescricaoProduto"
        Me.lblDescricaoProduto.Size = New System.Drawing.Size(380, 20)
        Me.lblcodproduto.Location = New System.Drawing.Point(400, 9)
        Me.lblcodproduto.Name = "lblcodproduto"
        Me.lblcodproduto.Size = New System.Drawing.Size(50, 20)
        Me.lblcodproduto.Visible = False
        Me.idlote.HeaderText = "Lote"
        Me.idlote.Name = "idlote"
        Me.idlote.Width = 50
        Me.numerolote.HeaderText = "Número"
        Me.numerolote.Name = "numerolote"
        Me.numerolote.Width = 140
        Me.datavalidade.HeaderText = "Validade"
        Me.datavalidade.Name = "datavalidade"
        Me.saldo.HeaderText = "Saldo"
        Me.saldo.Name = "saldo"
        Me.dgvLotes.AllowUserToAddRows = False
        Me.dgvLotes.AllowUserToDeleteRows = False
        Me.dgvLotes.ReadOnly = True
        Me.dgvLotes.RowHeadersVisible = False
        Me.dgvLotes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvLotes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idlote, Me.numerolote, Me.datavalidade, Me.saldo})
        Me.dgvLotes.Location = New System.Drawing.Point(12, 35)
        Me.dgvLotes.Name = "dgvLotes"
        Me.dgvLotes.Size = New System.Drawing.Size(440, 180)
        Me.dgvLotes.TabIndex = 0
        Me.btnOk.Location = New System.Drawing.Point(12, 223)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(90, 27)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "&Escolher"
        Me.btnSair.Location = New System.Drawing.Point(362, 223)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(90, 27)
        Me.btnSair.TabIndex = 2
        Me.btnSair.Text = "&Sair"
        Me.ClientSize = New System.Drawing.Size(464, 262)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblDescricaoProduto, Me.lblcodproduto, Me.dgvLotes, Me.btnOk, Me.btnSair})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmConsultaLote"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lotes do produto"
        CType(Me.dgvLotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblDescricaoProduto As System.Windows.Forms.Label
    Friend WithEvents lblcodproduto As System.Windows.Forms.Label
    Friend WithEvents dgvLotes As System.Windows.Forms.DataGridView
    Friend WithEvents idlote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents numerolote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents datavalidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents saldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class
