-- Tabelas das classes de dados de vendas, ordens de serviço, chamados, contratos, financeiro e caixa (issue 4):
-- tbcaixa tbcaixamovimento tbcodcontabil tbcontacorrente tborcamentos tborcamentosfpg tborcamentositens 
-- tbosadiantamentosfpg tbvales 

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

CREATE TABLE IF NOT EXISTS tbcodcontabil (
  codcontabil int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricao varchar(100) NOT NULL DEFAULT '',
  retirada tinyint(1) NOT NULL DEFAULT 0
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

