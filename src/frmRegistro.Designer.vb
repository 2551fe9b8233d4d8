<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegistro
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbllicenca = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblvalidade = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblqtdsw = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtversaosistema = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtnomerazao = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbosysperf = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtchave = New System.Windows.Forms.TextBox()
        Me.btnRegistrar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Licença:"
        '
        'lbllicenca
        '
        Me.lbllicenca.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbllicenca.Location = New System.Drawing.Point(110, 12)
        Me.lbllicenca.Name = "lbllicenca"
        Me.lbllicenca.Size = New System.Drawing.Size(370, 21)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Validade:"
        '
        'lblvalidade
        '
        Me.lblvalidade.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblvalidade.Location = New System.Drawing.Point(110, 40)
        Me.lblvalidade.Name = "lblvalidade"
        Me.lblvalidade.Size = New System.Drawing.Size(370, 21)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Qtd. estações:"
        '
        'lblqtdsw
        '
        Me.lblqtdsw.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblqtdsw.Location = New System.Drawing.Point(110, 68)
        Me.lblqtdsw.Name = "lblqtdsw"
        Me.lblqtdsw.Size = New System.Drawing.Size(370, 21)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Versão:"
        '
        'txtversaosistema
        '
        Me.txtversaosistema.ReadOnly = True
        Me.txtversaosistema.Location = New System.Drawing.Point(110, 96)
        Me.txtversaosistema.Name = "txtversaosistema"
        Me.txtversaosistema.Size = New System.Drawing.Size(370, 21)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 127)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Empresa:"
        '
        'txtnomerazao
        '
        Me.txtnomerazao.Location = New System.Drawing.Point(110, 124)
        Me.txtnomerazao.Name = "txtnomerazao"
        Me.txtnomerazao.Size = New System.Drawing.Size(370, 21)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 155)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Perfil sistema:"
        '
        'cbosysperf
        '
        Me.cbosysperf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbosysperf.Items.AddRange(New Object() {"ASSISTÊNCIA TÉCNICA E VENDAS NO VAREJO - PRO", "VENDAS NO VAREJO - PRO", "ASSISTÊNCIA TÉCNICA - PRO", "ASSISTÊNCIA TÉCNICA E VENDAS NO VAREJO - SINGLE", "VENDAS NO VAREJO - SINGLE", "ASSISTÊNCIA TÉCNICA - SINGLE", "ASSISTÊNCIA TÉCNICA E VENDAS NO VAREJO - FREE", "VENDAS NO VAREJO - FREE", "ASSISTÊNCIA TÉCNICA - FREE"})
        Me.cbosysperf.Location = New System.Drawing.Point(110, 152)
        Me.cbosysperf.Name = "cbosysperf"
        Me.cbosysperf.Size = New System.Drawing.Size(370, 21)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 183)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Nova chave:"
        '
        'txtchave
        '
        Me.txtchave.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtchave.Location = New System.Drawing.Point(110, 180)
        Me.txtchave.Name = "txtchave"
        Me.txtchave.Size = New System.Drawing.Size(370, 21)
        '
        'btnRegistrar
        '
        Me.btnRegistrar.Location = New System.Drawing.Point(310, 208)
        Me.btnRegistrar.Name = "btnRegistrar"
        Me.btnRegistrar.Size = New System.Drawing.Size(80, 30)
        Me.btnRegistrar.Text = "&Registrar"
        '
        'btnSair
        '
        Me.btnSair.Location = New System.Drawing.Point(400, 208)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(80, 30)
        Me.btnSair.Text = "&Sair"
        '
        'frmRegistro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 250)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbllicenca)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblvalidade)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblqtdsw)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtversaosistema)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtnomerazao)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cbosysperf)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtchave)
        Me.Controls.Add(Me.btnRegistrar)
        Me.Controls.Add(Me.btnSair)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegistro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Registro do sistema"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbllicenca As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblvalidade As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblqtdsw As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtversaosistema As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtnomerazao As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbosysperf As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtchave As System.Windows.Forms.TextBox
    Friend WithEvents btnRegistrar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class
