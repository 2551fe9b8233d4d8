Partial Class frmParametros
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametros))
        '
        'chkmostrarimei
        '
        Me.chkmostrarimei.Name = "chkmostrarimei"
        Me.chkmostrarimei.Size = New System.Drawing.Size(48, 17)
        Me.chkmostrarimei.TabIndex = 21
        Me.chkmostrarimei.TabStop = False
        Me.chkmostrarimei.Text = "IMEI"
        Me.chkmostrarimei.UseVisualStyleBackColor = True
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(6, 143)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(197, 13)
        Me.Label85.TabIndex = 18
        Me.Label85.Text = "Campos auxiliares da Ordem de Serviço:"
        '
        'chkmostrartensao
        '
        Me.chkmostrartensao.AutoSize = True
        Me.chkmostrartensao.Location = New System.Drawing.Point(15, 166)
        Me.chkmostrartensao.Name = "chkmostrartensao"
        Me.chkmostrartensao.Size = New System.Drawing.Size(62, 17)
        Me.chkmostrartensao.TabIndex = 19
        Me.chkmostrartensao.TabStop = False
        Me.chkmostrartensao.Text = "Tensão"
        Me.chkmostrartensao.UseVisualStyleBackColor = True
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(6, 120)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(77, 13)
        Me.Label83.TabIndex = 16
        Me.Label83.Text = "Perfil Serviços:"
        '
        'cboservperf
        '
        Me.cboservperf.FormattingEnabled = True
        Me.cboservperf.Items.AddRange(New Object() {"NÃO SE APLICA", "INFORMÁTICA", "CELULARES", "INFORMÁTICA, ELETRO-ELETRÔNICOS, TELECOMUNICAÇÕES, CELULARES", "LINHA BRANCA, MOTORES ELÉTRICOS, EQUIPAMENTOS HOSPITALARES", "ELETRO-ELETRÔNICOS, EQUIPAMENTOS HOSPITALARES", "ELETRO-ELETRÔNICOS, SERVIÇOS DE INSTALAÇÃO EXTERNOS", "MECÂNICA EM GERAL", "SOM AUTOMOTIVO", "BICICLETARIAS", "REFRIGERAÇÃO", "OUTROS"})
        Me.cboservperf.Location = New System.Drawing.Point(112, 117)
        Me.cboservperf.Name = "cboservperf"
        Me.cboservperf.Size = New System.Drawing.Size(591, 21)
        Me.cboservperf.TabIndex = 17
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(6, 93)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(73, 13)
        Me.Label81.TabIndex = 14
        Me.Label81.Text = "Perfil Sistema:"
        '
        'cbosysperf
        '
        Me.cbosysperf.FormattingEnabled = True
        Me.cbosysperf.Items.AddRange(New Object() {"ASSISTÊNCIA TÉCNICA E VENDAS NO VAREJO - PRO", "VENDAS NO VAREJO - PRO", "ASSISTÊNCIA TÉCNICA - PRO", "ASSISTÊNCIA TÉCNICA E VENDAS NO VAREJO - SINGLE", "VENDAS NO VAREJO - SINGLE", "ASSISTÊNCIA TÉCNICA - SINGLE", "ASSISTÊNCIA TÉCNICA E VENDAS NO VAREJO - FREE", "VENDAS NO VAREJO - FREE", "ASSISTÊNCIA TÉCNICA - FREE"})
        Me.cbosysperf.Location = New System.Drawing.Point(112, 90)
        Me.cbosysperf.Name = "cbosysperf"
        Me.cbosysperf.Size = New System.Drawing.Size(591, 21)
        Me.cbosysperf.TabIndex = 15
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(474, 67)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(123, 13)
        Me.Label73.TabIndex = 11
        Me.Label73.Text = "Versão banco de dados:"
        '
        'txtversaobanco
        '
        Me.txtversaobanco.Enabled = False
        Me.txtversaobanco.Location = New System.Drawing.Point(603, 63)
        Me.txtversaobanco.Name = "txtversaobanco"
        Me.txtversaobanco.Size = New System.Drawing.Size(100, 20)
        Me.txtversaobanco.TabIndex = 12
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(255, 66)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(90, 13)
        Me.Label72.TabIndex = 9
        Me.Label72.Text = "Versão programa:"
        '
        'txtversaosistema
        '
        Me.txtversaosistema.Enabled = False
        Me.txtversaosistema.Location = New System.Drawing.Point(348, 62)
        Me.txtversaosistema.Name = "txtversaosistema"
        Me.txtversaosistema.Size = New System.Drawing.Size(100, 20)
        Me.txtversaosistema.TabIndex = 10
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(646, 8)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(136, 23)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Informar nova chave"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'lblvalidade
        '
        Me.lblvalidade.BackColor = System.Drawing.Color.Transparent
        Me.lblvalidade.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblvalidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvalidade.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblvalidade.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblvalidade.ImageKey = "(none)"
        Me.lblvalidade.ImageList = Me.ImgLstBandeiras
        Me.lblvalidade.Location = New System.Drawing.Point(112, 62)
        Me.lblvalidade.Name = "lblvalidade"
        Me.lblvalidade.Size = New System.Drawing.Size(109, 20)
        Me.lblvalidade.TabIndex = 8
        Me.lblvalidade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblqtdsw
        '
        Me.lblqtdsw.BackColor = System.Drawing.Color.Transparent
        Me.lblqtdsw.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblqtdsw.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblqtdsw.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblqtdsw.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblqtdsw.ImageKey = "(none)"
        Me.lblqtdsw.ImageList = Me.ImgLstBandeiras
        Me.lblqtdsw.Location = New System.Drawing.Point(112, 37)
        Me.lblqtdsw.Name = "lblqtdsw"
        Me.lblqtdsw.Size = New System.Drawing.Size(31, 20)
        Me.lblqtdsw.TabIndex = 5
        Me.lblqtdsw.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtchaveproduto
        '
        Me.txtchaveproduto.Enabled = False
        Me.txtchaveproduto.Location = New System.Drawing.Point(112, 10)
        Me.txtchaveproduto.MaxLength = 255
        Me.txtchaveproduto.Name = "txtchaveproduto"
        Me.txtchaveproduto.Size = New System.Drawing.Size(528, 20)
        Me.txtchaveproduto.TabIndex = 2
        Me.txtchaveproduto.Text = "VERSÃO DEMONSTRAÇÃO"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(3, 13)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(95, 13)
        Me.Label58.TabIndex = 0
        Me.Label58.Text = "Chave do produto:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(3, 66)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(56, 13)
        Me.Label36.TabIndex = 7
        Me.Label36.Text = "Expira em:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(3, 37)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(76, 13)
        Me.Label35.TabIndex = 4
        Me.Label35.Text = "Qtd. Licenças:"
        '
        'btnShowPsw
        '
        Me.btnShowPsw.ImageIndex = 5
        Me.btnShowPsw.ImageList = Me.ImageList1
        Me.btnShowPsw.Location = New System.Drawing.Point(709, 60)
        Me.btnShowPsw.Name = "btnShowPsw"
        Me.btnShowPsw.Size = New System.Drawing.Size(25, 26)
        Me.btnShowPsw.TabIndex = 13
        Me.btnShowPsw.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnShowPsw, "Mostrar senha do banco de dados:")
        Me.btnShowPsw.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.TabControl3)
        Me.TabPage6.Controls.Add(Me.Label28)
        Me.TabPage6.Controls.Add(Me.txtpathrelatorios)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(824, 460)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Aparência"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage7)
        Me.TabControl3.Controls.Add(Me.TabPage8)
        Me.TabControl3.Location = New System.Drawing.Point(3, 3)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(779, 370)
        Me.TabControl3.TabIndex = 1
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.GroupBox3)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(771, 344)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "Cores           "
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox6)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.Label157)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.chkmostrartextomenuprin)
        Me.GroupBox3.Controls.Add(Me.mskTamMaximoImg)
        Me.GroupBox3.Controls.Add(Me.chkFormFlat)
        Me.GroupBox3.Controls.Add(Me.GroupBox2)
        Me.GroupBox3.Controls.Add(Me.Label156)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(754, 320)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label176)
        Me.GroupBox6.Controls.Add(Me.Label177)
        Me.GroupBox6.Controls.Add(Me.Button10)
        Me.GroupBox6.Controls.Add(Me.Label189)
        Me.GroupBox6.Controls.Add(Me.Button2)
        Me.GroupBox6.Controls.Add(Me.Button5)
        Me.GroupBox6.Controls.Add(Me.Label178)
        Me.GroupBox6.Controls.Add(Me.Button6)
        Me.GroupBox6.Controls.Add(Me.Label179)
        Me.GroupBox6.Controls.Add(Me.Button7)
        Me.GroupBox6.Controls.Add(Me.Button8)
        Me.GroupBox6.Controls.Add(Me.Label183)
        Me.GroupBox6.Controls.Add(Me.Button9)
        Me.GroupBox6.Controls.Add(Me.Label187)
        Me.GroupBox6.Location = New System.Drawing.Point(570, 19)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(178, 176)
        Me.GroupBox6.TabIndex = 207
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Cores dos status das OSs (local):"
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(6, 26)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(120, 13)
        Me.Label176.TabIndex = 184
        Me.Label176.Text = "Orçamento não Iniciado"
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Location = New System.Drawing.Point(6, 48)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(99, 13)
        Me.Label177.TabIndex = 186
        Me.Label177.Text = "Orçamento Iniciado"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(137, 131)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(33, 22)
        Me.Button10.TabIndex = 203
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Location = New System.Drawing.Point(6, 136)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(95, 13)
        Me.Label189.TabIndex = 202
        Me.Label189.Text = "Serviço Concluído"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(137, 21)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(33, 22)
        Me.Button2.TabIndex = 185
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(137, 43)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(33, 22)
        Me.Button5.TabIndex = 187
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Location = New System.Drawing.Point(6, 70)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(102, 13)
        Me.Label178.TabIndex = 188
        Me.Label178.Text = "Aguarda Aprovação"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(137, 65)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(33, 22)
        Me.Button6.TabIndex = 189
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Location = New System.Drawing.Point(6, 91)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(129, 13)
        Me.Label179.TabIndex = 190
        Me.Label179.Text = "Orçamento não Aprovado"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(137, 87)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(33, 22)
        Me.Button7.TabIndex = 191
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(137, 152)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(33, 22)
        Me.Button8.TabIndex = 200
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Location = New System.Drawing.Point(6, 157)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(89, 13)
        Me.Label183.TabIndex = 199
        Me.Label183.Text = "Serviço Entregue"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(137, 109)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(33, 22)
        Me.Button9.TabIndex = 197
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.Location = New System.Drawing.Point(6, 114)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(117, 13)
        Me.Label187.TabIndex = 196
        Me.Label187.Text = "Serviço em Andamento"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label112)
        Me.GroupBox5.Controls.Add(Me.Label111)
        Me.GroupBox5.Controls.Add(Me.btncorStatus0)
        Me.GroupBox5.Controls.Add(Me.btncorStatus1)
        Me.GroupBox5.Controls.Add(Me.Label110)
        Me.GroupBox5.Controls.Add(Me.btncorStatus2)
        Me.GroupBox5.Controls.Add(Me.Label109)
        Me.GroupBox5.Controls.Add(Me.btncorStatus3)
        Me.GroupBox5.Controls.Add(Me.Label101)
        Me.GroupBox5.Controls.Add(Me.Label108)
        Me.GroupBox5.Controls.Add(Me.btncorStatus5)
        Me.GroupBox5.Controls.Add(Me.Label107)
        Me.GroupBox5.Controls.Add(Me.Label102)
        Me.GroupBox5.Controls.Add(Me.Label106)
        Me.GroupBox5.Controls.Add(Me.Label103)
        Me.GroupBox5.Controls.Add(Me.Label105)
        Me.GroupBox5.Controls.Add(Me.btncorStatus4)
        Me.GroupBox5.Controls.Add(Me.Label104)
        Me.GroupBox5.Location = New System.Drawing.Point(357, 19)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(207, 163)
        Me.GroupBox5.TabIndex = 206
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Cores dos status da Agenda (Local):"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(6, 26)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(96, 13)
        Me.Label112.TabIndex = 184
        Me.Label112.Text = "Status: A confirmar"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(6, 48)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(96, 13)
        Me.Label111.TabIndex = 186
        Me.Label111.Text = "Status: Confirmado"
        '
        'btncorStatus0
        '
        Me.btncorStatus0.Location = New System.Drawing.Point(151, 21)
        Me.btncorStatus0.Name = "btncorStatus0"
        Me.btncorStatus0.Size = New System.Drawing.Size(33, 22)
        Me.btncorStatus0.TabIndex = 185
        Me.btncorStatus0.UseVisualStyleBackColor = True
        '
        'btncorStatus1
        '
        Me.btncorStatus1.Location = New System.Drawing.Point(151, 43)
        Me.btncorStatus1.Name = "btncorStatus1"
        Me.btncorStatus1.Size = New System.Drawing.Size(33, 22)
        Me.btncorStatus1.TabIndex = 187
        Me.btncorStatus1.UseVisualStyleBackColor = True
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(6, 70)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(108, 13)
        Me.Label110.TabIndex = 188
        Me.Label110.Text = "Status: OS/Chamado"
        '
        'btncorStatus2
        '
        Me.btncorStatus2.Location = New System.Drawing.Point(151, 65)
        Me.btncorStatus2.Name = "btncorStatus2"
        Me.btncorStatus2.Size = New System.Drawing.Size(33, 22)
        Me.btncorStatus2.TabIndex = 189
        Me.btncorStatus2.UseVisualStyleBackColor = True
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(6, 92)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(98, 13)
        Me.Label109.TabIndex = 190
        Me.Label109.Text = "Status: Remarcado"
        '
        'btncorStatus3
        '
        Me.btncorStatus3.Location = New System.Drawing.Point(151, 87)
        Me.btncorStatus3.Name = "btncorStatus3"
        Me.btncorStatus3.Size = New System.Drawing.Size(33, 22)
        Me.btncorStatus3.TabIndex = 191
        Me.btncorStatus3.UseVisualStyleBackColor = True
        '
        'Label101
        '
        Me.Label101.BackColor = System.Drawing.Color.Transparent
        Me.Label101.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label101.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label101.ImageKey = "(none)"
        Me.Label101.Location = New System.Drawing.Point(122, 137)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(25, 11)
        Me.Label101.TabIndex = 201
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label101.Visible = False
        '
        'Label108
        '
        Me.Label108.BackColor = System.Drawing.Color.Transparent
        Me.Label108.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label108.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label108.ImageKey = "(none)"
        Me.Label108.Location = New System.Drawing.Point(122, 27)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(25, 11)
        Me.Label108.TabIndex = 192
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label108.Visible = False
        '
        'btncorStatus5
        '
        Me.btncorStatus5.Location = New System.Drawing.Point(151, 131)
        Me.btncorStatus5.Name = "btncorStatus5"
        Me.btncorStatus5.Size = New System.Drawing.Size(33, 22)
        Me.btncorStatus5.TabIndex = 200
        Me.btncorStatus5.UseVisualStyleBackColor = True
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.Color.Transparent
        Me.Label107.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label107.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label107.ImageKey = "(none)"
        Me.Label107.Location = New System.Drawing.Point(122, 49)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(25, 11)
        Me.Label107.TabIndex = 193
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label107.Visible = False
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(6, 136)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(94, 13)
        Me.Label102.TabIndex = 199
        Me.Label102.Text = "Status: Cancelado"
        '
        'Label106
        '
        Me.Label106.BackColor = System.Drawing.Color.Transparent
        Me.Label106.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label106.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label106.ImageKey = "(none)"
        Me.Label106.Location = New System.Drawing.Point(122, 71)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(25, 11)
        Me.Label106.TabIndex = 194
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label106.Visible = False
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.Transparent
        Me.Label103.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label103.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label103.ImageKey = "(none)"
        Me.Label103.Location = New System.Drawing.Point(122, 115)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(25, 11)
        Me.Label103.TabIndex = 198
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label103.Visible = False
        '
        'Label105
        '
        Me.Label105.BackColor = System.Drawing.Color.Transparent
        Me.Label105.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label105.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label105.ImageKey = "(none)"
        Me.Label105.Location = New System.Drawing.Point(122, 93)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(25, 11)
        Me.Label105.TabIndex = 195
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label105.Visible = False
        '
        'btncorStatus4
        '
        Me.btncorStatus4.Location = New System.Drawing.Point(151, 109)
        Me.btncorStatus4.Name = "btncorStatus4"
        Me.btncorStatus4.Size = New System.Drawing.Size(33, 22)
        Me.btncorStatus4.TabIndex = 197
        Me.btncorStatus4.UseVisualStyleBackColor = True
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(6, 114)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(92, 13)
        Me.Label104.TabIndex = 196
        Me.Label104.Text = "Status: Concluído"
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Location = New System.Drawing.Point(192, 284)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(20, 13)
        Me.Label157.TabIndex = 79
        Me.Label157.Text = "kB"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbDireita)
        Me.GroupBox4.Controls.Add(Me.rbEsquerda)
        Me.GroupBox4.Controls.Add(Me.rbTopo)
        Me.GroupBox4.Controls.Add(Me.Label169)
        Me.GroupBox4.Controls.Add(Me.chkMostrarBarraFerramentas)
        Me.GroupBox4.Location = New System.Drawing.Point(385, 201)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(292, 100)
        Me.GroupBox4.TabIndex = 205
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Barra de ferramentas do menu principal"
        '
        'rbDireita
        '
        Me.rbDireita.AutoSize = True
        Me.rbDireita.Location = New System.Drawing.Point(219, 77)
        Me.rbDireita.Name = "rbDireita"
        Me.rbDireita.Size = New System.Drawing.Size(55, 17)
        Me.rbDireita.TabIndex = 192
        Me.rbDireita.TabStop = True
        Me.rbDireita.Text = "Direita"
        Me.rbDireita.UseVisualStyleBackColor = True
        '
        'rbEsquerda
        '
        Me.rbEsquerda.AutoSize = True
        Me.rbEsquerda.Location = New System.Drawing.Point(104, 77)
        Me.rbEsquerda.Name = "rbEsquerda"
        Me.rbEsquerda.Size = New System.Drawing.Size(70, 17)
        Me.rbEsquerda.TabIndex = 191
        Me.rbEsquerda.TabStop = True
        Me.rbEsquerda.Text = "Esquerda"
        Me.rbEsquerda.UseVisualStyleBackColor = True
        '
        'rbTopo
        '
        Me.rbTopo.AutoSize = True
        Me.rbTopo.Location = New System.Drawing.Point(9, 77)
        Me.rbTopo.Name = "rbTopo"
        Me.rbTopo.Size = New System.Drawing.Size(50, 17)
        Me.rbTopo.TabIndex = 190
        Me.rbTopo.TabStop = True
        Me.rbTopo.Text = "Topo"
        Me.rbTopo.UseVisualStyleBackColor = True
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Location = New System.Drawing.Point(6, 49)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(68, 13)
        Me.Label169.TabIndex = 189
        Me.Label169.Text = "Alinhamento:"
        '
        'chkMostrarBarraFerramentas
        '
        Me.chkMostrarBarraFerramentas.AutoSize = True
        Me.chkMostrarBarraFerramentas.Location = New System.Drawing.Point(7, 20)
        Me.chkMostrarBarraFerramentas.Name = "chkMostrarBarraFerramentas"
        Me.chkMostrarBarraFerramentas.Size = New System.Drawing.Size(170, 17)
        Me.chkMostrarBarraFerramentas.TabIndex = 0
        Me.chkMostrarBarraFerramentas.Text = "Mostrar a barra de ferramentas"
        Me.chkMostrarBarraFerramentas.UseVisualStyleBackColor = True
        '
        'chkmostrartextomenuprin
        '
        Me.chkmostrartextomenuprin.AutoSize = True
        Me.chkmostrartextomenuprin.Location = New System.Drawing.Point(19, 235)
        Me.chkmostrartextomenuprin.Name = "chkmostrartextomenuprin"
        Me.chkmostrartextomenuprin.Size = New System.Drawing.Size(345, 17)
        Me.chkmostrartextomenuprin.TabIndex = 204
        Me.chkmostrartextomenuprin.Text = "Mostrar títulos dos ícones no menu principal (Menu Grande Central)"
        Me.ToolTip1.SetToolTip(Me.chkmostrartextomenuprin, "Marque caso queira que o sistema mostre um menu central com as principais opçõe" &
        "s")
        Me.chkmostrartextomenuprin.UseVisualStyleBackColor = True
        '
        'mskTamMaximoImg
        '
        Me.mskTamMaximoImg.Location = New System.Drawing.Point(130, 281)
        Me.mskTamMaximoImg.Name = "mskTamMaximoImg"
        Me.mskTamMaximoImg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskTamMaximoImg.Size = New System.Drawing.Size(55, 20)
        Me.mskTamMaximoImg.TabIndex = 78
        Me.mskTamMaximoImg.TabStop = False
        Me.mskTamMaximoImg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.mskTamMaximoImg, "Tamanho máximo das imagens para gravação na base de dados")
        '
        'chkFormFlat
        '
        Me.chkFormFlat.AutoSize = True
        Me.chkFormFlat.Location = New System.Drawing.Point(19, 201)
        Me.chkFormFlat.Name = "chkFormFlat"
        Me.chkFormFlat.Size = New System.Drawing.Size(175, 17)
        Me.chkFormFlat.TabIndex = 203
        Me.chkFormFlat.Text = "Formulários Fixos e Sem Bordas"
        Me.chkFormFlat.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label170)
        Me.GroupBox2.Controls.Add(Me.btnOkCor)
        Me.GroupBox2.Controls.Add(Me.Label60)
        Me.GroupBox2.Controls.Add(Me.ComboBox1)
        Me.GroupBox2.Controls.Add(Me.btnCorFontes)
        Me.GroupBox2.Controls.Add(Me.Label113)
        Me.GroupBox2.Controls.Add(Me.lblcorfontes)
        Me.GroupBox2.Controls.Add(Me.btnCampoPadrao)
        Me.GroupBox2.Controls.Add(Me.Label80)
        Me.GroupBox2.Controls.Add(Me.btnCampoAtual)
        Me.GroupBox2.Controls.Add(Me.Label79)
        Me.GroupBox2.Controls.Add(Me.btnCorPesquisa)
        Me.GroupBox2.Controls.Add(Me.btnCorFundo)
        Me.GroupBox2.Controls.Add(Me.Label77)
        Me.GroupBox2.Controls.Add(Me.Label75)
        Me.GroupBox2.Controls.Add(Me.lblcorfundoformularios)
        Me.GroupBox2.Controls.Add(Me.lblcorfundoformulariopesquisa)
        Me.GroupBox2.Controls.Add(Me.lblcordestaquecampo)
        Me.GroupBox2.Controls.Add(Me.lblcorpadraocampo)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(343, 163)
        Me.GroupBox2.TabIndex = 141
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Cores dos formulários/telas:"
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label170.Location = New System.Drawing.Point(23, 141)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(221, 12)
        Me.Label170.TabIndex = 190
        Me.Label170.Text = "Escolha um padrão ou altere os itens individualmente"
        '
        'btnOkCor
        '
        Me.btnOkCor.Location = New System.Drawing.Point(306, 38)
        Me.btnOkCor.Name = "btnOkCor"
        Me.btnOkCor.Size = New System.Drawing.Size(33, 22)
        Me.btnOkCor.TabIndex = 189
        Me.btnOkCor.Text = "Ok"
        Me.ToolTip1.SetToolTip(Me.btnOkCor, "Aplicar o padrão sugerido")
        Me.btnOkCor.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(163, 22)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(97, 13)
        Me.Label60.TabIndex = 188
        Me.Label60.Text = "Padrões sugeridos:"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Padrão (Azul)", "Pumpkin", "Dark Blue", "Navy", "Pink", "Dark"})
        Me.ComboBox1.Location = New System.Drawing.Point(163, 39)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(140, 21)
        Me.ComboBox1.TabIndex = 187
        '
        'btnCorFontes
        '
        Me.btnCorFontes.Location = New System.Drawing.Point(124, 115)
        Me.btnCorFontes.Name = "btnCorFontes"
        Me.btnCorFontes.Size = New System.Drawing.Size(33, 22)
        Me.btnCorFontes.TabIndex = 185
        Me.btnCorFontes.UseVisualStyleBackColor = True
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(6, 119)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(39, 13)
        Me.Label113.TabIndex = 184
        Me.Label113.Text = "Fontes"
        '
        'lblcorfontes
        '
        Me.lblcorfontes.BackColor = System.Drawing.Color.Transparent
        Me.lblcorfontes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcorfontes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcorfontes.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblcorfontes.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblcorfontes.ImageKey = "(none)"
        Me.lblcorfontes.Location = New System.Drawing.Point(120, 122)
        Me.lblcorfontes.Name = "lblcorfontes"
        Me.lblcorfontes.Size = New System.Drawing.Size(25, 11)
        Me.lblcorfontes.TabIndex = 186
        Me.lblcorfontes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblcorfontes.Visible = False
        '
        'btnCampoPadrao
        '
        Me.btnCampoPadrao.Location = New System.Drawing.Point(124, 91)
        Me.btnCampoPadrao.Name = "btnCampoPadrao"
        Me.btnCampoPadrao.Size = New System.Drawing.Size(33, 22)
        Me.btnCampoPadrao.TabIndex = 138
        Me.btnCampoPadrao.UseVisualStyleBackColor = True
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(6, 95)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(89, 13)
        Me.Label80.TabIndex = 137
        Me.Label80.Text = "Campo sem foco:"
        '
        'btnCampoAtual
        '
        Me.btnCampoAtual.Location = New System.Drawing.Point(124, 68)
        Me.btnCampoAtual.Name = "btnCampoAtual"
        Me.btnCampoAtual.Size = New System.Drawing.Size(33, 22)
        Me.btnCampoAtual.TabIndex = 136
        Me.btnCampoAtual.UseVisualStyleBackColor = True
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(6, 73)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(90, 13)
        Me.Label79.TabIndex = 135
        Me.Label79.Text = "Campo com foco:"
        '
        'btnCorPesquisa
        '
        Me.btnCorPesquisa.Location = New System.Drawing.Point(124, 45)
        Me.btnCorPesquisa.Name = "btnCorPesquisa"
        Me.btnCorPesquisa.Size = New System.Drawing.Size(33, 22)
        Me.btnCorPesquisa.TabIndex = 134
        Me.btnCorPesquisa.UseVisualStyleBackColor = True
        '
        'btnCorFundo
        '
        Me.btnCorFundo.Location = New System.Drawing.Point(124, 22)
        Me.btnCorFundo.Name = "btnCorFundo"
        Me.btnCorFundo.Size = New System.Drawing.Size(33, 22)
        Me.btnCorFundo.TabIndex = 133
        Me.btnCorFundo.UseVisualStyleBackColor = True
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(6, 50)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(118, 13)
        Me.Label77.TabIndex = 132
        Me.Label77.Text = "Formulário de pesquisa:"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(6, 26)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(82, 13)
        Me.Label75.TabIndex = 131
        Me.Label75.Text = "Fundo principal:"
        '
        'lblcorfundoformularios
        '
        Me.lblcorfundoformularios.BackColor = System.Drawing.Color.Transparent
        Me.lblcorfundoformularios.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcorfundoformularios.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcorfundoformularios.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblcorfundoformularios.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblcorfundoformularios.ImageKey = "(none)"
        Me.lblcorfundoformularios.Location = New System.Drawing.Point(120, 28)
        Me.lblcorfundoformularios.Name = "lblcorfundoformularios"
        Me.lblcorfundoformularios.Size = New System.Drawing.Size(25, 11)
        Me.lblcorfundoformularios.TabIndex = 180
        Me.lblcorfundoformularios.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblcorfundoformularios.Visible = False
        '
        'lblcorfundoformulariopesquisa
        '
        Me.lblcorfundoformulariopesquisa.BackColor = System.Drawing.Color.Transparent
        Me.lblcorfundoformulariopesquisa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcorfundoformulariopesquisa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcorfundoformulariopesquisa.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblcorfundoformulariopesquisa.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblcorfundoformulariopesquisa.ImageKey = "(none)"
        Me.lblcorfundoformulariopesquisa.Location = New System.Drawing.Point(120, 51)
        Me.lblcorfundoformulariopesquisa.Name = "lblcorfundoformulariopesquisa"
        Me.lblcorfundoformulariopesquisa.Size = New System.Drawing.Size(25, 11)
        Me.lblcorfundoformulariopesquisa.TabIndex = 181
        Me.lblcorfundoformulariopesquisa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblcorfundoformulariopesquisa.Visible = False
        '
        'lblcordestaquecampo
        '
        Me.lblcordestaquecampo.BackColor = System.Drawing.Color.Transparent
        Me.lblcordestaquecampo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcordestaquecampo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcordestaquecampo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblcordestaquecampo.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblcordestaquecampo.ImageKey = "(none)"
        Me.lblcordestaquecampo.Location = New System.Drawing.Point(120, 75)
        Me.lblcordestaquecampo.Name = "lblcordestaquecampo"
        Me.lblcordestaquecampo.Size = New System.Drawing.Size(25, 11)
        Me.lblcordestaquecampo.TabIndex = 182
        Me.lblcordestaquecampo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblcordestaquecampo.Visible = False
        '
        'lblcorpadraocampo
        '
        Me.lblcorpadraocampo.BackColor = System.Drawing.Color.Transparent
        Me.lblcorpadraocampo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblcorpadraocampo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcorpadraocampo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblcorpadraocampo.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblcorpadraocampo.ImageKey = "(none)"
        Me.lblcorpadraocampo.Location = New System.Drawing.Point(120, 98)
        Me.lblcorpadraocampo.Name = "lblcorpadraocampo"
        Me.lblcorpadraocampo.Size = New System.Drawing.Size(25, 11)
        Me.lblcorpadraocampo.TabIndex = 183
        Me.lblcorpadraocampo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblcorpadraocampo.Visible = False
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(15, 284)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(116, 13)
        Me.Label156.TabIndex = 77
        Me.Label156.Text = "Tam. Máximo Imagens:"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.txtFoto7)
        Me.TabPage8.Controls.Add(Me.txtFoto6)
        Me.TabPage8.Controls.Add(Me.txtFoto5)
        Me.TabPage8.Controls.Add(Me.txtFoto4)
        Me.TabPage8.Controls.Add(Me.txtFoto3)
        Me.TabPage8.Controls.Add(Me.txtFoto2)
        Me.TabPage8.Controls.Add(Me.txtFoto1)
        Me.TabPage8.Controls.Add(Me.cmdRemoveF7)
        Me.TabPage8.Controls.Add(Me.cmdAdicionaF7)
        Me.TabPage8.Controls.Add(Me.cmdRemoveF6)
        Me.TabPage8.Controls.Add(Me.cmdAdicionaF6)
        Me.TabPage8.Controls.Add(Me.cmdRemoveF5)
        Me.TabPage8.Controls.Add(Me.cmdAdicionaF5)
        Me.TabPage8.Controls.Add(Me.cmdRemoveF4)
        Me.TabPage8.Controls.Add(Me.cmdAdicionaF4)
        Me.TabPage8.Controls.Add(Me.cmdRemoveF3)
        Me.TabPage8.Controls.Add(Me.cmdAdicionaF3)
        Me.TabPage8.Controls.Add(Me.cmdRemoveF2)
        Me.TabPage8.Controls.Add(Me.cmdAdicionaF2)
        Me.TabPage8.Controls.Add(Me.picfoto4)
        Me.TabPage8.Controls.Add(Me.picfoto7)
        Me.TabPage8.Controls.Add(Me.picfoto6)
        Me.TabPage8.Controls.Add(Me.picfoto5)
        Me.TabPage8.Controls.Add(Me.picfoto3)
        Me.TabPage8.Controls.Add(Me.picfoto2)
        Me.TabPage8.Controls.Add(Me.cmdRemoveF1)
        Me.TabPage8.Controls.Add(Me.cmdAdicionaF1)
        Me.TabPage8.Controls.Add(Me.picfoto1)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(771, 344)
        Me.TabPage8.TabIndex = 1
        Me.TabPage8.Text = "Imagens Fundo"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'txtFoto7
        '
        Me.txtFoto7.Location = New System.Drawing.Point(455, 293)
        Me.txtFoto7.Name = "txtFoto7"
        Me.txtFoto7.Size = New System.Drawing.Size(66, 20)
        Me.txtFoto7.TabIndex = 166
        Me.txtFoto7.Visible = False
        '
        'txtFoto6
        '
        Me.txtFoto6.Location = New System.Drawing.Point(265, 294)
        Me.txtFoto6.Name = "txtFoto6"
        Me.txtFoto6.Size = New System.Drawing.Size(66, 20)
        Me.txtFoto6.TabIndex = 165
        Me.txtFoto6.Visible = False
        '
        'txtFoto5
        '
        Me.txtFoto5.Location = New System.Drawing.Point(62, 295)
        Me.txtFoto5.Name = "txtFoto5"
        Me.txtFoto5.Size = New System.Drawing.Size(66, 20)
        Me.txtFoto5.TabIndex = 164
        Me.txtFoto5.Visible = False
        '
        'txtFoto4
        '
        Me.txtFoto4.Location = New System.Drawing.Point(635, 131)
        Me.txtFoto4.Name = "txtFoto4"
        Me.txtFoto4.Size = New System.Drawing.Size(66, 20)
        Me.txtFoto4.TabIndex = 163
        Me.txtFoto4.Visible = False
        '
        'txtFoto3
        '
        Me.txtFoto3.Location = New System.Drawing.Point(446, 131)
        Me.txtFoto3.Name = "txtFoto3"
        Me.txtFoto3.Size = New System.Drawing.Size(66, 20)
        Me.txtFoto3.TabIndex = 162
        Me.txtFoto3.Visible = False
        '
        'txtFoto2
        '
        Me.txtFoto2.Location = New System.Drawing.Point(265, 133)
        Me.txtFoto2.Name = "txtFoto2"
        Me.txtFoto2.Size = New System.Drawing.Size(66, 20)
        Me.txtFoto2.TabIndex = 161
        Me.txtFoto2.Visible = False
        '
        'txtFoto1
        '
        Me.txtFoto1.Location = New System.Drawing.Point(71, 134)
        Me.txtFoto1.Name = "txtFoto1"
        Me.txtFoto1.Size = New System.Drawing.Size(66, 20)
        Me.txtFoto1.TabIndex = 140
        Me.txtFoto1.Visible = False
        '
        'cmdRemoveF7
        '
        Me.cmdRemoveF7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdRemoveF7.FlatAppearance.BorderSize = 0
        Me.cmdRemoveF7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRemoveF7.Image = CType(resources.GetObject("cmdRemoveF7.Image"), System.Drawing.Image)
        Me.cmdRemoveF7.Location = New System.Drawing.Point(418, 289)
        Me.cmdRemoveF7.Name = "cmdRemoveF7"
        Me.cmdRemoveF7.Size = New System.Drawing.Size(22, 26)
        Me.cmdRemoveF7.TabIndex = 160
        Me.cmdRemoveF7.TabStop = False
        Me.cmdRemoveF7.UseVisualStyleBackColor = True
        '
        'cmdAdicionaF7
        '
        Me.cmdAdicionaF7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdAdicionaF7.FlatAppearance.BorderSize = 0
        Me.cmdAdicionaF7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAdicionaF7.Image = CType(resources.GetObject("cmdAdicionaF7.Image"), System.Drawing.Image)
        Me.cmdAdicionaF7.Location = New System.Drawing.Point(390, 289)
        Me.cmdAdicionaF7.Name = "cmdAdicionaF7"
        Me.cmdAdicionaF7.Size = New System.Drawing.Size(22, 26)
        Me.cmdAdicionaF7.TabIndex = 159
        Me.cmdAdicionaF7.TabStop = False
        Me.cmdAdicionaF7.UseVisualStyleBackColor = True
        '
        'cmdRemoveF6
        '
        Me.cmdRemoveF6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdRemoveF6.FlatAppearance.BorderSize = 0
        Me.cmdRemoveF6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRemoveF6.Image = CType(resources.GetObject("cmdRemoveF6.Image"), System.Drawing.Image)
        Me.cmdRemoveF6.Location = New System.Drawing.Point(226, 289)
        Me.cmdRemoveF6.Name = "cmdRemoveF6"
        Me.cmdRemoveF6.Size = New System.Drawing.Size(22, 26)
        Me.cmdRemoveF6.TabIndex = 158
        Me.cmdRemoveF6.TabStop = False
        Me.cmdRemoveF6.UseVisualStyleBackColor = True
        '
        'cmdAdicionaF6
        '
        Me.cmdAdicionaF6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdAdicionaF6.FlatAppearance.BorderSize = 0
        Me.cmdAdicionaF6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAdicionaF6.Image = CType(resources.GetObject("cmdAdicionaF6.Image"), System.Drawing.Image)
        Me.cmdAdicionaF6.Location = New System.Drawing.Point(198, 289)
        Me.cmdAdicionaF6.Name = "cmdAdicionaF6"
        Me.cmdAdicionaF6.Size = New System.Drawing.Size(22, 26)
        Me.cmdAdicionaF6.TabIndex = 157
        Me.cmdAdicionaF6.TabStop = False
        Me.cmdAdicionaF6.UseVisualStyleBackColor = True
        '
        'cmdRemoveF5
        '
        Me.cmdRemoveF5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdRemoveF5.FlatAppearance.BorderSize = 0
    End Sub

End Class
