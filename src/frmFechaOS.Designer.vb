<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFechaOS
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
    'Modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFechaOS))
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblHash = New System.Windows.Forms.Label()
        Me.lblCodCliente = New System.Windows.Forms.Label()
        Me.lblNomeRazao = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblCodigoCondicaoPg = New System.Windows.Forms.Label()
        Me.lblCondicaoPg = New System.Windows.Forms.Label()
        Me.lblIdOrcamento = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.dgvFormaPg = New System.Windows.Forms.DataGridView()
        Me.forma = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codformapgto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnRemover = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.mskValorRecebido = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboFormaefetivapg = New System.Windows.Forms.ComboBox()
        Me.lblIdformaefetivapg = New System.Windows.Forms.Label()
        Me.btnConfirmarOperacao = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkConcluso = New System.Windows.Forms.CheckBox()
        Me.chkaprovado = New System.Windows.Forms.CheckBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblTotalGeral = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.mskAcrescimoServ = New System.Windows.Forms.MaskedTextBox()
        Me.mskDescontoServ = New System.Windows.Forms.MaskedTextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblPercAcrescimoServ = New System.Windows.Forms.Label()
        Me.lblPercDescontoServ = New System.Windows.Forms.Label()
        Me.mskAcrescimoPg = New System.Windows.Forms.MaskedTextBox()
        Me.mskDescontoPg = New System.Windows.Forms.MaskedTextBox()
        Me.lblPercAcrescimoPg = New System.Windows.Forms.Label()
        Me.lblPercDescontoPg = New System.Windows.Forms.Label()
        Me.lblTotalOrcamento = New System.Windows.Forms.Label()
        Me.lblValorServicos = New System.Windows.Forms.Label()
        Me.lblValorPecas = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCodCondicaoPg = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.mskPrazoPgDias = New System.Windows.Forms.MaskedTextBox()
        Me.lblPrazoMaximoPg = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboCodCondicaoPagamento = New System.Windows.Forms.ComboBox()
        Me.lblTroco = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblTotalRecebido = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LblEquipamento = New System.Windows.Forms.Label()
        Me.lblidos = New System.Windows.Forms.Label()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvFormaPg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "Thumbs_Up.png")
        Me.ImageList3.Images.SetKeyName(1, "Shutdown_24x24.png")
        '
        'lblHash
        '
        Me.lblHash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHash.ForeColor = System.Drawing.Color.Navy
        Me.lblHash.Location = New System.Drawing.Point(18, 499)
        Me.lblHash.Name = "lblHash"
        Me.lblHash.Size = New System.Drawing.Size(451, 23)
        Me.lblHash.TabIndex = 126
        Me.lblHash.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCodCliente
        '
        Me.lblCodCliente.BackColor = System.Drawing.Color.Transparent
        Me.lblCodCliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodCliente.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodCliente.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodCliente.ImageKey = "(none)"
        Me.lblCodCliente.Location = New System.Drawing.Point(384, 29)
        Me.lblCodCliente.Name = "lblCodCliente"
        Me.lblCodCliente.Size = New System.Drawing.Size(33, 14)
        Me.lblCodCliente.TabIndex = 5
        Me.lblCodCliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNomeRazao
        '
        Me.lblNomeRazao.BackColor = System.Drawing.Color.Khaki
        Me.lblNomeRazao.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNomeRazao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeRazao.ForeColor = System.Drawing.Color.Black
        Me.lblNomeRazao.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblNomeRazao.ImageKey = "(none)"
        Me.lblNomeRazao.Location = New System.Drawing.Point(12, 9)
        Me.lblNomeRazao.Name = "lblNomeRazao"
        Me.lblNomeRazao.Size = New System.Drawing.Size(405, 18)
        Me.lblNomeRazao.TabIndex = 0
        Me.lblNomeRazao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.ImageKey = "Shutdown_24x24.png"
        Me.Button1.ImageList = Me.ImageList3
        Me.Button1.Location = New System.Drawing.Point(645, 317)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(59, 58)
        Me.Button1.TabIndex = 50
        Me.Button1.Text = "&Cancelar"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = False
        '
        'lblCodigoCondicaoPg
        '
        Me.lblCodigoCondicaoPg.BackColor = System.Drawing.Color.Transparent
        Me.lblCodigoCondicaoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodigoCondicaoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodigoCondicaoPg.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodigoCondicaoPg.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodigoCondicaoPg.ImageKey = "(none)"
        Me.lblCodigoCondicaoPg.Location = New System.Drawing.Point(89, 29)
        Me.lblCodigoCondicaoPg.Name = "lblCodigoCondicaoPg"
        Me.lblCodigoCondicaoPg.Size = New System.Drawing.Size(33, 14)
        Me.lblCodigoCondicaoPg.TabIndex = 3
        Me.lblCodigoCondicaoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCodigoCondicaoPg.Visible = False
        '
        'lblCondicaoPg
        '
        Me.lblCondicaoPg.BackColor = System.Drawing.Color.Transparent
        Me.lblCondicaoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCondicaoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCondicaoPg.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCondicaoPg.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCondicaoPg.ImageKey = "(none)"
        Me.lblCondicaoPg.Location = New System.Drawing.Point(50, 29)
        Me.lblCondicaoPg.Name = "lblCondicaoPg"
        Me.lblCondicaoPg.Size = New System.Drawing.Size(33, 14)
        Me.lblCondicaoPg.TabIndex = 2
        Me.lblCondicaoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCondicaoPg.Visible = False
        '
        'lblIdOrcamento
        '
        Me.lblIdOrcamento.BackColor = System.Drawing.Color.Transparent
        Me.lblIdOrcamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIdOrcamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdOrcamento.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblIdOrcamento.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIdOrcamento.ImageKey = "(none)"
        Me.lblIdOrcamento.Location = New System.Drawing.Point(11, 29)
        Me.lblIdOrcamento.Name = "lblIdOrcamento"
        Me.lblIdOrcamento.Size = New System.Drawing.Size(33, 14)
        Me.lblIdOrcamento.TabIndex = 1
        Me.lblIdOrcamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIdOrcamento.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dgvFormaPg)
        Me.GroupBox3.Controls.Add(Me.btnRemover)
        Me.GroupBox3.Controls.Add(Me.btnGravar)
        Me.GroupBox3.Controls.Add(Me.mskValorRecebido)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.cboFormaefetivapg)
        Me.GroupBox3.Controls.Add(Me.lblIdformaefetivapg)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(425, 44)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(344, 270)
        Me.GroupBox3.TabIndex = 120
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "[ Formas de pagamento disponíveis ]"
        '
        'dgvFormaPg
        '
        Me.dgvFormaPg.AllowUserToAddRows = False
        Me.dgvFormaPg.AllowUserToDeleteRows = False
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvFormaPg.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvFormaPg.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFormaPg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvFormaPg.ColumnHeadersHeight = 25
        Me.dgvFormaPg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvFormaPg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.forma, Me.valor, Me.codformapgto})
        Me.dgvFormaPg.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvFormaPg.Location = New System.Drawing.Point(9, 86)
        Me.dgvFormaPg.Name = "dgvFormaPg"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFormaPg.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvFormaPg.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvFormaPg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFormaPg.Size = New System.Drawing.Size(328, 171)
        Me.dgvFormaPg.TabIndex = 44
        '
        'forma
        '
        Me.forma.HeaderText = "Forma"
        Me.forma.Name = "forma"
        Me.forma.Width = 180
        '
        'valor
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.valor.DefaultCellStyle = DataGridViewCellStyle18
        Me.valor.HeaderText = "Valor"
        Me.valor.Name = "valor"
        '
        'codformapgto
        '
        Me.codformapgto.HeaderText = "codformapgto"
        Me.codformapgto.Name = "codformapgto"
        Me.codformapgto.Visible = False
        '
        'btnRemover
        '
        Me.btnRemover.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemover.Location = New System.Drawing.Point(262, 49)
        Me.btnRemover.Name = "btnRemover"
        Me.btnRemover.Size = New System.Drawing.Size(75, 23)
        Me.btnRemover.TabIndex = 42
        Me.btnRemover.Text = "R&emover"
        Me.btnRemover.UseVisualStyleBackColor = True
        '
        'btnGravar
        '
        Me.btnGravar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.Location = New System.Drawing.Point(179, 49)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(75, 23)
        Me.btnGravar.TabIndex = 41
        Me.btnGravar.Text = "I&ncluir"
        Me.btnGravar.UseVisualStyleBackColor = True
        '
        'mskValorRecebido
        '
        Me.mskValorRecebido.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskValorRecebido.Location = New System.Drawing.Point(75, 50)
        Me.mskValorRecebido.Name = "mskValorRecebido"
        Me.mskValorRecebido.Size = New System.Drawing.Size(90, 22)
        Me.mskValorRecebido.TabIndex = 40
        Me.mskValorRecebido.Text = "0,00"
        Me.mskValorRecebido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskValorRecebido.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 16)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Valor R$:"
        '
        'cboFormaefetivapg
        '
        Me.cboFormaefetivapg.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboFormaefetivapg.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboFormaefetivapg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFormaefetivapg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFormaefetivapg.FormattingEnabled = True
        Me.cboFormaefetivapg.Location = New System.Drawing.Point(6, 24)
        Me.cboFormaefetivapg.Name = "cboFormaefetivapg"
        Me.cboFormaefetivapg.Size = New System.Drawing.Size(331, 24)
        Me.cboFormaefetivapg.TabIndex = 38
        '
        'lblIdformaefetivapg
        '
        Me.lblIdformaefetivapg.BackColor = System.Drawing.Color.Transparent
        Me.lblIdformaefetivapg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIdformaefetivapg.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdformaefetivapg.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblIdformaefetivapg.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIdformaefetivapg.ImageKey = "(none)"
        Me.lblIdformaefetivapg.Location = New System.Drawing.Point(9, 70)
        Me.lblIdformaefetivapg.Name = "lblIdformaefetivapg"
        Me.lblIdformaefetivapg.Size = New System.Drawing.Size(33, 13)
        Me.lblIdformaefetivapg.TabIndex = 43
        Me.lblIdformaefetivapg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIdformaefetivapg.Visible = False
        '
        'btnConfirmarOperacao
        '
        Me.btnConfirmarOperacao.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnConfirmarOperacao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnConfirmarOperacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfirmarOperacao.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnConfirmarOperacao.ImageKey = "Thumbs_Up.png"
        Me.btnConfirmarOperacao.ImageList = Me.ImageList3
        Me.btnConfirmarOperacao.Location = New System.Drawing.Point(711, 317)
        Me.btnConfirmarOperacao.Name = "btnConfirmarOperacao"
        Me.btnConfirmarOperacao.Size = New System.Drawing.Size(59, 58)
        Me.btnConfirmarOperacao.TabIndex = 51
        Me.btnConfirmarOperacao.Text = "&Confirmar"
        Me.btnConfirmarOperacao.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnConfirmarOperacao.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkConcluso)
        Me.GroupBox2.Controls.Add(Me.chkaprovado)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.lblTotalGeral)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.mskAcrescimoServ)
        Me.GroupBox2.Controls.Add(Me.mskDescontoServ)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.lblPercAcrescimoServ)
        Me.GroupBox2.Controls.Add(Me.lblPercDescontoServ)
        Me.GroupBox2.Controls.Add(Me.mskAcrescimoPg)
        Me.GroupBox2.Controls.Add(Me.mskDescontoPg)
        Me.GroupBox2.Controls.Add(Me.lblPercAcrescimoPg)
        Me.GroupBox2.Controls.Add(Me.lblPercDescontoPg)
        Me.GroupBox2.Controls.Add(Me.lblTotalOrcamento)
        Me.GroupBox2.Controls.Add(Me.lblValorServicos)
        Me.GroupBox2.Controls.Add(Me.lblValorPecas)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.lblCodCondicaoPg)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.mskPrazoPgDias)
        Me.GroupBox2.Controls.Add(Me.lblPrazoMaximoPg)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.cboCodCondicaoPagamento)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 44)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(410, 331)
        Me.GroupBox2.TabIndex = 117
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "[ Condições para pagamento ]"
        '
        'chkConcluso
        '
        Me.chkConcluso.AutoSize = True
        Me.chkConcluso.Enabled = False
        Me.chkConcluso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConcluso.Location = New System.Drawing.Point(262, 261)
        Me.chkConcluso.Name = "chkConcluso"
        Me.chkConcluso.Size = New System.Drawing.Size(130, 17)
        Me.chkConcluso.TabIndex = 34
        Me.chkConcluso.Text = "Orçamento Concluído"
        Me.chkConcluso.UseVisualStyleBackColor = True
        '
        'chkaprovado
        '
        Me.chkaprovado.AutoSize = True
        Me.chkaprovado.Enabled = False
        Me.chkaprovado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkaprovado.Location = New System.Drawing.Point(262, 243)
        Me.chkaprovado.Name = "chkaprovado"
        Me.chkaprovado.Size = New System.Drawing.Size(137, 17)
        Me.chkaprovado.TabIndex = 33
        Me.chkaprovado.TabStop = False
        Me.chkaprovado.Text = "Orçamento já aprovado"
        Me.chkaprovado.UseVisualStyleBackColor = True
        Me.chkaprovado.Visible = False
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(87, 284)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(127, 30)
        Me.Label31.TabIndex = 35
        Me.Label31.Text = "Total Geral:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalGeral
        '
        Me.lblTotalGeral.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTotalGeral.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalGeral.Location = New System.Drawing.Point(245, 281)
        Me.lblTotalGeral.Name = "lblTotalGeral"
        Me.lblTotalGeral.Size = New System.Drawing.Size(153, 38)
        Me.lblTotalGeral.TabIndex = 36
        Me.lblTotalGeral.Text = "0,00"
        Me.lblTotalGeral.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 215)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 16)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Acrescimo:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 188)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 16)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Desconto:"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label33.Location = New System.Drawing.Point(332, 166)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(64, 19)
        Me.Label33.TabIndex = 18
        Me.Label33.Text = "%"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label34.Location = New System.Drawing.Point(246, 166)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(83, 19)
        Me.Label34.TabIndex = 17
        Me.Label34.Text = "R$"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mskAcrescimoServ
        '
        Me.mskAcrescimoServ.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskAcrescimoServ.Location = New System.Drawing.Point(245, 215)
        Me.mskAcrescimoServ.Name = "mskAcrescimoServ"
        Me.mskAcrescimoServ.Size = New System.Drawing.Size(83, 26)
        Me.mskAcrescimoServ.TabIndex = 27
        Me.mskAcrescimoServ.Text = "0,00"
        Me.mskAcrescimoServ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskAcrescimoServ.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskDescontoServ
        '
        Me.mskDescontoServ.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDescontoServ.Location = New System.Drawing.Point(245, 188)
        Me.mskDescontoServ.Name = "mskDescontoServ"
        Me.mskDescontoServ.Size = New System.Drawing.Size(83, 26)
        Me.mskDescontoServ.TabIndex = 22
        Me.mskDescontoServ.Text = "0,00"
        Me.mskDescontoServ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskDescontoServ.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label32.Location = New System.Drawing.Point(178, 166)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(64, 19)
        Me.Label32.TabIndex = 16
        Me.Label32.Text = "%"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label30.Location = New System.Drawing.Point(91, 166)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(83, 19)
        Me.Label30.TabIndex = 15
        Me.Label30.Text = "R$"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(246, 147)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(150, 19)
        Me.Label29.TabIndex = 14
        Me.Label29.Text = "Serviços"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label28.Location = New System.Drawing.Point(91, 147)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(151, 19)
        Me.Label28.TabIndex = 13
        Me.Label28.Text = "Peças/Produtos"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPercAcrescimoServ
        '
        Me.lblPercAcrescimoServ.BackColor = System.Drawing.Color.Transparent
        Me.lblPercAcrescimoServ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPercAcrescimoServ.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercAcrescimoServ.Location = New System.Drawing.Point(332, 215)
        Me.lblPercAcrescimoServ.Name = "lblPercAcrescimoServ"
        Me.lblPercAcrescimoServ.Size = New System.Drawing.Size(64, 26)
        Me.lblPercAcrescimoServ.TabIndex = 28
        Me.lblPercAcrescimoServ.Text = "0,00"
        Me.lblPercAcrescimoServ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPercDescontoServ
        '
        Me.lblPercDescontoServ.BackColor = System.Drawing.Color.Transparent
        Me.lblPercDescontoServ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPercDescontoServ.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercDescontoServ.Location = New System.Drawing.Point(332, 188)
        Me.lblPercDescontoServ.Name = "lblPercDescontoServ"
        Me.lblPercDescontoServ.Size = New System.Drawing.Size(64, 26)
        Me.lblPercDescontoServ.TabIndex = 23
        Me.lblPercDescontoServ.Text = "0,00"
        Me.lblPercDescontoServ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mskAcrescimoPg
        '
        Me.mskAcrescimoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskAcrescimoPg.Location = New System.Drawing.Point(91, 215)
        Me.mskAcrescimoPg.Name = "mskAcrescimoPg"
        Me.mskAcrescimoPg.Size = New System.Drawing.Size(83, 26)
        Me.mskAcrescimoPg.TabIndex = 25
        Me.mskAcrescimoPg.Text = "0,00"
        Me.mskAcrescimoPg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskAcrescimoPg.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskDescontoPg
        '
        Me.mskDescontoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDescontoPg.Location = New System.Drawing.Point(91, 188)
        Me.mskDescontoPg.Name = "mskDescontoPg"
        Me.mskDescontoPg.Size = New System.Drawing.Size(83, 26)
        Me.mskDescontoPg.TabIndex = 20
        Me.mskDescontoPg.Text = "0,00"
        Me.mskDescontoPg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskDescontoPg.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblPercAcrescimoPg
        '
        Me.lblPercAcrescimoPg.BackColor = System.Drawing.Color.Transparent
        Me.lblPercAcrescimoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPercAcrescimoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercAcrescimoPg.Location = New System.Drawing.Point(178, 215)
        Me.lblPercAcrescimoPg.Name = "lblPercAcrescimoPg"
        Me.lblPercAcrescimoPg.Size = New System.Drawing.Size(64, 26)
        Me.lblPercAcrescimoPg.TabIndex = 26
        Me.lblPercAcrescimoPg.Text = "0,00"
        Me.lblPercAcrescimoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPercDescontoPg
        '
        Me.lblPercDescontoPg.BackColor = System.Drawing.Color.Transparent
        Me.lblPercDescontoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPercDescontoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercDescontoPg.Location = New System.Drawing.Point(178, 188)
        Me.lblPercDescontoPg.Name = "lblPercDescontoPg"
        Me.lblPercDescontoPg.Size = New System.Drawing.Size(64, 26)
        Me.lblPercDescontoPg.TabIndex = 21
        Me.lblPercDescontoPg.Text = "0,00"
        Me.lblPercDescontoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalOrcamento
        '
        Me.lblTotalOrcamento.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalOrcamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalOrcamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalOrcamento.Location = New System.Drawing.Point(290, 88)
        Me.lblTotalOrcamento.Name = "lblTotalOrcamento"
        Me.lblTotalOrcamento.Size = New System.Drawing.Size(106, 27)
        Me.lblTotalOrcamento.TabIndex = 11
        Me.lblTotalOrcamento.Text = "0,00"
        Me.lblTotalOrcamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValorServicos
        '
        Me.lblValorServicos.BackColor = System.Drawing.Color.Transparent
        Me.lblValorServicos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblValorServicos.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorServicos.Location = New System.Drawing.Point(290, 56)
        Me.lblValorServicos.Name = "lblValorServicos"
        Me.lblValorServicos.Size = New System.Drawing.Size(106, 27)
        Me.lblValorServicos.TabIndex = 9
        Me.lblValorServicos.Text = "0,00"
        Me.lblValorServicos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValorPecas
        '
        Me.lblValorPecas.BackColor = System.Drawing.Color.Transparent
        Me.lblValorPecas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblValorPecas.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorPecas.Location = New System.Drawing.Point(290, 24)
        Me.lblValorPecas.Name = "lblValorPecas"
        Me.lblValorPecas.Size = New System.Drawing.Size(106, 27)
        Me.lblValorPecas.TabIndex = 7
        Me.lblValorPecas.Text = "0,00"
        Me.lblValorPecas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(10, 88)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(244, 27)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "(3) Total (1+2):"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(244, 27)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "(2) Valor Serviços/Intervenções:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(244, 27)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "(1) Valor Produtos/Peças:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCodCondicaoPg
        '
        Me.lblCodCondicaoPg.BackColor = System.Drawing.Color.Transparent
        Me.lblCodCondicaoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodCondicaoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodCondicaoPg.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodCondicaoPg.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodCondicaoPg.ImageKey = "(none)"
        Me.lblCodCondicaoPg.Location = New System.Drawing.Point(210, 101)
        Me.lblCodCondicaoPg.Name = "lblCodCondicaoPg"
        Me.lblCodCondicaoPg.Size = New System.Drawing.Size(33, 14)
        Me.lblCodCondicaoPg.TabIndex = 4
        Me.lblCodCondicaoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(140, 254)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 16)
        Me.Label20.TabIndex = 31
        Me.Label20.Text = "dias"
        '
        'mskPrazoPgDias
        '
        Me.mskPrazoPgDias.Enabled = False
        Me.mskPrazoPgDias.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskPrazoPgDias.Location = New System.Drawing.Point(91, 248)
        Me.mskPrazoPgDias.Mask = "00000"
        Me.mskPrazoPgDias.Name = "mskPrazoPgDias"
        Me.mskPrazoPgDias.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskPrazoPgDias.Size = New System.Drawing.Size(39, 22)
        Me.mskPrazoPgDias.TabIndex = 30
        Me.mskPrazoPgDias.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskPrazoPgDias.ValidatingType = GetType(Integer)
        '
        'lblPrazoMaximoPg
        '
        Me.lblPrazoMaximoPg.BackColor = System.Drawing.Color.Transparent
        Me.lblPrazoMaximoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPrazoMaximoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrazoMaximoPg.Location = New System.Drawing.Point(178, 250)
        Me.lblPrazoMaximoPg.Name = "lblPrazoMaximoPg"
        Me.lblPrazoMaximoPg.Size = New System.Drawing.Size(78, 20)
        Me.lblPrazoMaximoPg.TabIndex = 32
        Me.lblPrazoMaximoPg.Text = "10/12/2010"
        Me.lblPrazoMaximoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 248)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(46, 16)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "Prazo:"
        '
        'cboCodCondicaoPagamento
        '
        Me.cboCodCondicaoPagamento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCodCondicaoPagamento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCodCondicaoPagamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCodCondicaoPagamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCodCondicaoPagamento.FormattingEnabled = True
        Me.cboCodCondicaoPagamento.Location = New System.Drawing.Point(14, 118)
        Me.cboCodCondicaoPagamento.Name = "cboCodCondicaoPagamento"
        Me.cboCodCondicaoPagamento.Size = New System.Drawing.Size(382, 24)
        Me.cboCodCondicaoPagamento.TabIndex = 12
        '
        'lblTroco
        '
        Me.lblTroco.BackColor = System.Drawing.Color.Transparent
        Me.lblTroco.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTroco.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTroco.Location = New System.Drawing.Point(530, 346)
        Me.lblTroco.Name = "lblTroco"
        Me.lblTroco.Size = New System.Drawing.Size(109, 26)
        Me.lblTroco.TabIndex = 49
        Me.lblTroco.Text = "0,00"
        Me.lblTroco.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(433, 346)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 26)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Troco"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalRecebido
        '
        Me.lblTotalRecebido.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalRecebido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalRecebido.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalRecebido.Location = New System.Drawing.Point(530, 319)
        Me.lblTotalRecebido.Name = "lblTotalRecebido"
        Me.lblTotalRecebido.Size = New System.Drawing.Size(109, 26)
        Me.lblTotalRecebido.TabIndex = 48
        Me.lblTotalRecebido.Text = "0,00"
        Me.lblTotalRecebido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(434, 319)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 26)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "Recebido"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblEquipamento
        '
        Me.LblEquipamento.BackColor = System.Drawing.Color.Khaki
        Me.LblEquipamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblEquipamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEquipamento.ForeColor = System.Drawing.Color.Black
        Me.LblEquipamento.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.LblEquipamento.ImageKey = "(none)"
        Me.LblEquipamento.Location = New System.Drawing.Point(425, 9)
        Me.LblEquipamento.Name = "LblEquipamento"
        Me.LblEquipamento.Size = New System.Drawing.Size(345, 19)
        Me.LblEquipamento.TabIndex = 37
        Me.LblEquipamento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblidos
        '
        Me.lblidos.BackColor = System.Drawing.Color.Transparent
        Me.lblidos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidos.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidos.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidos.ImageKey = "(none)"
        Me.lblidos.Location = New System.Drawing.Point(345, 29)
        Me.lblidos.Name = "lblidos"
        Me.lblidos.Size = New System.Drawing.Size(33, 14)
        Me.lblidos.TabIndex = 4
        Me.lblidos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidos.Visible = False
        '
        'frmFechaOS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 379)
        Me.Controls.Add(Me.lblidos)
        Me.Controls.Add(Me.LblEquipamento)
        Me.Controls.Add(Me.lblHash)
        Me.Controls.Add(Me.lblTroco)
        Me.Controls.Add(Me.lblCodCliente)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblNomeRazao)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblTotalRecebido)
        Me.Controls.Add(Me.lblCodigoCondicaoPg)
        Me.Controls.Add(Me.lblCondicaoPg)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblIdOrcamento)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnConfirmarOperacao)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmFechaOS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fechamento de Ordem de Serviço"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dgvFormaPg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents lblHash As System.Windows.Forms.Label
    Friend WithEvents lblCodCliente As System.Windows.Forms.Label
    Friend WithEvents lblNomeRazao As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblCodigoCondicaoPg As System.Windows.Forms.Label
    Friend WithEvents lblCondicaoPg As System.Windows.Forms.Label
    Friend WithEvents lblIdOrcamento As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvFormaPg As System.Windows.Forms.DataGridView
    Friend WithEvents forma As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codformapgto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnRemover As System.Windows.Forms.Button
    Friend WithEvents btnGravar As System.Windows.Forms.Button
    Friend WithEvents mskValorRecebido As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboFormaefetivapg As System.Windows.Forms.ComboBox
    Friend WithEvents lblIdformaefetivapg As System.Windows.Forms.Label
    Friend WithEvents btnConfirmarOperacao As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTroco As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblTotalRecebido As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblCodCondicaoPg As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents mskPrazoPgDias As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblPrazoMaximoPg As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboCodCondicaoPagamento As System.Windows.Forms.ComboBox
    Friend WithEvents lblTotalOrcamento As System.Windows.Forms.Label
    Friend WithEvents lblValorServicos As System.Windows.Forms.Label
    Friend WithEvents lblValorPecas As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents mskAcrescimoServ As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskDescontoServ As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblPercAcrescimoServ As System.Windows.Forms.Label
    Friend WithEvents lblPercDescontoServ As System.Windows.Forms.Label
    Friend WithEvents mskAcrescimoPg As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskDescontoPg As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblPercAcrescimoPg As System.Windows.Forms.Label
    Friend WithEvents lblPercDescontoPg As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents lblTotalGeral As System.Windows.Forms.Label
    Friend WithEvents LblEquipamento As System.Windows.Forms.Label
    Friend WithEvents lblidos As System.Windows.Forms.Label
    Friend WithEvents chkConcluso As System.Windows.Forms.CheckBox
    Friend WithEvents chkaprovado As System.Windows.Forms.CheckBox
End Class
