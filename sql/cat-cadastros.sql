-- Tables of the data classes of clients, schedule, small tables, product grid and stock.
-- Read and written by the cln* classes of the same name and by the forms' SQL. No foreign keys; the ids the
-- program reads back are AUTO_INCREMENT and every other column has a default.
-- Tables: tbclientes, tbclientereferencias, tbagenda, tbhorarios, tblogregistro, tbcores, tbtamanho, tbestados,
--   tbpaises, tbcfop, tbtipi, tbtribcofins, tbtipodocumento, tbstatus, tbitenschk, tbitensencontrados,
--   tbtipoequipamento, tbequipamentofabricante, tbgeneros, tbvariacoes, tbvariacoesitens, tbprodutosvariacoes,
--   tbprodutosgrade, tbsubgrupoproduto, tbencargos, tbgrupoprodutosencargos, tbencargosservicos, tbitemnfeicms,
--   tbentradaestoque, tbentradaestoqueprodutos, tbentradaestoquefaturas, tblotes, tbetiquetas, tbemprestimos,
--   tbemprestimositens.

-- Columns in the order FrmConsulta (TBCLIENTEORCA/TBOSPESQCLIENTE, select *) uses: 6 nomerazao, 39 enderecoweb, 40 emailgeral.
create table if not exists tbclientes (
  codcliente int not null auto_increment primary key,
  naturezajuridica char(1) default '',
  cnpj varchar(20) default '',
  cpf varchar(20) default '',
  inscricaoestadual varchar(60) default '',
  inscricaomunicipal varchar(60) default '',
  nomerazao varchar(60) default '',
  nomefantasia varchar(60) default '',
  sexo char(1) default '',
  datanascimento date,
  nomemae varchar(60) default '',
  nomepai varchar(60) default '',
  cepc varchar(10) default '',
  logradouroc varchar(60) default '',
  bairroc varchar(60) default '',
  numeroc varchar(60) default '',
  complementoc varchar(60) default '',
  ufc char(2) default '',
  cidadec varchar(60) default '',
  caixapostalc varchar(60) default '',
  cepe varchar(10) default '',
  logradouroe varchar(60) default '',
  bairroe varchar(60) default '',
  numeroe varchar(60) default '',
  complementoe varchar(60) default '',
  ufe char(2) default '',
  cidadee varchar(60) default '',
  cepf varchar(10) default '',
  logradourof varchar(60) default '',
  bairrof varchar(60) default '',
  numerof varchar(60) default '',
  complementof varchar(60) default '',
  uff char(2) default '',
  cidadef varchar(60) default '',
  telefonegeral varchar(40) default '',
  telefonefax varchar(40) default '',
  telefonecelular varchar(40) default '',
  codramoatuacao int default 0,
  codtransportadorapref int default 0,
  enderecoweb varchar(100) default '',
  emailgeral varchar(100) default '',
  observacoes text,
  status char(1) default '',
  motivobloqueio varchar(200) default '',
  databloqueio date,
  dataatucadastral date,
  dataanalisecr date,
  codusuarioanalisecr int default 0,
  codcondicoespgto int default 0,
  limitecredito decimal(15,2) default 0,
  limitecreditousado decimal(15,2) default 0,
  usuarioinclusao int default 0,
  datainclusao date,
  dataultimaalteracao date,
  enviartwitter tinyint(1) default 0,
  utilizachamados tinyint(1) default 0,
  tipoatendimento char(1) default '',
  suframa varchar(20) default '',
  codmunibge varchar(10) default '',
  diamesnascimento varchar(5) default '',
  chaveacessoos varchar(30) default '',
  idtipodocumento int default 0,
  usuarioultimaalteracao int default 0
);

create table if not exists tbclientereferencias (
  codclientereferencia int not null auto_increment primary key,
  codcliente int default 0,
  nomereferencia varchar(60) default '',
  tiporeferencia char(1) default '1',
  nomecontato varchar(60) default '',
  departamento varchar(40) default '',
  cargo varchar(40) default '',
  telefone varchar(40) default '',
  email varchar(100) default '',
  tiporeferenciadada char(1) default 'P',
  datacontato date,
  valor decimal(15,2) default 0,
  dataadmissao date
);

create table if not exists tbagenda (
  idagenda int not null auto_increment primary key,
  data date,
  horario varchar(5) default '',
  idos int default 0,
  idchamado int default 0,
  status int default 0,
  observacao text,
  idtecnico int default 0,
  codtipoequipamento int default 0,
  codcliente int default 0
);

create table if not exists tbhorarios (
  idhorario int not null auto_increment primary key,
  horario varchar(5) default '',
  vigenciainicial date,
  vigenciafinal date
);

-- The first three fields stay hidden in the log search (frmConsultaLog).
create table if not exists tblogregistro (
  idlogregistro int not null auto_increment primary key,
  idlog int default 0,
  tabela varchar(60) default '',
  campo varchar(60) default '',
  antes text,
  depois text
);

