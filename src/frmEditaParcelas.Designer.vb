<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditaParcelas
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
        Me.dgvParcelas = New System.Windows.Forms.DataGridView()
        Me.idcc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.parcela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numcheque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblValorTotal = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTotalParcelas = New System.Windows.Forms.Label()
        Me.lblidorcamento = New System.Windows.Forms.Label()
        Me.lblidos = New System.Windows.Forms.Label()
        Me.lblidchamado = New System.Windows.Forms.Label()
        Me.lblcheque = New System.Windows.Forms.Label()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        CType(Me.dgvParcelas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.idcc.Name = "idcc"
        Me.idcc.Visible = False
        Me.parcela.HeaderText = "Parcela"
        Me.parcela.Name = "parcela"
        Me.parcela.ReadOnly = True
        Me.parcela.Width = 60
        Me.vencimento.HeaderText = "Vencimento"
        Me.vencimento.Name = "vencimento"
        Me.valor.HeaderText = "Valor"
        Me.valor.Name = "valor"
        Me.numcheque.HeaderText = "Nº Cheque"
        Me.numcheque.Name = "numcheque"
        Me.dgvParcelas.AllowUserToAddRows = False
        Me.dgvParcelas.AllowUserToDeleteRows = False
        Me.dgvParcelas.RowHeadersVisible = False
        Me.dgvParcelas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idcc, Me.parcela, Me.vencimento, Me.valor, Me.numcheque})
        Me.dgvParcelas.Location = New System.Drawing.Point(12, 12)
        Me.dgvParcelas.Name = "dgvParcelas"
        Me.dgvParcelas.Size = New System.Drawing.Size(400, 200)
        Me.dgvParcelas.TabIndex = 0
        Me.Label1.Location = New System.Drawing.Point(12, 222)
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.Text = "Total R$:"
        Me.lblValorTotal.Location = New System.Drawing.Point(100, 222)
        Me.lblValorTotal.Name = "lblValorTotal"
        Me.lblValorTotal.Size = New System.Drawing.Size(90, 20)
        Me.lblValorTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label2.Location = New System.Drawing.Point(210, 222)
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.Text = "Soma parcelas R$:"
        Me.lblTotalParcelas.Location = New System.Drawing.Point(320, 222)
        Me.lblTotalParcelas.Name = "lblTotalParcelas"
        Me.lblTotalParcelas.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalParcelas.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblidorcamento.Name = "lblidorcamento"
        Me.lblidorcamento.Visible = False
        Me.lblidos.Name = "lblidos"
        Me.lblidos.Visible = False
        Me.lblidchamado.Name = "lblidchamado"
        Me.lblidchamado.Visible = False
        Me.lblcheque.Name = "lblcheque"
        Me.lblcheque.Visible = False
        Me.btnGravar.Location = New System.Drawing.Point(12, 250)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(90, 27)
        Me.btnGravar.TabIndex = 1
        Me.btnGravar.Text = "&Gravar"
        Me.btnSair.Location = New System.Drawing.Point(322, 250)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(90, 27)
        Me.btnSair.TabIndex = 2
        Me.btnSair.Text = "&Sair"
        Me.ClientSize = New System.Drawing.Size(424, 289)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.dgvParcelas, Me.Label1, Me.lblValorTotal, Me.Label2, Me.lblTotalParcelas,
                             Me.lblidorcamento, Me.lblidos, Me.lblidchamado, Me.lblcheque, Me.btnGravar, Me.btnSair})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmEditaParcelas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parcelas"
        CType(Me.dgvParcelas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents dgvParcelas As System.Windows.Forms.DataGridView
    Friend WithEvents idcc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents parcela As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vencimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents numcheque As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblValorTotal As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTotalParcelas As System.Windows.Forms.Label
    Friend WithEvents lblidorcamento As System.Windows.Forms.Label
    Friend WithEvents lblidos As System.Windows.Forms.Label
    Friend WithEvents lblidchamado As System.Windows.Forms.Label
    Friend WithEvents lblcheque As System.Windows.Forms.Label
    Friend WithEvents btnGravar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class
