Partial Class frmParametros
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametros))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cbocodcondicaopgtoavista.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbocodcondicaopgtoavista.FormattingEnabled = True
        Me.cbocodcondicaopgtoavista.Location = New System.Drawing.Point(209, 149)
        Me.cbocodcondicaopgtoavista.Name = "cbocodcondicaopgtoavista"
        Me.cbocodcondicaopgtoavista.Size = New System.Drawing.Size(220, 20)
        Me.cbocodcondicaopgtoavista.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.cbocodcondicaopgtoavista, "Informe a condição de pagamento que representa a venda à vista")
        '
        'Label25
        '
        Label25.AutoSize = True
        Label25.Location = New System.Drawing.Point(15, 129)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(115, 13)
        Label25.TabIndex = 13
        Label25.Text = "Condição pgto padrão:"
        '
        'cbocodcondicaopgpadrao
        '
        Me.cbocodcondicaopgpadrao.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbocodcondicaopgpadrao.FormattingEnabled = True
        Me.cbocodcondicaopgpadrao.Location = New System.Drawing.Point(209, 127)
        Me.cbocodcondicaopgpadrao.Name = "cbocodcondicaopgpadrao"
        Me.cbocodcondicaopgpadrao.Size = New System.Drawing.Size(220, 20)
        Me.cbocodcondicaopgpadrao.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.cbocodcondicaopgpadrao, "Informe a condição de pagamento padrão que irá aparecer inicialmente nos orçament" & _
        "os/vendas")
        '
        'Label24
        '
        Label24.AutoSize = True
        Label24.Location = New System.Drawing.Point(15, 83)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(166, 13)
        Label24.TabIndex = 9
        Label24.Text = "Prazo validade orçamentos (dias):"
        '
        'mskprazovalidadeorcamento
        '
        Me.mskprazovalidadeorcamento.Location = New System.Drawing.Point(209, 81)
        Me.mskprazovalidadeorcamento.Name = "mskprazovalidadeorcamento"
        Me.mskprazovalidadeorcamento.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskprazovalidadeorcamento.Size = New System.Drawing.Size(49, 20)
        Me.mskprazovalidadeorcamento.TabIndex = 10
        Me.mskprazovalidadeorcamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Label23.AutoSize = True
        Label23.Location = New System.Drawing.Point(15, 37)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(193, 13)
        Label23.TabIndex = 4
        Label23.Text = "Parcelas máximas (vendas parceladas):"
        '
        'mskqtdmaximaparcelas
        '
        Me.mskqtdmaximaparcelas.Location = New System.Drawing.Point(209, 35)
        Me.mskqtdmaximaparcelas.Name = "mskqtdmaximaparcelas"
        Me.mskqtdmaximaparcelas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskqtdmaximaparcelas.Size = New System.Drawing.Size(49, 20)
        Me.mskqtdmaximaparcelas.TabIndex = 5
        Me.mskqtdmaximaparcelas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Label22.AutoSize = True
        Label22.Location = New System.Drawing.Point(15, 15)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(128, 13)
        Label22.TabIndex = 0
        Label22.Text = "Fator segurança estoque:"
        '
        'mskfatorsegurancaestoque
        '
        Me.mskfatorsegurancaestoque.Location = New System.Drawing.Point(209, 13)
        Me.mskfatorsegurancaestoque.Name = "mskfatorsegurancaestoque"
        Me.mskfatorsegurancaestoque.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskfatorsegurancaestoque.Size = New System.Drawing.Size(49, 20)
        Me.mskfatorsegurancaestoque.TabIndex = 1
        Me.mskfatorsegurancaestoque.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblcodcontabilcomissaoos
        '
        Me.lblcodcontabilcomissaoos.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodcontabilcomissaoos.Location = New System.Drawing.Point(160, 182)
        Me.lblcodcontabilcomissaoos.Name = "lblcodcontabilcomissaoos"
        Me.lblcodcontabilcomissaoos.Size = New System.Drawing.Size(10, 18)
        Me.lblcodcontabilcomissaoos.TabIndex = 23
        Me.lblcodcontabilcomissaoos.Visible = False
        '
        'lblcodcontabilcomissaovenda
        '
        Me.lblcodcontabilcomissaovenda.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodcontabilcomissaovenda.Location = New System.Drawing.Point(181, 229)
        Me.lblcodcontabilcomissaovenda.Name = "lblcodcontabilcomissaovenda"
        Me.lblcodcontabilcomissaovenda.Size = New System.Drawing.Size(24, 18)
        Me.lblcodcontabilcomissaovenda.TabIndex = 29
        Me.lblcodcontabilcomissaovenda.Visible = False
        '
        'Label31
        '
        Label31.AutoSize = True
        Label31.Location = New System.Drawing.Point(15, 217)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(190, 13)
        Label31.TabIndex = 26
        Label31.Text = "Cod. contábil comissão sobre serviços:"
        '
        'Label133
        '
        Label133.AutoSize = True
        Label133.Location = New System.Drawing.Point(438, 398)
        Label133.Name = "Label133"
        Label133.Size = New System.Drawing.Size(117, 13)
        Label133.TabIndex = 67
        Label133.Text = "Profissional padrão OS:"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.TabControl4)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(824, 460)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Mensagens     "
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabControl4
        '
        Me.TabControl4.Controls.Add(Me.TabPage14)
        Me.TabControl4.Controls.Add(Me.TabPage12)
        Me.TabControl4.Controls.Add(Me.TabPage13)
        Me.TabControl4.Controls.Add(Me.TabPage15)
        Me.TabControl4.Controls.Add(Me.TabPage16)
        Me.TabControl4.Controls.Add(Me.TabPage18)
        Me.TabControl4.Location = New System.Drawing.Point(3, 4)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(808, 434)
        Me.TabControl4.TabIndex = 25
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.chkusarmsgrodapeosnorat)
        Me.TabPage14.Controls.Add(Me.txtmsgrptcompentrega)
        Me.TabPage14.Controls.Add(Me.Label207)
        Me.TabPage14.Controls.Add(Me.Label199)
        Me.TabPage14.Controls.Add(Me.txtmsgcabecalho)
        Me.TabPage14.Controls.Add(Me.Label159)
        Me.TabPage14.Controls.Add(Me.txtmsgtermoresp)
        Me.TabPage14.Controls.Add(Me.txtmsgrptcompvendas)
        Me.TabPage14.Controls.Add(Me.Label61)
        Me.TabPage14.Controls.Add(Me.txtmsgrptos)
        Me.TabPage14.Controls.Add(Me.Label62)
        Me.TabPage14.Controls.Add(Me.txtmsgrptorcservicos)
        Me.TabPage14.Controls.Add(Me.Label63)
        Me.TabPage14.Controls.Add(Me.txtmsgrptorcvendas)
        Me.TabPage14.Controls.Add(Me.Label65)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(800, 408)
        Me.TabPage14.TabIndex = 2
        Me.TabPage14.Text = "Rodapés"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'chkusarmsgrodapeosnorat
        '
        Me.chkusarmsgrodapeosnorat.AutoSize = True
        Me.chkusarmsgrodapeosnorat.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkusarmsgrodapeosnorat.Location = New System.Drawing.Point(670, 12)
        Me.chkusarmsgrodapeosnorat.Name = "chkusarmsgrodapeosnorat"
        Me.chkusarmsgrodapeosnorat.Size = New System.Drawing.Size(124, 17)
        Me.chkusarmsgrodapeosnorat.TabIndex = 208
        Me.chkusarmsgrodapeosnorat.TabStop = False
        Me.chkusarmsgrodapeosnorat.Text = "Usar também no RAT"
        Me.ToolTip1.SetToolTip(Me.chkusarmsgrodapeosnorat, "Deixe DESMARCADO caso queira que o sistema nao permita a conclusão da OS se exist" & _
        "ir pendência de peças (estoque = 0)")
        Me.chkusarmsgrodapeosnorat.UseVisualStyleBackColor = True
        '
        'txtmsgrptcompentrega
        '
        Me.txtmsgrptcompentrega.Location = New System.Drawing.Point(17, 314)
        Me.txtmsgrptcompentrega.MaxLength = 255
        Me.txtmsgrptcompentrega.Multiline = True
        Me.txtmsgrptcompentrega.Name = "txtmsgrptcompentrega"
        Me.txtmsgrptcompentrega.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtmsgrptcompentrega.Size = New System.Drawing.Size(777, 38)
        Me.txtmsgrptcompentrega.TabIndex = 9
        '
        'Label207
        '
        Me.Label207.AutoSize = True
        Me.Label207.Location = New System.Drawing.Point(17, 299)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(228, 13)
        Me.Label207.TabIndex = 11
        Me.Label207.Text = "Rodapé Comprovante de Entrega de Serviços:"
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Location = New System.Drawing.Point(17, 354)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(155, 13)
        Me.Label199.TabIndex = 9
        Me.Label199.Text = "Mensagem cabeçalho (slogan):"
        '
        'txtmsgcabecalho
        '
        Me.txtmsgcabecalho.Location = New System.Drawing.Point(17, 370)
        Me.txtmsgcabecalho.MaxLength = 255
        Me.txtmsgcabecalho.Multiline = True
        Me.txtmsgcabecalho.Name = "txtmsgcabecalho"
        Me.txtmsgcabecalho.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtmsgcabecalho.Size = New System.Drawing.Size(777, 32)
        Me.txtmsgcabecalho.TabIndex = 10
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Location = New System.Drawing.Point(17, 69)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(155, 13)
        Me.Label159.TabIndex = 8
        Me.Label159.Text = "Termo de responsabilidade OS:"
        '
        'txtmsgtermoresp
        '
        Me.txtmsgtermoresp.Location = New System.Drawing.Point(17, 85)
        Me.txtmsgtermoresp.MaxLength = 500
        Me.txtmsgtermoresp.Multiline = True
        Me.txtmsgtermoresp.Name = "txtmsgtermoresp"
        Me.txtmsgtermoresp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtmsgtermoresp.Size = New System.Drawing.Size(777, 39)
        Me.txtmsgtermoresp.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtmsgtermoresp, "Termo de Responsabilidade (OS). Máximo 500 caracteres")
        '
        'txtmsgrptcompvendas
        '
        Me.txtmsgrptcompvendas.Location = New System.Drawing.Point(17, 258)
        Me.txtmsgrptcompvendas.MaxLength = 255
        Me.txtmsgrptcompvendas.Multiline = True
        Me.txtmsgrptcompvendas.Name = "txtmsgrptcompvendas"
        Me.txtmsgrptcompvendas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtmsgrptcompvendas.Size = New System.Drawing.Size(777, 38)
        Me.txtmsgrptcompvendas.TabIndex = 7
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(17, 16)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(72, 13)
        Me.Label61.TabIndex = 0
        Me.Label61.Text = "Rodapé O.S.:"
        '
        'txtmsgrptos
        '
        Me.txtmsgrptos.Location = New System.Drawing.Point(17, 32)
        Me.txtmsgrptos.MaxLength = 400
        Me.txtmsgrptos.Multiline = True
        Me.txtmsgrptos.Name = "txtmsgrptos"
        Me.txtmsgrptos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtmsgrptos.Size = New System.Drawing.Size(777, 34)
        Me.txtmsgrptos.TabIndex = 1
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(17, 127)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(162, 13)
        Me.Label62.TabIndex = 2
        Me.Label62.Text = "Rodapé Orçamento de Serviços:"
        '
        'txtmsgrptorcservicos
        '
        Me.txtmsgrptorcservicos.Location = New System.Drawing.Point(17, 145)
        Me.txtmsgrptorcservicos.MaxLength = 255
        Me.txtmsgrptorcservicos.Multiline = True
        Me.txtmsgrptorcservicos.Name = "txtmsgrptorcservicos"
        Me.txtmsgrptorcservicos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtmsgrptorcservicos.Size = New System.Drawing.Size(777, 37)
        Me.txtmsgrptorcservicos.TabIndex = 3
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(17, 185)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(163, 13)
        Me.Label63.TabIndex = 4
        Me.Label63.Text = "Rodapé Orçamento de Produtos:"
        '
        'txtmsgrptorcvendas
        '
        Me.txtmsgrptorcvendas.Location = New System.Drawing.Point(17, 201)
        Me.txtmsgrptorcvendas.MaxLength = 255
        Me.txtmsgrptorcvendas.Multiline = True
        Me.txtmsgrptorcvendas.Name = "txtmsgrptorcvendas"
        Me.txtmsgrptorcvendas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtmsgrptorcvendas.Size = New System.Drawing.Size(777, 39)
        Me.txtmsgrptorcvendas.TabIndex = 5
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(17, 243)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(168, 13)
        Me.Label65.TabIndex = 6
        Me.Label65.Text = "Rodapé Comprovante de Vendas:"
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Label180)
        Me.TabPage12.Controls.Add(Me.txtEmailAndamento)
        Me.TabPage12.Controls.Add(Me.Label167)
        Me.TabPage12.Controls.Add(Me.Label166)
        Me.TabPage12.Controls.Add(Me.Label136)
        Me.TabPage12.Controls.Add(Me.Label139)
        Me.TabPage12.Controls.Add(Me.Label140)
        Me.TabPage12.Controls.Add(Me.Label141)
        Me.TabPage12.Controls.Add(Me.Label142)
        Me.TabPage12.Controls.Add(Me.Label143)
        Me.TabPage12.Controls.Add(Me.Label144)
        Me.TabPage12.Controls.Add(Me.Label145)
        Me.TabPage12.Controls.Add(Me.Label146)
        Me.TabPage12.Controls.Add(Me.txtEmailCobranca)
        Me.TabPage12.Controls.Add(Me.Label119)
        Me.TabPage12.Controls.Add(Me.txtEmailOrcamento)
        Me.TabPage12.Controls.Add(Me.Label120)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(800, 408)
        Me.TabPage12.TabIndex = 0
        Me.TabPage12.Text = "E-mail"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(18, 91)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(167, 13)
        Me.Label180.TabIndex = 36
        Me.Label180.Text = "Mensagem e-mail Andamento OS:"
        '
        'txtEmailAndamento
        '
        Me.txtEmailAndamento.Location = New System.Drawing.Point(18, 107)
        Me.txtEmailAndamento.Multiline = True
        Me.txtEmailAndamento.Name = "txtEmailAndamento"
        Me.txtEmailAndamento.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEmailAndamento.Size = New System.Drawing.Size(764, 65)
        Me.txtEmailAndamento.TabIndex = 37
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Location = New System.Drawing.Point(398, 306)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(156, 13)
        Me.Label167.TabIndex = 35
        Me.Label167.Text = "#ChaveWeb# = Chave internet"
        Me.Label167.Visible = False
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(398, 288)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(226, 13)
        Me.Label166.TabIndex = 34
        Me.Label166.Text = "#LinkOS# = Link para consulta de OS na web"
        Me.Label166.Visible = False
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(193, 342)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(104, 13)
        Me.Label136.TabIndex = 33
        Me.Label136.Text = "#Total# = Valor total"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(193, 324)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(107, 13)
        Me.Label139.TabIndex = 32
        Me.Label139.Text = "#Juros# = Valor juros"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(193, 306)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(111, 13)
        Me.Label140.TabIndex = 31
        Me.Label140.Text = "#Multa# = Valor multa"
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(193, 288)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(185, 13)
        Me.Label141.TabIndex = 30
        Me.Label141.Text = "#Número# = Nº da OS ou Orçamento"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label142.Location = New System.Drawing.Point(15, 265)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(384, 13)
        Me.Label142.TabIndex = 25
        Me.Label142.Text = "Para mensagens em e-mail use os termos entre ""#"" para substituir:"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(30, 342)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(142, 13)
        Me.Label143.TabIndex = 29
        Me.Label143.Text = "#Cliente# = Nome do cliente"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(30, 288)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(81, 13)
        Me.Label144.TabIndex = 26
        Me.Label144.Text = "#Valor# = Valor"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(30, 324)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(99, 13)
        Me.Label145.TabIndex = 28
        Me.Label145.Text = "#CR# = Nova linha"
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Location = New System.Drawing.Point(30, 306)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(145, 13)
        Me.Label146.TabIndex = 27
        Me.Label146.Text = "#Vencimento# = Vencimento"
        '
        'txtEmailCobranca
        '
        Me.txtEmailCobranca.Location = New System.Drawing.Point(18, 191)
        Me.txtEmailCobranca.Multiline = True
        Me.txtEmailCobranca.Name = "txtEmailCobranca"
        Me.txtEmailCobranca.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEmailCobranca.Size = New System.Drawing.Size(764, 71)
        Me.txtEmailCobranca.TabIndex = 11
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(18, 6)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(249, 13)
        Me.Label119.TabIndex = 8
        Me.Label119.Text = "Mensagem e-mail Orçamentos (Serviços/Produtos):"
        '
        'txtEmailOrcamento
        '
        Me.txtEmailOrcamento.Location = New System.Drawing.Point(18, 22)
        Me.txtEmailOrcamento.Multiline = True
        Me.txtEmailOrcamento.Name = "txtEmailOrcamento"
        Me.txtEmailOrcamento.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEmailOrcamento.Size = New System.Drawing.Size(764, 65)
        Me.txtEmailOrcamento.TabIndex = 9
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(18, 175)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(141, 13)
        Me.Label120.TabIndex = 10
        Me.Label120.Text = "Mensagem e-mail Cobrança:"
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.Label172)
        Me.TabPage13.Controls.Add(Me.Label171)
        Me.TabPage13.Controls.Add(Me.Label168)
        Me.TabPage13.Controls.Add(Me.Label165)
        Me.TabPage13.Controls.Add(Me.txtSmsCobranca)
        Me.TabPage13.Controls.Add(Me.Label129)
        Me.TabPage13.Controls.Add(Me.Label114)
        Me.TabPage13.Controls.Add(Me.Label128)
        Me.TabPage13.Controls.Add(Me.txtSmsOrcamento)
        Me.TabPage13.Controls.Add(Me.Label127)
        Me.TabPage13.Controls.Add(Me.Label118)
        Me.TabPage13.Controls.Add(Me.Label126)
        Me.TabPage13.Controls.Add(Me.Label124)
        Me.TabPage13.Controls.Add(Me.Label125)
        Me.TabPage13.Controls.Add(Me.Label121)
        Me.TabPage13.Controls.Add(Me.Label122)
        Me.TabPage13.Controls.Add(Me.Label123)
        Me.TabPage13.Controls.Add(Me.PictureBox2)
        Me.TabPage13.Controls.Add(Me.PictureBox3)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(800, 408)
        Me.TabPage13.TabIndex = 1
        Me.TabPage13.Text = "SMS"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'Label172
        '
        Me.Label172.Location = New System.Drawing.Point(90, 335)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(454, 41)
        Me.Label172.TabIndex = 40
        Me.Label172.Text = resources.GetString("Label172.Text")
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label171.Location = New System.Drawing.Point(13, 344)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(71, 13)
        Me.Label171.TabIndex = 39
        Me.Label171.Text = "Importante:"
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New System.Drawing.Point(574, 363)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(156, 13)
        Me.Label168.TabIndex = 36
        Me.Label168.Text = "#ChaveWeb# = Chave internet"
        Me.Label168.Visible = False
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Location = New System.Drawing.Point(574, 348)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(226, 13)
        Me.Label165.TabIndex = 25
        Me.Label165.Text = "#LinkOS# = Link para consulta de OS na web"
        Me.Label165.Visible = False
        '
        'txtSmsCobranca
        '
        Me.txtSmsCobranca.BackColor = System.Drawing.Color.Black
        Me.txtSmsCobranca.ForeColor = System.Drawing.Color.Yellow
        Me.txtSmsCobranca.Location = New System.Drawing.Point(177, 68)
        Me.txtSmsCobranca.MaxLength = 160
        Me.txtSmsCobranca.Multiline = True
        Me.txtSmsCobranca.Name = "txtSmsCobranca"
        Me.txtSmsCobranca.Size = New System.Drawing.Size(134, 200)
        Me.txtSmsCobranca.TabIndex = 15
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(595, 174)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(104, 13)
        Me.Label129.TabIndex = 24
        Me.Label129.Text = "#Total# = Valor total"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(207, 5)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(82, 13)
        Me.Label114.TabIndex = 14
        Me.Label114.Text = "SMS Cobrança:"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(595, 156)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(107, 13)
        Me.Label128.TabIndex = 23
        Me.Label128.Text = "#Juros# = Valor juros"
        '
        'txtSmsOrcamento
        '
        Me.txtSmsOrcamento.BackColor = System.Drawing.Color.Black
        Me.txtSmsOrcamento.ForeColor = System.Drawing.Color.Yellow
        Me.txtSmsOrcamento.Location = New System.Drawing.Point(16, 68)
        Me.txtSmsOrcamento.MaxLength = 160
        Me.txtSmsOrcamento.Multiline = True
        Me.txtSmsOrcamento.Name = "txtSmsOrcamento"
        Me.txtSmsOrcamento.Size = New System.Drawing.Size(134, 200)
        Me.txtSmsOrcamento.TabIndex = 13
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(595, 138)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(111, 13)
        Me.Label127.TabIndex = 22
        Me.Label127.Text = "#Multa# = Valor multa"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(39, 5)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(88, 13)
        Me.Label118.TabIndex = 12
        Me.Label118.Text = "SMS Orçamento:"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(595, 120)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(185, 13)
        Me.Label126.TabIndex = 21
        Me.Label126.Text = "#Número# = Nº da OS ou Orçamento"
        '
        'Label124
        '
        Me.Label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.Location = New System.Drawing.Point(594, 14)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(198, 35)
        Me.Label124.TabIndex = 16
        Me.Label124.Text = "Para mensagens SMS use os termos entre ""#"" para substituir:"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(595, 103)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(142, 13)
        Me.Label125.TabIndex = 20
        Me.Label125.Text = "#Cliente# = Nome do cliente"
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(595, 49)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(81, 13)
        Me.Label121.TabIndex = 17
        Me.Label121.Text = "#Valor# = Valor"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(595, 85)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(99, 13)
        Me.Label122.TabIndex = 19
        Me.Label122.Text = "#CR# = Nova linha"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(595, 67)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(145, 13)
        Me.Label123.TabIndex = 18
        Me.Label123.Text = "#Vencimento# = Vencimento"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(165, 21)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(157, 295)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 37
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(6, 20)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(157, 295)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 38
        Me.PictureBox3.TabStop = False
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.dgvtbcondicionantes)
        Me.TabPage15.Controls.Add(Me.lblidcondicionante)
        Me.TabPage15.Controls.Add(Me.btnRemovetbcondicionantes)
        Me.TabPage15.Controls.Add(Me.btnSavetbcondicionantes)
        Me.TabPage15.Controls.Add(Me.Label152)
        Me.TabPage15.Controls.Add(Me.txtdescricaoCond)
        Me.TabPage15.Controls.Add(Me.Label151)
        Me.TabPage15.Controls.Add(Me.Label150)
        Me.TabPage15.Controls.Add(Me.Label147)
        Me.TabPage15.Controls.Add(Me.Label148)
        Me.TabPage15.Controls.Add(Me.txtmsggarantia)
        Me.TabPage15.Controls.Add(Me.Label149)
        Me.TabPage15.Controls.Add(Me.btnAddtbcondicionantes)
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage15.Size = New System.Drawing.Size(800, 408)
        Me.TabPage15.TabIndex = 3
        Me.TabPage15.Text = "Garantia"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'dgvtbcondicionantes
        '
        Me.dgvtbcondicionantes.AllowUserToAddRows = False
        Me.dgvtbcondicionantes.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvtbcondicionantes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvtbcondicionantes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvtbcondicionantes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvtbcondicionantes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvtbcondicionantes.ColumnHeadersHeight = 20
        Me.dgvtbcondicionantes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvtbcondicionantes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idcondicionante, Me.idparametro, Me.nome_razao})
        Me.dgvtbcondicionantes.Location = New System.Drawing.Point(20, 251)
        Me.dgvtbcondicionantes.Name = "dgvtbcondicionantes"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvtbcondicionantes.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvtbcondicionantes.RowHeadersWidth = 10
        Me.dgvtbcondicionantes.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvtbcondicionantes.RowTemplate.Height = 18
        Me.dgvtbcondicionantes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvtbcondicionantes.Size = New System.Drawing.Size(774, 151)
        Me.dgvtbcondicionantes.TabIndex = 52
        Me.dgvtbcondicionantes.TabStop = False
        '
        'idcondicionante
        '
        Me.idcondicionante.HeaderText = "ID"
        Me.idcondicionante.Name = "idcondicionante"
        Me.idcondicionante.Visible = False
        Me.idcondicionante.Width = 43
        '
        'idparametro
        '
        Me.idparametro.HeaderText = "idparametro"
        Me.idparametro.Name = "idparametro"
        Me.idparametro.Visible = False
        Me.idparametro.Width = 87
        '
        'nome_razao
        '
        Me.nome_razao.HeaderText = "Descrição"
        Me.nome_razao.Name = "nome_razao"
        Me.nome_razao.ReadOnly = True
        Me.nome_razao.Width = 80
        '
        'lblidcondicionante
        '
        Me.lblidcondicionante.BackColor = System.Drawing.Color.Transparent
        Me.lblidcondicionante.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblidcondicionante.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidcondicionante.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblidcondicionante.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblidcondicionante.ImageKey = "(none)"
        Me.lblidcondicionante.Location = New System.Drawing.Point(761, 205)
        Me.lblidcondicionante.Name = "lblidcondicionante"
        Me.lblidcondicionante.Size = New System.Drawing.Size(33, 14)
        Me.lblidcondicionante.TabIndex = 35
        Me.lblidcondicionante.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRemovetbcondicionantes
        '
        Me.btnRemovetbcondicionantes.Location = New System.Drawing.Point(725, 222)
        Me.btnRemovetbcondicionantes.Name = "btnRemovetbcondicionantes"
        Me.btnRemovetbcondicionantes.Size = New System.Drawing.Size(69, 23)
        Me.btnRemovetbcondicionantes.TabIndex = 37
        Me.btnRemovetbcondicionantes.Text = "Remover"
        Me.ToolTip1.SetToolTip(Me.btnRemovetbcondicionantes, "Remove o condicionante selecionado")
        Me.btnRemovetbcondicionantes.UseVisualStyleBackColor = True
        '
        'btnSavetbcondicionantes
        '
        Me.btnSavetbcondicionantes.Location = New System.Drawing.Point(654, 222)
        Me.btnSavetbcondicionantes.Name = "btnSavetbcondicionantes"
        Me.btnSavetbcondicionantes.Size = New System.Drawing.Size(69, 23)
        Me.btnSavetbcondicionantes.TabIndex = 36
        Me.btnSavetbcondicionantes.Text = "Adicionar"
        Me.ToolTip1.SetToolTip(Me.btnSavetbcondicionantes, "Adiciona o condicionante")
        Me.btnSavetbcondicionantes.UseVisualStyleBackColor = True
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Location = New System.Drawing.Point(17, 208)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(58, 13)
        Me.Label152.TabIndex = 33
        Me.Label152.Text = "Descrição:"
        '
        'txtdescricaoCond
        '
        Me.txtdescricaoCond.Location = New System.Drawing.Point(20, 224)
        Me.txtdescricaoCond.MaxLength = 100
        Me.txtdescricaoCond.Name = "txtdescricaoCond"
        Me.txtdescricaoCond.Size = New System.Drawing.Size(628, 20)
        Me.txtdescricaoCond.TabIndex = 34
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(17, 190)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(408, 13)
        Me.Label151.TabIndex = 32
        Me.Label151.Text = "A garantia perderá a validade caso o produto apresente as seguintes características" & _
    ":"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(17, 173)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(139, 13)
        Me.Label150.TabIndex = 31
        Me.Label150.Text = "Condicionantes da garantia:"
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(15, 152)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(192, 13)
        Me.Label147.TabIndex = 29
        Me.Label147.Text = "Use os termos entre ""#"" para substituir:"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(213, 152)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(166, 13)
        Me.Label148.TabIndex = 30
        Me.Label148.Text = "#Prazo# = prazo garantia em dias"
        '
        'txtmsggarantia
        '
        Me.txtmsggarantia.Location = New System.Drawing.Point(18, 9)
        Me.txtmsggarantia.Multiline = True
        Me.txtmsggarantia.Name = "txtmsggarantia"
        Me.txtmsggarantia.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtmsggarantia.Size = New System.Drawing.Size(776, 141)
        Me.txtmsggarantia.TabIndex = 28
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(17, 9)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(129, 13)
        Me.Label149.TabIndex = 27
        Me.Label149.Text = "Mensagem texto garantia:"
        '
        'btnAddtbcondicionantes
        '
        Me.btnAddtbcondicionantes.ImageIndex = 0
        Me.btnAddtbcondicionantes.ImageList = Me.ImageList1
        Me.btnAddtbcondicionantes.Location = New System.Drawing.Point(626, 200)
        Me.btnAddtbcondicionantes.Name = "btnAddtbcondicionantes"
        Me.btnAddtbcondicionantes.Size = New System.Drawing.Size(22, 20)
        Me.btnAddtbcondicionantes.TabIndex = 45
        Me.btnAddtbcondicionantes.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnAddtbcondicionantes, "Inicia a digitação de um novo condicionante")
        Me.btnAddtbcondicionantes.UseVisualStyleBackColor = True
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.Label186)
        Me.TabPage16.Controls.Add(Me.txtCanalYoutube)
        Me.TabPage16.Controls.Add(Me.Label185)
        Me.TabPage16.Controls.Add(Me.txtperfilInstagram)
        Me.TabPage16.Controls.Add(Me.Label184)
        Me.TabPage16.Controls.Add(Me.txtperfillinkedin)
        Me.TabPage16.Controls.Add(Me.Label182)
        Me.TabPage16.Controls.Add(Me.txtperfilTwitter)
        Me.TabPage16.Controls.Add(Me.Label181)
        Me.TabPage16.Controls.Add(Me.txtperfilfacebook)
        Me.TabPage16.Controls.Add(Me.Label160)
        Me.TabPage16.Controls.Add(Me.txtmsginfoadicionais)
        Me.TabPage16.Location = New System.Drawing.Point(4, 22)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage16.Size = New System.Drawing.Size(800, 408)
        Me.TabPage16.TabIndex = 4
        Me.TabPage16.Text = "Informações Adicionais"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Location = New System.Drawing.Point(6, 331)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(95, 13)
        Me.Label186.TabIndex = 36
        Me.Label186.Text = "Canal no Youtube:"
        Me.Label186.Visible = False
        '
        'txtCanalYoutube
        '
        Me.txtCanalYoutube.Location = New System.Drawing.Point(9, 347)
        Me.txtCanalYoutube.MaxLength = 100
        Me.txtCanalYoutube.Name = "txtCanalYoutube"
        Me.txtCanalYoutube.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtCanalYoutube.Size = New System.Drawing.Size(441, 20)
        Me.txtCanalYoutube.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.txtCanalYoutube, "Informe seu perfil para linkar as mensagens enviadas por e-mail")
        Me.txtCanalYoutube.Visible = False
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.Location = New System.Drawing.Point(6, 293)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(82, 13)
        Me.Label185.TabIndex = 34
        Me.Label185.Text = "Perfil Instagram:"
        Me.Label185.Visible = False
        '
        'txtperfilInstagram
        '
        Me.txtperfilInstagram.Location = New System.Drawing.Point(9, 309)
        Me.txtperfilInstagram.MaxLength = 100
        Me.txtperfilInstagram.Name = "txtperfilInstagram"
        Me.txtperfilInstagram.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtperfilInstagram.Size = New System.Drawing.Size(441, 20)
        Me.txtperfilInstagram.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.txtperfilInstagram, "Informe seu perfil para linkar as mensagens enviadas por e-mail")
        Me.txtperfilInstagram.Visible = False
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.Location = New System.Drawing.Point(6, 252)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(76, 13)
        Me.Label184.TabIndex = 32
        Me.Label184.Text = "Perfil Linkedin:"
        Me.Label184.Visible = False
        '
        'txtperfillinkedin
        '
        Me.txtperfillinkedin.Location = New System.Drawing.Point(9, 268)
        Me.txtperfillinkedin.MaxLength = 100
        Me.txtperfillinkedin.Name = "txtperfillinkedin"
        Me.txtperfillinkedin.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtperfillinkedin.Size = New System.Drawing.Size(441, 20)
        Me.txtperfillinkedin.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.txtperfillinkedin, "Informe seu perfil para linkar as mensagens enviadas por e-mail")
        Me.txtperfillinkedin.Visible = False
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(6, 209)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(68, 13)
        Me.Label182.TabIndex = 30
        Me.Label182.Text = "Perfil Twitter:"
        Me.Label182.Visible = False
        '
        'txtperfilTwitter
        '
        Me.txtperfilTwitter.Location = New System.Drawing.Point(9, 225)
        Me.txtperfilTwitter.MaxLength = 100
        Me.txtperfilTwitter.Name = "txtperfilTwitter"
        Me.txtperfilTwitter.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtperfilTwitter.Size = New System.Drawing.Size(441, 20)
        Me.txtperfilTwitter.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.txtperfilTwitter, "Informe seu perfil para linkar as mensagens enviadas por e-mail")
        Me.txtperfilTwitter.Visible = False
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(6, 167)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(84, 13)
        Me.Label181.TabIndex = 28
        Me.Label181.Text = "Perfil Facebook:"
        Me.Label181.Visible = False
        '
        'txtperfilfacebook
        '
        Me.txtperfilfacebook.Location = New System.Drawing.Point(9, 183)
        Me.txtperfilfacebook.MaxLength = 100
        Me.txtperfilfacebook.Name = "txtperfilfacebook"
        Me.txtperfilfacebook.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtperfilfacebook.Size = New System.Drawing.Size(441, 20)
        Me.txtperfilfacebook.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.txtperfilfacebook, "Informe seu perfil para linkar as mensagens enviadas por e-mail")
        Me.txtperfilfacebook.Visible = False
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Location = New System.Drawing.Point(6, 12)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(243, 13)
        Me.Label160.TabIndex = 6
        Me.Label160.Text = "Orçamento de Produtos/Comprovantes de venda:"
        '
        'txtmsginfoadicionais
        '
        Me.txtmsginfoadicionais.Location = New System.Drawing.Point(6, 29)
        Me.txtmsginfoadicionais.Multiline = True
        Me.txtmsginfoadicionais.Name = "txtmsginfoadicionais"
        Me.txtmsginfoadicionais.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtmsginfoadicionais.Size = New System.Drawing.Size(777, 119)
        Me.txtmsginfoadicionais.TabIndex = 7
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.chkimprimircontrato)
        Me.TabPage18.Controls.Add(Me.Label194)
        Me.TabPage18.Controls.Add(Me.txtContrato)
        Me.TabPage18.Location = New System.Drawing.Point(4, 22)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage18.Size = New System.Drawing.Size(800, 408)
        Me.TabPage18.TabIndex = 5
        Me.TabPage18.Text = "Contrato Serviços"
        Me.TabPage18.UseVisualStyleBackColor = True
        '
        'chkimprimircontrato
        '
        Me.chkimprimircontrato.AutoSize = True
        Me.chkimprimircontrato.Location = New System.Drawing.Point(6, 385)
        Me.chkimprimircontrato.Name = "chkimprimircontrato"
        Me.chkimprimircontrato.Size = New System.Drawing.Size(207, 17)
        Me.chkimprimircontrato.TabIndex = 10
        Me.chkimprimircontrato.Text = "Imprimir junto com a Ordem de Serviço"
        Me.chkimprimircontrato.UseVisualStyleBackColor = True
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Location = New System.Drawing.Point(3, 3)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(283, 13)
        Me.Label194.TabIndex = 8
        Me.Label194.Text = "Texto do Contrato/Condições para execução dos serviços"
        '
        'txtContrato
        '
        Me.txtContrato.Location = New System.Drawing.Point(3, 20)
        Me.txtContrato.Multiline = True
        Me.txtContrato.Name = "txtContrato"
        Me.txtContrato.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtContrato.Size = New System.Drawing.Size(791, 359)
        Me.txtContrato.TabIndex = 9
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label197)
        Me.TabPage3.Controls.Add(Me.Label198)
        Me.TabPage3.Controls.Add(Me.txtrotulo06)
        Me.TabPage3.Controls.Add(Me.txtrotulo05)
        Me.TabPage3.Controls.Add(Me.txtrotulo04)
        Me.TabPage3.Controls.Add(Me.txtrotulo03)
        Me.TabPage3.Controls.Add(Me.txtrotulo02)
        Me.TabPage3.Controls.Add(Me.txtrotulo01)
        Me.TabPage3.Controls.Add(Me.chkanomodelo)
        Me.TabPage3.Controls.Add(Me.chkmostrarhorimetro)
        Me.TabPage3.Controls.Add(Me.gbPsw)
        Me.TabPage3.Controls.Add(Me.chkmostrarplaca)
        Me.TabPage3.Controls.Add(Me.chkmostraroperadora)
        Me.TabPage3.Controls.Add(Me.chkmostrarnivelcomb)
        Me.TabPage3.Controls.Add(Me.chkmostrarhodometro)
        Me.TabPage3.Controls.Add(Me.chkecf)
        Me.TabPage3.Controls.Add(Me.chkmostraravarias)
        Me.TabPage3.Controls.Add(Me.chkmostrarnumero)
        Me.TabPage3.Controls.Add(Me.chkmostrarimei)
        Me.TabPage3.Controls.Add(Me.Label85)
        Me.TabPage3.Controls.Add(Me.chkmostrartensao)
        Me.TabPage3.Controls.Add(Me.Label83)
        Me.TabPage3.Controls.Add(Me.cboservperf)
        Me.TabPage3.Controls.Add(Me.Label81)
        Me.TabPage3.Controls.Add(Me.cbosysperf)
        Me.TabPage3.Controls.Add(Me.Label73)
        Me.TabPage3.Controls.Add(Me.txtversaobanco)
        Me.TabPage3.Controls.Add(Me.Label72)
        Me.TabPage3.Controls.Add(Me.txtversaosistema)
        Me.TabPage3.Controls.Add(Me.Button3)
        Me.TabPage3.Controls.Add(Me.lblvalidade)
        Me.TabPage3.Controls.Add(Me.lblqtdsw)
        Me.TabPage3.Controls.Add(Me.txtchaveproduto)
        Me.TabPage3.Controls.Add(Me.Label58)
        Me.TabPage3.Controls.Add(Me.Label36)
        Me.TabPage3.Controls.Add(Me.Label35)
        Me.TabPage3.Controls.Add(Me.btnShowPsw)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(824, 460)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Dados do Produto"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label197.Location = New System.Drawing.Point(17, 331)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(398, 13)
        Me.Label197.TabIndex = 36
        Me.Label197.Text = "¹ Digite apenas o nome dos campos que deseja adicionar à OS. Limite de 3 campos"
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Location = New System.Drawing.Point(6, 219)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(204, 13)
        Me.Label198.TabIndex = 29
        Me.Label198.Text = "Campos adicionais da Ordem de Serviço¹:"
        '
        'txtrotulo06
        '
        Me.txtrotulo06.Location = New System.Drawing.Point(258, 305)
        Me.txtrotulo06.MaxLength = 30
        Me.txtrotulo06.Name = "txtrotulo06"
        Me.txtrotulo06.Size = New System.Drawing.Size(227, 20)
        Me.txtrotulo06.TabIndex = 35
        Me.txtrotulo06.Visible = False
        '
        'txtrotulo05
        '
        Me.txtrotulo05.Location = New System.Drawing.Point(258, 277)
        Me.txtrotulo05.MaxLength = 30
        Me.txtrotulo05.Name = "txtrotulo05"
        Me.txtrotulo05.Size = New System.Drawing.Size(227, 20)
        Me.txtrotulo05.TabIndex = 34
        Me.txtrotulo05.Visible = False
        '
        'txtrotulo04
        '
        Me.txtrotulo04.Location = New System.Drawing.Point(258, 248)
        Me.txtrotulo04.MaxLength = 30
        Me.txtrotulo04.Name = "txtrotulo04"
        Me.txtrotulo04.Size = New System.Drawing.Size(227, 20)
        Me.txtrotulo04.TabIndex = 33
        Me.txtrotulo04.Visible = False
        '
        'txtrotulo03
        '
        Me.txtrotulo03.Location = New System.Drawing.Point(15, 305)
        Me.txtrotulo03.MaxLength = 30
        Me.txtrotulo03.Name = "txtrotulo03"
        Me.txtrotulo03.Size = New System.Drawing.Size(227, 20)
        Me.txtrotulo03.TabIndex = 32
        '
        'txtrotulo02
        '
        Me.txtrotulo02.Location = New System.Drawing.Point(15, 277)
        Me.txtrotulo02.MaxLength = 30
        Me.txtrotulo02.Name = "txtrotulo02"
        Me.txtrotulo02.Size = New System.Drawing.Size(227, 20)
        Me.txtrotulo02.TabIndex = 31
        '
        'txtrotulo01
        '
        Me.txtrotulo01.Location = New System.Drawing.Point(15, 248)
        Me.txtrotulo01.MaxLength = 30
        Me.txtrotulo01.Name = "txtrotulo01"
        Me.txtrotulo01.Size = New System.Drawing.Size(227, 20)
        Me.txtrotulo01.TabIndex = 30
        '
        'chkanomodelo
        '
        Me.chkanomodelo.AutoSize = True
        Me.chkanomodelo.Location = New System.Drawing.Point(533, 185)
        Me.chkanomodelo.Name = "chkanomodelo"
        Me.chkanomodelo.Size = New System.Drawing.Size(141, 17)
        Me.chkanomodelo.TabIndex = 28
        Me.chkanomodelo.Text = "Ano Fabricação/Modelo"
        Me.chkanomodelo.UseVisualStyleBackColor = True
        '
        'chkmostrarhorimetro
        '
        Me.chkmostrarhorimetro.AutoSize = True
        Me.chkmostrarhorimetro.Location = New System.Drawing.Point(454, 185)
        Me.chkmostrarhorimetro.Name = "chkmostrarhorimetro"
        Me.chkmostrarhorimetro.Size = New System.Drawing.Size(73, 17)
        Me.chkmostrarhorimetro.TabIndex = 27
        Me.chkmostrarhorimetro.Text = "Horímetro"
        Me.chkmostrarhorimetro.UseVisualStyleBackColor = True
        '
        'gbPsw
        '
        Me.gbPsw.Controls.Add(Me.Label135)
        Me.gbPsw.Controls.Add(Me.labelServidor)
        Me.gbPsw.Controls.Add(Me.labelSenha)
        Me.gbPsw.Controls.Add(Me.Label138)
        Me.gbPsw.Controls.Add(Me.lblpsw)
        Me.gbPsw.Controls.Add(Me.Label137)
        Me.gbPsw.Controls.Add(Me.labelusuario)
        Me.gbPsw.Controls.Add(Me.labelporta)
        Me.gbPsw.Location = New System.Drawing.Point(582, 229)
        Me.gbPsw.Name = "gbPsw"
        Me.gbPsw.Size = New System.Drawing.Size(200, 116)
        Me.gbPsw.TabIndex = 0
        Me.gbPsw.TabStop = False
        Me.gbPsw.Text = "[ Dados do SGBD ]"
        Me.gbPsw.Visible = False
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(15, 23)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(49, 13)
        Me.Label135.TabIndex = 0
        Me.Label135.Text = "Servidor:"
        '
        'labelServidor
        '
        Me.labelServidor.BackColor = System.Drawing.Color.Transparent
        Me.labelServidor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labelServidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelServidor.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.labelServidor.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.labelServidor.ImageKey = "(none)"
        Me.labelServidor.ImageList = Me.ImgLstBandeiras
        Me.labelServidor.Location = New System.Drawing.Point(67, 19)
        Me.labelServidor.Name = "labelServidor"
        Me.labelServidor.Size = New System.Drawing.Size(127, 20)
        Me.labelServidor.TabIndex = 1
        Me.labelServidor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelSenha
        '
        Me.labelSenha.BackColor = System.Drawing.Color.Transparent
        Me.labelSenha.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labelSenha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelSenha.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.labelSenha.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.labelSenha.ImageKey = "(none)"
        Me.labelSenha.ImageList = Me.ImgLstBandeiras
        Me.labelSenha.Location = New System.Drawing.Point(67, 83)
        Me.labelSenha.Name = "labelSenha"
        Me.labelSenha.Size = New System.Drawing.Size(127, 20)
        Me.labelSenha.TabIndex = 7
        Me.labelSenha.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(26, 45)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(35, 13)
        Me.Label138.TabIndex = 2
        Me.Label138.Text = "Porta:"
        '
        'lblpsw
        '
        Me.lblpsw.AutoSize = True
        Me.lblpsw.Location = New System.Drawing.Point(15, 87)
        Me.lblpsw.Name = "lblpsw"
        Me.lblpsw.Size = New System.Drawing.Size(41, 13)
        Me.lblpsw.TabIndex = 6
        Me.lblpsw.Text = "Senha:"
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(15, 67)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(46, 13)
        Me.Label137.TabIndex = 4
        Me.Label137.Text = "Usuário:"
        '
        'labelusuario
        '
        Me.labelusuario.BackColor = System.Drawing.Color.Transparent
        Me.labelusuario.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labelusuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelusuario.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.labelusuario.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.labelusuario.ImageKey = "(none)"
        Me.labelusuario.ImageList = Me.ImgLstBandeiras
        Me.labelusuario.Location = New System.Drawing.Point(67, 63)
        Me.labelusuario.Name = "labelusuario"
        Me.labelusuario.Size = New System.Drawing.Size(127, 20)
        Me.labelusuario.TabIndex = 5
        Me.labelusuario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelporta
        '
        Me.labelporta.BackColor = System.Drawing.Color.Transparent
        Me.labelporta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labelporta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelporta.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.labelporta.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.labelporta.ImageKey = "(none)"
        Me.labelporta.ImageList = Me.ImgLstBandeiras
        Me.labelporta.Location = New System.Drawing.Point(67, 41)
        Me.labelporta.Name = "labelporta"
        Me.labelporta.Size = New System.Drawing.Size(46, 20)
        Me.labelporta.TabIndex = 3
        Me.labelporta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkmostrarplaca
        '
        Me.chkmostrarplaca.AutoSize = True
        Me.chkmostrarplaca.Location = New System.Drawing.Point(130, 185)
        Me.chkmostrarplaca.Name = "chkmostrarplaca"
        Me.chkmostrarplaca.Size = New System.Drawing.Size(53, 17)
        Me.chkmostrarplaca.TabIndex = 22
        Me.chkmostrarplaca.Text = "Placa"
        Me.chkmostrarplaca.UseVisualStyleBackColor = True
        '
        'chkmostraroperadora
        '
        Me.chkmostraroperadora.AutoSize = True
        Me.chkmostraroperadora.Location = New System.Drawing.Point(334, 166)
        Me.chkmostraroperadora.Name = "chkmostraroperadora"
        Me.chkmostraroperadora.Size = New System.Drawing.Size(107, 17)
        Me.chkmostraroperadora.TabIndex = 25
        Me.chkmostraroperadora.Text = "Nome Operadora"
        Me.chkmostraroperadora.UseVisualStyleBackColor = True
        '
        'chkmostrarnivelcomb
        '
        Me.chkmostrarnivelcomb.AutoSize = True
        Me.chkmostrarnivelcomb.Location = New System.Drawing.Point(334, 185)
        Me.chkmostrarnivelcomb.Name = "chkmostrarnivelcomb"
        Me.chkmostrarnivelcomb.Size = New System.Drawing.Size(114, 17)
        Me.chkmostrarnivelcomb.TabIndex = 26
        Me.chkmostrarnivelcomb.Text = "Nível Combustível"
        Me.chkmostrarnivelcomb.UseVisualStyleBackColor = True
        '
        'chkmostrarhodometro
        '
        Me.chkmostrarhodometro.AutoSize = True
        Me.chkmostrarhodometro.Location = New System.Drawing.Point(224, 185)
        Me.chkmostrarhodometro.Name = "chkmostrarhodometro"
        Me.chkmostrarhodometro.Size = New System.Drawing.Size(72, 17)
        Me.chkmostrarhodometro.TabIndex = 24
        Me.chkmostrarhodometro.TabStop = False
        Me.chkmostrarhodometro.Text = "Odômetro"
        Me.chkmostrarhodometro.UseVisualStyleBackColor = True
        '
        'chkecf
        '
        Me.chkecf.AutoSize = True
        Me.chkecf.Location = New System.Drawing.Point(258, 39)
        Me.chkecf.Name = "chkecf"
        Me.chkecf.Size = New System.Drawing.Size(211, 17)
        Me.chkecf.TabIndex = 6
        Me.chkecf.TabStop = False
        Me.chkecf.Text = "Utiliza versão fiscal (ECF) - indisponível"
        Me.chkecf.UseVisualStyleBackColor = True
        Me.chkecf.Visible = False
        '
        'chkmostraravarias
        '
        Me.chkmostraravarias.AutoSize = True
        Me.chkmostraravarias.Location = New System.Drawing.Point(15, 185)
        Me.chkmostraravarias.Name = "chkmostraravarias"
        Me.chkmostraravarias.Size = New System.Drawing.Size(112, 17)
        Me.chkmostraravarias.TabIndex = 20
        Me.chkmostraravarias.TabStop = False
        Me.chkmostraravarias.Text = "Avarias Aparentes"
        Me.chkmostraravarias.UseVisualStyleBackColor = True
        '
        'chkmostrarnumero
        '
        Me.chkmostrarnumero.AutoSize = True
        Me.chkmostrarnumero.Location = New System.Drawing.Point(224, 166)
        Me.chkmostrarnumero.Name = "chkmostrarnumero"
        Me.chkmostrarnumero.Size = New System.Drawing.Size(98, 17)
        Me.chkmostrarnumero.TabIndex = 23
        Me.chkmostrarnumero.TabStop = False
        Me.chkmostrarnumero.Text = "Número Celular"
        Me.chkmostrarnumero.UseVisualStyleBackColor = True
        '
        'chkmostrarimei
        '
        Me.chkmostrarimei.AutoSize = True
        Me.chkmostrarimei.Location = New System.Drawing.Point(130, 166)
    End Sub
End Class
