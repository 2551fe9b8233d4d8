<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConsultaItensChamado
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConsultaItensChamado))
        Me.dtvItens = New System.Windows.Forms.DataGridView()
        Me.idchamadositens = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nrserie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nrpatrimonio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descdefeitoreclamado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iddefeitoreclamado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codtipoequipamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.equipamentotrazido = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.iddefeitoconstatado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descdefeitoconstatado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tensao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qtdacessorios = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descacessorios = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nrlacre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valorcobrado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblIdItem = New System.Windows.Forms.Label()
        CType(Me.dtvItens, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtvItens
        '
        Me.dtvItens.AllowUserToAddRows = False
        Me.dtvItens.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.dtvItens.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dtvItens.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtvItens.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dtvItens.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dtvItens.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idchamadositens, Me.descricao, Me.nrserie, Me.nrpatrimonio, Me.descdefeitoreclamado, Me.iddefeitoreclamado, Me.codtipoequipamento, Me.equipamentotrazido, Me.iddefeitoconstatado, Me.descdefeitoconstatado, Me.tensao, Me.qtdacessorios, Me.descacessorios, Me.nrlacre, Me.valorcobrado})
        Me.dtvItens.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dtvItens.Location = New System.Drawing.Point(37, 20)
        Me.dtvItens.Name = "dtvItens"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtvItens.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dtvItens.RowHeadersWidth = 10
        Me.dtvItens.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dtvItens.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtvItens.Size = New System.Drawing.Size(667, 190)
        Me.dtvItens.TabIndex = 40
        '
        'idchamadositens
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.idchamadositens.DefaultCellStyle = DataGridViewCellStyle4
        Me.idchamadositens.HeaderText = "Item"
        Me.idchamadositens.MaxInputLength = 10
        Me.idchamadositens.Name = "idchamadositens"
        Me.idchamadositens.Visible = False
        Me.idchamadositens.Width = 40
        '
        'descricao
        '
        Me.descricao.HeaderText = "Tipo Equipamento"
        Me.descricao.Name = "descricao"
        Me.descricao.ReadOnly = True
        Me.descricao.Width = 330
        '
        'nrserie
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.nrserie.DefaultCellStyle = DataGridViewCellStyle5
        Me.nrserie.HeaderText = "Nº Série"
        Me.nrserie.Name = "nrserie"
        Me.nrserie.Width = 150
        '
        'nrpatrimonio
        '
        Me.nrpatrimonio.HeaderText = "Nº Patrimônio"
        Me.nrpatrimonio.Name = "nrpatrimonio"
        '
        'descdefeitoreclamado
        '
        Me.descdefeitoreclamado.HeaderText = "Defeito"
        Me.descdefeitoreclamado.Name = "descdefeitoreclamado"
        Me.descdefeitoreclamado.Visible = False
        '
        'iddefeitoreclamado
        '
        Me.iddefeitoreclamado.HeaderText = "iddefeitoreclamado"
        Me.iddefeitoreclamado.Name = "iddefeitoreclamado"
        Me.iddefeitoreclamado.Visible = False
        '
        'codtipoequipamento
        '
        Me.codtipoequipamento.HeaderText = "codtipoequipamento"
        Me.codtipoequipamento.Name = "codtipoequipamento"
        Me.codtipoequipamento.Visible = False
        '
        'equipamentotrazido
        '
        Me.equipamentotrazido.HeaderText = "Laboratório?"
        Me.equipamentotrazido.Name = "equipamentotrazido"
        Me.equipamentotrazido.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.equipamentotrazido.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.equipamentotrazido.Width = 70
        '
        'iddefeitoconstatado
        '
        Me.iddefeitoconstatado.HeaderText = "iddefeitoconstatado"
        Me.iddefeitoconstatado.Name = "iddefeitoconstatado"
        Me.iddefeitoconstatado.Visible = False
        '
        'descdefeitoconstatado
        '
        Me.descdefeitoconstatado.HeaderText = "descdefeitoconstatado"
        Me.descdefeitoconstatado.Name = "descdefeitoconstatado"
        Me.descdefeitoconstatado.Visible = False
        '
        'tensao
        '
        Me.tensao.HeaderText = "tensao"
        Me.tensao.Name = "tensao"
        Me.tensao.Visible = False
        '
        'qtdacessorios
        '
        Me.qtdacessorios.HeaderText = "qtdacessorios"
        Me.qtdacessorios.Name = "qtdacessorios"
        Me.qtdacessorios.Visible = False
        '
        'descacessorios
        '
        Me.descacessorios.HeaderText = "descacessorios"
        Me.descacessorios.Name = "descacessorios"
        Me.descacessorios.Visible = False
        '
        'nrlacre
        '
        Me.nrlacre.HeaderText = "nrlacre"
        Me.nrlacre.Name = "nrlacre"
        Me.nrlacre.Visible = False
        '
        'valorcobrado
        '
        Me.valorcobrado.HeaderText = "valorcobrado"
        Me.valorcobrado.Name = "valorcobrado"
        Me.valorcobrado.Visible = False
        '
        'btnSair
        '
        Me.btnSair.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.ImageKey = "Shutdown_24x24.png"
        Me.btnSair.ImageList = Me.ImageList1
        Me.btnSair.Location = New System.Drawing.Point(720, 175)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(61, 32)
        Me.btnSair.TabIndex = 42
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Shutdown_24x24.png")
        Me.ImageList1.Images.SetKeyName(1, "check_24x24.png")
        Me.ImageList1.Images.SetKeyName(2, "procurar_24x24.png")
        '
        'cmdOk
        '
        Me.cmdOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.ImageKey = "check_24x24.png"
        Me.cmdOk.ImageList = Me.ImageList1
        Me.cmdOk.Location = New System.Drawing.Point(720, 137)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(61, 32)
        Me.cmdOk.TabIndex = 41
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(704, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(86, 73)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 43
        Me.PictureBox1.TabStop = False
        '
        'lblIdItem
        '
        Me.lblIdItem.AutoSize = True
        Me.lblIdItem.Location = New System.Drawing.Point(781, 163)
        Me.lblIdItem.Name = "lblIdItem"
        Me.lblIdItem.Size = New System.Drawing.Size(18, 13)
        Me.lblIdItem.TabIndex = 44
        Me.lblIdItem.Text = "ID"
        Me.lblIdItem.Visible = False
        '
        'frmConsultaItensChamado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(796, 222)
        Me.Controls.Add(Me.lblIdItem)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.dtvItens)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmConsultaItensChamado"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta itens do chamado"
        CType(Me.dtvItens, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtvItens As System.Windows.Forms.DataGridView
    Friend WithEvents idchamadositens As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nrserie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nrpatrimonio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descdefeitoreclamado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iddefeitoreclamado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codtipoequipamento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents equipamentotrazido As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents iddefeitoconstatado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descdefeitoconstatado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tensao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents qtdacessorios As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descacessorios As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nrlacre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents valorcobrado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblIdItem As System.Windows.Forms.Label
End Class
