<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPortaModem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPortaModem))
        Me.txtPorta = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.btnConectar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtPorta
        '
        Me.txtPorta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtPorta.FormattingEnabled = True
        Me.txtPorta.Items.AddRange(New Object() {"COM6", "COM5", "COM4", "COM3", "COM2", "COM1"})
        Me.txtPorta.Location = New System.Drawing.Point(20, 34)
        Me.txtPorta.Name = "txtPorta"
        Me.txtPorta.Size = New System.Drawing.Size(250, 21)
        Me.txtPorta.TabIndex = 97
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(16, 17)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(254, 14)
        Me.Label31.TabIndex = 96
        Me.Label31.Text = "Porta onde o celular/modem GPRS está conectado:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnConectar
        '
        Me.btnConectar.BackColor = System.Drawing.SystemColors.Control
        Me.btnConectar.FlatAppearance.BorderSize = 0
        Me.btnConectar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConectar.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnConectar.Image = My.Resources.Resources.Outgoing_Data_48
        Me.btnConectar.Location = New System.Drawing.Point(82, 61)
        Me.btnConectar.Name = "btnConectar"
        Me.btnConectar.Size = New System.Drawing.Size(100, 55)
        Me.btnConectar.TabIndex = 95
        Me.btnConectar.Text = "Conectar "
        Me.btnConectar.UseVisualStyleBackColor = False
        '
        'frmPortaModem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(298, 128)
        Me.Controls.Add(Me.txtPorta)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.btnConectar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPortaModem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Porta Modem GPRS"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents txtPorta As ComboBox
    Friend WithEvents Label31 As Label
    Friend WithEvents btnConectar As Button
End Class
