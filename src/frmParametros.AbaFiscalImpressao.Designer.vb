Partial Class frmParametros
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        TabPage2.Controls.Add(Label115)
        TabPage2.Controls.Add(Label99)
        TabPage2.Controls.Add(Label100)
        TabPage2.Controls.Add(Label96)
        TabPage2.Controls.Add(Label97)
        TabPage2.Controls.Add(Label94)
        TabPage2.Controls.Add(Label95)
        TabPage2.Controls.Add(mskaliqipi)
        TabPage2.Controls.Add(Label92)
        TabPage2.Controls.Add(Label93)
        TabPage2.Controls.Add(mskaliqicms)
        TabPage2.Controls.Add(chkpreencherhorario)
        TabPage2.Controls.Add(chkanexarxml)
        TabPage2.Controls.Add(txtserienfescan)
        TabPage2.Controls.Add(Label91)
        TabPage2.Controls.Add(txtserienfe)
        TabPage2.Controls.Add(Label90)
        TabPage2.Controls.Add(Label89)
        TabPage2.Controls.Add(Label88)
        TabPage2.Controls.Add(cboambientenfe)
        TabPage2.Controls.Add(Label71)
        TabPage2.Controls.Add(cboenquadestadual)
        TabPage2.Controls.Add(Label20)
        TabPage2.Controls.Add(Label21)
        TabPage2.Controls.Add(mskaliquotaissqnpadrao)
        TabPage2.Controls.Add(chkreterinsssaida)
        TabPage2.Controls.Add(chkreterinssentrada)
        TabPage2.Controls.Add(Label19)
        TabPage2.Controls.Add(cboformatributacao)
        TabPage2.Controls.Add(Label18)
        TabPage2.Controls.Add(cboenquadfederal)
        TabPage2.Controls.Add(Label16)
        TabPage2.Controls.Add(Label17)
        TabPage2.Controls.Add(mskaliqcontribsocial)
        TabPage2.Controls.Add(mskaliqcofins)
        TabPage2.Controls.Add(mskaliqpis)
        TabPage2.Controls.Add(Label11)
        TabPage2.Controls.Add(Label10)
        TabPage2.Controls.Add(Label86)
        TabPage2.Controls.Add(mskaliqirrf)
        TabPage2.Controls.Add(chkusalistadeservicos)
        TabPage2.Controls.Add(chkdms)
        TabPage2.Controls.Add(chksubstitutotributariomunicipal)
        TabPage2.Controls.Add(chkprestaservicos)
        TabPage2.Controls.Add(chkcreditoipi)
        TabPage2.Location = New System.Drawing.Point(4, 22)
        TabPage2.Name = "TabPage2"
        TabPage2.Padding = New System.Windows.Forms.Padding(3)
        TabPage2.Size = New System.Drawing.Size(824, 460)
        TabPage2.TabIndex = 1
        TabPage2.Text = "Dados Contábeis/Fiscais"
        TabPage2.UseVisualStyleBackColor = True
        '
        'txtmsgcumpomfiscal
        '
        Me.txtmsgcumpomfiscal.Location = New System.Drawing.Point(153, 354)
        Me.txtmsgcumpomfiscal.MaxLength = 255
        Me.txtmsgcumpomfiscal.Multiline = True
        Me.txtmsgcumpomfiscal.Name = "txtmsgcumpomfiscal"
        Me.txtmsgcumpomfiscal.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtmsgcumpomfiscal.Size = New System.Drawing.Size(358, 49)
        Me.txtmsgcumpomfiscal.TabIndex = 148
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(6, 369)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(114, 13)
        Me.Label69.TabIndex = 147
        Me.Label69.Text = "Rodapé Cupom Fiscal:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(174, 180)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(389, 16)
        Me.Label15.TabIndex = 101
        Me.Label15.Text = "VERSÃO FISCAL NÃO DISPONÍVEL/DESCONTINUADA"
        '
        'txtinscmunicipalst
        '
        Me.txtinscmunicipalst.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtinscmunicipalst.Location = New System.Drawing.Point(455, 159)
        Me.txtinscmunicipalst.MaxLength = 14
        Me.txtinscmunicipalst.Name = "txtinscmunicipalst"
        Me.txtinscmunicipalst.Size = New System.Drawing.Size(79, 20)
        Me.txtinscmunicipalst.TabIndex = 100
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(329, 164)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(114, 13)
        Me.Label13.TabIndex = 99
        Me.Label13.Text = "Insc. Municipal Subst.:"
        '
        'txtversaonfe
        '
        Me.txtversaonfe.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtversaonfe.Location = New System.Drawing.Point(387, 228)
        Me.txtversaonfe.MaxLength = 7
        Me.txtversaonfe.Name = "txtversaonfe"
        Me.txtversaonfe.Size = New System.Drawing.Size(79, 20)
        Me.txtversaonfe.TabIndex = 98
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(287, 232)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 13)
        Me.Label12.TabIndex = 97
        Me.Label12.Text = "Verão da NFe:"
        '
        'txtinfcplpadrao
        '
        Me.txtinfcplpadrao.Location = New System.Drawing.Point(491, 253)
        Me.txtinfcplpadrao.MaxLength = 5000
        Me.txtinfcplpadrao.Multiline = True
        Me.txtinfcplpadrao.Name = "txtinfcplpadrao"
        Me.txtinfcplpadrao.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtinfcplpadrao.Size = New System.Drawing.Size(288, 93)
        Me.txtinfcplpadrao.TabIndex = 96
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(488, 232)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(184, 13)
        Me.Label115.TabIndex = 95
        Me.Label115.Text = "Informações complementares padrão:"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(470, 335)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(15, 13)
        Me.Label99.TabIndex = 94
        Me.Label99.Text = "%"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(286, 335)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(131, 13)
        Me.Label100.TabIndex = 92
        Me.Label100.Text = "Alíquota  padrão COFINS:"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(470, 308)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(15, 13)
        Me.Label96.TabIndex = 91
        Me.Label96.Text = "%"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(286, 308)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(109, 13)
        Me.Label97.TabIndex = 89
        Me.Label97.Text = "Alíquota  padrão PIS:"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(470, 282)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(15, 13)
        Me.Label94.TabIndex = 88
        Me.Label94.Text = "%"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(286, 282)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(105, 13)
        Me.Label95.TabIndex = 86
        Me.Label95.Text = "Alíquota  padrão IPI:"
        '
        'mskaliqipi
        '
        Me.mskaliqipi.Location = New System.Drawing.Point(417, 278)
        Me.mskaliqipi.Name = "mskaliqipi"
        Me.mskaliqipi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskaliqipi.Size = New System.Drawing.Size(49, 20)
        Me.mskaliqipi.TabIndex = 87
        Me.mskaliqipi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(470, 258)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(15, 13)
        Me.Label92.TabIndex = 85
        Me.Label92.Text = "%"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(286, 258)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(118, 13)
        Me.Label93.TabIndex = 83
        Me.Label93.Text = "Alíquota  padrão ICMS:"
        '
        'mskaliqicms
        '
        Me.mskaliqicms.Location = New System.Drawing.Point(417, 254)
        Me.mskaliqicms.Name = "mskaliqicms"
        Me.mskaliqicms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskaliqicms.Size = New System.Drawing.Size(49, 20)
        Me.mskaliqicms.TabIndex = 84
        Me.mskaliqicms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkpreencherhorario
        '
        Me.chkpreencherhorario.AutoSize = True
        Me.chkpreencherhorario.Location = New System.Drawing.Point(12, 331)
        Me.chkpreencherhorario.Name = "chkpreencherhorario"
        Me.chkpreencherhorario.Size = New System.Drawing.Size(225, 17)
        Me.chkpreencherhorario.TabIndex = 82
        Me.chkpreencherhorario.Text = "Preencher horário de saída da mercadoria"
        Me.chkpreencherhorario.UseVisualStyleBackColor = True
        '
        'chkanexarxml
        '
        Me.chkanexarxml.AutoSize = True
        Me.chkanexarxml.Location = New System.Drawing.Point(12, 308)
        Me.chkanexarxml.Name = "chkanexarxml"
        Me.chkanexarxml.Size = New System.Drawing.Size(262, 17)
        Me.chkanexarxml.TabIndex = 81
        Me.chkanexarxml.Text = "Anexar aquivo XML ao e-mail de envio do DANFE"
        Me.chkanexarxml.UseVisualStyleBackColor = True
        '
        'txtserienfescan
        '
        Me.txtserienfescan.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtserienfescan.Location = New System.Drawing.Point(112, 279)
        Me.txtserienfescan.MaxLength = 7
        Me.txtserienfescan.Name = "txtserienfescan"
        Me.txtserienfescan.Size = New System.Drawing.Size(79, 20)
        Me.txtserienfescan.TabIndex = 80
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(9, 283)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(81, 13)
        Me.Label91.TabIndex = 79
        Me.Label91.Text = "Série do SCAN:"
        '
        'txtserienfe
        '
        Me.txtserienfe.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtserienfe.Location = New System.Drawing.Point(111, 253)
        Me.txtserienfe.MaxLength = 7
        Me.txtserienfe.Name = "txtserienfe"
        Me.txtserienfe.Size = New System.Drawing.Size(79, 20)
        Me.txtserienfe.TabIndex = 78
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(8, 257)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(79, 13)
        Me.Label90.TabIndex = 77
        Me.Label90.Text = "Série de Envio:"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(8, 202)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(364, 13)
        Me.Label89.TabIndex = 76
        Me.Label89.Text = "Configuração da Nota Fiscal Eletrônica - NFe (não disponível):"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(8, 233)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(98, 13)
        Me.Label88.TabIndex = 74
        Me.Label88.Text = "Ambiente de envio:"
        '
        'cboambientenfe
        '
        Me.cboambientenfe.FormattingEnabled = True
        Me.cboambientenfe.Items.AddRange(New Object() {"Teste", "Homologação", "Produção"})
        Me.cboambientenfe.Location = New System.Drawing.Point(112, 229)
        Me.cboambientenfe.Name = "cboambientenfe"
        Me.cboambientenfe.Size = New System.Drawing.Size(150, 21)
        Me.cboambientenfe.TabIndex = 75
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(6, 80)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(128, 13)
        Me.Label71.TabIndex = 72
        Me.Label71.Text = "Enquadramento estadual:"
        '
        'cboenquadestadual
        '
        Me.cboenquadestadual.FormattingEnabled = True
        Me.cboenquadestadual.Items.AddRange(New Object() {"N   - Normal", "ME  - Micro Empresa", "EPP - Empresa de Pequeno Porte"})
        Me.cboenquadestadual.Location = New System.Drawing.Point(153, 76)
        Me.cboenquadestadual.Name = "cboenquadestadual"
        Me.cboenquadestadual.Size = New System.Drawing.Size(358, 21)
        Me.cboenquadestadual.TabIndex = 73
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(508, 139)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(15, 13)
        Me.Label20.TabIndex = 71
        Me.Label20.Text = "%"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(328, 139)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(121, 13)
        Me.Label21.TabIndex = 69
        Me.Label21.Text = "Alíquita  padrão ISSQN:"
        '
        'mskaliquotaissqnpadrao
        '
        Me.mskaliquotaissqnpadrao.Location = New System.Drawing.Point(455, 135)
        Me.mskaliquotaissqnpadrao.Name = "mskaliquotaissqnpadrao"
        Me.mskaliquotaissqnpadrao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskaliquotaissqnpadrao.Size = New System.Drawing.Size(49, 20)
        Me.mskaliquotaissqnpadrao.TabIndex = 70
        Me.mskaliquotaissqnpadrao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkreterinsssaida
        '
        Me.chkreterinsssaida.AutoSize = True
        Me.chkreterinsssaida.Location = New System.Drawing.Point(331, 114)
        Me.chkreterinsssaida.Name = "chkreterinsssaida"
        Me.chkreterinsssaida.Size = New System.Drawing.Size(130, 17)
        Me.chkreterinsssaida.TabIndex = 64
        Me.chkreterinsssaida.Text = "Retem INSS na saída"
        Me.chkreterinsssaida.UseVisualStyleBackColor = True
        '
        'chkreterinssentrada
        '
        Me.chkreterinssentrada.AutoSize = True
        Me.chkreterinssentrada.Location = New System.Drawing.Point(189, 114)
        Me.chkreterinssentrada.Name = "chkreterinssentrada"
        Me.chkreterinssentrada.Size = New System.Drawing.Size(139, 17)
        Me.chkreterinssentrada.TabIndex = 63
        Me.chkreterinssentrada.Text = "Retem INSS na entrada"
        Me.chkreterinssentrada.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 56)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(115, 13)
        Me.Label19.TabIndex = 60
        Me.Label19.Text = "Regime de Tributação:"
        '
        'cboformatributacao
        '
        Me.cboformatributacao.FormattingEnabled = True
        Me.cboformatributacao.Items.AddRange(New Object() {"0 - Não Informado", "1 - Simples Nacional", "2 - Simples Nacional - Excesso de Sublimite da Receita Bruta", "3 - Regime Normal"})
        Me.cboformatributacao.Location = New System.Drawing.Point(153, 52)
        Me.cboformatributacao.Name = "cboformatributacao"
        Me.cboformatributacao.Size = New System.Drawing.Size(358, 21)
        Me.cboformatributacao.TabIndex = 61
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 31)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 13)
        Me.Label18.TabIndex = 58
        Me.Label18.Text = "Enquadramento federal:"
        '
        'cboenquadfederal
        '
        Me.cboenquadfederal.FormattingEnabled = True
        Me.cboenquadfederal.Items.AddRange(New Object() {"N   - Normal", "ME  - Micro Empresa", "EPP - Empresa de Pequeno Porte"})
        Me.cboenquadfederal.Location = New System.Drawing.Point(153, 27)
        Me.cboenquadfederal.Name = "cboenquadfederal"
        Me.cboenquadfederal.Size = New System.Drawing.Size(358, 21)
        Me.cboenquadfederal.TabIndex = 59
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(764, 31)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 13)
        Me.Label16.TabIndex = 57
        Me.Label16.Text = "%"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(646, 31)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 13)
        Me.Label17.TabIndex = 55
        Me.Label17.Text = "Cont.Social:"
        '
        'mskaliqcontribsocial
        '
        Me.mskaliqcontribsocial.Location = New System.Drawing.Point(711, 27)
        Me.mskaliqcontribsocial.Name = "mskaliqcontribsocial"
        Me.mskaliqcontribsocial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskaliqcontribsocial.Size = New System.Drawing.Size(49, 20)
        Me.mskaliqcontribsocial.TabIndex = 69
        Me.mskaliqcontribsocial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'mskaliqcofins
        '
        Me.mskaliqcofins.Location = New System.Drawing.Point(417, 327)
        Me.mskaliqcofins.Name = "mskaliqcofins"
        Me.mskaliqcofins.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskaliqcofins.Size = New System.Drawing.Size(49, 20)
        Me.mskaliqcofins.TabIndex = 54
        Me.mskaliqcofins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'mskaliqpis
        '
        Me.mskaliqpis.Location = New System.Drawing.Point(417, 301)
        Me.mskaliqpis.Name = "mskaliqpis"
        Me.mskaliqpis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskaliqpis.Size = New System.Drawing.Size(49, 20)
        Me.mskaliqpis.TabIndex = 63
        Me.mskaliqpis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(625, 31)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 13)
        Me.Label11.TabIndex = 51
        Me.Label11.Text = "%"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(528, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 48
        Me.Label10.Text = "IRRF:"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(526, 9)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(65, 13)
        Me.Label86.TabIndex = 47
        Me.Label86.Text = "Alíquotas:"
        '
        'mskaliqirrf
        '
        Me.mskaliqirrf.Location = New System.Drawing.Point(572, 27)
        Me.mskaliqirrf.Name = "mskaliqirrf"
        Me.mskaliqirrf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskaliqirrf.Size = New System.Drawing.Size(49, 20)
        Me.mskaliqirrf.TabIndex = 49
        Me.mskaliqirrf.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkusalistadeservicos
        '
        Me.chkusalistadeservicos.AutoSize = True
        Me.chkusalistadeservicos.Location = New System.Drawing.Point(189, 160)
        Me.chkusalistadeservicos.Name = "chkusalistadeservicos"
        Me.chkusalistadeservicos.Size = New System.Drawing.Size(132, 17)
        Me.chkusalistadeservicos.TabIndex = 68
        Me.chkusalistadeservicos.Text = "Utiliza lista de serviços"
        Me.chkusalistadeservicos.UseVisualStyleBackColor = True
        '
        'chkdms
        '
        Me.chkdms.AutoSize = True
        Me.chkdms.Location = New System.Drawing.Point(189, 137)
        Me.chkdms.Name = "chkdms"
        Me.chkdms.Size = New System.Drawing.Size(107, 17)
        Me.chkdms.TabIndex = 67
        Me.chkdms.Text = "Declara via DMS"
        Me.chkdms.UseVisualStyleBackColor = True
        '
        'chksubstitutotributariomunicipal
        '
        Me.chksubstitutotributariomunicipal.AutoSize = True
        Me.chksubstitutotributariomunicipal.Location = New System.Drawing.Point(9, 160)
        Me.chksubstitutotributariomunicipal.Name = "chksubstitutotributariomunicipal"
        Me.chksubstitutotributariomunicipal.Size = New System.Drawing.Size(171, 17)
        Me.chksubstitutotributariomunicipal.TabIndex = 66
        Me.chksubstitutotributariomunicipal.Text = "É substituto tributário municipal"
        Me.chksubstitutotributariomunicipal.UseVisualStyleBackColor = True
        '
        'chkprestaservicos
        '
        Me.chkprestaservicos.AutoSize = True
        Me.chkprestaservicos.Location = New System.Drawing.Point(9, 137)
        Me.chkprestaservicos.Name = "chkprestaservicos"
        Me.chkprestaservicos.Size = New System.Drawing.Size(137, 17)
        Me.chkprestaservicos.TabIndex = 65
        Me.chkprestaservicos.Text = "É prestador de serviços"
        Me.chkprestaservicos.UseVisualStyleBackColor = True
        '
        'chkcreditoipi
        '
        Me.chkcreditoipi.AutoSize = True
        Me.chkcreditoipi.Location = New System.Drawing.Point(9, 114)
        Me.chkcreditoipi.Name = "chkcreditoipi"
        Me.chkcreditoipi.Size = New System.Drawing.Size(123, 17)
        Me.chkcreditoipi.TabIndex = 62
        Me.chkcreditoipi.Text = "Possui crédito de IPI"
        Me.chkcreditoipi.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Label196)
        Me.TabPage4.Controls.Add(mskprazopromessa)
        Me.TabPage4.Controls.Add(Label188)
        Me.TabPage4.Controls.Add(msklimitecreditocliente)
        Me.TabPage4.Controls.Add(Label174)
        Me.TabPage4.Controls.Add(mskmargemdelucropadrao)
        Me.TabPage4.Controls.Add(Label175)
        Me.TabPage4.Controls.Add(msktaxademarcacaopadrao)
        Me.TabPage4.Controls.Add(Label155)
        Me.TabPage4.Controls.Add(btnAtualizarOrc)
        Me.TabPage4.Controls.Add(Label154)
        Me.TabPage4.Controls.Add(mskUltimoOrc)
        Me.TabPage4.Controls.Add(btnAtualizarOS)
        Me.TabPage4.Controls.Add(Label134)
        Me.TabPage4.Controls.Add(mskUltimaOS)
        Me.TabPage4.Controls.Add(lblcodtecnicopadrao)
        Me.TabPage4.Controls.Add(cbocodtecnicopadrao)
        Me.TabPage4.Controls.Add(TabControl2)
        Me.TabPage4.Controls.Add(lblcodcontabilcompensacaovale)
        Me.TabPage4.Controls.Add(cbocodcontabilcompensacaovale)
        Me.TabPage4.Controls.Add(Label117)
        Me.TabPage4.Controls.Add(lblcodcontabilvales)
        Me.TabPage4.Controls.Add(Label59)
        Me.TabPage4.Controls.Add(cbocodcontabilvales)
        Me.TabPage4.Controls.Add(cboaberturacaixa)
        Me.TabPage4.Controls.Add(Label116)
        Me.TabPage4.Controls.Add(lbliddefeito)
        Me.TabPage4.Controls.Add(cboTipoEquipamento)
        Me.TabPage4.Controls.Add(Label84)
        Me.TabPage4.Controls.Add(lblCodTipoEquipamento)
        Me.TabPage4.Controls.Add(cboDefeitoPadrao)
        Me.TabPage4.Controls.Add(Label82)
        Me.TabPage4.Controls.Add(lblcodcontabilfrete)
        Me.TabPage4.Controls.Add(cbocodcontabilfretes)
        Me.TabPage4.Controls.Add(Label78)
        Me.TabPage4.Controls.Add(lblcodcontabilaquisicaoprodutos)
        Me.TabPage4.Controls.Add(cbocodcontabilaquisicaoprodutos)
        Me.TabPage4.Controls.Add(Label76)
        Me.TabPage4.Controls.Add(lblcodcontabilprestacaoservicos)
        Me.TabPage4.Controls.Add(cbocodcontabilprestacaoservicos)
        Me.TabPage4.Controls.Add(Label74)
        Me.TabPage4.Controls.Add(lblcodcodformapgcheque)
        Me.TabPage4.Controls.Add(lblcodcodformapgdinheiro)
        Me.TabPage4.Controls.Add(lblcodclienteconsumidor)
        Me.TabPage4.Controls.Add(lblcodcontabilvendaavista)
        Me.TabPage4.Controls.Add(lblcodcondicaopgtoavista)
        Me.TabPage4.Controls.Add(lblcodcondicaopgpadrao)
        Me.TabPage4.Controls.Add(lblrptnfservicos)
        Me.TabPage4.Controls.Add(lblrptcompvendas)
        Me.TabPage4.Controls.Add(lblrptorcvendas)
        Me.TabPage4.Controls.Add(lblrptorcservicos)
        Me.TabPage4.Controls.Add(lblrptos)
        Me.TabPage4.Controls.Add(txtpathimagens)
        Me.TabPage4.Controls.Add(Label57)
        Me.TabPage4.Controls.Add(Label48)
        Me.TabPage4.Controls.Add(mskgarantiaservicosdias)
        Me.TabPage4.Controls.Add(Label37)
        Me.TabPage4.Controls.Add(cbocodformapgcheque)
        Me.TabPage4.Controls.Add(Label34)
        Me.TabPage4.Controls.Add(mskmultapadrao)
        Me.TabPage4.Controls.Add(Label33)
        Me.TabPage4.Controls.Add(mskjurospadrao)
        Me.TabPage4.Controls.Add(Label29)
        Me.TabPage4.Controls.Add(cbocodformapgdinheiro)
        Me.TabPage4.Controls.Add(Label30)
        Me.TabPage4.Controls.Add(cbocodcontabilcomissaovenda)
        Me.TabPage4.Controls.Add(cbocodcontabilcomissaoos)
        Me.TabPage4.Controls.Add(Label32)
        Me.TabPage4.Controls.Add(cbocodclienteconsumidor)
        Me.TabPage4.Controls.Add(Label27)
        Me.TabPage4.Controls.Add(cbocodcontabilvendaavista)
        Me.TabPage4.Controls.Add(Label26)
        Me.TabPage4.Controls.Add(cbocodcondicaopgtoavista)
        Me.TabPage4.Controls.Add(Label25)
        Me.TabPage4.Controls.Add(cbocodcondicaopgpadrao)
        Me.TabPage4.Controls.Add(Label24)
        Me.TabPage4.Controls.Add(mskprazovalidadeorcamento)
        Me.TabPage4.Controls.Add(Label23)
        Me.TabPage4.Controls.Add(mskqtdmaximaparcelas)
        Me.TabPage4.Controls.Add(Label22)
        Me.TabPage4.Controls.Add(mskfatorsegurancaestoque)
        Me.TabPage4.Controls.Add(lblcodcontabilcomissaoos)
        Me.TabPage4.Controls.Add(lblcodcontabilcomissaovenda)
        Me.TabPage4.Controls.Add(Label31)
        Me.TabPage4.Controls.Add(Label133)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(824, 460)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Parâmetros           "
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.Location = New System.Drawing.Point(299, 107)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(76, 13)
        Me.Label196.TabIndex = 83
        Me.Label196.Text = "Prazo entrega:"
        '
        'mskprazopromessa
        '
        Me.mskprazopromessa.Location = New System.Drawing.Point(384, 103)
        Me.mskprazopromessa.Name = "mskprazopromessa"
        Me.mskprazopromessa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskprazopromessa.Size = New System.Drawing.Size(45, 20)
        Me.mskprazopromessa.TabIndex = 82
        Me.mskprazopromessa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.mskprazopromessa, "Prazo padrão para promessa de entrega do serviço (Prometido para)")
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.Location = New System.Drawing.Point(15, 107)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(185, 13)
        Me.Label188.TabIndex = 81
        Me.Label188.Text = "Limite crédito padrão (novos clientes):"
        '
        'msklimitecreditocliente
        '
        Me.msklimitecreditocliente.Location = New System.Drawing.Point(209, 105)
        Me.msklimitecreditocliente.Name = "msklimitecreditocliente"
        Me.msklimitecreditocliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.msklimitecreditocliente.Size = New System.Drawing.Size(84, 20)
        Me.msklimitecreditocliente.TabIndex = 13
        Me.msklimitecreditocliente.TabStop = False
        Me.msklimitecreditocliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Location = New System.Drawing.Point(264, 61)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(120, 13)
        Me.Label174.TabIndex = 79
        Me.Label174.Text = "Marg. Lucro padrão (%):"
        '
        'mskmargemdelucropadrao
        '
        Me.mskmargemdelucropadrao.Location = New System.Drawing.Point(384, 56)
        Me.mskmargemdelucropadrao.Name = "mskmargemdelucropadrao"
        Me.mskmargemdelucropadrao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskmargemdelucropadrao.Size = New System.Drawing.Size(45, 20)
        Me.mskmargemdelucropadrao.TabIndex = 80
        Me.mskmargemdelucropadrao.TabStop = False
        Me.mskmargemdelucropadrao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(15, 59)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(96, 13)
        Me.Label175.TabIndex = 77
        Me.Label175.Text = "Markup padrão(%):"
        '
        'msktaxademarcacaopadrao
        '
        Me.msktaxademarcacaopadrao.Location = New System.Drawing.Point(209, 57)
        Me.msktaxademarcacaopadrao.Name = "msktaxademarcacaopadrao"
        Me.msktaxademarcacaopadrao.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.msktaxademarcacaopadrao.Size = New System.Drawing.Size(49, 20)
        Me.msktaxademarcacaopadrao.TabIndex = 78
        Me.msktaxademarcacaopadrao.TabStop = False
        Me.msktaxademarcacaopadrao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(450, 413)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(62, 13)
        Me.Label155.TabIndex = 76
        Me.Label155.Text = "Próximo Nº:"
        '
        'btnAtualizarOrc
        '
        Me.btnAtualizarOrc.Location = New System.Drawing.Point(588, 422)
        Me.btnAtualizarOrc.Name = "btnAtualizarOrc"
        Me.btnAtualizarOrc.Size = New System.Drawing.Size(58, 23)
        Me.btnAtualizarOrc.TabIndex = 75
        Me.btnAtualizarOrc.TabStop = False
        Me.btnAtualizarOrc.Text = "Atualizar"
        Me.ToolTip1.SetToolTip(Me.btnAtualizarOrc, "Altera a numeração dos Orçamentos/Vendas - Atenção!")
        Me.btnAtualizarOrc.UseVisualStyleBackColor = True
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Location = New System.Drawing.Point(455, 427)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(66, 13)
        Me.Label154.TabIndex = 73
        Me.Label154.Text = "Orç./Venda:"
        '
        'mskUltimoOrc
        '
        Me.mskUltimoOrc.Location = New System.Drawing.Point(524, 424)
        Me.mskUltimoOrc.Name = "mskUltimoOrc"
        Me.mskUltimoOrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskUltimoOrc.Size = New System.Drawing.Size(60, 20)
        Me.mskUltimoOrc.TabIndex = 74
        Me.mskUltimoOrc.TabStop = False
        Me.mskUltimoOrc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnAtualizarOS
        '
        Me.btnAtualizarOS.Location = New System.Drawing.Point(753, 422)
        Me.btnAtualizarOS.Name = "btnAtualizarOS"
        Me.btnAtualizarOS.Size = New System.Drawing.Size(58, 23)
        Me.btnAtualizarOS.TabIndex = 72
        Me.btnAtualizarOS.TabStop = False
        Me.btnAtualizarOS.Text = "Atualizar"
        Me.ToolTip1.SetToolTip(Me.btnAtualizarOS, "Altera a numeração das Ordens de Serviços - Atenção !")
        Me.btnAtualizarOS.UseVisualStyleBackColor = True
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(654, 427)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(25, 13)
        Me.Label134.TabIndex = 70
        Me.Label134.Text = "OS:"
        '
        'mskUltimaOS
        '
        Me.mskUltimaOS.Location = New System.Drawing.Point(680, 423)
        Me.mskUltimaOS.Name = "mskUltimaOS"
        Me.mskUltimaOS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskUltimaOS.Size = New System.Drawing.Size(70, 20)
        Me.mskUltimaOS.TabIndex = 71
        Me.mskUltimaOS.TabStop = False
        Me.mskUltimaOS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblcodtecnicopadrao
        '
        Me.lblcodtecnicopadrao.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodtecnicopadrao.Location = New System.Drawing.Point(531, 412)
        Me.lblcodtecnicopadrao.Name = "lblcodtecnicopadrao"
        Me.lblcodtecnicopadrao.Size = New System.Drawing.Size(24, 10)
        Me.lblcodtecnicopadrao.TabIndex = 69
        Me.lblcodtecnicopadrao.Visible = False
        '
        'cbocodtecnicopadrao
        '
        Me.cbocodtecnicopadrao.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbocodtecnicopadrao.FormattingEnabled = True
        Me.cbocodtecnicopadrao.Items.AddRange(New Object() {"0 - Apenas Supervisor", "1 - Supervisor e Caixa"})
        Me.cbocodtecnicopadrao.Location = New System.Drawing.Point(557, 394)
        Me.cbocodtecnicopadrao.Name = "cbocodtecnicopadrao"
        Me.cbocodtecnicopadrao.Size = New System.Drawing.Size(254, 20)
        Me.cbocodtecnicopadrao.TabIndex = 68
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage9)
        Me.TabControl2.Controls.Add(Me.TabPage10)
        Me.TabControl2.Controls.Add(Me.TabPage11)
        Me.TabControl2.Controls.Add(Me.TabPage17)
        Me.TabControl2.Controls.Add(Me.TabPage19)
        Me.TabControl2.Location = New System.Drawing.Point(435, 5)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(386, 318)
        Me.TabControl2.TabIndex = 54
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.btnDicacupons)
        Me.TabPage9.Controls.Add(Me.chkcupomclassicoOs)
        Me.TabPage9.Controls.Add(Me.Label195)
        Me.TabPage9.Controls.Add(Me.mskmargemesquerdacupom)
        Me.TabPage9.Controls.Add(Me.chkemitirospreenchida)
        Me.TabPage9.Controls.Add(Me.RadioButton1)
        Me.TabPage9.Controls.Add(Me.rbcupom57mm)
        Me.TabPage9.Controls.Add(Me.chkmostrarqrcodecupom)
        Me.TabPage9.Controls.Add(Me.chkmostrarlogocupom)
        Me.TabPage9.Controls.Add(Me.chkcupomclassico)
        Me.TabPage9.Controls.Add(Me.Label158)
        Me.TabPage9.Controls.Add(Me.cbomostrarcod)
        Me.TabPage9.Controls.Add(Me.Label153)
        Me.TabPage9.Controls.Add(Me.cboImpCupom)
        Me.TabPage9.Controls.Add(Me.Label38)
        Me.TabPage9.Controls.Add(Me.Label70)
        Me.TabPage9.Controls.Add(Me.Label39)
        Me.TabPage9.Controls.Add(Me.Label40)
        Me.TabPage9.Controls.Add(Me.Label42)
        Me.TabPage9.Controls.Add(Me.cborptnfservicos)
        Me.TabPage9.Controls.Add(Me.Label45)
        Me.TabPage9.Controls.Add(Me.cborptos)
        Me.TabPage9.Controls.Add(Me.cborptorcservicos)
        Me.TabPage9.Controls.Add(Me.cborptorcvendas)
        Me.TabPage9.Controls.Add(Me.cborptcompvendas)
        Me.TabPage9.Controls.Add(Me.chkgerarimpressaopdf)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(378, 292)
        Me.TabPage9.TabIndex = 0
        Me.TabPage9.Text = "Impressão"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'btnDicacupons
        '
        Me.btnDicacupons.Image = Global.MileRo.My.Resources.Resources.icons8_Help_24
        Me.btnDicacupons.Location = New System.Drawing.Point(350, 192)
        Me.btnDicacupons.Name = "btnDicacupons"
        Me.btnDicacupons.Size = New System.Drawing.Size(22, 22)
        Me.btnDicacupons.TabIndex = 199
        Me.ToolTip1.SetToolTip(Me.btnDicacupons, "Dicas sobre a impressão de cupons")
        Me.btnDicacupons.UseVisualStyleBackColor = True
        '
        'chkcupomclassicoOs
        '
        Me.chkcupomclassicoOs.AutoSize = True
        Me.chkcupomclassicoOs.Location = New System.Drawing.Point(8, 202)
        Me.chkcupomclassicoOs.Name = "chkcupomclassicoOs"
        Me.chkcupomclassicoOs.Size = New System.Drawing.Size(161, 17)
        Me.chkcupomclassicoOs.TabIndex = 81
        Me.chkcupomclassicoOs.TabStop = False
        Me.chkcupomclassicoOs.Text = "Modelo cupom clássico - OS"
        Me.chkcupomclassicoOs.UseVisualStyleBackColor = True
        '
        'Label195
        '
        Me.Label195.AutoSize = True
        Me.Label195.Location = New System.Drawing.Point(220, 186)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(95, 13)
        Me.Label195.TabIndex = 81
        Me.Label195.Text = "Margem esquerda:"
        Me.Label195.Visible = False
        '
        'mskmargemesquerdacupom
        '
        Me.mskmargemesquerdacupom.Location = New System.Drawing.Point(318, 182)
        Me.mskmargemesquerdacupom.Name = "mskmargemesquerdacupom"
        Me.mskmargemesquerdacupom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskmargemesquerdacupom.Size = New System.Drawing.Size(45, 20)
        Me.mskmargemesquerdacupom.TabIndex = 82
        Me.mskmargemesquerdacupom.TabStop = False
        Me.mskmargemesquerdacupom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mskmargemesquerdacupom.Visible = False
        '
        'chkemitirospreenchida
        '
        Me.chkemitirospreenchida.AutoSize = True
        Me.chkemitirospreenchida.Location = New System.Drawing.Point(8, 146)
        Me.chkemitirospreenchida.Name = "chkemitirospreenchida"
        Me.chkemitirospreenchida.Size = New System.Drawing.Size(135, 17)
        Me.chkemitirospreenchida.TabIndex = 24
        Me.chkemitirospreenchida.TabStop = False
        Me.chkemitirospreenchida.Text = "Imprimir OS preenchida"
        Me.ToolTip1.SetToolTip(Me.chkemitirospreenchida, "Deixe marcado caso queira que a OS seja impressa com dados do orçamento e entrega" &
        "")
        Me.chkemitirospreenchida.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(135, 163)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(104, 17)
        Me.RadioButton1.TabIndex = 23
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Cupom de 80mm"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'rbcupom57mm
        '
        Me.rbcupom57mm.AutoSize = True
        Me.rbcupom57mm.Location = New System.Drawing.Point(8, 163)
        Me.rbcupom57mm.Name = "rbcupom57mm"
        Me.rbcupom57mm.Size = New System.Drawing.Size(121, 17)
        Me.rbcupom57mm.TabIndex = 22
        Me.rbcupom57mm.Text = "Cupom de 57/58mm"
        Me.rbcupom57mm.UseVisualStyleBackColor = True
        '
        'chkmostrarqrcodecupom
        '
        Me.chkmostrarqrcodecupom.AutoSize = True
        Me.chkmostrarqrcodecupom.Location = New System.Drawing.Point(8, 258)
        Me.chkmostrarqrcodecupom.Name = "chkmostrarqrcodecupom"
        Me.chkmostrarqrcodecupom.Size = New System.Drawing.Size(206, 17)
        Me.chkmostrarqrcodecupom.TabIndex = 21
        Me.chkmostrarqrcodecupom.TabStop = False
        Me.chkmostrarqrcodecupom.Text = "Mostrar QRCode no cupom (Produtos)"
        Me.chkmostrarqrcodecupom.UseVisualStyleBackColor = True
        '
        'chkmostrarlogocupom
        '
        Me.chkmostrarlogocupom.AutoSize = True
        Me.chkmostrarlogocupom.Location = New System.Drawing.Point(8, 241)
        Me.chkmostrarlogocupom.Name = "chkmostrarlogocupom"
        Me.chkmostrarlogocupom.Size = New System.Drawing.Size(276, 17)
        Me.chkmostrarlogocupom.TabIndex = 20
        Me.chkmostrarlogocupom.TabStop = False
        Me.chkmostrarlogocupom.Text = "Mostrar logotipo/logomarca no cupom (OS/Produtos)"
        Me.chkmostrarlogocupom.UseVisualStyleBackColor = True
        '
        'chkcupomclassico
        '
        Me.chkcupomclassico.AutoSize = True
        Me.chkcupomclassico.Location = New System.Drawing.Point(8, 185)
        Me.chkcupomclassico.Name = "chkcupomclassico"
        Me.chkcupomclassico.Size = New System.Drawing.Size(188, 17)
        Me.chkcupomclassico.TabIndex = 19
        Me.chkcupomclassico.TabStop = False
        Me.chkcupomclassico.Text = "Modelo cupom clássico - Produtos"
        Me.chkcupomclassico.UseVisualStyleBackColor = True
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Location = New System.Drawing.Point(2, 126)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(78, 13)
        Me.Label158.TabIndex = 16
        Me.Label158.Text = "Mostrar na OS:"
        '
        'cbomostrarcod
        '
        Me.cbomostrarcod.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbomostrarcod.FormattingEnabled = True
        Me.cbomostrarcod.Items.AddRange(New Object() {"Cód. Bidimensional (QR Code)", "Código de Barras", "Número OS", "Nada"})
        Me.cbomostrarcod.Location = New System.Drawing.Point(118, 122)
        Me.cbomostrarcod.Name = "cbomostrarcod"
        Me.cbomostrarcod.Size = New System.Drawing.Size(255, 20)
        Me.cbomostrarcod.TabIndex = 17
        Me.cbomostrarcod.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cbomostrarcod, "Selecione o tipo de etiqueta recortável que deseja imprimir antes do comprovante d" &
        "o cliente")
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Location = New System.Drawing.Point(7, 223)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(99, 13)
        Me.Label153.TabIndex = 14
        Me.Label153.Text = "Impressora cupons:"
        '
        'cboImpCupom
        '
        Me.cboImpCupom.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboImpCupom.FormattingEnabled = True
        Me.cboImpCupom.Location = New System.Drawing.Point(118, 220)
        Me.cboImpCupom.Name = "cboImpCupom"
        Me.cboImpCupom.Size = New System.Drawing.Size(254, 20)
        Me.cboImpCupom.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.cboImpCupom, "Selecione a impressão para impressão de cupons dessa estação de trabalho")
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(4, 11)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(147, 13)
        Me.Label38.TabIndex = 1
        Me.Label38.Text = "Modelos para impressão:"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(226, 147)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(108, 13)
        Me.Label70.TabIndex = 10
        Me.Label70.Text = "Preenc. NF Serviços:"
        Me.Label70.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(3, 31)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(28, 13)
        Me.Label39.TabIndex = 2
        Me.Label39.Text = "O.S."
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(3, 55)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(106, 13)
        Me.Label40.TabIndex = 4
        Me.Label40.Text = "Orçamento Serviços:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(3, 79)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(103, 13)
        Me.Label42.TabIndex = 6
        Me.Label42.Text = "Comp. Venda Draft.:"
        '
        'cborptnfservicos
        '
        Me.cborptnfservicos.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cborptnfservicos.FormattingEnabled = True
        Me.cborptnfservicos.Location = New System.Drawing.Point(66, 27)
        Me.cborptnfservicos.Name = "cborptnfservicos"
        Me.cborptnfservicos.Size = New System.Drawing.Size(16, 20)
        Me.cborptnfservicos.TabIndex = 11
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(3, 103)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(99, 13)
        Me.Label45.TabIndex = 8
        Me.Label45.Text = "Comp. Venda High:"
        '
        'cborptos
        '
        Me.cborptos.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cborptos.FormattingEnabled = True
        Me.cborptos.Location = New System.Drawing.Point(118, 27)
        Me.cborptos.Name = "cborptos"
        Me.cborptos.Size = New System.Drawing.Size(255, 20)
        Me.cborptos.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cborptos, "Escolha o modelo de OS mais adequado ao seu negócio")
        '
        'cborptorcservicos
        '
        Me.cborptorcservicos.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cborptorcservicos.FormattingEnabled = True
        Me.cborptorcservicos.Location = New System.Drawing.Point(118, 51)
        Me.cborptorcservicos.Name = "cborptorcservicos"
        Me.cborptorcservicos.Size = New System.Drawing.Size(255, 20)
        Me.cborptorcservicos.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cborptorcservicos, "Escolha o modelo de Orçamento mais adequado ao seu negócio")
        '
        'cborptorcvendas
        '
        Me.cborptorcvendas.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cborptorcvendas.FormattingEnabled = True
        Me.cborptorcvendas.Location = New System.Drawing.Point(118, 75)
        Me.cborptorcvendas.Name = "cborptorcvendas"
        Me.cborptorcvendas.Size = New System.Drawing.Size(255, 20)
        Me.cborptorcvendas.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cborptorcvendas, "Selecione o comprovante de vendas padrão Rascunho")
        '
        'cborptcompvendas
        '
        Me.cborptcompvendas.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cborptcompvendas.FormattingEnabled = True
        Me.cborptcompvendas.Location = New System.Drawing.Point(118, 99)
        Me.cborptcompvendas.Name = "cborptcompvendas"
        Me.cborptcompvendas.Size = New System.Drawing.Size(255, 20)
        Me.cborptcompvendas.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.cborptcompvendas, "Selecione o comprovante de vendas padrão Laser/Jato de Tinta")
        '
        'chkgerarimpressaopdf
        '
        Me.chkgerarimpressaopdf.AutoSize = True
        Me.chkgerarimpressaopdf.Location = New System.Drawing.Point(254, 258)
        Me.chkgerarimpressaopdf.Name = "chkgerarimpressaopdf"
        Me.chkgerarimpressaopdf.Size = New System.Drawing.Size(102, 17)
        Me.chkgerarimpressaopdf.TabIndex = 0
        Me.chkgerarimpressaopdf.TabStop = False
        Me.chkgerarimpressaopdf.Text = "Imprimir em PDF"
        Me.chkgerarimpressaopdf.UseVisualStyleBackColor = True
        Me.chkgerarimpressaopdf.Visible = False
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.gbAPI_SMS)
        Me.TabPage10.Controls.Add(Me.cbometodoenviosms)
        Me.TabPage10.Controls.Add(Me.gbLocal)
        Me.TabPage10.Controls.Add(Me.chkenviaremailandamento)
        Me.TabPage10.Controls.Add(Me.btn_help_email)
        Me.TabPage10.Controls.Add(Me.chkusassl)
        Me.TabPage10.Controls.Add(Me.Label50)
        Me.TabPage10.Controls.Add(Me.Label51)
        Me.TabPage10.Controls.Add(Me.Label52)
        Me.TabPage10.Controls.Add(Me.Label53)
        Me.TabPage10.Controls.Add(Me.Label54)
        Me.TabPage10.Controls.Add(Me.chkenviarsms)
        Me.TabPage10.Controls.Add(Me.txtsmtpserver)
        Me.TabPage10.Controls.Add(Me.txtemail)
        Me.TabPage10.Controls.Add(Me.txtusuarioemail)
        Me.TabPage10.Controls.Add(Me.txtsenhaemail)
        Me.TabPage10.Controls.Add(Me.txtPortaSmtp)
        Me.TabPage10.Controls.Add(Me.Label14)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(378, 292)
        Me.TabPage10.TabIndex = 1
        Me.TabPage10.Text = "Comunicação"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'gbAPI_SMS
        '
        Me.gbAPI_SMS.Controls.Add(Me.btn_help_sms_api)
        Me.gbAPI_SMS.Controls.Add(Me.lblsaldoSMS)
        Me.gbAPI_SMS.Controls.Add(Me.btnSaldoSMS)
        Me.gbAPI_SMS.Controls.Add(Me.Label192)
        Me.gbAPI_SMS.Controls.Add(Me.Label193)
        Me.gbAPI_SMS.Controls.Add(Me.txtusuariosms)
        Me.gbAPI_SMS.Controls.Add(Me.txtsenhausuariosms)
        Me.gbAPI_SMS.Controls.Add(Me.Label191)
        Me.gbAPI_SMS.Controls.Add(Me.txtchaveapisms)
        Me.gbAPI_SMS.Location = New System.Drawing.Point(8, 163)
        Me.gbAPI_SMS.Name = "gbAPI_SMS"
        Me.gbAPI_SMS.Size = New System.Drawing.Size(349, 113)
        Me.gbAPI_SMS.TabIndex = 203
        Me.gbAPI_SMS.TabStop = False
        Me.gbAPI_SMS.Text = "..."
        Me.gbAPI_SMS.Visible = False
        '
        'btn_help_sms_api
        '
        Me.btn_help_sms_api.Image = Global.MileRo.My.Resources.Resources.icons8_Help_24
        Me.btn_help_sms_api.Location = New System.Drawing.Point(11, 85)
        Me.btn_help_sms_api.Name = "btn_help_sms_api"
        Me.btn_help_sms_api.Size = New System.Drawing.Size(22, 22)
        Me.btn_help_sms_api.TabIndex = 199
        Me.ToolTip1.SetToolTip(Me.btn_help_sms_api, "Dicas sobre o envio de SMSs via API")
        Me.btn_help_sms_api.UseVisualStyleBackColor = True
        '
        'lblsaldoSMS
        '
        Me.lblsaldoSMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsaldoSMS.Location = New System.Drawing.Point(174, 89)
        Me.lblsaldoSMS.Name = "lblsaldoSMS"
        Me.lblsaldoSMS.Size = New System.Drawing.Size(95, 18)
        Me.lblsaldoSMS.TabIndex = 84
        '
        'btnSaldoSMS
        '
        Me.btnSaldoSMS.Location = New System.Drawing.Point(78, 87)
        Me.btnSaldoSMS.Name = "btnSaldoSMS"
        Me.btnSaldoSMS.Size = New System.Drawing.Size(83, 23)
        Me.btnSaldoSMS.TabIndex = 83
        Me.btnSaldoSMS.TabStop = False
        Me.btnSaldoSMS.Text = "Checar Saldo de mensagens SMS"
        Me.ToolTip1.SetToolTip(Me.btnSaldoSMS, "Checar o saldo de mensagens na operadora de SMS (API)")
        Me.btnSaldoSMS.UseVisualStyleBackColor = True
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Location = New System.Drawing.Point(5, 46)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(46, 13)
        Me.Label192.TabIndex = 79
        Me.Label192.Text = "Usuário:"
        '
        'Label193
        '
        Me.Label193.AutoSize = True
        Me.Label193.Location = New System.Drawing.Point(5, 68)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(41, 13)
        Me.Label193.TabIndex = 81
        Me.Label193.Text = "Senha:"
        '
        'txtusuariosms
        '
        Me.txtusuariosms.Location = New System.Drawing.Point(77, 42)
        Me.txtusuariosms.MaxLength = 70
        Me.txtusuariosms.Name = "txtusuariosms"
        Me.txtusuariosms.Size = New System.Drawing.Size(266, 20)
        Me.txtusuariosms.TabIndex = 80
        '
        'txtsenhausuariosms
        '
        Me.txtsenhausuariosms.Location = New System.Drawing.Point(77, 65)
        Me.txtsenhausuariosms.MaxLength = 20
        Me.txtsenhausuariosms.Name = "txtsenhausuariosms"
        Me.txtsenhausuariosms.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtsenhausuariosms.Size = New System.Drawing.Size(266, 20)
        Me.txtsenhausuariosms.TabIndex = 82
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.Location = New System.Drawing.Point(5, 25)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(41, 13)
        Me.Label191.TabIndex = 75
        Me.Label191.Text = "Chave:"
        '
        'txtchaveapisms
        '
        Me.txtchaveapisms.Location = New System.Drawing.Point(77, 20)
        Me.txtchaveapisms.MaxLength = 256
        Me.txtchaveapisms.Name = "txtchaveapisms"
        Me.txtchaveapisms.Size = New System.Drawing.Size(266, 20)
        Me.txtchaveapisms.TabIndex = 76
        '
        'cbometodoenviosms
        '
        Me.cbometodoenviosms.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbometodoenviosms.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbometodoenviosms.FormattingEnabled = True
        Me.cbometodoenviosms.Location = New System.Drawing.Point(123, 142)
        Me.cbometodoenviosms.Name = "cbometodoenviosms"
        Me.cbometodoenviosms.Size = New System.Drawing.Size(228, 20)
        Me.cbometodoenviosms.TabIndex = 202
        Me.cbometodoenviosms.TabStop = False
        '
        'gbLocal
        '
        Me.gbLocal.Controls.Add(Me.cboportasms)
        Me.gbLocal.Controls.Add(Me.Label190)
        Me.gbLocal.Controls.Add(Me.mskintervalosms)
        Me.gbLocal.Controls.Add(Me.Label130)
        Me.gbLocal.Controls.Add(Me.btn_help_sms)
        Me.gbLocal.Controls.Add(Me.Label131)
        Me.gbLocal.Controls.Add(Me.Label173)
        Me.gbLocal.Controls.Add(Me.chkCopiaSMS)
        Me.gbLocal.Controls.Add(Me.txtnumerosmsc)
        Me.gbLocal.Controls.Add(Me.mskcelularempresasms)
        Me.gbLocal.Controls.Add(Me.Button1)
        Me.gbLocal.Location = New System.Drawing.Point(8, 162)
        Me.gbLocal.Name = "gbLocal"
        Me.gbLocal.Size = New System.Drawing.Size(349, 113)
        Me.gbLocal.TabIndex = 201
        Me.gbLocal.TabStop = False
        Me.gbLocal.Text = "SMS via modem/telefone local"
        '
        'cboportasms
        '
        Me.cboportasms.FormattingEnabled = True
        Me.cboportasms.Items.AddRange(New Object() {"COM5", "COM4", "COM3", "COM2", "COM1"})
        Me.cboportasms.Location = New System.Drawing.Point(44, 14)
        Me.cboportasms.Name = "cboportasms"
        Me.cboportasms.Size = New System.Drawing.Size(69, 21)
        Me.cboportasms.TabIndex = 17
        Me.cboportasms.TabStop = False
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Location = New System.Drawing.Point(5, 17)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(35, 13)
        Me.Label190.TabIndex = 200
        Me.Label190.Text = "Porta:"
        '
        'mskintervalosms
        '
        Me.mskintervalosms.Location = New System.Drawing.Point(159, 40)
        Me.mskintervalosms.Name = "mskintervalosms"
        Me.mskintervalosms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskintervalosms.Size = New System.Drawing.Size(53, 20)
        Me.mskintervalosms.TabIndex = 189
        Me.mskintervalosms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.mskintervalosms, "Informe o tempo, em segundos, entre uma mensagem em outra (mínimo 0,4 segundos)")
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(5, 44)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(127, 13)
        Me.Label130.TabIndex = 188
        Me.Label130.Text = "Tempo entre mensagens:"
        '
        'btn_help_sms
        '
        Me.btn_help_sms.Image = Global.MileRo.My.Resources.Resources.icons8_Help_24
        Me.btn_help_sms.Location = New System.Drawing.Point(311, 88)
        Me.btn_help_sms.Name = "btn_help_sms"
        Me.btn_help_sms.Size = New System.Drawing.Size(22, 22)
        Me.btn_help_sms.TabIndex = 197
        Me.ToolTip1.SetToolTip(Me.btn_help_sms, "Dicas sobre o nº SMSC")
        Me.btn_help_sms.UseVisualStyleBackColor = True
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(218, 43)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(53, 13)
        Me.Label131.TabIndex = 190
        Me.Label131.Text = "segundos"
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(5, 91)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(108, 13)
        Me.Label173.TabIndex = 195
        Me.Label173.Text = "Nº SMSC Operadora:"
        '
        'chkCopiaSMS
        '
        Me.chkCopiaSMS.AutoSize = True
        Me.chkCopiaSMS.Location = New System.Drawing.Point(6, 67)
        Me.chkCopiaSMS.Name = "chkCopiaSMS"
        Me.chkCopiaSMS.Size = New System.Drawing.Size(153, 17)
        Me.chkCopiaSMS.TabIndex = 191
        Me.chkCopiaSMS.TabStop = False
        Me.chkCopiaSMS.Text = "Enviar cópia do SMS para:"
        Me.chkCopiaSMS.UseVisualStyleBackColor = True
        '
        'txtnumerosmsc
        '
        Me.txtnumerosmsc.Location = New System.Drawing.Point(122, 88)
        Me.txtnumerosmsc.MaxLength = 20
        Me.txtnumerosmsc.Name = "txtnumerosmsc"
        Me.txtnumerosmsc.Size = New System.Drawing.Size(179, 20)
        Me.txtnumerosmsc.TabIndex = 196
        Me.txtnumerosmsc.TabStop = False
        '
        'mskcelularempresasms
        '
        Me.mskcelularempresasms.Location = New System.Drawing.Point(159, 65)
        Me.mskcelularempresasms.Mask = "(99) 00000-0000"
        Me.mskcelularempresasms.Name = "mskcelularempresasms"
        Me.mskcelularempresasms.Size = New System.Drawing.Size(100, 20)
        Me.mskcelularempresasms.TabIndex = 192
        '
        'Button1
        '
        Me.Button1.ImageIndex = 5
        Me.Button1.ImageList = Me.ImageList1
        '
    End Sub

End Class
