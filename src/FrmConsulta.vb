<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmConsulta
    Inherits System.Windows.Forms.Form

    Dim tipoCampo As Type
    Dim NumRegs As Integer
    Dim qtdReg As Integer

    ''' <summary>
    ''' Every control field stays Nothing until InitializeComponent runs, so no control may be used
    ''' before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the explicit Dispose path releases components, which owns ImageList1 and ToolTip1;
        ' finalization must not touch them.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Called outside the If so the base Form's own cleanup runs on both the explicit and the
        ' finalizer path.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmConsulta))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbParam = New System.Windows.Forms.ComboBox()
        Me.cmbCampo = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdFiltrar = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TxtBusca = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Dgv1C = New System.Windows.Forms.DataGridView()
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.lblTotRegistros = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblcodigo2 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Dgv1C, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbParam)
        Me.GroupBox1.Controls.Add(Me.cmbCampo)
        Me.GroupBox1.Location = New System.Drawing.Point(522, 267)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(294, 57)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(168, 13)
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
        'cmbParam
        '
        Me.cmbParam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParam.FormattingEnabled = True
        Me.cmbParam.Location = New System.Drawing.Point(168, 27)
        Me.cmbParam.Name = "cmbParam"
        Me.cmbParam.Size = New System.Drawing.Size(121, 21)
        Me.cmbParam.TabIndex = 6
        '
        'cmbCampo
        '
        Me.cmbCampo.FormattingEnabled = True
        Me.cmbCampo.Location = New System.Drawing.Point(6, 27)
        Me.cmbCampo.Name = "cmbCampo"
        Me.cmbCampo.Size = New System.Drawing.Size(156, 21)
        Me.cmbCampo.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cmbCampo, "Selecione o argumento/campo a ser pesquisado ou clique na coluna para selecioná-l" &
        "o automaticamente")
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 277)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Argumento"
        '
        'cmdFiltrar
        '
        Me.cmdFiltrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdFiltrar.ImageKey = "procurar_24x24.png"
        Me.cmdFiltrar.ImageList = Me.ImageList1
        Me.cmdFiltrar.Location = New System.Drawing.Point(357, 284)
        Me.cmdFiltrar.Name = "cmdFiltrar"
        Me.cmdFiltrar.Size = New System.Drawing.Size(36, 32)
        Me.cmdFiltrar.TabIndex = 1
        Me.cmdFiltrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdFiltrar, "Clique para pesquisar o argumento informado (não importa a quantidade de caractere" &
        "s informados no argumento)")
        Me.cmdFiltrar.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Shutdown_24x24.png")
        Me.ImageList1.Images.SetKeyName(1, "check_24x24.png")
        Me.ImageList1.Images.SetKeyName(2, "procurar_24x24.png")
        '
        'TxtBusca
        '
        Me.TxtBusca.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtBusca.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBusca.Location = New System.Drawing.Point(15, 293)
        Me.TxtBusca.Name = "TxtBusca"
        Me.TxtBusca.Size = New System.Drawing.Size(340, 20)
        Me.TxtBusca.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TxtBusca, "Digite o argumento para pesquisa. A partir de 3 caracteres o sistema irá iniciar " &
        "a busca.")
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Dgv1C)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(809, 260)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Resultado da consulta"
        '
        'Dgv1C
        '
        Me.Dgv1C.AllowUserToAddRows = False
        Me.Dgv1C.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.Dgv1C.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Dgv1C.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgv1C.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Dgv1C.ColumnHeadersHeight = 20
        Me.Dgv1C.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Dgv1C.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dgv1C.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Dgv1C.Location = New System.Drawing.Point(3, 16)
        Me.Dgv1C.Name = "Dgv1C"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgv1C.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Dgv1C.RowHeadersWidth = 20
        Me.Dgv1C.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Dgv1C.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dgv1C.Size = New System.Drawing.Size(803, 241)
        Me.Dgv1C.TabIndex = 0
        '
        'lblCodigo
        '
        Me.lblCodigo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCodigo.BackColor = System.Drawing.Color.Transparent
        Me.lblCodigo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodigo.Location = New System.Drawing.Point(370, 340)
        Me.lblCodigo.Name = "lblCodigo"
        Me.lblCodigo.Size = New System.Drawing.Size(56, 17)
        Me.lblCodigo.TabIndex = 3
        Me.lblCodigo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCodigo.Visible = False
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.ImageKey = "check_24x24.png"
        Me.cmdOk.ImageList = Me.ImageList1
        Me.cmdOk.Location = New System.Drawing.Point(632, 330)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(71, 36)
        Me.cmdOk.TabIndex = 4
        Me.cmdOk.TabStop = False
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSair.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.ImageKey = "Shutdown_24x24.png"
        Me.btnSair.ImageList = Me.ImageList1
        Me.btnSair.Location = New System.Drawing.Point(727, 330)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(89, 36)
        Me.btnSair.TabIndex = 5
        Me.btnSair.TabStop = False
        Me.btnSair.Text = "&Cancelar"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'lblTotRegistros
        '
        Me.lblTotRegistros.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotRegistros.BackColor = System.Drawing.Color.Transparent
        Me.lblTotRegistros.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTotRegistros.Location = New System.Drawing.Point(18, 340)
        Me.lblTotRegistros.Name = "lblTotRegistros"
        Me.lblTotRegistros.Size = New System.Drawing.Size(337, 17)
        Me.lblTotRegistros.TabIndex = 2
        Me.lblTotRegistros.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'lblcodigo2
        '
        Me.lblcodigo2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblcodigo2.BackColor = System.Drawing.Color.Transparent
        Me.lblcodigo2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcodigo2.Location = New System.Drawing.Point(451, 340)
        Me.lblcodigo2.Name = "lblcodigo2"
        Me.lblcodigo2.Size = New System.Drawing.Size(56, 17)
        Me.lblcodigo2.TabIndex = 6
        Me.lblcodigo2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblcodigo2.Visible = False
        '
        'FrmConsulta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(828, 369)
        Me.Controls.Add(Me.lblcodigo2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblTotRegistros)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.lblCodigo)
        Me.Controls.Add(Me.cmdFiltrar)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.TxtBusca)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmConsulta"
        Me.Opacity = 0.95R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pesquisa"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.Dgv1C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields by name; renaming one breaks its
    ''' handlers.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Anchored on all four sides with Dgv1C docked Fill inside, so the grid grows with the form
    ''' while the bottom-left anchored controls keep their place.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The image is found by the key "procurar_24x24.png", so that key must match a name set on
    ''' ImageList1.
    ''' </summary>
    Friend WithEvents cmdFiltrar As System.Windows.Forms.Button
    ''' <summary>
    ''' CharacterCasing is Upper, so search terms arrive upper-case.
    ''' </summary>
    Friend WithEvents TxtBusca As System.Windows.Forms.TextBox
    ''' <summary>
    ''' DropDownList allows only items from its list, and InitializeComponent adds none.
    ''' </summary>
    Friend WithEvents cmbParam As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' This uses the default DropDown style, so unlike cmbParam it accepts typed text.
    ''' </summary>
    Friend WithEvents cmbCampo As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' EditProgrammatically plus disabled row add and delete keep users from changing the grid's
    ''' data.
    ''' </summary>
    Friend WithEvents Dgv1C As System.Windows.Forms.DataGridView
    Friend WithEvents lblCodigo As System.Windows.Forms.Label
    ''' <summary>
    ''' TabStop is False, so Tab skips this button, but "&amp;Ok" still gives Alt+O.
    ''' </summary>
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents lblTotRegistros As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblcodigo2 As System.Windows.Forms.Label
End Class