-- Small tables that only the search form (FrmConsulta) reads through these classes.
create table if not exists tbcores (
  idcor int not null auto_increment primary key,
  descricao varchar(40) default '',
  rgb int default 0
);

create table if not exists tbtamanho (
  idtamanho int not null auto_increment primary key,
  tamanho varchar(20) default ''
);

create table if not exists tbestados (
  idestado int not null auto_increment primary key,
  uf char(2) default '',
  descricao varchar(40) default ''
);

create table if not exists tbpaises (
  idpais int not null auto_increment primary key,
  descricao varchar(60) default ''
);

create table if not exists tbcfop (
  idcfop int not null auto_increment primary key,
  cfop varchar(5) default '',
  descricao varchar(200) default ''
);

create table if not exists tbtipi (
  idtipi int not null auto_increment primary key,
  ncm varchar(10) default '',
  descricao varchar(200) default '',
  aliquota decimal(7,2) default 0
);

-- As tbtribpis.
create table if not exists tbtribcofins (
  idtribcofins int not null auto_increment primary key,
  cst varchar(3) default '',
  descricao varchar(100) default '',
  vbccofins tinyint(1) default 0,
  pcofins tinyint(1) default 0,
  vcofins tinyint(1) default 0,
  qbcprod tinyint(1) default 0,
  valiqprod tinyint(1) default 0,
  idfmlvbccofins int default 0,
  idfmlvcofins int default 0,
  ativo tinyint(1) default 1,
  simplesnacional tinyint(1) default 0,
  tipo int default 0
);

create table if not exists tbtipodocumento (
  idtipodocumento int not null auto_increment primary key,
  descricao varchar(60) default ''
);

create table if not exists tbstatus (
  idstatus int not null auto_increment primary key,
  descricao varchar(60) default ''
);

create table if not exists tbitenschk (
  iditemchk int not null auto_increment primary key,
  codtipoequipamento int default 0,
  descricao varchar(100) default ''
);

create table if not exists tbitensencontrados (
  iditemencontrado int not null auto_increment primary key,
  codtipoequipamento int default 0,
  descricao varchar(100) default ''
);

create table if not exists tbtipoequipamento (
  codtipoequipamento int not null auto_increment primary key,
  descricao varchar(70) default '',
  valor_hora decimal(15,2) default 0,
  tempo_medio decimal(10,2) default 0,
  tempo varchar(10) default '',
  arquivoimagem varchar(255) default ''
);

create table if not exists tbequipamentofabricante (
  idequipamentofabricante int not null auto_increment primary key,
  codtipoequipamento int default 0,
  codfabricante int default 0
);

create table if not exists tbgeneros (
  idgenero int not null auto_increment primary key,
  codigogenero varchar(2) default '',
  descricao varchar(100) default ''
);

-- Product grid: variations (row and column), their items, each product's grid and the unit items.
create table if not exists tbvariacoes (
  idvariacao int not null auto_increment primary key,
  descricao varchar(60) default ''
);

-- Columns in this order: frmVariacoes reads the description by position 2.
create table if not exists tbvariacoesitens (
  idvariacaoitem int not null auto_increment primary key,
  idvariacao int default 0,
  descricao varchar(60) default ''
);

create table if not exists tbprodutosvariacoes (
  idprodutovariacao int not null auto_increment primary key,
  idproduto int default 0,
  idvariacaoitemlinha int default 0,
  idvariacaoitemcoluna int default 0,
  codigodebarras varchar(60) default '',
  referencia varchar(60) default '',
  estoqueatualitem decimal(15,3) default 0,
  valorcustoitem decimal(15,2) default 0,
  valorunitarioitem decimal(15,2) default 0,
  foto01 int default 0
);

create table if not exists tbprodutosgrade (
  idprodutosgrade int not null auto_increment primary key,
  codproduto int default 0,
  numserie varchar(60) default '',
  numlacre varchar(60) default '',
  lote varchar(30) default '',
  codigodebarras varchar(60) default '',
  datavalidade date,
  garantia varchar(30) default '',
  avariado tinyint(1) default 0,
  tamanho varchar(20) default '',
  cor varchar(30) default '',
  datasaida date,
  idorcamento int default 0,
  idorcamentoservprod int default 0
);

-- The description in column 2: frmImpEtiquetasBarras fills the list by that position.
create table if not exists tbsubgrupoproduto (
  codsubgrupoproduto int not null auto_increment primary key,
  codgrupoproduto int default 0,
  descricao varchar(50) default '',
  idgenero int default 0
);

create table if not exists tbencargos (
  idencargo int not null auto_increment primary key,
  descricao varchar(60) default '',
  tipo int default 0,
  tipovencimento int default 0,
  diavencimento int default 0,
  mesvencimento int default 0,
  reembolsavel tinyint(1) default 0
);

create table if not exists tbgrupoprodutosencargos (
  idgrupoprodutoencargo int not null auto_increment primary key,
  codgrupoproduto int default 0,
  idencargo int default 0,
  percentual decimal(7,2) default 0,
  percentualbasedecalculo decimal(7,2) default 0,
  reembolsavel tinyint(1) default 0
);

