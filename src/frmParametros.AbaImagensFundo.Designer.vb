Partial Class frmParametros
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametros))
        Me.cmdRemoveF5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRemoveF5.Image = CType(resources.GetObject("cmdRemoveF5.Image"), System.Drawing.Image)
        Me.cmdRemoveF5.Location = New System.Drawing.Point(34, 289)
        Me.cmdRemoveF5.Name = "cmdRemoveF5"
        Me.cmdRemoveF5.Size = New System.Drawing.Size(22, 26)
        Me.cmdRemoveF5.TabIndex = 156
        Me.cmdRemoveF5.TabStop = False
        Me.cmdRemoveF5.UseVisualStyleBackColor = True
        '
        'cmdAdicionaF5
        '
        Me.cmdAdicionaF5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdAdicionaF5.FlatAppearance.BorderSize = 0
        Me.cmdAdicionaF5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAdicionaF5.Image = CType(resources.GetObject("cmdAdicionaF5.Image"), System.Drawing.Image)
        Me.cmdAdicionaF5.Location = New System.Drawing.Point(6, 289)
        Me.cmdAdicionaF5.Name = "cmdAdicionaF5"
        Me.cmdAdicionaF5.Size = New System.Drawing.Size(22, 26)
        Me.cmdAdicionaF5.TabIndex = 155
        Me.cmdAdicionaF5.TabStop = False
        Me.cmdAdicionaF5.UseVisualStyleBackColor = True
        '
        'cmdRemoveF4
        '
        Me.cmdRemoveF4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdRemoveF4.FlatAppearance.BorderSize = 0
        Me.cmdRemoveF4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRemoveF4.Image = CType(resources.GetObject("cmdRemoveF4.Image"), System.Drawing.Image)
        Me.cmdRemoveF4.Location = New System.Drawing.Point(607, 127)
        Me.cmdRemoveF4.Name = "cmdRemoveF4"
        Me.cmdRemoveF4.Size = New System.Drawing.Size(22, 26)
        Me.cmdRemoveF4.TabIndex = 154
        Me.cmdRemoveF4.TabStop = False
        Me.cmdRemoveF4.UseVisualStyleBackColor = True
        '
        'cmdAdicionaF4
        '
        Me.cmdAdicionaF4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdAdicionaF4.FlatAppearance.BorderSize = 0
        Me.cmdAdicionaF4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAdicionaF4.Image = CType(resources.GetObject("cmdAdicionaF4.Image"), System.Drawing.Image)
        Me.cmdAdicionaF4.Location = New System.Drawing.Point(579, 127)
        Me.cmdAdicionaF4.Name = "cmdAdicionaF4"
        Me.cmdAdicionaF4.Size = New System.Drawing.Size(22, 26)
        Me.cmdAdicionaF4.TabIndex = 153
        Me.cmdAdicionaF4.TabStop = False
        Me.cmdAdicionaF4.UseVisualStyleBackColor = True
        '
        'cmdRemoveF3
        '
        Me.cmdRemoveF3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdRemoveF3.FlatAppearance.BorderSize = 0
        Me.cmdRemoveF3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRemoveF3.Image = CType(resources.GetObject("cmdRemoveF3.Image"), System.Drawing.Image)
        Me.cmdRemoveF3.Location = New System.Drawing.Point(418, 127)
        Me.cmdRemoveF3.Name = "cmdRemoveF3"
        Me.cmdRemoveF3.Size = New System.Drawing.Size(22, 26)
        Me.cmdRemoveF3.TabIndex = 152
        Me.cmdRemoveF3.TabStop = False
        Me.cmdRemoveF3.UseVisualStyleBackColor = True
        '
        'cmdAdicionaF3
        '
        Me.cmdAdicionaF3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdAdicionaF3.FlatAppearance.BorderSize = 0
        Me.cmdAdicionaF3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAdicionaF3.Image = CType(resources.GetObject("cmdAdicionaF3.Image"), System.Drawing.Image)
        Me.cmdAdicionaF3.Location = New System.Drawing.Point(390, 127)
        Me.cmdAdicionaF3.Name = "cmdAdicionaF3"
        Me.cmdAdicionaF3.Size = New System.Drawing.Size(22, 26)
        Me.cmdAdicionaF3.TabIndex = 151
        Me.cmdAdicionaF3.TabStop = False
        Me.cmdAdicionaF3.UseVisualStyleBackColor = True
        '
        'cmdRemoveF2
        '
        Me.cmdRemoveF2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdRemoveF2.FlatAppearance.BorderSize = 0
        Me.cmdRemoveF2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRemoveF2.Image = CType(resources.GetObject("cmdRemoveF2.Image"), System.Drawing.Image)
        Me.cmdRemoveF2.Location = New System.Drawing.Point(226, 127)
        Me.cmdRemoveF2.Name = "cmdRemoveF2"
        Me.cmdRemoveF2.Size = New System.Drawing.Size(22, 26)
        Me.cmdRemoveF2.TabIndex = 150
        Me.cmdRemoveF2.TabStop = False
        Me.cmdRemoveF2.UseVisualStyleBackColor = True
        '
        'cmdAdicionaF2
        '
        Me.cmdAdicionaF2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdAdicionaF2.FlatAppearance.BorderSize = 0
        Me.cmdAdicionaF2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAdicionaF2.Image = CType(resources.GetObject("cmdAdicionaF2.Image"), System.Drawing.Image)
        Me.cmdAdicionaF2.Location = New System.Drawing.Point(198, 127)
        Me.cmdAdicionaF2.Name = "cmdAdicionaF2"
        Me.cmdAdicionaF2.Size = New System.Drawing.Size(22, 26)
        Me.cmdAdicionaF2.TabIndex = 149
        Me.cmdAdicionaF2.TabStop = False
        Me.cmdAdicionaF2.UseVisualStyleBackColor = True
        '
        'picfoto4
        '
        Me.picfoto4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picfoto4.Location = New System.Drawing.Point(579, 6)
        Me.picfoto4.Name = "picfoto4"
        Me.picfoto4.Size = New System.Drawing.Size(186, 122)
        Me.picfoto4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picfoto4.TabIndex = 147
        Me.picfoto4.TabStop = False
        '
        'picfoto7
        '
        Me.picfoto7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picfoto7.Location = New System.Drawing.Point(388, 166)
        Me.picfoto7.Name = "picfoto7"
        Me.picfoto7.Size = New System.Drawing.Size(186, 122)
        Me.picfoto7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picfoto7.TabIndex = 146
        Me.picfoto7.TabStop = False
        '
        'picfoto6
        '
        Me.picfoto6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picfoto6.Location = New System.Drawing.Point(197, 166)
        Me.picfoto6.Name = "picfoto6"
        Me.picfoto6.Size = New System.Drawing.Size(186, 122)
        Me.picfoto6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picfoto6.TabIndex = 145
        Me.picfoto6.TabStop = False
        '
        'picfoto5
        '
        Me.picfoto5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picfoto5.Location = New System.Drawing.Point(6, 166)
        Me.picfoto5.Name = "picfoto5"
        Me.picfoto5.Size = New System.Drawing.Size(186, 122)
        Me.picfoto5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picfoto5.TabIndex = 144
        Me.picfoto5.TabStop = False
        '
        'picfoto3
        '
        Me.picfoto3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picfoto3.Location = New System.Drawing.Point(388, 6)
        Me.picfoto3.Name = "picfoto3"
        Me.picfoto3.Size = New System.Drawing.Size(186, 122)
        Me.picfoto3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picfoto3.TabIndex = 143
        Me.picfoto3.TabStop = False
        '
        'picfoto2
        '
        Me.picfoto2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picfoto2.Location = New System.Drawing.Point(197, 6)
        Me.picfoto2.Name = "picfoto2"
        Me.picfoto2.Size = New System.Drawing.Size(186, 122)
        Me.picfoto2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picfoto2.TabIndex = 142
        Me.picfoto2.TabStop = False
        '
        'cmdRemoveF1
        '
        Me.cmdRemoveF1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdRemoveF1.FlatAppearance.BorderSize = 0
        Me.cmdRemoveF1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRemoveF1.Image = My.Resources.Resources.remover_24x24
        Me.cmdRemoveF1.Location = New System.Drawing.Point(34, 127)
        Me.cmdRemoveF1.Name = "cmdRemoveF1"
        Me.cmdRemoveF1.Size = New System.Drawing.Size(22, 26)
        Me.cmdRemoveF1.TabIndex = 139
        Me.cmdRemoveF1.TabStop = False
        Me.cmdRemoveF1.UseVisualStyleBackColor = True
        '
        'cmdAdicionaF1
        '
        Me.cmdAdicionaF1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdAdicionaF1.FlatAppearance.BorderSize = 0
        Me.cmdAdicionaF1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAdicionaF1.Image = My.Resources.Resources.adicionar_24x24
        Me.cmdAdicionaF1.Location = New System.Drawing.Point(6, 127)
        Me.cmdAdicionaF1.Name = "cmdAdicionaF1"
        Me.cmdAdicionaF1.Size = New System.Drawing.Size(22, 26)
        Me.cmdAdicionaF1.TabIndex = 138
        Me.cmdAdicionaF1.TabStop = False
        Me.cmdAdicionaF1.UseVisualStyleBackColor = True
        '
        'picfoto1
        '
        Me.picfoto1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picfoto1.Location = New System.Drawing.Point(6, 6)
        Me.picfoto1.Name = "picfoto1"
        Me.picfoto1.Size = New System.Drawing.Size(186, 122)
        Me.picfoto1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picfoto1.TabIndex = 141
        Me.picfoto1.TabStop = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(20, 395)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(113, 13)
        Me.Label28.TabIndex = 12
        Me.Label28.Text = "Pasta arqs. impressão:"
        Me.Label28.Visible = False
        '
        'txtpathrelatorios
        '
        Me.txtpathrelatorios.Location = New System.Drawing.Point(139, 392)
        Me.txtpathrelatorios.MaxLength = 255
        Me.txtpathrelatorios.Name = "txtpathrelatorios"
        Me.txtpathrelatorios.Size = New System.Drawing.Size(105, 20)
        Me.txtpathrelatorios.TabIndex = 13
        Me.txtpathrelatorios.Visible = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "Save.png")
        Me.ImageList2.Images.SetKeyName(1, "Close.png")
        Me.ImageList2.Images.SetKeyName(2, "Shutdown.png")
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button4.ImageKey = "Save.png"
        Me.Button4.ImageList = Me.ImageList2
        Me.Button4.Location = New System.Drawing.Point(893, 373)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(62, 51)
        Me.Button4.TabIndex = 147
        Me.Button4.Text = "&Gravar"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button4.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.ImageKey = "Shutdown.png"
        Me.btnSair.ImageList = Me.ImageList2
        Me.btnSair.Location = New System.Drawing.Point(893, 436)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(62, 51)
        Me.btnSair.TabIndex = 148
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(870, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(86, 73)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 177
        Me.PictureBox1.TabStop = False
        '
        'frmParametros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(969, 499)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmParametros"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parâmetros do Sistema"
        Me.GroupBox1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.picFoto01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.gbAPI_SMS.ResumeLayout(False)
        Me.gbAPI_SMS.PerformLayout()
        Me.gbLocal.ResumeLayout(False)
        Me.gbLocal.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.TabPage17.ResumeLayout(False)
        Me.TabPage17.PerformLayout()
        Me.TabPage19.ResumeLayout(False)
        Me.TabPage19.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage15.PerformLayout()
        CType(Me.dgvtbcondicionantes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage16.PerformLayout()
        Me.TabPage18.ResumeLayout(False)
        Me.TabPage18.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.gbPsw.ResumeLayout(False)
        Me.gbPsw.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.picfoto4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picfoto7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picfoto6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picfoto5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picfoto3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picfoto2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picfoto1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
