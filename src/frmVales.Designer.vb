<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVales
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
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVales))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnDescontar = New System.Windows.Forms.Button()
        Me.btnprint = New System.Windows.Forms.Button()
        Me.cmdIncluir = New System.Windows.Forms.Button()
        Me.cmdAlterar = New System.Windows.Forms.Button()
        Me.cmdExcluir = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.lblidbanco = New System.Windows.Forms.Label()
        Me.cboNumBanco = New System.Windows.Forms.ComboBox()
        Me.lblidcaixamovimento = New System.Windows.Forms.Label()
        Me.lblIdespecie = New System.Windows.Forms.Label()
        Me.cboespecie = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtnumcheque = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.mskdatacompensacao = New System.Windows.Forms.MaskedTextBox()
        Me.txtUrl = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblidcc = New System.Windows.Forms.Label()
        Me.mskvalor = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.mskdata = New System.Windows.Forms.DateTimePicker()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.btnlog = New System.Windows.Forms.Button()
        Me.txtarquivoimagem = New System.Windows.Forms.TextBox()
        Me.txtFoto01 = New System.Windows.Forms.TextBox()
        Me.lblidprofissional = New System.Windows.Forms.Label()
        Me.cboidprofissional = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdPesquisar = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.picFoto01 = New System.Windows.Forms.PictureBox()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.picImagem = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picFoto01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImagem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.btnDescontar)
        Me.GroupBox2.Controls.Add(Me.btnprint)
        Me.GroupBox2.Controls.Add(Me.cmdIncluir)
        Me.GroupBox2.Controls.Add(Me.cmdAlterar)
        Me.GroupBox2.Controls.Add(Me.cmdExcluir)
        Me.GroupBox2.Controls.Add(Me.cmdCancelar)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(25, 189)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(567, 57)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        '
        'btnDescontar
        '
        Me.btnDescontar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDescontar.FlatAppearance.BorderSize = 0
        Me.btnDescontar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDescontar.Image = My.Resources.Resources.caixa_48x48
        Me.btnDescontar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDescontar.Location = New System.Drawing.Point(364, 11)
        Me.btnDescontar.Name = "btnDescontar"
        Me.btnDescontar.Size = New System.Drawing.Size(104, 40)
        Me.btnDescontar.TabIndex = 5
        Me.btnDescontar.TabStop = False
        Me.btnDescontar.Text = "&Descontar"
        Me.btnDescontar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDescontar.UseVisualStyleBackColor = True
        '
        'btnprint
        '
        Me.btnprint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnprint.FlatAppearance.BorderSize = 0
        Me.btnprint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnprint.Image = My.Resources.Resources.imprimir_48x48
        Me.btnprint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnprint.Location = New System.Drawing.Point(264, 10)
        Me.btnprint.Name = "btnprint"
        Me.btnprint.Size = New System.Drawing.Size(94, 40)
        Me.btnprint.TabIndex = 3
        Me.btnprint.TabStop = False
        Me.btnprint.Text = "&Imprimir"
        Me.btnprint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnprint.UseVisualStyleBackColor = True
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
        Me.cmdExcluir.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdCancelar.FlatAppearance.BorderSize = 0
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Image = My.Resources.Resources.Voltar_48x48
        Me.cmdCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.Location = New System.Drawing.Point(472, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(86, 40)
        Me.cmdCancelar.TabIndex = 4
        Me.cmdCancelar.TabStop = False
        Me.cmdCancelar.Text = "&Voltar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'lblidbanco
        '
        Me.lblidbanco.BackColor = System.Drawing.Color.Transparent
        Me.lblidbanco.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidbanco.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidbanco.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidbanco.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidbanco.ImageKey = "(none)"
        Me.lblidbanco.Location = New System.Drawing.Point(369, 96)
        Me.lblidbanco.Name = "lblidbanco"
        Me.lblidbanco.Size = New System.Drawing.Size(33, 14)
        Me.lblidbanco.TabIndex = 180
        Me.lblidbanco.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidbanco.Visible = False
        '
        'cboNumBanco
        '
        Me.cboNumBanco.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboNumBanco.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboNumBanco.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNumBanco.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNumBanco.FormattingEnabled = True
        Me.cboNumBanco.Location = New System.Drawing.Point(310, 110)
        Me.cboNumBanco.Name = "cboNumBanco"
        Me.cboNumBanco.Size = New System.Drawing.Size(92, 24)
        Me.cboNumBanco.TabIndex = 177
        '
        'lblidcaixamovimento
        '
        Me.lblidcaixamovimento.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblidcaixamovimento.Location = New System.Drawing.Point(311, 17)
        Me.lblidcaixamovimento.Name = "lblidcaixamovimento"
        Me.lblidcaixamovimento.Size = New System.Drawing.Size(30, 12)
        Me.lblidcaixamovimento.TabIndex = 178
        Me.lblidcaixamovimento.Text = " "
        Me.lblidcaixamovimento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidcaixamovimento.Visible = False
        '
        'lblIdespecie
        '
        Me.lblIdespecie.BackColor = System.Drawing.Color.Transparent
        Me.lblIdespecie.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIdespecie.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdespecie.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblIdespecie.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIdespecie.ImageKey = "(none)"
        Me.lblIdespecie.Location = New System.Drawing.Point(130, 97)
        Me.lblIdespecie.Name = "lblIdespecie"
        Me.lblIdespecie.Size = New System.Drawing.Size(33, 13)
        Me.lblIdespecie.TabIndex = 173
        Me.lblIdespecie.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIdespecie.Visible = False
        '
        'cboespecie
        '
        Me.cboespecie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboespecie.FormattingEnabled = True
        Me.cboespecie.Items.AddRange(New Object() {"DINHEIRO", "CHEQUE", "OUTROS"})
        Me.cboespecie.Location = New System.Drawing.Point(9, 111)
        Me.cboespecie.Name = "cboespecie"
        Me.cboespecie.Size = New System.Drawing.Size(154, 21)
        Me.cboespecie.TabIndex = 172
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(307, 97)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(56, 13)
        Me.Label29.TabIndex = 176
        Me.Label29.Text = "Nº Banco:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(169, 97)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(38, 13)
        Me.Label28.TabIndex = 174
        Me.Label28.Text = "Nº Ch."
        '
        'txtnumcheque
        '
        Me.txtnumcheque.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnumcheque.Location = New System.Drawing.Point(169, 111)
        Me.txtnumcheque.MaxLength = 6
        Me.txtnumcheque.Name = "txtnumcheque"
        Me.txtnumcheque.Size = New System.Drawing.Size(101, 20)
        Me.txtnumcheque.TabIndex = 175
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 97)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(48, 13)
        Me.Label27.TabIndex = 171
        Me.Label27.Text = "Espécie:"
        '
        'mskdatacompensacao
        '
        Me.mskdatacompensacao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.mskdatacompensacao.Enabled = False
        Me.mskdatacompensacao.Location = New System.Drawing.Point(169, 150)
        Me.mskdatacompensacao.Mask = "00/00/0000"
        Me.mskdatacompensacao.Name = "mskdatacompensacao"
        Me.mskdatacompensacao.Size = New System.Drawing.Size(101, 20)
        Me.mskdatacompensacao.TabIndex = 15
        Me.mskdatacompensacao.ValidatingType = GetType(Date)
        '
        'txtUrl
        '
        Me.txtUrl.Location = New System.Drawing.Point(310, 149)
        Me.txtUrl.Name = "txtUrl"
        Me.txtUrl.Size = New System.Drawing.Size(100, 20)
        Me.txtUrl.TabIndex = 170
        Me.txtUrl.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(166, 135)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(155, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Data Compensação/Desconto:"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Enabled = False
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"0- Em aberto", "1-Quitado"})
        Me.cboStatus.Location = New System.Drawing.Point(8, 149)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(155, 21)
        Me.cboStatus.TabIndex = 14
        '
        'txtCodigo
        '
        Me.txtCodigo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigo.Location = New System.Drawing.Point(8, 33)
        Me.txtCodigo.MaxLength = 8
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(97, 20)
        Me.txtCodigo.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Vale Nº:"
        '
        'lblidcc
        '
        Me.lblidcc.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblidcc.Location = New System.Drawing.Point(275, 17)
        Me.lblidcc.Name = "lblidcc"
        Me.lblidcc.Size = New System.Drawing.Size(30, 12)
        Me.lblidcc.TabIndex = 6
        Me.lblidcc.Text = " "
        Me.lblidcc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidcc.Visible = False
        '
        'mskvalor
        '
        Me.mskvalor.Location = New System.Drawing.Point(110, 74)
        Me.mskvalor.Name = "mskvalor"
        Me.mskvalor.Size = New System.Drawing.Size(97, 20)
        Me.mskvalor.TabIndex = 12
        Me.mskvalor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskvalor.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Situação:"
        '
        'btnSair
        '
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSair.FlatAppearance.BorderSize = 0
        Me.btnSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSair.Location = New System.Drawing.Point(598, 199)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(43, 40)
        Me.btnSair.TabIndex = 5
        Me.btnSair.TabStop = False
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(108, 58)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(101, 13)
        Me.Label21.TabIndex = 11
        Me.Label21.Text = "Valor adiantamento:"
        '
        'mskdata
        '
        Me.mskdata.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.mskdata.Location = New System.Drawing.Point(8, 74)
        Me.mskdata.Name = "mskdata"
        Me.mskdata.Size = New System.Drawing.Size(97, 20)
        Me.mskdata.TabIndex = 10
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(5, 59)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(33, 13)
        Me.Label85.TabIndex = 9
        Me.Label85.Text = "Data:"
        '
        'btnlog
        '
        Me.btnlog.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnlog.FlatAppearance.BorderSize = 0
        Me.btnlog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnlog.Location = New System.Drawing.Point(449, 8)
        Me.btnlog.Name = "btnlog"
        Me.btnlog.Size = New System.Drawing.Size(22, 22)
        Me.btnlog.TabIndex = 8
        Me.btnlog.TabStop = False
        Me.btnlog.UseVisualStyleBackColor = True
        '
        'txtarquivoimagem
        '
        Me.txtarquivoimagem.Location = New System.Drawing.Point(416, 150)
        Me.txtarquivoimagem.Name = "txtarquivoimagem"
        Me.txtarquivoimagem.Size = New System.Drawing.Size(55, 20)
        Me.txtarquivoimagem.TabIndex = 17
        Me.txtarquivoimagem.Visible = False
        '
        'txtFoto01
        '
        Me.txtFoto01.Location = New System.Drawing.Point(491, 150)
        Me.txtFoto01.Name = "txtFoto01"
        Me.txtFoto01.Size = New System.Drawing.Size(55, 20)
        Me.txtFoto01.TabIndex = 18
        Me.txtFoto01.Visible = False
        '
        'lblidprofissional
        '
        Me.lblidprofissional.Location = New System.Drawing.Point(355, 18)
        Me.lblidprofissional.Name = "lblidprofissional"
        Me.lblidprofissional.Size = New System.Drawing.Size(30, 12)
        Me.lblidprofissional.TabIndex = 7
        Me.lblidprofissional.Text = " "
        Me.lblidprofissional.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblidprofissional.Visible = False
        '
        'cboidprofissional
        '
        Me.cboidprofissional.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboidprofissional.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboidprofissional.FormattingEnabled = True
        Me.cboidprofissional.Location = New System.Drawing.Point(110, 33)
        Me.cboidprofissional.Name = "cboidprofissional"
        Me.cboidprofissional.Size = New System.Drawing.Size(361, 21)
        Me.cboidprofissional.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(107, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Profissional:"
        '
        'cmdPesquisar
        '
        Me.cmdPesquisar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdPesquisar.FlatAppearance.BorderSize = 0
        Me.cmdPesquisar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPesquisar.Image = My.Resources.Resources.pesquisar_24x24
        Me.cmdPesquisar.Location = New System.Drawing.Point(78, 7)
        Me.cmdPesquisar.Name = "cmdPesquisar"
        Me.cmdPesquisar.Size = New System.Drawing.Size(22, 26)
        Me.cmdPesquisar.TabIndex = 3
        Me.cmdPesquisar.TabStop = False
        Me.cmdPesquisar.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblidbanco)
        Me.GroupBox1.Controls.Add(Me.cboNumBanco)
        Me.GroupBox1.Controls.Add(Me.lblidcaixamovimento)
        Me.GroupBox1.Controls.Add(Me.lblIdespecie)
        Me.GroupBox1.Controls.Add(Me.cboespecie)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.txtnumcheque)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.mskdatacompensacao)
        Me.GroupBox1.Controls.Add(Me.txtUrl)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cboStatus)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lblidcc)
        Me.GroupBox1.Controls.Add(Me.mskvalor)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.mskdata)
        Me.GroupBox1.Controls.Add(Me.Label85)
        Me.GroupBox1.Controls.Add(Me.btnlog)
        Me.GroupBox1.Controls.Add(Me.txtarquivoimagem)
        Me.GroupBox1.Controls.Add(Me.txtFoto01)
        Me.GroupBox1.Controls.Add(Me.picFoto01)
        Me.GroupBox1.Controls.Add(Me.lblidprofissional)
        Me.GroupBox1.Controls.Add(Me.cboidprofissional)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmdAdd)
        Me.GroupBox1.Controls.Add(Me.cmdPesquisar)
        Me.GroupBox1.Controls.Add(Me.picImagem)
        Me.GroupBox1.Location = New System.Drawing.Point(25, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(616, 180)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'picFoto01
        '
        Me.picFoto01.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFoto01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFoto01.Image = CType(resources.GetObject("picFoto01.Image"), System.Drawing.Image)
        Me.picFoto01.Location = New System.Drawing.Point(480, 16)
        Me.picFoto01.Name = "picFoto01"
        Me.picFoto01.Size = New System.Drawing.Size(130, 118)
        Me.picFoto01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFoto01.TabIndex = 159
        Me.picFoto01.TabStop = False
        '
        'cmdAdd
        '
        Me.cmdAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdAdd.FlatAppearance.BorderSize = 0
        Me.cmdAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAdd.Image = My.Resources.Resources.novo_24x24
        Me.cmdAdd.Location = New System.Drawing.Point(54, 7)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(22, 26)
        Me.cmdAdd.TabIndex = 2
        Me.cmdAdd.TabStop = False
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'picImagem
        '
        Me.picImagem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picImagem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picImagem.Location = New System.Drawing.Point(313, -10)
        Me.picImagem.Name = "picImagem"
        Me.picImagem.Size = New System.Drawing.Size(100, 94)
        Me.picImagem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImagem.TabIndex = 169
        Me.picImagem.TabStop = False
        Me.picImagem.Visible = False
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = My.Resources.Resources.sair_48x48
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(589, 199)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(52, 40)
        Me.Button1.TabIndex = 6
        Me.Button1.TabStop = False
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmVales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(653, 255)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmVales"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vales/Adiantamentos"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picFoto01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImagem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDescontar As System.Windows.Forms.Button
    Friend WithEvents btnprint As System.Windows.Forms.Button
    Friend WithEvents cmdIncluir As System.Windows.Forms.Button
    Friend WithEvents cmdAlterar As System.Windows.Forms.Button
    Friend WithEvents cmdExcluir As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents lblidbanco As System.Windows.Forms.Label
    Friend WithEvents cboNumBanco As System.Windows.Forms.ComboBox
    Friend WithEvents lblidcaixamovimento As System.Windows.Forms.Label
    Friend WithEvents lblIdespecie As System.Windows.Forms.Label
    Friend WithEvents cboespecie As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtnumcheque As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents mskdatacompensacao As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtUrl As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblidcc As System.Windows.Forms.Label
    Friend WithEvents mskvalor As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents mskdata As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents btnlog As System.Windows.Forms.Button
    Friend WithEvents txtarquivoimagem As System.Windows.Forms.TextBox
    Friend WithEvents txtFoto01 As System.Windows.Forms.TextBox
    Friend WithEvents lblidprofissional As System.Windows.Forms.Label
    Friend WithEvents cboidprofissional As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdPesquisar As System.Windows.Forms.Button
    Friend WithEvents picImagem As System.Windows.Forms.PictureBox
    Friend WithEvents picFoto01 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
