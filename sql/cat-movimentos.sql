-- Tables of the data classes of sales, service orders, calls, contracts, finance and cash:
-- tbcaixa tbcaixadetalhes tbcaixamovimento tbchamados tbclientecontratoitens tbclientecontratos 
-- tbcodcontabil tbcodserv tbcodservpecas tbcondicionantes tbcondicoespgto tbcontacorrente tbhistorico 
-- tborcamentos tborcamentosfpg tborcamentositens tborcamentosserv tborcamentosservprod tbosadiantamentosfpg 
-- tboscliente tbosintervencoes tbospreventivas tbvales 

CREATE TABLE IF NOT EXISTS tbcaixa (
  idcaixa int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  numerocaixa varchar(10) NOT NULL DEFAULT '',
  idcomputador varchar(50) NOT NULL DEFAULT '',
  dataabertura date NULL,
  horarioabertura varchar(8) NOT NULL DEFAULT '',
  operadorabertura int NOT NULL DEFAULT 0,
  supervisorabertura int NOT NULL DEFAULT 0,
  saldoinicialdinheiro decimal(15,2) NOT NULL DEFAULT 0,
  saldoinicialcheque decimal(15,2) NOT NULL DEFAULT 0,
  saldoinicialoutros decimal(15,2) NOT NULL DEFAULT 0,
  saldoinicialtotal decimal(15,2) NOT NULL DEFAULT 0,
  saldofinaldinheiro decimal(15,2) NOT NULL DEFAULT 0,
  saldofinalcheque decimal(15,2) NOT NULL DEFAULT 0,
  saldofinaloutros decimal(15,2) NOT NULL DEFAULT 0,
  saldofinaltotal decimal(15,2) NOT NULL DEFAULT 0,
  datafechamento date NULL,
  horariofechamento varchar(8) NOT NULL DEFAULT '',
  operadorfechamento int NOT NULL DEFAULT 0,
  supervisorfechamento int NOT NULL DEFAULT 0,
  KEY dataabertura (dataabertura)
);

CREATE TABLE IF NOT EXISTS tbcaixadetalhes (
  idcaixadetalhe int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idcaixa int NOT NULL DEFAULT 0,
  idformaefetivapg int NOT NULL DEFAULT 0,
  saldoinicial decimal(15,2) NOT NULL DEFAULT 0,
  saldofinal decimal(15,2) NOT NULL DEFAULT 0,
  KEY idcaixa (idcaixa)
);

CREATE TABLE IF NOT EXISTS tbcaixamovimento (
  idcaixamovimento int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  datamovimento date NULL,
  tipodoc varchar(2) NOT NULL DEFAULT '',
  numerodoc varchar(20) NOT NULL DEFAULT '',
  historico varchar(200) NOT NULL DEFAULT '',
  valor decimal(15,2) NOT NULL DEFAULT 0,
  operacao varchar(1) NOT NULL DEFAULT '',
  codcontabil int NOT NULL DEFAULT 0,
  especie varchar(2) NOT NULL DEFAULT '',
  idformaefetivapg int NOT NULL DEFAULT 0,
  codbanco int NOT NULL DEFAULT 0,
  numcheque varchar(20) NOT NULL DEFAULT '',
  venctoch date NULL,
  favorecido varchar(100) NOT NULL DEFAULT '',
  estornado tinyint(1) NOT NULL DEFAULT 0,
  motivoestorno varchar(200) NOT NULL DEFAULT '',
  idcc int NOT NULL DEFAULT 0,
  idorcamento int NOT NULL DEFAULT 0,
  idos int NOT NULL DEFAULT 0,
  idchamado int NOT NULL DEFAULT 0,
  idosadiantamento int NOT NULL DEFAULT 0,
  KEY datamovimento (datamovimento)
);

