<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImpEtiquetasBarras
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

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImpEtiquetasBarras))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.cboTipo = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboetiquetas = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dgvProdutos = New System.Windows.Forms.DataGridView()
        Me.codproduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.estoqueatual = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.controlaritensunitarios = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.idprodutovariacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEtiq = New System.Windows.Forms.DataGridView()
        Me.codprodutosel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descricaosel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qtd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idprodutovariacao2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.lblCodDepartamento = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboCodDepartamento = New System.Windows.Forms.ComboBox()
        Me.lblCodGrupoProduto = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cboCodGrupoProduto = New System.Windows.Forms.ComboBox()
        Me.lblCodSubGrupo = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cboCodSubGrupo = New System.Windows.Forms.ComboBox()
        Me.lblCodFabricante = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.cboFabricante = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cboCodMarcaModelo = New System.Windows.Forms.ComboBox()
        Me.lblCodMarcaModelo = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtqtd = New System.Windows.Forms.TextBox()
        Me.txtLinhaInicial = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtColunaInicial = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkqtd = New System.Windows.Forms.CheckBox()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigoInicial = New System.Windows.Forms.TextBox()
        Me.txtCodigoFinal = New System.Windows.Forms.TextBox()
        Me.btnAtualizaAprovacao = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.cmdConfirma = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbotipoproduto = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkCortar = New System.Windows.Forms.CheckBox()
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEtiq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'RadioButton2
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(98, 383)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(106, 17)
        Me.RadioButton2.TabIndex = 103
        Me.RadioButton2.Text = "Direto impressora"
        Me.ToolTip1.SetToolTip(Me.RadioButton2, "Envia as etiquetas diretamente para impressora")
        Me.RadioButton2.UseVisualStyleBackColor = True
        'RadioButton1
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(98, 357)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(69, 17)
        Me.RadioButton1.TabIndex = 102
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Visualizar"
        Me.ToolTip1.SetToolTip(Me.RadioButton1, "Visualiza as etiquetas antes da impressão")
        Me.RadioButton1.UseVisualStyleBackColor = True
        'ImageList2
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
        Me.ImageList2.Images.SetKeyName(8, "imprimir1.png")
        'cboTipo
        Me.cboTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo.FormattingEnabled = True
        Me.cboTipo.Items.AddRange(New Object() {"0 - Produtos", "1 - Ordem de Serviço"})
        Me.cboTipo.Location = New System.Drawing.Point(786, 285)
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.Size = New System.Drawing.Size(30, 21)
        Me.cboTipo.TabIndex = 107
        Me.cboTipo.Visible = False
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(142, 13)
        Me.Label3.TabIndex = 186
        Me.Label3.Text = "Modelo de etiqueta a utilizar:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'cboetiquetas
        Me.cboetiquetas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboetiquetas.FormattingEnabled = True
        Me.cboetiquetas.Items.AddRange(New Object() {"0 - Produtos", "1 - Ordem de Serviço", "2 - Clientes"})
        Me.cboetiquetas.Location = New System.Drawing.Point(12, 29)
        Me.cboetiquetas.Name = "cboetiquetas"
        Me.cboetiquetas.Size = New System.Drawing.Size(334, 21)
        Me.cboetiquetas.TabIndex = 185
        'Label4
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(354, -1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(866, 24)
        Me.Label4.TabIndex = 188
        Me.Label4.Text = "SELEÇÃO DE REGISTROS"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'dgvProdutos
        Me.dgvProdutos.AllowUserToAddRows = False
        Me.dgvProdutos.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvProdutos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvProdutos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgvProdutos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvProdutos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codproduto, Me.descricao, Me.estoqueatual, Me.controlaritensunitarios, Me.idprodutovariacao})
        Me.dgvProdutos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvProdutos.Location = New System.Drawing.Point(354, 29)
        Me.dgvProdutos.Name = "dgvProdutos"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvProdutos.RowHeadersWidth = 10
        Me.dgvProdutos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvProdutos.Size = New System.Drawing.Size(426, 350)
        Me.dgvProdutos.TabIndex = 189
        'codproduto
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codproduto.DefaultCellStyle = DataGridViewCellStyle4
        Me.codproduto.HeaderText = "Código"
        Me.codproduto.MaxInputLength = 10
        Me.codproduto.Name = "codproduto"
        Me.codproduto.Width = 50
        'descricao
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricao.DefaultCellStyle = DataGridViewCellStyle5
        Me.descricao.HeaderText = "Descrição"
        Me.descricao.Name = "descricao"
        Me.descricao.ReadOnly = True
        Me.descricao.Width = 250
        'estoqueatual
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        Me.estoqueatual.DefaultCellStyle = DataGridViewCellStyle6
        Me.estoqueatual.HeaderText = "Estoque"
        Me.estoqueatual.Name = "estoqueatual"
        Me.estoqueatual.ReadOnly = True
        'controlaritensunitarios
        Me.controlaritensunitarios.HeaderText = "Itens Unit."
        Me.controlaritensunitarios.Name = "controlaritensunitarios"
        Me.controlaritensunitarios.ReadOnly = True
        Me.controlaritensunitarios.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.controlaritensunitarios.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        'idprodutovariacao
        Me.idprodutovariacao.HeaderText = "Variação"
        Me.idprodutovariacao.Name = "idprodutovariacao"
        Me.idprodutovariacao.ReadOnly = True
        Me.idprodutovariacao.Visible = False
        'dgvEtiq
        Me.dgvEtiq.AllowUserToAddRows = False
        Me.dgvEtiq.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvEtiq.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvEtiq.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvEtiq.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEtiq.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvEtiq.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvEtiq.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codprodutosel, Me.descricaosel, Me.qtd, Me.idprodutovariacao2})
        Me.dgvEtiq.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvEtiq.Location = New System.Drawing.Point(820, 29)
        Me.dgvEtiq.Name = "dgvEtiq"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEtiq.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvEtiq.RowHeadersWidth = 10
        Me.dgvEtiq.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvEtiq.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEtiq.Size = New System.Drawing.Size(400, 350)
        Me.dgvEtiq.TabIndex = 190
        'codprodutosel
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codprodutosel.DefaultCellStyle = DataGridViewCellStyle10
        Me.codprodutosel.HeaderText = "Código"
        Me.codprodutosel.MaxInputLength = 10
        Me.codprodutosel.Name = "codprodutosel"
        Me.codprodutosel.Width = 50
        'descricaosel
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaosel.DefaultCellStyle = DataGridViewCellStyle11
        Me.descricaosel.HeaderText = "Descrição"
        Me.descricaosel.Name = "descricaosel"
        Me.descricaosel.ReadOnly = True
        Me.descricaosel.Width = 250
        'qtd
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.qtd.DefaultCellStyle = DataGridViewCellStyle12
        Me.qtd.HeaderText = "Qtd. Etiq."
        Me.qtd.Name = "qtd"
        'idprodutovariacao2
        Me.idprodutovariacao2.HeaderText = "Variação"
        Me.idprodutovariacao2.Name = "idprodutovariacao2"
        Me.idprodutovariacao2.ReadOnly = True
        Me.idprodutovariacao2.Visible = False
        'Button1
        Me.Button1.Location = New System.Drawing.Point(786, 88)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(28, 23)
        Me.Button1.TabIndex = 191
        Me.Button1.Text = ">"
        Me.ToolTip1.SetToolTip(Me.Button1, "Seleciona o(s) registro(s) selecionado(s)")
        Me.Button1.UseVisualStyleBackColor = True
        'Button2
        Me.Button2.Location = New System.Drawing.Point(786, 117)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(28, 23)
        Me.Button2.TabIndex = 192
        Me.Button2.Text = ">>"
        Me.ToolTip1.SetToolTip(Me.Button2, "Seleciona todos os registros da tabela")
        Me.Button2.UseVisualStyleBackColor = True
        'Button3
        Me.Button3.Location = New System.Drawing.Point(786, 148)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(28, 23)
        Me.Button3.TabIndex = 193
        Me.Button3.Text = "<"
        Me.ToolTip1.SetToolTip(Me.Button3, "Remove o(s) registro(s) selecionado(s) da seleção")
        Me.Button3.UseVisualStyleBackColor = True
        'Button4
        Me.Button4.Location = New System.Drawing.Point(786, 177)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(28, 23)
        Me.Button4.TabIndex = 194
        Me.Button4.Text = "<<"
        Me.ToolTip1.SetToolTip(Me.Button4, "Remove todos os registros da seleção")
        Me.Button4.UseVisualStyleBackColor = True
        'lblCodDepartamento
        Me.lblCodDepartamento.BackColor = System.Drawing.Color.Transparent
        Me.lblCodDepartamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodDepartamento.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodDepartamento.Location = New System.Drawing.Point(251, 56)
        Me.lblCodDepartamento.Name = "lblCodDepartamento"
        Me.lblCodDepartamento.Size = New System.Drawing.Size(95, 13)
        Me.lblCodDepartamento.TabIndex = 197
        Me.lblCodDepartamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 13)
        Me.Label5.TabIndex = 195
        Me.Label5.Text = "Departamento:"
        'cboCodDepartamento
        Me.cboCodDepartamento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCodDepartamento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCodDepartamento.FormattingEnabled = True
        Me.cboCodDepartamento.Location = New System.Drawing.Point(13, 72)
        Me.cboCodDepartamento.Name = "cboCodDepartamento"
        Me.cboCodDepartamento.Size = New System.Drawing.Size(334, 21)
        Me.cboCodDepartamento.TabIndex = 196
        Me.cboCodDepartamento.TabStop = False
        'lblCodGrupoProduto
        Me.lblCodGrupoProduto.BackColor = System.Drawing.Color.Transparent
        Me.lblCodGrupoProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodGrupoProduto.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodGrupoProduto.Location = New System.Drawing.Point(251, 100)
        Me.lblCodGrupoProduto.Name = "lblCodGrupoProduto"
        Me.lblCodGrupoProduto.Size = New System.Drawing.Size(95, 13)
        Me.lblCodGrupoProduto.TabIndex = 200
        Me.lblCodGrupoProduto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(10, 98)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(78, 13)
        Me.Label23.TabIndex = 198
        Me.Label23.Text = "Grupo produto:"
        'cboCodGrupoProduto
        Me.cboCodGrupoProduto.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCodGrupoProduto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCodGrupoProduto.FormattingEnabled = True
        Me.cboCodGrupoProduto.Location = New System.Drawing.Point(13, 114)
        Me.cboCodGrupoProduto.Name = "cboCodGrupoProduto"
        Me.cboCodGrupoProduto.Size = New System.Drawing.Size(334, 21)
        Me.cboCodGrupoProduto.TabIndex = 199
        Me.cboCodGrupoProduto.TabStop = False
        'lblCodSubGrupo
        Me.lblCodSubGrupo.BackColor = System.Drawing.Color.Transparent
        Me.lblCodSubGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodSubGrupo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodSubGrupo.Location = New System.Drawing.Point(253, 140)
        Me.lblCodSubGrupo.Name = "lblCodSubGrupo"
        Me.lblCodSubGrupo.Size = New System.Drawing.Size(93, 13)
        Me.lblCodSubGrupo.TabIndex = 203
        Me.lblCodSubGrupo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(10, 139)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(56, 13)
        Me.Label24.TabIndex = 201
        Me.Label24.Text = "Subgrupo:"
        'cboCodSubGrupo
        Me.cboCodSubGrupo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCodSubGrupo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCodSubGrupo.FormattingEnabled = True
        Me.cboCodSubGrupo.Location = New System.Drawing.Point(13, 155)
        Me.cboCodSubGrupo.Name = "cboCodSubGrupo"
        Me.cboCodSubGrupo.Size = New System.Drawing.Size(334, 21)
        Me.cboCodSubGrupo.TabIndex = 202
        Me.cboCodSubGrupo.TabStop = False
        'lblCodFabricante
        Me.lblCodFabricante.BackColor = System.Drawing.Color.Transparent
        Me.lblCodFabricante.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodFabricante.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodFabricante.Location = New System.Drawing.Point(253, 181)
        Me.lblCodFabricante.Name = "lblCodFabricante"
        Me.lblCodFabricante.Size = New System.Drawing.Size(93, 13)
        Me.lblCodFabricante.TabIndex = 206
        Me.lblCodFabricante.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(10, 179)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(60, 13)
        Me.Label45.TabIndex = 204
        Me.Label45.Text = "Fabricante:"
        'cboFabricante
        Me.cboFabricante.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboFabricante.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboFabricante.FormattingEnabled = True
        Me.cboFabricante.Location = New System.Drawing.Point(13, 195)
        Me.cboFabricante.Name = "cboFabricante"
        Me.cboFabricante.Size = New System.Drawing.Size(333, 21)
        Me.cboFabricante.TabIndex = 205
        Me.cboFabricante.TabStop = False
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(11, 218)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(45, 13)
        Me.Label25.TabIndex = 207
        Me.Label25.Text = "Modelo:"
        'cboCodMarcaModelo
        Me.cboCodMarcaModelo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCodMarcaModelo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCodMarcaModelo.FormattingEnabled = True
        Me.cboCodMarcaModelo.Location = New System.Drawing.Point(14, 234)
        Me.cboCodMarcaModelo.Name = "cboCodMarcaModelo"
        Me.cboCodMarcaModelo.Size = New System.Drawing.Size(333, 21)
        Me.cboCodMarcaModelo.TabIndex = 208
        Me.cboCodMarcaModelo.TabStop = False
        'lblCodMarcaModelo
        Me.lblCodMarcaModelo.BackColor = System.Drawing.Color.Transparent
        Me.lblCodMarcaModelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodMarcaModelo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodMarcaModelo.Location = New System.Drawing.Point(253, 220)
        Me.lblCodMarcaModelo.Name = "lblCodMarcaModelo"
        Me.lblCodMarcaModelo.Size = New System.Drawing.Size(93, 13)
        Me.lblCodMarcaModelo.TabIndex = 209
        Me.lblCodMarcaModelo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(786, 218)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 210
        Me.Label6.Text = "Qtd.:"
        'txtqtd
        Me.txtqtd.Enabled = False
        Me.txtqtd.Location = New System.Drawing.Point(786, 235)
        Me.txtqtd.Name = "txtqtd"
        Me.txtqtd.Size = New System.Drawing.Size(30, 20)
        Me.txtqtd.TabIndex = 211
        Me.txtqtd.Text = "1"
        Me.ToolTip1.SetToolTip(Me.txtqtd, "Quantidade de etiquetas a serem impressas para o(s) registro(s) selecionado(s)")
        'txtLinhaInicial
        Me.txtLinhaInicial.Location = New System.Drawing.Point(200, 274)
        Me.txtLinhaInicial.Name = "txtLinhaInicial"
        Me.txtLinhaInicial.Size = New System.Drawing.Size(30, 20)
        Me.txtLinhaInicial.TabIndex = 213
        Me.txtLinhaInicial.Text = "1"
        Me.ToolTip1.SetToolTip(Me.txtLinhaInicial, "Linha inicial a imprimir")
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(155, 258)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 212
        Me.Label7.Text = "Iniciar na:"
        'txtColunaInicial
        Me.txtColunaInicial.Location = New System.Drawing.Point(280, 274)
        Me.txtColunaInicial.Name = "txtColunaInicial"
        Me.txtColunaInicial.Size = New System.Drawing.Size(30, 20)
        Me.txtColunaInicial.TabIndex = 215
        Me.txtColunaInicial.Text = "1"
        Me.ToolTip1.SetToolTip(Me.txtColunaInicial, "Coluna (etiqueta) inicial a imprimir contando da esquerda para a direita")
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(164, 277)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 13)
        Me.Label8.TabIndex = 214
        Me.Label8.Text = "Linha"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(236, 277)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 216
        Me.Label9.Text = "Coluna"
        'chkqtd
        Me.chkqtd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkqtd.AutoSize = True
        Me.chkqtd.Checked = True
        Me.chkqtd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkqtd.Location = New System.Drawing.Point(357, 385)
        Me.chkqtd.Name = "chkqtd"
        Me.chkqtd.Size = New System.Drawing.Size(320, 17)
        Me.chkqtd.TabIndex = 217
        Me.chkqtd.Text = "Imprimir uma etiqueta para cada unidade existente em estoque"
        Me.chkqtd.UseVisualStyleBackColor = True
        'ImageList3
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "Add-peq.png")
        Me.ImageList3.Images.SetKeyName(1, "check_24x24.png")
        Me.ImageList3.Images.SetKeyName(2, "procurar_24x24.png")
        Me.ImageList3.Images.SetKeyName(3, "Symbol-Refresh_32x32.png")
        Me.ImageList3.Images.SetKeyName(4, "Redo_16x16.png")
        Me.ImageList3.Images.SetKeyName(5, "Undo.ico")
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(434, 315)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(37, 13)
        Me.Label39.TabIndex = 98
        Me.Label39.Text = "Inicial:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label39.Visible = False
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(561, 315)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "Final:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Visible = False
        'txtCodigoInicial
        Me.txtCodigoInicial.Location = New System.Drawing.Point(477, 312)
        Me.txtCodigoInicial.Name = "txtCodigoInicial"
        Me.txtCodigoInicial.Size = New System.Drawing.Size(74, 20)
        Me.txtCodigoInicial.TabIndex = 108
        Me.txtCodigoInicial.Visible = False
        'txtCodigoFinal
        Me.txtCodigoFinal.Location = New System.Drawing.Point(599, 312)
        Me.txtCodigoFinal.Name = "txtCodigoFinal"
        Me.txtCodigoFinal.Size = New System.Drawing.Size(74, 20)
        Me.txtCodigoFinal.TabIndex = 109
        Me.txtCodigoFinal.Visible = False
        'btnAtualizaAprovacao
        Me.btnAtualizaAprovacao.ImageKey = "Symbol-Refresh_32x32.png"
        Me.btnAtualizaAprovacao.ImageList = Me.ImageList3
        Me.btnAtualizaAprovacao.Location = New System.Drawing.Point(318, 269)
        Me.btnAtualizaAprovacao.Name = "btnAtualizaAprovacao"
        Me.btnAtualizaAprovacao.Size = New System.Drawing.Size(30, 26)
        Me.btnAtualizaAprovacao.TabIndex = 218
        Me.ToolTip1.SetToolTip(Me.btnAtualizaAprovacao, "Atualiza a consulta com base nos critérios informados")
        Me.btnAtualizaAprovacao.UseVisualStyleBackColor = True
        'PictureBox1
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(1143, 312)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(77, 24)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 184
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        'btnSair
        Me.btnSair.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.ImageKey = "Shutdown.ico"
        Me.btnSair.ImageList = Me.ImageList2
        Me.btnSair.Location = New System.Drawing.Point(235, 349)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(62, 53)
        Me.btnSair.TabIndex = 106
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnSair, "Fecha a tela")
        Me.btnSair.UseVisualStyleBackColor = True
        'cmdConfirma
        Me.cmdConfirma.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdConfirma.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdConfirma.ImageKey = "Symbol-Check.ico"
        Me.cmdConfirma.ImageList = Me.ImageList2
        Me.cmdConfirma.Location = New System.Drawing.Point(14, 349)
        Me.cmdConfirma.Name = "cmdConfirma"
        Me.cmdConfirma.Size = New System.Drawing.Size(62, 53)
        Me.cmdConfirma.TabIndex = 105
        Me.cmdConfirma.Text = "&OK"
        Me.cmdConfirma.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdConfirma, "Confirma operação e gera as etiquetas para impressão")
        Me.cmdConfirma.UseVisualStyleBackColor = False
        'ToolTip1
        Me.ToolTip1.IsBalloon = True
        'cbotipoproduto
        Me.cbotipoproduto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotipoproduto.FormattingEnabled = True
        Me.cbotipoproduto.Items.AddRange(New Object() {"0 - Simples", "1 - Itens unitários", "2 - Kit produtos", "3 - Grade"})
        Me.cbotipoproduto.Location = New System.Drawing.Point(15, 273)
        Me.cbotipoproduto.Name = "cbotipoproduto"
        Me.cbotipoproduto.Size = New System.Drawing.Size(110, 21)
        Me.cbotipoproduto.TabIndex = 219
        Me.ToolTip1.SetToolTip(Me.cbotipoproduto, "Selecione o tipo de controle de estoque do produto")
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 257)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 220
        Me.Label2.Text = "Tipo controle:"
        'chkCortar
        Me.chkCortar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkCortar.AutoSize = True
        Me.chkCortar.Location = New System.Drawing.Point(702, 385)
        Me.chkCortar.Name = "chkCortar"
        Me.chkCortar.Size = New System.Drawing.Size(231, 17)
        Me.chkCortar.TabIndex = 221
        Me.chkCortar.Text = "Cortar descrição dentro da área da etiqueta"
        Me.chkCortar.UseVisualStyleBackColor = True
        'frmImpEtiquetasBarras
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1231, 409)
        Me.Controls.Add(Me.chkCortar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbotipoproduto)
        Me.Controls.Add(Me.btnAtualizaAprovacao)
        Me.Controls.Add(Me.chkqtd)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtColunaInicial)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtLinhaInicial)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtqtd)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblCodMarcaModelo)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.cboCodMarcaModelo)
        Me.Controls.Add(Me.lblCodFabricante)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.cboFabricante)
        Me.Controls.Add(Me.lblCodSubGrupo)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.cboCodSubGrupo)
        Me.Controls.Add(Me.lblCodGrupoProduto)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.cboCodGrupoProduto)
        Me.Controls.Add(Me.lblCodDepartamento)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboCodDepartamento)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.dgvEtiq)
        Me.Controls.Add(Me.dgvProdutos)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboetiquetas)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.txtCodigoFinal)
        Me.Controls.Add(Me.txtCodigoInicial)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.cboTipo)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.cmdConfirma)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImpEtiquetasBarras"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Impressão de Etiquetas"
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvEtiq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cboTipo As System.Windows.Forms.ComboBox
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents cmdConfirma As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboetiquetas As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dgvProdutos As System.Windows.Forms.DataGridView
    Friend WithEvents dgvEtiq As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents lblCodDepartamento As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboCodDepartamento As System.Windows.Forms.ComboBox
    Friend WithEvents lblCodGrupoProduto As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cboCodGrupoProduto As System.Windows.Forms.ComboBox
    Friend WithEvents lblCodSubGrupo As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cboCodSubGrupo As System.Windows.Forms.ComboBox
    Friend WithEvents lblCodFabricante As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents cboFabricante As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cboCodMarcaModelo As System.Windows.Forms.ComboBox
    Friend WithEvents lblCodMarcaModelo As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtqtd As System.Windows.Forms.TextBox
    Friend WithEvents txtLinhaInicial As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtColunaInicial As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkqtd As System.Windows.Forms.CheckBox
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents btnAtualizaAprovacao As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoInicial As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoFinal As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As Label
    Friend WithEvents cbotipoproduto As ComboBox
    Friend WithEvents codproduto As DataGridViewTextBoxColumn
    Friend WithEvents descricao As DataGridViewTextBoxColumn
    Friend WithEvents estoqueatual As DataGridViewTextBoxColumn
    Friend WithEvents controlaritensunitarios As DataGridViewCheckBoxColumn
    Friend WithEvents idprodutovariacao As DataGridViewTextBoxColumn
    Friend WithEvents codprodutosel As DataGridViewTextBoxColumn
    Friend WithEvents descricaosel As DataGridViewTextBoxColumn
    Friend WithEvents qtd As DataGridViewTextBoxColumn
    Friend WithEvents idprodutovariacao2 As DataGridViewTextBoxColumn
    Friend WithEvents chkCortar As CheckBox
End Class
