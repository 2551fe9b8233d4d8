Partial Class FrmClientes
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImgLstBandeiras = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtCodCliente = New System.Windows.Forms.TextBox()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.btnPesquisaPessoa = New System.Windows.Forms.Button()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.cboNaturezaJuridica = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.cboCodRamoAtuacao = New System.Windows.Forms.ComboBox()
        Me.lblCodRamoAtuacao = New System.Windows.Forms.Label()
        Me.btnLog = New System.Windows.Forms.Button()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtNomeRazao = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.mskCPF = New System.Windows.Forms.MaskedTextBox()
        Me.mskCNPJ = New System.Windows.Forms.MaskedTextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.cboSexo = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtNomeFantasia = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtInscricaoEstadual = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtInscricaoMunicipal = New System.Windows.Forms.TextBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.mskdatanascimento = New System.Windows.Forms.MaskedTextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.mskdiamesnascimento = New System.Windows.Forms.MaskedTextBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.msktelefonefixo = New System.Windows.Forms.MaskedTextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.mskcelular1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtTelefoneFax = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtEmailGeral = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtEnderecoWeb = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.txtnomepai = New System.Windows.Forms.TextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.txtnomemae = New System.Windows.Forms.TextBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.txtchaveacessoos = New System.Windows.Forms.TextBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.mskCEPC = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtBairroC = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtLogradouroC = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNumeroC = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtComplementoC = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboUFC = New System.Windows.Forms.ComboBox()
        Me.lblEstadoC = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.cboCidadeC = New System.Windows.Forms.ComboBox()
        Me.lblcodibge = New System.Windows.Forms.Label()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.mskCEPF = New System.Windows.Forms.MaskedTextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtBairroF = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtLogradouroF = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtNumeroF = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtComplementoF = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.cboUfF = New System.Windows.Forms.ComboBox()
        Me.lblEstadoF = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.cboCidadeF = New System.Windows.Forms.ComboBox()
        Me.btnClonar1 = New System.Windows.Forms.Button()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.mskCepE = New System.Windows.Forms.MaskedTextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtBairroE = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtLogradouroE = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtNumeroE = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtComplementoE = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.cboUfE = New System.Windows.Forms.ComboBox()
        Me.lblEstadoE = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.cboCidadeE = New System.Windows.Forms.ComboBox()
        Me.btnClonar2 = New System.Windows.Forms.Button()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.mskDataAtuCadastral = New System.Windows.Forms.MaskedTextBox()
        Me.btnHoje = New System.Windows.Forms.Button()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.lbldatainclusao = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lblNomeCliente = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.mskLimiteCredito = New System.Windows.Forms.MaskedTextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.mskLimiteCreditoUsado = New System.Windows.Forms.MaskedTextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.mskDataAnaliseCr = New System.Windows.Forms.MaskedTextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.UsernameTextBox = New System.Windows.Forms.TextBox()
        Me.txtCodUsuarioAnaliseCr = New System.Windows.Forms.TextBox()
        Me.lblNomeUsuario = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.cboCodcondicoespgto = New System.Windows.Forms.ComboBox()
        Me.lblCodcondicoespgto = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.cboidtipodocumento = New System.Windows.Forms.ComboBox()
        Me.lblidtipodocumento = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.msksuframa = New System.Windows.Forms.MaskedTextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.cboCodTransportadoraPref = New System.Windows.Forms.ComboBox()
        Me.lblCodTransportadoraPref = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.cbotipoatendimento = New System.Windows.Forms.ComboBox()
        Me.chkutilizachamados = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.cboTipoReferencia = New System.Windows.Forms.ComboBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.txtNomeReferencia = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.cboTipoReferenciaDada = New System.Windows.Forms.ComboBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.mskDataContato = New System.Windows.Forms.MaskedTextBox()
        Me.lblCodClienteReferencia = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.txtNomeContato = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.txtDepartamento = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtCargo = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtTelefone = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.mskValor = New System.Windows.Forms.MaskedTextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.mskDataAdmissao = New System.Windows.Forms.MaskedTextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.dgvReferencias = New System.Windows.Forms.DataGridView()
        Me.CodClienteReferencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NomeReferencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoReferencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NomeContato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Departamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Telefone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cargo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Email = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoReferenciaDada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataContato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataAdmissao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.lblNomeCliente2 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.txtNomeContatoTbCont = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.TxtDepartamentoTbCont = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtApelido = New System.Windows.Forms.TextBox()
        Me.lblCodClienteContato = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.txtCargoTbCont = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.mskTelefoneTbCont = New System.Windows.Forms.MaskedTextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.txtEmailTbCont = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.chkEmail_andamento = New System.Windows.Forms.CheckBox()
        Me.chkEmail_orcamento = New System.Windows.Forms.CheckBox()
        Me.chkEmail_cobranca = New System.Windows.Forms.CheckBox()
        Me.chksms_andamento = New System.Windows.Forms.CheckBox()
        Me.chkSms_orcamento = New System.Windows.Forms.CheckBox()
        Me.chkSms_cobranca = New System.Windows.Forms.CheckBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.dgvContatos = New System.Windows.Forms.DataGridView()
        Me.CodClienteContato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NomeContatoCont = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DepartamentoCont = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TelefoneCont = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CargoCont = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EmailCont = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Apelido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.mskDataBloqueio = New System.Windows.Forms.MaskedTextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.txtMotivoBloqueio = New System.Windows.Forms.TextBox()
        Me.chkenviartwitter = New System.Windows.Forms.CheckBox()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.lblNomeCliente3 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Dgv1 = New System.Windows.Forms.DataGridView()
        Me.dgvC = New System.Windows.Forms.DataGridView()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.lblNomeCliente4 = New System.Windows.Forms.Label()
        Me.dgv1H = New System.Windows.Forms.DataGridView()
        Me.vencimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numerodoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipodoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.datadoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.parcela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.historico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codcontabil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.referencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.multa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.juros = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.desconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.atualizacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valorpago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.datapgamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.imagem = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.dgvMsg = New System.Windows.Forms.DataGridView()
        Me.tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.horario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descoutraacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.local = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.lblNomeCliente5 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.mskdatainicial = New System.Windows.Forms.MaskedTextBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.mskdatafinal = New System.Windows.Forms.MaskedTextBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.dgv1C = New System.Windows.Forms.DataGridView()
        Me.dataorcamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idorcamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codproduto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qtd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numserie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numlacre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idorcamento2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vencimento2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.datapagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboUF = New System.Windows.Forms.ComboBox()
        Me.LblUF = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.MaskedTextBox2 = New System.Windows.Forms.MaskedTextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.MaskedTextBox3 = New System.Windows.Forms.MaskedTextBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.MaskedTextBox4 = New System.Windows.Forms.MaskedTextBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.MaskedTextBox5 = New System.Windows.Forms.MaskedTextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdIncluir = New System.Windows.Forms.Button()
        Me.cmdAlterar = New System.Windows.Forms.Button()
        Me.cmdExcluir = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdPesquisar = New System.Windows.Forms.Button()
        Me.cmdImprimir = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.GroupBox1.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 2)
        Me.GroupBox1.Size = New System.Drawing.Size(758, 488)
        Me.GroupBox1.Name = "GroupBox1"
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.TabControl1.Controls.Add(Me.TabPage14)
        Me.TabControl1.Controls.Add(Me.TabPage15)
        Me.TabControl1.Controls.Add(Me.TabPage16)
        Me.TabControl1.Location = New System.Drawing.Point(4, 10)
        Me.TabControl1.Size = New System.Drawing.Size(750, 474)
        Me.TabControl1.Name = "TabControl1"
        Me.TabPage1.Controls.Add(Me.Label69)
        Me.TabPage1.Controls.Add(Me.txtCodCliente)
        Me.TabPage1.Controls.Add(Me.cmdAdd)
        Me.TabPage1.Controls.Add(Me.btnPesquisaPessoa)
        Me.TabPage1.Controls.Add(Me.Label68)
        Me.TabPage1.Controls.Add(Me.cboNaturezaJuridica)
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.cboCodRamoAtuacao)
        Me.TabPage1.Controls.Add(Me.lblCodRamoAtuacao)
        Me.TabPage1.Controls.Add(Me.btnLog)
        Me.TabPage1.Controls.Add(Me.Label67)
        Me.TabPage1.Controls.Add(Me.txtNomeRazao)
        Me.TabPage1.Controls.Add(Me.Label66)
        Me.TabPage1.Controls.Add(Me.mskCPF)
        Me.TabPage1.Controls.Add(Me.mskCNPJ)
        Me.TabPage1.Controls.Add(Me.Label48)
        Me.TabPage1.Controls.Add(Me.cboSexo)
        Me.TabPage1.Controls.Add(Me.Label46)
        Me.TabPage1.Controls.Add(Me.txtNomeFantasia)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Controls.Add(Me.txtInscricaoEstadual)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtInscricaoMunicipal)
        Me.TabPage1.Controls.Add(Me.Label106)
        Me.TabPage1.Controls.Add(Me.mskdatanascimento)
        Me.TabPage1.Controls.Add(Me.Label102)
        Me.TabPage1.Controls.Add(Me.mskdiamesnascimento)
        Me.TabPage1.Controls.Add(Me.Button8)
        Me.TabPage1.Controls.Add(Me.Label64)
        Me.TabPage1.Controls.Add(Me.msktelefonefixo)
        Me.TabPage1.Controls.Add(Me.Label42)
        Me.TabPage1.Controls.Add(Me.mskcelular1)
        Me.TabPage1.Controls.Add(Me.Label41)
        Me.TabPage1.Controls.Add(Me.txtTelefoneFax)
        Me.TabPage1.Controls.Add(Me.Label43)
        Me.TabPage1.Controls.Add(Me.txtEmailGeral)
        Me.TabPage1.Controls.Add(Me.Label44)
        Me.TabPage1.Controls.Add(Me.txtEnderecoWeb)
        Me.TabPage1.Controls.Add(Me.Label105)
        Me.TabPage1.Controls.Add(Me.txtnomepai)
        Me.TabPage1.Controls.Add(Me.Label104)
        Me.TabPage1.Controls.Add(Me.txtnomemae)
        Me.TabPage1.Controls.Add(Me.Label103)
        Me.TabPage1.Controls.Add(Me.txtchaveacessoos)
        Me.TabPage1.Controls.Add(Me.TabControl2)
        Me.TabPage1.Controls.Add(Me.Label97)
        Me.TabPage1.Controls.Add(Me.mskDataAtuCadastral)
        Me.TabPage1.Controls.Add(Me.btnHoje)
        Me.TabPage1.Controls.Add(Me.Label50)
        Me.TabPage1.Controls.Add(Me.txtObservacao)
        Me.TabPage1.Controls.Add(Me.Label108)
        Me.TabPage1.Controls.Add(Me.lbldatainclusao)
        Me.TabPage1.Text = "Dados gerais"
        Me.TabPage1.Name = "TabPage1"
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(6, 8)
        Me.Label69.Text = "Cód. Cliente:"
        Me.Label69.Name = "Label69"
        Me.txtCodCliente.Location = New System.Drawing.Point(6, 24)
        Me.txtCodCliente.Size = New System.Drawing.Size(67, 20)
        Me.txtCodCliente.Name = "txtCodCliente"
        Me.cmdAdd.Location = New System.Drawing.Point(76, 24)
        Me.cmdAdd.Size = New System.Drawing.Size(22, 20)
        Me.cmdAdd.Text = "+"
        Me.cmdAdd.Name = "cmdAdd"
        Me.btnPesquisaPessoa.Location = New System.Drawing.Point(100, 23)
        Me.btnPesquisaPessoa.Size = New System.Drawing.Size(25, 22)
        Me.btnPesquisaPessoa.Text = "..."
        Me.btnPesquisaPessoa.Name = "btnPesquisaPessoa"
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(130, 8)
        Me.Label68.Text = "Natureza Jurídica:"
        Me.Label68.Name = "Label68"
        Me.cboNaturezaJuridica.Location = New System.Drawing.Point(130, 24)
        Me.cboNaturezaJuridica.Size = New System.Drawing.Size(174, 21)
        Me.cboNaturezaJuridica.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNaturezaJuridica.Items.AddRange(New Object() {"1 – Pessoa Jurídica", "2 – Pessoa Física"})
        Me.cboNaturezaJuridica.Name = "cboNaturezaJuridica"
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(310, 8)
        Me.Label45.Text = "Ramo de atuação:"
        Me.Label45.Name = "Label45"
        Me.cboCodRamoAtuacao.Location = New System.Drawing.Point(310, 24)
        Me.cboCodRamoAtuacao.Size = New System.Drawing.Size(340, 21)
        Me.cboCodRamoAtuacao.Name = "cboCodRamoAtuacao"
        Me.lblCodRamoAtuacao.Location = New System.Drawing.Point(654, 24)
        Me.lblCodRamoAtuacao.Size = New System.Drawing.Size(42, 20)
        Me.lblCodRamoAtuacao.Name = "lblCodRamoAtuacao"
        Me.btnLog.Location = New System.Drawing.Point(705, 23)
        Me.btnLog.Size = New System.Drawing.Size(30, 22)
        Me.btnLog.Text = "Log"
        Me.btnLog.Name = "btnLog"
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(6, 50)
        Me.Label67.Text = "Nome/Razão Social:"
        Me.Label67.Name = "Label67"
        Me.txtNomeRazao.Location = New System.Drawing.Point(6, 66)
        Me.txtNomeRazao.Size = New System.Drawing.Size(440, 20)
        Me.txtNomeRazao.Name = "txtNomeRazao"
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(452, 50)
        Me.Label66.Text = "CPF/CNPJ:"
        Me.Label66.Name = "Label66"
        Me.mskCPF.Location = New System.Drawing.Point(452, 66)
        Me.mskCPF.Size = New System.Drawing.Size(100, 20)
        Me.mskCPF.Mask = "999,999,999-99"
        Me.mskCPF.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCPF.Name = "mskCPF"
        Me.mskCNPJ.Location = New System.Drawing.Point(452, 66)
        Me.mskCNPJ.Size = New System.Drawing.Size(120, 20)
        Me.mskCNPJ.Mask = "99,999,999/9999-99"
        Me.mskCNPJ.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCNPJ.Name = "mskCNPJ"
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(580, 50)
        Me.Label48.Text = "Sexo:"
        Me.Label48.Name = "Label48"
        Me.cboSexo.Location = New System.Drawing.Point(580, 66)
        Me.cboSexo.Size = New System.Drawing.Size(155, 21)
        Me.cboSexo.Items.AddRange(New Object() {"M – Masculino", "F – Feminino", "N – Não informado"})
        Me.cboSexo.Name = "cboSexo"
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(6, 92)
        Me.Label46.Text = "Nome de fantasia:"
        Me.Label46.Name = "Label46"
        Me.txtNomeFantasia.Location = New System.Drawing.Point(6, 108)
        Me.txtNomeFantasia.Size = New System.Drawing.Size(300, 20)
        Me.txtNomeFantasia.Name = "txtNomeFantasia"
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(312, 92)
        Me.Label47.Text = "RG/Inscrição Estadual:"
        Me.Label47.Name = "Label47"
        Me.txtInscricaoEstadual.Location = New System.Drawing.Point(312, 108)
        Me.txtInscricaoEstadual.Size = New System.Drawing.Size(140, 20)
        Me.txtInscricaoEstadual.Name = "txtInscricaoEstadual"
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(458, 92)
        Me.Label1.Text = "Inscrição Municipal:"
        Me.Label1.Name = "Label1"
        Me.txtInscricaoMunicipal.Location = New System.Drawing.Point(458, 108)
        Me.txtInscricaoMunicipal.Size = New System.Drawing.Size(130, 20)
        Me.txtInscricaoMunicipal.Name = "txtInscricaoMunicipal"
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(594, 92)
        Me.Label106.Text = "Nascimento:"
        Me.Label106.Name = "Label106"
        Me.mskdatanascimento.Location = New System.Drawing.Point(594, 108)
        Me.mskdatanascimento.Size = New System.Drawing.Size(75, 20)
        Me.mskdatanascimento.Mask = "00/00/0000"
        Me.mskdatanascimento.Name = "mskdatanascimento"
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(675, 92)
        Me.Label102.Text = "Dia/mês:"
        Me.Label102.Name = "Label102"
        Me.mskdiamesnascimento.Location = New System.Drawing.Point(675, 108)
        Me.mskdiamesnascimento.Size = New System.Drawing.Size(40, 20)
        Me.mskdiamesnascimento.Mask = "00/00"
        Me.mskdiamesnascimento.Name = "mskdiamesnascimento"
        Me.Button8.Location = New System.Drawing.Point(717, 107)
        Me.Button8.Size = New System.Drawing.Size(22, 22)
        Me.Button8.Text = "<"
        Me.Button8.Name = "Button8"
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(6, 134)
        Me.Label64.Text = "Telefone fixo:"
        Me.Label64.Name = "Label64"
        Me.msktelefonefixo.Location = New System.Drawing.Point(6, 150)
        Me.msktelefonefixo.Size = New System.Drawing.Size(100, 20)
        Me.msktelefonefixo.Mask = "(99) 0000-0000"
        Me.msktelefonefixo.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.msktelefonefixo.Name = "msktelefonefixo"
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(112, 134)
        Me.Label42.Text = "Celular:"
        Me.Label42.Name = "Label42"
        Me.mskcelular1.Location = New System.Drawing.Point(112, 150)
        Me.mskcelular1.Size = New System.Drawing.Size(106, 20)
        Me.mskcelular1.Mask = "(99) 00000-0000"
        Me.mskcelular1.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskcelular1.Name = "mskcelular1"
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(224, 134)
        Me.Label41.Text = "Fax:"
        Me.Label41.Name = "Label41"
        Me.txtTelefoneFax.Location = New System.Drawing.Point(224, 150)
        Me.txtTelefoneFax.Size = New System.Drawing.Size(100, 20)
        Me.txtTelefoneFax.Name = "txtTelefoneFax"
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(330, 134)
        Me.Label43.Text = "E-mail:"
        Me.Label43.Name = "Label43"
        Me.txtEmailGeral.Location = New System.Drawing.Point(330, 150)
        Me.txtEmailGeral.Size = New System.Drawing.Size(220, 20)
        Me.txtEmailGeral.Name = "txtEmailGeral"
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(556, 134)
        Me.Label44.Text = "Site:"
        Me.Label44.Name = "Label44"
        Me.txtEnderecoWeb.Location = New System.Drawing.Point(556, 150)
        Me.txtEnderecoWeb.Size = New System.Drawing.Size(180, 20)
        Me.txtEnderecoWeb.Name = "txtEnderecoWeb"
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(6, 176)
        Me.Label105.Text = "Nome do pai:"
        Me.Label105.Name = "Label105"
        Me.txtnomepai.Location = New System.Drawing.Point(6, 192)
        Me.txtnomepai.Size = New System.Drawing.Size(300, 20)
        Me.txtnomepai.Name = "txtnomepai"
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(312, 176)
        Me.Label104.Text = "Nome da mãe:"
        Me.Label104.Name = "Label104"
        Me.txtnomemae.Location = New System.Drawing.Point(312, 192)
        Me.txtnomemae.Size = New System.Drawing.Size(300, 20)
        Me.txtnomemae.Name = "txtnomemae"
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(618, 176)
        Me.Label103.Text = "Chave acesso OS:"
        Me.Label103.Name = "Label103"
        Me.txtchaveacessoos.Location = New System.Drawing.Point(618, 192)
        Me.txtchaveacessoos.Size = New System.Drawing.Size(118, 20)
        Me.txtchaveacessoos.Name = "txtchaveacessoos"
        Me.TabControl2.Controls.Add(Me.TabPage9)
        Me.TabControl2.Controls.Add(Me.TabPage10)
        Me.TabControl2.Controls.Add(Me.TabPage11)
        Me.TabControl2.Location = New System.Drawing.Point(6, 218)
        Me.TabControl2.Size = New System.Drawing.Size(730, 118)
        Me.TabControl2.Name = "TabControl2"
        Me.TabPage9.Controls.Add(Me.Label49)
        Me.TabPage9.Controls.Add(Me.mskCEPC)
        Me.TabPage9.Controls.Add(Me.Label6)
        Me.TabPage9.Controls.Add(Me.txtBairroC)
        Me.TabPage9.Controls.Add(Me.Label5)
        Me.TabPage9.Controls.Add(Me.txtLogradouroC)
        Me.TabPage9.Controls.Add(Me.Label4)
        Me.TabPage9.Controls.Add(Me.txtNumeroC)
        Me.TabPage9.Controls.Add(Me.Label3)
        Me.TabPage9.Controls.Add(Me.txtComplementoC)
        Me.TabPage9.Controls.Add(Me.Label2)
        Me.TabPage9.Controls.Add(Me.cboUFC)
        Me.TabPage9.Controls.Add(Me.lblEstadoC)
        Me.TabPage9.Controls.Add(Me.Label98)
        Me.TabPage9.Controls.Add(Me.cboCidadeC)
        Me.TabPage9.Controls.Add(Me.lblcodibge)
        Me.TabPage9.Text = "Endereço comercial"
        Me.TabPage9.Name = "TabPage9"
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(6, 4)
        Me.Label49.Text = "CEP:"
        Me.Label49.Name = "Label49"
        Me.mskCEPC.Location = New System.Drawing.Point(6, 20)
        Me.mskCEPC.Size = New System.Drawing.Size(70, 20)
        Me.mskCEPC.Mask = "99,999-999"
        Me.mskCEPC.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCEPC.Name = "mskCEPC"
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(82, 4)
        Me.Label6.Text = "Bairro:"
        Me.Label6.Name = "Label6"
        Me.txtBairroC.Location = New System.Drawing.Point(82, 20)
        Me.txtBairroC.Size = New System.Drawing.Size(250, 20)
        Me.txtBairroC.Name = "txtBairroC"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(338, 4)
        Me.Label5.Text = "Logradouro:"
        Me.Label5.Name = "Label5"
        Me.txtLogradouroC.Location = New System.Drawing.Point(338, 20)
        Me.txtLogradouroC.Size = New System.Drawing.Size(378, 20)
        Me.txtLogradouroC.Name = "txtLogradouroC"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 46)
        Me.Label4.Text = "Nº:"
        Me.Label4.Name = "Label4"
        Me.txtNumeroC.Location = New System.Drawing.Point(6, 62)
        Me.txtNumeroC.Size = New System.Drawing.Size(70, 20)
        Me.txtNumeroC.Name = "txtNumeroC"
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(82, 46)
        Me.Label3.Text = "Complemento:"
        Me.Label3.Name = "Label3"
        Me.txtComplementoC.Location = New System.Drawing.Point(82, 62)
        Me.txtComplementoC.Size = New System.Drawing.Size(160, 20)
        Me.txtComplementoC.Name = "txtComplementoC"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(248, 46)
        Me.Label2.Text = "UF:"
        Me.Label2.Name = "Label2"
        Me.cboUFC.Location = New System.Drawing.Point(248, 62)
        Me.cboUFC.Size = New System.Drawing.Size(50, 21)
        Me.cboUFC.Name = "cboUFC"
        Me.lblEstadoC.Location = New System.Drawing.Point(302, 62)
        Me.lblEstadoC.Size = New System.Drawing.Size(140, 20)
        Me.lblEstadoC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEstadoC.ImageList = Me.ImgLstBandeiras
        Me.lblEstadoC.Name = "lblEstadoC"
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(448, 46)
        Me.Label98.Text = "Cidade:"
        Me.Label98.Name = "Label98"
        Me.cboCidadeC.Location = New System.Drawing.Point(448, 62)
        Me.cboCidadeC.Size = New System.Drawing.Size(200, 21)
        Me.cboCidadeC.Name = "cboCidadeC"
        Me.lblcodibge.Location = New System.Drawing.Point(654, 62)
        Me.lblcodibge.Size = New System.Drawing.Size(62, 20)
        Me.lblcodibge.Name = "lblcodibge"
        Me.TabPage10.Controls.Add(Me.Label56)
        Me.TabPage10.Controls.Add(Me.mskCEPF)
        Me.TabPage10.Controls.Add(Me.Label55)
        Me.TabPage10.Controls.Add(Me.txtBairroF)
        Me.TabPage10.Controls.Add(Me.Label54)
        Me.TabPage10.Controls.Add(Me.txtLogradouroF)
        Me.TabPage10.Controls.Add(Me.Label53)
        Me.TabPage10.Controls.Add(Me.txtNumeroF)
        Me.TabPage10.Controls.Add(Me.Label52)
        Me.TabPage10.Controls.Add(Me.txtComplementoF)
        Me.TabPage10.Controls.Add(Me.Label51)
        Me.TabPage10.Controls.Add(Me.cboUfF)
        Me.TabPage10.Controls.Add(Me.lblEstadoF)
        Me.TabPage10.Controls.Add(Me.Label99)
        Me.TabPage10.Controls.Add(Me.cboCidadeF)
        Me.TabPage10.Controls.Add(Me.btnClonar1)
        Me.TabPage10.Text = "Endereço de faturamento"
        Me.TabPage10.Name = "TabPage10"
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(6, 4)
        Me.Label56.Text = "CEP:"
        Me.Label56.Name = "Label56"
        Me.mskCEPF.Location = New System.Drawing.Point(6, 20)
        Me.mskCEPF.Size = New System.Drawing.Size(70, 20)
        Me.mskCEPF.Mask = "99,999-999"
        Me.mskCEPF.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCEPF.Name = "mskCEPF"
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(82, 4)
        Me.Label55.Text = "Bairro:"
        Me.Label55.Name = "Label55"
        Me.txtBairroF.Location = New System.Drawing.Point(82, 20)
        Me.txtBairroF.Size = New System.Drawing.Size(250, 20)
        Me.txtBairroF.Name = "txtBairroF"
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(338, 4)
        Me.Label54.Text = "Logradouro:"
        Me.Label54.Name = "Label54"
        Me.txtLogradouroF.Location = New System.Drawing.Point(338, 20)
        Me.txtLogradouroF.Size = New System.Drawing.Size(378, 20)
        Me.txtLogradouroF.Name = "txtLogradouroF"
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(6, 46)
        Me.Label53.Text = "Nº:"
        Me.Label53.Name = "Label53"
        Me.txtNumeroF.Location = New System.Drawing.Point(6, 62)
        Me.txtNumeroF.Size = New System.Drawing.Size(70, 20)
        Me.txtNumeroF.Name = "txtNumeroF"
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(82, 46)
        Me.Label52.Text = "Complemento:"
        Me.Label52.Name = "Label52"
        Me.txtComplementoF.Location = New System.Drawing.Point(82, 62)
        Me.txtComplementoF.Size = New System.Drawing.Size(160, 20)
        Me.txtComplementoF.Name = "txtComplementoF"
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(248, 46)
        Me.Label51.Text = "UF:"
        Me.Label51.Name = "Label51"
        Me.cboUfF.Location = New System.Drawing.Point(248, 62)
        Me.cboUfF.Size = New System.Drawing.Size(50, 21)
        Me.cboUfF.Name = "cboUfF"
        Me.lblEstadoF.Location = New System.Drawing.Point(302, 62)
        Me.lblEstadoF.Size = New System.Drawing.Size(140, 20)
        Me.lblEstadoF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEstadoF.ImageList = Me.ImgLstBandeiras
        Me.lblEstadoF.Name = "lblEstadoF"
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(448, 46)
        Me.Label99.Text = "Cidade:"
        Me.Label99.Name = "Label99"
        Me.cboCidadeF.Location = New System.Drawing.Point(448, 62)
        Me.cboCidadeF.Size = New System.Drawing.Size(200, 21)
        Me.cboCidadeF.Name = "cboCidadeF"
        Me.btnClonar1.Location = New System.Drawing.Point(654, 60)
        Me.btnClonar1.Size = New System.Drawing.Size(62, 23)
        Me.btnClonar1.Text = "Copiar"
        Me.btnClonar1.Name = "btnClonar1"
        Me.TabPage11.Controls.Add(Me.Label63)
        Me.TabPage11.Controls.Add(Me.mskCepE)
        Me.TabPage11.Controls.Add(Me.Label62)
        Me.TabPage11.Controls.Add(Me.txtBairroE)
        Me.TabPage11.Controls.Add(Me.Label61)
        Me.TabPage11.Controls.Add(Me.txtLogradouroE)
        Me.TabPage11.Controls.Add(Me.Label60)
        Me.TabPage11.Controls.Add(Me.txtNumeroE)
        Me.TabPage11.Controls.Add(Me.Label59)
        Me.TabPage11.Controls.Add(Me.txtComplementoE)
        Me.TabPage11.Controls.Add(Me.Label58)
        Me.TabPage11.Controls.Add(Me.cboUfE)
        Me.TabPage11.Controls.Add(Me.lblEstadoE)
        Me.TabPage11.Controls.Add(Me.Label100)
        Me.TabPage11.Controls.Add(Me.cboCidadeE)
        Me.TabPage11.Controls.Add(Me.btnClonar2)
        Me.TabPage11.Text = "Endereço de entrega"
        Me.TabPage11.Name = "TabPage11"
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(6, 4)
        Me.Label63.Text = "CEP:"
        Me.Label63.Name = "Label63"
        Me.mskCepE.Location = New System.Drawing.Point(6, 20)
        Me.mskCepE.Size = New System.Drawing.Size(70, 20)
        Me.mskCepE.Mask = "99,999-999"
        Me.mskCepE.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCepE.Name = "mskCepE"
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(82, 4)
        Me.Label62.Text = "Bairro:"
        Me.Label62.Name = "Label62"
        Me.txtBairroE.Location = New System.Drawing.Point(82, 20)
        Me.txtBairroE.Size = New System.Drawing.Size(250, 20)
        Me.txtBairroE.Name = "txtBairroE"
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(338, 4)
        Me.Label61.Text = "Logradouro:"
        Me.Label61.Name = "Label61"
        Me.txtLogradouroE.Location = New System.Drawing.Point(338, 20)
        Me.txtLogradouroE.Size = New System.Drawing.Size(378, 20)
        Me.txtLogradouroE.Name = "txtLogradouroE"
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(6, 46)
        Me.Label60.Text = "Nº:"
        Me.Label60.Name = "Label60"
        Me.txtNumeroE.Location = New System.Drawing.Point(6, 62)
        Me.txtNumeroE.Size = New System.Drawing.Size(70, 20)
        Me.txtNumeroE.Name = "txtNumeroE"
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(82, 46)
        Me.Label59.Text = "Complemento:"
        Me.Label59.Name = "Label59"
        Me.txtComplementoE.Location = New System.Drawing.Point(82, 62)
        Me.txtComplementoE.Size = New System.Drawing.Size(160, 20)
        Me.txtComplementoE.Name = "txtComplementoE"
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(248, 46)
        Me.Label58.Text = "UF:"
        Me.Label58.Name = "Label58"
        Me.cboUfE.Location = New System.Drawing.Point(248, 62)
        Me.cboUfE.Size = New System.Drawing.Size(50, 21)
        Me.cboUfE.Name = "cboUfE"
        Me.lblEstadoE.Location = New System.Drawing.Point(302, 62)
        Me.lblEstadoE.Size = New System.Drawing.Size(140, 20)
        Me.lblEstadoE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEstadoE.ImageList = Me.ImgLstBandeiras
        Me.lblEstadoE.Name = "lblEstadoE"
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(448, 46)
        Me.Label100.Text = "Cidade:"
        Me.Label100.Name = "Label100"
        Me.cboCidadeE.Location = New System.Drawing.Point(448, 62)
        Me.cboCidadeE.Size = New System.Drawing.Size(200, 21)
        Me.cboCidadeE.Name = "cboCidadeE"
        Me.btnClonar2.Location = New System.Drawing.Point(654, 60)
        Me.btnClonar2.Size = New System.Drawing.Size(62, 23)
        Me.btnClonar2.Text = "Copiar"
        Me.btnClonar2.Name = "btnClonar2"
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(6, 342)
        Me.Label97.Text = "Data atualização:"
        Me.Label97.Name = "Label97"
        Me.mskDataAtuCadastral.Location = New System.Drawing.Point(6, 358)
        Me.mskDataAtuCadastral.Size = New System.Drawing.Size(75, 20)
        Me.mskDataAtuCadastral.Mask = "00/00/0000"
        Me.mskDataAtuCadastral.Name = "mskDataAtuCadastral"
        Me.btnHoje.Location = New System.Drawing.Point(84, 356)
        Me.btnHoje.Size = New System.Drawing.Size(50, 23)
        Me.btnHoje.Text = "Hoje"
        Me.btnHoje.Name = "btnHoje"
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(140, 342)
        Me.Label50.Text = "Observações:"
        Me.Label50.Name = "Label50"
        Me.txtObservacao.Location = New System.Drawing.Point(140, 358)
        Me.txtObservacao.Size = New System.Drawing.Size(596, 60)
        Me.txtObservacao.Multiline = True
        Me.txtObservacao.Name = "txtObservacao"
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(6, 384)
        Me.Label108.Text = "Data inclusão:"
        Me.Label108.Name = "Label108"
        Me.lbldatainclusao.Location = New System.Drawing.Point(6, 400)
        Me.lbldatainclusao.Size = New System.Drawing.Size(110, 20)
        Me.lbldatainclusao.Name = "lbldatainclusao"
        Me.TabPage2.Controls.Add(Me.lblNomeCliente)
        Me.TabPage2.Controls.Add(Me.Label74)
        Me.TabPage2.Controls.Add(Me.mskLimiteCredito)
        Me.TabPage2.Controls.Add(Me.Label75)
        Me.TabPage2.Controls.Add(Me.mskLimiteCreditoUsado)
        Me.TabPage2.Controls.Add(Me.Label70)
        Me.TabPage2.Controls.Add(Me.mskDataAnaliseCr)
        Me.TabPage2.Controls.Add(Me.Button7)
        Me.TabPage2.Controls.Add(Me.Label72)
        Me.TabPage2.Controls.Add(Me.UsernameTextBox)
        Me.TabPage2.Controls.Add(Me.txtCodUsuarioAnaliseCr)
        Me.TabPage2.Controls.Add(Me.lblNomeUsuario)
        Me.TabPage2.Controls.Add(Me.Label96)
        Me.TabPage2.Controls.Add(Me.cboCodcondicoespgto)
        Me.TabPage2.Controls.Add(Me.lblCodcondicoespgto)
        Me.TabPage2.Controls.Add(Me.Label110)
        Me.TabPage2.Controls.Add(Me.cboidtipodocumento)
        Me.TabPage2.Controls.Add(Me.lblidtipodocumento)
        Me.TabPage2.Controls.Add(Me.Label65)
        Me.TabPage2.Controls.Add(Me.msksuframa)
        Me.TabPage2.Controls.Add(Me.Label71)
        Me.TabPage2.Controls.Add(Me.cboCodTransportadoraPref)
        Me.TabPage2.Controls.Add(Me.lblCodTransportadoraPref)
        Me.TabPage2.Controls.Add(Me.Label57)
        Me.TabPage2.Controls.Add(Me.cbotipoatendimento)
        Me.TabPage2.Controls.Add(Me.chkutilizachamados)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Text = "Crédito/Referências"
        Me.TabPage2.Name = "TabPage2"
        Me.lblNomeCliente.Location = New System.Drawing.Point(6, 6)
        Me.lblNomeCliente.Size = New System.Drawing.Size(730, 20)
        Me.lblNomeCliente.Name = "lblNomeCliente"
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(6, 30)
        Me.Label74.Text = "Limite de crédito:"
        Me.Label74.Name = "Label74"
        Me.mskLimiteCredito.Location = New System.Drawing.Point(6, 46)
        Me.mskLimiteCredito.Size = New System.Drawing.Size(90, 20)
        Me.mskLimiteCredito.Name = "mskLimiteCredito"
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(102, 30)
        Me.Label75.Text = "Limite usado:"
        Me.Label75.Name = "Label75"
        Me.mskLimiteCreditoUsado.Location = New System.Drawing.Point(102, 46)
        Me.mskLimiteCreditoUsado.Size = New System.Drawing.Size(90, 20)
        Me.mskLimiteCreditoUsado.Name = "mskLimiteCreditoUsado"
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(198, 30)
        Me.Label70.Text = "Data análise:"
        Me.Label70.Name = "Label70"
        Me.mskDataAnaliseCr.Location = New System.Drawing.Point(198, 46)
        Me.mskDataAnaliseCr.Size = New System.Drawing.Size(75, 20)
        Me.mskDataAnaliseCr.Mask = "00/00/0000"
        Me.mskDataAnaliseCr.Name = "mskDataAnaliseCr"
        Me.Button7.Location = New System.Drawing.Point(276, 45)
        Me.Button7.Size = New System.Drawing.Size(45, 22)
        Me.Button7.Text = "Hoje"
        Me.Button7.Name = "Button7"
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(328, 30)
        Me.Label72.Text = "Analisado por:"
        Me.Label72.Name = "Label72"
        Me.UsernameTextBox.Location = New System.Drawing.Point(328, 46)
        Me.UsernameTextBox.Size = New System.Drawing.Size(110, 20)
        Me.UsernameTextBox.Name = "UsernameTextBox"
        Me.txtCodUsuarioAnaliseCr.Location = New System.Drawing.Point(442, 46)
        Me.txtCodUsuarioAnaliseCr.Size = New System.Drawing.Size(45, 20)
        Me.txtCodUsuarioAnaliseCr.Name = "txtCodUsuarioAnaliseCr"
        Me.lblNomeUsuario.Location = New System.Drawing.Point(492, 46)
        Me.lblNomeUsuario.Size = New System.Drawing.Size(244, 20)
        Me.lblNomeUsuario.Name = "lblNomeUsuario"
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(6, 72)
        Me.Label96.Text = "Condição de pagamento preferencial:"
        Me.Label96.Name = "Label96"
        Me.cboCodcondicoespgto.Location = New System.Drawing.Point(6, 88)
        Me.cboCodcondicoespgto.Size = New System.Drawing.Size(250, 21)
        Me.cboCodcondicoespgto.Name = "cboCodcondicoespgto"
        Me.lblCodcondicoespgto.Location = New System.Drawing.Point(260, 88)
        Me.lblCodcondicoespgto.Size = New System.Drawing.Size(35, 20)
        Me.lblCodcondicoespgto.Name = "lblCodcondicoespgto"
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(302, 72)
        Me.Label110.Text = "Tipo de documento:"
        Me.Label110.Name = "Label110"
        Me.cboidtipodocumento.Location = New System.Drawing.Point(302, 88)
        Me.cboidtipodocumento.Size = New System.Drawing.Size(200, 21)
        Me.cboidtipodocumento.Name = "cboidtipodocumento"
        Me.lblidtipodocumento.Location = New System.Drawing.Point(506, 88)
        Me.lblidtipodocumento.Size = New System.Drawing.Size(35, 20)
        Me.lblidtipodocumento.Name = "lblidtipodocumento"
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(548, 72)
        Me.Label65.Text = "Inscrição SUFRAMA:"
        Me.Label65.Name = "Label65"
        Me.msksuframa.Location = New System.Drawing.Point(548, 88)
        Me.msksuframa.Size = New System.Drawing.Size(100, 20)
        Me.msksuframa.Mask = "999999999"
        Me.msksuframa.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.msksuframa.Name = "msksuframa"
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(6, 114)
        Me.Label71.Text = "Transportadora preferencial:"
        Me.Label71.Name = "Label71"
        Me.cboCodTransportadoraPref.Location = New System.Drawing.Point(6, 130)
        Me.cboCodTransportadoraPref.Size = New System.Drawing.Size(350, 21)
        Me.cboCodTransportadoraPref.Name = "cboCodTransportadoraPref"
        Me.lblCodTransportadoraPref.Location = New System.Drawing.Point(360, 130)
        Me.lblCodTransportadoraPref.Size = New System.Drawing.Size(35, 20)
        Me.lblCodTransportadoraPref.Name = "lblCodTransportadoraPref"
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(402, 114)
        Me.Label57.Text = "Tipo de atendimento:"
        Me.Label57.Name = "Label57"
        Me.cbotipoatendimento.Location = New System.Drawing.Point(402, 130)
        Me.cbotipoatendimento.Size = New System.Drawing.Size(150, 21)
        Me.cbotipoatendimento.Items.AddRange(New Object() {"N – Normal", "P – Prioritário"})
        Me.cbotipoatendimento.Name = "cbotipoatendimento"
        Me.chkutilizachamados.AutoSize = True
        Me.chkutilizachamados.Location = New System.Drawing.Point(560, 132)
        Me.chkutilizachamados.Text = "Utiliza chamados"
        Me.chkutilizachamados.Name = "chkutilizachamados"
        Me.GroupBox3.Controls.Add(Me.Label76)
        Me.GroupBox3.Controls.Add(Me.cboTipoReferencia)
        Me.GroupBox3.Controls.Add(Me.Label77)
        Me.GroupBox3.Controls.Add(Me.txtNomeReferencia)
        Me.GroupBox3.Controls.Add(Me.Label83)
        Me.GroupBox3.Controls.Add(Me.cboTipoReferenciaDada)
        Me.GroupBox3.Controls.Add(Me.Label84)
        Me.GroupBox3.Controls.Add(Me.mskDataContato)
        Me.GroupBox3.Controls.Add(Me.lblCodClienteReferencia)
        Me.GroupBox3.Controls.Add(Me.Label78)
        Me.GroupBox3.Controls.Add(Me.txtNomeContato)
        Me.GroupBox3.Controls.Add(Me.Label79)
        Me.GroupBox3.Controls.Add(Me.txtDepartamento)
        Me.GroupBox3.Controls.Add(Me.Label80)
        Me.GroupBox3.Controls.Add(Me.txtCargo)
        Me.GroupBox3.Controls.Add(Me.Label81)
        Me.GroupBox3.Controls.Add(Me.txtTelefone)
        Me.GroupBox3.Controls.Add(Me.Label82)
        Me.GroupBox3.Controls.Add(Me.txtEmail)
        Me.GroupBox3.Controls.Add(Me.Label86)
        Me.GroupBox3.Controls.Add(Me.mskValor)
        Me.GroupBox3.Controls.Add(Me.Label85)
        Me.GroupBox3.Controls.Add(Me.mskDataAdmissao)
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.Button5)
        Me.GroupBox3.Controls.Add(Me.dgvReferencias)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 156)
        Me.GroupBox3.Size = New System.Drawing.Size(730, 286)
        Me.GroupBox3.Text = "Referências"
        Me.GroupBox3.Name = "GroupBox3"
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(6, 16)
        Me.Label76.Text = "Tipo:"
        Me.Label76.Name = "Label76"
        Me.cboTipoReferencia.Location = New System.Drawing.Point(6, 32)
        Me.cboTipoReferencia.Size = New System.Drawing.Size(130, 21)
        Me.cboTipoReferencia.Items.AddRange(New Object() {"1 – Comercial", "2 – Bancária", "3 – Pessoal", "4 – Profissional"})
        Me.cboTipoReferencia.Name = "cboTipoReferencia"
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(142, 16)
        Me.Label77.Text = "Nome da referência:"
        Me.Label77.Name = "Label77"
        Me.txtNomeReferencia.Location = New System.Drawing.Point(142, 32)
        Me.txtNomeReferencia.Size = New System.Drawing.Size(280, 20)
        Me.txtNomeReferencia.Name = "txtNomeReferencia"
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(428, 16)
        Me.Label83.Text = "Referência dada:"
        Me.Label83.Name = "Label83"
        Me.cboTipoReferenciaDada.Location = New System.Drawing.Point(428, 32)
        Me.cboTipoReferenciaDada.Size = New System.Drawing.Size(110, 21)
        Me.cboTipoReferenciaDada.Items.AddRange(New Object() {"P – Positiva", "N – Negativa"})
        Me.cboTipoReferenciaDada.Name = "cboTipoReferenciaDada"
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(544, 16)
        Me.Label84.Text = "Data contato:"
        Me.Label84.Name = "Label84"
        Me.mskDataContato.Location = New System.Drawing.Point(544, 32)
        Me.mskDataContato.Size = New System.Drawing.Size(75, 20)
        Me.mskDataContato.Mask = "00/00/0000"
        Me.mskDataContato.Name = "mskDataContato"
        Me.lblCodClienteReferencia.Location = New System.Drawing.Point(625, 32)
        Me.lblCodClienteReferencia.Size = New System.Drawing.Size(40, 20)
        Me.lblCodClienteReferencia.Name = "lblCodClienteReferencia"
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(6, 58)
        Me.Label78.Text = "Contato:"
        Me.Label78.Name = "Label78"
        Me.txtNomeContato.Location = New System.Drawing.Point(6, 74)
        Me.txtNomeContato.Size = New System.Drawing.Size(200, 20)
        Me.txtNomeContato.Name = "txtNomeContato"
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(212, 58)
        Me.Label79.Text = "Departamento:"
        Me.Label79.Name = "Label79"
        Me.txtDepartamento.Location = New System.Drawing.Point(212, 74)
        Me.txtDepartamento.Size = New System.Drawing.Size(150, 20)
        Me.txtDepartamento.Name = "txtDepartamento"
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(368, 58)
        Me.Label80.Text = "Cargo:"
        Me.Label80.Name = "Label80"
        Me.txtCargo.Location = New System.Drawing.Point(368, 74)
        Me.txtCargo.Size = New System.Drawing.Size(130, 20)
        Me.txtCargo.Name = "txtCargo"
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(504, 58)
        Me.Label81.Text = "Telefone:"
        Me.Label81.Name = "Label81"
        Me.txtTelefone.Location = New System.Drawing.Point(504, 74)
        Me.txtTelefone.Size = New System.Drawing.Size(120, 20)
        Me.txtTelefone.Name = "txtTelefone"
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(6, 100)
        Me.Label82.Text = "E-mail:"
        Me.Label82.Name = "Label82"
        Me.txtEmail.Location = New System.Drawing.Point(6, 116)
        Me.txtEmail.Size = New System.Drawing.Size(250, 20)
        Me.txtEmail.Name = "txtEmail"
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(262, 100)
        Me.Label86.Text = "Valor:"
        Me.Label86.Name = "Label86"
        Me.mskValor.Location = New System.Drawing.Point(262, 116)
        Me.mskValor.Size = New System.Drawing.Size(90, 20)
        Me.mskValor.Name = "mskValor"
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(358, 100)
        Me.Label85.Text = "Data admissão:"
        Me.Label85.Name = "Label85"
        Me.mskDataAdmissao.Location = New System.Drawing.Point(358, 116)
        Me.mskDataAdmissao.Size = New System.Drawing.Size(75, 20)
        Me.mskDataAdmissao.Mask = "00/00/0000"
        Me.mskDataAdmissao.Name = "mskDataAdmissao"
        Me.Button1.Location = New System.Drawing.Point(440, 112)
        Me.Button1.Size = New System.Drawing.Size(75, 26)
        Me.Button1.Text = "Gravar"
        Me.Button1.Name = "Button1"
        Me.Button2.Location = New System.Drawing.Point(520, 112)
        Me.Button2.Size = New System.Drawing.Size(75, 26)
        Me.Button2.Text = "Remover"
        Me.Button2.Name = "Button2"
        Me.Button5.Location = New System.Drawing.Point(600, 112)
        Me.Button5.Size = New System.Drawing.Size(75, 26)
        Me.Button5.Text = "Novo"
        Me.Button5.Name = "Button5"
        Me.dgvReferencias.Location = New System.Drawing.Point(6, 144)
        Me.dgvReferencias.Size = New System.Drawing.Size(718, 136)
        Me.dgvReferencias.AllowUserToAddRows = False
        Me.dgvReferencias.ReadOnly = True
        Me.dgvReferencias.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvReferencias.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodClienteReferencia, Me.NomeReferencia, Me.TipoReferencia, Me.NomeContato, Me.Departamento, Me.Telefone, Me.Cargo, Me.Email, Me.TipoReferenciaDada, Me.DataContato, Me.Valor, Me.DataAdmissao})
        Me.dgvReferencias.Name = "dgvReferencias"
        Me.CodClienteReferencia.HeaderText = "Código"
        Me.CodClienteReferencia.Name = "CodClienteReferencia"
        Me.NomeReferencia.HeaderText = "Referência"
        Me.NomeReferencia.Name = "NomeReferencia"
        Me.TipoReferencia.HeaderText = "Tipo"
        Me.TipoReferencia.Name = "TipoReferencia"
        Me.NomeContato.HeaderText = "Contato"
        Me.NomeContato.Name = "NomeContato"
        Me.Departamento.HeaderText = "Departamento"
        Me.Departamento.Name = "Departamento"
        Me.Telefone.HeaderText = "Telefone"
        Me.Telefone.Name = "Telefone"
        Me.Cargo.HeaderText = "Cargo"
        Me.Cargo.Name = "Cargo"
        Me.Email.HeaderText = "E-mail"
        Me.Email.Name = "Email"
        Me.TipoReferenciaDada.HeaderText = "Positiva/Negativa"
        Me.TipoReferenciaDada.Name = "TipoReferenciaDada"
        Me.DataContato.HeaderText = "Data contato"
        Me.DataContato.Name = "DataContato"
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.DataAdmissao.HeaderText = "Data admissão"
        Me.DataAdmissao.Name = "DataAdmissao"
        Me.TabPage12.Controls.Add(Me.lblNomeCliente2)
        Me.TabPage12.Controls.Add(Me.GroupBox4)
        Me.TabPage12.Controls.Add(Me.Label92)
        Me.TabPage12.Controls.Add(Me.cboStatus)
        Me.TabPage12.Controls.Add(Me.Label94)
        Me.TabPage12.Controls.Add(Me.mskDataBloqueio)
        Me.TabPage12.Controls.Add(Me.Label95)
        Me.TabPage12.Controls.Add(Me.txtMotivoBloqueio)
        Me.TabPage12.Controls.Add(Me.chkenviartwitter)
        Me.TabPage12.Text = "Contatos/Situação"
        Me.TabPage12.Name = "TabPage12"
        Me.lblNomeCliente2.Location = New System.Drawing.Point(6, 6)
        Me.lblNomeCliente2.Size = New System.Drawing.Size(730, 20)
        Me.lblNomeCliente2.Name = "lblNomeCliente2"
        Me.GroupBox4.Controls.Add(Me.Label91)
        Me.GroupBox4.Controls.Add(Me.txtNomeContatoTbCont)
        Me.GroupBox4.Controls.Add(Me.Label90)
        Me.GroupBox4.Controls.Add(Me.TxtDepartamentoTbCont)
        Me.GroupBox4.Controls.Add(Me.Label93)
        Me.GroupBox4.Controls.Add(Me.txtApelido)
        Me.GroupBox4.Controls.Add(Me.lblCodClienteContato)
        Me.GroupBox4.Controls.Add(Me.Label89)
        Me.GroupBox4.Controls.Add(Me.txtCargoTbCont)
        Me.GroupBox4.Controls.Add(Me.Label88)
        Me.GroupBox4.Controls.Add(Me.mskTelefoneTbCont)
        Me.GroupBox4.Controls.Add(Me.Label87)
        Me.GroupBox4.Controls.Add(Me.txtEmailTbCont)
        Me.GroupBox4.Controls.Add(Me.Label101)
        Me.GroupBox4.Controls.Add(Me.chkEmail_andamento)
        Me.GroupBox4.Controls.Add(Me.chkEmail_orcamento)
        Me.GroupBox4.Controls.Add(Me.chkEmail_cobranca)
        Me.GroupBox4.Controls.Add(Me.chksms_andamento)
        Me.GroupBox4.Controls.Add(Me.chkSms_orcamento)
        Me.GroupBox4.Controls.Add(Me.chkSms_cobranca)
        Me.GroupBox4.Controls.Add(Me.Button4)
        Me.GroupBox4.Controls.Add(Me.Button3)
        Me.GroupBox4.Controls.Add(Me.Button6)
        Me.GroupBox4.Controls.Add(Me.dgvContatos)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 30)
        Me.GroupBox4.Size = New System.Drawing.Size(730, 300)
        Me.GroupBox4.Text = "Contatos"
        Me.GroupBox4.Name = "GroupBox4"
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(6, 16)
        Me.Label91.Text = "Nome contato:"
        Me.Label91.Name = "Label91"
        Me.txtNomeContatoTbCont.Location = New System.Drawing.Point(6, 32)
        Me.txtNomeContatoTbCont.Size = New System.Drawing.Size(300, 20)
        Me.txtNomeContatoTbCont.Name = "txtNomeContatoTbCont"
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(312, 16)
        Me.Label90.Text = "Departamento:"
        Me.Label90.Name = "Label90"
        Me.TxtDepartamentoTbCont.Location = New System.Drawing.Point(312, 32)
        Me.TxtDepartamentoTbCont.Size = New System.Drawing.Size(200, 20)
        Me.TxtDepartamentoTbCont.Name = "TxtDepartamentoTbCont"
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(518, 16)
        Me.Label93.Text = "Apelido:"
        Me.Label93.Name = "Label93"
        Me.txtApelido.Location = New System.Drawing.Point(518, 32)
        Me.txtApelido.Size = New System.Drawing.Size(160, 20)
        Me.txtApelido.Name = "txtApelido"
        Me.lblCodClienteContato.Location = New System.Drawing.Point(684, 32)
        Me.lblCodClienteContato.Size = New System.Drawing.Size(40, 20)
        Me.lblCodClienteContato.Name = "lblCodClienteContato"
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(6, 58)
        Me.Label89.Text = "Cargo:"
        Me.Label89.Name = "Label89"
        Me.txtCargoTbCont.Location = New System.Drawing.Point(6, 74)
        Me.txtCargoTbCont.Size = New System.Drawing.Size(177, 20)
        Me.txtCargoTbCont.Name = "txtCargoTbCont"
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(189, 58)
        Me.Label88.Text = "Telefone:"
        Me.Label88.Name = "Label88"
        Me.mskTelefoneTbCont.Location = New System.Drawing.Point(189, 74)
        Me.mskTelefoneTbCont.Size = New System.Drawing.Size(106, 20)
        Me.mskTelefoneTbCont.Mask = "(99) 00000-0000"
        Me.mskTelefoneTbCont.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskTelefoneTbCont.Name = "mskTelefoneTbCont"
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(301, 58)
        Me.Label87.Text = "E-mail:"
        Me.Label87.Name = "Label87"
        Me.txtEmailTbCont.Location = New System.Drawing.Point(301, 74)
        Me.txtEmailTbCont.Size = New System.Drawing.Size(300, 20)
        Me.txtEmailTbCont.Name = "txtEmailTbCont"
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(6, 100)
        Me.Label101.Text = "Avisar por:"
        Me.Label101.Name = "Label101"
        Me.chkEmail_andamento.AutoSize = True
        Me.chkEmail_andamento.Location = New System.Drawing.Point(6, 116)
        Me.chkEmail_andamento.Text = "E-mail andamento"
        Me.chkEmail_andamento.Name = "chkEmail_andamento"
        Me.chkEmail_orcamento.AutoSize = True
        Me.chkEmail_orcamento.Location = New System.Drawing.Point(130, 116)
        Me.chkEmail_orcamento.Text = "E-mail orçamento"
        Me.chkEmail_orcamento.Name = "chkEmail_orcamento"
        Me.chkEmail_cobranca.AutoSize = True
        Me.chkEmail_cobranca.Location = New System.Drawing.Point(254, 116)
        Me.chkEmail_cobranca.Text = "E-mail cobrança"
        Me.chkEmail_cobranca.Name = "chkEmail_cobranca"
        Me.chksms_andamento.AutoSize = True
        Me.chksms_andamento.Location = New System.Drawing.Point(6, 138)
        Me.chksms_andamento.Text = "SMS andamento"
        Me.chksms_andamento.Name = "chksms_andamento"
        Me.chkSms_orcamento.AutoSize = True
        Me.chkSms_orcamento.Location = New System.Drawing.Point(130, 138)
        Me.chkSms_orcamento.Text = "SMS orçamento"
        Me.chkSms_orcamento.Name = "chkSms_orcamento"
        Me.chkSms_cobranca.AutoSize = True
        Me.chkSms_cobranca.Location = New System.Drawing.Point(254, 138)
        Me.chkSms_cobranca.Text = "SMS cobrança"
        Me.chkSms_cobranca.Name = "chkSms_cobranca"
        Me.Button4.Location = New System.Drawing.Point(480, 130)
        Me.Button4.Size = New System.Drawing.Size(75, 26)
        Me.Button4.Text = "Gravar"
        Me.Button4.Name = "Button4"
        Me.Button3.Location = New System.Drawing.Point(560, 130)
        Me.Button3.Size = New System.Drawing.Size(75, 26)
        Me.Button3.Text = "Remover"
        Me.Button3.Name = "Button3"
        Me.Button6.Location = New System.Drawing.Point(640, 130)
        Me.Button6.Size = New System.Drawing.Size(75, 26)
        Me.Button6.Text = "Novo"
        Me.Button6.Name = "Button6"
        Me.dgvContatos.Location = New System.Drawing.Point(6, 162)
        Me.dgvContatos.Size = New System.Drawing.Size(718, 132)
        Me.dgvContatos.AllowUserToAddRows = False
        Me.dgvContatos.ReadOnly = True
        Me.dgvContatos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvContatos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodClienteContato, Me.NomeContatoCont, Me.DepartamentoCont, Me.TelefoneCont, Me.CargoCont, Me.EmailCont, Me.Apelido})
        Me.dgvContatos.Name = "dgvContatos"
        Me.CodClienteContato.HeaderText = "Código"
        Me.CodClienteContato.Name = "CodClienteContato"
        Me.NomeContatoCont.HeaderText = "Nome contato"
        Me.NomeContatoCont.Name = "NomeContatoCont"
        Me.DepartamentoCont.HeaderText = "Departamento"
        Me.DepartamentoCont.Name = "DepartamentoCont"
        Me.TelefoneCont.HeaderText = "Telefone"
        Me.TelefoneCont.Name = "TelefoneCont"
        Me.CargoCont.HeaderText = "Cargo"
        Me.CargoCont.Name = "CargoCont"
        Me.EmailCont.HeaderText = "E-mail"
        Me.EmailCont.Name = "EmailCont"
        Me.Apelido.HeaderText = "Apelido"
        Me.Apelido.Name = "Apelido"
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(6, 336)
        Me.Label92.Text = "Status do cadastro:"
        Me.Label92.Name = "Label92"
        Me.cboStatus.Location = New System.Drawing.Point(6, 352)
        Me.cboStatus.Size = New System.Drawing.Size(150, 21)
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Items.AddRange(New Object() {"1 – Ativo", "2 – Inativo", "3 – Bloqueado"})
        Me.cboStatus.Name = "cboStatus"
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(162, 336)
        Me.Label94.Text = "Data bloqueio:"
        Me.Label94.Name = "Label94"
        Me.mskDataBloqueio.Location = New System.Drawing.Point(162, 352)
        Me.mskDataBloqueio.Size = New System.Drawing.Size(75, 20)
        Me.mskDataBloqueio.Mask = "00/00/0000"
        Me.mskDataBloqueio.Name = "mskDataBloqueio"
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(243, 336)
        Me.Label95.Text = "Motivo:"
        Me.Label95.Name = "Label95"
        Me.txtMotivoBloqueio.Location = New System.Drawing.Point(243, 352)
        Me.txtMotivoBloqueio.Size = New System.Drawing.Size(493, 20)
        Me.txtMotivoBloqueio.Name = "txtMotivoBloqueio"
        Me.chkenviartwitter.AutoSize = True
        Me.chkenviartwitter.Location = New System.Drawing.Point(6, 384)
        Me.chkenviartwitter.Text = "Enviar mensagens pelo Twitter"
        Me.chkenviartwitter.Name = "chkenviartwitter"
        Me.TabPage13.Controls.Add(Me.lblNomeCliente3)
        Me.TabPage13.Controls.Add(Me.SplitContainer1)
        Me.TabPage13.Text = "OS/Chamados"
        Me.TabPage13.Name = "TabPage13"
        Me.lblNomeCliente3.Location = New System.Drawing.Point(6, 6)
        Me.lblNomeCliente3.Size = New System.Drawing.Size(730, 20)
        Me.lblNomeCliente3.Name = "lblNomeCliente3"
        Me.SplitContainer1.Panel1.Controls.Add(Me.Dgv1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgvC)
        Me.SplitContainer1.Location = New System.Drawing.Point(6, 30)
        Me.SplitContainer1.Size = New System.Drawing.Size(730, 412)
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.Dgv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dgv1.AllowUserToAddRows = False
        Me.Dgv1.ReadOnly = True
        Me.Dgv1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dgv1.Name = "Dgv1"
        Me.dgvC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvC.AllowUserToAddRows = False
        Me.dgvC.ReadOnly = True
        Me.dgvC.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvC.Name = "dgvC"
        Me.TabPage14.Controls.Add(Me.lblNomeCliente4)
        Me.TabPage14.Controls.Add(Me.dgv1H)
        Me.TabPage14.Text = "Financeiro"
        Me.TabPage14.Name = "TabPage14"
        Me.lblNomeCliente4.Location = New System.Drawing.Point(6, 6)
        Me.lblNomeCliente4.Size = New System.Drawing.Size(730, 20)
        Me.lblNomeCliente4.Name = "lblNomeCliente4"
        Me.dgv1H.Location = New System.Drawing.Point(6, 30)
        Me.dgv1H.Size = New System.Drawing.Size(730, 412)
        Me.dgv1H.AllowUserToAddRows = False
        Me.dgv1H.ReadOnly = True
        Me.dgv1H.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv1H.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.vencimento, Me.numerodoc, Me.tipodoc, Me.datadoc, Me.parcela, Me.DataGridViewTextBoxColumn1, Me.historico, Me.codcontabil, Me.referencia, Me.multa, Me.juros, Me.desconto, Me.atualizacao, Me.valorpago, Me.datapgamento, Me.imagem})
        Me.dgv1H.Name = "dgv1H"
        Me.vencimento.HeaderText = "Vencimento"
        Me.vencimento.Name = "vencimento"
        Me.numerodoc.HeaderText = "Documento"
        Me.numerodoc.Name = "numerodoc"
        Me.tipodoc.HeaderText = "Tipo"
        Me.tipodoc.Name = "tipodoc"
        Me.datadoc.HeaderText = "Data doc."
        Me.datadoc.Name = "datadoc"
        Me.parcela.HeaderText = "Parcela"
        Me.parcela.Name = "parcela"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Valor"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.historico.HeaderText = "Histórico"
        Me.historico.Name = "historico"
        Me.codcontabil.HeaderText = "Conta"
        Me.codcontabil.Name = "codcontabil"
        Me.referencia.HeaderText = "Referência"
        Me.referencia.Name = "referencia"
        Me.multa.HeaderText = "Multa"
        Me.multa.Name = "multa"
        Me.juros.HeaderText = "Juros"
        Me.juros.Name = "juros"
        Me.desconto.HeaderText = "Desconto"
        Me.desconto.Name = "desconto"
        Me.atualizacao.HeaderText = "Atualização"
        Me.atualizacao.Name = "atualizacao"
        Me.valorpago.HeaderText = "Valor pago"
        Me.valorpago.Name = "valorpago"
        Me.datapgamento.HeaderText = "Pagamento"
        Me.datapgamento.Name = "datapgamento"
        Me.imagem.HeaderText = ""
        Me.imagem.Name = "imagem"
        Me.TabPage15.Controls.Add(Me.Label73)
        Me.TabPage15.Controls.Add(Me.dgvMsg)
        Me.TabPage15.Text = "Mensagens"
        Me.TabPage15.Name = "TabPage15"
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(6, 10)
        Me.Label73.Text = "Mensagens enviadas ao cliente:"
        Me.Label73.Name = "Label73"
        Me.dgvMsg.Location = New System.Drawing.Point(6, 30)
        Me.dgvMsg.Size = New System.Drawing.Size(730, 412)
        Me.dgvMsg.AllowUserToAddRows = False
        Me.dgvMsg.ReadOnly = True
        Me.dgvMsg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMsg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tipo, Me.data, Me.horario, Me.descoutraacao, Me.local, Me.usuario})
        Me.dgvMsg.Name = "dgvMsg"
        Me.tipo.HeaderText = "Tipo"
        Me.tipo.Name = "tipo"
        Me.data.HeaderText = "Data"
        Me.data.Name = "data"
        Me.horario.HeaderText = "Horário"
        Me.horario.Name = "horario"
        Me.descoutraacao.HeaderText = "Descrição"
        Me.descoutraacao.Name = "descoutraacao"
        Me.local.HeaderText = "Tela"
        Me.local.Name = "local"
        Me.usuario.HeaderText = "Usuário"
        Me.usuario.Name = "usuario"
        Me.TabPage16.Controls.Add(Me.lblNomeCliente5)
        Me.TabPage16.Controls.Add(Me.Label107)
        Me.TabPage16.Controls.Add(Me.mskdatainicial)
        Me.TabPage16.Controls.Add(Me.Label109)
        Me.TabPage16.Controls.Add(Me.mskdatafinal)
        Me.TabPage16.Controls.Add(Me.Button9)
        Me.TabPage16.Controls.Add(Me.btnImprimir)
        Me.TabPage16.Controls.Add(Me.dgv1C)
        Me.TabPage16.Text = "Produtos"
        Me.TabPage16.Name = "TabPage16"
        Me.lblNomeCliente5.Location = New System.Drawing.Point(6, 6)
        Me.lblNomeCliente5.Size = New System.Drawing.Size(730, 20)
        Me.lblNomeCliente5.Name = "lblNomeCliente5"
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(6, 32)
        Me.Label107.Text = "Período de:"
        Me.Label107.Name = "Label107"
        Me.mskdatainicial.Location = New System.Drawing.Point(6, 48)
        Me.mskdatainicial.Size = New System.Drawing.Size(75, 20)
        Me.mskdatainicial.Mask = "00/00/0000"
        Me.mskdatainicial.Name = "mskdatainicial"
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(87, 32)
        Me.Label109.Text = "até:"
        Me.Label109.Name = "Label109"
        Me.mskdatafinal.Location = New System.Drawing.Point(87, 48)
        Me.mskdatafinal.Size = New System.Drawing.Size(75, 20)
        Me.mskdatafinal.Mask = "00/00/0000"
        Me.mskdatafinal.Name = "mskdatafinal"
        Me.Button9.Location = New System.Drawing.Point(168, 46)
        Me.Button9.Size = New System.Drawing.Size(75, 24)
        Me.Button9.Text = "Filtrar"
        Me.Button9.Name = "Button9"
        Me.btnImprimir.Location = New System.Drawing.Point(249, 46)
        Me.btnImprimir.Size = New System.Drawing.Size(75, 24)
        Me.btnImprimir.Text = "Imprimir"
        Me.btnImprimir.Name = "btnImprimir"
        Me.dgv1C.Location = New System.Drawing.Point(6, 76)
        Me.dgv1C.Size = New System.Drawing.Size(730, 366)
        Me.dgv1C.AllowUserToAddRows = False
        Me.dgv1C.ReadOnly = True
        Me.dgv1C.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv1C.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataorcamento, Me.idorcamento, Me.codproduto, Me.descricao, Me.unidade, Me.qtd, Me.numserie, Me.numlacre, Me.idorcamento2, Me.vencimento2, Me.datapagamento})
        Me.dgv1C.Name = "dgv1C"
        Me.dataorcamento.HeaderText = "Data"
        Me.dataorcamento.Name = "dataorcamento"
        Me.idorcamento.HeaderText = "Venda"
        Me.idorcamento.Name = "idorcamento"
        Me.codproduto.HeaderText = "Código"
        Me.codproduto.Name = "codproduto"
        Me.descricao.HeaderText = "Produto"
        Me.descricao.Name = "descricao"
        Me.unidade.HeaderText = "Unid."
        Me.unidade.Name = "unidade"
        Me.qtd.HeaderText = "Qtd."
        Me.qtd.Name = "qtd"
        Me.numserie.HeaderText = "Nº série"
        Me.numserie.Name = "numserie"
        Me.numlacre.HeaderText = "Nº lacre"
        Me.numlacre.Name = "numlacre"
        Me.idorcamento2.HeaderText = "Orçamento"
        Me.idorcamento2.Name = "idorcamento2"
        Me.vencimento2.HeaderText = "Vencimento"
        Me.vencimento2.Name = "vencimento2"
        Me.datapagamento.HeaderText = "Pagamento"
        Me.datapagamento.Name = "datapagamento"
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.MaskedTextBox1)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.TextBox3)
        Me.TabPage3.Controls.Add(Me.TextBox4)
        Me.TabPage3.Controls.Add(Me.TextBox5)
        Me.TabPage3.Controls.Add(Me.TextBox6)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.cboUF)
        Me.TabPage3.Controls.Add(Me.LblUF)
        Me.TabPage3.Name = "TabPage3"
        Me.Label7.Name = "Label7"
        Me.Label8.Name = "Label8"
        Me.Label9.Name = "Label9"
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.Label10.Name = "Label10"
        Me.Label11.Name = "Label11"
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox6.Name = "TextBox6"
        Me.Label12.Name = "Label12"
        Me.cboUF.Name = "cboUF"
        Me.LblUF.Name = "LblUF"
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.ComboBox1)
        Me.TabPage4.Controls.Add(Me.TextBox7)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.TextBox8)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.TextBox9)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.TextBox10)
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Controls.Add(Me.MaskedTextBox2)
        Me.TabPage4.Name = "TabPage4"
        Me.Label13.Name = "Label13"
        Me.Label14.Name = "Label14"
        Me.ComboBox1.Name = "ComboBox1"
        Me.TextBox7.Name = "TextBox7"
        Me.Label15.Name = "Label15"
        Me.TextBox8.Name = "TextBox8"
        Me.Label16.Name = "Label16"
        Me.TextBox9.Name = "TextBox9"
        Me.Label17.Name = "Label17"
        Me.TextBox10.Name = "TextBox10"
        Me.Label18.Name = "Label18"
        Me.Label19.Name = "Label19"
        Me.MaskedTextBox2.Name = "MaskedTextBox2"
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage6.Controls.Add(Me.Label20)
        Me.TabPage6.Controls.Add(Me.Label21)
        Me.TabPage6.Controls.Add(Me.ComboBox2)
        Me.TabPage6.Controls.Add(Me.TextBox11)
        Me.TabPage6.Controls.Add(Me.Label22)
        Me.TabPage6.Controls.Add(Me.TextBox12)
        Me.TabPage6.Controls.Add(Me.Label23)
        Me.TabPage6.Controls.Add(Me.TextBox13)
        Me.TabPage6.Controls.Add(Me.Label24)
        Me.TabPage6.Controls.Add(Me.TextBox14)
        Me.TabPage6.Controls.Add(Me.Label25)
        Me.TabPage6.Controls.Add(Me.Label26)
        Me.TabPage6.Controls.Add(Me.MaskedTextBox3)
        Me.TabPage6.Name = "TabPage6"
        Me.Label20.Name = "Label20"
        Me.Label21.Name = "Label21"
        Me.ComboBox2.Name = "ComboBox2"
        Me.TextBox11.Name = "TextBox11"
        Me.Label22.Name = "Label22"
        Me.TextBox12.Name = "TextBox12"
        Me.Label23.Name = "Label23"
        Me.TextBox13.Name = "TextBox13"
        Me.Label24.Name = "Label24"
        Me.TextBox14.Name = "TextBox14"
        Me.Label25.Name = "Label25"
        Me.Label26.Name = "Label26"
        Me.MaskedTextBox3.Name = "MaskedTextBox3"
        Me.TabPage7.Controls.Add(Me.Label27)
        Me.TabPage7.Controls.Add(Me.Label28)
        Me.TabPage7.Controls.Add(Me.Label29)
        Me.TabPage7.Controls.Add(Me.Label30)
        Me.TabPage7.Controls.Add(Me.Label31)
        Me.TabPage7.Controls.Add(Me.Label32)
        Me.TabPage7.Controls.Add(Me.Label33)
        Me.TabPage7.Controls.Add(Me.ComboBox3)
        Me.TabPage7.Controls.Add(Me.TextBox15)
        Me.TabPage7.Controls.Add(Me.TextBox16)
        Me.TabPage7.Controls.Add(Me.TextBox17)
        Me.TabPage7.Controls.Add(Me.TextBox18)
        Me.TabPage7.Controls.Add(Me.MaskedTextBox4)
        Me.TabPage7.Name = "TabPage7"
        Me.Label27.Name = "Label27"
        Me.Label28.Name = "Label28"
        Me.Label29.Name = "Label29"
        Me.Label30.Name = "Label30"
        Me.Label31.Name = "Label31"
        Me.Label32.Name = "Label32"
        Me.Label33.Name = "Label33"
        Me.ComboBox3.Name = "ComboBox3"
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox18.Name = "TextBox18"
        Me.MaskedTextBox4.Name = "MaskedTextBox4"
        Me.TabPage8.Controls.Add(Me.Label34)
        Me.TabPage8.Controls.Add(Me.Label35)
        Me.TabPage8.Controls.Add(Me.Label36)
        Me.TabPage8.Controls.Add(Me.Label37)
        Me.TabPage8.Controls.Add(Me.Label38)
        Me.TabPage8.Controls.Add(Me.Label39)
        Me.TabPage8.Controls.Add(Me.Label40)
        Me.TabPage8.Controls.Add(Me.ComboBox4)
        Me.TabPage8.Controls.Add(Me.TextBox19)
        Me.TabPage8.Controls.Add(Me.TextBox20)
        Me.TabPage8.Controls.Add(Me.TextBox21)
        Me.TabPage8.Controls.Add(Me.TextBox22)
        Me.TabPage8.Controls.Add(Me.MaskedTextBox5)
        Me.TabPage8.Name = "TabPage8"
        Me.Label34.Name = "Label34"
        Me.Label35.Name = "Label35"
        Me.Label36.Name = "Label36"
        Me.Label37.Name = "Label37"
        Me.Label38.Name = "Label38"
        Me.Label39.Name = "Label39"
        Me.Label40.Name = "Label40"
        Me.ComboBox4.Name = "ComboBox4"
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox22.Name = "TextBox22"
        Me.MaskedTextBox5.Name = "MaskedTextBox5"
        Me.GroupBox2.Controls.Add(Me.cmdIncluir)
        Me.GroupBox2.Controls.Add(Me.cmdAlterar)
        Me.GroupBox2.Controls.Add(Me.cmdExcluir)
        Me.GroupBox2.Controls.Add(Me.cmdCancelar)
        Me.GroupBox2.Controls.Add(Me.cmdPesquisar)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 490)
        Me.GroupBox2.Size = New System.Drawing.Size(343, 67)
        Me.GroupBox2.Name = "GroupBox2"
        Me.cmdIncluir.Location = New System.Drawing.Point(6, 12)
        Me.cmdIncluir.Size = New System.Drawing.Size(62, 51)
        Me.cmdIncluir.Text = "&Incluir"
        Me.cmdIncluir.Name = "cmdIncluir"
        Me.cmdAlterar.Location = New System.Drawing.Point(73, 12)
        Me.cmdAlterar.Size = New System.Drawing.Size(62, 51)
        Me.cmdAlterar.Text = "&Alterar"
        Me.cmdAlterar.Name = "cmdAlterar"
        Me.cmdExcluir.Location = New System.Drawing.Point(140, 12)
        Me.cmdExcluir.Size = New System.Drawing.Size(62, 51)
        Me.cmdExcluir.Text = "&Excluir"
        Me.cmdExcluir.Name = "cmdExcluir"
        Me.cmdCancelar.Location = New System.Drawing.Point(207, 12)
        Me.cmdCancelar.Size = New System.Drawing.Size(62, 51)
        Me.cmdCancelar.Text = "&Voltar"
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdPesquisar.Location = New System.Drawing.Point(274, 12)
        Me.cmdPesquisar.Size = New System.Drawing.Size(62, 51)
        Me.cmdPesquisar.Text = "&Pesquisar"
        Me.cmdPesquisar.Name = "cmdPesquisar"
        Me.cmdImprimir.Location = New System.Drawing.Point(634, 500)
        Me.cmdImprimir.Size = New System.Drawing.Size(62, 51)
        Me.cmdImprimir.Text = "Imprimir"
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.btnSair.Location = New System.Drawing.Point(702, 500)
        Me.btnSair.Size = New System.Drawing.Size(62, 51)
        Me.btnSair.Text = "&Sair"
        Me.btnSair.Name = "btnSair"
        '
        'FrmClientes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnSair
        Me.ClientSize = New System.Drawing.Size(770, 560)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdImprimir)
        Me.Controls.Add(Me.btnSair)
        Me.KeyPreview = True
        Me.Name = "FrmClientes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Clientes"
        Me.ResumeLayout(False)

    End Sub
End Class
