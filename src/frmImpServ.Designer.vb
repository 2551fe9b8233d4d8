<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmImpServ
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImpServ))
        Me.dtInicial = New System.Windows.Forms.DateTimePicker()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.dtFinal = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.cboVendas = New System.Windows.Forms.ComboBox()
        Me.cmdConfirma = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.cboSelecao = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.cboStatusManual = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkNaoEntregues = New System.Windows.Forms.CheckBox()
        Me.lblidstatus = New System.Windows.Forms.Label()
        Me.cboCampoData = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'dtInicial
        '
        Me.dtInicial.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicial.Location = New System.Drawing.Point(11, 53)
        Me.dtInicial.MaxDate = New Date(2090, 12, 31, 0, 0, 0, 0)
        Me.dtInicial.MinDate = New Date(1995, 1, 1, 0, 0, 0, 0)
        Me.dtInicial.Name = "dtInicial"
        Me.dtInicial.Size = New System.Drawing.Size(100, 20)
        Me.dtInicial.TabIndex = 20
        Me.dtInicial.Value = New Date(2021, 1, 4, 0, 0, 0, 0)
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(8, 38)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(63, 13)
        Me.Label39.TabIndex = 19
        Me.Label39.Text = "Data Inicial:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtFinal
        '
        Me.dtFinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFinal.Location = New System.Drawing.Point(139, 53)
        Me.dtFinal.MaxDate = New Date(2090, 12, 31, 0, 0, 0, 0)
        Me.dtFinal.MinDate = New Date(1995, 1, 1, 0, 0, 0, 0)
        Me.dtFinal.Name = "dtFinal"
        Me.dtFinal.Size = New System.Drawing.Size(101, 20)
        Me.dtFinal.TabIndex = 22
        Me.dtFinal.Value = New Date(2021, 1, 4, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(136, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Data Final:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(90, 218)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(69, 17)
        Me.RadioButton1.TabIndex = 23
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Visualizar"
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.RadioButton1.Visible = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(213, 218)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(60, 17)
        Me.RadioButton2.TabIndex = 24
        Me.RadioButton2.Text = "Imprimir"
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.RadioButton2.Visible = False
        '
        'lblTitulo
        '
        Me.lblTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(-4, -2)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(406, 24)
        Me.lblTitulo.TabIndex = 25
        Me.lblTitulo.Text = "RELATÓRIO"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.ImageList2.Images.SetKeyName(8, "imprimir1.png")
        '
        'cboVendas
        '
        Me.cboVendas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVendas.FormattingEnabled = True
        Me.cboVendas.Items.AddRange(New Object() {"Vendas", "Orçamentos", "Vendas/Orçamentos", "Vendas/Lucro Obtido", "Vendas/Lucro Obtido por Cliente", "Vendas/Lucro Obtido por Produto", "Vendas/Lucro Obtido por Vendedor", "Vendas/Lucro Obtido por Departamento", "Vendas/Lucro Obtido por Grupo"})
        Me.cboVendas.Location = New System.Drawing.Point(11, 91)
        Me.cboVendas.Name = "cboVendas"
        Me.cboVendas.Size = New System.Drawing.Size(380, 21)
        Me.cboVendas.TabIndex = 97
        Me.cboVendas.Visible = False
        '
        'cmdConfirma
        '
        Me.cmdConfirma.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdConfirma.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdConfirma.ImageKey = "Symbol-Check.ico"
        Me.cmdConfirma.ImageList = Me.ImageList2
        Me.cmdConfirma.Location = New System.Drawing.Point(11, 198)
        Me.cmdConfirma.Name = "cmdConfirma"
        Me.cmdConfirma.Size = New System.Drawing.Size(62, 53)
        Me.cmdConfirma.TabIndex = 95
        Me.cmdConfirma.Text = "&OK"
        Me.cmdConfirma.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdConfirma.UseVisualStyleBackColor = False
        '
        'btnSair
        '
        Me.btnSair.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.ImageKey = "Shutdown.ico"
        Me.btnSair.ImageList = Me.ImageList2
        Me.btnSair.Location = New System.Drawing.Point(329, 196)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(62, 53)
        Me.btnSair.TabIndex = 96
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'cboSelecao
        '
        Me.cboSelecao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelecao.FormattingEnabled = True
        Me.cboSelecao.Items.AddRange(New Object() {"Vendas", "Orçamentos", "Vendas/Orçamentos", "Vendas/Lucro Obtido", "Vendas/Lucro Obtido por Cliente"})
        Me.cboSelecao.Location = New System.Drawing.Point(11, 133)
        Me.cboSelecao.Name = "cboSelecao"
        Me.cboSelecao.Size = New System.Drawing.Size(380, 21)
        Me.cboSelecao.TabIndex = 98
        Me.cboSelecao.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 99
        Me.Label2.Text = "Cliente:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Visible = False
        '
        'cboStatus
        '
        Me.cboStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"Todos", "Orçamento não Iniciado", "Orçamento Iniciado", "Aguardando Aprovação", "Orçamento não Aprovado", "Aguardando Peças/Componentes para Conclusão", "Serviço em Andamento", "Serviço Concluído", "Serviço/Bem Entregue", "Serviço em Atraso"})
        Me.cboStatus.Location = New System.Drawing.Point(12, 91)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(379, 21)
        Me.cboStatus.TabIndex = 101
        Me.cboStatus.Visible = False
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.Black
        Me.Label92.Location = New System.Drawing.Point(12, 76)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(128, 13)
        Me.Label92.TabIndex = 100
        Me.Label92.Text = "Status automático da OS:"
        Me.Label92.Visible = False
        '
        'cboStatusManual
        '
        Me.cboStatusManual.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboStatusManual.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboStatusManual.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboStatusManual.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatusManual.FormattingEnabled = True
        Me.cboStatusManual.Items.AddRange(New Object() {"Todos", "Orçamento não Iniciado", "Orçamento Iniciado", "Aguardando Aprovação", "Orçamento não Aprovado", "Aguardando Peças/Componentes para Conclusão", "Serviço em Andamento", "Serviço Concluído", "Serviço/Bem Entregue", "Serviço em Atraso"})
        Me.cboStatusManual.Location = New System.Drawing.Point(11, 133)
        Me.cboStatusManual.Name = "cboStatusManual"
        Me.cboStatusManual.Size = New System.Drawing.Size(380, 21)
        Me.cboStatusManual.TabIndex = 196
        Me.cboStatusManual.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(9, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(153, 13)
        Me.Label4.TabIndex = 195
        Me.Label4.Text = "Posição/Status manual da OS:"
        Me.Label4.Visible = False
        '
        'chkNaoEntregues
        '
        Me.chkNaoEntregues.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkNaoEntregues.AutoSize = True
        Me.chkNaoEntregues.Location = New System.Drawing.Point(15, 160)
        Me.chkNaoEntregues.Name = "chkNaoEntregues"
        Me.chkNaoEntregues.Size = New System.Drawing.Size(96, 17)
        Me.chkNaoEntregues.TabIndex = 194
        Me.chkNaoEntregues.Text = "Não entregues"
        Me.chkNaoEntregues.UseVisualStyleBackColor = True
        Me.chkNaoEntregues.Visible = False
        '
        'lblidstatus
        '
        Me.lblidstatus.BackColor = System.Drawing.Color.Transparent
        Me.lblidstatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidstatus.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidstatus.Location = New System.Drawing.Point(358, 117)
        Me.lblidstatus.Name = "lblidstatus"
        Me.lblidstatus.Size = New System.Drawing.Size(33, 14)
        Me.lblidstatus.TabIndex = 197
        Me.lblidstatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidstatus.Visible = False
        '
        'cboCampoData
        '
        Me.cboCampoData.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboCampoData.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCampoData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCampoData.FormattingEnabled = True
        Me.cboCampoData.Items.AddRange(New Object() {"Entrada", "Entrega"})
        Me.cboCampoData.Location = New System.Drawing.Point(259, 53)
        Me.cboCampoData.Name = "cboCampoData"
        Me.cboCampoData.Size = New System.Drawing.Size(132, 21)
        Me.cboCampoData.TabIndex = 199
        Me.cboCampoData.TabStop = False
        Me.cboCampoData.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(256, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 13)
        Me.Label3.TabIndex = 198
        Me.Label3.Text = "Filtrar por data de:"
        Me.Label3.Visible = False
        '
        'frmImpServ
        '
        Me.AcceptButton = Me.cmdConfirma
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnSair
        Me.ClientSize = New System.Drawing.Size(403, 262)
        Me.Controls.Add(Me.cboCampoData)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblidstatus)
        Me.Controls.Add(Me.cboStatusManual)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.chkNaoEntregues)
        Me.Controls.Add(Me.cboStatus)
        Me.Controls.Add(Me.Label92)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboSelecao)
        Me.Controls.Add(Me.cboVendas)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.lblTitulo)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.dtFinal)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtInicial)
        Me.Controls.Add(Me.cmdConfirma)
        Me.Controls.Add(Me.Label39)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImpServ"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Impressão"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dtInicial As DateTimePicker
    Friend WithEvents Label39 As Label
    Friend WithEvents dtFinal As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents lblTitulo As Label
    Friend WithEvents btnSair As Button
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents cmdConfirma As Button
    Friend WithEvents cboVendas As ComboBox
    Friend WithEvents cboSelecao As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cboStatus As ComboBox
    Friend WithEvents Label92 As Label
    Friend WithEvents cboStatusManual As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents chkNaoEntregues As CheckBox
    Friend WithEvents lblidstatus As Label
    Friend WithEvents cboCampoData As ComboBox
    Friend WithEvents Label3 As Label
End Class
