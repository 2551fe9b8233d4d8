<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConsultaPrecos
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConsultaPrecos))
        Me.txtPesquisaProduto = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblpreco = New System.Windows.Forms.Label()
        Me.lblDescricaoProduto = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblModelo = New System.Windows.Forms.Label()
        Me.lblFabricante = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblEstoqueAtual = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblCodCondicaoPg = New System.Windows.Forms.Label()
        Me.cboCodCondicaoPagamento = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblUndVenda = New System.Windows.Forms.Label()
        Me.lblCodUnd = New System.Windows.Forms.Label()
        Me.mskAcrescimoPg = New System.Windows.Forms.MaskedTextBox()
        Me.mskDescontoPg = New System.Windows.Forms.MaskedTextBox()
        Me.lblPercAcrescimoPg = New System.Windows.Forms.Label()
        Me.lblPercDescontoPg = New System.Windows.Forms.Label()
        Me.lblValorTotalOperacao = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblmsg = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtPesquisaProduto
        '
        Me.txtPesquisaProduto.BackColor = System.Drawing.SystemColors.Window
        Me.txtPesquisaProduto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPesquisaProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPesquisaProduto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPesquisaProduto.Location = New System.Drawing.Point(27, 34)
        Me.txtPesquisaProduto.MaxLength = 70
        Me.txtPesquisaProduto.Name = "txtPesquisaProduto"
        Me.txtPesquisaProduto.Size = New System.Drawing.Size(589, 20)
        Me.txtPesquisaProduto.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(396, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Informe a descrição ou código interno ou código de barras do produto a pesquisar:"
        '
        'lblpreco
        '
        Me.lblpreco.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpreco.Location = New System.Drawing.Point(89, 202)
        Me.lblpreco.Name = "lblpreco"
        Me.lblpreco.Size = New System.Drawing.Size(527, 107)
        Me.lblpreco.TabIndex = 8
        Me.lblpreco.Text = "0,00"
        Me.lblpreco.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDescricaoProduto
        '
        Me.lblDescricaoProduto.Font = New System.Drawing.Font("Arial Narrow", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescricaoProduto.Location = New System.Drawing.Point(27, 113)
        Me.lblDescricaoProduto.Name = "lblDescricaoProduto"
        Me.lblDescricaoProduto.Size = New System.Drawing.Size(589, 39)
        Me.lblDescricaoProduto.TabIndex = 12
        Me.lblDescricaoProduto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Descrição do produto:"
        '
        'lblModelo
        '
        Me.lblModelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModelo.Location = New System.Drawing.Point(227, 168)
        Me.lblModelo.Name = "lblModelo"
        Me.lblModelo.Size = New System.Drawing.Size(159, 20)
        Me.lblModelo.TabIndex = 19
        '
        'lblFabricante
        '
        Me.lblFabricante.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFabricante.Location = New System.Drawing.Point(27, 168)
        Me.lblFabricante.Name = "lblFabricante"
        Me.lblFabricante.Size = New System.Drawing.Size(195, 20)
        Me.lblFabricante.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(224, 152)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Modelo:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(24, 153)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Fabricante:"
        '
        'lblEstoqueAtual
        '
        Me.lblEstoqueAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstoqueAtual.Location = New System.Drawing.Point(489, 168)
        Me.lblEstoqueAtual.Name = "lblEstoqueAtual"
        Me.lblEstoqueAtual.Size = New System.Drawing.Size(72, 20)
        Me.lblEstoqueAtual.TabIndex = 21
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(486, 152)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Estoque:"
        '
        'lblCodCondicaoPg
        '
        Me.lblCodCondicaoPg.BackColor = System.Drawing.Color.Transparent
        Me.lblCodCondicaoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodCondicaoPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodCondicaoPg.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodCondicaoPg.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodCondicaoPg.ImageKey = "(none)"
        Me.lblCodCondicaoPg.Location = New System.Drawing.Point(567, 192)
        Me.lblCodCondicaoPg.Name = "lblCodCondicaoPg"
        Me.lblCodCondicaoPg.Size = New System.Drawing.Size(33, 14)
        Me.lblCodCondicaoPg.TabIndex = 40
        Me.lblCodCondicaoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCodCondicaoPg.Visible = False
        '
        'cboCodCondicaoPagamento
        '
        Me.cboCodCondicaoPagamento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboCodCondicaoPagamento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCodCondicaoPagamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCodCondicaoPagamento.FormattingEnabled = True
        Me.cboCodCondicaoPagamento.Location = New System.Drawing.Point(27, 72)
        Me.cboCodCondicaoPagamento.Name = "cboCodCondicaoPagamento"
        Me.cboCodCondicaoPagamento.Size = New System.Drawing.Size(242, 21)
        Me.cboCodCondicaoPagamento.Sorted = True
        Me.cboCodCondicaoPagamento.TabIndex = 39
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(24, 57)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(135, 13)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "Condição para pagamento:"
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.FechaTela_24x24
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(511, 311)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 32)
        Me.Button1.TabIndex = 42
        Me.Button1.Text = "<Esc> Fechar"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblUndVenda
        '
        Me.lblUndVenda.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUndVenda.Location = New System.Drawing.Point(567, 168)
        Me.lblUndVenda.Name = "lblUndVenda"
        Me.lblUndVenda.Size = New System.Drawing.Size(49, 20)
        Me.lblUndVenda.TabIndex = 43
        '
        'lblCodUnd
        '
        Me.lblCodUnd.BackColor = System.Drawing.Color.Transparent
        Me.lblCodUnd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCodUnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodUnd.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCodUnd.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCodUnd.ImageKey = "(none)"
        Me.lblCodUnd.Location = New System.Drawing.Point(521, 192)
        Me.lblCodUnd.Name = "lblCodUnd"
        Me.lblCodUnd.Size = New System.Drawing.Size(33, 14)
        Me.lblCodUnd.TabIndex = 44
        Me.lblCodUnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCodUnd.Visible = False
        '
        'mskAcrescimoPg
        '
        Me.mskAcrescimoPg.Enabled = False
        Me.mskAcrescimoPg.Location = New System.Drawing.Point(27, 228)
        Me.mskAcrescimoPg.Name = "mskAcrescimoPg"
        Me.mskAcrescimoPg.Size = New System.Drawing.Size(26, 20)
        Me.mskAcrescimoPg.TabIndex = 47
        Me.mskAcrescimoPg.Text = "0,00"
        Me.mskAcrescimoPg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskAcrescimoPg.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskAcrescimoPg.Visible = False
        '
        'mskDescontoPg
        '
        Me.mskDescontoPg.Enabled = False
        Me.mskDescontoPg.Location = New System.Drawing.Point(27, 202)
        Me.mskDescontoPg.Name = "mskDescontoPg"
        Me.mskDescontoPg.Size = New System.Drawing.Size(26, 20)
        Me.mskDescontoPg.TabIndex = 45
        Me.mskDescontoPg.Text = "0,00"
        Me.mskDescontoPg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskDescontoPg.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDescontoPg.Visible = False
        '
        'lblPercAcrescimoPg
        '
        Me.lblPercAcrescimoPg.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblPercAcrescimoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPercAcrescimoPg.Location = New System.Drawing.Point(59, 223)
        Me.lblPercAcrescimoPg.Name = "lblPercAcrescimoPg"
        Me.lblPercAcrescimoPg.Size = New System.Drawing.Size(28, 20)
        Me.lblPercAcrescimoPg.TabIndex = 48
        Me.lblPercAcrescimoPg.Text = "100,00"
        Me.lblPercAcrescimoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPercAcrescimoPg.Visible = False
        '
        'lblPercDescontoPg
        '
        Me.lblPercDescontoPg.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblPercDescontoPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPercDescontoPg.Location = New System.Drawing.Point(59, 202)
        Me.lblPercDescontoPg.Name = "lblPercDescontoPg"
        Me.lblPercDescontoPg.Size = New System.Drawing.Size(28, 20)
        Me.lblPercDescontoPg.TabIndex = 46
        Me.lblPercDescontoPg.Text = "100,00"
        Me.lblPercDescontoPg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPercDescontoPg.Visible = False
        '
        'lblValorTotalOperacao
        '
        Me.lblValorTotalOperacao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblValorTotalOperacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorTotalOperacao.ForeColor = System.Drawing.Color.DimGray
        Me.lblValorTotalOperacao.Location = New System.Drawing.Point(392, 167)
        Me.lblValorTotalOperacao.Name = "lblValorTotalOperacao"
        Me.lblValorTotalOperacao.Size = New System.Drawing.Size(95, 23)
        Me.lblValorTotalOperacao.TabIndex = 118
        Me.lblValorTotalOperacao.Text = "0,00"
        Me.lblValorTotalOperacao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(385, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 119
        Me.Label1.Text = "Unitário:"
        '
        'lblmsg
        '
        Me.lblmsg.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmsg.ForeColor = System.Drawing.Color.Red
        Me.lblmsg.Location = New System.Drawing.Point(27, 309)
        Me.lblmsg.Name = "lblmsg"
        Me.lblmsg.Size = New System.Drawing.Size(478, 34)
        Me.lblmsg.TabIndex = 120
        Me.lblmsg.Text = "O valor mínimo para essa condição para pagamento é de R$"
        Me.lblmsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblmsg.Visible = False
        '
        'frmConsultaPrecos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(628, 350)
        Me.Controls.Add(Me.lblmsg)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblValorTotalOperacao)
        Me.Controls.Add(Me.mskAcrescimoPg)
        Me.Controls.Add(Me.mskDescontoPg)
        Me.Controls.Add(Me.lblPercAcrescimoPg)
        Me.Controls.Add(Me.lblPercDescontoPg)
        Me.Controls.Add(Me.lblCodUnd)
        Me.Controls.Add(Me.lblUndVenda)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblCodCondicaoPg)
        Me.Controls.Add(Me.cboCodCondicaoPagamento)
        Me.Controls.Add(Me.lblEstoqueAtual)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblModelo)
        Me.Controls.Add(Me.lblFabricante)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblDescricaoProduto)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblpreco)
        Me.Controls.Add(Me.txtPesquisaProduto)
        Me.Controls.Add(Me.Label2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConsultaPrecos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta de Preço"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPesquisaProduto As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents lblpreco As Label
    Friend WithEvents lblDescricaoProduto As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lblModelo As Label
    Friend WithEvents lblFabricante As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblEstoqueAtual As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents lblCodCondicaoPg As Label
    Friend WithEvents cboCodCondicaoPagamento As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents lblUndVenda As Label
    Friend WithEvents lblCodUnd As Label
    Friend WithEvents mskAcrescimoPg As MaskedTextBox
    Friend WithEvents mskDescontoPg As MaskedTextBox
    Friend WithEvents lblPercAcrescimoPg As Label
    Friend WithEvents lblPercDescontoPg As Label
    Friend WithEvents lblValorTotalOperacao As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lblmsg As Label
End Class
