<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVariacoes
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVariacoes))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtdescricao = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdPesquisar = New System.Windows.Forms.Button()
        Me.cmdExcluir = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAlterar = New System.Windows.Forms.Button()
        Me.cmdIncluir = New System.Windows.Forms.Button()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnLog = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnAddtbvariacoesitens = New System.Windows.Forms.Button()
        Me.lblidvariacaoitem = New System.Windows.Forms.Label()
        Me.lblidvariacao = New System.Windows.Forms.Label()
        Me.txtdescricaoitem = New System.Windows.Forms.TextBox()
        Me.btnRemovetbvariacoesitens = New System.Windows.Forms.Button()
        Me.btnSavetbvariacoesitens = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.dgvtbvariacoesitens = New System.Windows.Forms.DataGridView()
        Me.idvariacaoitem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idvariacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvtbvariacoesitens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "Symbol-Add.ico")
        Me.ImageList2.Images.SetKeyName(1, "Symbol-Check.ico")
        Me.ImageList2.Images.SetKeyName(2, "Symbol-Delete.ico")
        Me.ImageList2.Images.SetKeyName(3, "Undo.ico")
        Me.ImageList2.Images.SetKeyName(4, "Shutdown.ico")
        Me.ImageList2.Images.SetKeyName(5, "Save.ico")
        Me.ImageList2.Images.SetKeyName(6, "Find.ico")
        Me.ImageList2.Images.SetKeyName(7, "Remove_12x12.png")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Descrição:"
        '
        'txtdescricao
        '
        Me.txtdescricao.Location = New System.Drawing.Point(9, 67)
        Me.txtdescricao.MaxLength = 40
        Me.txtdescricao.Name = "txtdescricao"
        Me.txtdescricao.Size = New System.Drawing.Size(405, 20)
        Me.txtdescricao.TabIndex = 5
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.cmdPesquisar)
        Me.GroupBox2.Controls.Add(Me.cmdExcluir)
        Me.GroupBox2.Controls.Add(Me.cmdCancelar)
        Me.GroupBox2.Controls.Add(Me.cmdAlterar)
        Me.GroupBox2.Controls.Add(Me.cmdIncluir)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(31, 265)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(343, 67)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'cmdPesquisar
        '
        Me.cmdPesquisar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPesquisar.ImageKey = "Find.ico"
        Me.cmdPesquisar.ImageList = Me.ImageList2
        Me.cmdPesquisar.Location = New System.Drawing.Point(266, 12)
        Me.cmdPesquisar.Name = "cmdPesquisar"
        Me.cmdPesquisar.Size = New System.Drawing.Size(62, 51)
        Me.cmdPesquisar.TabIndex = 4
        Me.cmdPesquisar.Text = "&Pesquisar"
        Me.cmdPesquisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPesquisar.UseVisualStyleBackColor = True
        '
        'cmdExcluir
        '
        Me.cmdExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdExcluir.ImageKey = "Symbol-Delete.ico"
        Me.cmdExcluir.ImageList = Me.ImageList2
        Me.cmdExcluir.Location = New System.Drawing.Point(136, 12)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.Size = New System.Drawing.Size(62, 51)
        Me.cmdExcluir.TabIndex = 2
        Me.cmdExcluir.TabStop = False
        Me.cmdExcluir.Text = "&Excluir"
        Me.cmdExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdExcluir.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCancelar.ImageKey = "Undo.ico"
        Me.cmdCancelar.ImageList = Me.ImageList2
        Me.cmdCancelar.Location = New System.Drawing.Point(201, 12)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(62, 51)
        Me.cmdCancelar.TabIndex = 3
        Me.cmdCancelar.Text = "&Voltar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAlterar
        '
        Me.cmdAlterar.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdAlterar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdAlterar.ImageKey = "Symbol-Check.ico"
        Me.cmdAlterar.ImageList = Me.ImageList2
        Me.cmdAlterar.Location = New System.Drawing.Point(71, 12)
        Me.cmdAlterar.Name = "cmdAlterar"
        Me.cmdAlterar.Size = New System.Drawing.Size(62, 51)
        Me.cmdAlterar.TabIndex = 1
        Me.cmdAlterar.Text = "&Alterar"
        Me.cmdAlterar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdAlterar.UseVisualStyleBackColor = False
        '
        'cmdIncluir
        '
        Me.cmdIncluir.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdIncluir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdIncluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdIncluir.ImageKey = "Symbol-Add.ico"
        Me.cmdIncluir.ImageList = Me.ImageList2
        Me.cmdIncluir.Location = New System.Drawing.Point(6, 12)
        Me.cmdIncluir.Name = "cmdIncluir"
        Me.cmdIncluir.Size = New System.Drawing.Size(62, 51)
        Me.cmdIncluir.TabIndex = 0
        Me.cmdIncluir.Text = "&Incluir"
        Me.cmdIncluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdIncluir.UseVisualStyleBackColor = False
        '
        'txtCodigo
        '
        Me.txtCodigo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigo.Location = New System.Drawing.Point(9, 28)
        Me.txtCodigo.MaxLength = 8
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(77, 20)
        Me.txtCodigo.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnLog)
        Me.GroupBox1.Controls.Add(Me.cmdAdd)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtdescricao)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(31, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(424, 94)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'btnLog
        '
        Me.btnLog.ImageKey = "(nenhum/a)"
        Me.btnLog.Location = New System.Drawing.Point(391, 28)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(22, 20)
        Me.btnLog.TabIndex = 3
        Me.btnLog.TabStop = False
        Me.btnLog.Text = "..."
        Me.btnLog.UseVisualStyleBackColor = True
        Me.btnLog.Visible = False
        '
        'cmdAdd
        '
        Me.cmdAdd.Image = CType(resources.GetObject("cmdAdd.Image"), System.Drawing.Image)
        Me.cmdAdd.Location = New System.Drawing.Point(90, 29)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(22, 20)
        Me.cmdAdd.TabIndex = 2
        Me.cmdAdd.TabStop = False
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.ImageKey = "Shutdown.ico"
        Me.btnSair.ImageList = Me.ImageList2
        Me.btnSair.Location = New System.Drawing.Point(383, 277)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(62, 51)
        Me.btnSair.TabIndex = 3
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnAddtbvariacoesitens)
        Me.GroupBox3.Controls.Add(Me.lblidvariacaoitem)
        Me.GroupBox3.Controls.Add(Me.lblidvariacao)
        Me.GroupBox3.Controls.Add(Me.txtdescricaoitem)
        Me.GroupBox3.Controls.Add(Me.btnRemovetbvariacoesitens)
        Me.GroupBox3.Controls.Add(Me.btnSavetbvariacoesitens)
        Me.GroupBox3.Controls.Add(Me.Label45)
        Me.GroupBox3.Controls.Add(Me.dgvtbvariacoesitens)
        Me.GroupBox3.Location = New System.Drawing.Point(31, 107)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(424, 160)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Detalhamento da variação:"
        '
        'btnAddtbvariacoesitens
        '
        Me.btnAddtbvariacoesitens.Image = CType(resources.GetObject("btnAddtbvariacoesitens.Image"), System.Drawing.Image)
        Me.btnAddtbvariacoesitens.Location = New System.Drawing.Point(71, 16)
        Me.btnAddtbvariacoesitens.Name = "btnAddtbvariacoesitens"
        Me.btnAddtbvariacoesitens.Size = New System.Drawing.Size(22, 20)
        Me.btnAddtbvariacoesitens.TabIndex = 1
        Me.btnAddtbvariacoesitens.TabStop = False
        Me.btnAddtbvariacoesitens.UseVisualStyleBackColor = True
        '
        'lblidvariacaoitem
        '
        Me.lblidvariacaoitem.BackColor = System.Drawing.Color.Transparent
        Me.lblidvariacaoitem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidvariacaoitem.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidvariacaoitem.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidvariacaoitem.Location = New System.Drawing.Point(165, 12)
        Me.lblidvariacaoitem.Name = "lblidvariacaoitem"
        Me.lblidvariacaoitem.Size = New System.Drawing.Size(33, 14)
        Me.lblidvariacaoitem.TabIndex = 2
        Me.lblidvariacaoitem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidvariacaoitem.Visible = False
        '
        'lblidvariacao
        '
        Me.lblidvariacao.BackColor = System.Drawing.Color.Transparent
        Me.lblidvariacao.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidvariacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidvariacao.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidvariacao.Location = New System.Drawing.Point(201, 12)
        Me.lblidvariacao.Name = "lblidvariacao"
        Me.lblidvariacao.Size = New System.Drawing.Size(33, 14)
        Me.lblidvariacao.TabIndex = 3
        Me.lblidvariacao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidvariacao.Visible = False
        '
        'txtdescricaoitem
        '
        Me.txtdescricaoitem.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtdescricaoitem.Location = New System.Drawing.Point(9, 39)
        Me.txtdescricaoitem.MaxLength = 40
        Me.txtdescricaoitem.Name = "txtdescricaoitem"
        Me.txtdescricaoitem.Size = New System.Drawing.Size(404, 20)
        Me.txtdescricaoitem.TabIndex = 6
        '
        'btnRemovetbvariacoesitens
        '
        Me.btnRemovetbvariacoesitens.Location = New System.Drawing.Point(345, 13)
        Me.btnRemovetbvariacoesitens.Name = "btnRemovetbvariacoesitens"
        Me.btnRemovetbvariacoesitens.Size = New System.Drawing.Size(69, 23)
        Me.btnRemovetbvariacoesitens.TabIndex = 5
        Me.btnRemovetbvariacoesitens.Text = "Remover"
        Me.btnRemovetbvariacoesitens.UseVisualStyleBackColor = True
        '
        'btnSavetbvariacoesitens
        '
        Me.btnSavetbvariacoesitens.Location = New System.Drawing.Point(274, 13)
        Me.btnSavetbvariacoesitens.Name = "btnSavetbvariacoesitens"
        Me.btnSavetbvariacoesitens.Size = New System.Drawing.Size(69, 23)
        Me.btnSavetbvariacoesitens.TabIndex = 4
        Me.btnSavetbvariacoesitens.Text = "Adicionar"
        Me.btnSavetbvariacoesitens.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(10, 20)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(58, 13)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "Descrição:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvtbvariacoesitens
        '
        Me.dgvtbvariacoesitens.AllowUserToAddRows = False
        Me.dgvtbvariacoesitens.AllowUserToDeleteRows = False
        Me.dgvtbvariacoesitens.ColumnHeadersHeight = 24
        Me.dgvtbvariacoesitens.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvtbvariacoesitens.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idvariacaoitem, Me.idvariacao, Me.descricao})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvtbvariacoesitens.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvtbvariacoesitens.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvtbvariacoesitens.GridColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dgvtbvariacoesitens.Location = New System.Drawing.Point(9, 62)
        Me.dgvtbvariacoesitens.Name = "dgvtbvariacoesitens"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvtbvariacoesitens.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvtbvariacoesitens.RowHeadersWidth = 20
        Me.dgvtbvariacoesitens.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvtbvariacoesitens.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvtbvariacoesitens.Size = New System.Drawing.Size(405, 92)
        Me.dgvtbvariacoesitens.TabIndex = 7
        Me.dgvtbvariacoesitens.TabStop = False
        '
        'idvariacaoitem
        '
        Me.idvariacaoitem.HeaderText = "idvariacaoitem"
        Me.idvariacaoitem.Name = "idvariacaoitem"
        Me.idvariacaoitem.ReadOnly = True
        Me.idvariacaoitem.Visible = False
        '
        'idvariacao
        '
        Me.idvariacao.HeaderText = "idvariacao"
        Me.idvariacao.Name = "idvariacao"
        Me.idvariacao.ReadOnly = True
        Me.idvariacao.Visible = False
        '
        'descricao
        '
        Me.descricao.HeaderText = "Descrição"
        Me.descricao.Name = "descricao"
        '
        'frmVariacoes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 338)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSair)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVariacoes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tabela de Variações (para grade de produtos)"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dgvtbvariacoesitens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cmdAlterar As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtdescricao As System.Windows.Forms.TextBox
    Friend WithEvents cmdPesquisar As System.Windows.Forms.Button
    Friend WithEvents cmdExcluir As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdIncluir As System.Windows.Forms.Button
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents btnLog As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvtbvariacoesitens As System.Windows.Forms.DataGridView
    Friend WithEvents txtdescricaoitem As System.Windows.Forms.TextBox
    Friend WithEvents btnRemovetbvariacoesitens As System.Windows.Forms.Button
    Friend WithEvents btnSavetbvariacoesitens As System.Windows.Forms.Button
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents lblidvariacaoitem As System.Windows.Forms.Label
    Friend WithEvents lblidvariacao As System.Windows.Forms.Label
    Friend WithEvents btnAddtbvariacoesitens As System.Windows.Forms.Button
    Friend WithEvents idvariacaoitem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idvariacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descricao As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