CREATE TABLE IF NOT EXISTS tbchamados (
  idchamado int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  codcliente int NOT NULL DEFAULT 0,
  data date NULL,
  horario varchar(8) NOT NULL DEFAULT '',
  nomecontato varchar(100) NOT NULL DEFAULT '',
  telefonecontato varchar(30) NOT NULL DEFAULT '',
  emailcontato varchar(100) NOT NULL DEFAULT '',
  dataprevista date NULL,
  horarioprevisto varchar(8) NOT NULL DEFAULT '',
  codtecnico int NOT NULL DEFAULT 0,
  confirmado tinyint(1) NOT NULL DEFAULT 0,
  atendimentogarantia tinyint(1) NOT NULL DEFAULT 0,
  localparaatendimento varchar(200) NOT NULL DEFAULT '',
  cidade varchar(100) NOT NULL DEFAULT '',
  instrucoes text NULL,
  numerochamadoaux varchar(30) NOT NULL DEFAULT '',
  protocolo varchar(30) NOT NULL DEFAULT '',
  idclientecontratoitem int NOT NULL DEFAULT 0,
  dataatendimento date NULL,
  horarioatendimento varchar(8) NOT NULL DEFAULT '',
  valordeslocamento decimal(15,2) NOT NULL DEFAULT 0,
  valorcobrado decimal(15,2) NOT NULL DEFAULT 0,
  pago tinyint(1) NOT NULL DEFAULT 0,
  cancelado tinyint(1) NOT NULL DEFAULT 0,
  datacancelamento date NULL,
  motivocancelamento varchar(200) NOT NULL DEFAULT '',
  KEY codcliente (codcliente)
);

CREATE TABLE IF NOT EXISTS tbclientecontratoitens (
  idclientecontratoitem int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idclientecontrato int NOT NULL DEFAULT 0,
  codtipoequipamento int NOT NULL DEFAULT 0,
  codfabricante int NOT NULL DEFAULT 0,
  descfabricante varchar(100) NOT NULL DEFAULT '',
  codmarcamodelo int NOT NULL DEFAULT 0,
  descmarca varchar(100) NOT NULL DEFAULT '',
  cor varchar(30) NOT NULL DEFAULT '',
  imei varchar(30) NOT NULL DEFAULT '',
  placa varchar(10) NOT NULL DEFAULT '',
  operadora varchar(30) NOT NULL DEFAULT '',
  nrserie varchar(60) NOT NULL DEFAULT '',
  nrpatrimonio varchar(60) NOT NULL DEFAULT '',
  tensao varchar(20) NOT NULL DEFAULT '',
  hodometro int NOT NULL DEFAULT 0,
  horimetro decimal(15,2) NOT NULL DEFAULT 0,
  qtdacessorios int NOT NULL DEFAULT 0,
  descacessorios varchar(200) NOT NULL DEFAULT '',
  numeronfcompra varchar(20) NOT NULL DEFAULT '',
  datanfcompra date NULL,
  numero varchar(30) NOT NULL DEFAULT '',
  avarias varchar(2000) NOT NULL DEFAULT '',
  estadoconservacao varchar(30) NOT NULL DEFAULT '',
  localizacao varchar(100) NOT NULL DEFAULT '',
  estanocontrato tinyint(1) NOT NULL DEFAULT 1,
  numeroultimolacre varchar(30) NOT NULL DEFAULT '',
  dataultimolacre date NULL,
  ultimapreventiva date NULL,
  proximapreventiva date NULL,
  KEY idclientecontrato (idclientecontrato)
);

CREATE TABLE IF NOT EXISTS tbclientecontratos (
  idclientecontrato int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  numerocontrato varchar(30) NOT NULL DEFAULT '',
  codcliente int NOT NULL DEFAULT 0,
  datainicio date NULL,
  datafinal date NULL,
  codcondicoespgto int NOT NULL DEFAULT 0,
  KEY codcliente (codcliente)
);

