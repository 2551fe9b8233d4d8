Partial Class frmParametros
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametros))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.mskCPF = New System.Windows.Forms.MaskedTextBox()
        Me.mskcelularempresa = New System.Windows.Forms.MaskedTextBox()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.lblcodmunibge = New System.Windows.Forms.Label()
        Me.txtsenhatwitter = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtusuariotwitter = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtfax = New System.Windows.Forms.MaskedTextBox()
        Me.txttelefone = New System.Windows.Forms.MaskedTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtFoto01 = New System.Windows.Forms.TextBox()
        Me.cmdRemoveFoto01 = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdAdicionaFoto01 = New System.Windows.Forms.Button()
        Me.picFoto01 = New System.Windows.Forms.PictureBox()
        Me.txtcnaeprincipal = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.cboNaturezaJuridica = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.lblEstado = New System.Windows.Forms.Label()
        Me.ImgLstBandeiras = New System.Windows.Forms.ImageList(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboUF = New System.Windows.Forms.ComboBox()
        Me.txtComplemento = New System.Windows.Forms.TextBox()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboCidade = New System.Windows.Forms.ComboBox()
        Me.txtBairro = New System.Windows.Forms.TextBox()
        Me.txtLogradouro = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.mskCEP = New System.Windows.Forms.MaskedTextBox()
        Me.txtinscmunicipal = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtinscestadual = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtNomeFantasia = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.mskCNPJ = New System.Windows.Forms.MaskedTextBox()
        Me.txtsiteweb = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtemailprincipal = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtNomeRazao = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtmsgcumpomfiscal = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtinscmunicipalst = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtversaonfe = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtinfcplpadrao = New System.Windows.Forms.TextBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.mskaliqipi = New System.Windows.Forms.MaskedTextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.mskaliqicms = New System.Windows.Forms.MaskedTextBox()
        Me.chkpreencherhorario = New System.Windows.Forms.CheckBox()
        Me.chkanexarxml = New System.Windows.Forms.CheckBox()
        Me.txtserienfescan = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.txtserienfe = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.cboambientenfe = New System.Windows.Forms.ComboBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.cboenquadestadual = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.mskaliquotaissqnpadrao = New System.Windows.Forms.MaskedTextBox()
        Me.chkreterinsssaida = New System.Windows.Forms.CheckBox()
        Me.chkreterinssentrada = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cboformatributacao = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cboenquadfederal = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.mskaliqcontribsocial = New System.Windows.Forms.MaskedTextBox()
        Me.mskaliqcofins = New System.Windows.Forms.MaskedTextBox()
        Me.mskaliqpis = New System.Windows.Forms.MaskedTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.mskaliqirrf = New System.Windows.Forms.MaskedTextBox()
        Me.chkusalistadeservicos = New System.Windows.Forms.CheckBox()
        Me.chkdms = New System.Windows.Forms.CheckBox()
        Me.chksubstitutotributariomunicipal = New System.Windows.Forms.CheckBox()
        Me.chkprestaservicos = New System.Windows.Forms.CheckBox()
        Me.chkcreditoipi = New System.Windows.Forms.CheckBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.mskprazopromessa = New System.Windows.Forms.MaskedTextBox()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.msklimitecreditocliente = New System.Windows.Forms.MaskedTextBox()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.mskmargemdelucropadrao = New System.Windows.Forms.MaskedTextBox()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.msktaxademarcacaopadrao = New System.Windows.Forms.MaskedTextBox()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.btnAtualizarOrc = New System.Windows.Forms.Button()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.mskUltimoOrc = New System.Windows.Forms.MaskedTextBox()
        Me.btnAtualizarOS = New System.Windows.Forms.Button()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.mskUltimaOS = New System.Windows.Forms.MaskedTextBox()
        Me.lblcodtecnicopadrao = New System.Windows.Forms.Label()
        Me.cbocodtecnicopadrao = New System.Windows.Forms.ComboBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.btnDicacupons = New System.Windows.Forms.Button()
        Me.chkcupomclassicoOs = New System.Windows.Forms.CheckBox()
        Me.Label195 = New System.Windows.Forms.Label()
        Me.mskmargemesquerdacupom = New System.Windows.Forms.MaskedTextBox()
        Me.chkemitirospreenchida = New System.Windows.Forms.CheckBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.rbcupom57mm = New System.Windows.Forms.RadioButton()
        Me.chkmostrarqrcodecupom = New System.Windows.Forms.CheckBox()
        Me.chkmostrarlogocupom = New System.Windows.Forms.CheckBox()
        Me.chkcupomclassico = New System.Windows.Forms.CheckBox()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.cbomostrarcod = New System.Windows.Forms.ComboBox()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.cboImpCupom = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.cborptnfservicos = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.cborptos = New System.Windows.Forms.ComboBox()
        Me.cborptorcservicos = New System.Windows.Forms.ComboBox()
        Me.cborptorcvendas = New System.Windows.Forms.ComboBox()
        Me.cborptcompvendas = New System.Windows.Forms.ComboBox()
        Me.chkgerarimpressaopdf = New System.Windows.Forms.CheckBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.gbAPI_SMS = New System.Windows.Forms.GroupBox()
        Me.btn_help_sms_api = New System.Windows.Forms.Button()
        Me.lblsaldoSMS = New System.Windows.Forms.Label()
        Me.btnSaldoSMS = New System.Windows.Forms.Button()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.Label193 = New System.Windows.Forms.Label()
        Me.txtusuariosms = New System.Windows.Forms.TextBox()
        Me.txtsenhausuariosms = New System.Windows.Forms.TextBox()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.txtchaveapisms = New System.Windows.Forms.TextBox()
        Me.cbometodoenviosms = New System.Windows.Forms.ComboBox()
        Me.gbLocal = New System.Windows.Forms.GroupBox()
        Me.cboportasms = New System.Windows.Forms.ComboBox()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.mskintervalosms = New System.Windows.Forms.MaskedTextBox()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.btn_help_sms = New System.Windows.Forms.Button()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.chkCopiaSMS = New System.Windows.Forms.CheckBox()
        Me.txtnumerosmsc = New System.Windows.Forms.TextBox()
        Me.mskcelularempresasms = New System.Windows.Forms.MaskedTextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.chkenviaremailandamento = New System.Windows.Forms.CheckBox()
        Me.btn_help_email = New System.Windows.Forms.Button()
        Me.chkusassl = New System.Windows.Forms.CheckBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.chkenviarsms = New System.Windows.Forms.CheckBox()
        Me.txtsmtpserver = New System.Windows.Forms.TextBox()
        Me.txtemail = New System.Windows.Forms.TextBox()
        Me.txtusuarioemail = New System.Windows.Forms.TextBox()
        Me.txtsenhaemail = New System.Windows.Forms.TextBox()
        Me.txtPortaSmtp = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.chkconcluirospendentepeca = New System.Windows.Forms.CheckBox()
        Me.Label206 = New System.Windows.Forms.Label()
        Me.chkpermitirinclusaoprodutoorc = New System.Windows.Forms.CheckBox()
        Me.chkpermitirinclusaoprodutoserv = New System.Windows.Forms.CheckBox()
        Me.chkinibirADOrcProdutos = New System.Windows.Forms.CheckBox()
        Me.chkinibirADOrcServicos = New System.Windows.Forms.CheckBox()
        Me.chkpermitiraltcondpgtoos = New System.Windows.Forms.CheckBox()
        Me.chkpermitiraltcondpgtovendas = New System.Windows.Forms.CheckBox()
        Me.chkpermitirvendaaprazoconsumidor = New System.Windows.Forms.CheckBox()
        Me.chkbloqvendaestoquezero = New System.Windows.Forms.CheckBox()
        Me.chkbloqorcamentoestoquezero = New System.Windows.Forms.CheckBox()
        Me.chkNaoMostrarValorProdutos = New System.Windows.Forms.CheckBox()
        Me.chksolicitarsenhavendedor = New System.Windows.Forms.CheckBox()
        Me.chkmostrarhorario = New System.Windows.Forms.CheckBox()
        Me.chkCaixaObrigatorio = New System.Windows.Forms.CheckBox()
        Me.chkfecharvendaaposorcamento = New System.Windows.Forms.CheckBox()
        Me.chkvalidarcpfcnpj = New System.Windows.Forms.CheckBox()
        Me.chkpagamentocomissaomensal = New System.Windows.Forms.CheckBox()
        Me.mskdiaspgtocomissao = New System.Windows.Forms.MaskedTextBox()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.txtlinkconsultaweb = New System.Windows.Forms.TextBox()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.mskidempresaweb = New System.Windows.Forms.MaskedTextBox()
        Me.lblvalidadechave = New System.Windows.Forms.Label()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.chkenviarosw = New System.Windows.Forms.CheckBox()
        Me.btnAtuweb = New System.Windows.Forms.Button()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.lbllogoW = New System.Windows.Forms.Label()
        Me.mskdataadesao = New System.Windows.Forms.MaskedTextBox()
        Me.txtcontatoW = New System.Windows.Forms.TextBox()
        Me.txtchaveacessoW = New System.Windows.Forms.TextBox()
        Me.txtcodigoW = New System.Windows.Forms.TextBox()
        Me.TabPage19 = New System.Windows.Forms.TabPage()
        Me.chkmanterarquivolocal = New System.Windows.Forms.CheckBox()
        Me.btn_help_ftp = New System.Windows.Forms.Button()
        Me.txtpastaarquivosservidor = New System.Windows.Forms.TextBox()
        Me.txtcaminhoraizftp = New System.Windows.Forms.TextBox()
        Me.Label204 = New System.Windows.Forms.Label()
        Me.Label205 = New System.Windows.Forms.Label()
        Me.txtsenhaftp = New System.Windows.Forms.TextBox()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.txtftpserver = New System.Windows.Forms.TextBox()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.txtusuarioftp = New System.Windows.Forms.TextBox()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.chkbackupftp = New System.Windows.Forms.CheckBox()
        Me.lblcodcontabilcompensacaovale = New System.Windows.Forms.Label()
        Me.cbocodcontabilcompensacaovale = New System.Windows.Forms.ComboBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.lblcodcontabilvales = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.cbocodcontabilvales = New System.Windows.Forms.ComboBox()
        Me.cboaberturacaixa = New System.Windows.Forms.ComboBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.lbliddefeito = New System.Windows.Forms.Label()
        Me.cboTipoEquipamento = New System.Windows.Forms.ComboBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.lblCodTipoEquipamento = New System.Windows.Forms.Label()
        Me.cboDefeitoPadrao = New System.Windows.Forms.ComboBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.lblcodcontabilfrete = New System.Windows.Forms.Label()
        Me.cbocodcontabilfretes = New System.Windows.Forms.ComboBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.lblcodcontabilaquisicaoprodutos = New System.Windows.Forms.Label()
        Me.cbocodcontabilaquisicaoprodutos = New System.Windows.Forms.ComboBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.lblcodcontabilprestacaoservicos = New System.Windows.Forms.Label()
        Me.cbocodcontabilprestacaoservicos = New System.Windows.Forms.ComboBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.lblcodcodformapgcheque = New System.Windows.Forms.Label()
        Me.lblcodcodformapgdinheiro = New System.Windows.Forms.Label()
        Me.lblcodclienteconsumidor = New System.Windows.Forms.Label()
        Me.lblcodcontabilvendaavista = New System.Windows.Forms.Label()
        Me.lblcodcondicaopgtoavista = New System.Windows.Forms.Label()
        Me.lblcodcondicaopgpadrao = New System.Windows.Forms.Label()
        Me.lblrptnfservicos = New System.Windows.Forms.Label()
        Me.lblrptcompvendas = New System.Windows.Forms.Label()
        Me.lblrptorcvendas = New System.Windows.Forms.Label()
        Me.lblrptorcservicos = New System.Windows.Forms.Label()
        Me.lblrptos = New System.Windows.Forms.Label()
        Me.txtpathimagens = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.mskgarantiaservicosdias = New System.Windows.Forms.MaskedTextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.cbocodformapgcheque = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.mskmultapadrao = New System.Windows.Forms.MaskedTextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.mskjurospadrao = New System.Windows.Forms.MaskedTextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cbocodformapgdinheiro = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cbocodcontabilcomissaovenda = New System.Windows.Forms.ComboBox()
        Me.cbocodcontabilcomissaoos = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cbocodclienteconsumidor = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cbocodcontabilvendaavista = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cbocodcondicaopgtoavista = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cbocodcondicaopgpadrao = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.mskprazovalidadeorcamento = New System.Windows.Forms.MaskedTextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.mskqtdmaximaparcelas = New System.Windows.Forms.MaskedTextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.mskfatorsegurancaestoque = New System.Windows.Forms.MaskedTextBox()
        Me.lblcodcontabilcomissaoos = New System.Windows.Forms.Label()
        Me.lblcodcontabilcomissaovenda = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.chkusarmsgrodapeosnorat = New System.Windows.Forms.CheckBox()
        Me.txtmsgrptcompentrega = New System.Windows.Forms.TextBox()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.txtmsgcabecalho = New System.Windows.Forms.TextBox()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.txtmsgtermoresp = New System.Windows.Forms.TextBox()
        Me.txtmsgrptcompvendas = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtmsgrptos = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtmsgrptorcservicos = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtmsgrptorcvendas = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.txtEmailAndamento = New System.Windows.Forms.TextBox()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.txtEmailCobranca = New System.Windows.Forms.TextBox()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.txtEmailOrcamento = New System.Windows.Forms.TextBox()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.txtSmsCobranca = New System.Windows.Forms.TextBox()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.txtSmsOrcamento = New System.Windows.Forms.TextBox()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.dgvtbcondicionantes = New System.Windows.Forms.DataGridView()
        Me.idcondicionante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idparametro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nome_razao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblidcondicionante = New System.Windows.Forms.Label()
        Me.btnRemovetbcondicionantes = New System.Windows.Forms.Button()
        Me.btnSavetbcondicionantes = New System.Windows.Forms.Button()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.txtdescricaoCond = New System.Windows.Forms.TextBox()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.txtmsggarantia = New System.Windows.Forms.TextBox()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.btnAddtbcondicionantes = New System.Windows.Forms.Button()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.txtCanalYoutube = New System.Windows.Forms.TextBox()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.txtperfilInstagram = New System.Windows.Forms.TextBox()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.txtperfillinkedin = New System.Windows.Forms.TextBox()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.txtperfilTwitter = New System.Windows.Forms.TextBox()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.txtperfilfacebook = New System.Windows.Forms.TextBox()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.txtmsginfoadicionais = New System.Windows.Forms.TextBox()
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.chkimprimircontrato = New System.Windows.Forms.CheckBox()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.txtContrato = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label197 = New System.Windows.Forms.Label()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.txtrotulo06 = New System.Windows.Forms.TextBox()
        Me.txtrotulo05 = New System.Windows.Forms.TextBox()
        Me.txtrotulo04 = New System.Windows.Forms.TextBox()
        Me.txtrotulo03 = New System.Windows.Forms.TextBox()
        Me.txtrotulo02 = New System.Windows.Forms.TextBox()
        Me.txtrotulo01 = New System.Windows.Forms.TextBox()
        Me.chkanomodelo = New System.Windows.Forms.CheckBox()
        Me.chkmostrarhorimetro = New System.Windows.Forms.CheckBox()
        Me.gbPsw = New System.Windows.Forms.GroupBox()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.labelServidor = New System.Windows.Forms.Label()
        Me.labelSenha = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.lblpsw = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.labelusuario = New System.Windows.Forms.Label()
        Me.labelporta = New System.Windows.Forms.Label()
        Me.chkmostrarplaca = New System.Windows.Forms.CheckBox()
        Me.chkmostraroperadora = New System.Windows.Forms.CheckBox()
        Me.chkmostrarnivelcomb = New System.Windows.Forms.CheckBox()
        Me.chkmostrarhodometro = New System.Windows.Forms.CheckBox()
        Me.chkecf = New System.Windows.Forms.CheckBox()
        Me.chkmostraravarias = New System.Windows.Forms.CheckBox()
        Me.chkmostrarnumero = New System.Windows.Forms.CheckBox()
        Me.chkmostrarimei = New System.Windows.Forms.CheckBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.chkmostrartensao = New System.Windows.Forms.CheckBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.cboservperf = New System.Windows.Forms.ComboBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.cbosysperf = New System.Windows.Forms.ComboBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.txtversaobanco = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtversaosistema = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.lblvalidade = New System.Windows.Forms.Label()
        Me.lblqtdsw = New System.Windows.Forms.Label()
        Me.txtchaveproduto = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.btnShowPsw = New System.Windows.Forms.Button()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.btncorStatus0 = New System.Windows.Forms.Button()
        Me.btncorStatus1 = New System.Windows.Forms.Button()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.btncorStatus2 = New System.Windows.Forms.Button()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.btncorStatus3 = New System.Windows.Forms.Button()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.btncorStatus5 = New System.Windows.Forms.Button()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.btncorStatus4 = New System.Windows.Forms.Button()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rbDireita = New System.Windows.Forms.RadioButton()
        Me.rbEsquerda = New System.Windows.Forms.RadioButton()
        Me.rbTopo = New System.Windows.Forms.RadioButton()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.chkMostrarBarraFerramentas = New System.Windows.Forms.CheckBox()
        Me.chkmostrartextomenuprin = New System.Windows.Forms.CheckBox()
        Me.mskTamMaximoImg = New System.Windows.Forms.MaskedTextBox()
        Me.chkFormFlat = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.btnOkCor = New System.Windows.Forms.Button()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.btnCorFontes = New System.Windows.Forms.Button()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.lblcorfontes = New System.Windows.Forms.Label()
        Me.btnCampoPadrao = New System.Windows.Forms.Button()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.btnCampoAtual = New System.Windows.Forms.Button()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.btnCorPesquisa = New System.Windows.Forms.Button()
        Me.btnCorFundo = New System.Windows.Forms.Button()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.lblcorfundoformularios = New System.Windows.Forms.Label()
        Me.lblcorfundoformulariopesquisa = New System.Windows.Forms.Label()
        Me.lblcordestaquecampo = New System.Windows.Forms.Label()
        Me.lblcorpadraocampo = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.txtFoto7 = New System.Windows.Forms.TextBox()
        Me.txtFoto6 = New System.Windows.Forms.TextBox()
        Me.txtFoto5 = New System.Windows.Forms.TextBox()
        Me.txtFoto4 = New System.Windows.Forms.TextBox()
        Me.txtFoto3 = New System.Windows.Forms.TextBox()
        Me.txtFoto2 = New System.Windows.Forms.TextBox()
        Me.txtFoto1 = New System.Windows.Forms.TextBox()
        Me.cmdRemoveF7 = New System.Windows.Forms.Button()
        Me.cmdAdicionaF7 = New System.Windows.Forms.Button()
        Me.cmdRemoveF6 = New System.Windows.Forms.Button()
        Me.cmdAdicionaF6 = New System.Windows.Forms.Button()
        Me.cmdRemoveF5 = New System.Windows.Forms.Button()
        Me.cmdAdicionaF5 = New System.Windows.Forms.Button()
        Me.cmdRemoveF4 = New System.Windows.Forms.Button()
        Me.cmdAdicionaF4 = New System.Windows.Forms.Button()
        Me.cmdRemoveF3 = New System.Windows.Forms.Button()
        Me.cmdAdicionaF3 = New System.Windows.Forms.Button()
        Me.cmdRemoveF2 = New System.Windows.Forms.Button()
        Me.cmdAdicionaF2 = New System.Windows.Forms.Button()
        Me.picfoto4 = New System.Windows.Forms.PictureBox()
        Me.picfoto7 = New System.Windows.Forms.PictureBox()
        Me.picfoto6 = New System.Windows.Forms.PictureBox()
        Me.picfoto5 = New System.Windows.Forms.PictureBox()
        Me.picfoto3 = New System.Windows.Forms.PictureBox()
        Me.picfoto2 = New System.Windows.Forms.PictureBox()
        Me.cmdRemoveF1 = New System.Windows.Forms.Button()
        Me.cmdAdicionaF1 = New System.Windows.Forms.Button()
        Me.picfoto1 = New System.Windows.Forms.PictureBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtpathrelatorios = New System.Windows.Forms.TextBox()
        Me.sfdRpts = New System.Windows.Forms.SaveFileDialog()
        Me.sfdImagens = New System.Windows.Forms.SaveFileDialog()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button4 = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.picFoto01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.gbAPI_SMS.SuspendLayout()
        Me.gbLocal.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        Me.TabPage19.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage15.SuspendLayout()
        CType(Me.dgvtbcondicionantes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage16.SuspendLayout()
        Me.TabPage18.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.gbPsw.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        CType(Me.picfoto4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picfoto7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picfoto6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picfoto5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picfoto3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picfoto2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picfoto1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Location = New System.Drawing.Point(26, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(838, 487)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(6, 1)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(832, 486)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.mskCPF)
        Me.TabPage1.Controls.Add(Me.mskcelularempresa)
        Me.TabPage1.Controls.Add(Me.Label132)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.Label87)
        Me.TabPage1.Controls.Add(Me.lblcodmunibge)
        Me.TabPage1.Controls.Add(Me.txtsenhatwitter)
        Me.TabPage1.Controls.Add(Me.Label55)
        Me.TabPage1.Controls.Add(Me.txtusuariotwitter)
        Me.TabPage1.Controls.Add(Me.Label56)
        Me.TabPage1.Controls.Add(Me.txtfax)
        Me.TabPage1.Controls.Add(Me.txttelefone)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.txtFoto01)
        Me.TabPage1.Controls.Add(Me.cmdRemoveFoto01)
        Me.TabPage1.Controls.Add(Me.cmdAdicionaFoto01)
        Me.TabPage1.Controls.Add(Me.picFoto01)
        Me.TabPage1.Controls.Add(Me.txtcnaeprincipal)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label68)
        Me.TabPage1.Controls.Add(Me.cboNaturezaJuridica)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label98)
        Me.TabPage1.Controls.Add(Me.lblEstado)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.cboUF)
        Me.TabPage1.Controls.Add(Me.txtComplemento)
        Me.TabPage1.Controls.Add(Me.txtNumero)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.cboCidade)
        Me.TabPage1.Controls.Add(Me.txtBairro)
        Me.TabPage1.Controls.Add(Me.txtLogradouro)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label49)
        Me.TabPage1.Controls.Add(Me.mskCEP)
        Me.TabPage1.Controls.Add(Me.txtinscmunicipal)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtinscestadual)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Controls.Add(Me.txtNomeFantasia)
        Me.TabPage1.Controls.Add(Me.Label46)
        Me.TabPage1.Controls.Add(Me.mskCNPJ)
        Me.TabPage1.Controls.Add(Me.txtsiteweb)
        Me.TabPage1.Controls.Add(Me.Label44)
        Me.TabPage1.Controls.Add(Me.txtemailprincipal)
        Me.TabPage1.Controls.Add(Me.Label43)
        Me.TabPage1.Controls.Add(Me.Label41)
        Me.TabPage1.Controls.Add(Me.Label64)
        Me.TabPage1.Controls.Add(Me.Label66)
        Me.TabPage1.Controls.Add(Me.txtNomeRazao)
        Me.TabPage1.Controls.Add(Me.Label67)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(824, 460)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Dados da Empresa   "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'mskCPF
        '
        Me.mskCPF.Location = New System.Drawing.Point(449, 28)
        Me.mskCPF.Mask = "999,999,999-99"
        Me.mskCPF.Name = "mskCPF"
        Me.mskCPF.Size = New System.Drawing.Size(85, 20)
        Me.mskCPF.TabIndex = 141
        Me.mskCPF.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCPF.Visible = False
        '
        'mskcelularempresa
        '
        Me.mskcelularempresa.Location = New System.Drawing.Point(127, 113)
        Me.mskcelularempresa.Mask = "(99) 00000-0000"
        Me.mskcelularempresa.Name = "mskcelularempresa"
        Me.mskcelularempresa.Size = New System.Drawing.Size(100, 20)
        Me.mskcelularempresa.TabIndex = 140
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(124, 97)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(85, 13)
        Me.Label132.TabIndex = 139
        Me.Label132.Text = "Celular empresa;"
        '
        'TextBox1
        '
        Me.TextBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox1.Location = New System.Drawing.Point(449, 113)
        Me.TextBox1.MaxLength = 14
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(170, 20)
        Me.TextBox1.TabIndex = 138
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(446, 97)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(174, 13)
        Me.Label87.TabIndex = 137
        Me.Label87.Text = "Inscrição Estadual Subs. Tributário:"
        '
        'lblcodmunibge
        '
        Me.lblcodmunibge.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcodmunibge.Location = New System.Drawing.Point(499, 305)
        Me.lblcodmunibge.Name = "lblcodmunibge"
        Me.lblcodmunibge.Size = New System.Drawing.Size(44, 17)
        Me.lblcodmunibge.TabIndex = 136
        '
        'txtsenhatwitter
        '
        Me.txtsenhatwitter.Location = New System.Drawing.Point(251, 194)
        Me.txtsenhatwitter.MaxLength = 40
        Me.txtsenhatwitter.Name = "txtsenhatwitter"
        Me.txtsenhatwitter.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtsenhatwitter.Size = New System.Drawing.Size(293, 20)
        Me.txtsenhatwitter.TabIndex = 26
        Me.txtsenhatwitter.Visible = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(248, 177)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(76, 13)
        Me.Label55.TabIndex = 25
        Me.Label55.Text = "Senha Twitter:"
        Me.Label55.Visible = False
        '
        'txtusuariotwitter
        '
        Me.txtusuariotwitter.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtusuariotwitter.Location = New System.Drawing.Point(10, 193)
        Me.txtusuariotwitter.MaxLength = 50
        Me.txtusuariotwitter.Name = "txtusuariotwitter"
        Me.txtusuariotwitter.Size = New System.Drawing.Size(236, 20)
        Me.txtusuariotwitter.TabIndex = 24
        Me.txtusuariotwitter.Visible = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(10, 177)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(81, 13)
        Me.Label56.TabIndex = 23
        Me.Label56.Text = "Usuário Twitter:"
        Me.Label56.Visible = False
        '
        'txtfax
        '
        Me.txtfax.Location = New System.Drawing.Point(250, 113)
        Me.txtfax.Mask = "(99) 0000-0000"
        Me.txtfax.Name = "txtfax"
        Me.txtfax.Size = New System.Drawing.Size(100, 20)
        Me.txtfax.TabIndex = 16
        '
        'txttelefone
        '
        Me.txttelefone.Location = New System.Drawing.Point(9, 113)
        Me.txttelefone.Mask = "(99) 0000-0000"
        Me.txttelefone.Name = "txttelefone"
        Me.txttelefone.Size = New System.Drawing.Size(100, 20)
        Me.txttelefone.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(552, 136)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 13)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "Logotipo/Logomarca:"
        '
        'txtFoto01
        '
        Me.txtFoto01.Location = New System.Drawing.Point(689, 194)
        Me.txtFoto01.Name = "txtFoto01"
        Me.txtFoto01.Size = New System.Drawing.Size(55, 20)
        Me.txtFoto01.TabIndex = 46
        Me.txtFoto01.Visible = False
        '
        'cmdRemoveFoto01
        '
        Me.cmdRemoveFoto01.ImageIndex = 2
        Me.cmdRemoveFoto01.ImageList = Me.ImageList1
        Me.cmdRemoveFoto01.Location = New System.Drawing.Point(750, 353)
        Me.cmdRemoveFoto01.Name = "cmdRemoveFoto01"
        Me.cmdRemoveFoto01.Size = New System.Drawing.Size(22, 20)
        Me.cmdRemoveFoto01.TabIndex = 45
        Me.cmdRemoveFoto01.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdRemoveFoto01, "Remove a imagem atual")
        Me.cmdRemoveFoto01.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "folder-open_32.ico")
        Me.ImageList1.Images.SetKeyName(5, "alerta.ico")
        '
        'cmdAdicionaFoto01
        '
        Me.cmdAdicionaFoto01.ImageIndex = 0
        Me.cmdAdicionaFoto01.ImageList = Me.ImageList1
        Me.cmdAdicionaFoto01.Location = New System.Drawing.Point(555, 351)
        Me.cmdAdicionaFoto01.Name = "cmdAdicionaFoto01"
        Me.cmdAdicionaFoto01.Size = New System.Drawing.Size(22, 20)
        Me.cmdAdicionaFoto01.TabIndex = 44
        Me.cmdAdicionaFoto01.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdAdicionaFoto01, "Altera o Logotipo/Logomarca - Prefira imagens com até 150 x 180 pixels")
        Me.cmdAdicionaFoto01.UseVisualStyleBackColor = True
        '
        'picFoto01
        '
        Me.picFoto01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFoto01.Location = New System.Drawing.Point(550, 153)
        Me.picFoto01.Name = "picFoto01"
        Me.picFoto01.Size = New System.Drawing.Size(222, 192)
        Me.picFoto01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFoto01.TabIndex = 135
        Me.picFoto01.TabStop = False
        '
        'txtcnaeprincipal
        '
        Me.txtcnaeprincipal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtcnaeprincipal.Location = New System.Drawing.Point(355, 113)
        Me.txtcnaeprincipal.MaxLength = 7
        Me.txtcnaeprincipal.Name = "txtcnaeprincipal"
        Me.txtcnaeprincipal.Size = New System.Drawing.Size(79, 20)
        Me.txtcnaeprincipal.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(352, 98)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "CNAE Principal:"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(567, 8)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(94, 13)
        Me.Label68.TabIndex = 5
        Me.Label68.Text = "Natureza Jurídica:"
        '
        'cboNaturezaJuridica
        '
        Me.cboNaturezaJuridica.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNaturezaJuridica.FormattingEnabled = True
        Me.cboNaturezaJuridica.Items.AddRange(New Object() {"1 – Pessoa Jurídica", "2 – Pessoa Física"})
        Me.cboNaturezaJuridica.Location = New System.Drawing.Point(570, 28)
        Me.cboNaturezaJuridica.Name = "cboNaturezaJuridica"
        Me.cboNaturezaJuridica.Size = New System.Drawing.Size(204, 21)
        Me.cboNaturezaJuridica.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 219)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Endereço:"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(314, 309)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(43, 13)
        Me.Label98.TabIndex = 41
        Me.Label98.Text = "Cidade:"
        '
        'lblEstado
        '
        Me.lblEstado.BackColor = System.Drawing.Color.Transparent
        Me.lblEstado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstado.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblEstado.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblEstado.ImageKey = "(none)"
        Me.lblEstado.ImageList = Me.ImgLstBandeiras
        Me.lblEstado.Location = New System.Drawing.Point(85, 328)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(226, 20)
        Me.lblEstado.TabIndex = 40
        Me.lblEstado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImgLstBandeiras
        '
        Me.ImgLstBandeiras.ImageStream = CType(resources.GetObject("ImgLstBandeiras.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLstBandeiras.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgLstBandeiras.Images.SetKeyName(0, "acre.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(1, "alagoas.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(2, "amapa.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(3, "amazonas.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(4, "bahia.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(5, "ceara.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(6, "goias.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(7, "maranhao.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(8, "mato_grosso.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(9, "mato_grosso_do_sul.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(10, "minas_gerais.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(11, "para.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(12, "paraiba.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(13, "parana.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(14, "pernambuco.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(15, "piaui.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(16, "rio_de_janeiro.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(17, "rio_grande_do_norte.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(18, "rio_grande_do_sul.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(19, "rondonia.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(20, "roraima.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(21, "santa_catarina.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(22, "sao_paulo.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(23, "tocantins.gif")
        Me.ImgLstBandeiras.Images.SetKeyName(24, "tondonia.gif")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 312)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "UF"
        '
        'cboUF
        '
        Me.cboUF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUF.FormattingEnabled = True
        Me.cboUF.Location = New System.Drawing.Point(10, 327)
        Me.cboUF.MaxLength = 2
        Me.cboUF.Name = "cboUF"
        Me.cboUF.Size = New System.Drawing.Size(66, 21)
        Me.cboUF.Sorted = True
        Me.cboUF.TabIndex = 39
        '
        'txtComplemento
        '
        Me.txtComplemento.Location = New System.Drawing.Point(85, 287)
        Me.txtComplemento.MaxLength = 40
        Me.txtComplemento.Name = "txtComplemento"
        Me.txtComplemento.Size = New System.Drawing.Size(226, 20)
        Me.txtComplemento.TabIndex = 37
        '
        'txtNumero
        '
        Me.txtNumero.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNumero.Location = New System.Drawing.Point(10, 287)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(66, 20)
        Me.txtNumero.TabIndex = 35
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(82, 272)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(154, 13)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Complemento (Apto, sala, etc.):"
        '
        'cboCidade
        '
        Me.cboCidade.FormattingEnabled = True
        Me.cboCidade.Location = New System.Drawing.Point(317, 326)
        Me.cboCidade.Name = "cboCidade"
        Me.cboCidade.Size = New System.Drawing.Size(227, 21)
        Me.cboCidade.Sorted = True
        Me.cboCidade.TabIndex = 42
        Me.ToolTip1.SetToolTip(Me.cboCidade, "Informe a cidade. Caso não esteja na lista, apague todo conteúdo do endereço e in" &
        "forme o CEP para busca on-line")
        '
        'txtBairro
        '
        Me.txtBairro.Location = New System.Drawing.Point(317, 250)
        Me.txtBairro.MaxLength = 50
        Me.txtBairro.Name = "txtBairro"
        Me.txtBairro.Size = New System.Drawing.Size(227, 20)
        Me.txtBairro.TabIndex = 33
        '
        'txtLogradouro
        '
        Me.txtLogradouro.Location = New System.Drawing.Point(85, 250)
        Me.txtLogradouro.MaxLength = 60
        Me.txtLogradouro.Name = "txtLogradouro"
        Me.txtLogradouro.Size = New System.Drawing.Size(226, 20)
        Me.txtLogradouro.TabIndex = 31
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 272)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 13)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Nº:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(82, 235)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "Logradouro:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(314, 235)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Bairro:"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(10, 235)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(28, 13)
        Me.Label49.TabIndex = 28
        Me.Label49.Text = "CEP"
        '
        'mskCEP
        '
        Me.mskCEP.Location = New System.Drawing.Point(10, 250)
        Me.mskCEP.Mask = "99,999-999"
        Me.mskCEP.Name = "mskCEP"
        Me.mskCEP.Size = New System.Drawing.Size(68, 20)
        Me.mskCEP.TabIndex = 29
        Me.mskCEP.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txtinscmunicipal
        '
        Me.txtinscmunicipal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtinscmunicipal.Location = New System.Drawing.Point(625, 70)
        Me.txtinscmunicipal.MaxLength = 15
        Me.txtinscmunicipal.Name = "txtinscmunicipal"
        Me.txtinscmunicipal.Size = New System.Drawing.Size(149, 20)
        Me.txtinscmunicipal.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(623, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Inscrição Municipal:"
        '
        'txtinscestadual
        '
        Me.txtinscestadual.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtinscestadual.Location = New System.Drawing.Point(449, 70)
        Me.txtinscestadual.MaxLength = 14
        Me.txtinscestadual.Name = "txtinscestadual"
        Me.txtinscestadual.Size = New System.Drawing.Size(170, 20)
        Me.txtinscestadual.TabIndex = 10
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(446, 54)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(97, 13)
        Me.Label47.TabIndex = 9
        Me.Label47.Text = "Inscrição Estadual:"
        '
        'txtNomeFantasia
        '
        Me.txtNomeFantasia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomeFantasia.Location = New System.Drawing.Point(10, 70)
        Me.txtNomeFantasia.MaxLength = 60
        Me.txtNomeFantasia.Name = "txtNomeFantasia"
        Me.txtNomeFantasia.Size = New System.Drawing.Size(433, 20)
        Me.txtNomeFantasia.TabIndex = 8
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(10, 51)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(93, 13)
        Me.Label46.TabIndex = 7
        Me.Label46.Text = "Nome de fantasia:"
        '
        'mskCNPJ
        '
        Me.mskCNPJ.Location = New System.Drawing.Point(449, 28)
        Me.mskCNPJ.Mask = "99,999,999/9999-99"
        Me.mskCNPJ.Name = "mskCNPJ"
        Me.mskCNPJ.Size = New System.Drawing.Size(115, 20)
        Me.mskCNPJ.TabIndex = 4
        Me.mskCNPJ.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txtsiteweb
        '
        Me.txtsiteweb.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtsiteweb.Location = New System.Drawing.Point(251, 153)
        Me.txtsiteweb.MaxLength = 40
        Me.txtsiteweb.Name = "txtsiteweb"
        Me.txtsiteweb.Size = New System.Drawing.Size(293, 20)
        Me.txtsiteweb.TabIndex = 22
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(248, 136)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(28, 13)
        Me.Label44.TabIndex = 21
        Me.Label44.Text = "Site:"
        '
        'txtemailprincipal
        '
        Me.txtemailprincipal.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtemailprincipal.Location = New System.Drawing.Point(10, 152)
        Me.txtemailprincipal.MaxLength = 80
        Me.txtemailprincipal.Name = "txtemailprincipal"
        Me.txtemailprincipal.Size = New System.Drawing.Size(236, 20)
        Me.txtemailprincipal.TabIndex = 20
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(10, 136)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(38, 13)
        Me.Label43.TabIndex = 19
        Me.Label43.Text = "E-mail:"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(247, 97)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(27, 13)
        Me.Label41.TabIndex = 15
        Me.Label41.Text = "Fax:"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(6, 97)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(71, 13)
        Me.Label64.TabIndex = 13
        Me.Label64.Text = "Telefone fixo:"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(446, 9)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(37, 13)
        Me.Label66.TabIndex = 3
        Me.Label66.Text = "CNPJ:"
        '
        'txtNomeRazao
        '
        Me.txtNomeRazao.Location = New System.Drawing.Point(10, 28)
        Me.txtNomeRazao.MaxLength = 80
        Me.txtNomeRazao.Name = "txtNomeRazao"
        Me.txtNomeRazao.Size = New System.Drawing.Size(433, 20)
        Me.txtNomeRazao.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtNomeRazao, "Para editar a razão social, utilize a opção de informação de chave na aba ""Dados " &
        "do Produto""")
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(10, 9)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(104, 13)
        Me.Label67.TabIndex = 1
        Me.Label67.Text = "Nome/Razão social:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtmsgcumpomfiscal)
        Me.TabPage2.Controls.Add(Me.Label69)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.txtinscmunicipalst)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.txtversaonfe)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.txtinfcplpadrao)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
