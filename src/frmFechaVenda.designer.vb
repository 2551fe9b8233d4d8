Partial Class frmFechaVenda
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFechaVenda))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.mskPercAcrescimoPg = New System.Windows.Forms.MaskedTextBox()
        Me.mskPercDescontoPg = New System.Windows.Forms.MaskedTextBox()
        Me.lblqtdparcelas = New System.Windows.Forms.Label()
        Me.cboCodCondicaoPagamento = New System.Windows.Forms.ComboBox()
        Me.lblAdiantamento = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblValorTotalOperacao = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTroco = New System.Windows.Forms.Label()
        Me.lbltipo = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblTotalRecebido = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblValorTotalPg = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblCodigoCondicaoPg = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblIdOrcamento = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblCondicaoPg = New System.Windows.Forms.Label()
        Me.lblCodCondicaoPg = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.mskPrazoPgDias = New System.Windows.Forms.MaskedTextBox()
        Me.mskAcrescimoPg = New System.Windows.Forms.MaskedTextBox()
        Me.mskDescontoPg = New System.Windows.Forms.MaskedTextBox()
        Me.lblPrazoMaximoPg = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCodCondicaoPagamento = New System.Windows.Forms.TextBox()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cboNumBanco = New System.Windows.Forms.ComboBox()
        Me.txtnumautorizacao = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.mskvenctoch = New System.Windows.Forms.MaskedTextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtnumcheque = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dgvFormaPg = New System.Windows.Forms.DataGridView()
        Me.forma = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codformapgto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.banco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numautorizacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vencimentoch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnRemover = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.mskValorRecebido = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboFormaefetivapg = New System.Windows.Forms.ComboBox()
        Me.lblCodCliente = New System.Windows.Forms.Label()
        Me.lblIdformaefetivapg = New System.Windows.Forms.Label()
        Me.lblNomeRazao = New System.Windows.Forms.Label()
        Me.lblHash = New System.Windows.Forms.Label()
        Me.lblNumCupomFiscal = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkParcelado = New System.Windows.Forms.CheckBox()
        Me.cmdConfirmarOperacao = New System.Windows.Forms.Button()
        Me.cmdSair = New System.Windows.Forms.Button()
        Me.chknaoimprimir = New System.Windows.Forms.CheckBox()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvFormaPg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.mskPercAcrescimoPg)
        Me.GroupBox2.Controls.Add(Me.mskPercDescontoPg)
        Me.GroupBox2.Controls.Add(Me.lblqtdparcelas)
        Me.GroupBox2.Controls.Add(Me.cboCodCondicaoPagamento)
        Me.GroupBox2.Controls.Add(Me.lblAdiantamento)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.lblValorTotalOperacao)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.lblTroco)
        Me.GroupBox2.Controls.Add(Me.lbltipo)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.lblTotalRecebido)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.lblValorTotalPg)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.lblCodigoCondicaoPg)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.lblIdOrcamento)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.lblCondicaoPg)
        Me.GroupBox2.Controls.Add(Me.lblCodCondicaoPg)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.mskPrazoPgDias)
        Me.GroupBox2.Controls.Add(Me.mskAcrescimoPg)
        Me.GroupBox2.Controls.Add(Me.mskDescontoPg)
        Me.GroupBox2.Controls.Add(Me.lblPrazoMaximoPg)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 44)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(344, 311)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "[ Condição de pagamento ]"
        '
        'mskPercAcrescimoPg
        '
        Me.mskPercAcrescimoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskPercAcrescimoPg.Location = New System.Drawing.Point(242, 86)
        Me.mskPercAcrescimoPg.Name = "mskPercAcrescimoPg"
        Me.mskPercAcrescimoPg.Size = New System.Drawing.Size(74, 22)
        Me.mskPercAcrescimoPg.TabIndex = 199
        Me.mskPercAcrescimoPg.Text = "0,00"
        Me.mskPercAcrescimoPg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskPercAcrescimoPg.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskPercDescontoPg
        '
        Me.mskPercDescontoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskPercDescontoPg.Location = New System.Drawing.Point(242, 62)
        Me.mskPercDescontoPg.Name = "mskPercDescontoPg"
        Me.mskPercDescontoPg.Size = New System.Drawing.Size(74, 22)
        Me.mskPercDescontoPg.TabIndex = 198
        Me.mskPercDescontoPg.Text = "0,00"
        Me.mskPercDescontoPg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskPercDescontoPg.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblqtdparcelas
        '
        Me.lblqtdparcelas.AutoSize = True
        Me.lblqtdparcelas.Location = New System.Drawing.Point(239, 140)
        Me.lblqtdparcelas.Name = "lblqtdparcelas"
        Me.lblqtdparcelas.Size = New System.Drawing.Size(13, 13)
        Me.lblqtdparcelas.TabIndex = 197
        Me.lblqtdparcelas.Text = "1"
        Me.lblqtdparcelas.Visible = False
        '
        'cboCodCondicaoPagamento
        '
        Me.cboCodCondicaoPagamento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboCodCondicaoPagamento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCodCondicaoPagamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCodCondicaoPagamento.FormattingEnabled = True
        Me.cboCodCondicaoPagamento.Location = New System.Drawing.Point(11, 16)
        Me.cboCodCondicaoPagamento.Name = "cboCodCondicaoPagamento"
        Me.cboCodCondicaoPagamento.Size = New System.Drawing.Size(325, 21)
        Me.cboCodCondicaoPagamento.Sorted = True
        Me.cboCodCondicaoPagamento.TabIndex = 3
        '
        'lblAdiantamento
        '
        Me.lblAdiantamento.BackColor = System.Drawing.Color.Transparent
        Me.lblAdiantamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAdiantamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdiantamento.Location = New System.Drawing.Point(128, 111)
        Me.lblAdiantamento.Name = "lblAdiantamento"
        Me.lblAdiantamento.Size = New System.Drawing.Size(90, 20)
        Me.lblAdiantamento.TabIndex = 24
        Me.lblAdiantamento.Text = "0,00"
        Me.lblAdiantamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(9, 111)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(114, 16)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Adiantamento R$:"
        '
        'lblValorTotalOperacao
        '
        Me.lblValorTotalOperacao.BackColor = System.Drawing.Color.Transparent
        Me.lblValorTotalOperacao.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblValorTotalOperacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorTotalOperacao.Location = New System.Drawing.Point(128, 40)
        Me.lblValorTotalOperacao.Name = "lblValorTotalOperacao"
        Me.lblValorTotalOperacao.Size = New System.Drawing.Size(90, 20)
        Me.lblValorTotalOperacao.TabIndex = 2
        Me.lblValorTotalOperacao.Text = "0,00"
        Me.lblValorTotalOperacao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Valor Total R$:"
        '
        'lblTroco
        '
        Me.lblTroco.BackColor = System.Drawing.Color.Transparent
        Me.lblTroco.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTroco.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTroco.Location = New System.Drawing.Point(188, 256)
        Me.lblTroco.Name = "lblTroco"
        Me.lblTroco.Size = New System.Drawing.Size(149, 38)
        Me.lblTroco.TabIndex = 21
        Me.lblTroco.Text = "0,00"
        Me.lblTroco.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltipo
        '
        Me.lbltipo.BackColor = System.Drawing.Color.Transparent
        Me.lbltipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbltipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltipo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbltipo.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lbltipo.ImageKey = "(none)"
        Me.lbltipo.Location = New System.Drawing.Point(264, 43)
        Me.lbltipo.Name = "lbltipo"
        Me.lbltipo.Size = New System.Drawing.Size(33, 14)
        Me.lbltipo.TabIndex = 12
        Me.lbltipo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbltipo.Visible = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 256)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 38)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Troco"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalRecebido
        '
        Me.lblTotalRecebido.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalRecebido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalRecebido.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalRecebido.Location = New System.Drawing.Point(188, 214)
        Me.lblTotalRecebido.Name = "lblTotalRecebido"
        Me.lblTotalRecebido.Size = New System.Drawing.Size(149, 38)
        Me.lblTotalRecebido.TabIndex = 19
        Me.lblTotalRecebido.Text = "0,00"
        Me.lblTotalRecebido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 214)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(149, 38)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Recebido"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblValorTotalPg
        '
        Me.lblValorTotalPg.BackColor = System.Drawing.Color.Transparent
        Me.lblValorTotalPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblValorTotalPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorTotalPg.Location = New System.Drawing.Point(188, 172)
        Me.lblValorTotalPg.Name = "lblValorTotalPg"
        Me.lblValorTotalPg.Size = New System.Drawing.Size(149, 38)
        Me.lblValorTotalPg.TabIndex = 17
        Me.lblValorTotalPg.Text = "0,00"
        Me.lblValorTotalPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(9, 172)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(166, 38)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "Total a pagar"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCodigoCondicaoPg
        '
        Me.lblCodigoCondicaoPg.BackColor = System.Drawing.Color.Transparent
        Me.lblCodigoCondicaoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodigoCondicaoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodigoCondicaoPg.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodigoCondicaoPg.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodigoCondicaoPg.ImageKey = "(none)"
        Me.lblCodigoCondicaoPg.Location = New System.Drawing.Point(128, 274)
        Me.lblCodigoCondicaoPg.Name = "lblCodigoCondicaoPg"
        Me.lblCodigoCondicaoPg.Size = New System.Drawing.Size(33, 14)
        Me.lblCodigoCondicaoPg.TabIndex = 3
        Me.lblCodigoCondicaoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCodigoCondicaoPg.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(322, 91)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(15, 13)
        Me.Label25.TabIndex = 11
        Me.Label25.Text = "%"
        '
        'lblIdOrcamento
        '
        Me.lblIdOrcamento.BackColor = System.Drawing.Color.Transparent
        Me.lblIdOrcamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIdOrcamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdOrcamento.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblIdOrcamento.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIdOrcamento.ImageKey = "(none)"
        Me.lblIdOrcamento.Location = New System.Drawing.Point(225, 42)
        Me.lblIdOrcamento.Name = "lblIdOrcamento"
        Me.lblIdOrcamento.Size = New System.Drawing.Size(33, 13)
        Me.lblIdOrcamento.TabIndex = 1
        Me.lblIdOrcamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIdOrcamento.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(322, 67)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(15, 13)
        Me.Label24.TabIndex = 7
        Me.Label24.Text = "%"
        '
        'lblCondicaoPg
        '
        Me.lblCondicaoPg.BackColor = System.Drawing.Color.Transparent
        Me.lblCondicaoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCondicaoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCondicaoPg.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCondicaoPg.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCondicaoPg.ImageKey = "(none)"
        Me.lblCondicaoPg.Location = New System.Drawing.Point(128, 256)
        Me.lblCondicaoPg.Name = "lblCondicaoPg"
        Me.lblCondicaoPg.Size = New System.Drawing.Size(33, 14)
        Me.lblCondicaoPg.TabIndex = 2
        Me.lblCondicaoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCondicaoPg.Visible = False
        '
        'lblCodCondicaoPg
        '
        Me.lblCodCondicaoPg.BackColor = System.Drawing.Color.Transparent
        Me.lblCodCondicaoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodCondicaoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodCondicaoPg.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodCondicaoPg.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodCondicaoPg.ImageKey = "(none)"
        Me.lblCodCondicaoPg.Location = New System.Drawing.Point(304, 45)
        Me.lblCodCondicaoPg.Name = "lblCodCondicaoPg"
        Me.lblCodCondicaoPg.Size = New System.Drawing.Size(33, 14)
        Me.lblCodCondicaoPg.TabIndex = 3
        Me.lblCodCondicaoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(172, 138)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 16)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "dias"
        '
        'mskPrazoPgDias
        '
        Me.mskPrazoPgDias.Enabled = False
        Me.mskPrazoPgDias.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskPrazoPgDias.Location = New System.Drawing.Point(127, 135)
        Me.mskPrazoPgDias.Mask = "00000"
        Me.mskPrazoPgDias.Name = "mskPrazoPgDias"
        Me.mskPrazoPgDias.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskPrazoPgDias.Size = New System.Drawing.Size(39, 22)
        Me.mskPrazoPgDias.TabIndex = 13
        Me.mskPrazoPgDias.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskPrazoPgDias.ValidatingType = GetType(Integer)
        '
        'mskAcrescimoPg
        '
        Me.mskAcrescimoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskAcrescimoPg.Location = New System.Drawing.Point(128, 86)
        Me.mskAcrescimoPg.Name = "mskAcrescimoPg"
        Me.mskAcrescimoPg.Size = New System.Drawing.Size(90, 22)
        Me.mskAcrescimoPg.TabIndex = 9
        Me.mskAcrescimoPg.Text = "0,00"
        Me.mskAcrescimoPg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskAcrescimoPg.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskDescontoPg
        '
        Me.mskDescontoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDescontoPg.Location = New System.Drawing.Point(128, 62)
        Me.mskDescontoPg.Name = "mskDescontoPg"
        Me.mskDescontoPg.Size = New System.Drawing.Size(90, 22)
        Me.mskDescontoPg.TabIndex = 5
        Me.mskDescontoPg.Text = "0,00"
        Me.mskDescontoPg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskDescontoPg.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblPrazoMaximoPg
        '
        Me.lblPrazoMaximoPg.BackColor = System.Drawing.Color.Transparent
        Me.lblPrazoMaximoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPrazoMaximoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrazoMaximoPg.Location = New System.Drawing.Point(258, 136)
        Me.lblPrazoMaximoPg.Name = "lblPrazoMaximoPg"
        Me.lblPrazoMaximoPg.Size = New System.Drawing.Size(78, 20)
        Me.lblPrazoMaximoPg.TabIndex = 15
        Me.lblPrazoMaximoPg.Text = "10/12/2010"
        Me.lblPrazoMaximoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 138)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(118, 16)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Prazo pagamento:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(9, 89)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 16)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Acréscimo R$:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(9, 65)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 16)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Desconto R$:"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label6.ImageKey = "(none)"
        Me.Label6.Location = New System.Drawing.Point(63, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 14)
        Me.Label6.TabIndex = 161
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Visible = False
        '
        'txtCodCondicaoPagamento
        '
        Me.txtCodCondicaoPagamento.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodCondicaoPagamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodCondicaoPagamento.Location = New System.Drawing.Point(385, 324)
        Me.txtCodCondicaoPagamento.Name = "txtCodCondicaoPagamento"
        Me.txtCodCondicaoPagamento.Size = New System.Drawing.Size(330, 14)
        Me.txtCodCondicaoPagamento.TabIndex = 22
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "Thumbs_Up.png")
        Me.ImageList3.Images.SetKeyName(1, "Shutdown_24x24.png")
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cboNumBanco)
        Me.GroupBox3.Controls.Add(Me.txtnumautorizacao)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.mskvenctoch)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.txtnumcheque)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.dgvFormaPg)
        Me.GroupBox3.Controls.Add(Me.btnRemover)
        Me.GroupBox3.Controls.Add(Me.btnGravar)
        Me.GroupBox3.Controls.Add(Me.mskValorRecebido)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.cboFormaefetivapg)
        Me.GroupBox3.Location = New System.Drawing.Point(357, 44)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(369, 271)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "[ Formas de pagamento disponíveis para a condição escolhida ]"
        '
        'cboNumBanco
        '
        Me.cboNumBanco.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNumBanco.FormattingEnabled = True
        Me.cboNumBanco.Location = New System.Drawing.Point(88, 57)
        Me.cboNumBanco.Name = "cboNumBanco"
        Me.cboNumBanco.Size = New System.Drawing.Size(54, 21)
        Me.cboNumBanco.TabIndex = 7
        '
        'txtnumautorizacao
        '
        Me.txtnumautorizacao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnumautorizacao.Location = New System.Drawing.Point(280, 58)
        Me.txtnumautorizacao.Name = "txtnumautorizacao"
        Me.txtnumautorizacao.Size = New System.Drawing.Size(78, 20)
        Me.txtnumautorizacao.TabIndex = 13
        Me.txtnumautorizacao.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(277, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Nº Autorização:"
        Me.Label5.Visible = False
        '
        'mskvenctoch
        '
        Me.mskvenctoch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskvenctoch.Location = New System.Drawing.Point(209, 58)
        Me.mskvenctoch.Mask = "00/00/0000"
        Me.mskvenctoch.Name = "mskvenctoch"
        Me.mskvenctoch.Size = New System.Drawing.Size(65, 20)
        Me.mskvenctoch.TabIndex = 11
        Me.mskvenctoch.ValidatingType = GetType(Date)
        Me.mskvenctoch.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(206, 43)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(65, 13)
        Me.Label32.TabIndex = 10
        Me.Label32.Text = """Bom para"":"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label32.Visible = False
        '
        'txtnumcheque
        '
        Me.txtnumcheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnumcheque.Location = New System.Drawing.Point(145, 58)
        Me.txtnumcheque.MaxLength = 6
        Me.txtnumcheque.Name = "txtnumcheque"
        Me.txtnumcheque.Size = New System.Drawing.Size(58, 20)
        Me.txtnumcheque.TabIndex = 9
        Me.txtnumcheque.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtnumcheque.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(142, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Nº Cheque:"
        Me.Label8.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(87, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Nº banco:"
        Me.Label3.Visible = False
        '
        'dgvFormaPg
        '
        Me.dgvFormaPg.AllowUserToAddRows = False
        Me.dgvFormaPg.AllowUserToDeleteRows = False
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvFormaPg.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvFormaPg.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFormaPg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvFormaPg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvFormaPg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.forma, Me.valor, Me.codformapgto, Me.numch, Me.banco, Me.numautorizacao, Me.vencimentoch})
        Me.dgvFormaPg.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvFormaPg.Location = New System.Drawing.Point(9, 120)
        Me.dgvFormaPg.Name = "dgvFormaPg"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFormaPg.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvFormaPg.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvFormaPg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFormaPg.Size = New System.Drawing.Size(349, 151)
        Me.dgvFormaPg.TabIndex = 14
        '
        'forma
        '
        Me.forma.HeaderText = "Forma"
        Me.forma.Name = "forma"
        Me.forma.Width = 180
        '
        'valor
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.valor.DefaultCellStyle = DataGridViewCellStyle16
        Me.valor.HeaderText = "Valor"
        Me.valor.Name = "valor"
        '
        'codformapgto
        '
        Me.codformapgto.HeaderText = "codformapgto"
        Me.codformapgto.Name = "codformapgto"
        Me.codformapgto.Visible = False
        '
        'numch
        '
        Me.numch.HeaderText = "N Cheque"
        Me.numch.Name = "numch"
        Me.numch.Visible = False
        '
        'banco
        '
        Me.banco.HeaderText = "Banco"
        Me.banco.Name = "banco"
        Me.banco.Visible = False
        '
        'numautorizacao
        '
        Me.numautorizacao.HeaderText = "Autorizacao"
        Me.numautorizacao.Name = "numautorizacao"
        Me.numautorizacao.Visible = False
        '
        'vencimentoch
        '
        Me.vencimentoch.HeaderText = "Vencto"
        Me.vencimentoch.Name = "vencimentoch"
        Me.vencimentoch.Visible = False
        '
        'btnRemover
        '
        Me.btnRemover.Image = Global.MileRo.My.Resources.Resources.remover_24x241
        Me.btnRemover.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemover.Location = New System.Drawing.Point(257, 91)
        Me.btnRemover.Name = "btnRemover"
        Me.btnRemover.Size = New System.Drawing.Size(101, 28)
        Me.btnRemover.TabIndex = 5
        Me.btnRemover.Text = "R&emover (F6)"
        Me.btnRemover.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemover.UseVisualStyleBackColor = True
        '
        'btnGravar
        '
        Me.btnGravar.Image = Global.MileRo.My.Resources.Resources.incluir_24x24
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.Location = New System.Drawing.Point(9, 91)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(96, 28)
        Me.btnGravar.TabIndex = 4
        Me.btnGravar.Text = "&Incluir (F5)"
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.UseVisualStyleBackColor = True
        '
        'mskValorRecebido
        '
        Me.mskValorRecebido.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskValorRecebido.Location = New System.Drawing.Point(9, 56)
        Me.mskValorRecebido.Name = "mskValorRecebido"
        Me.mskValorRecebido.Size = New System.Drawing.Size(75, 22)
        Me.mskValorRecebido.TabIndex = 2
        Me.mskValorRecebido.Text = "0,00"
        Me.mskValorRecebido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskValorRecebido.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Valor R$:"
        '
        'cboFormaefetivapg
        '
        Me.cboFormaefetivapg.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboFormaefetivapg.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboFormaefetivapg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFormaefetivapg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFormaefetivapg.FormattingEnabled = True
        Me.cboFormaefetivapg.Location = New System.Drawing.Point(6, 15)
        Me.cboFormaefetivapg.Name = "cboFormaefetivapg"
        Me.cboFormaefetivapg.Size = New System.Drawing.Size(352, 24)
        Me.cboFormaefetivapg.TabIndex = 0
        '
        'lblCodCliente
        '
        Me.lblCodCliente.BackColor = System.Drawing.Color.Transparent
        Me.lblCodCliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodCliente.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodCliente.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodCliente.ImageKey = "(none)"
        Me.lblCodCliente.Location = New System.Drawing.Point(371, 30)
        Me.lblCodCliente.Name = "lblCodCliente"
        Me.lblCodCliente.Size = New System.Drawing.Size(33, 14)
        Me.lblCodCliente.TabIndex = 9
        Me.lblCodCliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCodCliente.Visible = False
        '
        'lblIdformaefetivapg
        '
        Me.lblIdformaefetivapg.BackColor = System.Drawing.Color.Transparent
        Me.lblIdformaefetivapg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIdformaefetivapg.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdformaefetivapg.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblIdformaefetivapg.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIdformaefetivapg.ImageKey = "(none)"
        Me.lblIdformaefetivapg.Location = New System.Drawing.Point(332, 30)
        Me.lblIdformaefetivapg.Name = "lblIdformaefetivapg"
        Me.lblIdformaefetivapg.Size = New System.Drawing.Size(33, 13)
        Me.lblIdformaefetivapg.TabIndex = 3
        Me.lblIdformaefetivapg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIdformaefetivapg.Visible = False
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
        Me.lblNomeRazao.Size = New System.Drawing.Size(703, 18)
        Me.lblNomeRazao.TabIndex = 0
        Me.lblNomeRazao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHash
        '
        Me.lblHash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHash.ForeColor = System.Drawing.Color.Navy
        Me.lblHash.Location = New System.Drawing.Point(1, 358)
        Me.lblHash.Name = "lblHash"
        Me.lblHash.Size = New System.Drawing.Size(342, 23)
        Me.lblHash.TabIndex = 5
        Me.lblHash.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumCupomFiscal
        '
        Me.lblNumCupomFiscal.AutoSize = True
        Me.lblNumCupomFiscal.Location = New System.Drawing.Point(212, 363)
        Me.lblNumCupomFiscal.Name = "lblNumCupomFiscal"
        Me.lblNumCupomFiscal.Size = New System.Drawing.Size(37, 13)
        Me.lblNumCupomFiscal.TabIndex = 7
        Me.lblNumCupomFiscal.Text = "00000"
        Me.lblNumCupomFiscal.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(148, 363)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Cupom Nº:"
        Me.Label4.Visible = False
        '
        'chkParcelado
        '
        Me.chkParcelado.AutoSize = True
        Me.chkParcelado.Location = New System.Drawing.Point(232, 30)
        Me.chkParcelado.Name = "chkParcelado"
        Me.chkParcelado.Size = New System.Drawing.Size(74, 17)
        Me.chkParcelado.TabIndex = 190
        Me.chkParcelado.Text = "Parcelado"
        Me.chkParcelado.UseVisualStyleBackColor = True
        Me.chkParcelado.Visible = False
        '
        'cmdConfirmarOperacao
        '
        Me.cmdConfirmarOperacao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdConfirmarOperacao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdConfirmarOperacao.FlatAppearance.BorderSize = 0
        Me.cmdConfirmarOperacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfirmarOperacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfirmarOperacao.Image = Global.MileRo.My.Resources.Resources.confirmar_36x36
        Me.cmdConfirmarOperacao.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdConfirmarOperacao.Location = New System.Drawing.Point(582, 340)
        Me.cmdConfirmarOperacao.Name = "cmdConfirmarOperacao"
        Me.cmdConfirmarOperacao.Size = New System.Drawing.Size(133, 38)
        Me.cmdConfirmarOperacao.TabIndex = 189
        Me.cmdConfirmarOperacao.TabStop = False
        Me.cmdConfirmarOperacao.Text = "&Confirmar (F10)"
        Me.cmdConfirmarOperacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdConfirmarOperacao.UseVisualStyleBackColor = True
        '
        'cmdSair
        '
        Me.cmdSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSair.Image = Global.MileRo.My.Resources.Resources.fechar_36x36
        Me.cmdSair.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSair.Location = New System.Drawing.Point(355, 340)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.Size = New System.Drawing.Size(96, 38)
        Me.cmdSair.TabIndex = 187
        Me.cmdSair.TabStop = False
        Me.cmdSair.Text = "Cancelar"
        Me.cmdSair.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSair.UseVisualStyleBackColor = True
        '
        'chknaoimprimir
        '
        Me.chknaoimprimir.AutoSize = True
        Me.chknaoimprimir.Location = New System.Drawing.Point(4, 361)
        Me.chknaoimprimir.Name = "chknaoimprimir"
        Me.chknaoimprimir.Size = New System.Drawing.Size(138, 17)
        Me.chknaoimprimir.TabIndex = 191
        Me.chknaoimprimir.Text = "Não emitir comprovante"
        Me.chknaoimprimir.UseVisualStyleBackColor = True
        Me.chknaoimprimir.Visible = False
        '
        'frmFechaVenda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(727, 385)
        Me.Controls.Add(Me.chknaoimprimir)
        Me.Controls.Add(Me.chkParcelado)
        Me.Controls.Add(Me.txtCodCondicaoPagamento)
        Me.Controls.Add(Me.cmdConfirmarOperacao)
        Me.Controls.Add(Me.cmdSair)
        Me.Controls.Add(Me.lblNumCupomFiscal)
        Me.Controls.Add(Me.lblCodCliente)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblHash)
        Me.Controls.Add(Me.lblNomeRazao)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lblIdformaefetivapg)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmFechaVenda"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fechamento da Venda"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dgvFormaPg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