CREATE TABLE IF NOT EXISTS tbcodcontabil (
  codcontabil int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricao varchar(100) NOT NULL DEFAULT '',
  retirada tinyint(1) NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS tbcodserv (
  idcodserv int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  iddefeito int NOT NULL DEFAULT 0,
  idsolucao int NOT NULL DEFAULT 0,
  idcausa int NOT NULL DEFAULT 0,
  valormediosolucao decimal(15,2) NOT NULL DEFAULT 0,
  tempomediosolucao varchar(8) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS tbcodservpecas (
  idcodservpecas int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idcodserv int NOT NULL DEFAULT 0,
  codproduto int NOT NULL DEFAULT 0,
  qtd decimal(15,4) NOT NULL DEFAULT 0,
  KEY idcodserv (idcodserv)
);

CREATE TABLE IF NOT EXISTS tbcondicionantes (
  idcondicionante int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idparametro int NOT NULL DEFAULT 1,
  descricao varchar(200) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS tbcondicoespgto (
  codcondicoespgto int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricao varchar(100) NOT NULL DEFAULT '',
  prazomaximo int NOT NULL DEFAULT 0,
  valorminimo decimal(15,2) NOT NULL DEFAULT 0,
  qtdparcelas int NOT NULL DEFAULT 0,
  intervaloparcelas int NOT NULL DEFAULT 0,
  venctoparcela1 int NOT NULL DEFAULT 0,
  diafixomes int NOT NULL DEFAULT 0,
  entrada tinyint(1) NOT NULL DEFAULT 0,
  acrescimopecas decimal(15,2) NOT NULL DEFAULT 0,
  descontopecas decimal(15,2) NOT NULL DEFAULT 0,
  acrescimomaodeobra decimal(15,2) NOT NULL DEFAULT 0,
  descontomaodeobra decimal(15,2) NOT NULL DEFAULT 0,
  codcontabil int NOT NULL DEFAULT 0,
  aplicavela char(1) NOT NULL DEFAULT '0',
  imprimir tinyint(1) NOT NULL DEFAULT 1
);

CREATE TABLE IF NOT EXISTS tbcontacorrente (
  idcc int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  tipo varchar(1) NOT NULL DEFAULT '',
  idpessoa int NOT NULL DEFAULT 0,
  datalancamento date NULL,
  horalancamento varchar(20) NOT NULL DEFAULT '',
  tipodoc varchar(2) NOT NULL DEFAULT '',
  numerodoc varchar(20) NOT NULL DEFAULT '',
  datadoc date NULL,
  historico varchar(200) NOT NULL DEFAULT '',
  referencia varchar(10) NOT NULL DEFAULT '',
  parcela int NOT NULL DEFAULT 0,
  vencimento date NULL,
  valor decimal(15,2) NOT NULL DEFAULT 0,
  descontoperc decimal(15,2) NOT NULL DEFAULT 0,
  desconto decimal(15,2) NOT NULL DEFAULT 0,
  multaperc decimal(15,2) NOT NULL DEFAULT 0,
  multa decimal(15,2) NOT NULL DEFAULT 0,
  jurosperc decimal(15,2) NOT NULL DEFAULT 0,
  juros decimal(15,2) NOT NULL DEFAULT 0,
  atualizacao decimal(15,2) NOT NULL DEFAULT 0,
  encargosperc decimal(15,2) NOT NULL DEFAULT 0,
  encargos decimal(15,2) NOT NULL DEFAULT 0,
  valorpago decimal(15,2) NOT NULL DEFAULT 0,
  datapgamento date NULL,
  tipobaixa int NOT NULL DEFAULT 0,
  formapagamento int NOT NULL DEFAULT 0,
  formacobranca int NOT NULL DEFAULT 0,
  especie varchar(30) NOT NULL DEFAULT '',
  idformaefetivapg int NOT NULL DEFAULT 0,
  numcheque varchar(20) NOT NULL DEFAULT '',
  banco varchar(10) NOT NULL DEFAULT '',
  codbanco int NOT NULL DEFAULT 0,
  nossonumero varchar(30) NOT NULL DEFAULT '',
  codcontabil int NOT NULL DEFAULT 0,
  somar tinyint(1) NOT NULL DEFAULT 0,
  idorcamento int NOT NULL DEFAULT 0,
  idos int NOT NULL DEFAULT 0,
  idchamado int NOT NULL DEFAULT 0,
  idaviso int NOT NULL DEFAULT 0,
  idccunica int NOT NULL DEFAULT 0,
  operacao varchar(100) NOT NULL DEFAULT '',
  observacao varchar(200) NOT NULL DEFAULT '',
  KEY vencimento (vencimento),
  KEY idpessoa (idpessoa)
);

CREATE TABLE IF NOT EXISTS tbhistorico (
  idhistorico int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idos int NOT NULL DEFAULT 0,
  idcliente int NOT NULL DEFAULT 0,
  usuario_contato int NOT NULL DEFAULT 0,
  data_contato date NULL,
  horario_contato varchar(8) NOT NULL DEFAULT '',
  assunto int NOT NULL DEFAULT 0,
  texto text NULL,
  KEY idos (idos)
);

CREATE TABLE IF NOT EXISTS tborcamentos (
  idorcamento int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  dataorcamento date NULL,
  horarioorcamento varchar(8) NOT NULL DEFAULT '',
  tipooperacao int NOT NULL DEFAULT 0,
  codcliente int NOT NULL DEFAULT 0,
  codvendedor int NOT NULL DEFAULT 0,
  codcondicaopg int NOT NULL DEFAULT 0,
  prazopgdias int NOT NULL DEFAULT 0,
  validade date NULL,
  valortotal decimal(15,2) NOT NULL DEFAULT 0,
  desconto decimal(15,2) NOT NULL DEFAULT 0,
  acrescimo decimal(15,2) NOT NULL DEFAULT 0,
  autenticacao varchar(100) NOT NULL DEFAULT '',
  observacoes text NULL,
  status int NOT NULL DEFAULT 0,
  KEY autenticacao (autenticacao)
);

CREATE TABLE IF NOT EXISTS tborcamentosfpg (
  idorcamentosfpg int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idorcamento int NOT NULL DEFAULT 0,
  codformapgto int NOT NULL DEFAULT 0,
  valor decimal(15,2) NOT NULL DEFAULT 0,
  troco decimal(15,2) NOT NULL DEFAULT 0,
  numch varchar(20) NOT NULL DEFAULT '',
  banco varchar(10) NOT NULL DEFAULT '',
  numautorizacao varchar(30) NOT NULL DEFAULT '',
  supervisor int NOT NULL DEFAULT 0,
  vencimentoch date NULL,
  KEY idorcamento (idorcamento)
);

CREATE TABLE IF NOT EXISTS tborcamentositens (
  idorcamentoitem int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idorcamento int NOT NULL DEFAULT 0,
  item int NOT NULL DEFAULT 0,
  codproduto int NOT NULL DEFAULT 0,
  qtd decimal(15,4) NOT NULL DEFAULT 0,
  unitario decimal(15,2) NOT NULL DEFAULT 0,
  desconto decimal(15,2) NOT NULL DEFAULT 0,
  precocusto decimal(15,2) NOT NULL DEFAULT 0,
  codund int NOT NULL DEFAULT 0,
  idlote int NOT NULL DEFAULT 0,
  altura decimal(15,4) NOT NULL DEFAULT 0,
  largura decimal(15,4) NOT NULL DEFAULT 0,
  codprodutograde int NOT NULL DEFAULT 0,
  idprodutovariacao int NOT NULL DEFAULT 0,
  KEY idorcamento (idorcamento),
  KEY codproduto (codproduto)
);

CREATE TABLE IF NOT EXISTS tborcamentosserv (
  idorcamentoserv int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idos int NOT NULL DEFAULT 0,
  idchamado int NOT NULL DEFAULT 0,
  codcondicaopg int NOT NULL DEFAULT 0,
  prazopgdias int NOT NULL DEFAULT 0,
  validade date NULL,
  vencimento date NULL,
  datainclusao date NULL,
  dataultimaalteracao date NULL,
  valorservicos decimal(15,2) NOT NULL DEFAULT 0,
  valorprodutos decimal(15,2) NOT NULL DEFAULT 0,
  valortotal decimal(15,2) NOT NULL DEFAULT 0,
  custoprodutos decimal(15,2) NOT NULL DEFAULT 0,
  acrescimopercpro decimal(15,2) NOT NULL DEFAULT 0,
  acrescimopercserv decimal(15,2) NOT NULL DEFAULT 0,
  acrescimorealprod decimal(15,2) NOT NULL DEFAULT 0,
  acrescimorealserv decimal(15,2) NOT NULL DEFAULT 0,
  acrescimoreal decimal(15,2) NOT NULL DEFAULT 0,
  descontopercprod decimal(15,2) NOT NULL DEFAULT 0,
  descontopercserv decimal(15,2) NOT NULL DEFAULT 0,
  descontorealprod decimal(15,2) NOT NULL DEFAULT 0,
  descontorealserv decimal(15,2) NOT NULL DEFAULT 0,
  descontoreal decimal(15,2) NOT NULL DEFAULT 0,
  concluso tinyint(1) NOT NULL DEFAULT 0,
  aprovado tinyint(1) NOT NULL DEFAULT 0,
  dataaprovacao date NULL,
  motivaonaoaprovacao varchar(100) NOT NULL DEFAULT '',
  responsavelaprovacao varchar(100) NOT NULL DEFAULT '',
  custoservicos decimal(15,2) NOT NULL DEFAULT 0,
  encargosprodutos decimal(15,2) NOT NULL DEFAULT 0,
  encargosservicos decimal(15,2) NOT NULL DEFAULT 0,
  KEY idos (idos)
);

CREATE TABLE IF NOT EXISTS tborcamentosservprod (
  idorcamentosservprod int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idosintervencoes int NOT NULL DEFAULT 0,
  item int NOT NULL DEFAULT 0,
  codproduto int NOT NULL DEFAULT 0,
  qtd decimal(15,4) NOT NULL DEFAULT 0,
  unitario decimal(15,2) NOT NULL DEFAULT 0,
  desconto decimal(15,2) NOT NULL DEFAULT 0,
  codund int NOT NULL DEFAULT 0,
  sucata tinyint(1) NOT NULL DEFAULT 0,
  estoquereservado tinyint(1) NOT NULL DEFAULT 0,
  precocusto decimal(15,2) NULL,
  encargosproduto decimal(15,2) NOT NULL DEFAULT 0,
  KEY idosintervencoes (idosintervencoes),
  KEY codproduto (codproduto)
);

CREATE TABLE IF NOT EXISTS tbosadiantamentosfpg (
  idosadiantamentosfpg int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idos int NOT NULL DEFAULT 0,
  codformapgto int NOT NULL DEFAULT 0,
  valor decimal(15,2) NOT NULL DEFAULT 0,
  troco decimal(15,2) NOT NULL DEFAULT 0,
  numch varchar(20) NOT NULL DEFAULT '',
  banco varchar(10) NOT NULL DEFAULT '',
  numautorizacao varchar(30) NOT NULL DEFAULT '',
  supervisor int NOT NULL DEFAULT 0,
  vencimentoch date NULL,
  KEY idos (idos)
);

CREATE TABLE IF NOT EXISTS tboscliente (
  idoscliente int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idempresa int NOT NULL DEFAULT 0,
  idos int NOT NULL DEFAULT 0,
  nomecliente varchar(150) NOT NULL DEFAULT '',
  status varchar(60) NOT NULL DEFAULT '',
  cpf varchar(20) NOT NULL DEFAULT '',
  cnpj varchar(20) NOT NULL DEFAULT '',
  chaveacessoos varchar(60) NOT NULL DEFAULT '',
  desctipoequipamento varchar(100) NOT NULL DEFAULT '',
  descfabricante varchar(100) NOT NULL DEFAULT '',
  descmarca varchar(100) NOT NULL DEFAULT '',
  nrserie varchar(60) NOT NULL DEFAULT '',
  nrpatrimonio varchar(60) NOT NULL DEFAULT '',
  descdefeito text NULL,
  dataentrada date NULL,
  horarioentrada varchar(8) NOT NULL DEFAULT '',
  prometidopara date NULL,
  aprovado tinyint(1) NOT NULL DEFAULT 0,
  dataaprovacao date NULL,
  dataconclusao date NULL,
  entreguenocampo tinyint(1) NOT NULL DEFAULT 0,
  entreguepor int NOT NULL DEFAULT 0,
  entreguepara varchar(100) NOT NULL DEFAULT '',
  pagonaentrega tinyint(1) NOT NULL DEFAULT 0,
  totalservicos decimal(15,2) NOT NULL DEFAULT 0,
  servicoexecutado text NULL,
  garantiaemdias int NOT NULL DEFAULT 0,
  dataentrega date NULL,
  horarioentrega varchar(8) NOT NULL DEFAULT '',
  placa varchar(10) NOT NULL DEFAULT '',
  avarias text NULL,
  horimetro decimal(15,2) NOT NULL DEFAULT 0,
  datasinc date NULL,
  horariosinc varchar(8) NOT NULL DEFAULT '',
  KEY idos (idos, idempresa)
);

CREATE TABLE IF NOT EXISTS tbosintervencoes (
  idosintervencoes int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idos int NOT NULL DEFAULT 0,
  codtecnico int NOT NULL DEFAULT 0,
  data date NULL,
  horarioinicio varchar(8) NOT NULL DEFAULT '',
  iddefeitoconstatado int NOT NULL DEFAULT 0,
  descdefeitoconstatado varchar(200) NOT NULL DEFAULT '',
  descsolucao text NULL,
  valor decimal(15,2) NOT NULL DEFAULT 0,
  horariofim varchar(8) NOT NULL DEFAULT '',
  tempogasto varchar(8) NOT NULL DEFAULT '',
  qtd decimal(15,4) NOT NULL DEFAULT 1,
  unitario decimal(15,2) NOT NULL DEFAULT 0,
  encargos decimal(15,2) NOT NULL DEFAULT 0,
  custo decimal(15,2) NOT NULL DEFAULT 0,
  pendente tinyint(1) NOT NULL DEFAULT 0,
  KEY idos (idos)
);

CREATE TABLE IF NOT EXISTS tbospreventivas (
  idospreventiva int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idos int NOT NULL DEFAULT 0,
  servicoarealizar text NULL,
  valorestimado decimal(15,2) NOT NULL DEFAULT 0,
  tipoprazo int NOT NULL DEFAULT 0,
  proximadata date NULL,
  qtdmediadia decimal(15,2) NOT NULL DEFAULT 0,
  proximokm int NOT NULL DEFAULT 0,
  dataalerta date NULL,
  dataultimoemail date NULL,
  dataultimosms date NULL,
  KEY idos (idos)
);

CREATE TABLE IF NOT EXISTS tbvales (
  idvale int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  data date NULL,
  status int NOT NULL DEFAULT 0,
  datacompensacao date NULL,
  valor decimal(15,2) NOT NULL DEFAULT 0,
  idprofissional int NOT NULL DEFAULT 0,
  idcaixamovimento int NOT NULL DEFAULT 0,
  idcc int NOT NULL DEFAULT 0
);

