<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgenda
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgenda))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblidchamado = New System.Windows.Forms.Label()
        Me.lblIdos = New System.Windows.Forms.Label()
        Me.txtHorario = New System.Windows.Forms.TextBox()
        Me.cbooperadora1 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.mskcelular1 = New System.Windows.Forms.MaskedTextBox()
        Me.txtarquivoimagem = New System.Windows.Forms.TextBox()
        Me.txtFoto01 = New System.Windows.Forms.TextBox()
        Me.picFoto01 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblidcomanda = New System.Windows.Forms.Label()
        Me.lblcodcliente = New System.Windows.Forms.Label()
        Me.cbocodcliente = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboHorario = New System.Windows.Forms.ComboBox()
        Me.mskdata = New System.Windows.Forms.DateTimePicker()
        Me.lblcodtipoequipamento = New System.Windows.Forms.Label()
        Me.cbocodtipoequipamento = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.lblidtecnico = New System.Windows.Forms.Label()
        Me.cboidtecnico = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdPesquisar = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnlog = New System.Windows.Forms.Button()
        Me.btnpesqcliente = New System.Windows.Forms.Button()
        Me.btnpesqusuario = New System.Windows.Forms.Button()
        Me.btnAddCliente = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdIncluir = New System.Windows.Forms.Button()
        Me.cmdAlterar = New System.Windows.Forms.Button()
        Me.cmdExcluir = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.picFoto01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblidchamado)
        Me.GroupBox1.Controls.Add(Me.lblIdos)
        Me.GroupBox1.Controls.Add(Me.txtHorario)
        Me.GroupBox1.Controls.Add(Me.cbooperadora1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.mskcelular1)
        Me.GroupBox1.Controls.Add(Me.txtarquivoimagem)
        Me.GroupBox1.Controls.Add(Me.txtFoto01)
        Me.GroupBox1.Controls.Add(Me.picFoto01)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtObservacao)
        Me.GroupBox1.Controls.Add(Me.cboStatus)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lblidcomanda)
        Me.GroupBox1.Controls.Add(Me.lblcodcliente)
        Me.GroupBox1.Controls.Add(Me.cbocodcliente)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cboHorario)
        Me.GroupBox1.Controls.Add(Me.mskdata)
        Me.GroupBox1.Controls.Add(Me.lblcodtipoequipamento)
        Me.GroupBox1.Controls.Add(Me.cbocodtipoequipamento)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label85)
        Me.GroupBox1.Controls.Add(Me.lblidtecnico)
        Me.GroupBox1.Controls.Add(Me.cboidtecnico)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmdPesquisar)
        Me.GroupBox1.Controls.Add(Me.cmdAdd)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnlog)
        Me.GroupBox1.Controls.Add(Me.btnpesqcliente)
        Me.GroupBox1.Controls.Add(Me.btnpesqusuario)
        Me.GroupBox1.Controls.Add(Me.btnAddCliente)
        Me.GroupBox1.Location = New System.Drawing.Point(24, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(554, 307)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'lblidchamado
        '
        Me.lblidchamado.Location = New System.Drawing.Point(278, 113)
        Me.lblidchamado.Name = "lblidchamado"
        Me.lblidchamado.Size = New System.Drawing.Size(30, 12)
        Me.lblidchamado.TabIndex = 161
        Me.lblidchamado.Text = " "
        Me.lblidchamado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidchamado.Visible = False
        '
        'lblIdos
        '
        Me.lblIdos.Location = New System.Drawing.Point(231, 112)
        Me.lblIdos.Name = "lblIdos"
        Me.lblIdos.Size = New System.Drawing.Size(30, 12)
        Me.lblIdos.TabIndex = 160
        Me.lblIdos.Text = " "
        Me.lblIdos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIdos.Visible = False
        '
        'txtHorario
        '
        Me.txtHorario.Location = New System.Drawing.Point(493, 161)
        Me.txtHorario.Name = "txtHorario"
        Me.txtHorario.Size = New System.Drawing.Size(55, 20)
        Me.txtHorario.TabIndex = 157
        Me.txtHorario.Visible = False
        '
        'cbooperadora1
        '
        Me.cbooperadora1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbooperadora1.FormattingEnabled = True
        Me.cbooperadora1.Items.AddRange(New Object() {"Tim", "Claro", "Vivo", "Oi", "Nextel", "BR Telecom", "Outra"})
        Me.cbooperadora1.Location = New System.Drawing.Point(103, 112)
        Me.cbooperadora1.Name = "cbooperadora1"
        Me.cbooperadora1.Size = New System.Drawing.Size(78, 21)
        Me.cbooperadora1.TabIndex = 11
        Me.cbooperadora1.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Telefone Celular:"
        '
        'mskcelular1
        '
        Me.mskcelular1.Location = New System.Drawing.Point(9, 113)
        Me.mskcelular1.Mask = "(99) 00000-0000"
        Me.mskcelular1.Name = "mskcelular1"
        Me.mskcelular1.Size = New System.Drawing.Size(86, 20)
        Me.mskcelular1.TabIndex = 10
        '
        'txtarquivoimagem
        '
        Me.txtarquivoimagem.Location = New System.Drawing.Point(493, 140)
        Me.txtarquivoimagem.Name = "txtarquivoimagem"
        Me.txtarquivoimagem.Size = New System.Drawing.Size(55, 20)
        Me.txtarquivoimagem.TabIndex = 16
        Me.txtarquivoimagem.Visible = False
        '
        'txtFoto01
        '
        Me.txtFoto01.Location = New System.Drawing.Point(418, 140)
        Me.txtFoto01.Name = "txtFoto01"
        Me.txtFoto01.Size = New System.Drawing.Size(55, 20)
        Me.txtFoto01.TabIndex = 15
        Me.txtFoto01.Visible = False
        '
        'picFoto01
        '
        Me.picFoto01.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFoto01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFoto01.Image = CType(resources.GetObject("picFoto01.Image"), System.Drawing.Image)
        Me.picFoto01.Location = New System.Drawing.Point(418, 16)
        Me.picFoto01.Name = "picFoto01"
        Me.picFoto01.Size = New System.Drawing.Size(130, 118)
        Me.picFoto01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFoto01.TabIndex = 156
        Me.picFoto01.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 215)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Observações:"
        '
        'txtObservacao
        '
        Me.txtObservacao.Location = New System.Drawing.Point(9, 231)
        Me.txtObservacao.MaxLength = 1024
        Me.txtObservacao.Multiline = True
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtObservacao.Size = New System.Drawing.Size(539, 70)
        Me.txtObservacao.TabIndex = 27
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"0 - A confirmar", "1 - Confirmado", "2 - OS/Chamado", "3 - Remarcado", "4 - Concluído", "5 - Cancelado "})
        Me.cboStatus.Location = New System.Drawing.Point(197, 192)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(132, 21)
        Me.cboStatus.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(194, 177)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Status:"
        '
        'lblidcomanda
        '
        Me.lblidcomanda.Location = New System.Drawing.Point(518, 184)
        Me.lblidcomanda.Name = "lblidcomanda"
        Me.lblidcomanda.Size = New System.Drawing.Size(30, 12)
        Me.lblidcomanda.TabIndex = 25
        Me.lblidcomanda.Text = " "
        Me.lblidcomanda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblcodcliente
        '
        Me.lblcodcliente.Location = New System.Drawing.Point(382, 58)
        Me.lblcodcliente.Name = "lblcodcliente"
        Me.lblcodcliente.Size = New System.Drawing.Size(30, 12)
        Me.lblcodcliente.TabIndex = 9
        Me.lblcodcliente.Text = " "
        Me.lblcodcliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblcodcliente.Visible = False
        '
        'cbocodcliente
        '
        Me.cbocodcliente.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbocodcliente.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbocodcliente.FormattingEnabled = True
        Me.cbocodcliente.Location = New System.Drawing.Point(9, 73)
        Me.cbocodcliente.Name = "cbocodcliente"
        Me.cbocodcliente.Size = New System.Drawing.Size(403, 21)
        Me.cbocodcliente.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Cliente:"
        '
        'cboHorario
        '
        Me.cboHorario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHorario.FormattingEnabled = True
        Me.cboHorario.Location = New System.Drawing.Point(117, 192)
        Me.cboHorario.Name = "cboHorario"
        Me.cboHorario.Size = New System.Drawing.Size(74, 21)
        Me.cboHorario.TabIndex = 20
        '
        'mskdata
        '
        Me.mskdata.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mskdata.Location = New System.Drawing.Point(8, 192)
        Me.mskdata.Name = "mskdata"
        Me.mskdata.Size = New System.Drawing.Size(103, 20)
        Me.mskdata.TabIndex = 18
        '
        'lblcodtipoequipamento
        '
        Me.lblcodtipoequipamento.Location = New System.Drawing.Point(370, 142)
        Me.lblcodtipoequipamento.Name = "lblcodtipoequipamento"
        Me.lblcodtipoequipamento.Size = New System.Drawing.Size(30, 12)
        Me.lblcodtipoequipamento.TabIndex = 14
        Me.lblcodtipoequipamento.Text = " "
        Me.lblcodtipoequipamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblcodtipoequipamento.Visible = False
        '
        'cbocodtipoequipamento
        '
        Me.cbocodtipoequipamento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbocodtipoequipamento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbocodtipoequipamento.FormattingEnabled = True
        Me.cbocodtipoequipamento.Location = New System.Drawing.Point(9, 154)
        Me.cbocodtipoequipamento.Name = "cbocodtipoequipamento"
        Me.cbocodtipoequipamento.Size = New System.Drawing.Size(403, 21)
        Me.cbocodtipoequipamento.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 137)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Equipamento:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(114, 177)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Horário:"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(5, 177)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(33, 13)
        Me.Label85.TabIndex = 17
        Me.Label85.Text = "Data:"
        '
        'lblidtecnico
        '
        Me.lblidtecnico.Location = New System.Drawing.Point(356, 18)
        Me.lblidtecnico.Name = "lblidtecnico"
        Me.lblidtecnico.Size = New System.Drawing.Size(30, 12)
        Me.lblidtecnico.TabIndex = 2
        Me.lblidtecnico.Text = " "
        Me.lblidtecnico.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidtecnico.Visible = False
        '
        'cboidtecnico
        '
        Me.cboidtecnico.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboidtecnico.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboidtecnico.FormattingEnabled = True
        Me.cboidtecnico.Location = New System.Drawing.Point(9, 33)
        Me.cboidtecnico.Name = "cboidtecnico"
        Me.cboidtecnico.Size = New System.Drawing.Size(403, 21)
        Me.cboidtecnico.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Profissional:"
        '
        'cmdPesquisar
        '
        Me.cmdPesquisar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdPesquisar.FlatAppearance.BorderSize = 0
        Me.cmdPesquisar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPesquisar.Image = My.Resources.Resources.pesquisar_24x24
        Me.cmdPesquisar.Location = New System.Drawing.Point(526, 199)
        Me.cmdPesquisar.Name = "cmdPesquisar"
        Me.cmdPesquisar.Size = New System.Drawing.Size(22, 26)
        Me.cmdPesquisar.TabIndex = 1
        Me.cmdPesquisar.TabStop = False
        Me.cmdPesquisar.UseVisualStyleBackColor = True
        Me.cmdPesquisar.Visible = False
        '
        'cmdAdd
        '
        Me.cmdAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdAdd.FlatAppearance.BorderSize = 0
        Me.cmdAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAdd.Image = My.Resources.Resources.novo_24x24
        Me.cmdAdd.Location = New System.Drawing.Point(500, 199)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(22, 26)
        Me.cmdAdd.TabIndex = 2
        Me.cmdAdd.TabStop = False
        Me.cmdAdd.UseVisualStyleBackColor = True
        Me.cmdAdd.Visible = False
        '
        'txtCodigo
        '
        Me.txtCodigo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigo.Location = New System.Drawing.Point(335, 192)
        Me.txtCodigo.MaxLength = 8
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(55, 20)
        Me.txtCodigo.TabIndex = 24
        Me.txtCodigo.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(332, 176)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Código:"
        Me.Label1.Visible = False
        '
        'btnlog
        '
        Me.btnlog.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnlog.FlatAppearance.BorderSize = 0
        Me.btnlog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnlog.Image = My.Resources.Resources.log_24x24
        Me.btnlog.Location = New System.Drawing.Point(390, 9)
        Me.btnlog.Name = "btnlog"
        Me.btnlog.Size = New System.Drawing.Size(22, 22)
        Me.btnlog.TabIndex = 3
        Me.btnlog.TabStop = False
        Me.btnlog.UseVisualStyleBackColor = True
        '
        'btnpesqcliente
        '
        Me.btnpesqcliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnpesqcliente.FlatAppearance.BorderSize = 0
        Me.btnpesqcliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnpesqcliente.Image = My.Resources.Resources.pesquisar_24x24
        Me.btnpesqcliente.Location = New System.Drawing.Point(68, 49)
        Me.btnpesqcliente.Name = "btnpesqcliente"
        Me.btnpesqcliente.Size = New System.Drawing.Size(22, 26)
        Me.btnpesqcliente.TabIndex = 6
        Me.btnpesqcliente.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnpesqcliente, "Pesquisar cliente")
        Me.btnpesqcliente.UseVisualStyleBackColor = True
        '
        'btnpesqusuario
        '
        Me.btnpesqusuario.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnpesqusuario.FlatAppearance.BorderSize = 0
        Me.btnpesqusuario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnpesqusuario.Image = My.Resources.Resources.pesquisar_24x24
        Me.btnpesqusuario.Location = New System.Drawing.Point(69, 9)
        Me.btnpesqusuario.Name = "btnpesqusuario"
        Me.btnpesqusuario.Size = New System.Drawing.Size(22, 26)
        Me.btnpesqusuario.TabIndex = 1
        Me.btnpesqusuario.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnpesqusuario, "Pesquisar profissional")
        Me.btnpesqusuario.UseVisualStyleBackColor = True
        '
        'btnAddCliente
        '
        Me.btnAddCliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAddCliente.FlatAppearance.BorderSize = 0
        Me.btnAddCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddCliente.Image = My.Resources.Resources.novo_24x24
        Me.btnAddCliente.Location = New System.Drawing.Point(96, 49)
        Me.btnAddCliente.Name = "btnAddCliente"
        Me.btnAddCliente.Size = New System.Drawing.Size(22, 26)
        Me.btnAddCliente.TabIndex = 7
        Me.btnAddCliente.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnAddCliente, "Adcionar cliente (cadastro resumido)")
        Me.btnAddCliente.UseVisualStyleBackColor = True
        Me.btnAddCliente.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.cmdIncluir)
        Me.GroupBox2.Controls.Add(Me.cmdAlterar)
        Me.GroupBox2.Controls.Add(Me.cmdExcluir)
        Me.GroupBox2.Controls.Add(Me.cmdCancelar)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(24, 307)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(349, 57)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        '
        'cmdIncluir
        '
        Me.cmdIncluir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdIncluir.FlatAppearance.BorderSize = 0
        Me.cmdIncluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdIncluir.Image = My.Resources.Resources.incluir_48x48
        Me.cmdIncluir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdIncluir.Location = New System.Drawing.Point(3, 10)
        Me.cmdIncluir.Name = "cmdIncluir"
        Me.cmdIncluir.Size = New System.Drawing.Size(86, 40)
        Me.cmdIncluir.TabIndex = 0
        Me.cmdIncluir.Text = "&Incluir"
        Me.cmdIncluir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.cmdIncluir, "Inclui os dados digitados no agendamento")
        Me.cmdIncluir.UseVisualStyleBackColor = True
        '
        'cmdAlterar
        '
        Me.cmdAlterar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdAlterar.FlatAppearance.BorderSize = 0
        Me.cmdAlterar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAlterar.Image = My.Resources.Resources.alterar_48x48
        Me.cmdAlterar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAlterar.Location = New System.Drawing.Point(89, 10)
        Me.cmdAlterar.Name = "cmdAlterar"
        Me.cmdAlterar.Size = New System.Drawing.Size(86, 40)
        Me.cmdAlterar.TabIndex = 1
        Me.cmdAlterar.Text = "&Alterar"
        Me.cmdAlterar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.cmdAlterar, "Grava os dados alterados")
        Me.cmdAlterar.UseVisualStyleBackColor = True
        '
        'cmdExcluir
        '
        Me.cmdExcluir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdExcluir.FlatAppearance.BorderSize = 0
        Me.cmdExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExcluir.Image = My.Resources.Resources.Excluir_48x48
        Me.cmdExcluir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExcluir.Location = New System.Drawing.Point(175, 10)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.Size = New System.Drawing.Size(86, 40)
        Me.cmdExcluir.TabIndex = 2
        Me.cmdExcluir.TabStop = False
        Me.cmdExcluir.Text = "&Excluir"
        Me.cmdExcluir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.cmdExcluir, "Exclui o agendamento")
        Me.cmdExcluir.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdCancelar.FlatAppearance.BorderSize = 0
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Image = My.Resources.Resources.Voltar_48x48
        Me.cmdCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.Location = New System.Drawing.Point(261, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(86, 40)
        Me.cmdCancelar.TabIndex = 3
        Me.cmdCancelar.TabStop = False
        Me.cmdCancelar.Text = "&Voltar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSair.FlatAppearance.BorderSize = 0
        Me.btnSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSair.Image = My.Resources.Resources.sair_48x48
        Me.btnSair.Location = New System.Drawing.Point(529, 317)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(43, 40)
        Me.btnSair.TabIndex = 6
        Me.btnSair.TabStop = False
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSair, "Fecha a tela")
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'frmAgenda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(585, 368)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAgenda"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agendamento de Serviços"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picFoto01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtHorario As System.Windows.Forms.TextBox
    Friend WithEvents cbooperadora1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents mskcelular1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtarquivoimagem As System.Windows.Forms.TextBox
    Friend WithEvents txtFoto01 As System.Windows.Forms.TextBox
    Friend WithEvents picFoto01 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtObservacao As System.Windows.Forms.TextBox
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblidcomanda As System.Windows.Forms.Label
    Friend WithEvents lblcodcliente As System.Windows.Forms.Label
    Friend WithEvents cbocodcliente As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboHorario As System.Windows.Forms.ComboBox
    Friend WithEvents mskdata As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblcodtipoequipamento As System.Windows.Forms.Label
    Friend WithEvents cbocodtipoequipamento As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents lblidtecnico As System.Windows.Forms.Label
    Friend WithEvents cboidtecnico As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdPesquisar As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnlog As System.Windows.Forms.Button
    Friend WithEvents btnpesqcliente As System.Windows.Forms.Button
    Friend WithEvents btnpesqusuario As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdIncluir As System.Windows.Forms.Button
    Friend WithEvents cmdAlterar As System.Windows.Forms.Button
    Friend WithEvents cmdExcluir As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents lblidchamado As System.Windows.Forms.Label
    Friend WithEvents lblIdos As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnAddCliente As System.Windows.Forms.Button
End Class
