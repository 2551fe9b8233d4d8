<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProdutosGradePesquisa
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProdutosGradePesquisa))
        Me.Dgv1 = New System.Windows.Forms.DataGridView()
        Me.lblDescricaoProduto = New System.Windows.Forms.Label()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdFiltrar = New System.Windows.Forms.Button()
        Me.TxtBusca = New System.Windows.Forms.TextBox()
        Me.cmbParam = New System.Windows.Forms.ComboBox()
        Me.cmbCampo = New System.Windows.Forms.ComboBox()
        Me.lblcodproduto = New System.Windows.Forms.Label()
        Me.lblTotRegistros = New System.Windows.Forms.Label()
        Me.lbltipo = New System.Windows.Forms.Label()
        Me.lblidfoto = New System.Windows.Forms.Label()
        Me.txtFoto01 = New System.Windows.Forms.TextBox()
        Me.picFoto01 = New System.Windows.Forms.PictureBox()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picFoto01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Dgv1
        '
        Me.Dgv1.AllowUserToAddRows = False
        Me.Dgv1.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.Dgv1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.Dgv1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Dgv1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgv1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.Dgv1.ColumnHeadersHeight = 20
        Me.Dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Dgv1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Dgv1.Location = New System.Drawing.Point(12, 38)
        Me.Dgv1.Name = "Dgv1"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgv1.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.Dgv1.RowHeadersWidth = 20
        Me.Dgv1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Dgv1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dgv1.Size = New System.Drawing.Size(563, 329)
        Me.Dgv1.TabIndex = 6
        Me.Dgv1.TabStop = False
        '
        'lblDescricaoProduto
        '
        Me.lblDescricaoProduto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDescricaoProduto.BackColor = System.Drawing.Color.Transparent
        Me.lblDescricaoProduto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDescricaoProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescricaoProduto.ForeColor = System.Drawing.Color.Black
        Me.lblDescricaoProduto.ImageKey = "(none)"
        Me.lblDescricaoProduto.Location = New System.Drawing.Point(12, 9)
        Me.lblDescricaoProduto.Name = "lblDescricaoProduto"
        Me.lblDescricaoProduto.Size = New System.Drawing.Size(846, 20)
        Me.lblDescricaoProduto.TabIndex = 7
        Me.lblDescricaoProduto.Text = ".."
        Me.lblDescricaoProduto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSair
        '
        Me.btnSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSair.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.ImageKey = "Shutdown_24x24.png"
        Me.btnSair.ImageList = Me.ImageList1
        Me.btnSair.Location = New System.Drawing.Point(769, 331)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(89, 36)
        Me.btnSair.TabIndex = 11
        Me.btnSair.TabStop = False
        Me.btnSair.Text = "&Cancelar"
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
        'lblCodigo
        '
        Me.lblCodigo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCodigo.BackColor = System.Drawing.Color.Transparent
        Me.lblCodigo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodigo.Location = New System.Drawing.Point(727, 134)
        Me.lblCodigo.Name = "lblCodigo"
        Me.lblCodigo.Size = New System.Drawing.Size(56, 17)
        Me.lblCodigo.TabIndex = 9
        Me.lblCodigo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCodigo.Visible = False
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.ImageKey = "check_24x24.png"
        Me.cmdOk.ImageList = Me.ImageList1
        Me.cmdOk.Location = New System.Drawing.Point(594, 331)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(89, 36)
        Me.cmdOk.TabIndex = 10
        Me.cmdOk.TabStop = False
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmdFiltrar)
        Me.GroupBox1.Controls.Add(Me.TxtBusca)
        Me.GroupBox1.Controls.Add(Me.cmbParam)
        Me.GroupBox1.Controls.Add(Me.cmbCampo)
        Me.GroupBox1.Location = New System.Drawing.Point(578, 171)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(282, 107)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Argumentos para consulta"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Argumento"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(133, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Parâmetro"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Campo"
        '
        'cmdFiltrar
        '
        Me.cmdFiltrar.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmdFiltrar.ImageKey = "procurar_24x24.png"
        Me.cmdFiltrar.ImageList = Me.ImageList1
        Me.cmdFiltrar.Location = New System.Drawing.Point(228, 64)
        Me.cmdFiltrar.Name = "cmdFiltrar"
        Me.cmdFiltrar.Size = New System.Drawing.Size(36, 32)
        Me.cmdFiltrar.TabIndex = 1
        Me.cmdFiltrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdFiltrar.UseVisualStyleBackColor = True
        '
        'TxtBusca
        '
        Me.TxtBusca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtBusca.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBusca.Location = New System.Drawing.Point(8, 73)
        Me.TxtBusca.Name = "TxtBusca"
        Me.TxtBusca.Size = New System.Drawing.Size(214, 20)
        Me.TxtBusca.TabIndex = 0
        '
        'cmbParam
        '
        Me.cmbParam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParam.FormattingEnabled = True
        Me.cmbParam.Location = New System.Drawing.Point(133, 27)
        Me.cmbParam.Name = "cmbParam"
        Me.cmbParam.Size = New System.Drawing.Size(131, 21)
        Me.cmbParam.TabIndex = 6
        '
        'cmbCampo
        '
        Me.cmbCampo.FormattingEnabled = True
        Me.cmbCampo.Location = New System.Drawing.Point(6, 27)
        Me.cmbCampo.Name = "cmbCampo"
        Me.cmbCampo.Size = New System.Drawing.Size(121, 21)
        Me.cmbCampo.TabIndex = 4
        '
        'lblcodproduto
        '
        Me.lblcodproduto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblcodproduto.BackColor = System.Drawing.Color.Transparent
        Me.lblcodproduto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcodproduto.Location = New System.Drawing.Point(650, 131)
        Me.lblcodproduto.Name = "lblcodproduto"
        Me.lblcodproduto.Size = New System.Drawing.Size(56, 17)
        Me.lblcodproduto.TabIndex = 12
        Me.lblcodproduto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblcodproduto.Visible = False
        '
        'lblTotRegistros
        '
        Me.lblTotRegistros.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotRegistros.BackColor = System.Drawing.Color.Transparent
        Me.lblTotRegistros.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTotRegistros.Location = New System.Drawing.Point(589, 304)
        Me.lblTotRegistros.Name = "lblTotRegistros"
        Me.lblTotRegistros.Size = New System.Drawing.Size(270, 24)
        Me.lblTotRegistros.TabIndex = 13
        Me.lblTotRegistros.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbltipo
        '
        Me.lbltipo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbltipo.BackColor = System.Drawing.Color.Transparent
        Me.lbltipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbltipo.Location = New System.Drawing.Point(581, 134)
        Me.lbltipo.Name = "lbltipo"
        Me.lbltipo.Size = New System.Drawing.Size(56, 17)
        Me.lbltipo.TabIndex = 14
        Me.lbltipo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbltipo.Visible = False
        '
        'lblidfoto
        '
        Me.lblidfoto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblidfoto.BackColor = System.Drawing.Color.Transparent
        Me.lblidfoto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidfoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidfoto.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidfoto.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidfoto.ImageKey = "(none)"
        Me.lblidfoto.Location = New System.Drawing.Point(754, 52)
        Me.lblidfoto.Name = "lblidfoto"
        Me.lblidfoto.Size = New System.Drawing.Size(33, 14)
        Me.lblidfoto.TabIndex = 114
        Me.lblidfoto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidfoto.Visible = False
        '
        'txtFoto01
        '
        Me.txtFoto01.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFoto01.Location = New System.Drawing.Point(753, 82)
        Me.txtFoto01.Name = "txtFoto01"
        Me.txtFoto01.Size = New System.Drawing.Size(55, 20)
        Me.txtFoto01.TabIndex = 115
        Me.txtFoto01.Visible = False
        '
        'picFoto01
        '
        Me.picFoto01.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFoto01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFoto01.Location = New System.Drawing.Point(584, 38)
        Me.picFoto01.Name = "picFoto01"
        Me.picFoto01.Size = New System.Drawing.Size(274, 127)
        Me.picFoto01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFoto01.TabIndex = 116
        Me.picFoto01.TabStop = False
        '
        'frmProdutosGradePesquisa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(870, 379)
        Me.Controls.Add(Me.lblidfoto)
        Me.Controls.Add(Me.txtFoto01)
        Me.Controls.Add(Me.picFoto01)
        Me.Controls.Add(Me.lbltipo)
        Me.Controls.Add(Me.lblTotRegistros)
        Me.Controls.Add(Me.lblcodproduto)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.lblCodigo)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblDescricaoProduto)
        Me.Controls.Add(Me.Dgv1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmProdutosGradePesquisa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pesquisa Produtos em Estoque (Itens Unitários/Grade)"
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picFoto01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents lblDescricaoProduto As System.Windows.Forms.Label
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblCodigo As System.Windows.Forms.Label
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdFiltrar As System.Windows.Forms.Button
    Friend WithEvents TxtBusca As System.Windows.Forms.TextBox
    Friend WithEvents cmbParam As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCampo As System.Windows.Forms.ComboBox
    Friend WithEvents lblcodproduto As System.Windows.Forms.Label
    Friend WithEvents lblTotRegistros As System.Windows.Forms.Label
    Friend WithEvents lbltipo As System.Windows.Forms.Label
    Friend WithEvents lblidfoto As System.Windows.Forms.Label
    Friend WithEvents txtFoto01 As System.Windows.Forms.TextBox
    Friend WithEvents picFoto01 As System.Windows.Forms.PictureBox
End Class
