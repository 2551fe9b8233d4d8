Partial Class frmParametros
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()

        Me.Button1.Location = New System.Drawing.Point(265, 61)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 26)
        Me.Button1.TabIndex = 193
        Me.Button1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Button1, "Atenção: O custo de envio de SMS pode dobrar com essa opção ativada")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'chkenviaremailandamento
        '
        Me.chkenviaremailandamento.AutoSize = True
        Me.chkenviaremailandamento.Location = New System.Drawing.Point(123, 116)
        Me.chkenviaremailandamento.Name = "chkenviaremailandamento"
        Me.chkenviaremailandamento.Size = New System.Drawing.Size(198, 17)
        Me.chkenviaremailandamento.TabIndex = 199
        Me.chkenviaremailandamento.TabStop = False
        Me.chkenviaremailandamento.Text = "Enviar e-mail com andamento da OS"
        Me.chkenviaremailandamento.UseVisualStyleBackColor = True
        '
        'btn_help_email
        '
        Me.btn_help_email.Image = My.Resources.Resources.icons8_Help_24
        Me.btn_help_email.Location = New System.Drawing.Point(332, 3)
        Me.btn_help_email.Name = "btn_help_email"
        Me.btn_help_email.Size = New System.Drawing.Size(22, 22)
        Me.btn_help_email.TabIndex = 198
        Me.ToolTip1.SetToolTip(Me.btn_help_email, "Dicas sobre o envio de e-mails")
        Me.btn_help_email.UseVisualStyleBackColor = True
        '
        'chkusassl
        '
        Me.chkusassl.AutoSize = True
        Me.chkusassl.Location = New System.Drawing.Point(9, 116)
        Me.chkusassl.Name = "chkusassl"
        Me.chkusassl.Size = New System.Drawing.Size(87, 17)
        Me.chkusassl.TabIndex = 194
        Me.chkusassl.TabStop = False
        Me.chkusassl.Text = "Habilitar SSL"
        Me.chkusassl.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(3, 10)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(105, 13)
        Me.Label50.TabIndex = 70
        Me.Label50.Text = "Envio de E-mails:"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(6, 30)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(74, 13)
        Me.Label51.TabIndex = 71
        Me.Label51.Text = "SMTP Server:"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(6, 52)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(38, 13)
        Me.Label52.TabIndex = 73
        Me.Label52.Text = "E-mail:"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(6, 74)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(76, 13)
        Me.Label53.TabIndex = 75
        Me.Label53.Text = "Usuário e-mail:"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(6, 96)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(71, 13)
        Me.Label54.TabIndex = 77
        Me.Label54.Text = "Senha e-mail:"
        '
        'chkenviarsms
        '
        Me.chkenviarsms.AutoSize = True
        Me.chkenviarsms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkenviarsms.Location = New System.Drawing.Point(9, 144)
        Me.chkenviarsms.Name = "chkenviarsms"
        Me.chkenviarsms.Size = New System.Drawing.Size(117, 17)
        Me.chkenviarsms.TabIndex = 17
        Me.chkenviarsms.TabStop = False
        Me.chkenviarsms.Text = "Enviar SMS via:"
        Me.chkenviarsms.UseVisualStyleBackColor = True
        '
        'txtsmtpserver
        '
        Me.txtsmtpserver.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtsmtpserver.Location = New System.Drawing.Point(123, 26)
        Me.txtsmtpserver.MaxLength = 50
        Me.txtsmtpserver.Name = "txtsmtpserver"
        Me.txtsmtpserver.Size = New System.Drawing.Size(144, 20)
        Me.txtsmtpserver.TabIndex = 72
        '
        'txtemail
        '
        Me.txtemail.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtemail.Location = New System.Drawing.Point(123, 48)
        Me.txtemail.MaxLength = 70
        Me.txtemail.Name = "txtemail"
        Me.txtemail.Size = New System.Drawing.Size(231, 20)
        Me.txtemail.TabIndex = 74
        '
        'txtusuarioemail
        '
        Me.txtusuarioemail.Location = New System.Drawing.Point(123, 70)
        Me.txtusuarioemail.MaxLength = 70
        Me.txtusuarioemail.Name = "txtusuarioemail"
        Me.txtusuarioemail.Size = New System.Drawing.Size(231, 20)
        Me.txtusuarioemail.TabIndex = 76
        '
        'txtsenhaemail
        '
        Me.txtsenhaemail.Location = New System.Drawing.Point(123, 92)
        Me.txtsenhaemail.MaxLength = 20
        Me.txtsenhaemail.Name = "txtsenhaemail"
        Me.txtsenhaemail.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtsenhaemail.Size = New System.Drawing.Size(231, 20)
        Me.txtsenhaemail.TabIndex = 78
        '
        'txtPortaSmtp
        '
        Me.txtPortaSmtp.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtPortaSmtp.Location = New System.Drawing.Point(321, 26)
        Me.txtPortaSmtp.MaxLength = 4
        Me.txtPortaSmtp.Name = "txtPortaSmtp"
        Me.txtPortaSmtp.Size = New System.Drawing.Size(33, 20)
        Me.txtPortaSmtp.TabIndex = 73
        Me.txtPortaSmtp.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(287, 30)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 13)
        Me.Label14.TabIndex = 187
        Me.Label14.Text = "Porta:"
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.chkconcluirospendentepeca)
        Me.TabPage11.Controls.Add(Me.Label206)
        Me.TabPage11.Controls.Add(Me.chkpermitirinclusaoprodutoorc)
        Me.TabPage11.Controls.Add(Me.chkpermitirinclusaoprodutoserv)
        Me.TabPage11.Controls.Add(Me.chkinibirADOrcProdutos)
        Me.TabPage11.Controls.Add(Me.chkinibirADOrcServicos)
        Me.TabPage11.Controls.Add(Me.chkpermitiraltcondpgtoos)
        Me.TabPage11.Controls.Add(Me.chkpermitiraltcondpgtovendas)
        Me.TabPage11.Controls.Add(Me.chkpermitirvendaaprazoconsumidor)
        Me.TabPage11.Controls.Add(Me.chkbloqvendaestoquezero)
        Me.TabPage11.Controls.Add(Me.chkbloqorcamentoestoquezero)
        Me.TabPage11.Controls.Add(Me.chkNaoMostrarValorProdutos)
        Me.TabPage11.Controls.Add(Me.chksolicitarsenhavendedor)
        Me.TabPage11.Controls.Add(Me.chkmostrarhorario)
        Me.TabPage11.Controls.Add(Me.chkCaixaObrigatorio)
        Me.TabPage11.Controls.Add(Me.chkfecharvendaaposorcamento)
        Me.TabPage11.Controls.Add(Me.chkvalidarcpfcnpj)
        Me.TabPage11.Controls.Add(Me.chkpagamentocomissaomensal)
        Me.TabPage11.Controls.Add(Me.mskdiaspgtocomissao)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(378, 292)
        Me.TabPage11.TabIndex = 2
        Me.TabPage11.Text = "CheckList"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'chkconcluirospendentepeca
        '
        Me.chkconcluirospendentepeca.AutoSize = True
        Me.chkconcluirospendentepeca.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkconcluirospendentepeca.Location = New System.Drawing.Point(6, 256)
        Me.chkconcluirospendentepeca.Name = "chkconcluirospendentepeca"
        Me.chkconcluirospendentepeca.Size = New System.Drawing.Size(272, 17)
        Me.chkconcluirospendentepeca.TabIndex = 207
        Me.chkconcluirospendentepeca.TabStop = False
        Me.chkconcluirospendentepeca.Text = "Permitir a conclusão de OS com pendência de peças"
        Me.ToolTip1.SetToolTip(Me.chkconcluirospendentepeca, "Deixe DESMARCADO caso queira que o sistema nao permita a conclusão da OS se exist" & _
        "ir pendência de peças (estoque = 0)")
        Me.chkconcluirospendentepeca.UseVisualStyleBackColor = True
        '
        'Label206
        '
        Me.Label206.AutoSize = True
        Me.Label206.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label206.Location = New System.Drawing.Point(232, 37)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(90, 13)
        Me.Label206.TabIndex = 206
        Me.Label206.Text = "Qtd. Dias p/ pgto:"
        '
        'chkpermitirinclusaoprodutoorc
        '
        Me.chkpermitirinclusaoprodutoorc.AutoSize = True
        Me.chkpermitirinclusaoprodutoorc.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkpermitirinclusaoprodutoorc.Location = New System.Drawing.Point(6, 239)
        Me.chkpermitirinclusaoprodutoorc.Name = "chkpermitirinclusaoprodutoorc"
        Me.chkpermitirinclusaoprodutoorc.Size = New System.Drawing.Size(357, 17)
        Me.chkpermitirinclusaoprodutoorc.TabIndex = 205
        Me.chkpermitirinclusaoprodutoorc.Text = "Permitir inclusão de produtos não cadastrados em Orçamento Produtos"
        Me.ToolTip1.SetToolTip(Me.chkpermitirinclusaoprodutoorc, "Marque se desejar permitir a inclusão RESUMIDA de produtos não cadastrados durant" & _
        "e orçamento/vendas de produtos")
        Me.chkpermitirinclusaoprodutoorc.UseVisualStyleBackColor = True
        '
        'chkpermitirinclusaoprodutoserv
        '
        Me.chkpermitirinclusaoprodutoserv.AutoSize = True
        Me.chkpermitirinclusaoprodutoserv.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkpermitirinclusaoprodutoserv.Location = New System.Drawing.Point(6, 222)
        Me.chkpermitirinclusaoprodutoserv.Name = "chkpermitirinclusaoprodutoserv"
        Me.chkpermitirinclusaoprodutoserv.Size = New System.Drawing.Size(355, 17)
        Me.chkpermitirinclusaoprodutoserv.TabIndex = 204
        Me.chkpermitirinclusaoprodutoserv.Text = "Permitir inclusão de produtos não cadastrados em Orçamento Serviços"
        Me.ToolTip1.SetToolTip(Me.chkpermitirinclusaoprodutoserv, "Marque se desejar permitir a inclusão RESUMIDA de produtos não cadastrados durant" & _
        "e orçamento de serviços")
        Me.chkpermitirinclusaoprodutoserv.UseVisualStyleBackColor = True
        '
        'chkinibirADOrcProdutos
        '
        Me.chkinibirADOrcProdutos.AutoSize = True
        Me.chkinibirADOrcProdutos.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkinibirADOrcProdutos.Location = New System.Drawing.Point(6, 206)
        Me.chkinibirADOrcProdutos.Name = "chkinibirADOrcProdutos"
        Me.chkinibirADOrcProdutos.Size = New System.Drawing.Size(336, 17)
        Me.chkinibirADOrcProdutos.TabIndex = 203
        Me.chkinibirADOrcProdutos.TabStop = False
        Me.chkinibirADOrcProdutos.Text = "Não mostrar Acréscimos e Descontos nos orçamentos de Produtos"
        Me.ToolTip1.SetToolTip(Me.chkinibirADOrcProdutos, "Deixe marcado caso queira inibir o detalhamento dos acréscimos e descontos na imp" & _
        "ressão do orçamento de Produtos")
        Me.chkinibirADOrcProdutos.UseVisualStyleBackColor = True
        '
        'chkinibirADOrcServicos
        '
        Me.chkinibirADOrcServicos.AutoSize = True
        Me.chkinibirADOrcServicos.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkinibirADOrcServicos.Location = New System.Drawing.Point(6, 189)
        Me.chkinibirADOrcServicos.Name = "chkinibirADOrcServicos"
        Me.chkinibirADOrcServicos.Size = New System.Drawing.Size(334, 17)
        Me.chkinibirADOrcServicos.TabIndex = 202
        Me.chkinibirADOrcServicos.TabStop = False
        Me.chkinibirADOrcServicos.Text = "Não mostrar Acréscimos e Descontos nos orçamentos de Serviços"
        Me.ToolTip1.SetToolTip(Me.chkinibirADOrcServicos, "Deixe marcado caso queira inibir o detalhamento dos acréscimos e descontos na imp" & _
        "ressão do orçamento de Serviços")
        Me.chkinibirADOrcServicos.UseVisualStyleBackColor = True
        '
        'chkpermitiraltcondpgtoos
        '
        Me.chkpermitiraltcondpgtoos.AutoSize = True
        Me.chkpermitiraltcondpgtoos.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkpermitiraltcondpgtoos.Location = New System.Drawing.Point(6, 172)
        Me.chkpermitiraltcondpgtoos.Name = "chkpermitiraltcondpgtoos"
        Me.chkpermitiraltcondpgtoos.Size = New System.Drawing.Size(318, 17)
        Me.chkpermitiraltcondpgtoos.TabIndex = 201
        Me.chkpermitiraltcondpgtoos.TabStop = False
        Me.chkpermitiraltcondpgtoos.Text = "Permitir alterar condições de pagamento na entrega do serviço"
        Me.ToolTip1.SetToolTip(Me.chkpermitiraltcondpgtoos, "Deixe marcado caso deseje permitir que o operador possa alterar a condição de pag" & _
        "amento do orçamento aprovado no momento da entrega do serviço")
        Me.chkpermitiraltcondpgtoos.UseVisualStyleBackColor = True
        '
        'chkpermitiraltcondpgtovendas
        '
        Me.chkpermitiraltcondpgtovendas.AutoSize = True
        Me.chkpermitiraltcondpgtovendas.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkpermitiraltcondpgtovendas.Location = New System.Drawing.Point(6, 155)
        Me.chkpermitiraltcondpgtovendas.Name = "chkpermitiraltcondpgtovendas"
        Me.chkpermitiraltcondpgtovendas.Size = New System.Drawing.Size(334, 17)
        Me.chkpermitiraltcondpgtovendas.TabIndex = 200
        Me.chkpermitiraltcondpgtovendas.TabStop = False
        Me.chkpermitiraltcondpgtovendas.Text = "Permitir alterar condições de pagamento no fechamento da venda"
        Me.ToolTip1.SetToolTip(Me.chkpermitiraltcondpgtovendas, "Deixe marcado caso deseje permitir que o operador possa alterar a condição de pag" & _
        "amento constante no orçamento no momento do fechamento da venda")
        Me.chkpermitiraltcondpgtovendas.UseVisualStyleBackColor = True
        '
        'chkpermitirvendaaprazoconsumidor
        '
        Me.chkpermitirvendaaprazoconsumidor.AutoSize = True
        Me.chkpermitirvendaaprazoconsumidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkpermitirvendaaprazoconsumidor.Location = New System.Drawing.Point(6, 138)
        Me.chkpermitirvendaaprazoconsumidor.Name = "chkpermitirvendaaprazoconsumidor"
        Me.chkpermitirvendaaprazoconsumidor.Size = New System.Drawing.Size(333, 17)
        Me.chkpermitirvendaaprazoconsumidor.TabIndex = 199
        Me.chkpermitirvendaaprazoconsumidor.TabStop = False
        Me.chkpermitirvendaaprazoconsumidor.Text = "Permitir venda a prazo para cliente CONSUMIDOR (sem cadastro)"
        Me.ToolTip1.SetToolTip(Me.chkpermitirvendaaprazoconsumidor, "Deixe marcado caso deseje permitir venda a prazo para clientes sem cadastro espec" & _
        "ífico")
        Me.chkpermitirvendaaprazoconsumidor.UseVisualStyleBackColor = True
        '
        'chkbloqvendaestoquezero
        '
        Me.chkbloqvendaestoquezero.AutoSize = True
        Me.chkbloqvendaestoquezero.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbloqvendaestoquezero.Location = New System.Drawing.Point(6, 121)
        Me.chkbloqvendaestoquezero.Name = "chkbloqvendaestoquezero"
        Me.chkbloqvendaestoquezero.Size = New System.Drawing.Size(280, 17)
        Me.chkbloqvendaestoquezero.TabIndex = 198
        Me.chkbloqvendaestoquezero.TabStop = False
        Me.chkbloqvendaestoquezero.Text = "Bloquear venda de produtos com estoque igual a zero"
        Me.ToolTip1.SetToolTip(Me.chkbloqvendaestoquezero, "Deixe marcado caso queira que o sistema não permita a venda de produtos com esto" & _
        "que menor ou igual a zero")
        Me.chkbloqvendaestoquezero.UseVisualStyleBackColor = True
        '
        'chkbloqorcamentoestoquezero
        '
        Me.chkbloqorcamentoestoquezero.AutoSize = True
        Me.chkbloqorcamentoestoquezero.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbloqorcamentoestoquezero.Location = New System.Drawing.Point(6, 104)
        Me.chkbloqorcamentoestoquezero.Name = "chkbloqorcamentoestoquezero"
        Me.chkbloqorcamentoestoquezero.Size = New System.Drawing.Size(299, 17)
        Me.chkbloqorcamentoestoquezero.TabIndex = 197
        Me.chkbloqorcamentoestoquezero.TabStop = False
        Me.chkbloqorcamentoestoquezero.Text = "Bloquear orçamento de produtos com estoque igual a zero"
        Me.ToolTip1.SetToolTip(Me.chkbloqorcamentoestoquezero, "Deixe marcado caso queira que o sistema não permita a emissão de orçamentos de pr" & _
        "odutos com estoque menor ou igual a zero")
        Me.chkbloqorcamentoestoquezero.UseVisualStyleBackColor = True
        '
        'chkNaoMostrarValorProdutos
        '
        Me.chkNaoMostrarValorProdutos.AutoSize = True
        Me.chkNaoMostrarValorProdutos.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNaoMostrarValorProdutos.Location = New System.Drawing.Point(6, 274)
        Me.chkNaoMostrarValorProdutos.Name = "chkNaoMostrarValorProdutos"
        Me.chkNaoMostrarValorProdutos.Size = New System.Drawing.Size(292, 17)
        Me.chkNaoMostrarValorProdutos.TabIndex = 196
        Me.chkNaoMostrarValorProdutos.TabStop = False
        Me.chkNaoMostrarValorProdutos.Text = "Não mostrar valor dos produtos nos orçamentos das OSs"
        Me.chkNaoMostrarValorProdutos.UseVisualStyleBackColor = True
        Me.chkNaoMostrarValorProdutos.Visible = False
        '
        'chksolicitarsenhavendedor
        '
        Me.chksolicitarsenhavendedor.AutoSize = True
        Me.chksolicitarsenhavendedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chksolicitarsenhavendedor.Location = New System.Drawing.Point(6, 87)
        Me.chksolicitarsenhavendedor.Name = "chksolicitarsenhavendedor"
        Me.chksolicitarsenhavendedor.Size = New System.Drawing.Size(279, 17)
        Me.chksolicitarsenhavendedor.TabIndex = 195
        Me.chksolicitarsenhavendedor.TabStop = False
        Me.chksolicitarsenhavendedor.Text = "Solicitar senha do vendedor na confirmação da venda"
        Me.chksolicitarsenhavendedor.UseVisualStyleBackColor = True
        '
        'chkmostrarhorario
        '
        Me.chkmostrarhorario.AutoSize = True
        Me.chkmostrarhorario.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkmostrarhorario.Location = New System.Drawing.Point(6, 70)
        Me.chkmostrarhorario.Name = "chkmostrarhorario"
        Me.chkmostrarhorario.Size = New System.Drawing.Size(289, 17)
        Me.chkmostrarhorario.TabIndex = 80
        Me.chkmostrarhorario.TabStop = False
        Me.chkmostrarhorario.Text = "Mostrar tempo gasto no orçamento de serviços impresso"
        Me.chkmostrarhorario.UseVisualStyleBackColor = True
        '
        'chkCaixaObrigatorio
        '
        Me.chkCaixaObrigatorio.AutoSize = True
        Me.chkCaixaObrigatorio.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCaixaObrigatorio.Location = New System.Drawing.Point(6, 53)
        Me.chkCaixaObrigatorio.Name = "chkCaixaObrigatorio"
        Me.chkCaixaObrigatorio.Size = New System.Drawing.Size(243, 17)
        Me.chkCaixaObrigatorio.TabIndex = 194
        Me.chkCaixaObrigatorio.TabStop = False
        Me.chkCaixaObrigatorio.Text = "Obrigar abertura e fechamento do Caixa Diário"
        Me.chkCaixaObrigatorio.UseVisualStyleBackColor = True
        '
        'chkfecharvendaaposorcamento
        '
        Me.chkfecharvendaaposorcamento.AutoSize = True
        Me.chkfecharvendaaposorcamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfecharvendaaposorcamento.Location = New System.Drawing.Point(6, 2)
        Me.chkfecharvendaaposorcamento.Name = "chkfecharvendaaposorcamento"
        Me.chkfecharvendaaposorcamento.Size = New System.Drawing.Size(169, 17)
        Me.chkfecharvendaaposorcamento.TabIndex = 4
        Me.chkfecharvendaaposorcamento.TabStop = False
        Me.chkfecharvendaaposorcamento.Text = "Fechar venda após orçamento"
        Me.chkfecharvendaaposorcamento.UseVisualStyleBackColor = True
        '
        'chkvalidarcpfcnpj
        '
        Me.chkvalidarcpfcnpj.AutoSize = True
        Me.chkvalidarcpfcnpj.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkvalidarcpfcnpj.Location = New System.Drawing.Point(6, 19)
        Me.chkvalidarcpfcnpj.Name = "chkvalidarcpfcnpj"
        Me.chkvalidarcpfcnpj.Size = New System.Drawing.Size(110, 17)
        Me.chkvalidarcpfcnpj.TabIndex = 5
        Me.chkvalidarcpfcnpj.Text = "Validar CPF/CNPJ"
        Me.chkvalidarcpfcnpj.UseVisualStyleBackColor = True
        '
        'chkpagamentocomissaomensal
        '
        Me.chkpagamentocomissaomensal.AutoSize = True
        Me.chkpagamentocomissaomensal.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkpagamentocomissaomensal.Location = New System.Drawing.Point(6, 36)
        Me.chkpagamentocomissaomensal.Name = "chkpagamentocomissaomensal"
        Me.chkpagamentocomissaomensal.Size = New System.Drawing.Size(203, 17)
        Me.chkpagamentocomissaomensal.TabIndex = 11
        Me.chkpagamentocomissaomensal.Text = "Pagar comissão ""n"" dias após evento"
        Me.chkpagamentocomissaomensal.UseVisualStyleBackColor = True
        '
        'mskdiaspgtocomissao
        '
        Me.mskdiaspgtocomissao.Location = New System.Drawing.Point(342, 34)
        Me.mskdiaspgtocomissao.Mask = "00"
        Me.mskdiaspgtocomissao.Name = "mskdiaspgtocomissao"
        Me.mskdiaspgtocomissao.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskdiaspgtocomissao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskdiaspgtocomissao.Size = New System.Drawing.Size(23, 20)
        Me.mskdiaspgtocomissao.TabIndex = 12
        Me.mskdiaspgtocomissao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.txtlinkconsultaweb)
        Me.TabPage17.Controls.Add(Me.Label164)
        Me.TabPage17.Controls.Add(Me.Label162)
        Me.TabPage17.Controls.Add(Me.mskidempresaweb)
        Me.TabPage17.Controls.Add(Me.lblvalidadechave)
        Me.TabPage17.Controls.Add(Me.Label163)
        Me.TabPage17.Controls.Add(Me.chkenviarosw)
        Me.TabPage17.Controls.Add(Me.btnAtuweb)
        Me.TabPage17.Controls.Add(Me.Label161)
        Me.TabPage17.Controls.Add(Me.lbllogoW)
        Me.TabPage17.Controls.Add(Me.mskdataadesao)
        Me.TabPage17.Controls.Add(Me.txtcontatoW)
        Me.TabPage17.Controls.Add(Me.txtchaveacessoW)
        Me.TabPage17.Controls.Add(Me.txtcodigoW)
        Me.TabPage17.Location = New System.Drawing.Point(4, 22)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage17.Size = New System.Drawing.Size(378, 292)
        Me.TabPage17.TabIndex = 3
        Me.TabPage17.Text = "Web"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'txtlinkconsultaweb
        '
        Me.txtlinkconsultaweb.Location = New System.Drawing.Point(14, 178)
        Me.txtlinkconsultaweb.MaxLength = 255
        Me.txtlinkconsultaweb.Name = "txtlinkconsultaweb"
        Me.txtlinkconsultaweb.Size = New System.Drawing.Size(311, 20)
        Me.txtlinkconsultaweb.TabIndex = 146
        Me.txtlinkconsultaweb.TabStop = False
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(11, 159)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(187, 13)
        Me.Label164.TabIndex = 145
        Me.Label164.Text = "Link para consulta da OS pelo cliente:"
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(11, 119)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(157, 13)
        Me.Label162.TabIndex = 143
        Me.Label162.Text = "ID da empresa no serviço Web:"
        '
        'mskidempresaweb
        '
        Me.mskidempresaweb.Location = New System.Drawing.Point(14, 135)
        Me.mskidempresaweb.Name = "mskidempresaweb"
        Me.mskidempresaweb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskidempresaweb.Size = New System.Drawing.Size(49, 20)
        Me.mskidempresaweb.TabIndex = 144
        Me.mskidempresaweb.TabStop = False
        Me.mskidempresaweb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.mskidempresaweb, "Informe o ID fornecido juntamente com a chave")
        '
        'lblvalidadechave
        '
        Me.lblvalidadechave.BackColor = System.Drawing.Color.Transparent
        Me.lblvalidadechave.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblvalidadechave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvalidadechave.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblvalidadechave.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblvalidadechave.ImageKey = "(none)"
        Me.lblvalidadechave.ImageList = Me.ImgLstBandeiras
        Me.lblvalidadechave.Location = New System.Drawing.Point(216, 133)
        Me.lblvalidadechave.Name = "lblvalidadechave"
        Me.lblvalidadechave.Size = New System.Drawing.Size(109, 20)
        Me.lblvalidadechave.TabIndex = 142
        Me.lblvalidadechave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Location = New System.Drawing.Point(213, 119)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(51, 13)
        Me.Label163.TabIndex = 141
        Me.Label163.Text = "Validade:"
        '
        'chkenviarosw
        '
        Me.chkenviarosw.AutoSize = True
        Me.chkenviarosw.Location = New System.Drawing.Point(14, 10)
        Me.chkenviarosw.Name = "chkenviarosw"
        Me.chkenviarosw.Size = New System.Drawing.Size(137, 17)
        Me.chkenviarosw.TabIndex = 140
        Me.chkenviarosw.TabStop = False
        Me.chkenviarosw.Text = "Atualizar OS na internet"
        Me.ToolTip1.SetToolTip(Me.chkenviarosw, "Selecione caso deseje que os andamentos dos serviços sejam atualizados na interne" & _
        "t para que seu cliente possa consultá-los")
        Me.chkenviarosw.UseVisualStyleBackColor = True
        '
        'btnAtuweb
        '
        Me.btnAtuweb.Location = New System.Drawing.Point(268, 12)
        Me.btnAtuweb.Name = "btnAtuweb"
        Me.btnAtuweb.Size = New System.Drawing.Size(58, 23)
        Me.btnAtuweb.TabIndex = 139
        Me.btnAtuweb.TabStop = False
        Me.btnAtuweb.Text = "Atualizar"
        Me.btnAtuweb.UseVisualStyleBackColor = True
        Me.btnAtuweb.Visible = False
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Location = New System.Drawing.Point(11, 32)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(79, 13)
        Me.Label161.TabIndex = 138
        Me.Label161.Text = "Chave internet:"
        '
        'lbllogoW
        '
        Me.lbllogoW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllogoW.Location = New System.Drawing.Point(295, 223)
        Me.lbllogoW.Name = "lbllogoW"
        Me.lbllogoW.Size = New System.Drawing.Size(44, 17)
        Me.lbllogoW.TabIndex = 137
        Me.lbllogoW.Visible = False
        '
        'mskdataadesao
        '
        Me.mskdataadesao.Location = New System.Drawing.Point(222, 220)
        Me.mskdataadesao.Mask = "00/00/0000"
        Me.mskdataadesao.Name = "mskdataadesao"
        Me.mskdataadesao.Size = New System.Drawing.Size(69, 20)
        Me.mskdataadesao.TabIndex = 64
        Me.mskdataadesao.ValidatingType = GetType(Date)
        Me.mskdataadesao.Visible = False
        '
        'txtcontatoW
        '
        Me.txtcontatoW.Location = New System.Drawing.Point(116, 220)
        Me.txtcontatoW.Name = "txtcontatoW"
        Me.txtcontatoW.Size = New System.Drawing.Size(100, 20)
        Me.txtcontatoW.TabIndex = 2
        Me.txtcontatoW.Visible = False
        '
        'txtchaveacessoW
        '
        Me.txtchaveacessoW.Location = New System.Drawing.Point(14, 47)
        Me.txtchaveacessoW.MaxLength = 250
        Me.txtchaveacessoW.Multiline = True
        Me.txtchaveacessoW.Name = "txtchaveacessoW"
        Me.txtchaveacessoW.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtchaveacessoW.Size = New System.Drawing.Size(312, 65)
        Me.txtchaveacessoW.TabIndex = 1
        Me.txtchaveacessoW.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txtchaveacessoW, "Cole aqui seu registro para utilizar o serviço de consulta posição da OS na inter" & _
        "net")
        '
        'txtcodigoW
        '
        Me.txtcodigoW.Location = New System.Drawing.Point(10, 220)
        Me.txtcodigoW.Name = "txtcodigoW"
        Me.txtcodigoW.Size = New System.Drawing.Size(100, 20)
        Me.txtcodigoW.TabIndex = 0
        Me.txtcodigoW.Visible = False
        '
        'TabPage19
        '
        Me.TabPage19.Controls.Add(Me.chkmanterarquivolocal)
        Me.TabPage19.Controls.Add(Me.btn_help_ftp)
        Me.TabPage19.Controls.Add(Me.txtpastaarquivosservidor)
        Me.TabPage19.Controls.Add(Me.txtcaminhoraizftp)
        Me.TabPage19.Controls.Add(Me.Label204)
        Me.TabPage19.Controls.Add(Me.Label205)
        Me.TabPage19.Controls.Add(Me.txtsenhaftp)
        Me.TabPage19.Controls.Add(Me.Label203)
        Me.TabPage19.Controls.Add(Me.txtftpserver)
        Me.TabPage19.Controls.Add(Me.Label200)
        Me.TabPage19.Controls.Add(Me.Label201)
        Me.TabPage19.Controls.Add(Me.txtusuarioftp)
        Me.TabPage19.Controls.Add(Me.Label202)
        Me.TabPage19.Controls.Add(Me.chkbackupftp)
        Me.TabPage19.Location = New System.Drawing.Point(4, 22)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage19.Size = New System.Drawing.Size(378, 292)
        Me.TabPage19.TabIndex = 4
        Me.TabPage19.Text = "Backup"
        Me.TabPage19.UseVisualStyleBackColor = True
        '
        'chkmanterarquivolocal
        '
        Me.chkmanterarquivolocal.AutoSize = True
        Me.chkmanterarquivolocal.Location = New System.Drawing.Point(9, 259)
        Me.chkmanterarquivolocal.Name = "chkmanterarquivolocal"
        Me.chkmanterarquivolocal.Size = New System.Drawing.Size(136, 17)
        Me.chkmanterarquivolocal.TabIndex = 200
        Me.chkmanterarquivolocal.TabStop = False
        Me.chkmanterarquivolocal.Text = "Manter uma cópia local"
        Me.ToolTip1.SetToolTip(Me.chkmanterarquivolocal, "Selecione caso deseje que os andamentos dos serviços sejam atualizados na interne" & _
        "t para que seu cliente possa consultá-los")
        Me.chkmanterarquivolocal.UseVisualStyleBackColor = True
        '
        'btn_help_ftp
        '
        Me.btn_help_ftp.Image = My.Resources.Resources.icons8_Help_24
        Me.btn_help_ftp.Location = New System.Drawing.Point(335, 12)
        Me.btn_help_ftp.Name = "btn_help_ftp"
        Me.btn_help_ftp.Size = New System.Drawing.Size(22, 22)
        Me.btn_help_ftp.TabIndex = 199
        Me.ToolTip1.SetToolTip(Me.btn_help_ftp, "Dicas sobre o envio de cópias de segurança para um arquivo FTP")
        Me.btn_help_ftp.UseVisualStyleBackColor = True
        '
        'txtpastaarquivosservidor
        '
        Me.txtpastaarquivosservidor.Enabled = False
        Me.txtpastaarquivosservidor.Location = New System.Drawing.Point(20, 233)
        Me.txtpastaarquivosservidor.MaxLength = 100
        Me.txtpastaarquivosservidor.Name = "txtpastaarquivosservidor"
        Me.txtpastaarquivosservidor.Size = New System.Drawing.Size(331, 20)
        Me.txtpastaarquivosservidor.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtpastaarquivosservidor, "Pasta complementar onde ficarão os arquivos enviados")
        '
        'txtcaminhoraizftp
        '
        Me.txtcaminhoraizftp.Enabled = False
        Me.txtcaminhoraizftp.Location = New System.Drawing.Point(20, 194)
        Me.txtcaminhoraizftp.MaxLength = 100
        Me.txtcaminhoraizftp.Name = "txtcaminhoraizftp"
        Me.txtcaminhoraizftp.Size = New System.Drawing.Size(331, 20)
        Me.txtcaminhoraizftp.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtcaminhoraizftp, "Descrição da pasta raiz para envio dos arquivos PDF")
        '
        'Label204
        '
        Me.Label204.AutoSize = True
        Me.Label204.Location = New System.Drawing.Point(21, 178)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(79, 13)
        Me.Label204.TabIndex = 8
        Me.Label204.Text = "Pasta raiz FTP:"
        '
        'Label205
        '
        Me.Label205.AutoSize = True
        Me.Label205.Location = New System.Drawing.Point(21, 217)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(80, 13)
        Me.Label205.TabIndex = 10
        Me.Label205.Text = "Pasta arquivos:"
        '
        'txtsenhaftp
        '
        Me.txtsenhaftp.Enabled = False
        Me.txtsenhaftp.Location = New System.Drawing.Point(20, 155)
        Me.txtsenhaftp.MaxLength = 20
        Me.txtsenhaftp.Name = "txtsenhaftp"
        Me.txtsenhaftp.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtsenhaftp.Size = New System.Drawing.Size(171, 20)
        Me.txtsenhaftp.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtsenhaftp, "Senha do usuário FTP, fornecido pelo provedor.")
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.Location = New System.Drawing.Point(21, 140)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(41, 13)
        Me.Label203.TabIndex = 6
        Me.Label203.Text = "Senha:"
        '
        'txtftpserver
        '
        Me.txtftpserver.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtftpserver.Enabled = False
        Me.txtftpserver.Location = New System.Drawing.Point(20, 75)
        Me.txtftpserver.MaxLength = 50
        Me.txtftpserver.Name = "txtftpserver"
        Me.txtftpserver.Size = New System.Drawing.Size(171, 20)
        Me.txtftpserver.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtftpserver, "Nome ou IP do servidor de FTP. Fornecido pelo provedor do serviço/hospedagem")
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Location = New System.Drawing.Point(21, 57)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(72, 13)
        Me.Label200.TabIndex = 2
        Me.Label200.Text = "Servidor FTP:"
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label201.Location = New System.Drawing.Point(6, 36)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(145, 13)
        Me.Label201.TabIndex = 1
        Me.Label201.Text = "Enviar os arquivos para:"
        '
        'txtusuarioftp
        '
        Me.txtusuarioftp.Enabled = False
        Me.txtusuarioftp.Location = New System.Drawing.Point(20, 117)
        Me.txtusuarioftp.MaxLength = 70
        Me.txtusuarioftp.Name = "txtusuarioftp"
        Me.txtusuarioftp.Size = New System.Drawing.Size(171, 20)
        Me.txtusuarioftp.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtusuarioftp, "Nome do usuário FTP, fornecido pelo provedor.")
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.Location = New System.Drawing.Point(21, 102)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(46, 13)
        Me.Label202.TabIndex = 4
        Me.Label202.Text = "Usuário:"
        '
        'chkbackupftp
        '
        Me.chkbackupftp.AutoSize = True
        Me.chkbackupftp.Location = New System.Drawing.Point(6, 12)
        Me.chkbackupftp.Name = "chkbackupftp"
        Me.chkbackupftp.Size = New System.Drawing.Size(288, 17)
        Me.chkbackupftp.TabIndex = 0
        Me.chkbackupftp.TabStop = False
        Me.chkbackupftp.Text = "Fazer cópia de segurança em servidor FTP (na internet)"
        Me.ToolTip1.SetToolTip(Me.chkbackupftp, "Selecione caso deseje que os andamentos dos serviços sejam atualizados na interne" & _
        "t para que seu cliente possa consultá-los")
        Me.chkbackupftp.UseVisualStyleBackColor = True
        '
        'lblcodcontabilcompensacaovale
        '
        Me.lblcodcontabilcompensacaovale.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodcontabilcompensacaovale.Location = New System.Drawing.Point(195, 388)
        Me.lblcodcontabilcompensacaovale.Name = "lblcodcontabilcompensacaovale"
        Me.lblcodcontabilcompensacaovale.Size = New System.Drawing.Size(10, 18)
        Me.lblcodcontabilcompensacaovale.TabIndex = 50
        Me.lblcodcontabilcompensacaovale.Visible = False
        '
        'cbocodcontabilcompensacaovale
        '
        Me.cbocodcontabilcompensacaovale.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbocodcontabilcompensacaovale.FormattingEnabled = True
        Me.cbocodcontabilcompensacaovale.Location = New System.Drawing.Point(209, 391)
        Me.cbocodcontabilcompensacaovale.Name = "cbocodcontabilcompensacaovale"
        Me.cbocodcontabilcompensacaovale.Size = New System.Drawing.Size(220, 20)
        Me.cbocodcontabilcompensacaovale.TabIndex = 51
        Me.ToolTip1.SetToolTip(Me.cbocodcontabilcompensacaovale, "Informe o código ligado à compensação de vales")
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(15, 393)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(170, 13)
        Me.Label117.TabIndex = 49
        Me.Label117.Text = "Cod. contábil compensação vales:"
        '
        'lblcodcontabilvales
        '
        Me.lblcodcontabilvales.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodcontabilvales.Location = New System.Drawing.Point(195, 365)
        Me.lblcodcontabilvales.Name = "lblcodcontabilvales"
        Me.lblcodcontabilvales.Size = New System.Drawing.Size(10, 18)
        Me.lblcodcontabilvales.TabIndex = 47
        Me.lblcodcontabilvales.Visible = False
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(438, 329)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(111, 13)
        Me.Label59.TabIndex = 59
        Me.Label59.Text = "Usuários Abert. Caixa:"
        '
        'cbocodcontabilvales
        '
        Me.cbocodcontabilvales.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbocodcontabilvales.FormattingEnabled = True
        Me.cbocodcontabilvales.Location = New System.Drawing.Point(209, 369)
        Me.cbocodcontabilvales.Name = "cbocodcontabilvales"
        Me.cbocodcontabilvales.Size = New System.Drawing.Size(220, 20)
        Me.cbocodcontabilvales.TabIndex = 48
        Me.ToolTip1.SetToolTip(Me.cbocodcontabilvales, "Informe o código ligado aos vales ou adiantamento ao empregados")
        '
        'cboaberturacaixa
        '
        Me.cboaberturacaixa.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboaberturacaixa.FormattingEnabled = True
        Me.cboaberturacaixa.Items.AddRange(New Object() {"0 - Apenas Supervisor", "1 - Supervisor e Caixa"})
        Me.cboaberturacaixa.Location = New System.Drawing.Point(557, 325)
        Me.cboaberturacaixa.Name = "cboaberturacaixa"
        Me.cboaberturacaixa.Size = New System.Drawing.Size(254, 20)
        Me.cboaberturacaixa.TabIndex = 60
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(15, 371)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(174, 13)
        Me.Label116.TabIndex = 46
        Me.Label116.Text = "Cod. contábil vales/adiantamentos:"
        '
        'lbliddefeito
        '
        Me.lbliddefeito.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbliddefeito.Location = New System.Drawing.Point(530, 377)
        Me.lbliddefeito.Name = "lbliddefeito"
        Me.lbliddefeito.Size = New System.Drawing.Size(10, 18)
        Me.lbliddefeito.TabIndex = 65
        Me.lbliddefeito.Visible = False
        '
        'cboTipoEquipamento
        '
        Me.cboTipoEquipamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTipoEquipamento.FormattingEnabled = True
        Me.cboTipoEquipamento.Location = New System.Drawing.Point(557, 348)
        Me.cboTipoEquipamento.Name = "cboTipoEquipamento"
        Me.cboTipoEquipamento.Size = New System.Drawing.Size(254, 20)
        Me.cboTipoEquipamento.TabIndex = 63
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(438, 375)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(99, 13)
        Me.Label84.TabIndex = 64
        Me.Label84.Text = "Defeito Padrão OS:"
        '
        'lblCodTipoEquipamento
        '
        Me.lblCodTipoEquipamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodTipoEquipamento.Location = New System.Drawing.Point(540, 354)
        Me.lblCodTipoEquipamento.Name = "lblCodTipoEquipamento"
        Me.lblCodTipoEquipamento.Size = New System.Drawing.Size(10, 18)
        Me.lblCodTipoEquipamento.TabIndex = 62
        Me.lblCodTipoEquipamento.Visible = False
        '
        'cboDefeitoPadrao
        '
        Me.cboDefeitoPadrao.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDefeitoPadrao.FormattingEnabled = True
        Me.cboDefeitoPadrao.Location = New System.Drawing.Point(557, 371)
        Me.cboDefeitoPadrao.Name = "cboDefeitoPadrao"
        Me.cboDefeitoPadrao.Size = New System.Drawing.Size(254, 20)
        Me.cboDefeitoPadrao.TabIndex = 66
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(438, 352)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(120, 13)
        Me.Label82.TabIndex = 61
        Me.Label82.Text = "Produto Padrão OS: "
        '
        'lblcodcontabilfrete
        '
        Me.lblcodcontabilfrete.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodcontabilfrete.Location = New System.Drawing.Point(195, 341)
        Me.lblcodcontabilfrete.Name = "lblcodcontabilfrete"
        Me.lblcodcontabilfrete.Size = New System.Drawing.Size(10, 18)
        Me.lblcodcontabilfrete.TabIndex = 44
        Me.lblcodcontabilfrete.Visible = False
        '
        'cbocodcontabilfretes
        '
        Me.cbocodcontabilfretes.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbocodcontabilfretes.FormattingEnabled = True
        Me.cbocodcontabilfretes.Location = New System.Drawing.Point(209, 347)
        Me.cbocodcontabilfretes.Name = "cbocodcontabilfretes"
        Me.cbocodcontabilfretes.Size = New System.Drawing.Size(220, 20)
        Me.cbocodcontabilfretes.TabIndex = 45
        Me.ToolTip1.SetToolTip(Me.cbocodcontabilfretes, "Informe o código ligado ao frete pago na compra de produtos (entradas no estoque)" & _
        "")
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(15, 349)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(176, 13)
        Me.Label78.TabIndex = 43
        Me.Label78.Text = "Cod. contábil frete aquisição prods.:"
        '
        'lblcodcontabilaquisicaoprodutos
        '
        Me.lblcodcontabilaquisicaoprodutos.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodcontabilaquisicaoprodutos.Location = New System.Drawing.Point(181, 318)
        Me.lblcodcontabilaquisicaoprodutos.Name = "lblcodcontabilaquisicaoprodutos"
        Me.lblcodcontabilaquisicaoprodutos.Size = New System.Drawing.Size(24, 18)
        Me.lblcodcontabilaquisicaoprodutos.TabIndex = 41
        Me.lblcodcontabilaquisicaoprodutos.Visible = False
        '
        'cbocodcontabilaquisicaoprodutos
        '
        Me.cbocodcontabilaquisicaoprodutos.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbocodcontabilaquisicaoprodutos.FormattingEnabled = True
        Me.cbocodcontabilaquisicaoprodutos.Location = New System.Drawing.Point(209, 325)
        Me.cbocodcontabilaquisicaoprodutos.Name = "cbocodcontabilaquisicaoprodutos"
        Me.cbocodcontabilaquisicaoprodutos.Size = New System.Drawing.Size(220, 20)
        Me.cbocodcontabilaquisicaoprodutos.TabIndex = 42
        Me.ToolTip1.SetToolTip(Me.cbocodcontabilaquisicaoprodutos, "Informe o código ligado à aquisição de produtos para estoque")
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(15, 327)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(164, 13)
        Me.Label76.TabIndex = 40
        Me.Label76.Text = "Cod. contábil aquisição produtos:"
        '
        'lblcodcontabilprestacaoservicos
        '
        Me.lblcodcontabilprestacaoservicos.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodcontabilprestacaoservicos.Location = New System.Drawing.Point(181, 296)
        Me.lblcodcontabilprestacaoservicos.Name = "lblcodcontabilprestacaoservicos"
        Me.lblcodcontabilprestacaoservicos.Size = New System.Drawing.Size(24, 18)
        Me.lblcodcontabilprestacaoservicos.TabIndex = 38
        Me.lblcodcontabilprestacaoservicos.Visible = False
        '
        'cbocodcontabilprestacaoservicos
        '
        Me.cbocodcontabilprestacaoservicos.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbocodcontabilprestacaoservicos.FormattingEnabled = True
        Me.cbocodcontabilprestacaoservicos.Location = New System.Drawing.Point(209, 303)
        Me.cbocodcontabilprestacaoservicos.Name = "cbocodcontabilprestacaoservicos"
        Me.cbocodcontabilprestacaoservicos.Size = New System.Drawing.Size(220, 20)
        Me.cbocodcontabilprestacaoservicos.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.cbocodcontabilprestacaoservicos, "Informe o código ligado à prestação de serviço")
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(15, 305)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(164, 13)
        Me.Label74.TabIndex = 37
        Me.Label74.Text = "Cod. contábil prestação serviços:"
        '
        'lblcodcodformapgcheque
        '
        Me.lblcodcodformapgcheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodcodformapgcheque.Location = New System.Drawing.Point(181, 275)
        Me.lblcodcodformapgcheque.Name = "lblcodcodformapgcheque"
        Me.lblcodcodformapgcheque.Size = New System.Drawing.Size(24, 18)
        Me.lblcodcodformapgcheque.TabIndex = 35
        Me.lblcodcodformapgcheque.Visible = False
        '
        'lblcodcodformapgdinheiro
        '
        Me.lblcodcodformapgdinheiro.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodcodformapgdinheiro.Location = New System.Drawing.Point(181, 254)
        Me.lblcodcodformapgdinheiro.Name = "lblcodcodformapgdinheiro"
        Me.lblcodcodformapgdinheiro.Size = New System.Drawing.Size(24, 18)
        Me.lblcodcodformapgdinheiro.TabIndex = 32
        Me.lblcodcodformapgdinheiro.Visible = False
        '
        'lblcodclienteconsumidor
        '
        Me.lblcodclienteconsumidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodclienteconsumidor.Location = New System.Drawing.Point(181, 179)
        Me.lblcodclienteconsumidor.Name = "lblcodclienteconsumidor"
        Me.lblcodclienteconsumidor.Size = New System.Drawing.Size(24, 18)
        Me.lblcodclienteconsumidor.TabIndex = 24
        Me.lblcodclienteconsumidor.Visible = False
        '
        'lblcodcontabilvendaavista
        '
        Me.lblcodcontabilvendaavista.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodcontabilvendaavista.Location = New System.Drawing.Point(181, 154)
        Me.lblcodcontabilvendaavista.Name = "lblcodcontabilvendaavista"
        Me.lblcodcontabilvendaavista.Size = New System.Drawing.Size(24, 18)
        Me.lblcodcontabilvendaavista.TabIndex = 20
        Me.lblcodcontabilvendaavista.Visible = False
        '
        'lblcodcondicaopgtoavista
        '
        Me.lblcodcondicaopgtoavista.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodcondicaopgtoavista.Location = New System.Drawing.Point(181, 130)
        Me.lblcodcondicaopgtoavista.Name = "lblcodcondicaopgtoavista"
        Me.lblcodcondicaopgtoavista.Size = New System.Drawing.Size(24, 18)
        Me.lblcodcondicaopgtoavista.TabIndex = 17
        Me.lblcodcondicaopgtoavista.Visible = False
        '
        'lblcodcondicaopgpadrao
        '
        Me.lblcodcondicaopgpadrao.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodcondicaopgpadrao.Location = New System.Drawing.Point(181, 106)
        Me.lblcodcondicaopgpadrao.Name = "lblcodcondicaopgpadrao"
        Me.lblcodcondicaopgpadrao.Size = New System.Drawing.Size(24, 18)
        Me.lblcodcondicaopgpadrao.TabIndex = 14
        Me.lblcodcondicaopgpadrao.Visible = False
        '
        'lblrptnfservicos
        '
        Me.lblrptnfservicos.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblrptnfservicos.Location = New System.Drawing.Point(747, 58)
        Me.lblrptnfservicos.Name = "lblrptnfservicos"
        Me.lblrptnfservicos.Size = New System.Drawing.Size(24, 13)
        Me.lblrptnfservicos.TabIndex = 4
        Me.lblrptnfservicos.Visible = False
        '
        'lblrptcompvendas
        '
        Me.lblrptcompvendas.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblrptcompvendas.Location = New System.Drawing.Point(709, 58)
        Me.lblrptcompvendas.Name = "lblrptcompvendas"
        Me.lblrptcompvendas.Size = New System.Drawing.Size(24, 13)
        Me.lblrptcompvendas.TabIndex = 3
        Me.lblrptcompvendas.Visible = False
        '
        'lblrptorcvendas
        '
        Me.lblrptorcvendas.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblrptorcvendas.Location = New System.Drawing.Point(671, 58)
        Me.lblrptorcvendas.Name = "lblrptorcvendas"
        Me.lblrptorcvendas.Size = New System.Drawing.Size(24, 13)
        Me.lblrptorcvendas.TabIndex = 2
        Me.lblrptorcvendas.Visible = False
        '
        'lblrptorcservicos
        '
        Me.lblrptorcservicos.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblrptorcservicos.Location = New System.Drawing.Point(633, 58)
        Me.lblrptorcservicos.Name = "lblrptorcservicos"
        Me.lblrptorcservicos.Size = New System.Drawing.Size(24, 13)
        Me.lblrptorcservicos.TabIndex = 1
        Me.lblrptorcservicos.Visible = False
        '
        'lblrptos
        '
        Me.lblrptos.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblrptos.Location = New System.Drawing.Point(595, 58)
        Me.lblrptos.Name = "lblrptos"
        Me.lblrptos.Size = New System.Drawing.Size(24, 13)
        Me.lblrptos.TabIndex = 0
        Me.lblrptos.Visible = False
        '
        'txtpathimagens
        '
        Me.txtpathimagens.Location = New System.Drawing.Point(209, 413)
        Me.txtpathimagens.MaxLength = 255
        Me.txtpathimagens.Name = "txtpathimagens"
        Me.txtpathimagens.Size = New System.Drawing.Size(220, 20)
        Me.txtpathimagens.TabIndex = 53
        Me.ToolTip1.SetToolTip(Me.txtpathimagens, "Pasta a ser utilizada pelo sistema caso a pasta temporária do usuário apresente e" & _
        "rro (""x"" nas imagens). Informe nomes sem acentos e/ou espaços. Coloque ""/"" no final")
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(15, 415)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(155, 13)
        Me.Label57.TabIndex = 52
        Me.Label57.Text = "Pasta temporária para imagens:"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(264, 85)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(120, 13)
        Me.Label48.TabIndex = 11
        Me.Label48.Text = "Prazo garantia serviços:"
        '
        'mskgarantiaservicosdias
        '
        Me.mskgarantiaservicosdias.Location = New System.Drawing.Point(384, 80)
        Me.mskgarantiaservicosdias.Name = "mskgarantiaservicosdias"
        Me.mskgarantiaservicosdias.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskgarantiaservicosdias.Size = New System.Drawing.Size(45, 20)
        Me.mskgarantiaservicosdias.TabIndex = 12
        Me.mskgarantiaservicosdias.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(15, 283)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(139, 13)
        Me.Label37.TabIndex = 34
        Me.Label37.Text = "Cod. forma de pgto cheque:"
        '
        'cbocodformapgcheque
        '
        Me.cbocodformapgcheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbocodformapgcheque.FormattingEnabled = True
        Me.cbocodformapgcheque.Location = New System.Drawing.Point(209, 281)
        Me.cbocodformapgcheque.Name = "cbocodformapgcheque"
        Me.cbocodformapgcheque.Size = New System.Drawing.Size(220, 20)
        Me.cbocodformapgcheque.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.cbocodformapgcheque, "Informe a condição de pagamento que representa o recebimento em Cheque")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(263, 39)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(72, 13)
        Me.Label34.TabIndex = 6
        Me.Label34.Text = "Multa padrão:"
        '
        'mskmultapadrao
        '
        Me.mskmultapadrao.Location = New System.Drawing.Point(384, 34)
        Me.mskmultapadrao.Name = "mskmultapadrao"
        Me.mskmultapadrao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskmultapadrao.Size = New System.Drawing.Size(45, 20)
        Me.mskmultapadrao.TabIndex = 7
        Me.mskmultapadrao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(263, 17)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(71, 13)
        Me.Label33.TabIndex = 2
        Me.Label33.Text = "Juros padrão:"
        '
        'mskjurospadrao
        '
        Me.mskjurospadrao.Location = New System.Drawing.Point(384, 12)
        Me.mskjurospadrao.Name = "mskjurospadrao"
        Me.mskjurospadrao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskjurospadrao.Size = New System.Drawing.Size(45, 20)
        Me.mskjurospadrao.TabIndex = 3
        Me.mskjurospadrao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(15, 261)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(140, 13)
        Me.Label29.TabIndex = 31
        Me.Label29.Text = "Cod. forma de pgto dinheiro:"
        '
        'cbocodformapgdinheiro
        '
        Me.cbocodformapgdinheiro.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbocodformapgdinheiro.FormattingEnabled = True
        Me.cbocodformapgdinheiro.Location = New System.Drawing.Point(209, 259)
        Me.cbocodformapgdinheiro.Name = "cbocodformapgdinheiro"
        Me.cbocodformapgdinheiro.Size = New System.Drawing.Size(220, 20)
        Me.cbocodformapgdinheiro.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.cbocodformapgdinheiro, "Informe a condição de pagamento que representa o recebimento em Dinheiro")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(14, 239)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(186, 13)
        Me.Label30.TabIndex = 28
        Me.Label30.Text = "Cod. contábil comissão sobre vendas:"
        '
        'cbocodcontabilcomissaovenda
        '
        Me.cbocodcontabilcomissaovenda.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbocodcontabilcomissaovenda.FormattingEnabled = True
        Me.cbocodcontabilcomissaovenda.Location = New System.Drawing.Point(209, 237)
        Me.cbocodcontabilcomissaovenda.Name = "cbocodcontabilcomissaovenda"
        Me.cbocodcontabilcomissaovenda.Size = New System.Drawing.Size(220, 20)
        Me.cbocodcontabilcomissaovenda.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.cbocodcontabilcomissaovenda, "Informe o código utilizado para comissões sobre venda de produtos")
        '
        'cbocodcontabilcomissaoos
        '
        Me.cbocodcontabilcomissaoos.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbocodcontabilcomissaoos.FormattingEnabled = True
        Me.cbocodcontabilcomissaoos.Location = New System.Drawing.Point(209, 215)
        Me.cbocodcontabilcomissaoos.Name = "cbocodcontabilcomissaoos"
        Me.cbocodcontabilcomissaoos.Size = New System.Drawing.Size(220, 20)
        Me.cbocodcontabilcomissaoos.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.cbocodcontabilcomissaoos, "Informe o código utilizado para comissões sobre serviços")
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(15, 195)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(131, 13)
        Me.Label32.TabIndex = 22
        Me.Label32.Text = "Cliente ""consumidor final"":"
        '
        'cbocodclienteconsumidor
        '
        Me.cbocodclienteconsumidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbocodclienteconsumidor.FormattingEnabled = True
        Me.cbocodclienteconsumidor.Location = New System.Drawing.Point(209, 193)
        Me.cbocodclienteconsumidor.Name = "cbocodclienteconsumidor"
        Me.cbocodclienteconsumidor.Size = New System.Drawing.Size(220, 20)
        Me.cbocodclienteconsumidor.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.cbocodclienteconsumidor, "Informe qual é o cliente Consumidor padrão. Aquele que será usado inicialmente em " & _
        "todas as OSs, vendas, orçamentos. Usado para quando o cliente não quiser fornece" & _
        "r seus dados")
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(15, 173)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(149, 13)
        Me.Label27.TabIndex = 19
        Me.Label27.Text = "Cod. contábil venda produtos:"
        '
        'cbocodcontabilvendaavista
        '
        Me.cbocodcontabilvendaavista.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbocodcontabilvendaavista.FormattingEnabled = True
        Me.cbocodcontabilvendaavista.Location = New System.Drawing.Point(209, 171)
        Me.cbocodcontabilvendaavista.Name = "cbocodcontabilvendaavista"
        Me.cbocodcontabilvendaavista.Size = New System.Drawing.Size(220, 20)
        Me.cbocodcontabilvendaavista.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.cbocodcontabilvendaavista, "Informe o código ligado à venda de produtos")
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(15, 151)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(113, 13)
        Me.Label26.TabIndex = 16
        Me.Label26.Text = "Condição pgto à vista:"
        '
    End Sub

End Class