create table if not exists tbencargosservicos (
  idencargosservicos int not null auto_increment primary key,
  descricao varchar(60) default '',
  percentual decimal(7,2) default 0,
  percentualbasecalc decimal(7,2) default 0
);

create table if not exists tbitemnfeicms (
  iditemnfeicms int not null auto_increment primary key,
  idnfeitens int default 0,
  idtribicms int default 0
);

-- Stock entries (purchase invoices), their products and their bills.
create table if not exists tbentradaestoque (
  identradaestoque int not null auto_increment primary key,
  tipodocumento int default 0,
  numdocumento varchar(20) default '',
  datadocumento date,
  dataexpedicao date,
  idpedido int default 0,
  numcontrolefornecedor varchar(30) default '',
  tipopgtofrete int default 0,
  valorfrete decimal(15,2) default 0,
  placaveiculo varchar(10) default '',
  ufplacaveiculo char(2) default '',
  qtditens decimal(15,3) default 0,
  pesoliquido decimal(15,3) default 0,
  valortotal decimal(15,2) default 0,
  codfornecedor int default 0,
  codtransportadora int default 0,
  id varchar(50) default '',
  dataatualizacaoestoque date,
  dataatualizacaofatura date
);

create table if not exists tbentradaestoqueprodutos (
  identradaestoqueprodutos int not null auto_increment primary key,
  identradaestoque int default 0,
  codproduto int default 0,
  descricao varchar(150) default '',
  codprodfornecedor varchar(20) default '',
  undcompra int default 0,
  ncmsh varchar(10) default '',
  cfop varchar(5) default '',
  qtd decimal(15,3) default 0,
  unitario decimal(15,4) default 0,
  desconto decimal(15,2) default 0,
  total decimal(15,2) default 0,
  bcalcicms decimal(15,2) default 0,
  aliqicms decimal(7,2) default 0,
  valoricms decimal(15,2) default 0,
  bcalcipi decimal(15,2) default 0,
  aliqipi decimal(7,2) default 0,
  valoripi decimal(15,2) default 0
);

create table if not exists tbentradaestoquefaturas (
  identradaestoquefaturas int not null auto_increment primary key,
  identradaestoque int default 0,
  numero varchar(20) default '',
  valor decimal(15,2) default 0,
  vencimento date,
  moradia decimal(15,2) default 0,
  multa decimal(15,2) default 0,
  referentea int default 0
);

-- The description in column 1: the print forms fill the list of models by that position.
create table if not exists tbetiquetas (
  idetiqueta int not null auto_increment primary key,
  descricao varchar(60) default '',
  margemsuperior decimal(10,2) default 0,
  margemlateral decimal(10,2) default 0,
  distanciavertical decimal(10,2) default 0,
  distanciahorizontal decimal(10,2) default 0,
  alturadaetiqueta decimal(10,2) default 0,
  larguradaetiqueta decimal(10,2) default 0,
  alturacb decimal(10,2) default 0,
  larguracb decimal(10,2) default 0,
  etiquetaporlinha int default 0,
  linhasporpagina int default 0,
  alturapapel decimal(10,2) default 0,
  largurapapel decimal(10,2) default 0,
  uso int default 0,
  c1 int default 0,
  c2 int default 0,
  c3 int default 0,
  c4 int default 0,
  c5 int default 0,
  c6 int default 0,
  nf1 varchar(40) default '',
  nf2 varchar(40) default '',
  nf3 varchar(40) default '',
  nf4 varchar(40) default '',
  nf5 varchar(40) default '',
  nf6 varchar(40) default '',
  tf1 decimal(10,2) default 0,
  tf2 decimal(10,2) default 0,
  tf3 decimal(10,2) default 0,
  tf4 decimal(10,2) default 0,
  tf5 decimal(10,2) default 0,
  tf6 decimal(10,2) default 0,
  bf1 tinyint(1) default 0,
  bf2 tinyint(1) default 0,
  bf3 tinyint(1) default 0,
  bf4 tinyint(1) default 0,
  bf5 tinyint(1) default 0,
  bf6 tinyint(1) default 0
);

create table if not exists tblotes (
  idlote int not null auto_increment primary key,
  numerolote varchar(30) default '',
  codproduto int default 0,
  codfornecedor int default 0,
  dataaquisicao date,
  datafabricacao date,
  datavalidade date,
  numeronfe varchar(20) default '',
  localizacao varchar(60) default '',
  qtdadquirida decimal(15,3) default 0,
  prazoaviso int default 0,
  ativo tinyint(1) default 1
);

create table if not exists tbemprestimos (
  idemprestimo int not null auto_increment primary key,
  codcliente int default 0,
  data date
);

create table if not exists tbemprestimositens (
  idemprestimoitem int not null auto_increment primary key,
  idemprestimo int default 0,
  codproduto int default 0,
  qtd decimal(15,3) default 0,
  qtddevolvida decimal(15,3) default 0,
  datadevolucao date
);
