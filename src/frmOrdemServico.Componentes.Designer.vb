Partial Class frmOrdemServico
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboidchamado = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboidrat = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.btnAcao = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCodCliente = New System.Windows.Forms.Label()
        Me.lblNomeRazao = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPesqCliente = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboNomeContatoTbCont = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.mskTelefoneTbCont = New System.Windows.Forms.MaskedTextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.txtEmailTbCont = New System.Windows.Forms.TextBox()
        Me.lblcodclientecontato = New System.Windows.Forms.Label()
        Me.lblcnpj = New System.Windows.Forms.Label()
        Me.lblcpf = New System.Windows.Forms.Label()
        Me.lblchaveacessoos = New System.Windows.Forms.Label()
        Me.lblOS = New System.Windows.Forms.Label()
        Me.chkFormAlterado = New System.Windows.Forms.CheckBox()
        Me.lblatuweb = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.picFoto01 = New System.Windows.Forms.PictureBox()
        Me.chkMostrarLogo1 = New System.Windows.Forms.CheckBox()
        Me.txtFoto01 = New System.Windows.Forms.TextBox()
        Me.picImagem = New System.Windows.Forms.PictureBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.txtUrl = New System.Windows.Forms.TextBox()
        Me.picFoto02 = New System.Windows.Forms.PictureBox()
        Me.txtFoto02 = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label999 = New System.Windows.Forms.Label()
        Me.cboTipoEquipamento = New System.Windows.Forms.ComboBox()
        Me.lblCodTipoEquipamento = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.cboFabricante = New System.Windows.Forms.ComboBox()
        Me.lblCodFabricante = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cboCodMarcaModelo = New System.Windows.Forms.ComboBox()
        Me.lblCodMarcaModelo = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.cbocor = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtnrserie = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtnrpatrimonio = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtanomodelo = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtimei = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtnumero = New System.Windows.Forms.MaskedTextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtoperadora = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.mskplaca = New System.Windows.Forms.MaskedTextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.mskhodometro = New System.Windows.Forms.MaskedTextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.mskhorimetro = New System.Windows.Forms.MaskedTextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.trkbniveltanque = New System.Windows.Forms.TrackBar()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtavarias = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtqtdacessorios = New System.Windows.Forms.TextBox()
        Me.txtdescacessorios = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txttensaochegada = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txtpindesbloqueio = New System.Windows.Forms.TextBox()
        Me.btnDesenhar = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cboDefeitoPadrao = New System.Windows.Forms.ComboBox()
        Me.lbliddefeito = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbltempo_medio = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblvalor_hora = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtdescdefeito = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtobservacoes = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dtpdataentrada = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.mskhorarioentrada = New System.Windows.Forms.MaskedTextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.dtpprometidopara = New System.Windows.Forms.DateTimePicker()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.mskgarantiaemdias = New System.Windows.Forms.MaskedTextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.mskadiantamento = New System.Windows.Forms.MaskedTextBox()
        Me.chklaboratorio = New System.Windows.Forms.CheckBox()
        Me.chkpegonocampo = New System.Windows.Forms.CheckBox()
        Me.chkentregarnocampo = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.mskdistanciadeslocamento = New System.Windows.Forms.MaskedTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtlocalidade = New System.Windows.Forms.TextBox()
        Me.btnMapa = New System.Windows.Forms.Button()
        Me.chkgarantiaos = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtidosgarantia = New System.Windows.Forms.TextBox()
        Me.btnGarantiaTerceiros = New System.Windows.Forms.Button()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtnumeronfcompra = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.mskdatanfcompra = New System.Windows.Forms.MaskedTextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.lblidclientecontratoitem = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.cbostatus = New System.Windows.Forms.ComboBox()
        Me.lblidstatus = New System.Windows.Forms.Label()
        Me.btnAtualizarStatus = New System.Windows.Forms.Button()
        Me.chkselecao = New System.Windows.Forms.CheckBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LblEquipamento = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblCliente2 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblIdOrcamento = New System.Windows.Forms.Label()
        Me.lblStOrcamento = New System.Windows.Forms.Label()
        Me.btnOrcamento = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboCodCondicaoPagamento = New System.Windows.Forms.ComboBox()
        Me.lblCodCondicaoPg = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lblValorTotalPg = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblStPecas = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.mskdataaprovacao = New System.Windows.Forms.MaskedTextBox()
        Me.btnHoje = New System.Windows.Forms.Button()
        Me.btnredu1 = New System.Windows.Forms.Button()
        Me.rbtAprovado = New System.Windows.Forms.RadioButton()
        Me.rbtNaoAprovado = New System.Windows.Forms.RadioButton()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtresponsavelaprovacao = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cbomotivonaoaprovacao = New System.Windows.Forms.ComboBox()
        Me.lblidmotivonaprov = New System.Windows.Forms.Label()
        Me.btnAtualizaAprovacao = New System.Windows.Forms.Button()
        Me.dtvProdutos = New System.Windows.Forms.DataGridView()
        Me.descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Qtd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.datapedido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fornecedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.previsao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chegada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.mskdataconclusao = New System.Windows.Forms.MaskedTextBox()
        Me.btnHojeConclusao = New System.Windows.Forms.Button()
        Me.btnredu2 = New System.Windows.Forms.Button()
        Me.btnConclusao = New System.Windows.Forms.Button()
        Me.lblStConclusao = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.mskdataentrega = New System.Windows.Forms.MaskedTextBox()
        Me.btnHojeEntrega = New System.Windows.Forms.Button()
        Me.btnredu3 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.mskhorariosaida = New System.Windows.Forms.MaskedTextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtentreguepara = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.cboentreguepor = New System.Windows.Forms.ComboBox()
        Me.lblEntreguePor = New System.Windows.Forms.Label()
        Me.chkentreguenocampo = New System.Windows.Forms.CheckBox()
        Me.chkPagoNaRetirada = New System.Windows.Forms.CheckBox()
        Me.btnEntrega = New System.Windows.Forms.Button()
        Me.lblStEntrega = New System.Windows.Forms.Label()
        Me.dtvFotos = New System.Windows.Forms.DataGridView()
        Me.idimagem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ordem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.momento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.legenda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Selecionar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.picfoto1 = New System.Windows.Forms.PictureBox()
        Me.txtFoto1 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.cboMomento = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtlegenda = New System.Windows.Forms.TextBox()
        Me.cmdAdicionaF1 = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.cmdRemoveF1 = New System.Windows.Forms.Button()
        Me.btnPrintFotos = New System.Windows.Forms.Button()
        Me.lblidimagem = New System.Windows.Forms.Label()
        Me.lblordem = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.LblEquipamento3 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.lblCliente3 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.dtpproximadata = New System.Windows.Forms.DateTimePicker()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.cbotipoprazo = New System.Windows.Forms.ComboBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.dtpdataalerta = New System.Windows.Forms.DateTimePicker()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.mskqtdmediadia = New System.Windows.Forms.MaskedTextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.mskproximokm = New System.Windows.Forms.MaskedTextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.txtservicoarealizar = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.mskvalorestimado = New System.Windows.Forms.MaskedTextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.lbldataultimosms = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.lbldataultimoemail = New System.Windows.Forms.Label()
        Me.btnAddtbospreventivas = New System.Windows.Forms.Button()
        Me.btnSavetbospreventivas = New System.Windows.Forms.Button()
        Me.btnRemovetbospreventivas = New System.Windows.Forms.Button()
        Me.lblidospreventiva = New System.Windows.Forms.Label()
        Me.dgvtbospreventivas = New System.Windows.Forms.DataGridView()
        Me.idospreventiva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.proximadata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataalerta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.servicoarealizar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valorestimado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.LblEquipamento4 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.lblCliente4 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.cbousuario_contato = New System.Windows.Forms.ComboBox()
        Me.lblusuario_contato = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.dtpdata_contato = New System.Windows.Forms.DateTimePicker()
        Me.txthorario_contato = New System.Windows.Forms.MaskedTextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.cboassunto = New System.Windows.Forms.ComboBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.txttexto = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.lbldataultimosms2 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.lbldataultimoemail2 = New System.Windows.Forms.Label()
        Me.btnAddtbhistorico = New System.Windows.Forms.Button()
        Me.btnSavetbhistorico = New System.Windows.Forms.Button()
        Me.btnRemovetbhistorico = New System.Windows.Forms.Button()
        Me.lblidhistorico = New System.Windows.Forms.Label()
        Me.lblidcliente = New System.Windows.Forms.Label()
        Me.dgvtbhistorico = New System.Windows.Forms.DataGridView()
        Me.idhistorico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idos_resumo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.data_contato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.horario_contato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.texto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblrotulo01 = New System.Windows.Forms.Label()
        Me.txtcampo01 = New System.Windows.Forms.TextBox()
        Me.lblrotulo02 = New System.Windows.Forms.Label()
        Me.txtcampo02 = New System.Windows.Forms.TextBox()
        Me.lblrotulo03 = New System.Windows.Forms.Label()
        Me.txtcampo03 = New System.Windows.Forms.TextBox()
        Me.lblrotulo04 = New System.Windows.Forms.Label()
        Me.txtcampo04 = New System.Windows.Forms.TextBox()
        Me.lblrotulo05 = New System.Windows.Forms.Label()
        Me.txtcampo05 = New System.Windows.Forms.TextBox()
        Me.lblrotulo06 = New System.Windows.Forms.Label()
        Me.txtcampo06 = New System.Windows.Forms.TextBox()
        Me.cmdIncluir = New System.Windows.Forms.Button()
        Me.cmdAlterar = New System.Windows.Forms.Button()
        Me.cmdExcluir = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdPesquisar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.cboPrint = New System.Windows.Forms.ComboBox()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.chkCupom = New System.Windows.Forms.CheckBox()
        Me.chkDiretoImp = New System.Windows.Forms.CheckBox()
        Me.btnSMS = New System.Windows.Forms.Button()
        Me.btnMail = New System.Windows.Forms.Button()
        Me.btnWhatsapp = New System.Windows.Forms.Button()
        Me.btnTelegram = New System.Windows.Forms.Button()
        Me.btnChk = New System.Windows.Forms.Button()
        Me.btnLog = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList4 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImgAbas = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.GroupBox1.Controls.Add(Me.Label69)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.cmdAdd)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboidchamado)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cboidrat)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.lblStatus)
        Me.GroupBox1.Controls.Add(Me.btnAcao)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lblCodCliente)
        Me.GroupBox1.Controls.Add(Me.lblNomeRazao)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtPesqCliente)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cboNomeContatoTbCont)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.mskTelefoneTbCont)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Label87)
        Me.GroupBox1.Controls.Add(Me.txtEmailTbCont)
        Me.GroupBox1.Controls.Add(Me.lblcodclientecontato)
        Me.GroupBox1.Controls.Add(Me.lblcnpj)
        Me.GroupBox1.Controls.Add(Me.lblcpf)
        Me.GroupBox1.Controls.Add(Me.lblchaveacessoos)
        Me.GroupBox1.Controls.Add(Me.lblOS)
        Me.GroupBox1.Controls.Add(Me.chkFormAlterado)
        Me.GroupBox1.Controls.Add(Me.lblatuweb)
        Me.GroupBox1.Controls.Add(Me.SplitContainer1)
        Me.GroupBox1.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1000, 608)
        Me.GroupBox2.Controls.Add(Me.cmdIncluir)
        Me.GroupBox2.Controls.Add(Me.cmdAlterar)
        Me.GroupBox2.Controls.Add(Me.cmdExcluir)
        Me.GroupBox2.Controls.Add(Me.cmdCancelar)
        Me.GroupBox2.Controls.Add(Me.cmdPesquisar)
        Me.GroupBox2.Controls.Add(Me.btnSair)
        Me.GroupBox2.Controls.Add(Me.cboPrint)
        Me.GroupBox2.Controls.Add(Me.btnImprimir)
        Me.GroupBox2.Controls.Add(Me.chkCupom)
        Me.GroupBox2.Controls.Add(Me.chkDiretoImp)
        Me.GroupBox2.Controls.Add(Me.btnSMS)
        Me.GroupBox2.Controls.Add(Me.btnMail)
        Me.GroupBox2.Controls.Add(Me.btnWhatsapp)
        Me.GroupBox2.Controls.Add(Me.btnTelegram)
        Me.GroupBox2.Controls.Add(Me.btnChk)
        Me.GroupBox2.Controls.Add(Me.btnLog)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 608)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1000, 88)
        Me.Label69.Location = New System.Drawing.Point(8, 14)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(45, 21)
        Me.Label69.Text = "Nº OS:"
        Me.txtCodigo.Location = New System.Drawing.Point(57, 14)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(70, 21)
        Me.txtCodigo.TabIndex = 1
        Me.cmdAdd.Location = New System.Drawing.Point(131, 14)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(55, 24)
        Me.cmdAdd.TabIndex = 2
        Me.cmdAdd.Text = "Novo"
        Me.Label1.Location = New System.Drawing.Point(190, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 21)
        Me.Label1.Text = "Chamado:"
        Me.cboidchamado.Location = New System.Drawing.Point(253, 14)
        Me.cboidchamado.Name = "cboidchamado"
        Me.cboidchamado.Size = New System.Drawing.Size(75, 21)
        Me.cboidchamado.TabIndex = 4
        Me.Label2.Location = New System.Drawing.Point(332, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 21)
        Me.Label2.Text = "RAT:"
        Me.cboidrat.Location = New System.Drawing.Point(368, 14)
        Me.cboidrat.Name = "cboidrat"
        Me.cboidrat.Size = New System.Drawing.Size(75, 21)
        Me.cboidrat.TabIndex = 6
        Me.Label27.Location = New System.Drawing.Point(447, 14)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(66, 21)
        Me.Label27.Text = "Situação:"
        Me.lblStatus.Location = New System.Drawing.Point(517, 14)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(250, 21)
        Me.lblStatus.Text = ""
        Me.lblStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold)
        Me.btnAcao.Location = New System.Drawing.Point(771, 14)
        Me.btnAcao.Name = "btnAcao"
        Me.btnAcao.Size = New System.Drawing.Size(120, 24)
        Me.btnAcao.TabIndex = 9
        Me.btnAcao.Text = ""
        Me.btnAcao.Visible = False
        Me.Label3.Location = New System.Drawing.Point(8, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 21)
        Me.Label3.Text = "Cliente:"
        Me.lblCodCliente.Location = New System.Drawing.Point(71, 40)
        Me.lblCodCliente.Name = "lblCodCliente"
        Me.lblCodCliente.Size = New System.Drawing.Size(55, 21)
        Me.lblCodCliente.Text = ""
        Me.lblCodCliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNomeRazao.Location = New System.Drawing.Point(130, 40)
        Me.lblNomeRazao.Name = "lblNomeRazao"
        Me.lblNomeRazao.Size = New System.Drawing.Size(290, 21)
        Me.lblNomeRazao.Text = ""
        Me.lblNomeRazao.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(424, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 21)
        Me.Label7.Text = "Pesquisar:"
        Me.txtPesqCliente.Location = New System.Drawing.Point(501, 40)
        Me.txtPesqCliente.Name = "txtPesqCliente"
        Me.txtPesqCliente.Size = New System.Drawing.Size(140, 21)
        Me.txtPesqCliente.TabIndex = 14
        Me.Button1.Location = New System.Drawing.Point(645, 40)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(28, 24)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "..."
        Me.Button4.Location = New System.Drawing.Point(677, 40)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(50, 24)
        Me.Button4.TabIndex = 16
        Me.Button4.Text = "Novo"
        Me.Button2.Location = New System.Drawing.Point(731, 40)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(50, 24)
        Me.Button2.TabIndex = 17
        Me.Button2.Text = "Editar"
        Me.Label4.Location = New System.Drawing.Point(8, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 21)
        Me.Label4.Text = "Contato:"
        Me.cboNomeContatoTbCont.Location = New System.Drawing.Point(71, 66)
        Me.cboNomeContatoTbCont.Name = "cboNomeContatoTbCont"
        Me.cboNomeContatoTbCont.Size = New System.Drawing.Size(200, 21)
        Me.cboNomeContatoTbCont.TabIndex = 19
        Me.Label15.Location = New System.Drawing.Point(275, 66)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 21)
        Me.Label15.Text = "Telefone:"
        Me.mskTelefoneTbCont.Location = New System.Drawing.Point(345, 66)
        Me.mskTelefoneTbCont.Name = "mskTelefoneTbCont"
        Me.mskTelefoneTbCont.Size = New System.Drawing.Size(110, 21)
        Me.mskTelefoneTbCont.TabIndex = 21
        Me.Button5.Location = New System.Drawing.Point(459, 66)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(62, 24)
        Me.Button5.TabIndex = 22
        Me.Button5.Text = "Atualizar"
        Me.Label87.Location = New System.Drawing.Point(525, 66)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(52, 21)
        Me.Label87.Text = "E-mail:"
        Me.txtEmailTbCont.Location = New System.Drawing.Point(581, 66)
        Me.txtEmailTbCont.Name = "txtEmailTbCont"
        Me.txtEmailTbCont.Size = New System.Drawing.Size(220, 21)
        Me.txtEmailTbCont.TabIndex = 24
        Me.lblcodclientecontato.Location = New System.Drawing.Point(8, 92)
        Me.lblcodclientecontato.Name = "lblcodclientecontato"
        Me.lblcodclientecontato.Size = New System.Drawing.Size(20, 21)
        Me.lblcodclientecontato.Text = ""
        Me.lblcodclientecontato.Visible = False
        Me.lblcnpj.Location = New System.Drawing.Point(32, 92)
        Me.lblcnpj.Name = "lblcnpj"
        Me.lblcnpj.Size = New System.Drawing.Size(20, 21)
        Me.lblcnpj.Text = ""
        Me.lblcnpj.Visible = False
        Me.lblcpf.Location = New System.Drawing.Point(56, 92)
        Me.lblcpf.Name = "lblcpf"
        Me.lblcpf.Size = New System.Drawing.Size(20, 21)
        Me.lblcpf.Text = ""
        Me.lblcpf.Visible = False
        Me.lblchaveacessoos.Location = New System.Drawing.Point(80, 92)
        Me.lblchaveacessoos.Name = "lblchaveacessoos"
        Me.lblchaveacessoos.Size = New System.Drawing.Size(20, 21)
        Me.lblchaveacessoos.Text = ""
        Me.lblchaveacessoos.Visible = False
        Me.lblOS.Location = New System.Drawing.Point(104, 92)
        Me.lblOS.Name = "lblOS"
        Me.lblOS.Size = New System.Drawing.Size(20, 21)
        Me.lblOS.Text = ""
        Me.lblOS.Visible = False
        Me.chkFormAlterado.Location = New System.Drawing.Point(128, 92)
        Me.chkFormAlterado.Name = "chkFormAlterado"
        Me.chkFormAlterado.Size = New System.Drawing.Size(20, 21)
        Me.chkFormAlterado.TabIndex = 30
        Me.chkFormAlterado.Text = ""
        Me.chkFormAlterado.Visible = False
        Me.lblatuweb.Location = New System.Drawing.Point(152, 92)
        Me.lblatuweb.Name = "lblatuweb"
        Me.lblatuweb.Size = New System.Drawing.Size(217, 21)
        Me.lblatuweb.Text = "Atualizando a OS na internet..."
        Me.lblatuweb.Visible = False
        Me.SplitContainer1.Panel1.Controls.Add(Me.picFoto01)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkMostrarLogo1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtFoto01)
        Me.SplitContainer1.Panel2.Controls.Add(Me.picImagem)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtUrl)
        Me.SplitContainer1.Panel2.Controls.Add(Me.picFoto02)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtFoto02)
        Me.SplitContainer1.Location = New System.Drawing.Point(800, 8)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Size = New System.Drawing.Size(192, 82)
        Me.picFoto01.Location = New System.Drawing.Point(0, 0)
        Me.picFoto01.Name = "picFoto01"
        Me.picFoto01.Size = New System.Drawing.Size(94, 62)
        Me.picFoto01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFoto01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.chkMostrarLogo1.Location = New System.Drawing.Point(0, 62)
        Me.chkMostrarLogo1.Name = "chkMostrarLogo1"
        Me.chkMostrarLogo1.Size = New System.Drawing.Size(60, 18)
        Me.chkMostrarLogo1.TabIndex = 1
        Me.chkMostrarLogo1.Text = "Logo"
        Me.txtFoto01.Location = New System.Drawing.Point(60, 62)
        Me.txtFoto01.Name = "txtFoto01"
        Me.txtFoto01.Size = New System.Drawing.Size(30, 20)
        Me.txtFoto01.TabIndex = 2
        Me.txtFoto01.Visible = False
        Me.picImagem.Location = New System.Drawing.Point(0, 0)
        Me.picImagem.Name = "picImagem"
        Me.picImagem.Size = New System.Drawing.Size(62, 62)
        Me.picImagem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picImagem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Button3.Location = New System.Drawing.Point(62, 0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(30, 24)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "QR"
        Me.txtUrl.Location = New System.Drawing.Point(0, 62)
        Me.txtUrl.Name = "txtUrl"
        Me.txtUrl.Size = New System.Drawing.Size(60, 20)
        Me.txtUrl.TabIndex = 5
        Me.txtUrl.Visible = False
        Me.picFoto02.Location = New System.Drawing.Point(62, 28)
        Me.picFoto02.Name = "picFoto02"
        Me.picFoto02.Size = New System.Drawing.Size(30, 30)
        Me.picFoto02.Visible = False
        Me.txtFoto02.Location = New System.Drawing.Point(62, 62)
        Me.txtFoto02.Name = "txtFoto02"
        Me.txtFoto02.Size = New System.Drawing.Size(30, 20)
        Me.txtFoto02.TabIndex = 7
        Me.txtFoto02.Visible = False
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(6, 94)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(988, 508)
        Me.TabControl1.TabIndex = 33
        Me.TabPage1.Controls.Add(Me.Label999)
        Me.TabPage1.Controls.Add(Me.cboTipoEquipamento)
        Me.TabPage1.Controls.Add(Me.lblCodTipoEquipamento)
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.cboFabricante)
        Me.TabPage1.Controls.Add(Me.lblCodFabricante)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.cboCodMarcaModelo)
        Me.TabPage1.Controls.Add(Me.lblCodMarcaModelo)
        Me.TabPage1.Controls.Add(Me.Label60)
        Me.TabPage1.Controls.Add(Me.cbocor)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.txtnrserie)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.txtnrpatrimonio)
        Me.TabPage1.Controls.Add(Me.Label56)
        Me.TabPage1.Controls.Add(Me.txtanomodelo)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.txtimei)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.txtnumero)
        Me.TabPage1.Controls.Add(Me.Label49)
        Me.TabPage1.Controls.Add(Me.txtoperadora)
        Me.TabPage1.Controls.Add(Me.Label48)
        Me.TabPage1.Controls.Add(Me.mskplaca)
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.mskhodometro)
        Me.TabPage1.Controls.Add(Me.Label55)
        Me.TabPage1.Controls.Add(Me.mskhorimetro)
        Me.TabPage1.Controls.Add(Me.Label35)
        Me.TabPage1.Controls.Add(Me.trkbniveltanque)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Controls.Add(Me.txtavarias)
        Me.TabPage1.Controls.Add(Me.Label41)
        Me.TabPage1.Controls.Add(Me.Label43)
        Me.TabPage1.Controls.Add(Me.Label44)
        Me.TabPage1.Controls.Add(Me.Label46)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.txtqtdacessorios)
        Me.TabPage1.Controls.Add(Me.txtdescacessorios)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.txttensaochegada)
        Me.TabPage1.Controls.Add(Me.Label74)
        Me.TabPage1.Controls.Add(Me.txtpindesbloqueio)
        Me.TabPage1.Controls.Add(Me.btnDesenhar)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.cboDefeitoPadrao)
        Me.TabPage1.Controls.Add(Me.lbliddefeito)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.lbltempo_medio)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.lblvalor_hora)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.txtdescdefeito)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.txtobservacoes)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.dtpdataentrada)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.mskhorarioentrada)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.dtpprometidopara)
        Me.TabPage1.Controls.Add(Me.Label70)
        Me.TabPage1.Controls.Add(Me.mskgarantiaemdias)
        Me.TabPage1.Controls.Add(Me.Label58)
        Me.TabPage1.Controls.Add(Me.mskadiantamento)
        Me.TabPage1.Controls.Add(Me.chklaboratorio)
        Me.TabPage1.Controls.Add(Me.chkpegonocampo)
        Me.TabPage1.Controls.Add(Me.chkentregarnocampo)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.mskdistanciadeslocamento)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.txtlocalidade)
        Me.TabPage1.Controls.Add(Me.btnMapa)
        Me.TabPage1.Controls.Add(Me.chkgarantiaos)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.txtidosgarantia)
        Me.TabPage1.Controls.Add(Me.btnGarantiaTerceiros)
        Me.TabPage1.Controls.Add(Me.Label54)
        Me.TabPage1.Controls.Add(Me.txtnumeronfcompra)
        Me.TabPage1.Controls.Add(Me.Label53)
        Me.TabPage1.Controls.Add(Me.mskdatanfcompra)
        Me.TabPage1.Controls.Add(Me.Button6)
        Me.TabPage1.Controls.Add(Me.lblidclientecontratoitem)
        Me.TabPage1.Controls.Add(Me.Label57)
        Me.TabPage1.Controls.Add(Me.cbostatus)
        Me.TabPage1.Controls.Add(Me.lblidstatus)
        Me.TabPage1.Controls.Add(Me.btnAtualizarStatus)
        Me.TabPage1.Controls.Add(Me.chkselecao)
        Me.TabPage1.Controls.Add(Me.Label50)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "1 - Entrada"
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.LblEquipamento)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.lblCliente2)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.lblIdOrcamento)
        Me.TabPage2.Controls.Add(Me.lblStOrcamento)
        Me.TabPage2.Controls.Add(Me.btnOrcamento)
        Me.TabPage2.Controls.Add(Me.Button7)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.cboCodCondicaoPagamento)
        Me.TabPage2.Controls.Add(Me.lblCodCondicaoPg)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.lblValorTotalPg)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.lblStPecas)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.mskdataaprovacao)
        Me.TabPage2.Controls.Add(Me.btnHoje)
        Me.TabPage2.Controls.Add(Me.btnredu1)
        Me.TabPage2.Controls.Add(Me.rbtAprovado)
        Me.TabPage2.Controls.Add(Me.rbtNaoAprovado)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.txtresponsavelaprovacao)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.cbomotivonaoaprovacao)
        Me.TabPage2.Controls.Add(Me.lblidmotivonaprov)
        Me.TabPage2.Controls.Add(Me.btnAtualizaAprovacao)
        Me.TabPage2.Controls.Add(Me.dtvProdutos)
        Me.TabPage2.Controls.Add(Me.Label38)
        Me.TabPage2.Controls.Add(Me.mskdataconclusao)
        Me.TabPage2.Controls.Add(Me.btnHojeConclusao)
        Me.TabPage2.Controls.Add(Me.btnredu2)
        Me.TabPage2.Controls.Add(Me.btnConclusao)
        Me.TabPage2.Controls.Add(Me.lblStConclusao)
        Me.TabPage2.Controls.Add(Me.Label39)
        Me.TabPage2.Controls.Add(Me.mskdataentrega)
        Me.TabPage2.Controls.Add(Me.btnHojeEntrega)
        Me.TabPage2.Controls.Add(Me.btnredu3)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.mskhorariosaida)
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.TabPage2.Controls.Add(Me.txtentreguepara)
        Me.TabPage2.Controls.Add(Me.Label42)
        Me.TabPage2.Controls.Add(Me.cboentreguepor)
        Me.TabPage2.Controls.Add(Me.lblEntreguePor)
        Me.TabPage2.Controls.Add(Me.chkentreguenocampo)
        Me.TabPage2.Controls.Add(Me.chkPagoNaRetirada)
        Me.TabPage2.Controls.Add(Me.btnEntrega)
        Me.TabPage2.Controls.Add(Me.lblStEntrega)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "2 - Orçamento/Entrega"
        Me.TabPage3.Controls.Add(Me.dtvFotos)
        Me.TabPage3.Controls.Add(Me.picfoto1)
        Me.TabPage3.Controls.Add(Me.txtFoto1)
        Me.TabPage3.Controls.Add(Me.Label51)
        Me.TabPage3.Controls.Add(Me.cboMomento)
        Me.TabPage3.Controls.Add(Me.Label52)
        Me.TabPage3.Controls.Add(Me.txtlegenda)
        Me.TabPage3.Controls.Add(Me.cmdAdicionaF1)
        Me.TabPage3.Controls.Add(Me.btnGravar)
        Me.TabPage3.Controls.Add(Me.cmdRemoveF1)
        Me.TabPage3.Controls.Add(Me.btnPrintFotos)
        Me.TabPage3.Controls.Add(Me.lblidimagem)
        Me.TabPage3.Controls.Add(Me.lblordem)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "3 - Fotos"
        Me.TabPage4.Controls.Add(Me.Label59)
        Me.TabPage4.Controls.Add(Me.LblEquipamento3)
        Me.TabPage4.Controls.Add(Me.Label61)
        Me.TabPage4.Controls.Add(Me.lblCliente3)
        Me.TabPage4.Controls.Add(Me.Label63)
        Me.TabPage4.Controls.Add(Me.dtpproximadata)
        Me.TabPage4.Controls.Add(Me.Label64)
        Me.TabPage4.Controls.Add(Me.cbotipoprazo)
        Me.TabPage4.Controls.Add(Me.Label67)
        Me.TabPage4.Controls.Add(Me.dtpdataalerta)
        Me.TabPage4.Controls.Add(Me.Label68)
        Me.TabPage4.Controls.Add(Me.mskqtdmediadia)
        Me.TabPage4.Controls.Add(Me.Label76)
        Me.TabPage4.Controls.Add(Me.mskproximokm)
        Me.TabPage4.Controls.Add(Me.Label65)
        Me.TabPage4.Controls.Add(Me.txtservicoarealizar)
        Me.TabPage4.Controls.Add(Me.Label66)
        Me.TabPage4.Controls.Add(Me.mskvalorestimado)
        Me.TabPage4.Controls.Add(Me.Label72)
        Me.TabPage4.Controls.Add(Me.lbldataultimosms)
        Me.TabPage4.Controls.Add(Me.Label71)
        Me.TabPage4.Controls.Add(Me.lbldataultimoemail)
        Me.TabPage4.Controls.Add(Me.btnAddtbospreventivas)
        Me.TabPage4.Controls.Add(Me.btnSavetbospreventivas)
        Me.TabPage4.Controls.Add(Me.btnRemovetbospreventivas)
        Me.TabPage4.Controls.Add(Me.lblidospreventiva)
        Me.TabPage4.Controls.Add(Me.dgvtbospreventivas)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "4 - Preventivas"
        Me.TabPage5.Controls.Add(Me.Label62)
        Me.TabPage5.Controls.Add(Me.LblEquipamento4)
        Me.TabPage5.Controls.Add(Me.Label73)
        Me.TabPage5.Controls.Add(Me.lblCliente4)
        Me.TabPage5.Controls.Add(Me.Label80)
        Me.TabPage5.Controls.Add(Me.cbousuario_contato)
        Me.TabPage5.Controls.Add(Me.lblusuario_contato)
        Me.TabPage5.Controls.Add(Me.Label82)
        Me.TabPage5.Controls.Add(Me.dtpdata_contato)
        Me.TabPage5.Controls.Add(Me.txthorario_contato)
        Me.TabPage5.Controls.Add(Me.Label83)
        Me.TabPage5.Controls.Add(Me.cboassunto)
        Me.TabPage5.Controls.Add(Me.Label84)
        Me.TabPage5.Controls.Add(Me.txttexto)
        Me.TabPage5.Controls.Add(Me.Label75)
        Me.TabPage5.Controls.Add(Me.lbldataultimosms2)
        Me.TabPage5.Controls.Add(Me.Label77)
        Me.TabPage5.Controls.Add(Me.lbldataultimoemail2)
        Me.TabPage5.Controls.Add(Me.btnAddtbhistorico)
        Me.TabPage5.Controls.Add(Me.btnSavetbhistorico)
        Me.TabPage5.Controls.Add(Me.btnRemovetbhistorico)
        Me.TabPage5.Controls.Add(Me.lblidhistorico)
        Me.TabPage5.Controls.Add(Me.lblidcliente)
        Me.TabPage5.Controls.Add(Me.dgvtbhistorico)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Text = "5 - Contatos"
        Me.TabPage6.Controls.Add(Me.lblrotulo01)
        Me.TabPage6.Controls.Add(Me.txtcampo01)
        Me.TabPage6.Controls.Add(Me.lblrotulo02)
        Me.TabPage6.Controls.Add(Me.txtcampo02)
        Me.TabPage6.Controls.Add(Me.lblrotulo03)
        Me.TabPage6.Controls.Add(Me.txtcampo03)
        Me.TabPage6.Controls.Add(Me.lblrotulo04)
        Me.TabPage6.Controls.Add(Me.txtcampo04)
        Me.TabPage6.Controls.Add(Me.lblrotulo05)
        Me.TabPage6.Controls.Add(Me.txtcampo05)
        Me.TabPage6.Controls.Add(Me.lblrotulo06)
        Me.TabPage6.Controls.Add(Me.txtcampo06)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Text = "6 - Outros dados"
        Me.Label999.Location = New System.Drawing.Point(8, 8)
        Me.Label999.Name = "Label999"
        Me.Label999.Size = New System.Drawing.Size(121, 21)
        Me.Label999.Text = "Tipo equipamento:"
        Me.cboTipoEquipamento.Location = New System.Drawing.Point(133, 8)
        Me.cboTipoEquipamento.Name = "cboTipoEquipamento"
        Me.cboTipoEquipamento.Size = New System.Drawing.Size(160, 21)
        Me.cboTipoEquipamento.TabIndex = 1
        Me.lblCodTipoEquipamento.Location = New System.Drawing.Point(297, 8)
        Me.lblCodTipoEquipamento.Name = "lblCodTipoEquipamento"
        Me.lblCodTipoEquipamento.Size = New System.Drawing.Size(20, 21)
        Me.lblCodTipoEquipamento.Text = ""
        Me.lblCodTipoEquipamento.Visible = False
        Me.Label45.Location = New System.Drawing.Point(321, 8)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(79, 21)
        Me.Label45.Text = "Fabricante:"
        Me.cboFabricante.Location = New System.Drawing.Point(404, 8)
        Me.cboFabricante.Name = "cboFabricante"
        Me.cboFabricante.Size = New System.Drawing.Size(140, 21)
        Me.cboFabricante.TabIndex = 4
        Me.lblCodFabricante.Location = New System.Drawing.Point(548, 8)
        Me.lblCodFabricante.Name = "lblCodFabricante"
        Me.lblCodFabricante.Size = New System.Drawing.Size(20, 21)
        Me.lblCodFabricante.Text = ""
        Me.lblCodFabricante.Visible = False
        Me.Label25.Location = New System.Drawing.Point(572, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(93, 21)
        Me.Label25.Text = "Marca/Modelo:"
        Me.cboCodMarcaModelo.Location = New System.Drawing.Point(669, 8)
        Me.cboCodMarcaModelo.Name = "cboCodMarcaModelo"
        Me.cboCodMarcaModelo.Size = New System.Drawing.Size(150, 21)
        Me.cboCodMarcaModelo.TabIndex = 7
        Me.lblCodMarcaModelo.Location = New System.Drawing.Point(823, 8)
        Me.lblCodMarcaModelo.Name = "lblCodMarcaModelo"
        Me.lblCodMarcaModelo.Size = New System.Drawing.Size(20, 21)
        Me.lblCodMarcaModelo.Text = ""
        Me.lblCodMarcaModelo.Visible = False
        Me.Label60.Location = New System.Drawing.Point(847, 8)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(31, 21)
        Me.Label60.Text = "Cor:"
        Me.cbocor.Location = New System.Drawing.Point(882, 8)
        Me.cbocor.Name = "cbocor"
        Me.cbocor.Size = New System.Drawing.Size(100, 21)
        Me.cbocor.TabIndex = 10
        Me.Label11.Location = New System.Drawing.Point(8, 34)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 21)
        Me.Label11.Text = "Nº de série:"
        Me.txtnrserie.Location = New System.Drawing.Point(112, 34)
        Me.txtnrserie.Name = "txtnrserie"
        Me.txtnrserie.Size = New System.Drawing.Size(160, 21)
        Me.txtnrserie.TabIndex = 12
        Me.Label12.Location = New System.Drawing.Point(276, 34)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 21)
        Me.Label12.Text = "Nº patrimônio:"
        Me.txtnrpatrimonio.Location = New System.Drawing.Point(380, 34)
        Me.txtnrpatrimonio.Name = "txtnrpatrimonio"
        Me.txtnrpatrimonio.Size = New System.Drawing.Size(100, 21)
        Me.txtnrpatrimonio.TabIndex = 14
        Me.Label56.Location = New System.Drawing.Point(484, 34)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(79, 21)
        Me.Label56.Text = "Ano/Modelo:"
        Me.txtanomodelo.Location = New System.Drawing.Point(567, 34)
        Me.txtanomodelo.Name = "txtanomodelo"
        Me.txtanomodelo.Size = New System.Drawing.Size(70, 21)
        Me.txtanomodelo.TabIndex = 16
        Me.Label30.Location = New System.Drawing.Point(641, 34)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(38, 21)
        Me.Label30.Text = "IMEI:"
        Me.txtimei.Location = New System.Drawing.Point(683, 34)
        Me.txtimei.Name = "txtimei"
        Me.txtimei.Size = New System.Drawing.Size(115, 21)
        Me.txtimei.TabIndex = 18
        Me.Label31.Location = New System.Drawing.Point(802, 34)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(66, 21)
        Me.Label31.Text = "Nº linha:"
        Me.txtnumero.Location = New System.Drawing.Point(872, 34)
        Me.txtnumero.Name = "txtnumero"
        Me.txtnumero.Size = New System.Drawing.Size(90, 21)
        Me.txtnumero.TabIndex = 20
        Me.Label49.Location = New System.Drawing.Point(8, 60)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(100, 21)
        Me.Label49.Text = "Operadora:"
        Me.txtoperadora.Location = New System.Drawing.Point(112, 60)
        Me.txtoperadora.Name = "txtoperadora"
        Me.txtoperadora.Size = New System.Drawing.Size(160, 21)
        Me.txtoperadora.TabIndex = 22
        Me.Label48.Location = New System.Drawing.Point(276, 60)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(45, 21)
        Me.Label48.Text = "Placa:"
        Me.mskplaca.Location = New System.Drawing.Point(325, 60)
        Me.mskplaca.Name = "mskplaca"
        Me.mskplaca.Size = New System.Drawing.Size(80, 21)
        Me.mskplaca.TabIndex = 24
        Me.Label37.Location = New System.Drawing.Point(409, 60)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(73, 21)
        Me.Label37.Text = "Hodômetro:"
        Me.mskhodometro.Location = New System.Drawing.Point(486, 60)
        Me.mskhodometro.Name = "mskhodometro"
        Me.mskhodometro.Size = New System.Drawing.Size(80, 21)
        Me.mskhodometro.TabIndex = 26
        Me.Label55.Location = New System.Drawing.Point(570, 60)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(73, 21)
        Me.Label55.Text = "Horímetro:"
        Me.mskhorimetro.Location = New System.Drawing.Point(647, 60)
        Me.mskhorimetro.Name = "mskhorimetro"
        Me.mskhorimetro.Size = New System.Drawing.Size(80, 21)
        Me.mskhorimetro.TabIndex = 28
        Me.Label35.Location = New System.Drawing.Point(8, 86)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(114, 21)
        Me.Label35.Text = "Nível do tanque:"
        Me.trkbniveltanque.Location = New System.Drawing.Point(126, 86)
        Me.trkbniveltanque.Name = "trkbniveltanque"
        Me.trkbniveltanque.Size = New System.Drawing.Size(160, 30)
        Me.trkbniveltanque.TabIndex = 30
        Me.trkbniveltanque.Maximum = 4
        Me.Label47.Location = New System.Drawing.Point(290, 86)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(59, 21)
        Me.Label47.Text = "Avarias:"
        Me.txtavarias.Location = New System.Drawing.Point(353, 86)
        Me.txtavarias.Name = "txtavarias"
        Me.txtavarias.Size = New System.Drawing.Size(400, 40)
        Me.txtavarias.TabIndex = 32
        Me.txtavarias.Multiline = True
        Me.txtavarias.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label41.Location = New System.Drawing.Point(112, 112)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(38, 14)
        Me.Label41.Text = "Vazio"
        Me.Label43.Location = New System.Drawing.Point(154, 112)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(36, 14)
        Me.Label43.Text = "1/4"
        Me.Label44.Location = New System.Drawing.Point(194, 112)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(36, 14)
        Me.Label44.Text = "1/2"
        Me.Label46.Location = New System.Drawing.Point(234, 112)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(38, 14)
        Me.Label46.Text = "Cheio"
        Me.Label13.Location = New System.Drawing.Point(8, 132)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(169, 21)
        Me.Label13.Text = "Acessórios (qtd/descr.):"
        Me.txtqtdacessorios.Location = New System.Drawing.Point(181, 132)
        Me.txtqtdacessorios.Name = "txtqtdacessorios"
        Me.txtqtdacessorios.Size = New System.Drawing.Size(40, 21)
        Me.txtqtdacessorios.TabIndex = 38
        Me.txtdescacessorios.Location = New System.Drawing.Point(225, 132)
        Me.txtdescacessorios.Name = "txtdescacessorios"
        Me.txtdescacessorios.Size = New System.Drawing.Size(330, 21)
        Me.txtdescacessorios.TabIndex = 39
        Me.Label14.Location = New System.Drawing.Point(559, 132)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 21)
        Me.Label14.Text = "Tensão:"
        Me.txttensaochegada.Location = New System.Drawing.Point(615, 132)
        Me.txttensaochegada.Name = "txttensaochegada"
        Me.txttensaochegada.Size = New System.Drawing.Size(80, 21)
        Me.txttensaochegada.TabIndex = 41
        Me.Label74.Location = New System.Drawing.Point(699, 132)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(31, 21)
        Me.Label74.Text = "PIN:"
        Me.txtpindesbloqueio.Location = New System.Drawing.Point(734, 132)
        Me.txtpindesbloqueio.Name = "txtpindesbloqueio"
        Me.txtpindesbloqueio.Size = New System.Drawing.Size(90, 21)
        Me.txtpindesbloqueio.TabIndex = 43
        Me.btnDesenhar.Location = New System.Drawing.Point(828, 132)
        Me.btnDesenhar.Name = "btnDesenhar"
        Me.btnDesenhar.Size = New System.Drawing.Size(80, 24)
        Me.btnDesenhar.TabIndex = 44
        Me.btnDesenhar.Text = "Padrão..."
        Me.Label23.Location = New System.Drawing.Point(8, 158)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(107, 21)
        Me.Label23.Text = "Defeito padrão:"
        Me.cboDefeitoPadrao.Location = New System.Drawing.Point(119, 158)
        Me.cboDefeitoPadrao.Name = "cboDefeitoPadrao"
        Me.cboDefeitoPadrao.Size = New System.Drawing.Size(300, 21)
        Me.cboDefeitoPadrao.TabIndex = 46
        Me.lbliddefeito.Location = New System.Drawing.Point(423, 158)
        Me.lbliddefeito.Name = "lbliddefeito"
        Me.lbliddefeito.Size = New System.Drawing.Size(20, 21)
        Me.lbliddefeito.Text = ""
        Me.lbliddefeito.Visible = False
        Me.Label9.Location = New System.Drawing.Point(447, 158)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(86, 21)
        Me.Label9.Text = "Tempo médio:"
        Me.lbltempo_medio.Location = New System.Drawing.Point(537, 158)
        Me.lbltempo_medio.Name = "lbltempo_medio"
        Me.lbltempo_medio.Size = New System.Drawing.Size(60, 21)
        Me.lbltempo_medio.Text = ""
        Me.lbltempo_medio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(601, 158)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 21)
        Me.Label8.Text = "Valor hora:"
        Me.lblvalor_hora.Location = New System.Drawing.Point(684, 158)
        Me.lblvalor_hora.Name = "lblvalor_hora"
        Me.lblvalor_hora.Size = New System.Drawing.Size(70, 21)
        Me.lblvalor_hora.Text = ""
        Me.lblvalor_hora.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label21.Location = New System.Drawing.Point(8, 184)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(128, 21)
        Me.Label21.Text = "Defeito informado:"
        Me.txtdescdefeito.Location = New System.Drawing.Point(140, 184)
        Me.txtdescdefeito.Name = "txtdescdefeito"
        Me.txtdescdefeito.Size = New System.Drawing.Size(430, 60)
        Me.txtdescdefeito.TabIndex = 53
        Me.txtdescdefeito.Multiline = True
        Me.txtdescdefeito.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label22.Location = New System.Drawing.Point(574, 184)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(86, 21)
        Me.Label22.Text = "Observações:"
        Me.txtobservacoes.Location = New System.Drawing.Point(664, 184)
        Me.txtobservacoes.Name = "txtobservacoes"
        Me.txtobservacoes.Size = New System.Drawing.Size(340, 60)
        Me.txtobservacoes.TabIndex = 55
        Me.txtobservacoes.Multiline = True
        Me.txtobservacoes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label16.Location = New System.Drawing.Point(8, 250)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 21)
        Me.Label16.Text = "Data entrada:"
        Me.dtpdataentrada.Location = New System.Drawing.Point(112, 250)
        Me.dtpdataentrada.Name = "dtpdataentrada"
        Me.dtpdataentrada.Size = New System.Drawing.Size(100, 21)
        Me.dtpdataentrada.TabIndex = 57
        Me.dtpdataentrada.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Label19.Location = New System.Drawing.Point(216, 250)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 21)
        Me.Label19.Text = "Horário:"
        Me.mskhorarioentrada.Location = New System.Drawing.Point(279, 250)
        Me.mskhorarioentrada.Name = "mskhorarioentrada"
        Me.mskhorarioentrada.Size = New System.Drawing.Size(50, 21)
        Me.mskhorarioentrada.TabIndex = 59
        Me.mskhorarioentrada.Mask = "00:00"
        Me.Label24.Location = New System.Drawing.Point(333, 250)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(107, 21)
        Me.Label24.Text = "Prometido para:"
        Me.dtpprometidopara.Location = New System.Drawing.Point(444, 250)
        Me.dtpprometidopara.Name = "dtpprometidopara"
        Me.dtpprometidopara.Size = New System.Drawing.Size(100, 21)
        Me.dtpprometidopara.TabIndex = 61
        Me.dtpprometidopara.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Label70.Location = New System.Drawing.Point(548, 250)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(114, 21)
        Me.Label70.Text = "Garantia (dias):"
        Me.mskgarantiaemdias.Location = New System.Drawing.Point(666, 250)
        Me.mskgarantiaemdias.Name = "mskgarantiaemdias"
        Me.mskgarantiaemdias.Size = New System.Drawing.Size(50, 21)
        Me.mskgarantiaemdias.TabIndex = 63
        Me.Label58.Location = New System.Drawing.Point(720, 250)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(93, 21)
        Me.Label58.Text = "Adiantamento:"
        Me.mskadiantamento.Location = New System.Drawing.Point(817, 250)
        Me.mskadiantamento.Name = "mskadiantamento"
        Me.mskadiantamento.Size = New System.Drawing.Size(80, 21)
        Me.mskadiantamento.TabIndex = 65
        Me.chklaboratorio.Location = New System.Drawing.Point(8, 276)
        Me.chklaboratorio.Name = "chklaboratorio"
        Me.chklaboratorio.Size = New System.Drawing.Size(95, 21)
        Me.chklaboratorio.TabIndex = 66
        Me.chklaboratorio.Text = "Laboratório"
        Me.chkpegonocampo.Location = New System.Drawing.Point(107, 276)
        Me.chkpegonocampo.Name = "chkpegonocampo"
        Me.chkpegonocampo.Size = New System.Drawing.Size(116, 21)
        Me.chkpegonocampo.TabIndex = 67
        Me.chkpegonocampo.Text = "Pegar no campo"
        Me.chkentregarnocampo.Location = New System.Drawing.Point(227, 276)
        Me.chkentregarnocampo.Name = "chkentregarnocampo"
        Me.chkentregarnocampo.Size = New System.Drawing.Size(137, 21)
        Me.chkentregarnocampo.TabIndex = 68
        Me.chkentregarnocampo.Text = "Entregar no campo"
        Me.Label18.Location = New System.Drawing.Point(368, 276)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(107, 21)
        Me.Label18.Text = "Distância (km):"
        Me.mskdistanciadeslocamento.Location = New System.Drawing.Point(479, 276)
        Me.mskdistanciadeslocamento.Name = "mskdistanciadeslocamento"
        Me.mskdistanciadeslocamento.Size = New System.Drawing.Size(70, 21)
        Me.mskdistanciadeslocamento.TabIndex = 70
        Me.Label20.Location = New System.Drawing.Point(553, 276)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(79, 21)
        Me.Label20.Text = "Localidade:"
        Me.txtlocalidade.Location = New System.Drawing.Point(636, 276)
        Me.txtlocalidade.Name = "txtlocalidade"
        Me.txtlocalidade.Size = New System.Drawing.Size(200, 21)
        Me.txtlocalidade.TabIndex = 72
        Me.btnMapa.Location = New System.Drawing.Point(840, 276)
        Me.btnMapa.Name = "btnMapa"
        Me.btnMapa.Size = New System.Drawing.Size(55, 24)
        Me.btnMapa.TabIndex = 73
        Me.btnMapa.Text = "Mapa"
        Me.chkgarantiaos.Location = New System.Drawing.Point(8, 302)
        Me.chkgarantiaos.Name = "chkgarantiaos"
        Me.chkgarantiaos.Size = New System.Drawing.Size(75, 21)
        Me.chkgarantiaos.TabIndex = 74
        Me.chkgarantiaos.Text = "Garantia"
        Me.Label17.Location = New System.Drawing.Point(87, 302)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 21)
        Me.Label17.Text = "da OS nº"
        Me.txtidosgarantia.Location = New System.Drawing.Point(150, 302)
        Me.txtidosgarantia.Name = "txtidosgarantia"
        Me.txtidosgarantia.Size = New System.Drawing.Size(70, 21)
        Me.txtidosgarantia.TabIndex = 76
        Me.btnGarantiaTerceiros.Location = New System.Drawing.Point(224, 302)
        Me.btnGarantiaTerceiros.Name = "btnGarantiaTerceiros"
        Me.btnGarantiaTerceiros.Size = New System.Drawing.Size(140, 24)
        Me.btnGarantiaTerceiros.TabIndex = 77
        Me.btnGarantiaTerceiros.Text = "Garantia de terceiros"
        Me.Label54.Location = New System.Drawing.Point(368, 302)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(73, 21)
        Me.Label54.Text = "NF compra:"
        Me.txtnumeronfcompra.Location = New System.Drawing.Point(445, 302)
        Me.txtnumeronfcompra.Name = "txtnumeronfcompra"
        Me.txtnumeronfcompra.Size = New System.Drawing.Size(90, 21)
        Me.txtnumeronfcompra.TabIndex = 79
        Me.Label53.Location = New System.Drawing.Point(539, 302)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(59, 21)
        Me.Label53.Text = "Data NF:"
        Me.mskdatanfcompra.Location = New System.Drawing.Point(602, 302)
        Me.mskdatanfcompra.Name = "mskdatanfcompra"
        Me.mskdatanfcompra.Size = New System.Drawing.Size(80, 21)
        Me.mskdatanfcompra.TabIndex = 81
        Me.mskdatanfcompra.Mask = "00/00/0000"
        Me.Button6.Location = New System.Drawing.Point(686, 302)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(150, 24)
        Me.Button6.TabIndex = 82
        Me.Button6.Text = "Equipamento do contrato"
        Me.lblidclientecontratoitem.Location = New System.Drawing.Point(840, 302)
        Me.lblidclientecontratoitem.Name = "lblidclientecontratoitem"
        Me.lblidclientecontratoitem.Size = New System.Drawing.Size(20, 21)
        Me.lblidclientecontratoitem.Text = ""
        Me.lblidclientecontratoitem.Visible = False
        Me.Label57.Location = New System.Drawing.Point(8, 328)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(100, 21)
        Me.Label57.Text = "Status manual:"
        Me.cbostatus.Location = New System.Drawing.Point(112, 328)
        Me.cbostatus.Name = "cbostatus"
        Me.cbostatus.Size = New System.Drawing.Size(200, 21)
        Me.cbostatus.TabIndex = 85
        Me.lblidstatus.Location = New System.Drawing.Point(316, 328)
        Me.lblidstatus.Name = "lblidstatus"
        Me.lblidstatus.Size = New System.Drawing.Size(20, 21)
        Me.lblidstatus.Text = ""
        Me.lblidstatus.Visible = False
        Me.btnAtualizarStatus.Location = New System.Drawing.Point(340, 328)
        Me.btnAtualizarStatus.Name = "btnAtualizarStatus"
        Me.btnAtualizarStatus.Size = New System.Drawing.Size(110, 24)
        Me.btnAtualizarStatus.TabIndex = 87
        Me.btnAtualizarStatus.Text = "Atualizar status"
        Me.chkselecao.Location = New System.Drawing.Point(454, 328)
        Me.chkselecao.Name = "chkselecao"
        Me.chkselecao.Size = New System.Drawing.Size(90, 21)
        Me.chkselecao.TabIndex = 88
        Me.chkselecao.Text = "Selecionar"
        Me.Label50.Location = New System.Drawing.Point(8, 356)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(107, 21)
        Me.Label50.Text = "Imagem do tipo:"
        Me.PictureBox1.Location = New System.Drawing.Point(119, 356)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(160, 100)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Location = New System.Drawing.Point(8, 8)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(86, 21)
        Me.Label26.Text = "Equipamento:"
        Me.LblEquipamento.Location = New System.Drawing.Point(98, 8)
        Me.LblEquipamento.Name = "LblEquipamento"
        Me.LblEquipamento.Size = New System.Drawing.Size(360, 21)
        Me.LblEquipamento.Text = ""
        Me.LblEquipamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Location = New System.Drawing.Point(462, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 21)
        Me.Label10.Text = "Cliente:"
        Me.lblCliente2.Location = New System.Drawing.Point(525, 8)
        Me.lblCliente2.Name = "lblCliente2"
        Me.lblCliente2.Size = New System.Drawing.Size(360, 21)
        Me.lblCliente2.Text = ""
        Me.lblCliente2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Location = New System.Drawing.Point(8, 40)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(80, 21)
        Me.Label28.Text = "Orçamento:"
        Me.lblIdOrcamento.Location = New System.Drawing.Point(92, 40)
        Me.lblIdOrcamento.Name = "lblIdOrcamento"
        Me.lblIdOrcamento.Size = New System.Drawing.Size(60, 21)
        Me.lblIdOrcamento.Text = ""
        Me.lblIdOrcamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStOrcamento.Location = New System.Drawing.Point(156, 40)
        Me.lblStOrcamento.Name = "lblStOrcamento"
        Me.lblStOrcamento.Size = New System.Drawing.Size(180, 21)
        Me.lblStOrcamento.Text = ""
        Me.lblStOrcamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.btnOrcamento.Location = New System.Drawing.Point(340, 40)
        Me.btnOrcamento.Name = "btnOrcamento"
        Me.btnOrcamento.Size = New System.Drawing.Size(120, 24)
        Me.btnOrcamento.TabIndex = 7
        Me.btnOrcamento.Text = "Orçamento rápido"
        Me.Button7.Location = New System.Drawing.Point(464, 40)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(130, 24)
        Me.Button7.TabIndex = 8
        Me.Button7.Text = "Orçamento completo"
        Me.Label5.Location = New System.Drawing.Point(598, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 21)
        Me.Label5.Text = "Condição:"
        Me.cboCodCondicaoPagamento.Location = New System.Drawing.Point(668, 40)
        Me.cboCodCondicaoPagamento.Name = "cboCodCondicaoPagamento"
        Me.cboCodCondicaoPagamento.Size = New System.Drawing.Size(150, 21)
        Me.cboCodCondicaoPagamento.TabIndex = 10
        Me.lblCodCondicaoPg.Location = New System.Drawing.Point(822, 40)
        Me.lblCodCondicaoPg.Name = "lblCodCondicaoPg"
        Me.lblCodCondicaoPg.Size = New System.Drawing.Size(20, 21)
        Me.lblCodCondicaoPg.Text = ""
        Me.lblCodCondicaoPg.Visible = False
        Me.Label36.Location = New System.Drawing.Point(8, 66)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(107, 21)
        Me.Label36.Text = "Valor total R$:"
        Me.lblValorTotalPg.Location = New System.Drawing.Point(119, 66)
        Me.lblValorTotalPg.Name = "lblValorTotalPg"
        Me.lblValorTotalPg.Size = New System.Drawing.Size(100, 21)
        Me.lblValorTotalPg.Text = ""
        Me.lblValorTotalPg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblValorTotalPg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold)
        Me.Label29.Location = New System.Drawing.Point(223, 66)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(45, 21)
        Me.Label29.Text = "Peças:"
        Me.lblStPecas.Location = New System.Drawing.Point(272, 66)
        Me.lblStPecas.Name = "lblStPecas"
        Me.lblStPecas.Size = New System.Drawing.Size(240, 21)
        Me.lblStPecas.Text = ""
        Me.lblStPecas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label32.Location = New System.Drawing.Point(8, 96)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(93, 21)
        Me.Label32.Text = "Aprovação em:"
        Me.mskdataaprovacao.Location = New System.Drawing.Point(105, 96)
        Me.mskdataaprovacao.Name = "mskdataaprovacao"
        Me.mskdataaprovacao.Size = New System.Drawing.Size(75, 21)
        Me.mskdataaprovacao.TabIndex = 17
        Me.mskdataaprovacao.Mask = "00/00/0000"
        Me.btnHoje.Location = New System.Drawing.Point(184, 96)
        Me.btnHoje.Name = "btnHoje"
        Me.btnHoje.Size = New System.Drawing.Size(45, 24)
        Me.btnHoje.TabIndex = 18
        Me.btnHoje.Text = "Hoje"
        Me.btnredu1.Location = New System.Drawing.Point(233, 96)
        Me.btnredu1.Name = "btnredu1"
        Me.btnredu1.Size = New System.Drawing.Size(50, 24)
        Me.btnredu1.TabIndex = 19
        Me.btnredu1.Text = "Limpar"
        Me.rbtAprovado.Location = New System.Drawing.Point(287, 96)
        Me.rbtAprovado.Name = "rbtAprovado"
        Me.rbtAprovado.Size = New System.Drawing.Size(80, 21)
        Me.rbtAprovado.TabIndex = 20
        Me.rbtAprovado.Text = "Aprovado"
        Me.rbtNaoAprovado.Location = New System.Drawing.Point(371, 96)
        Me.rbtNaoAprovado.Name = "rbtNaoAprovado"
        Me.rbtNaoAprovado.Size = New System.Drawing.Size(102, 21)
        Me.rbtNaoAprovado.TabIndex = 21
        Me.rbtNaoAprovado.Text = "Não aprovado"
        Me.Label33.Location = New System.Drawing.Point(477, 96)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(86, 21)
        Me.Label33.Text = "Responsável:"
        Me.txtresponsavelaprovacao.Location = New System.Drawing.Point(567, 96)
        Me.txtresponsavelaprovacao.Name = "txtresponsavelaprovacao"
        Me.txtresponsavelaprovacao.Size = New System.Drawing.Size(180, 21)
        Me.txtresponsavelaprovacao.TabIndex = 23
        Me.Label34.Location = New System.Drawing.Point(8, 122)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(128, 21)
        Me.Label34.Text = "Motivo não aprov.:"
        Me.cbomotivonaoaprovacao.Location = New System.Drawing.Point(140, 122)
        Me.cbomotivonaoaprovacao.Name = "cbomotivonaoaprovacao"
        Me.cbomotivonaoaprovacao.Size = New System.Drawing.Size(260, 21)
        Me.cbomotivonaoaprovacao.TabIndex = 25
        Me.lblidmotivonaprov.Location = New System.Drawing.Point(404, 122)
        Me.lblidmotivonaprov.Name = "lblidmotivonaprov"
        Me.lblidmotivonaprov.Size = New System.Drawing.Size(20, 21)
        Me.lblidmotivonaprov.Text = ""
        Me.lblidmotivonaprov.Visible = False
        Me.btnAtualizaAprovacao.Location = New System.Drawing.Point(428, 122)
        Me.btnAtualizaAprovacao.Name = "btnAtualizaAprovacao"
        Me.btnAtualizaAprovacao.Size = New System.Drawing.Size(140, 24)
        Me.btnAtualizaAprovacao.TabIndex = 27
        Me.btnAtualizaAprovacao.Text = "Atualizar aprovação"
        Me.dtvProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.descricao, Me.Qtd, Me.datapedido, Me.fornecedor, Me.previsao, Me.chegada})
        Me.dtvProdutos.AllowUserToAddRows = False
        Me.dtvProdutos.RowHeadersVisible = False
        Me.dtvProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtvProdutos.Location = New System.Drawing.Point(8, 152)
        Me.dtvProdutos.Name = "dtvProdutos"
        Me.dtvProdutos.Size = New System.Drawing.Size(960, 110)
        Me.dtvProdutos.TabIndex = 28
        Me.descricao.HeaderText = "Peça/componente"
        Me.descricao.Name = "descricao"
        Me.descricao.Width = 300
        Me.Qtd.HeaderText = "Qtd"
        Me.Qtd.Name = "Qtd"
        Me.Qtd.Width = 60
        Me.datapedido.HeaderText = "Pedido"
        Me.datapedido.Name = "datapedido"
        Me.datapedido.Width = 90
        Me.fornecedor.HeaderText = "Fornecedor"
        Me.fornecedor.Name = "fornecedor"
        Me.fornecedor.Width = 200
        Me.previsao.HeaderText = "Previsão"
        Me.previsao.Name = "previsao"
        Me.previsao.Width = 90
        Me.chegada.HeaderText = "Chegada"
        Me.chegada.Name = "chegada"
        Me.chegada.Width = 90
        Me.Label38.Location = New System.Drawing.Point(8, 272)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(93, 21)
        Me.Label38.Text = "Conclusão em:"
        Me.mskdataconclusao.Location = New System.Drawing.Point(105, 272)
        Me.mskdataconclusao.Name = "mskdataconclusao"
        Me.mskdataconclusao.Size = New System.Drawing.Size(75, 21)
        Me.mskdataconclusao.TabIndex = 30
        Me.mskdataconclusao.Mask = "00/00/0000"
        Me.btnHojeConclusao.Location = New System.Drawing.Point(184, 272)
        Me.btnHojeConclusao.Name = "btnHojeConclusao"
        Me.btnHojeConclusao.Size = New System.Drawing.Size(45, 24)
        Me.btnHojeConclusao.TabIndex = 31
        Me.btnHojeConclusao.Text = "Hoje"
        Me.btnredu2.Location = New System.Drawing.Point(233, 272)
        Me.btnredu2.Name = "btnredu2"
        Me.btnredu2.Size = New System.Drawing.Size(50, 24)
        Me.btnredu2.TabIndex = 32
        Me.btnredu2.Text = "Limpar"
        Me.btnConclusao.Location = New System.Drawing.Point(287, 272)
        Me.btnConclusao.Name = "btnConclusao"
        Me.btnConclusao.Size = New System.Drawing.Size(120, 24)
        Me.btnConclusao.TabIndex = 33
        Me.btnConclusao.Text = "Concluir serviço"
        Me.lblStConclusao.Location = New System.Drawing.Point(411, 272)
        Me.lblStConclusao.Name = "lblStConclusao"
        Me.lblStConclusao.Size = New System.Drawing.Size(250, 21)
        Me.lblStConclusao.Text = ""
        Me.lblStConclusao.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label39.Location = New System.Drawing.Point(8, 302)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(80, 21)
        Me.Label39.Text = "Entrega em:"
        Me.mskdataentrega.Location = New System.Drawing.Point(92, 302)
        Me.mskdataentrega.Name = "mskdataentrega"
        Me.mskdataentrega.Size = New System.Drawing.Size(75, 21)
        Me.mskdataentrega.TabIndex = 36
        Me.mskdataentrega.Mask = "00/00/0000"
        Me.btnHojeEntrega.Location = New System.Drawing.Point(171, 302)
        Me.btnHojeEntrega.Name = "btnHojeEntrega"
        Me.btnHojeEntrega.Size = New System.Drawing.Size(45, 24)
        Me.btnHojeEntrega.TabIndex = 37
        Me.btnHojeEntrega.Text = "Hoje"
        Me.btnredu3.Location = New System.Drawing.Point(220, 302)
        Me.btnredu3.Name = "btnredu3"
        Me.btnredu3.Size = New System.Drawing.Size(50, 24)
        Me.btnredu3.TabIndex = 38
        Me.btnredu3.Text = "Limpar"
        Me.Label6.Location = New System.Drawing.Point(274, 302)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 21)
        Me.Label6.Text = "Horário:"
        Me.mskhorariosaida.Location = New System.Drawing.Point(337, 302)
        Me.mskhorariosaida.Name = "mskhorariosaida"
        Me.mskhorariosaida.Size = New System.Drawing.Size(50, 21)
        Me.mskhorariosaida.TabIndex = 40
        Me.mskhorariosaida.Mask = "00:00"
        Me.Label40.Location = New System.Drawing.Point(391, 302)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(100, 21)
        Me.Label40.Text = "Entregue para:"
        Me.txtentreguepara.Location = New System.Drawing.Point(495, 302)
        Me.txtentreguepara.Name = "txtentreguepara"
        Me.txtentreguepara.Size = New System.Drawing.Size(200, 21)
        Me.txtentreguepara.TabIndex = 42
        Me.Label42.Location = New System.Drawing.Point(699, 302)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(93, 21)
        Me.Label42.Text = "Entregue por:"
        Me.cboentreguepor.Location = New System.Drawing.Point(796, 302)
        Me.cboentreguepor.Name = "cboentreguepor"
        Me.cboentreguepor.Size = New System.Drawing.Size(150, 21)
        Me.cboentreguepor.TabIndex = 44
        Me.lblEntreguePor.Location = New System.Drawing.Point(950, 302)
        Me.lblEntreguePor.Name = "lblEntreguePor"
        Me.lblEntreguePor.Size = New System.Drawing.Size(20, 21)
        Me.lblEntreguePor.Text = ""
        Me.lblEntreguePor.Visible = False
        Me.chkentreguenocampo.Location = New System.Drawing.Point(8, 328)
        Me.chkentreguenocampo.Name = "chkentreguenocampo"
        Me.chkentreguenocampo.Size = New System.Drawing.Size(137, 21)
        Me.chkentreguenocampo.TabIndex = 46
        Me.chkentreguenocampo.Text = "Entregue no campo"
        Me.chkPagoNaRetirada.Location = New System.Drawing.Point(149, 328)
        Me.chkPagoNaRetirada.Name = "chkPagoNaRetirada"
        Me.chkPagoNaRetirada.Size = New System.Drawing.Size(130, 21)
        Me.chkPagoNaRetirada.TabIndex = 47
        Me.chkPagoNaRetirada.Text = "Pago na retirada"
        Me.btnEntrega.Location = New System.Drawing.Point(283, 328)
        Me.btnEntrega.Name = "btnEntrega"
        Me.btnEntrega.Size = New System.Drawing.Size(130, 24)
        Me.btnEntrega.TabIndex = 48
        Me.btnEntrega.Text = "Registrar entrega"
        Me.lblStEntrega.Location = New System.Drawing.Point(417, 328)
        Me.lblStEntrega.Name = "lblStEntrega"
        Me.lblStEntrega.Size = New System.Drawing.Size(250, 21)
        Me.lblStEntrega.Text = ""
        Me.lblStEntrega.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dtvFotos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idimagem, Me.ordem, Me.momento, Me.legenda, Me.Selecionar})
        Me.dtvFotos.AllowUserToAddRows = False
        Me.dtvFotos.RowHeadersVisible = False
        Me.dtvFotos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtvFotos.Location = New System.Drawing.Point(8, 8)
        Me.dtvFotos.Name = "dtvFotos"
        Me.dtvFotos.Size = New System.Drawing.Size(430, 330)
        Me.dtvFotos.TabIndex = 0
        Me.idimagem.HeaderText = "Id"
        Me.idimagem.Name = "idimagem"
        Me.idimagem.Width = 40
        Me.ordem.HeaderText = "Ordem"
        Me.ordem.Name = "ordem"
        Me.ordem.Width = 50
        Me.momento.HeaderText = "Momento"
        Me.momento.Name = "momento"
        Me.momento.Width = 90
        Me.legenda.HeaderText = "Legenda"
        Me.legenda.Name = "legenda"
        Me.legenda.Width = 200
        Me.Selecionar.HeaderText = "Sel."
        Me.Selecionar.Name = "Selecionar"
        Me.Selecionar.Width = 40
        Me.picfoto1.Location = New System.Drawing.Point(450, 8)
        Me.picfoto1.Name = "picfoto1"
        Me.picfoto1.Size = New System.Drawing.Size(330, 250)
        Me.picfoto1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picfoto1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFoto1.Location = New System.Drawing.Point(450, 262)
        Me.txtFoto1.Name = "txtFoto1"
        Me.txtFoto1.Size = New System.Drawing.Size(330, 21)
        Me.txtFoto1.TabIndex = 2
        Me.Label51.Location = New System.Drawing.Point(450, 290)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(60, 21)
        Me.Label51.Text = "Momento:"
        Me.cboMomento.Location = New System.Drawing.Point(514, 290)
        Me.cboMomento.Name = "cboMomento"
        Me.cboMomento.Size = New System.Drawing.Size(140, 21)
        Me.cboMomento.TabIndex = 4
        Me.cboMomento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMomento.Items.AddRange(New Object() {"Entrada", "Durante o serviço", "Saída"})
        Me.Label52.Location = New System.Drawing.Point(450, 316)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(60, 21)
        Me.Label52.Text = "Legenda:"
        Me.txtlegenda.Location = New System.Drawing.Point(514, 316)
        Me.txtlegenda.Name = "txtlegenda"
        Me.txtlegenda.Size = New System.Drawing.Size(266, 21)
        Me.txtlegenda.TabIndex = 6
        Me.cmdAdicionaF1.Location = New System.Drawing.Point(450, 346)
        Me.cmdAdicionaF1.Name = "cmdAdicionaF1"
        Me.cmdAdicionaF1.Size = New System.Drawing.Size(100, 26)
        Me.cmdAdicionaF1.TabIndex = 7
        Me.cmdAdicionaF1.Text = "Adicionar foto"
        Me.btnGravar.Location = New System.Drawing.Point(554, 346)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(70, 26)
        Me.btnGravar.TabIndex = 8
        Me.btnGravar.Text = "Gravar"
        Me.cmdRemoveF1.Location = New System.Drawing.Point(628, 346)
        Me.cmdRemoveF1.Name = "cmdRemoveF1"
        Me.cmdRemoveF1.Size = New System.Drawing.Size(70, 26)
        Me.cmdRemoveF1.TabIndex = 9
        Me.cmdRemoveF1.Text = "Remover"
        Me.btnPrintFotos.Location = New System.Drawing.Point(702, 346)
        Me.btnPrintFotos.Name = "btnPrintFotos"
        Me.btnPrintFotos.Size = New System.Drawing.Size(100, 26)
        Me.btnPrintFotos.TabIndex = 10
        Me.btnPrintFotos.Text = "Imprimir fotos"
        Me.lblidimagem.Location = New System.Drawing.Point(806, 346)
        Me.lblidimagem.Name = "lblidimagem"
        Me.lblidimagem.Size = New System.Drawing.Size(20, 26)
        Me.lblidimagem.Text = ""
        Me.lblidimagem.Visible = False
        Me.lblordem.Location = New System.Drawing.Point(830, 346)
        Me.lblordem.Name = "lblordem"
        Me.lblordem.Size = New System.Drawing.Size(20, 26)
        Me.lblordem.Text = ""
        Me.lblordem.Visible = False
        Me.Label59.Location = New System.Drawing.Point(8, 8)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(86, 21)
        Me.Label59.Text = "Equipamento:"
        Me.LblEquipamento3.Location = New System.Drawing.Point(98, 8)
        Me.LblEquipamento3.Name = "LblEquipamento3"
        Me.LblEquipamento3.Size = New System.Drawing.Size(360, 21)
        Me.LblEquipamento3.Text = ""
        Me.LblEquipamento3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label61.Location = New System.Drawing.Point(462, 8)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(59, 21)
        Me.Label61.Text = "Cliente:"
        Me.lblCliente3.Location = New System.Drawing.Point(525, 8)
        Me.lblCliente3.Name = "lblCliente3"
        Me.lblCliente3.Size = New System.Drawing.Size(360, 21)
        Me.lblCliente3.Text = ""
        Me.lblCliente3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label63.Location = New System.Drawing.Point(8, 36)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(93, 21)
        Me.Label63.Text = "Próxima data:"
        Me.dtpproximadata.Location = New System.Drawing.Point(105, 36)
        Me.dtpproximadata.Name = "dtpproximadata"
        Me.dtpproximadata.Size = New System.Drawing.Size(100, 21)
        Me.dtpproximadata.TabIndex = 5
        Me.dtpproximadata.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Label64.Location = New System.Drawing.Point(209, 36)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(100, 21)
        Me.Label64.Text = "Tipo de prazo:"
        Me.cbotipoprazo.Location = New System.Drawing.Point(313, 36)
        Me.cbotipoprazo.Name = "cbotipoprazo"
        Me.cbotipoprazo.Size = New System.Drawing.Size(150, 21)
        Me.cbotipoprazo.TabIndex = 7
        Me.cbotipoprazo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotipoprazo.Items.AddRange(New Object() {"Por data", "Por quilometragem"})
        Me.Label67.Location = New System.Drawing.Point(467, 36)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(86, 21)
        Me.Label67.Text = "Data alerta:"
        Me.dtpdataalerta.Location = New System.Drawing.Point(557, 36)
        Me.dtpdataalerta.Name = "dtpdataalerta"
        Me.dtpdataalerta.Size = New System.Drawing.Size(100, 21)
        Me.dtpdataalerta.TabIndex = 9
        Me.dtpdataalerta.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Label68.Location = New System.Drawing.Point(661, 36)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(93, 21)
        Me.Label68.Text = "Média km/dia:"
        Me.mskqtdmediadia.Location = New System.Drawing.Point(758, 36)
        Me.mskqtdmediadia.Name = "mskqtdmediadia"
        Me.mskqtdmediadia.Size = New System.Drawing.Size(60, 21)
        Me.mskqtdmediadia.TabIndex = 11
        Me.Label76.Location = New System.Drawing.Point(822, 36)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(79, 21)
        Me.Label76.Text = "Próximo km:"
        Me.mskproximokm.Location = New System.Drawing.Point(905, 36)
        Me.mskproximokm.Name = "mskproximokm"
        Me.mskproximokm.Size = New System.Drawing.Size(70, 21)
        Me.mskproximokm.TabIndex = 13
        Me.Label65.Location = New System.Drawing.Point(8, 62)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(135, 21)
        Me.Label65.Text = "Serviço a realizar:"
        Me.txtservicoarealizar.Location = New System.Drawing.Point(147, 62)
        Me.txtservicoarealizar.Name = "txtservicoarealizar"
        Me.txtservicoarealizar.Size = New System.Drawing.Size(500, 40)
        Me.txtservicoarealizar.TabIndex = 15
        Me.txtservicoarealizar.Multiline = True
        Me.txtservicoarealizar.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label66.Location = New System.Drawing.Point(651, 62)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(107, 21)
        Me.Label66.Text = "Valor estimado:"
        Me.mskvalorestimado.Location = New System.Drawing.Point(762, 62)
        Me.mskvalorestimado.Name = "mskvalorestimado"
        Me.mskvalorestimado.Size = New System.Drawing.Size(80, 21)
        Me.mskvalorestimado.TabIndex = 17
        Me.Label72.Location = New System.Drawing.Point(8, 108)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(80, 21)
        Me.Label72.Text = "Último SMS:"
        Me.lbldataultimosms.Location = New System.Drawing.Point(92, 108)
        Me.lbldataultimosms.Name = "lbldataultimosms"
        Me.lbldataultimosms.Size = New System.Drawing.Size(90, 21)
        Me.lbldataultimosms.Text = ""
        Me.lbldataultimosms.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label71.Location = New System.Drawing.Point(186, 108)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(100, 21)
        Me.Label71.Text = "Último e-mail:"
        Me.lbldataultimoemail.Location = New System.Drawing.Point(290, 108)
        Me.lbldataultimoemail.Name = "lbldataultimoemail"
        Me.lbldataultimoemail.Size = New System.Drawing.Size(90, 21)
        Me.lbldataultimoemail.Text = ""
        Me.lbldataultimoemail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.btnAddtbospreventivas.Location = New System.Drawing.Point(384, 108)
        Me.btnAddtbospreventivas.Name = "btnAddtbospreventivas"
        Me.btnAddtbospreventivas.Size = New System.Drawing.Size(70, 24)
        Me.btnAddtbospreventivas.TabIndex = 22
        Me.btnAddtbospreventivas.Text = "Novo"
        Me.btnSavetbospreventivas.Location = New System.Drawing.Point(458, 108)
        Me.btnSavetbospreventivas.Name = "btnSavetbospreventivas"
        Me.btnSavetbospreventivas.Size = New System.Drawing.Size(70, 24)
        Me.btnSavetbospreventivas.TabIndex = 23
        Me.btnSavetbospreventivas.Text = "Gravar"
        Me.btnRemovetbospreventivas.Location = New System.Drawing.Point(532, 108)
        Me.btnRemovetbospreventivas.Name = "btnRemovetbospreventivas"
        Me.btnRemovetbospreventivas.Size = New System.Drawing.Size(70, 24)
        Me.btnRemovetbospreventivas.TabIndex = 24
        Me.btnRemovetbospreventivas.Text = "Remover"
        Me.lblidospreventiva.Location = New System.Drawing.Point(606, 108)
        Me.lblidospreventiva.Name = "lblidospreventiva"
        Me.lblidospreventiva.Size = New System.Drawing.Size(20, 21)
        Me.lblidospreventiva.Text = ""
        Me.lblidospreventiva.Visible = False
        Me.dgvtbospreventivas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idospreventiva, Me.idos, Me.proximadata, Me.dataalerta, Me.servicoarealizar, Me.valorestimado})
        Me.dgvtbospreventivas.AllowUserToAddRows = False
        Me.dgvtbospreventivas.RowHeadersVisible = False
        Me.dgvtbospreventivas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvtbospreventivas.Location = New System.Drawing.Point(8, 138)
        Me.dgvtbospreventivas.Name = "dgvtbospreventivas"
        Me.dgvtbospreventivas.Size = New System.Drawing.Size(960, 300)
        Me.dgvtbospreventivas.TabIndex = 26
        Me.idospreventiva.HeaderText = "Id"
        Me.idospreventiva.Name = "idospreventiva"
        Me.idospreventiva.Width = 50
        Me.idos.HeaderText = "OS"
        Me.idos.Name = "idos"
        Me.idos.Width = 60
        Me.proximadata.HeaderText = "Próxima data"
        Me.proximadata.Name = "proximadata"
        Me.proximadata.Width = 100
        Me.dataalerta.HeaderText = "Alerta"
        Me.dataalerta.Name = "dataalerta"
        Me.dataalerta.Width = 100
        Me.servicoarealizar.HeaderText = "Serviço a realizar"
        Me.servicoarealizar.Name = "servicoarealizar"
        Me.servicoarealizar.Width = 450
        Me.valorestimado.HeaderText = "Valor estimado"
        Me.valorestimado.Name = "valorestimado"
        Me.valorestimado.Width = 100
        Me.Label62.Location = New System.Drawing.Point(8, 8)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(86, 21)
        Me.Label62.Text = "Equipamento:"
        Me.LblEquipamento4.Location = New System.Drawing.Point(98, 8)
        Me.LblEquipamento4.Name = "LblEquipamento4"
        Me.LblEquipamento4.Size = New System.Drawing.Size(360, 21)
        Me.LblEquipamento4.Text = ""
        Me.LblEquipamento4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label73.Location = New System.Drawing.Point(462, 8)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(59, 21)
        Me.Label73.Text = "Cliente:"
        Me.lblCliente4.Location = New System.Drawing.Point(525, 8)
        Me.lblCliente4.Name = "lblCliente4"
        Me.lblCliente4.Size = New System.Drawing.Size(360, 21)
        Me.lblCliente4.Text = ""
        Me.lblCliente4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label80.Location = New System.Drawing.Point(8, 36)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(128, 21)
        Me.Label80.Text = "Contato feito por:"
        Me.cbousuario_contato.Location = New System.Drawing.Point(140, 36)
        Me.cbousuario_contato.Name = "cbousuario_contato"
        Me.cbousuario_contato.Size = New System.Drawing.Size(180, 21)
        Me.cbousuario_contato.TabIndex = 5
        Me.lblusuario_contato.Location = New System.Drawing.Point(324, 36)
        Me.lblusuario_contato.Name = "lblusuario_contato"
        Me.lblusuario_contato.Size = New System.Drawing.Size(20, 21)
        Me.lblusuario_contato.Text = ""
        Me.lblusuario_contato.Visible = False
        Me.Label82.Location = New System.Drawing.Point(348, 36)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(93, 21)
        Me.Label82.Text = "Data/horário:"
        Me.dtpdata_contato.Location = New System.Drawing.Point(445, 36)
        Me.dtpdata_contato.Name = "dtpdata_contato"
        Me.dtpdata_contato.Size = New System.Drawing.Size(100, 21)
        Me.dtpdata_contato.TabIndex = 8
        Me.dtpdata_contato.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.txthorario_contato.Location = New System.Drawing.Point(549, 36)
        Me.txthorario_contato.Name = "txthorario_contato"
        Me.txthorario_contato.Size = New System.Drawing.Size(50, 21)
        Me.txthorario_contato.TabIndex = 9
        Me.txthorario_contato.Mask = "00:00"
        Me.Label83.Location = New System.Drawing.Point(603, 36)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(59, 21)
        Me.Label83.Text = "Assunto:"
        Me.cboassunto.Location = New System.Drawing.Point(666, 36)
        Me.cboassunto.Name = "cboassunto"
        Me.cboassunto.Size = New System.Drawing.Size(180, 21)
        Me.cboassunto.TabIndex = 11
        Me.cboassunto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboassunto.Items.AddRange(New Object() {"Orçamento", "Aprovação", "Andamento", "Retirada/Entrega", "Cobrança", "Outros"})
        Me.Label84.Location = New System.Drawing.Point(8, 62)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(100, 21)
        Me.Label84.Text = "Texto:"
        Me.txttexto.Location = New System.Drawing.Point(112, 62)
        Me.txttexto.Name = "txttexto"
        Me.txttexto.Size = New System.Drawing.Size(600, 50)
        Me.txttexto.TabIndex = 13
        Me.txttexto.Multiline = True
        Me.txttexto.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label75.Location = New System.Drawing.Point(8, 118)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(80, 21)
        Me.Label75.Text = "Último SMS:"
        Me.lbldataultimosms2.Location = New System.Drawing.Point(92, 118)
        Me.lbldataultimosms2.Name = "lbldataultimosms2"
        Me.lbldataultimosms2.Size = New System.Drawing.Size(90, 21)
        Me.lbldataultimosms2.Text = ""
        Me.lbldataultimosms2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label77.Location = New System.Drawing.Point(186, 118)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(100, 21)
        Me.Label77.Text = "Último e-mail:"
        Me.lbldataultimoemail2.Location = New System.Drawing.Point(290, 118)
        Me.lbldataultimoemail2.Name = "lbldataultimoemail2"
        Me.lbldataultimoemail2.Size = New System.Drawing.Size(90, 21)
        Me.lbldataultimoemail2.Text = ""
        Me.lbldataultimoemail2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.btnAddtbhistorico.Location = New System.Drawing.Point(384, 118)
        Me.btnAddtbhistorico.Name = "btnAddtbhistorico"
        Me.btnAddtbhistorico.Size = New System.Drawing.Size(70, 24)
        Me.btnAddtbhistorico.TabIndex = 18
        Me.btnAddtbhistorico.Text = "Novo"
        Me.btnSavetbhistorico.Location = New System.Drawing.Point(458, 118)
        Me.btnSavetbhistorico.Name = "btnSavetbhistorico"
        Me.btnSavetbhistorico.Size = New System.Drawing.Size(70, 24)
        Me.btnSavetbhistorico.TabIndex = 19
        Me.btnSavetbhistorico.Text = "Gravar"
        Me.btnRemovetbhistorico.Location = New System.Drawing.Point(532, 118)
        Me.btnRemovetbhistorico.Name = "btnRemovetbhistorico"
        Me.btnRemovetbhistorico.Size = New System.Drawing.Size(70, 24)
        Me.btnRemovetbhistorico.TabIndex = 20
        Me.btnRemovetbhistorico.Text = "Remover"
        Me.lblidhistorico.Location = New System.Drawing.Point(606, 118)
        Me.lblidhistorico.Name = "lblidhistorico"
        Me.lblidhistorico.Size = New System.Drawing.Size(20, 21)
        Me.lblidhistorico.Text = ""
        Me.lblidhistorico.Visible = False
        Me.lblidcliente.Location = New System.Drawing.Point(630, 118)
        Me.lblidcliente.Name = "lblidcliente"
        Me.lblidcliente.Size = New System.Drawing.Size(20, 21)
        Me.lblidcliente.Text = ""
        Me.lblidcliente.Visible = False
        Me.dgvtbhistorico.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idhistorico, Me.idos_resumo, Me.data_contato, Me.horario_contato, Me.texto})
        Me.dgvtbhistorico.AllowUserToAddRows = False
        Me.dgvtbhistorico.RowHeadersVisible = False
        Me.dgvtbhistorico.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvtbhistorico.Location = New System.Drawing.Point(8, 148)
        Me.dgvtbhistorico.Name = "dgvtbhistorico"
        Me.dgvtbhistorico.Size = New System.Drawing.Size(960, 290)
        Me.dgvtbhistorico.TabIndex = 23
        Me.idhistorico.HeaderText = "Id"
        Me.idhistorico.Name = "idhistorico"
        Me.idhistorico.Width = 50
        Me.idos_resumo.HeaderText = "OS"
        Me.idos_resumo.Name = "idos_resumo"
        Me.idos_resumo.Width = 60
        Me.data_contato.HeaderText = "Data"
        Me.data_contato.Name = "data_contato"
        Me.data_contato.Width = 90
        Me.horario_contato.HeaderText = "Horário"
        Me.horario_contato.Name = "horario_contato"
        Me.horario_contato.Width = 60
        Me.texto.HeaderText = "Texto"
        Me.texto.Name = "texto"
        Me.texto.Width = 600
        Me.lblrotulo01.Location = New System.Drawing.Point(8, 10)
        Me.lblrotulo01.Name = "lblrotulo01"
        Me.lblrotulo01.Size = New System.Drawing.Size(120, 21)
        Me.lblrotulo01.Text = "Campo 1:"
        Me.txtcampo01.Location = New System.Drawing.Point(132, 10)
        Me.txtcampo01.Name = "txtcampo01"
        Me.txtcampo01.Size = New System.Drawing.Size(300, 21)
        Me.txtcampo01.TabIndex = 1
        Me.lblrotulo02.Location = New System.Drawing.Point(8, 36)
        Me.lblrotulo02.Name = "lblrotulo02"
        Me.lblrotulo02.Size = New System.Drawing.Size(120, 21)
        Me.lblrotulo02.Text = "Campo 2:"
        Me.txtcampo02.Location = New System.Drawing.Point(132, 36)
        Me.txtcampo02.Name = "txtcampo02"
        Me.txtcampo02.Size = New System.Drawing.Size(300, 21)
        Me.txtcampo02.TabIndex = 3
        Me.lblrotulo03.Location = New System.Drawing.Point(8, 62)
        Me.lblrotulo03.Name = "lblrotulo03"
        Me.lblrotulo03.Size = New System.Drawing.Size(120, 21)
        Me.lblrotulo03.Text = "Campo 3:"
        Me.txtcampo03.Location = New System.Drawing.Point(132, 62)
        Me.txtcampo03.Name = "txtcampo03"
        Me.txtcampo03.Size = New System.Drawing.Size(300, 21)
        Me.txtcampo03.TabIndex = 5
        Me.lblrotulo04.Location = New System.Drawing.Point(8, 88)
        Me.lblrotulo04.Name = "lblrotulo04"
        Me.lblrotulo04.Size = New System.Drawing.Size(120, 21)
        Me.lblrotulo04.Text = "Campo 4:"
        Me.txtcampo04.Location = New System.Drawing.Point(132, 88)
        Me.txtcampo04.Name = "txtcampo04"
        Me.txtcampo04.Size = New System.Drawing.Size(300, 21)
        Me.txtcampo04.TabIndex = 7
        Me.lblrotulo05.Location = New System.Drawing.Point(8, 114)
        Me.lblrotulo05.Name = "lblrotulo05"
        Me.lblrotulo05.Size = New System.Drawing.Size(120, 21)
        Me.lblrotulo05.Text = "Campo 5:"
        Me.txtcampo05.Location = New System.Drawing.Point(132, 114)
        Me.txtcampo05.Name = "txtcampo05"
        Me.txtcampo05.Size = New System.Drawing.Size(300, 21)
        Me.txtcampo05.TabIndex = 9
        Me.lblrotulo06.Location = New System.Drawing.Point(8, 140)
        Me.lblrotulo06.Name = "lblrotulo06"
        Me.lblrotulo06.Size = New System.Drawing.Size(120, 21)
        Me.lblrotulo06.Text = "Campo 6:"
        Me.txtcampo06.Location = New System.Drawing.Point(132, 140)
        Me.txtcampo06.Name = "txtcampo06"
        Me.txtcampo06.Size = New System.Drawing.Size(300, 21)
        Me.txtcampo06.TabIndex = 11
        Me.cmdIncluir.Location = New System.Drawing.Point(8, 12)
        Me.cmdIncluir.Name = "cmdIncluir"
        Me.cmdIncluir.Size = New System.Drawing.Size(75, 30)
        Me.cmdIncluir.TabIndex = 0
        Me.cmdIncluir.Text = "&Incluir"
        Me.cmdAlterar.Location = New System.Drawing.Point(87, 12)
        Me.cmdAlterar.Name = "cmdAlterar"
        Me.cmdAlterar.Size = New System.Drawing.Size(75, 30)
        Me.cmdAlterar.TabIndex = 1
        Me.cmdAlterar.Text = "&Alterar"
        Me.cmdExcluir.Location = New System.Drawing.Point(166, 12)
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdExcluir.Size = New System.Drawing.Size(75, 30)
        Me.cmdExcluir.TabIndex = 2
        Me.cmdExcluir.Text = "&Excluir"
        Me.cmdCancelar.Location = New System.Drawing.Point(245, 12)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(75, 30)
        Me.cmdCancelar.TabIndex = 3
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdPesquisar.Location = New System.Drawing.Point(324, 12)
        Me.cmdPesquisar.Name = "cmdPesquisar"
        Me.cmdPesquisar.Size = New System.Drawing.Size(75, 30)
        Me.cmdPesquisar.TabIndex = 4
        Me.cmdPesquisar.Text = "&Pesquisar"
        Me.btnSair.Location = New System.Drawing.Point(947, 12)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(60, 30)
        Me.btnSair.TabIndex = 5
        Me.btnSair.Text = "&Sair"
        Me.cboPrint.Location = New System.Drawing.Point(8, 52)
        Me.cboPrint.Name = "cboPrint"
        Me.cboPrint.Size = New System.Drawing.Size(170, 26)
        Me.cboPrint.TabIndex = 6
        Me.cboPrint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrint.Items.AddRange(New Object() {"Ordem de Serviço", "Etiquetas", "Comprovante de Entrega", "Certificado de Garantia", "Laudo Técnico", "Recibo de Pagamento", "Recibo de Pagamento OS", "Orçamento de Serviços"})
        Me.btnImprimir.Location = New System.Drawing.Point(182, 52)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(70, 26)
        Me.btnImprimir.TabIndex = 7
        Me.btnImprimir.Text = "Imprimir"
        Me.chkCupom.Location = New System.Drawing.Point(256, 52)
        Me.chkCupom.Name = "chkCupom"
        Me.chkCupom.Size = New System.Drawing.Size(60, 26)
        Me.chkCupom.TabIndex = 8
        Me.chkCupom.Text = "Cupom"
        Me.chkDiretoImp.Location = New System.Drawing.Point(320, 52)
        Me.chkDiretoImp.Name = "chkDiretoImp"
        Me.chkDiretoImp.Size = New System.Drawing.Size(158, 26)
        Me.chkDiretoImp.TabIndex = 9
        Me.chkDiretoImp.Text = "Direto na impressora"
        Me.btnSMS.Location = New System.Drawing.Point(482, 52)
        Me.btnSMS.Name = "btnSMS"
        Me.btnSMS.Size = New System.Drawing.Size(50, 26)
        Me.btnSMS.TabIndex = 10
        Me.btnSMS.Text = "SMS"
        Me.btnMail.Location = New System.Drawing.Point(536, 52)
        Me.btnMail.Name = "btnMail"
        Me.btnMail.Size = New System.Drawing.Size(55, 26)
        Me.btnMail.TabIndex = 11
        Me.btnMail.Text = "E-mail"
        Me.btnWhatsapp.Location = New System.Drawing.Point(595, 52)
        Me.btnWhatsapp.Name = "btnWhatsapp"
        Me.btnWhatsapp.Size = New System.Drawing.Size(70, 26)
        Me.btnWhatsapp.TabIndex = 12
        Me.btnWhatsapp.Text = "WhatsApp"
        Me.btnTelegram.Location = New System.Drawing.Point(669, 52)
        Me.btnTelegram.Name = "btnTelegram"
        Me.btnTelegram.Size = New System.Drawing.Size(70, 26)
        Me.btnTelegram.TabIndex = 13
        Me.btnTelegram.Text = "Telegram"
        Me.btnChk.Location = New System.Drawing.Point(743, 52)
        Me.btnChk.Name = "btnChk"
        Me.btnChk.Size = New System.Drawing.Size(70, 26)
        Me.btnChk.TabIndex = 14
        Me.btnChk.Text = "Checklist"
        Me.btnLog.Location = New System.Drawing.Point(817, 52)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(45, 26)
        Me.btnLog.TabIndex = 15
        Me.btnLog.Text = "Log"
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1010, 700)
        Me.Name = "frmOrdemServico"
        Me.Text = "Ordem de Serviço"
    End Sub

End Class
