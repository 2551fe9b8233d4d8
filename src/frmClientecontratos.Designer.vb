Partial Class frmClientecontratos
    Inherits System.Windows.Forms.Form

    'Observação: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClientecontratos))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblidclientecontrato = New System.Windows.Forms.Label()
        Me.lbldescmarca = New System.Windows.Forms.Label()
        Me.lbldescfabricante = New System.Windows.Forms.Label()
        Me.lblidclientecontratoitem = New System.Windows.Forms.Label()
        Me.btnLog = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblCodcondicoespgto = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.cboCodcondicoespgto = New System.Windows.Forms.ComboBox()
        Me.dtpdatafinal = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpdatainicio = New System.Windows.Forms.DateTimePicker()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.lblcodcliente = New System.Windows.Forms.Label()
        Me.cbocodcliente = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtnumerocontrato = New System.Windows.Forms.TextBox()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.cmdPesquisar = New System.Windows.Forms.Button()
        Me.cmdExcluir = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAlterar = New System.Windows.Forms.Button()
        Me.cmdIncluir = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.mskproximapreventiva = New System.Windows.Forms.MaskedTextBox()
        Me.mskultimapreventida = New System.Windows.Forms.MaskedTextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.mskdataultimolacre = New System.Windows.Forms.MaskedTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtnumeroultimolacre = New System.Windows.Forms.TextBox()
        Me.chkestanocontrato = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cboestadoconservacao = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtlocalizacao = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtavarias = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtimei = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtoperadora = New System.Windows.Forms.TextBox()
        Me.txtnumero = New System.Windows.Forms.MaskedTextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.mskhorimetro = New System.Windows.Forms.MaskedTextBox()
        Me.mskdatanfcompra = New System.Windows.Forms.MaskedTextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtnumeronfcompra = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtcor = New System.Windows.Forms.TextBox()
        Me.mskplaca = New System.Windows.Forms.MaskedTextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.mskhodometro = New System.Windows.Forms.MaskedTextBox()
        Me.txtdescacessorios = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtqtdacessorios = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txttensaochegada = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtnrpatrimonio = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtnrserie = New System.Windows.Forms.TextBox()
        Me.lblfabricante = New System.Windows.Forms.Label()
        Me.lblcodmarcamodelo = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cbocodmarcamodelo = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.cbofabricante = New System.Windows.Forms.ComboBox()
        Me.lblCodTipoEquipamento = New System.Windows.Forms.Label()
        Me.cbocodtipoequipamento = New System.Windows.Forms.ComboBox()
        Me.Label999 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btnRemovetbclientecontratoitens = New System.Windows.Forms.Button()
        Me.btnSavetbclientecontratoitens = New System.Windows.Forms.Button()
        Me.dgvtbclientecontratoitens = New System.Windows.Forms.DataGridView()
        Me.idclientecontratoitem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idclientecontrato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.equipamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fabricante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.modelo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.placa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numserie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idaviso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.patrimonio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnAddtbclientecontratoitens = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvtbclientecontratoitens, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ImageList2.Images.SetKeyName(8, "Print-48.png")
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.lblidclientecontrato)
        Me.GroupBox1.Controls.Add(Me.lbldescmarca)
        Me.GroupBox1.Controls.Add(Me.lbldescfabricante)
        Me.GroupBox1.Controls.Add(Me.lblidclientecontratoitem)
        Me.GroupBox1.Controls.Add(Me.btnLog)
        Me.GroupBox1.Controls.Add(Me.lblCodcondicoespgto)
        Me.GroupBox1.Controls.Add(Me.Label96)
        Me.GroupBox1.Controls.Add(Me.cboCodcondicoespgto)
        Me.GroupBox1.Controls.Add(Me.dtpdatafinal)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtpdatainicio)
        Me.GroupBox1.Controls.Add(Me.Label57)
        Me.GroupBox1.Controls.Add(Me.lblcodcliente)
        Me.GroupBox1.Controls.Add(Me.cbocodcliente)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmdAdd)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtnumerocontrato)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(36, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(955, 145)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label8.ImageKey = "(none)"
        Me.Label8.Location = New System.Drawing.Point(592, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 17)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "0"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Visible = False
        '
        'lblidclientecontrato
        '
        Me.lblidclientecontrato.BackColor = System.Drawing.Color.Transparent
        Me.lblidclientecontrato.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidclientecontrato.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidclientecontrato.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidclientecontrato.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidclientecontrato.ImageKey = "(none)"
        Me.lblidclientecontrato.Location = New System.Drawing.Point(563, 19)
        Me.lblidclientecontrato.Name = "lblidclientecontrato"
        Me.lblidclientecontrato.Size = New System.Drawing.Size(23, 17)
        Me.lblidclientecontrato.TabIndex = 19
        Me.lblidclientecontrato.Text = "0"
        Me.lblidclientecontrato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidclientecontrato.Visible = False
        '
        'lbldescmarca
        '
        Me.lbldescmarca.BackColor = System.Drawing.Color.Transparent
        Me.lbldescmarca.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbldescmarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldescmarca.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbldescmarca.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lbldescmarca.ImageKey = "(none)"
        Me.lbldescmarca.Location = New System.Drawing.Point(534, 19)
        Me.lbldescmarca.Name = "lbldescmarca"
        Me.lbldescmarca.Size = New System.Drawing.Size(23, 17)
        Me.lbldescmarca.TabIndex = 18
        Me.lbldescmarca.Text = "0"
        Me.lbldescmarca.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbldescmarca.Visible = False
        '
        'lbldescfabricante
        '
        Me.lbldescfabricante.BackColor = System.Drawing.Color.Transparent
        Me.lbldescfabricante.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbldescfabricante.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldescfabricante.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbldescfabricante.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lbldescfabricante.ImageKey = "(none)"
        Me.lbldescfabricante.Location = New System.Drawing.Point(505, 18)
        Me.lbldescfabricante.Name = "lbldescfabricante"
        Me.lbldescfabricante.Size = New System.Drawing.Size(23, 17)
        Me.lbldescfabricante.TabIndex = 17
        Me.lbldescfabricante.Text = "0"
        Me.lbldescfabricante.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbldescfabricante.Visible = False
        '
        'lblidclientecontratoitem
        '
        Me.lblidclientecontratoitem.BackColor = System.Drawing.Color.Transparent
        Me.lblidclientecontratoitem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidclientecontratoitem.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidclientecontratoitem.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidclientecontratoitem.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidclientecontratoitem.ImageKey = "(none)"
        Me.lblidclientecontratoitem.Location = New System.Drawing.Point(476, 19)
        Me.lblidclientecontratoitem.Name = "lblidclientecontratoitem"
        Me.lblidclientecontratoitem.Size = New System.Drawing.Size(23, 17)
        Me.lblidclientecontratoitem.TabIndex = 16
        Me.lblidclientecontratoitem.Text = "0"
        Me.lblidclientecontratoitem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidclientecontratoitem.Visible = False
        '
        'btnLog
        '
        Me.btnLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLog.ImageKey = "Private.ico"
        Me.btnLog.ImageList = Me.ImageList1
        Me.btnLog.Location = New System.Drawing.Point(924, 18)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(24, 25)
        Me.btnLog.TabIndex = 12
        Me.btnLog.TabStop = False
        Me.btnLog.UseVisualStyleBackColor = True
        Me.btnLog.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Remove.ico")
        Me.ImageList1.Images.SetKeyName(1, "adicionar_12x12.png")
        Me.ImageList1.Images.SetKeyName(2, "Check_24x24.png")
        '
        'lblCodcondicoespgto
        '
        Me.lblCodcondicoespgto.BackColor = System.Drawing.Color.Transparent
        Me.lblCodcondicoespgto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodcondicoespgto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodcondicoespgto.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodcondicoespgto.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodcondicoespgto.ImageKey = "(none)"
        Me.lblCodcondicoespgto.Location = New System.Drawing.Point(327, 96)
        Me.lblCodcondicoespgto.Name = "lblCodcondicoespgto"
        Me.lblCodcondicoespgto.Size = New System.Drawing.Size(33, 14)
        Me.lblCodcondicoespgto.TabIndex = 15
        Me.lblCodcondicoespgto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(9, 95)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(168, 13)
        Me.Label96.TabIndex = 13
        Me.Label96.Text = "Forma de pagamento preferencial:"
        '
        'cboCodcondicoespgto
        '
        Me.cboCodcondicoespgto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCodcondicoespgto.FormattingEnabled = True
        Me.cboCodcondicoespgto.Location = New System.Drawing.Point(9, 113)
        Me.cboCodcondicoespgto.Name = "cboCodcondicoespgto"
        Me.cboCodcondicoespgto.Size = New System.Drawing.Size(354, 21)
        Me.cboCodcondicoespgto.TabIndex = 14
        '
        'dtpdatafinal
        '
        Me.dtpdatafinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpdatafinal.Location = New System.Drawing.Point(649, 67)
        Me.dtpdatafinal.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpdatafinal.MinDate = New Date(1995, 1, 1, 0, 0, 0, 0)
        Me.dtpdatafinal.Name = "dtpdatafinal"
        Me.dtpdatafinal.Size = New System.Drawing.Size(105, 20)
        Me.dtpdatafinal.TabIndex = 11
        Me.dtpdatafinal.Value = New Date(2021, 1, 4, 0, 0, 0, 0)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(646, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Data final contrato:"
        '
        'dtpdatainicio
        '
        Me.dtpdatainicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpdatainicio.Location = New System.Drawing.Point(531, 67)
        Me.dtpdatainicio.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpdatainicio.MinDate = New Date(1995, 1, 1, 0, 0, 0, 0)
        Me.dtpdatainicio.Name = "dtpdatainicio"
        Me.dtpdatainicio.Size = New System.Drawing.Size(105, 20)
        Me.dtpdatainicio.TabIndex = 9
        Me.dtpdatainicio.Value = New Date(2021, 1, 4, 0, 0, 0, 0)
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(528, 51)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(104, 13)
        Me.Label57.TabIndex = 8
        Me.Label57.Text = "Data início contrato:"
        '
        'lblcodcliente
        '
        Me.lblcodcliente.BackColor = System.Drawing.Color.Transparent
        Me.lblcodcliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcodcliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodcliente.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblcodcliente.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblcodcliente.ImageKey = "(none)"
        Me.lblcodcliente.Location = New System.Drawing.Point(330, 50)
        Me.lblcodcliente.Name = "lblcodcliente"
        Me.lblcodcliente.Size = New System.Drawing.Size(33, 14)
        Me.lblcodcliente.TabIndex = 5
        Me.lblcodcliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbocodcliente
        '
        Me.cbocodcliente.FormattingEnabled = True
        Me.cbocodcliente.Location = New System.Drawing.Point(9, 66)
        Me.cbocodcliente.Name = "cbocodcliente"
        Me.cbocodcliente.Size = New System.Drawing.Size(354, 21)
        Me.cbocodcliente.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Cliente:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(374, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Nº Contrato:"
        '
        'txtnumerocontrato
        '
        Me.txtnumerocontrato.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnumerocontrato.Location = New System.Drawing.Point(377, 67)
        Me.txtnumerocontrato.MaxLength = 50
        Me.txtnumerocontrato.Name = "txtnumerocontrato"
        Me.txtnumerocontrato.Size = New System.Drawing.Size(144, 20)
        Me.txtnumerocontrato.TabIndex = 7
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
        Me.Label1.Location = New System.Drawing.Point(9, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.btnImprimir)
        Me.GroupBox2.Controls.Add(Me.cmdPesquisar)
        Me.GroupBox2.Controls.Add(Me.cmdExcluir)
        Me.GroupBox2.Controls.Add(Me.cmdCancelar)
        Me.GroupBox2.Controls.Add(Me.cmdAlterar)
        Me.GroupBox2.Controls.Add(Me.cmdIncluir)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(34, 463)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(463, 67)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'btnImprimir
        '
        Me.btnImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImprimir.ImageKey = "Print-48.png"
        Me.btnImprimir.ImageList = Me.ImageList2
        Me.btnImprimir.Location = New System.Drawing.Point(204, 12)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(67, 51)
        Me.btnImprimir.TabIndex = 52
        Me.btnImprimir.Text = "&Imprimir"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImprimir.UseVisualStyleBackColor = True
        '
        'cmdPesquisar
        '
        Me.cmdPesquisar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPesquisar.ImageKey = "Find.ico"
        Me.cmdPesquisar.ImageList = Me.ImageList2
        Me.cmdPesquisar.Location = New System.Drawing.Point(391, 12)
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
        Me.cmdCancelar.Location = New System.Drawing.Point(323, 12)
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
        'btnSair
        '
        Me.btnSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.ImageKey = "Shutdown.ico"
        Me.btnSair.ImageList = Me.ImageList2
        Me.btnSair.Location = New System.Drawing.Point(923, 475)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(62, 51)
        Me.btnSair.TabIndex = 3
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.mskproximapreventiva)
        Me.GroupBox3.Controls.Add(Me.mskultimapreventida)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.mskdataultimolacre)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtnumeroultimolacre)
        Me.GroupBox3.Controls.Add(Me.chkestanocontrato)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.cboestadoconservacao)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtlocalizacao)
        Me.GroupBox3.Controls.Add(Me.Label47)
        Me.GroupBox3.Controls.Add(Me.txtavarias)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txtimei)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.txtoperadora)
        Me.GroupBox3.Controls.Add(Me.txtnumero)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.Label55)
        Me.GroupBox3.Controls.Add(Me.mskhorimetro)
        Me.GroupBox3.Controls.Add(Me.mskdatanfcompra)
        Me.GroupBox3.Controls.Add(Me.Label53)
        Me.GroupBox3.Controls.Add(Me.Label54)
        Me.GroupBox3.Controls.Add(Me.txtnumeronfcompra)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.txtcor)
        Me.GroupBox3.Controls.Add(Me.mskplaca)
        Me.GroupBox3.Controls.Add(Me.Label48)
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Controls.Add(Me.mskhodometro)
        Me.GroupBox3.Controls.Add(Me.txtdescacessorios)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txtqtdacessorios)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.txttensaochegada)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtnrpatrimonio)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtnrserie)
        Me.GroupBox3.Controls.Add(Me.lblfabricante)
        Me.GroupBox3.Controls.Add(Me.lblcodmarcamodelo)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.cbocodmarcamodelo)
        Me.GroupBox3.Controls.Add(Me.Label45)
        Me.GroupBox3.Controls.Add(Me.cbofabricante)
        Me.GroupBox3.Controls.Add(Me.lblCodTipoEquipamento)
        Me.GroupBox3.Controls.Add(Me.cbocodtipoequipamento)
        Me.GroupBox3.Controls.Add(Me.Label999)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.btnRemovetbclientecontratoitens)
        Me.GroupBox3.Controls.Add(Me.btnSavetbclientecontratoitens)
        Me.GroupBox3.Controls.Add(Me.dgvtbclientecontratoitens)
        Me.GroupBox3.Controls.Add(Me.btnAddtbclientecontratoitens)
        Me.GroupBox3.Location = New System.Drawing.Point(34, 163)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(957, 301)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Itens sob contrato:"
        '
        'mskproximapreventiva
        '
        Me.mskproximapreventiva.Location = New System.Drawing.Point(355, 275)
        Me.mskproximapreventiva.Mask = "00/00/0000"
        Me.mskproximapreventiva.Name = "mskproximapreventiva"
        Me.mskproximapreventiva.Size = New System.Drawing.Size(69, 20)
        Me.mskproximapreventiva.TabIndex = 54
        Me.mskproximapreventiva.ValidatingType = GetType(Date)
        '
        'mskultimapreventida
        '
        Me.mskultimapreventida.Location = New System.Drawing.Point(242, 276)
        Me.mskultimapreventida.Mask = "00/00/0000"
        Me.mskultimapreventida.Name = "mskultimapreventida"
        Me.mskultimapreventida.Size = New System.Drawing.Size(69, 20)
        Me.mskultimapreventida.TabIndex = 52
        Me.mskultimapreventida.ValidatingType = GetType(Date)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(352, 260)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(101, 13)
        Me.Label19.TabIndex = 53
        Me.Label19.Text = "Próxima Preventiva:"
        '
        'mskdataultimolacre
        '
        Me.mskdataultimolacre.Location = New System.Drawing.Point(135, 276)
        Me.mskdataultimolacre.Mask = "00/00/0000"
        Me.mskdataultimolacre.Name = "mskdataultimolacre"
        Me.mskdataultimolacre.Size = New System.Drawing.Size(69, 20)
        Me.mskdataultimolacre.TabIndex = 50
        Me.mskdataultimolacre.ValidatingType = GetType(Date)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(239, 260)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 13)
        Me.Label18.TabIndex = 51
        Me.Label18.Text = "Última  Preventiva:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(129, 260)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 13)
        Me.Label17.TabIndex = 49
        Me.Label17.Text = "Data último lacre:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(7, 260)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 13)
        Me.Label16.TabIndex = 47
        Me.Label16.Text = "Nº último lacre:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtnumeroultimolacre
        '
        Me.txtnumeroultimolacre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnumeroultimolacre.Location = New System.Drawing.Point(8, 276)
        Me.txtnumeroultimolacre.MaxLength = 20
        Me.txtnumeroultimolacre.Name = "txtnumeroultimolacre"
        Me.txtnumeroultimolacre.Size = New System.Drawing.Size(118, 20)
        Me.txtnumeroultimolacre.TabIndex = 48
        Me.ToolTip1.SetToolTip(Me.txtnumeroultimolacre, "Informe o número do último lacre utilizado no equipamento (lacre Atual)")
        '
        'chkestanocontrato
        '
        Me.chkestanocontrato.AutoSize = True
        Me.chkestanocontrato.Location = New System.Drawing.Point(490, 236)
        Me.chkestanocontrato.Name = "chkestanocontrato"
        Me.chkestanocontrato.Size = New System.Drawing.Size(63, 17)
        Me.chkestanocontrato.TabIndex = 46
        Me.chkestanocontrato.Text = "Coberto"
        Me.ToolTip1.SetToolTip(Me.chkestanocontrato, "Selecione caso esteja sob o contrato")
        Me.chkestanocontrato.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(303, 218)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(123, 13)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "Estado de conservação:"
        '
        'cboestadoconservacao
        '
        Me.cboestadoconservacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboestadoconservacao.FormattingEnabled = True
        Me.cboestadoconservacao.Items.AddRange(New Object() {"0 - Ótimo (novo)", "1 - Bom", "2 - Regular", "3 - Ruim", "4 - Inoperante", "5 - Sucata"})
        Me.cboestadoconservacao.Location = New System.Drawing.Point(305, 233)
        Me.cboestadoconservacao.Name = "cboestadoconservacao"
        Me.cboestadoconservacao.Size = New System.Drawing.Size(171, 21)
        Me.cboestadoconservacao.TabIndex = 45
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 219)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 13)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "Localização:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlocalizacao
        '
        Me.txtlocalizacao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtlocalizacao.Location = New System.Drawing.Point(10, 234)
        Me.txtlocalizacao.MaxLength = 70
        Me.txtlocalizacao.Name = "txtlocalizacao"
        Me.txtlocalizacao.Size = New System.Drawing.Size(289, 20)
        Me.txtlocalizacao.TabIndex = 44
        Me.ToolTip1.SetToolTip(Me.txtlocalizacao, "Informe o local onde o item pode ser encontrado no cliente (Sala, galpão, endereç" &
        "o, etc.)")
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(6, 178)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(204, 13)
        Me.Label47.TabIndex = 40
        Me.Label47.Text = "Avarias aparentes (riscos, manchas, etc.):"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtavarias
        '
        Me.txtavarias.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtavarias.Location = New System.Drawing.Point(9, 193)
        Me.txtavarias.MaxLength = 150
        Me.txtavarias.Name = "txtavarias"
        Me.txtavarias.Size = New System.Drawing.Size(536, 20)
        Me.txtavarias.TabIndex = 41
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(444, 139)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "IMEI:"
        '
        'txtimei
        '
        Me.txtimei.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtimei.Location = New System.Drawing.Point(447, 155)
        Me.txtimei.MaxLength = 20
        Me.txtimei.Name = "txtimei"
        Me.txtimei.Size = New System.Drawing.Size(98, 20)
        Me.txtimei.TabIndex = 39
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(181, 140)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(91, 13)
        Me.Label35.TabIndex = 32
        Me.Label35.Text = "Nome Operadora:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtoperadora
        '
        Me.txtoperadora.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtoperadora.Location = New System.Drawing.Point(182, 156)
        Me.txtoperadora.MaxLength = 20
        Me.txtoperadora.Name = "txtoperadora"
        Me.txtoperadora.Size = New System.Drawing.Size(118, 20)
        Me.txtoperadora.TabIndex = 33
        '
        'txtnumero
        '
        Me.txtnumero.Location = New System.Drawing.Point(341, 156)
        Me.txtnumero.Mask = "(99) 0000-00009"
        Me.txtnumero.Name = "txtnumero"
        Me.txtnumero.Size = New System.Drawing.Size(98, 20)
        Me.txtnumero.TabIndex = 35
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(338, 140)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(96, 13)
        Me.Label31.TabIndex = 34
        Me.Label31.Text = "Nº Linha Aparelho:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(178, 140)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(57, 13)
        Me.Label55.TabIndex = 37
        Me.Label55.Text = "Horímetro:"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mskhorimetro
        '
        Me.mskhorimetro.Enabled = False
        Me.mskhorimetro.Location = New System.Drawing.Point(182, 156)
        Me.mskhorimetro.Name = "mskhorimetro"
        Me.mskhorimetro.Size = New System.Drawing.Size(66, 20)
        Me.mskhorimetro.TabIndex = 36
        '
        'mskdatanfcompra
        '
        Me.mskdatanfcompra.Location = New System.Drawing.Point(104, 155)
        Me.mskdatanfcompra.Mask = "00/00/0000"
        Me.mskdatanfcompra.Name = "mskdatanfcompra"
        Me.mskdatanfcompra.Size = New System.Drawing.Size(69, 20)
        Me.mskdatanfcompra.TabIndex = 31
        Me.mskdatanfcompra.ValidatingType = GetType(Date)
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(101, 139)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(50, 13)
        Me.Label53.TabIndex = 30
        Me.Label53.Text = "Data NF:"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(8, 140)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(77, 13)
        Me.Label54.TabIndex = 28
        Me.Label54.Text = "Nº NF compra:"
        '
        'txtnumeronfcompra
        '
        Me.txtnumeronfcompra.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnumeronfcompra.Location = New System.Drawing.Point(8, 155)
        Me.txtnumeronfcompra.MaxLength = 30
        Me.txtnumeronfcompra.Name = "txtnumeronfcompra"
        Me.txtnumeronfcompra.Size = New System.Drawing.Size(92, 20)
        Me.txtnumeronfcompra.TabIndex = 29
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(469, 102)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Cor:"
        '
        'txtcor
        '
        Me.txtcor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtcor.Location = New System.Drawing.Point(472, 117)
        Me.txtcor.MaxLength = 20
        Me.txtcor.Name = "txtcor"
        Me.txtcor.Size = New System.Drawing.Size(73, 20)
        Me.txtcor.TabIndex = 26
        '
        'mskplaca
        '
        Me.mskplaca.Location = New System.Drawing.Point(403, 117)
        Me.mskplaca.Mask = "AAA-0000"
        Me.mskplaca.Name = "mskplaca"
        Me.mskplaca.Size = New System.Drawing.Size(66, 20)
        Me.mskplaca.TabIndex = 24
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(401, 101)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(37, 13)
        Me.Label48.TabIndex = 23
        Me.Label48.Text = "Placa:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(339, 103)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(56, 13)
        Me.Label37.TabIndex = 21
        Me.Label37.Text = "Odômetro:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mskhodometro
        '
        Me.mskhodometro.Enabled = False
        Me.mskhodometro.Location = New System.Drawing.Point(341, 117)
        Me.mskhodometro.Name = "mskhodometro"
        Me.mskhodometro.Size = New System.Drawing.Size(57, 20)
        Me.mskhodometro.TabIndex = 22
        '
        'txtdescacessorios
        '
        Me.txtdescacessorios.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtdescacessorios.Location = New System.Drawing.Point(48, 116)
        Me.txtdescacessorios.MaxLength = 70
        Me.txtdescacessorios.Name = "txtdescacessorios"
        Me.txtdescacessorios.Size = New System.Drawing.Size(287, 20)
        Me.txtdescacessorios.TabIndex = 20
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 101)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(142, 13)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Qtd. Acessórios e descrição:"
        '
        'txtqtdacessorios
        '
        Me.txtqtdacessorios.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtqtdacessorios.Location = New System.Drawing.Point(8, 116)
        Me.txtqtdacessorios.MaxLength = 3
        Me.txtqtdacessorios.Name = "txtqtdacessorios"
        Me.txtqtdacessorios.Size = New System.Drawing.Size(30, 20)
        Me.txtqtdacessorios.TabIndex = 19
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(470, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 13)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Tensão:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txttensaochegada
        '
        Me.txttensaochegada.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txttensaochegada.Location = New System.Drawing.Point(473, 33)
        Me.txttensaochegada.MaxLength = 10
        Me.txttensaochegada.Name = "txttensaochegada"
        Me.txttensaochegada.Size = New System.Drawing.Size(49, 20)
        Me.txttensaochegada.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(469, 59)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(74, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Nº Patrimônio:"
        '
        'txtnrpatrimonio
        '
        Me.txtnrpatrimonio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnrpatrimonio.Location = New System.Drawing.Point(472, 74)
        Me.txtnrpatrimonio.MaxLength = 20
        Me.txtnrpatrimonio.Name = "txtnrpatrimonio"
        Me.txtnrpatrimonio.Size = New System.Drawing.Size(73, 20)
        Me.txtnrpatrimonio.TabIndex = 17
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(341, 59)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Nº de Série:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtnrserie
        '
        Me.txtnrserie.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnrserie.Location = New System.Drawing.Point(344, 74)
        Me.txtnrserie.MaxLength = 40
        Me.txtnrserie.Name = "txtnrserie"
        Me.txtnrserie.Size = New System.Drawing.Size(120, 20)
        Me.txtnrserie.TabIndex = 15
        '
        'lblfabricante
        '
        Me.lblfabricante.BackColor = System.Drawing.Color.Transparent
        Me.lblfabricante.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblfabricante.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblfabricante.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblfabricante.Location = New System.Drawing.Point(430, 18)
        Me.lblfabricante.Name = "lblfabricante"
        Me.lblfabricante.Size = New System.Drawing.Size(33, 14)
        Me.lblfabricante.TabIndex = 27
        Me.lblfabricante.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblfabricante.Visible = False
        '
        'lblcodmarcamodelo
        '
        Me.lblcodmarcamodelo.BackColor = System.Drawing.Color.Transparent
        Me.lblcodmarcamodelo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcodmarcamodelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodmarcamodelo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblcodmarcamodelo.Location = New System.Drawing.Point(302, 56)
        Me.lblcodmarcamodelo.Name = "lblcodmarcamodelo"
        Me.lblcodmarcamodelo.Size = New System.Drawing.Size(33, 14)
        Me.lblcodmarcamodelo.TabIndex = 12
        Me.lblcodmarcamodelo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblcodmarcamodelo.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(8, 59)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(45, 13)
        Me.Label25.TabIndex = 11
        Me.Label25.Text = "Modelo:"
        '
        'cbocodmarcamodelo
        '
        Me.cbocodmarcamodelo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbocodmarcamodelo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbocodmarcamodelo.FormattingEnabled = True
        Me.cbocodmarcamodelo.Location = New System.Drawing.Point(10, 73)
        Me.cbocodmarcamodelo.Name = "cbocodmarcamodelo"
        Me.cbocodmarcamodelo.Size = New System.Drawing.Size(329, 21)
        Me.cbocodmarcamodelo.TabIndex = 14
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(239, 17)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(60, 13)
        Me.Label45.TabIndex = 4
        Me.Label45.Text = "Fabricante:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbofabricante
        '
        Me.cbofabricante.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbofabricante.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbofabricante.FormattingEnabled = True
        Me.cbofabricante.Location = New System.Drawing.Point(242, 32)
        Me.cbofabricante.Name = "cbofabricante"
        Me.cbofabricante.Size = New System.Drawing.Size(222, 21)
        Me.cbofabricante.TabIndex = 5
        '
        'lblCodTipoEquipamento
        '
        Me.lblCodTipoEquipamento.BackColor = System.Drawing.Color.Transparent
        Me.lblCodTipoEquipamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodTipoEquipamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodTipoEquipamento.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodTipoEquipamento.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodTipoEquipamento.ImageKey = "(none)"
        Me.lblCodTipoEquipamento.Location = New System.Drawing.Point(204, 18)
        Me.lblCodTipoEquipamento.Name = "lblCodTipoEquipamento"
        Me.lblCodTipoEquipamento.Size = New System.Drawing.Size(33, 14)
        Me.lblCodTipoEquipamento.TabIndex = 3
        Me.lblCodTipoEquipamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCodTipoEquipamento.Visible = False
        '
        'cbocodtipoequipamento
        '
        Me.cbocodtipoequipamento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbocodtipoequipamento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbocodtipoequipamento.FormattingEnabled = True
        Me.cbocodtipoequipamento.Location = New System.Drawing.Point(10, 32)
        Me.cbocodtipoequipamento.Name = "cbocodtipoequipamento"
        Me.cbocodtipoequipamento.Size = New System.Drawing.Size(227, 21)
        Me.cbocodtipoequipamento.TabIndex = 1
        '
        'Label999
        '
        Me.Label999.AutoSize = True
        Me.Label999.Location = New System.Drawing.Point(7, 17)
        Me.Label999.Name = "Label999"
        Me.Label999.Size = New System.Drawing.Size(122, 13)
        Me.Label999.TabIndex = 0
        Me.Label999.Text = "Tipo Bem/Equipamento:"
        Me.Label999.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(524, 38)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 13)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "volts"
        '
        'btnRemovetbclientecontratoitens
        '
        Me.btnRemovetbclientecontratoitens.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRemovetbclientecontratoitens.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRemovetbclientecontratoitens.FlatAppearance.BorderSize = 0
        Me.btnRemovetbclientecontratoitens.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemovetbclientecontratoitens.ImageKey = "Remove.ico"
        Me.btnRemovetbclientecontratoitens.ImageList = Me.ImageList1
        Me.btnRemovetbclientecontratoitens.Location = New System.Drawing.Point(926, 268)
        Me.btnRemovetbclientecontratoitens.Name = "btnRemovetbclientecontratoitens"
        Me.btnRemovetbclientecontratoitens.Size = New System.Drawing.Size(25, 27)
        Me.btnRemovetbclientecontratoitens.TabIndex = 1
        Me.btnRemovetbclientecontratoitens.TabStop = False
        Me.btnRemovetbclientecontratoitens.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnRemovetbclientecontratoitens, "Exclui o item - Atenção!")
        Me.btnRemovetbclientecontratoitens.UseVisualStyleBackColor = True
        '
        'btnSavetbclientecontratoitens
        '
        Me.btnSavetbclientecontratoitens.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSavetbclientecontratoitens.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSavetbclientecontratoitens.FlatAppearance.BorderSize = 0
        Me.btnSavetbclientecontratoitens.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSavetbclientecontratoitens.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSavetbclientecontratoitens.ImageIndex = 2
        Me.btnSavetbclientecontratoitens.ImageList = Me.ImageList1
        Me.btnSavetbclientecontratoitens.Location = New System.Drawing.Point(565, 269)
        Me.btnSavetbclientecontratoitens.Name = "btnSavetbclientecontratoitens"
        Me.btnSavetbclientecontratoitens.Size = New System.Drawing.Size(73, 27)
        Me.btnSavetbclientecontratoitens.TabIndex = 0
        Me.btnSavetbclientecontratoitens.Text = "Gravar"
        Me.btnSavetbclientecontratoitens.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSavetbclientecontratoitens, "Insere/Grava os dados do item")
        Me.btnSavetbclientecontratoitens.UseVisualStyleBackColor = True
        '
        'dgvtbclientecontratoitens
        '
        Me.dgvtbclientecontratoitens.AllowUserToAddRows = False
        Me.dgvtbclientecontratoitens.AllowUserToDeleteRows = False
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvtbclientecontratoitens.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvtbclientecontratoitens.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvtbclientecontratoitens.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvtbclientecontratoitens.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvtbclientecontratoitens.ColumnHeadersHeight = 25
        Me.dgvtbclientecontratoitens.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvtbclientecontratoitens.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idclientecontratoitem, Me.idclientecontrato, Me.equipamento, Me.fabricante, Me.modelo, Me.placa, Me.numserie, Me.idaviso, Me.patrimonio})
        Me.dgvtbclientecontratoitens.Location = New System.Drawing.Point(565, 19)
        Me.dgvtbclientecontratoitens.Name = "dgvtbclientecontratoitens"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvtbclientecontratoitens.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvtbclientecontratoitens.RowHeadersWidth = 10
        Me.dgvtbclientecontratoitens.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvtbclientecontratoitens.RowTemplate.Height = 18
        Me.dgvtbclientecontratoitens.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvtbclientecontratoitens.Size = New System.Drawing.Size(386, 243)
        Me.dgvtbclientecontratoitens.TabIndex = 55
        Me.dgvtbclientecontratoitens.TabStop = False
        '
        'idclientecontratoitem
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.idclientecontratoitem.DefaultCellStyle = DataGridViewCellStyle2
        Me.idclientecontratoitem.HeaderText = "ID"
        Me.idclientecontratoitem.Name = "idclientecontratoitem"
        Me.idclientecontratoitem.Visible = False
        Me.idclientecontratoitem.Width = 43
        '
        'idclientecontrato
        '
        Me.idclientecontrato.HeaderText = "idclientecontrato"
        Me.idclientecontrato.Name = "idclientecontrato"
        Me.idclientecontrato.ReadOnly = True
        Me.idclientecontrato.Visible = False
        Me.idclientecontrato.Width = 110
        '
        'equipamento
        '
        Me.equipamento.HeaderText = "Equipamento"
        Me.equipamento.Name = "equipamento"
        Me.equipamento.ReadOnly = True
        Me.equipamento.Width = 94
        '
        'fabricante
        '
        Me.fabricante.HeaderText = "Fabricante"
        Me.fabricante.Name = "fabricante"
        Me.fabricante.ReadOnly = True
        Me.fabricante.Width = 82
        '
        'modelo
        '
        Me.modelo.HeaderText = "Modelo"
        Me.modelo.Name = "modelo"
        Me.modelo.ReadOnly = True
        Me.modelo.Width = 67
        '
        'placa
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.placa.DefaultCellStyle = DataGridViewCellStyle4
        Me.placa.HeaderText = "Placa"
        Me.placa.Name = "placa"
        Me.placa.ReadOnly = True
        Me.placa.Width = 59
        '
        'numserie
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.numserie.DefaultCellStyle = DataGridViewCellStyle5
        Me.numserie.HeaderText = "Nº Série/Chassi"
        Me.numserie.Name = "numserie"
        Me.numserie.ReadOnly = True
        Me.numserie.Width = 107
        '
        'idaviso
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.idaviso.DefaultCellStyle = DataGridViewCellStyle6
        Me.idaviso.HeaderText = "IMEI"
        Me.idaviso.Name = "idaviso"
        Me.idaviso.ReadOnly = True
        Me.idaviso.Width = 54
        '
        'patrimonio
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        Me.patrimonio.DefaultCellStyle = DataGridViewCellStyle7
        Me.patrimonio.HeaderText = "Patrimônio"
        Me.patrimonio.Name = "patrimonio"
        Me.patrimonio.ReadOnly = True
        Me.patrimonio.Width = 81
        '
        'btnAddtbclientecontratoitens
        '
        Me.btnAddtbclientecontratoitens.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAddtbclientecontratoitens.FlatAppearance.BorderSize = 0
        Me.btnAddtbclientecontratoitens.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddtbclientecontratoitens.ImageIndex = 1
        Me.btnAddtbclientecontratoitens.ImageList = Me.ImageList1
        Me.btnAddtbclientecontratoitens.Location = New System.Drawing.Point(135, 10)
        Me.btnAddtbclientecontratoitens.Name = "btnAddtbclientecontratoitens"
        Me.btnAddtbclientecontratoitens.Size = New System.Drawing.Size(21, 20)
        Me.btnAddtbclientecontratoitens.TabIndex = 2
        Me.btnAddtbclientecontratoitens.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnAddtbclientecontratoitens, "Iniciar a digitação de um novo item coberto pelo contrato")
        Me.btnAddtbclientecontratoitens.UseVisualStyleBackColor = True
        '
        'frmClientecontratos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(999, 535)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmClientecontratos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contratos de Manutenção"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dgvtbclientecontratoitens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
