<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSMS
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSMS))
        Me.txtRetorno = New System.Windows.Forms.TextBox()
        Me.LabelRESTO = New System.Windows.Forms.Label()
        Me.txtMensagem = New System.Windows.Forms.TextBox()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtPorta = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnFechar = New System.Windows.Forms.Button()
        Me.chkNaoReenviar = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCodCliente = New System.Windows.Forms.Label()
        Me.chkFechar = New System.Windows.Forms.CheckBox()
        Me.PortaSerial = New Global.PortaSerial(Me.components)
        Me.btnEditFone = New System.Windows.Forms.Button()
        Me.btnConectar = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtRetorno
        '
        Me.txtRetorno.BackColor = System.Drawing.Color.Black
        Me.txtRetorno.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRetorno.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetorno.ForeColor = System.Drawing.Color.LawnGreen
        Me.txtRetorno.Location = New System.Drawing.Point(52, 297)
        Me.txtRetorno.Multiline = True
        Me.txtRetorno.Name = "txtRetorno"
        Me.txtRetorno.Size = New System.Drawing.Size(208, 80)
        Me.txtRetorno.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.txtRetorno, "Mensagem de retorno do modem/celular. Não escreva nada aqui")
        '
        'LabelRESTO
        '
        Me.LabelRESTO.AutoSize = True
        Me.LabelRESTO.BackColor = System.Drawing.Color.White
        Me.LabelRESTO.ForeColor = System.Drawing.Color.DimGray
        Me.LabelRESTO.Location = New System.Drawing.Point(213, 282)
        Me.LabelRESTO.Name = "LabelRESTO"
        Me.LabelRESTO.Size = New System.Drawing.Size(25, 13)
        Me.LabelRESTO.TabIndex = 13
        Me.LabelRESTO.Text = "140"
        '
        'txtMensagem
        '
        Me.txtMensagem.BackColor = System.Drawing.Color.Black
        Me.txtMensagem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMensagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMensagem.ForeColor = System.Drawing.Color.Gold
        Me.txtMensagem.Location = New System.Drawing.Point(52, 137)
        Me.txtMensagem.Multiline = True
        Me.txtMensagem.Name = "txtMensagem"
        Me.txtMensagem.Size = New System.Drawing.Size(208, 140)
        Me.txtMensagem.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtMensagem, "Mensagem a ser enviada. Máximo 140 caracteres")
        '
        'txtNumero
        '
        Me.txtNumero.BackColor = System.Drawing.SystemColors.Control
        Me.txtNumero.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNumero.Enabled = False
        Me.txtNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumero.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtNumero.Location = New System.Drawing.Point(81, 384)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(116, 14)
        Me.txtNumero.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtNumero, "Celular destino. Caso seja para envio em massa, outros números poderão ser utiliz" & _
        "ados automaticamente")
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(299, 4)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(254, 14)
        Me.Label31.TabIndex = 91
        Me.Label31.Text = "Porta onde o celular/modem GPRS está conectado:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPorta
        '
        Me.txtPorta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtPorta.FormattingEnabled = True
        Me.txtPorta.Items.AddRange(New Object() {"COM6", "COM5", "COM4", "COM3", "COM2", "COM1"})
        Me.txtPorta.Location = New System.Drawing.Point(303, 21)
        Me.txtPorta.Name = "txtPorta"
        Me.txtPorta.Size = New System.Drawing.Size(250, 21)
        Me.txtPorta.TabIndex = 94
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.Color.White
        Me.btnOk.FlatAppearance.BorderSize = 0
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Location = New System.Drawing.Point(181, 378)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 102
        Me.btnOk.Text = "Enviar"
        Me.btnOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnOk, "Enviar")
        Me.btnOk.UseVisualStyleBackColor = False
        '
        'btnFechar
        '
        Me.btnFechar.BackColor = System.Drawing.Color.Black
        Me.btnFechar.FlatAppearance.BorderSize = 0
        Me.btnFechar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFechar.ForeColor = System.Drawing.Color.Black
        Me.btnFechar.Location = New System.Drawing.Point(144, 429)
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.Size = New System.Drawing.Size(22, 22)
        Me.btnFechar.TabIndex = 103
        Me.ToolTip1.SetToolTip(Me.btnFechar, "Fechar")
        Me.btnFechar.UseVisualStyleBackColor = False
        '
        'chkNaoReenviar
        '
        Me.chkNaoReenviar.AutoSize = True
        Me.chkNaoReenviar.BackColor = System.Drawing.Color.Black
        Me.chkNaoReenviar.Checked = True
        Me.chkNaoReenviar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNaoReenviar.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNaoReenviar.ForeColor = System.Drawing.Color.White
        Me.chkNaoReenviar.Location = New System.Drawing.Point(161, 407)
        Me.chkNaoReenviar.Name = "chkNaoReenviar"
        Me.chkNaoReenviar.Size = New System.Drawing.Size(103, 14)
        Me.chkNaoReenviar.TabIndex = 98
        Me.chkNaoReenviar.Text = "Não reenviar p/msm nº"
        Me.ToolTip1.SetToolTip(Me.chkNaoReenviar, "Deixe marcado para não enviar caso já tenha sido enviado hoje")
        Me.chkNaoReenviar.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(52, 280)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 16)
        Me.Label3.TabIndex = 95
        Me.Label3.Text = "Status da conexão:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCodCliente
        '
        Me.lblCodCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCodCliente.BackColor = System.Drawing.Color.Transparent
        Me.lblCodCliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodCliente.Location = New System.Drawing.Point(17, 5)
        Me.lblCodCliente.Name = "lblCodCliente"
        Me.lblCodCliente.Size = New System.Drawing.Size(34, 18)
        Me.lblCodCliente.TabIndex = 97
        Me.lblCodCliente.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCodCliente.Visible = False
        '
        'chkFechar
        '
        Me.chkFechar.AutoSize = True
        Me.chkFechar.BackColor = System.Drawing.Color.Black
        Me.chkFechar.Checked = True
        Me.chkFechar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFechar.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFechar.ForeColor = System.Drawing.Color.White
        Me.chkFechar.Location = New System.Drawing.Point(52, 406)
        Me.chkFechar.Name = "chkFechar"
        Me.chkFechar.Size = New System.Drawing.Size(87, 14)
        Me.chkFechar.TabIndex = 99
        Me.chkFechar.Text = "Fechar ao concluir"
        Me.chkFechar.UseVisualStyleBackColor = False
        '
        'PortaSerial
        '
        '
        'btnEditFone
        '
        Me.btnEditFone.BackColor = System.Drawing.Color.White
        Me.btnEditFone.FlatAppearance.BorderSize = 0
        Me.btnEditFone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditFone.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditFone.ForeColor = System.Drawing.Color.Black
        Me.btnEditFone.Image = My.Resources.Resources.User_24x24
        Me.btnEditFone.Location = New System.Drawing.Point(52, 380)
        Me.btnEditFone.Name = "btnEditFone"
        Me.btnEditFone.Size = New System.Drawing.Size(29, 23)
        Me.btnEditFone.TabIndex = 104
        Me.btnEditFone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnEditFone, "Editar telefone")
        Me.btnEditFone.UseVisualStyleBackColor = False
        '
        'btnConectar
        '
        Me.btnConectar.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnConectar.FlatAppearance.BorderSize = 0
        Me.btnConectar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConectar.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnConectar.Image = My.Resources.Resources.Outgoing_Data_48
        Me.btnConectar.Location = New System.Drawing.Point(386, 48)
        Me.btnConectar.Name = "btnConectar"
        Me.btnConectar.Size = New System.Drawing.Size(100, 55)
        Me.btnConectar.TabIndex = 8
        Me.btnConectar.Text = "Conectar "
        Me.ToolTip1.SetToolTip(Me.btnConectar, "Conectar ao Celular/Modem GPRS na porta indicada")
        Me.btnConectar.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(277, 483)
        Me.PictureBox1.TabIndex = 101
        Me.PictureBox1.TabStop = False
        '
        'frmSMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(302, 504)
        Me.Controls.Add(Me.btnEditFone)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnFechar)
        Me.Controls.Add(Me.txtNumero)
        Me.Controls.Add(Me.txtMensagem)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.chkFechar)
        Me.Controls.Add(Me.chkNaoReenviar)
        Me.Controls.Add(Me.txtPorta)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.LabelRESTO)
        Me.Controls.Add(Me.btnConectar)
        Me.Controls.Add(Me.txtRetorno)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblCodCliente)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSMS"
        Me.Opacity = 0.95R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enviar mensagem SMS"
        Me.TransparencyKey = System.Drawing.SystemColors.ActiveCaption
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtRetorno As System.Windows.Forms.TextBox
    Friend WithEvents LabelRESTO As System.Windows.Forms.Label
    Friend WithEvents txtMensagem As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero As System.Windows.Forms.TextBox
    Friend WithEvents btnConectar As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtPorta As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblCodCliente As System.Windows.Forms.Label
    Friend WithEvents chkNaoReenviar As System.Windows.Forms.CheckBox
    Friend WithEvents chkFechar As System.Windows.Forms.CheckBox
    Friend WithEvents PortaSerial As Global.PortaSerial
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnFechar As System.Windows.Forms.Button
    Friend WithEvents btnEditFone As System.Windows.Forms.Button
End Class
