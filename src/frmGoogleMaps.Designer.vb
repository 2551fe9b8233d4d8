<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGoogleMaps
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGoogleMaps))
        Me.txtLongitude = New System.Windows.Forms.TextBox()
        Me.txtLatitude = New System.Windows.Forms.TextBox()
        Me.txtRua = New System.Windows.Forms.TextBox()
        Me.lblZip = New System.Windows.Forms.Label()
        Me.lblState = New System.Windows.Forms.Label()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.lblStreet = New System.Windows.Forms.Label()
        Me.webb1 = New System.Windows.Forms.WebBrowser()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.splitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnRota = New System.Windows.Forms.Button()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.lblcodibge = New System.Windows.Forms.Label()
        Me.txtCidade = New System.Windows.Forms.ComboBox()
        Me.lblEstadoC = New System.Windows.Forms.Label()
        Me.txtEstado = New System.Windows.Forms.ComboBox()
        Me.txtCep = New System.Windows.Forms.MaskedTextBox()
        Me.btnMapaCoordenadas = New System.Windows.Forms.Button()
        Me.btnMapaEndereco = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.splitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitContainer1.Panel1.SuspendLayout()
        Me.splitContainer1.Panel2.SuspendLayout()
        Me.splitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtLongitude
        '
        Me.txtLongitude.Location = New System.Drawing.Point(734, 39)
        Me.txtLongitude.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtLongitude.MaxLength = 50
        Me.txtLongitude.Name = "txtLongitude"
        Me.txtLongitude.Size = New System.Drawing.Size(71, 20)
        Me.txtLongitude.TabIndex = 16
        Me.txtLongitude.Text = "-47.883167"
        '
        'txtLatitude
        '
        Me.txtLatitude.Location = New System.Drawing.Point(734, 9)
        Me.txtLatitude.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtLatitude.MaxLength = 100
        Me.txtLatitude.Name = "txtLatitude"
        Me.txtLatitude.Size = New System.Drawing.Size(71, 20)
        Me.txtLatitude.TabIndex = 14
        Me.txtLatitude.Text = "-15.793025"
        '
        'txtRua
        '
        Me.txtRua.Location = New System.Drawing.Point(120, 39)
        Me.txtRua.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtRua.MaxLength = 100
        Me.txtRua.Name = "txtRua"
        Me.txtRua.Size = New System.Drawing.Size(350, 20)
        Me.txtRua.TabIndex = 5
        '
        'lblZip
        '
        Me.lblZip.AutoSize = True
        Me.lblZip.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZip.ForeColor = System.Drawing.Color.White
        Me.lblZip.Location = New System.Drawing.Point(18, 9)
        Me.lblZip.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(33, 20)
        Me.lblZip.TabIndex = 0
        Me.lblZip.Text = "Cep"
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState.ForeColor = System.Drawing.Color.White
        Me.lblState.Location = New System.Drawing.Point(18, 65)
        Me.lblState.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(26, 20)
        Me.lblState.TabIndex = 7
        Me.lblState.Text = "UF"
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.ForeColor = System.Drawing.Color.White
        Me.lblCity.Location = New System.Drawing.Point(18, 95)
        Me.lblCity.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(52, 20)
        Me.lblCity.TabIndex = 11
        Me.lblCity.Text = "Cidade"
        '
        'lblStreet
        '
        Me.lblStreet.AutoSize = True
        Me.lblStreet.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStreet.ForeColor = System.Drawing.Color.White
        Me.lblStreet.Location = New System.Drawing.Point(18, 39)
        Me.lblStreet.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStreet.Name = "lblStreet"
        Me.lblStreet.Size = New System.Drawing.Size(82, 20)
        Me.lblStreet.TabIndex = 4
        Me.lblStreet.Text = "Logradouro"
        '
        'webb1
        '
        Me.webb1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webb1.Location = New System.Drawing.Point(0, 0)
        Me.webb1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.webb1.MinimumSize = New System.Drawing.Size(30, 32)
        Me.webb1.Name = "webb1"
        Me.webb1.Size = New System.Drawing.Size(1012, 347)
        Me.webb1.TabIndex = 0
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.ForeColor = System.Drawing.Color.White
        Me.label1.Location = New System.Drawing.Point(631, 39)
        Me.label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(72, 20)
        Me.label1.TabIndex = 15
        Me.label1.Text = "Longitude"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.White
        Me.label2.Location = New System.Drawing.Point(633, 9)
        Me.label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(59, 20)
        Me.label2.TabIndex = 13
        Me.label2.Text = "Latitude"
        '
        'splitContainer1
        '
        Me.splitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.splitContainer1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.splitContainer1.Name = "splitContainer1"
        Me.splitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitContainer1.Panel1
        '
        Me.splitContainer1.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.splitContainer1.Panel1.Controls.Add(Me.Button1)
        Me.splitContainer1.Panel1.Controls.Add(Me.btnRota)
        Me.splitContainer1.Panel1.Controls.Add(Me.lblCliente)
        Me.splitContainer1.Panel1.Controls.Add(Me.btnImprimir)
        Me.splitContainer1.Panel1.Controls.Add(Me.lblcodibge)
        Me.splitContainer1.Panel1.Controls.Add(Me.txtCidade)
        Me.splitContainer1.Panel1.Controls.Add(Me.lblEstadoC)
        Me.splitContainer1.Panel1.Controls.Add(Me.txtEstado)
        Me.splitContainer1.Panel1.Controls.Add(Me.txtCep)
        Me.splitContainer1.Panel1.Controls.Add(Me.btnMapaCoordenadas)
        Me.splitContainer1.Panel1.Controls.Add(Me.txtLongitude)
        Me.splitContainer1.Panel1.Controls.Add(Me.txtLatitude)
        Me.splitContainer1.Panel1.Controls.Add(Me.label1)
        Me.splitContainer1.Panel1.Controls.Add(Me.label2)
        Me.splitContainer1.Panel1.Controls.Add(Me.btnMapaEndereco)
        Me.splitContainer1.Panel1.Controls.Add(Me.txtRua)
        Me.splitContainer1.Panel1.Controls.Add(Me.lblZip)
        Me.splitContainer1.Panel1.Controls.Add(Me.lblState)
        Me.splitContainer1.Panel1.Controls.Add(Me.lblCity)
        Me.splitContainer1.Panel1.Controls.Add(Me.lblStreet)
        '
        'splitContainer1.Panel2
        '
        Me.splitContainer1.Panel2.AutoScroll = True
        Me.splitContainer1.Panel2.Controls.Add(Me.webb1)
        Me.splitContainer1.Size = New System.Drawing.Size(1012, 486)
        Me.splitContainer1.SplitterDistance = 133
        Me.splitContainer1.SplitterWidth = 6
        Me.splitContainer1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button1.Image = My.Resources.Resources.Cancel_Filled_50
        Me.Button1.Location = New System.Drawing.Point(934, 58)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(66, 61)
        Me.Button1.TabIndex = 97
        Me.ToolTip1.SetToolTip(Me.Button1, "Fecha a tela")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnRota
        '
        Me.btnRota.Enabled = False
        Me.btnRota.Image = My.Resources.Resources.Route_26
        Me.btnRota.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRota.Location = New System.Drawing.Point(486, 39)
        Me.btnRota.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnRota.Name = "btnRota"
        Me.btnRota.Size = New System.Drawing.Size(75, 37)
        Me.btnRota.TabIndex = 6
        Me.btnRota.TabStop = False
        Me.btnRota.Text = "Rota"
        Me.btnRota.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnRota, "Mostra rota da empresa até o endereço")
        Me.btnRota.UseVisualStyleBackColor = True
        '
        'lblCliente
        '
        Me.lblCliente.BackColor = System.Drawing.Color.Transparent
        Me.lblCliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCliente.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCliente.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCliente.ImageKey = "(none)"
        Me.lblCliente.Location = New System.Drawing.Point(348, 13)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(59, 13)
        Me.lblCliente.TabIndex = 2
        Me.lblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCliente.Visible = False
        '
        'btnImprimir
        '
        Me.btnImprimir.Enabled = False
        Me.btnImprimir.Image = My.Resources.Resources.Print_26
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImprimir.Location = New System.Drawing.Point(635, 82)
        Me.btnImprimir.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(75, 37)
        Me.btnImprimir.TabIndex = 11
        Me.btnImprimir.Text = "Imprimir"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnImprimir, "Imprime o map")
        Me.btnImprimir.UseVisualStyleBackColor = True
        '
        'lblcodibge
        '
        Me.lblcodibge.BackColor = System.Drawing.Color.Transparent
        Me.lblcodibge.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcodibge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodibge.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblcodibge.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblcodibge.ImageKey = "(none)"
        Me.lblcodibge.Location = New System.Drawing.Point(413, 13)
        Me.lblcodibge.Name = "lblcodibge"
        Me.lblcodibge.Size = New System.Drawing.Size(59, 13)
        Me.lblcodibge.TabIndex = 3
        Me.lblcodibge.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblcodibge.Visible = False
        '
        'txtCidade
        '
        Me.txtCidade.FormattingEnabled = True
        Me.txtCidade.Location = New System.Drawing.Point(120, 98)
        Me.txtCidade.Name = "txtCidade"
        Me.txtCidade.Size = New System.Drawing.Size(350, 21)
        Me.txtCidade.Sorted = True
        Me.txtCidade.TabIndex = 12
        '
        'lblEstadoC
        '
        Me.lblEstadoC.BackColor = System.Drawing.Color.Transparent
        Me.lblEstadoC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEstadoC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstadoC.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblEstadoC.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblEstadoC.ImageKey = "(none)"
        Me.lblEstadoC.Location = New System.Drawing.Point(183, 68)
        Me.lblEstadoC.Name = "lblEstadoC"
        Me.lblEstadoC.Size = New System.Drawing.Size(287, 20)
        Me.lblEstadoC.TabIndex = 9
        Me.lblEstadoC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEstado
        '
        Me.txtEstado.FormattingEnabled = True
        Me.txtEstado.Location = New System.Drawing.Point(120, 68)
        Me.txtEstado.MaxLength = 2
        Me.txtEstado.Name = "txtEstado"
        Me.txtEstado.Size = New System.Drawing.Size(55, 21)
        Me.txtEstado.Sorted = True
        Me.txtEstado.TabIndex = 8
        '
        'txtCep
        '
        Me.txtCep.Location = New System.Drawing.Point(120, 9)
        Me.txtCep.Mask = "99,999-999"
        Me.txtCep.Name = "txtCep"
        Me.txtCep.Size = New System.Drawing.Size(68, 20)
        Me.txtCep.TabIndex = 1
        Me.txtCep.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'btnMapaCoordenadas
        '
        Me.btnMapaCoordenadas.Image = My.Resources.Resources.Map_Marker_26
        Me.btnMapaCoordenadas.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMapaCoordenadas.Location = New System.Drawing.Point(820, 22)
        Me.btnMapaCoordenadas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnMapaCoordenadas.Name = "btnMapaCoordenadas"
        Me.btnMapaCoordenadas.Size = New System.Drawing.Size(75, 37)
        Me.btnMapaCoordenadas.TabIndex = 16
        Me.btnMapaCoordenadas.Text = "Mapa"
        Me.btnMapaCoordenadas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnMapaCoordenadas, "Busca as coordenadas informadas no mapa")
        Me.btnMapaCoordenadas.UseVisualStyleBackColor = True
        '
        'btnMapaEndereco
        '
        Me.btnMapaEndereco.Image = My.Resources.Resources.Map_Marker_26
        Me.btnMapaEndereco.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMapaEndereco.Location = New System.Drawing.Point(486, 82)
        Me.btnMapaEndereco.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnMapaEndereco.Name = "btnMapaEndereco"
        Me.btnMapaEndereco.Size = New System.Drawing.Size(75, 37)
        Me.btnMapaEndereco.TabIndex = 10
        Me.btnMapaEndereco.Text = "Mapa"
        Me.btnMapaEndereco.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnMapaEndereco, "Busca o endereço no mapa")
        Me.btnMapaEndereco.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'frmGoogleMaps
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 486)
        Me.Controls.Add(Me.splitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmGoogleMaps"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CAT - Localização Geográfica de Endereço"
        Me.splitContainer1.Panel1.ResumeLayout(False)
        Me.splitContainer1.Panel1.PerformLayout()
        Me.splitContainer1.Panel2.ResumeLayout(False)
        CType(Me.splitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents btnMapaCoordenadas As System.Windows.Forms.Button
    Private WithEvents txtLongitude As System.Windows.Forms.TextBox
    Private WithEvents txtLatitude As System.Windows.Forms.TextBox
    Private WithEvents txtRua As System.Windows.Forms.TextBox
    Private WithEvents lblZip As System.Windows.Forms.Label
    Private WithEvents lblState As System.Windows.Forms.Label
    Private WithEvents lblCity As System.Windows.Forms.Label
    Private WithEvents lblStreet As System.Windows.Forms.Label
    Private WithEvents webb1 As System.Windows.Forms.WebBrowser
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents splitContainer1 As System.Windows.Forms.SplitContainer
    Private WithEvents btnMapaEndereco As System.Windows.Forms.Button
    Friend WithEvents txtCep As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblEstadoC As System.Windows.Forms.Label
    Friend WithEvents txtEstado As System.Windows.Forms.ComboBox
    Friend WithEvents lblcodibge As System.Windows.Forms.Label
    Friend WithEvents txtCidade As System.Windows.Forms.ComboBox
    Private WithEvents btnImprimir As System.Windows.Forms.Button
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Private WithEvents btnRota As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
