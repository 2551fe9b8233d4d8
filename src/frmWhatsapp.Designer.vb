<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWhatsapp
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWhatsapp))
        Me.btnIniciar = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtcodcliente = New System.Windows.Forms.TextBox()
        Me.lblNomeRazao = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnConfig = New System.Windows.Forms.Button()
        Me.dgvDestinos = New System.Windows.Forms.DataGridView()
        Me.idos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.celular = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mensagem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnDica = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mskcelular = New System.Windows.Forms.MaskedTextBox()
        Me.bltipoacao = New System.Windows.Forms.Label()
        Me.lblanexo = New System.Windows.Forms.Label()
        Me.txtMsg = New System.Windows.Forms.TextBox()
        Me.lblcodigo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnEnviar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnFinalizar = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvDestinos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnIniciar
        '
        Me.btnIniciar.BackColor = System.Drawing.Color.Green
        Me.btnIniciar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIniciar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIniciar.ForeColor = System.Drawing.Color.White
        Me.btnIniciar.Location = New System.Drawing.Point(12, 12)
        Me.btnIniciar.Name = "btnIniciar"
        Me.btnIniciar.Size = New System.Drawing.Size(421, 26)
        Me.btnIniciar.TabIndex = 0
        Me.btnIniciar.Text = "Iniciar WhatsApp"
        Me.ToolTip1.SetToolTip(Me.btnIniciar, "Clique para iniciar o WhatsApp (não feche a tela depois de aberta)")
        Me.btnIniciar.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Cliente:"
        '
        'txtcodcliente
        '
        Me.txtcodcliente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtcodcliente.Location = New System.Drawing.Point(10, 28)
        Me.txtcodcliente.MaxLength = 10
        Me.txtcodcliente.Name = "txtcodcliente"
        Me.txtcodcliente.Size = New System.Drawing.Size(64, 20)
        Me.txtcodcliente.TabIndex = 1
        '
        'lblNomeRazao
        '
        Me.lblNomeRazao.BackColor = System.Drawing.Color.Transparent
        Me.lblNomeRazao.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNomeRazao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeRazao.ForeColor = System.Drawing.Color.Black
        Me.lblNomeRazao.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblNomeRazao.ImageKey = "(none)"
        Me.lblNomeRazao.Location = New System.Drawing.Point(104, 27)
        Me.lblNomeRazao.Name = "lblNomeRazao"
        Me.lblNomeRazao.Size = New System.Drawing.Size(301, 22)
        Me.lblNomeRazao.TabIndex = 3
        Me.lblNomeRazao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnConfig)
        Me.GroupBox1.Controls.Add(Me.dgvDestinos)
        Me.GroupBox1.Controls.Add(Me.btnDica)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.mskcelular)
        Me.GroupBox1.Controls.Add(Me.bltipoacao)
        Me.GroupBox1.Controls.Add(Me.lblanexo)
        Me.GroupBox1.Controls.Add(Me.txtMsg)
        Me.GroupBox1.Controls.Add(Me.lblcodigo)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btnEnviar)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblNomeRazao)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.txtcodcliente)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 41)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(421, 311)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'btnConfig
        '
        Me.btnConfig.Image = Global.MileRo.My.Resources.Resources.config_24x24
        Me.btnConfig.Location = New System.Drawing.Point(10, 265)
        Me.btnConfig.Name = "btnConfig"
        Me.btnConfig.Size = New System.Drawing.Size(39, 38)
        Me.btnConfig.TabIndex = 202
        Me.ToolTip1.SetToolTip(Me.btnConfig, "Configura o intervalor entre uma mensagem e outra")
        Me.btnConfig.UseVisualStyleBackColor = True
        '
        'dgvDestinos
        '
        Me.dgvDestinos.AllowUserToAddRows = False
        Me.dgvDestinos.AllowUserToDeleteRows = False
        Me.dgvDestinos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDestinos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idos, Me.celular, Me.mensagem, Me.status})
        Me.dgvDestinos.Location = New System.Drawing.Point(65, 265)
        Me.dgvDestinos.Name = "dgvDestinos"
        Me.dgvDestinos.Size = New System.Drawing.Size(231, 39)
        Me.dgvDestinos.TabIndex = 201
        Me.dgvDestinos.Visible = False
        '
        'idos
        '
        Me.idos.HeaderText = "Nº OS"
        Me.idos.Name = "idos"
        Me.idos.ReadOnly = True
        '
        'celular
        '
        Me.celular.HeaderText = "Nº Celular"
        Me.celular.Name = "celular"
        Me.celular.ReadOnly = True
        '
        'mensagem
        '
        Me.mensagem.HeaderText = "Mensagem"
        Me.mensagem.Name = "mensagem"
        Me.mensagem.ReadOnly = True
        '
        'status
        '
        Me.status.HeaderText = "Status Envio"
        Me.status.Name = "status"
        Me.status.ReadOnly = True
        '
        'btnDica
        '
        Me.btnDica.Image = Global.MileRo.My.Resources.Resources.icons8_Help_24
        Me.btnDica.Location = New System.Drawing.Point(368, 101)
        Me.btnDica.Name = "btnDica"
        Me.btnDica.Size = New System.Drawing.Size(37, 38)
        Me.btnDica.TabIndex = 200
        Me.ToolTip1.SetToolTip(Me.btnDica, "Dicas e informações sobre o envio de mensagens")
        Me.btnDica.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(104, 101)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Destino:"
        '
        'mskcelular
        '
        Me.mskcelular.BackColor = System.Drawing.SystemColors.Window
        Me.mskcelular.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskcelular.Location = New System.Drawing.Point(107, 117)
        Me.mskcelular.Mask = "(99) 00000-0000"
        Me.mskcelular.Name = "mskcelular"
        Me.mskcelular.Size = New System.Drawing.Size(142, 23)
        Me.mskcelular.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.mskcelular, "Nº do Telefone Celular do cliente que irá receber a mensagem.")
        '
        'bltipoacao
        '
        Me.bltipoacao.BackColor = System.Drawing.Color.Transparent
        Me.bltipoacao.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.bltipoacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bltipoacao.ForeColor = System.Drawing.Color.Black
        Me.bltipoacao.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.bltipoacao.ImageKey = "(none)"
        Me.bltipoacao.Location = New System.Drawing.Point(10, 67)
        Me.bltipoacao.Name = "bltipoacao"
        Me.bltipoacao.Size = New System.Drawing.Size(398, 28)
        Me.bltipoacao.TabIndex = 13
        Me.bltipoacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblanexo
        '
        Me.lblanexo.BackColor = System.Drawing.Color.Transparent
        Me.lblanexo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblanexo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblanexo.ForeColor = System.Drawing.Color.Black
        Me.lblanexo.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblanexo.ImageKey = "(none)"
        Me.lblanexo.Location = New System.Drawing.Point(354, 8)
        Me.lblanexo.Name = "lblanexo"
        Me.lblanexo.Size = New System.Drawing.Size(41, 18)
        Me.lblanexo.TabIndex = 12
        Me.lblanexo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblanexo.Visible = False
        '
        'txtMsg
        '
        Me.txtMsg.Location = New System.Drawing.Point(10, 154)
        Me.txtMsg.Multiline = True
        Me.txtMsg.Name = "txtMsg"
        Me.txtMsg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMsg.Size = New System.Drawing.Size(395, 105)
        Me.txtMsg.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtMsg, "Digite ou complemente o texto da mensagem")
        '
        'lblcodigo
        '
        Me.lblcodigo.BackColor = System.Drawing.Color.Transparent
        Me.lblcodigo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodigo.ForeColor = System.Drawing.Color.Black
        Me.lblcodigo.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblcodigo.ImageKey = "(none)"
        Me.lblcodigo.Location = New System.Drawing.Point(10, 117)
        Me.lblcodigo.Name = "lblcodigo"
        Me.lblcodigo.Size = New System.Drawing.Size(91, 22)
        Me.lblcodigo.TabIndex = 8
        Me.lblcodigo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "OS/Orçamento:"
        '
        'btnEnviar
        '
        Me.btnEnviar.BackColor = System.Drawing.Color.Green
        Me.btnEnviar.Enabled = False
        Me.btnEnviar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnviar.ForeColor = System.Drawing.Color.White
        Me.btnEnviar.Image = Global.MileRo.My.Resources.Resources.enviar_24x24
        Me.btnEnviar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEnviar.Location = New System.Drawing.Point(311, 265)
        Me.btnEnviar.Name = "btnEnviar"
        Me.btnEnviar.Size = New System.Drawing.Size(94, 40)
        Me.btnEnviar.TabIndex = 10
        Me.btnEnviar.Text = "Enviar"
        Me.btnEnviar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnEnviar, "Clique para enviar a mensagem para o WhatsApp Web")
        Me.btnEnviar.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Tipo de Mensagem:"
        '
        'Button2
        '
        Me.Button2.Image = Global.MileRo.My.Resources.Resources.procurar_16x16
        Me.Button2.Location = New System.Drawing.Point(74, 27)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(27, 22)
        Me.Button2.TabIndex = 2
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnFinalizar
        '
        Me.btnFinalizar.BackColor = System.Drawing.Color.Red
        Me.btnFinalizar.Enabled = False
        Me.btnFinalizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinalizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinalizar.ForeColor = System.Drawing.Color.White
        Me.btnFinalizar.Location = New System.Drawing.Point(12, 357)
        Me.btnFinalizar.Name = "btnFinalizar"
        Me.btnFinalizar.Size = New System.Drawing.Size(421, 26)
        Me.btnFinalizar.TabIndex = 2
        Me.btnFinalizar.Text = "Finalizar WhatsApp"
        Me.ToolTip1.SetToolTip(Me.btnFinalizar, "Clique para finalizar a sessão do WhatsApp e fechar essa tela")
        Me.btnFinalizar.UseVisualStyleBackColor = False
        '
        'frmWhatsapp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(445, 389)
        Me.Controls.Add(Me.btnFinalizar)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnIniciar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(461, 428)
        Me.Name = "frmWhatsapp"
        Me.Opacity = 0.9R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Envio de mensagens WhatsApp"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvDestinos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnIniciar As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents txtcodcliente As TextBox
    Friend WithEvents lblNomeRazao As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lblcodigo As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents btnEnviar As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents btnFinalizar As Button
    Friend WithEvents txtMsg As TextBox
    Friend WithEvents bltipoacao As Label
    Friend WithEvents lblanexo As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents mskcelular As MaskedTextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnDica As Button
    Friend WithEvents dgvDestinos As DataGridView
    Friend WithEvents idos As DataGridViewTextBoxColumn
    Friend WithEvents celular As DataGridViewTextBoxColumn
    Friend WithEvents mensagem As DataGridViewTextBoxColumn
    Friend WithEvents status As DataGridViewTextBoxColumn
    Friend WithEvents btnConfig As Button
End Class
