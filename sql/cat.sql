-- Schema of database cat (MariaDB), run inside database cat: mysql ... cat < sql/cat.sql
-- Tables, columns and types come from the SQL that src/ builds over cat. and from the cln classes
-- that read and write each table. Ids the code reads back after an insert are AUTO_INCREMENT; every
-- other column has a default so that the code's inserts, which leave columns out, work; dates and
-- blobs default to NULL. Booleans are TINYINT(1) (formatoBoleano writes 1/0). No foreign keys.
--
-- Left to sql/cat-cadastros.sql and sql/cat-movimentos.sql (the data classes written with them):
--   tbclientes, tbclientereferencias, tbagenda, tbhorarios, tblogregistro, tbcores, tbtamanho,
--   tbestados, tbpaises, tbcfop, tbtipi, tbtribcofins, tbtipodocumento, tbstatus, tbitenschk,
--   tbitensencontrados, tbtipoequipamento, tbequipamentofabricante, tbgeneros, tbvariacoes,
--   tbvariacoesitens, tbprodutosgrade, tbprodutosvariacoes, tbsubgrupoproduto,
--   tbgrupoprodutosencargos, tbencargos, tbencargosservicos, tbitemnfeicms, tbentradaestoque,
--   tbentradaestoqueprodutos, tbentradaestoquefaturas, tblotes, tbetiquetas, tbemprestimos,
--   tbemprestimositens, tborcamentos, tborcamentositens, tborcamentosformaspg, tborcamentosserv,
--   tborcamentosservprod, tbosadiantamentosfpg, tbosintervencoes, tboscliente, tbospreventivas,
--   tbhistorico, tbchamados, tbclientecontratos, tbclientecontratoitens, tbcodserv, tbcodservpecas,
--   tbcondicoespgto, tbcondicionantes, tbcontacorrente, tbcaixa, tbcaixamovimento, tbcaixadetalhes,
--   tbcodcontabil, tbvales, tbcomissoes.
-- Not in cat: tbpromocoes, tbpromocoesclick, tbregistrocat (promotion server of frmBanners),
-- tbcomunicacao (basecomunicacao, frmLogin), tbvideos (tutoriaisdb, frmvideotutoriais).

-- Permissions per user and form (clnAlcada); the flags are numbers (EditarGrid writes them unquoted).
CREATE TABLE tbalcada (
  idalcada INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  codusuario INT NULL DEFAULT 0,
  idformulario INT NULL DEFAULT 0,
  nomeform VARCHAR(100) NULL DEFAULT '',
  acessar INT NULL DEFAULT 0,
  incluir INT NULL DEFAULT 0,
  alterar INT NULL DEFAULT 0,
  excluir INT NULL DEFAULT 0,
  imprimir INT NULL DEFAULT 0,
  outro INT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbalcadasgrupo (
  idalcadagrupo INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idgrupousuario INT NULL DEFAULT 0,
  idformulario INT NULL DEFAULT 0,
  acessar INT NULL DEFAULT 0,
  incluir INT NULL DEFAULT 0,
  alterar INT NULL DEFAULT 0,
  excluir INT NULL DEFAULT 0,
  imprimir INT NULL DEFAULT 0,
  outro INT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbalmoxarifados (
  idalmoxarifado INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  nome VARCHAR(150) NULL DEFAULT '',
  cnpj VARCHAR(30) NULL DEFAULT '',
  inscricaoestadual VARCHAR(30) NULL DEFAULT '',
  logradouro VARCHAR(255) NULL DEFAULT '',
  numero VARCHAR(30) NULL DEFAULT '',
  bairro VARCHAR(100) NULL DEFAULT '',
  complemento VARCHAR(100) NULL DEFAULT '',
  cep VARCHAR(30) NULL DEFAULT '',
  codmunibge VARCHAR(30) NULL DEFAULT '',
  telefone VARCHAR(30) NULL DEFAULT '',
  municipio VARCHAR(100) NULL DEFAULT '',
  uf VARCHAR(2) NULL DEFAULT '',
  ativo TINYINT(1) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbavisodebaixa (
  idaviso INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idcodbaixa INT NULL DEFAULT 0,
  descricao VARCHAR(150) NULL DEFAULT '',
  data DATE NULL DEFAULT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbbackups (
  idbackup INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  data DATE NULL DEFAULT NULL,
  localbackup VARCHAR(255) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- EncheCombo(cbo, "tbbancos", "numbanco", 0, 1) lists column 1, which BuscaCodigoLabel then looks up as numbanco.
CREATE TABLE tbbancos (
  codbanco INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  numbanco VARCHAR(10) NULL DEFAULT '',
  descricao VARCHAR(150) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Code/description tables of FrmTabelas and of tbcodserv (defeito, solucao, causa) and of frmAvisodebaixa (tbcodbaixa).
CREATE TABLE tbcausas (
  idcausa INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricao VARCHAR(150) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbcep (
  cep VARCHAR(10) NOT NULL PRIMARY KEY,
  municipio VARCHAR(100) NULL DEFAULT '',
  descricao VARCHAR(150) NULL DEFAULT '',
  uf VARCHAR(2) NULL DEFAULT '',
  tipologra VARCHAR(50) NULL DEFAULT '',
  bairrosetor VARCHAR(100) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbchamadositens (
  idchamadositens INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idchamado INT NULL DEFAULT 0,
  codtipoequipamento INT NULL DEFAULT 0,
  iddefeitoreclamado INT NULL DEFAULT 0,
  idclientecontratoitem INT NULL DEFAULT 0,
  descdefeitoreclamado TEXT NULL DEFAULT '',
  iddefeitoconstatado INT NULL DEFAULT 0,
  descdefeitoconstatado TEXT NULL DEFAULT '',
  equipamentotrazido TINYINT(1) NULL DEFAULT 0,
  tensao VARCHAR(100) NULL DEFAULT '',
  nrserie VARCHAR(100) NULL DEFAULT '',
  nrpatrimonio VARCHAR(100) NULL DEFAULT '',
  placa VARCHAR(30) NULL DEFAULT '',
  qtdacessorios INT NULL DEFAULT 0,
  descacessorios TEXT NULL DEFAULT '',
  nrlacre VARCHAR(100) NULL DEFAULT '',
  valorcobrado DECIMAL(15,4) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbclientecontatos (
  codclientecontato INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  codcliente INT NULL DEFAULT 0,
  nomecontato VARCHAR(150) NULL DEFAULT '',
  departamento VARCHAR(100) NULL DEFAULT '',
  telefone VARCHAR(30) NULL DEFAULT '',
  cargo VARCHAR(100) NULL DEFAULT '',
  email VARCHAR(255) NULL DEFAULT '',
  apelido VARCHAR(100) NULL DEFAULT '',
  email_cobranca TINYINT(1) NULL DEFAULT 0,
  email_orcamento TINYINT(1) NULL DEFAULT 0,
  email_andamento TINYINT(1) NULL DEFAULT 0,
  sms_cobranca TINYINT(1) NULL DEFAULT 0,
  sms_orcamento TINYINT(1) NULL DEFAULT 0,
  sms_andamento TINYINT(1) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbcodbaixa (
  idcodbaixa INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricao VARCHAR(150) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbcomandosgaveta (
  idcomandogaveta INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricao VARCHAR(100) NULL DEFAULT '',
  comando1 VARCHAR(255) NULL DEFAULT '',
  comando2 VARCHAR(255) NULL DEFAULT '',
  comando3 VARCHAR(255) NULL DEFAULT '',
  comando4 VARCHAR(255) NULL DEFAULT '',
  comando5 VARCHAR(255) NULL DEFAULT '',
  comando6 VARCHAR(255) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbdefeitos (
  iddefeito INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricao VARCHAR(150) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbdepartamento (
  coddepartamento INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricao VARCHAR(150) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbecf (
  idecf INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  numserie VARCHAR(100) NULL DEFAULT '',
  numcaixa INT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbecfcupom (
  idecfcupom INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idecf INT NULL DEFAULT 0,
  numero INT NULL DEFAULT 0,
  acrescimo DECIMAL(15,4) NULL DEFAULT 0,
  desconto DECIMAL(15,4) NULL DEFAULT 0,
  data DATE NULL DEFAULT NULL,
  subtotal DECIMAL(15,4) NULL DEFAULT 0,
  status VARCHAR(30) NULL DEFAULT '',
  codcliente INT NULL DEFAULT 0,
  codusuario INT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbecfcupomitem (
  ecfcupomitem INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idecfcupom INT NULL DEFAULT 0,
  codproduto INT NULL DEFAULT 0,
  numerosequencial INT NULL DEFAULT 0,
  quantidade DECIMAL(15,4) NULL DEFAULT 0,
  valorunitario DECIMAL(15,4) NULL DEFAULT 0,
  acrescimo DECIMAL(15,4) NULL DEFAULT 0,
  desconto DECIMAL(15,4) NULL DEFAULT 0,
  valoraliquota DECIMAL(15,4) NULL DEFAULT 0,
  tipoaliquota VARCHAR(30) NULL DEFAULT '',
  status VARCHAR(30) NULL DEFAULT '',
  totalrateio DECIMAL(15,4) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbentidades (
  id_entidade INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ds_entidade VARCHAR(100) NULL DEFAULT '',
  nm_database VARCHAR(100) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Labels waiting to be printed (clnImpEtiquetaOS, clnImpEtiquetaProduto).
CREATE TABLE tbetiquetastmp (
  idetiquetatmp INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idos INT NULL DEFAULT 0,
  codproduto INT NULL DEFAULT 0,
  idprodutovariacao INT NULL DEFAULT 0,
  qtd DECIMAL(15,4) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- logo: the image bytes that retornaBlobDeArquivoMy reads (frmImp.4).
CREATE TABLE tbfabricante (
  codfabricante INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  nomefabricante VARCHAR(150) NULL DEFAULT '',
  imagempadrao VARCHAR(255) NULL DEFAULT '',
  arquivoimagem VARCHAR(255) NULL DEFAULT '',
  logo LONGBLOB NULL DEFAULT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- logo: the image bytes that retornaBlobDeArquivoMy reads (frmQrcodePix).
CREATE TABLE tbformaefetivapg (
  idformaefetivapg INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricao VARCHAR(150) NULL DEFAULT '',
  imagempadrao VARCHAR(255) NULL DEFAULT '',
  arquivoimagem VARCHAR(255) NULL DEFAULT '',
  boleto TINYINT(1) NULL DEFAULT 0,
  pix TINYINT(1) NULL DEFAULT 0,
  numbanco VARCHAR(100) NULL DEFAULT '',
  numconvenio VARCHAR(100) NULL DEFAULT '',
  codempresa VARCHAR(100) NULL DEFAULT '',
  carteira VARCHAR(100) NULL DEFAULT '',
  instrucoes TEXT NULL DEFAULT '',
  agencia VARCHAR(100) NULL DEFAULT '',
  idleiauteboleto INT NULL DEFAULT 0,
  logo LONGBLOB NULL DEFAULT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbformapgtoitens (
  idformapgtoitens INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  codcondicoespgto INT NULL DEFAULT 0,
  idformaefetivapg INT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Forms that permissions refer to (clnFormularios keeps the option flags as text).
CREATE TABLE tbformularios (
  idformulario INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricaoform VARCHAR(150) NULL DEFAULT '',
  nomeform VARCHAR(100) NULL DEFAULT '',
  sistema VARCHAR(50) NULL DEFAULT '',
  tipo VARCHAR(20) NULL DEFAULT '',
  incluir VARCHAR(10) NULL DEFAULT '',
  alterar VARCHAR(10) NULL DEFAULT '',
  excluir VARCHAR(10) NULL DEFAULT '',
  imprimir VARCHAR(10) NULL DEFAULT '',
  outro VARCHAR(10) NULL DEFAULT '',
  descricaooutro VARCHAR(150) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbformulas (
  idformula INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricao VARCHAR(150) NULL DEFAULT '',
  uso INT NULL DEFAULT 0,
  formula TEXT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbfornecedorcontatos (
  codfornecedorcontato INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  codfornecedor INT NULL DEFAULT 0,
  nomecontato VARCHAR(150) NULL DEFAULT '',
  departamento VARCHAR(100) NULL DEFAULT '',
  telefone VARCHAR(30) NULL DEFAULT '',
  cargo VARCHAR(100) NULL DEFAULT '',
  email VARCHAR(255) NULL DEFAULT '',
  apelido VARCHAR(100) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- EncheComboCondicao(..., "tbfornecedores", "nomerazao", 0, 6, ...) shows column 6 (nomerazao).
CREATE TABLE tbfornecedores (
  codfornecedor INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  naturezajuridica VARCHAR(100) NULL DEFAULT '',
  cnpj VARCHAR(30) NULL DEFAULT '',
  cpf VARCHAR(30) NULL DEFAULT '',
  inscricaoestadual VARCHAR(30) NULL DEFAULT '',
  inscricaomunicipal VARCHAR(30) NULL DEFAULT '',
  nomerazao VARCHAR(150) NULL DEFAULT '',
  nomefantasia VARCHAR(150) NULL DEFAULT '',
  cep VARCHAR(30) NULL DEFAULT '',
  logradouro VARCHAR(255) NULL DEFAULT '',
  bairro VARCHAR(100) NULL DEFAULT '',
  numero VARCHAR(30) NULL DEFAULT '',
  complemento VARCHAR(100) NULL DEFAULT '',
  uf VARCHAR(2) NULL DEFAULT '',
  cidade VARCHAR(100) NULL DEFAULT '',
  caixapostal VARCHAR(100) NULL DEFAULT '',
  telefonegeral VARCHAR(30) NULL DEFAULT '',
  telefonefax VARCHAR(30) NULL DEFAULT '',
  telefonecelular VARCHAR(30) NULL DEFAULT '',
  codmunibge VARCHAR(30) NULL DEFAULT '',
  prazomedioentrega INT NULL DEFAULT 0,
  comissaomediaconsig DECIMAL(15,4) NULL DEFAULT 0,
  multamediaatraso DECIMAL(15,4) NULL DEFAULT 0,
  jurosmedioatraso DECIMAL(15,4) NULL DEFAULT 0,
  codramoatuacao INT NULL DEFAULT 0,
  codtransportadorapref INT NULL DEFAULT 0,
  codcondicoespgto INT NULL DEFAULT 0,
  enderecoweb VARCHAR(255) NULL DEFAULT '',
  emailgeral VARCHAR(255) NULL DEFAULT '',
  observacoes TEXT NULL DEFAULT '',
  status VARCHAR(30) NULL DEFAULT '',
  motivobloqueio VARCHAR(100) NULL DEFAULT '',
  databloqueio DATE NULL DEFAULT NULL,
  dataatucadastral DATE NULL DEFAULT NULL,
  usuarioinclusao INT NULL DEFAULT 0,
  transportadora TINYINT(1) NULL DEFAULT 0,
  datainclusao DATE NULL DEFAULT NULL,
  usuarioultimaalteracao INT NULL DEFAULT 0,
  suframa VARCHAR(100) NULL DEFAULT '',
  dataultimaalteracao DATE NULL DEFAULT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- imagempadrao2: the image bytes (gravaBlobDeArquivoMy / retornaBlobDeArquivoMy, frmGrupoProduto).
CREATE TABLE tbgrupoproduto (
  codgrupoproduto INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricao VARCHAR(150) NULL DEFAULT '',
  imagempadrao VARCHAR(255) NULL DEFAULT '',
  arquivoimagem VARCHAR(255) NULL DEFAULT '',
  imagempadrao2 LONGBLOB NULL DEFAULT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbgrupousuarios (
  idgrupousuario INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricao VARCHAR(100) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Images of every entity (entidade = table name, identidade = its code, ordem = slot); logo holds the bytes
-- (gravaBlobDeArquivoMyTbImagens, retornaBlobDeArquivoMy, retornaBlobDeArquivoImagemMyEmStream).
CREATE TABLE tbimagens (
  imagemid INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  imagempadrao VARCHAR(255) NULL DEFAULT '',
  arquivoimagem VARCHAR(255) NULL DEFAULT '',
  entidade VARCHAR(100) NULL DEFAULT '',
  identidade INT NULL DEFAULT 0,
  legenda VARCHAR(255) NULL DEFAULT '',
  momento INT NULL DEFAULT 0,
  ordem INT NULL DEFAULT 0,
  logo LONGBLOB NULL DEFAULT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbimportacaosis (
  id_importacaosis INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  id_sistema_origem INT NULL DEFAULT 0,
  id_sistema_destino INT NULL DEFAULT 0,
  id_entidade_origem INT NULL DEFAULT 0,
  id_entidade_destino INT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbimportacaosisdet (
  id_importacaosisdet INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  id_importacaosis INT NULL DEFAULT 0,
  sequencia VARCHAR(100) NULL DEFAULT '',
  id_propriedade_origem INT NULL DEFAULT 0,
  id_propriedade_destino INT NULL DEFAULT 0,
  posicao_inicial INT NULL DEFAULT 0,
  posicao_final INT NULL DEFAULT 0,
  embranco TINYINT(1) NULL DEFAULT 0,
  valorfixo VARCHAR(100) NULL DEFAULT '',
  tipoderegistro VARCHAR(30) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbitemnfecofins (
  iditemnfecofins INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idnfeitens INT NULL DEFAULT 0,
  idtribcofins INT NULL DEFAULT 0,
  tipocalccofinsprod INT NULL DEFAULT 0,
  tipocalcsttribtcofins INT NULL DEFAULT 0,
  vbccofins DECIMAL(15,4) NULL DEFAULT 0,
  pcofins DECIMAL(15,4) NULL DEFAULT 0,
  valiqprodcofins DECIMAL(15,4) NULL DEFAULT 0,
  qbcprodcofins DECIMAL(15,4) NULL DEFAULT 0,
  datainicio DATE NULL DEFAULT NULL,
  datafinal DATE NULL DEFAULT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tblog (
  idlog INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  usuario VARCHAR(50) NULL DEFAULT '',
  nomeusuario VARCHAR(150) NULL DEFAULT '',
  estacao VARCHAR(100) NULL DEFAULT '',
  data DATE NULL DEFAULT NULL,
  horario VARCHAR(30) NULL DEFAULT '',
  formulario VARCHAR(100) NULL DEFAULT '',
  nomeform VARCHAR(150) NULL DEFAULT '',
  acao INT NULL DEFAULT 0,
  descoutraacao TEXT NULL DEFAULT '',
  idregistro INT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbmarcamodelo (
  codmarcamodelo INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  codfabricante INT NULL DEFAULT 0,
  descricao VARCHAR(150) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbmetodoformpreco (
  codmetodoformpreco INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricao VARCHAR(150) NULL DEFAULT '',
  detalhamento TEXT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbmotivosnaprov (
  idmotivonaprov INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricao VARCHAR(150) NULL DEFAULT '',
  inviavel INT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- EncheComboCondicao(txtCidade, "tbmunicipio", "descricao", 1, 2, ...) reads columns 1 (code) and 2 (name);
-- FrmConsulta (TBMUNICIPIO) hands columns 1 (code) and 3 (coduf) to frmMunicipio.
CREATE TABLE tbmunicipio (
  siglauf VARCHAR(2) NULL DEFAULT '',
  codmunibge VARCHAR(10) NOT NULL PRIMARY KEY,
  descricao VARCHAR(150) NULL DEFAULT '',
  coduf VARCHAR(2) NULL DEFAULT '',
  nomeuf VARCHAR(50) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbnfeitens (
  idnfeitens INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idnfe INT NULL DEFAULT 0,
  idorcamentositens INT NULL DEFAULT 0,
  cprod VARCHAR(100) NULL DEFAULT '',
  cean VARCHAR(100) NULL DEFAULT '',
  xprod VARCHAR(150) NULL DEFAULT '',
  ncm VARCHAR(30) NULL DEFAULT '',
  extipi VARCHAR(100) NULL DEFAULT '',
  cfop VARCHAR(30) NULL DEFAULT '',
  ucom VARCHAR(100) NULL DEFAULT '',
  qcom DECIMAL(15,4) NULL DEFAULT 0,
  vuncom DECIMAL(15,4) NULL DEFAULT 0,
  ceantrib VARCHAR(100) NULL DEFAULT '',
  utrib VARCHAR(100) NULL DEFAULT '',
  qtrib DECIMAL(15,4) NULL DEFAULT 0,
  vuntrib DECIMAL(15,4) NULL DEFAULT 0,
  vfrete DECIMAL(15,4) NULL DEFAULT 0,
  vseg DECIMAL(15,4) NULL DEFAULT 0,
  vdesc DECIMAL(15,4) NULL DEFAULT 0,
  voutro DECIMAL(15,4) NULL DEFAULT 0,
  indtot INT NULL DEFAULT 0,
  vbcii DECIMAL(15,4) NULL DEFAULT 0,
  vdespadu DECIMAL(15,4) NULL DEFAULT 0,
  vii DECIMAL(15,4) NULL DEFAULT 0,
  viof DECIMAL(15,4) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbnfetransporte (
  idnfetransporte INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idnfe INT NULL DEFAULT 0,
  codfornecedor INT NULL DEFAULT 0,
  vserv DECIMAL(15,4) NULL DEFAULT 0,
  vbcret DECIMAL(15,4) NULL DEFAULT 0,
  picmsret DECIMAL(15,4) NULL DEFAULT 0,
  vicmsret DECIMAL(15,4) NULL DEFAULT 0,
  cfop VARCHAR(30) NULL DEFAULT '',
  cmunfg VARCHAR(30) NULL DEFAULT '',
  placa VARCHAR(30) NULL DEFAULT '',
  uf VARCHAR(2) NULL DEFAULT '',
  rntc VARCHAR(30) NULL DEFAULT '',
  placareboque VARCHAR(30) NULL DEFAULT '',
  ufreboque VARCHAR(2) NULL DEFAULT '',
  uficmstrans VARCHAR(2) NULL DEFAULT '',
  rntcreboque VARCHAR(30) NULL DEFAULT '',
  vagao VARCHAR(100) NULL DEFAULT '',
  balsa VARCHAR(100) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbnfevolumes (
  idvolume INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idnfe INT NULL DEFAULT 0,
  item INT NULL DEFAULT 0,
  esp VARCHAR(100) NULL DEFAULT '',
  marca VARCHAR(100) NULL DEFAULT '',
  nvol VARCHAR(100) NULL DEFAULT '',
  pesol DECIMAL(15,4) NULL DEFAULT 0,
  pesob DECIMAL(15,4) NULL DEFAULT 0,
  nlacre VARCHAR(100) NULL DEFAULT '',
  qvol INT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tborcamentosservfpg (
  idorcamentosservfpg INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idorcamentoserv INT NULL DEFAULT 0,
  codformapgto INT NULL DEFAULT 0,
  valor DECIMAL(15,4) NULL DEFAULT 0,
  troco DECIMAL(15,4) NULL DEFAULT 0,
  numch VARCHAR(100) NULL DEFAULT '',
  banco VARCHAR(100) NULL DEFAULT '',
  numautorizacao VARCHAR(100) NULL DEFAULT '',
  supervisor INT NULL DEFAULT 0,
  endosocartao VARCHAR(100) NULL DEFAULT '',
  validadecartao DATE NULL DEFAULT NULL,
  vencimentoch DATE NULL DEFAULT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tborcamentosservitens (
  idorcamentoservitem INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idorcamentoserv INT NULL DEFAULT 0,
  item INT NULL DEFAULT 0,
  coditem INT NULL DEFAULT 0,
  qtd DECIMAL(15,4) NULL DEFAULT 0,
  codund INT NULL DEFAULT 0,
  desconto DECIMAL(15,4) NULL DEFAULT 0,
  unitario DECIMAL(15,4) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Service orders; clnOs.BuscarCod reads AUTO_INCREMENT of this table from information_schema.
CREATE TABLE tbos (
  idos INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idchamado INT NULL DEFAULT 0,
  idrat INT NULL DEFAULT 0,
  codcliente INT NULL DEFAULT 0,
  nomecontato VARCHAR(150) NULL DEFAULT '',
  telefonecontato VARCHAR(30) NULL DEFAULT '',
  emailcontato VARCHAR(255) NULL DEFAULT '',
  idformaefetivapg INT NULL DEFAULT 0,
  idclientecontratoitem INT NULL DEFAULT 0,
  valorrecebido DECIMAL(15,4) NULL DEFAULT 0,
  adiantamento DECIMAL(15,4) NULL DEFAULT 0,
  horimetro DECIMAL(15,4) NULL DEFAULT 0,
  entregaautorizadap INT NULL DEFAULT 0,
  idstatus INT NULL DEFAULT 0,
  selecao TINYINT(1) NULL DEFAULT 0,
  codtipoequipamento INT NULL DEFAULT 0,
  codfabricante INT NULL DEFAULT 0,
  descfabricante VARCHAR(100) NULL DEFAULT '',
  codmarcamodelo INT NULL DEFAULT 0,
  descmarca VARCHAR(100) NULL DEFAULT '',
  nrserie VARCHAR(100) NULL DEFAULT '',
  nrpatrimonio VARCHAR(100) NULL DEFAULT '',
  qtdacessorios INT NULL DEFAULT 0,
  descacessorios TEXT NULL DEFAULT '',
  iddefeito INT NULL DEFAULT 0,
  descdefeito TEXT NULL DEFAULT '',
  horarioentrada VARCHAR(30) NULL DEFAULT '',
  horarioentrega VARCHAR(30) NULL DEFAULT '',
  dataentrada DATE NULL DEFAULT NULL,
  garantiaos TINYINT(1) NULL DEFAULT 0,
  tensaochegada VARCHAR(100) NULL DEFAULT '',
  hodometro INT NULL DEFAULT 0,
  niveltanque VARCHAR(100) NULL DEFAULT '',
  laboratorio TINYINT(1) NULL DEFAULT 0,
  pegonocampo TINYINT(1) NULL DEFAULT 0,
  entregarnocampo TINYINT(1) NULL DEFAULT 0,
  prometidopara DATE NULL DEFAULT NULL,
  valorhora DECIMAL(15,4) NULL DEFAULT 0,
  totalservicos DECIMAL(15,4) NULL DEFAULT 0,
  totalpecas DECIMAL(15,4) NULL DEFAULT 0,
  servicoexecutado TEXT NULL DEFAULT '',
  laudo TEXT NULL DEFAULT '',
  garantiaemdias INT NULL DEFAULT 0,
  desconto DECIMAL(15,4) NULL DEFAULT 0,
  idosgarantia INT NULL DEFAULT 0,
  observacoes TEXT NULL DEFAULT '',
  distanciadeslocamento DECIMAL(15,4) NULL DEFAULT 0,
  localidade VARCHAR(100) NULL DEFAULT '',
  imei VARCHAR(100) NULL DEFAULT '',
  anomodelo VARCHAR(100) NULL DEFAULT '',
  campo01 VARCHAR(100) NULL DEFAULT '',
  campo02 VARCHAR(100) NULL DEFAULT '',
  campo03 VARCHAR(100) NULL DEFAULT '',
  campo04 VARCHAR(100) NULL DEFAULT '',
  campo05 VARCHAR(100) NULL DEFAULT '',
  campo06 VARCHAR(100) NULL DEFAULT '',
  rotulo01 VARCHAR(100) NULL DEFAULT '',
  rotulo02 VARCHAR(100) NULL DEFAULT '',
  rotulo03 VARCHAR(100) NULL DEFAULT '',
  rotulo04 VARCHAR(100) NULL DEFAULT '',
  rotulo05 VARCHAR(100) NULL DEFAULT '',
  rotulo06 VARCHAR(100) NULL DEFAULT '',
  operadora VARCHAR(100) NULL DEFAULT '',
  pindesbloqueio VARCHAR(100) NULL DEFAULT '',
  numero VARCHAR(30) NULL DEFAULT '',
  numeronfcompra VARCHAR(100) NULL DEFAULT '',
  datanfcompra DATE NULL DEFAULT NULL,
  placa VARCHAR(30) NULL DEFAULT '',
  cor VARCHAR(100) NULL DEFAULT '',
  avarias TEXT NULL DEFAULT '',
  numeronfprodutos INT NULL DEFAULT 0,
  numeronfservicos INT NULL DEFAULT 0,
  datanfprodutos DATE NULL DEFAULT NULL,
  datanfservicos DATE NULL DEFAULT NULL,
  servicoautorizado TINYINT(1) NULL DEFAULT 0,
  usuarioinclusao INT NULL DEFAULT 0,
  datainclusao DATE NULL DEFAULT NULL,
  statusdaos VARCHAR(100) NULL DEFAULT '',
  aprovado TINYINT(1) NULL DEFAULT 0,
  cnpjcomprador VARCHAR(30) NULL DEFAULT '',
  cnpjrevenda VARCHAR(30) NULL DEFAULT '',
  cpfcomprador VARCHAR(100) NULL DEFAULT '',
  dataaprovacao DATE NULL DEFAULT NULL,
  dataconclusao DATE NULL DEFAULT NULL,
  dataentrega DATE NULL DEFAULT NULL,
  datasaida DATE NULL DEFAULT NULL,
  dataultimaalteracao DATE NULL DEFAULT NULL,
  entreguenocampo TINYINT(1) NULL DEFAULT 0,
  entreguepara VARCHAR(100) NULL DEFAULT '',
  entreguepor INT NULL DEFAULT 0,
  motivonaoaprovacao INT NULL DEFAULT 0,
  nomecomprador VARCHAR(150) NULL DEFAULT '',
  nomerevenda VARCHAR(150) NULL DEFAULT '',
  pagonaentrega TINYINT(1) NULL DEFAULT 0,
  prazogarantiaautorizada INT NULL DEFAULT 0,
  telefonecomprador VARCHAR(30) NULL DEFAULT '',
  usuarioultimaalteracao INT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- One row of settings (idparametro = 1), a column per property of clnParametros.
SET NAMES utf8mb4;
CREATE TABLE tbparametros (
  idparametro INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  nomerazao VARCHAR(150) NULL DEFAULT '',
  nomefantasia VARCHAR(150) NULL DEFAULT '',
  logradouro VARCHAR(255) NULL DEFAULT '',
  numero VARCHAR(30) NULL DEFAULT '',
  bairro VARCHAR(100) NULL DEFAULT '',
  complemento VARCHAR(100) NULL DEFAULT '',
  cnpj VARCHAR(30) NULL DEFAULT '',
  cpf VARCHAR(30) NULL DEFAULT '',
  cep VARCHAR(30) NULL DEFAULT '',
  uf VARCHAR(2) NULL DEFAULT '',
  codmunibge VARCHAR(30) NULL DEFAULT '',
  telefone VARCHAR(30) NULL DEFAULT '',
  fax VARCHAR(30) NULL DEFAULT '',
  inscestadual VARCHAR(100) NULL DEFAULT '',
  inscmunicipal VARCHAR(100) NULL DEFAULT '',
  emailprincipal VARCHAR(255) NULL DEFAULT '',
  siteweb VARCHAR(255) NULL DEFAULT '',
  codnatjuridica VARCHAR(100) NULL DEFAULT '',
  cnaeprincipal VARCHAR(100) NULL DEFAULT '',
  logo INT NULL DEFAULT 0,
  creditoipi TINYINT(1) NULL DEFAULT 0,
  mostrartensao TINYINT(1) NULL DEFAULT 0,
  permitirinclusaoprodutoserv TINYINT(1) NULL DEFAULT 0,
  permitirinclusaoprodutoorc TINYINT(1) NULL DEFAULT 0,
  mostrarimei TINYINT(1) NULL DEFAULT 0,
  mostrarnumero TINYINT(1) NULL DEFAULT 0,
  mostraroperadora TINYINT(1) NULL DEFAULT 0,
  mostrarhodometro TINYINT(1) NULL DEFAULT 0,
  mostrarnivelcomb TINYINT(1) NULL DEFAULT 0,
  mostraravarias TINYINT(1) NULL DEFAULT 0,
  mostrarplaca TINYINT(1) NULL DEFAULT 0,
  mostrarhorimetro TINYINT(1) NULL DEFAULT 0,
  bloqorcamentoestoquezero TINYINT(1) NULL DEFAULT 0,
  bloqvendaestoquezero TINYINT(1) NULL DEFAULT 0,
  permitirvendaaprazoconsumidor TINYINT(1) NULL DEFAULT 0,
  cupomclassico TINYINT(1) NULL DEFAULT 0,
  mostrarlogocupom TINYINT(1) NULL DEFAULT 0,
  cupomclassicoos TINYINT(1) NULL DEFAULT 0,
  mostrarqrcodecupom TINYINT(1) NULL DEFAULT 0,
  aliqirrf DECIMAL(15,4) NULL DEFAULT 0,
  mostraranomodelo TINYINT(1) NULL DEFAULT 0,
  solicitarsenhavendedor TINYINT(1) NULL DEFAULT 0,
  aliqpis DECIMAL(15,4) NULL DEFAULT 0,
  aliqcofins DECIMAL(15,4) NULL DEFAULT 0,
  aliqcontribsocial DECIMAL(15,4) NULL DEFAULT 0,
  enquadfederal VARCHAR(100) NULL DEFAULT '',
  formatributacao INT NULL DEFAULT 0,
  enquadestadual VARCHAR(100) NULL DEFAULT '',
  servperf INT NULL DEFAULT 0,
  sysperf VARCHAR(100) NULL DEFAULT '',
  prestaservicos TINYINT(1) NULL DEFAULT 0,
  substitutotributariomunicipal TINYINT(1) NULL DEFAULT 0,
  dms TINYINT(1) NULL DEFAULT 0,
  ecf TINYINT(1) NULL DEFAULT 0,
  usalistadeservicos TINYINT(1) NULL DEFAULT 0,
  aliquotaissqnpadrao DECIMAL(15,4) NULL DEFAULT 0,
  reterinssentrada TINYINT(1) NULL DEFAULT 0,
  reterinsssaida TINYINT(1) NULL DEFAULT 0,
  versaosistema VARCHAR(100) NULL DEFAULT '',
  versaobanco VARCHAR(100) NULL DEFAULT '',
  validarcpfcnpj TINYINT(1) NULL DEFAULT 0,
  fatorsegurancaestoque DECIMAL(15,4) NULL DEFAULT 0,
  qtdmaximaparcelas INT NULL DEFAULT 0,
  pathrelatorios VARCHAR(255) NULL DEFAULT '',
  pathimagens VARCHAR(255) NULL DEFAULT '',
  rptos VARCHAR(255) NULL DEFAULT '',
  rptorcservicos VARCHAR(255) NULL DEFAULT '',
  rptorcvendas VARCHAR(255) NULL DEFAULT '',
  rptcompvendas VARCHAR(255) NULL DEFAULT '',
  rptnfservicos VARCHAR(255) NULL DEFAULT '',
  rptnfm1 VARCHAR(255) NULL DEFAULT '',
  msgrptos TEXT NULL DEFAULT '',
  msginfoadicionais TEXT NULL DEFAULT '',
  msgtermoresp TEXT NULL DEFAULT '',
  msgrptorcservicos TEXT NULL DEFAULT '',
  msgrptorcvendas TEXT NULL DEFAULT '',
  msgrptcompvendas TEXT NULL DEFAULT '',
  msgrptcompentrega TEXT NULL DEFAULT '',
  msggarantia TEXT NULL DEFAULT '',
  -- Message models that geraMensagem fills in: a new database ships plain ones, as the senders
  -- expect a message (an empty model gives none).
  emailorcamento VARCHAR(255) NULL DEFAULT 'Prezado(a) #Cliente#,#CR##CR#Segue o orçamento nº #Número#, no valor total de R$ #Total#.#CR#Consulte-o em #LinkOS# com a chave #ChaveWeb#.',
  emailcobranca VARCHAR(255) NULL DEFAULT 'Prezado(a) #Cliente#,#CR##CR#Lembramos a conta #Histórico#, de R$ #Total#, com vencimento em #Vencimento#.#CR#Se já foi paga, desconsidere esta mensagem.',
  smsorcamento VARCHAR(100) NULL DEFAULT '#Cliente#, seu orçamento nº #Número# de R$ #Total# está pronto. Chave: #ChaveWeb#',
  smscobranca VARCHAR(100) NULL DEFAULT '#Cliente#, lembramos a conta de R$ #Total#, vencimento #Vencimento#. Se já pagou, desconsidere.',
  msgcumpomfiscal TEXT NULL DEFAULT '',
  emailandamento VARCHAR(255) NULL DEFAULT '',
  perfilfacebook VARCHAR(100) NULL DEFAULT '',
  perfiltwitter VARCHAR(100) NULL DEFAULT '',
  perfillinkedin VARCHAR(100) NULL DEFAULT '',
  perfilinstagram VARCHAR(100) NULL DEFAULT '',
  canalyoutube VARCHAR(100) NULL DEFAULT '',
  prazovalidadeorcamento INT NULL DEFAULT 0,
  prazopromessa INT NULL DEFAULT 0,
  codcondicaopgpadrao INT NULL DEFAULT 0,
  codcondicaopgtoavista INT NULL DEFAULT 0,
  codclienteconsumidor INT NULL DEFAULT 0,
  codcontabilvendaavista INT NULL DEFAULT 0,
  codcontabilcomissaoos INT NULL DEFAULT 0,
  codcontabilcomissaovenda INT NULL DEFAULT 0,
  codcontabilvales INT NULL DEFAULT 0,
  codcontabilcompensacaovale INT NULL DEFAULT 0,
  codcodformapgdinheiro INT NULL DEFAULT 0,
  codcodformapgcheque INT NULL DEFAULT 0,
  jurospadrao DECIMAL(15,4) NULL DEFAULT 0,
  multapadrao DECIMAL(15,4) NULL DEFAULT 0,
  fecharvendaaposorcamento TINYINT(1) NULL DEFAULT 0,
  mostrartextomenuprin TINYINT(1) NULL DEFAULT 0,
  usuariotwitter VARCHAR(100) NULL DEFAULT '',
  senhatwitter VARCHAR(100) NULL DEFAULT '',
  garantiaservicosdias INT NULL DEFAULT 0,
  pagamentocomissaomensal TINYINT(1) NULL DEFAULT 0,
  celularempresa VARCHAR(100) NULL DEFAULT '',
  celularempresasms VARCHAR(100) NULL DEFAULT '',
  diaspgtocomissao INT NULL DEFAULT 0,
  copiasms TINYINT(1) NULL DEFAULT 0,
  codtecnicopadrao INT NULL DEFAULT 0,
  perfil INT NULL DEFAULT 6,
  smtpserver VARCHAR(255) NULL DEFAULT '',
  validade DATE NULL DEFAULT NULL,
  portasmtp VARCHAR(100) NULL DEFAULT '',
  email VARCHAR(255) NULL DEFAULT '',
  usuarioemail VARCHAR(100) NULL DEFAULT '',
  senhaemail VARCHAR(100) NULL DEFAULT '',
  nomeusuarioemail VARCHAR(150) NULL DEFAULT '',
  chaveproduto VARCHAR(100) NULL DEFAULT '',
  endereco VARCHAR(255) NULL DEFAULT '',
  enderecocurto VARCHAR(100) NULL DEFAULT '',
  codcontabilprestacaoservicos INT NULL DEFAULT 0,
  codcontabilaquisicaoprodutos INT NULL DEFAULT 0,
  codcontabilfretes INT NULL DEFAULT 0,
  corfundoformularios VARCHAR(100) NULL DEFAULT '',
  corfundoformulariopesquisa VARCHAR(100) NULL DEFAULT '',
  cordestaquecampo VARCHAR(100) NULL DEFAULT '',
  corpadraocampo VARCHAR(100) NULL DEFAULT '',
  qtdws INT NULL DEFAULT 0,
  aberturacaixa INT NULL DEFAULT 0,
  gerarimpressaopdf TINYINT(1) NULL DEFAULT 0,
  mostrarhorario TINYINT(1) NULL DEFAULT 0,
  codtipoequipamento INT NULL DEFAULT 0,
  naomostrarvalorprodutos TINYINT(1) NULL DEFAULT 0,
  caixaobrigatorio TINYINT(1) NULL DEFAULT 0,
  iddefeito INT NULL DEFAULT 0,
  idempresaweb INT NULL DEFAULT 0,
  inscmunicipalst VARCHAR(100) NULL DEFAULT '',
  versaonfe VARCHAR(100) NULL DEFAULT '',
  aliqicms DECIMAL(15,4) NULL DEFAULT 0,
  aliqipi DECIMAL(15,4) NULL DEFAULT 0,
  margemdelucropadrao DECIMAL(15,4) NULL DEFAULT 0,
  limitecreditocliente DECIMAL(15,4) NULL DEFAULT 0,
  margemesquerdacupom DECIMAL(15,4) NULL DEFAULT 0,
  taxademarcacaopadrao DECIMAL(15,4) NULL DEFAULT 0,
  intervalosms DECIMAL(15,4) NULL DEFAULT 0,
  ambientenfe INT NULL DEFAULT 0,
  mostrarcod INT NULL DEFAULT 0,
  tammaximagens INT NULL DEFAULT 512000,
  serienfe VARCHAR(100) NULL DEFAULT '',
  metodoenviosms INT NULL DEFAULT 0,
  chavesms1 VARCHAR(100) NULL DEFAULT '',
  chavesms2 VARCHAR(100) NULL DEFAULT '',
  chavesms3 VARCHAR(100) NULL DEFAULT '',
  usuariosms1 VARCHAR(100) NULL DEFAULT '',
  usuariosms2 VARCHAR(100) NULL DEFAULT '',
  usuariosms3 VARCHAR(100) NULL DEFAULT '',
  senhausuariosms1 VARCHAR(100) NULL DEFAULT '',
  senhausuariosms2 VARCHAR(100) NULL DEFAULT '',
  senhausuariosms3 VARCHAR(100) NULL DEFAULT '',
  rotulo01 VARCHAR(100) NULL DEFAULT '',
  rotulo02 VARCHAR(100) NULL DEFAULT '',
  rotulo03 VARCHAR(100) NULL DEFAULT '',
  rotulo04 VARCHAR(100) NULL DEFAULT '',
  rotulo05 VARCHAR(100) NULL DEFAULT '',
  rotulo06 VARCHAR(100) NULL DEFAULT '',
  msgcabecalho TEXT NULL DEFAULT '',
  serienfescan VARCHAR(100) NULL DEFAULT '',
  anexarxml TINYINT(1) NULL DEFAULT 0,
  preencherhorario TINYINT(1) NULL DEFAULT 0,
  formflat TINYINT(1) NULL DEFAULT 0,
  infcplpadrao TEXT NULL DEFAULT '',
  enviarsms TINYINT(1) NULL DEFAULT 0,
  enviaremailandamento TINYINT(1) NULL DEFAULT 0,
  permitiraltcondpgtovendas TINYINT(1) NULL DEFAULT 0,
  permitiraltcondpgtoos TINYINT(1) NULL DEFAULT 0,
  emitirospreenchida TINYINT(1) NULL DEFAULT 0,
  inibiradorcservicos TINYINT(1) NULL DEFAULT 0,
  inibiradorcprodutos TINYINT(1) NULL DEFAULT 0,
  contrato TEXT NULL DEFAULT '',
  imprimircontrato TINYINT(1) NULL DEFAULT 0,
  backupftp TINYINT(1) NULL DEFAULT 0,
  manterarquivolocal TINYINT(1) NULL DEFAULT 0,
  concluirospendentepeca TINYINT(1) NULL DEFAULT 0,
  usarmsgrodapeosnorat TINYINT(1) NULL DEFAULT 0,
  cupom57mm TINYINT(1) NULL DEFAULT 0,
  enviarosw TINYINT(1) NULL DEFAULT 0,
  usarssl TINYINT(1) NULL DEFAULT 0,
  portasms VARCHAR(100) NULL DEFAULT '',
  impcupom VARCHAR(100) NULL DEFAULT '',
  chaveacesso VARCHAR(100) NULL DEFAULT '',
  linkconsultaweb VARCHAR(255) NULL DEFAULT '',
  ftpserver VARCHAR(255) NULL DEFAULT '',
  usuarioftp VARCHAR(100) NULL DEFAULT '',
  senhaftp VARCHAR(100) NULL DEFAULT '',
  caminhoraizftp VARCHAR(255) NULL DEFAULT '',
  pastaarquivosservidor VARCHAR(255) NULL DEFAULT '',
  varwhatsapp1 VARCHAR(100) NULL DEFAULT '',
  varwhatsapp2 VARCHAR(100) NULL DEFAULT '',
  varwhatsapp3 VARCHAR(100) NULL DEFAULT '',
  numerosmsc VARCHAR(100) NULL DEFAULT '',
  arquivofoto1 VARCHAR(255) NULL DEFAULT '',
  arquivofoto2 VARCHAR(255) NULL DEFAULT '',
  arquivofoto3 VARCHAR(255) NULL DEFAULT '',
  arquivofoto4 VARCHAR(255) NULL DEFAULT '',
  arquivofoto5 VARCHAR(255) NULL DEFAULT '',
  arquivofoto6 VARCHAR(255) NULL DEFAULT '',
  arquivofoto7 VARCHAR(255) NULL DEFAULT '',
  foto01 INT NULL DEFAULT 0,
  foto02 INT NULL DEFAULT 0,
  foto03 INT NULL DEFAULT 0,
  foto04 INT NULL DEFAULT 0,
  foto05 INT NULL DEFAULT 0,
  foto06 INT NULL DEFAULT 0,
  foto07 INT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbpedidos (
  idpedido INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  tipo INT NULL DEFAULT 0,
  codfornecedor INT NULL DEFAULT 0,
  datapedido DATE NULL DEFAULT NULL,
  formapgto VARCHAR(100) NULL DEFAULT '',
  contatofornecedor VARCHAR(100) NULL DEFAULT '',
  telefonefornecedor VARCHAR(30) NULL DEFAULT '',
  email VARCHAR(255) NULL DEFAULT '',
  numcontrolefornecedor VARCHAR(50) NULL DEFAULT '',
  codtransportadora INT NULL DEFAULT 0,
  contatotransportadora VARCHAR(100) NULL DEFAULT '',
  telefonetransportadora VARCHAR(30) NULL DEFAULT '',
  tipopgtofrete INT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbpedidosprodutos (
  idpedidoproduto INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idpedido INT NULL DEFAULT 0,
  codproduto INT NULL DEFAULT 0,
  codprodfornecedor VARCHAR(50) NULL DEFAULT '',
  qtd DECIMAL(15,4) NULL DEFAULT 0,
  unitario DECIMAL(15,4) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- A column per property of clnprodutos; pesoporbalanca is a flag (its field is Boolean).
CREATE TABLE tbprodutos (
  codproduto INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricao VARCHAR(150) NULL DEFAULT '',
  descricaoamp VARCHAR(150) NULL DEFAULT '',
  descricaored VARCHAR(150) NULL DEFAULT '',
  aliquotaicms DECIMAL(15,4) NULL DEFAULT 0,
  basecalcicms DECIMAL(15,4) NULL DEFAULT 0,
  coddepartamento INT NULL DEFAULT 0,
  codgrupoproduto INT NULL DEFAULT 0,
  idvariacaolinha INT NULL DEFAULT 0,
  idvariacaocoluna INT NULL DEFAULT 0,
  codigodebarras VARCHAR(50) NULL DEFAULT '',
  codmarcamodelo INT NULL DEFAULT 0,
  codmetodoformpreco INT NULL DEFAULT 0,
  codorigem VARCHAR(100) NULL DEFAULT '',
  codsittributaria VARCHAR(100) NULL DEFAULT '',
  codsubgrupo INT NULL DEFAULT 0,
  codultimofornecedor INT NULL DEFAULT 0,
  comissaomaxima DECIMAL(15,4) NULL DEFAULT 0,
  controlaritensunitarios TINYINT(1) NULL DEFAULT 0,
  custoembalagemcompra DECIMAL(15,4) NULL DEFAULT 0,
  custoembalagemvenda DECIMAL(15,4) NULL DEFAULT 0,
  customedioproduto DECIMAL(15,4) NULL DEFAULT 0,
  frete DECIMAL(15,4) NULL DEFAULT 0,
  markup DECIMAL(15,4) NULL DEFAULT 0,
  databloqueio DATE NULL DEFAULT NULL,
  datadesbloqueio DATE NULL DEFAULT NULL,
  datainclusao DATE NULL DEFAULT NULL,
  dataprecovenda DATE NULL DEFAULT NULL,
  dataultimaalteracao DATE NULL DEFAULT NULL,
  descontomaximo DECIMAL(15,4) NULL DEFAULT 0,
  fatorconversao DECIMAL(15,4) NULL DEFAULT 0,
  foto01 INT NULL DEFAULT 0,
  foto02 INT NULL DEFAULT 0,
  foto03 INT NULL DEFAULT 0,
  foto04 INT NULL DEFAULT 0,
  foto05 INT NULL DEFAULT 0,
  ipi DECIMAL(15,4) NULL DEFAULT 0,
  basecalcipi DECIMAL(15,4) NULL DEFAULT 0,
  reducaoipi DECIMAL(15,4) NULL DEFAULT 0,
  localizacaoestoque VARCHAR(100) NULL DEFAULT '',
  margemdelucro DECIMAL(15,4) NULL DEFAULT 0,
  motivobloqueio VARCHAR(100) NULL DEFAULT '',
  pesoliquido DECIMAL(15,4) NULL DEFAULT 0,
  pesoporbalanca TINYINT(1) NULL DEFAULT 0,
  prazoreposicao DECIMAL(15,4) NULL DEFAULT 0,
  prazoreposicaoestoque DECIMAL(15,4) NULL DEFAULT 0,
  precocusto DECIMAL(15,4) NULL DEFAULT 0,
  precodevenda DECIMAL(15,4) NULL DEFAULT 0,
  precopromocional DECIMAL(15,4) NULL DEFAULT 0,
  qtdestoqueatual DECIMAL(15,4) NULL DEFAULT 0,
  qtdestoquemaximo DECIMAL(15,4) NULL DEFAULT 0,
  qtdestoqueminimo DECIMAL(15,4) NULL DEFAULT 0,
  qtdestoquepa DECIMAL(15,4) NULL DEFAULT 0,
  reducaoicms DECIMAL(15,4) NULL DEFAULT 0,
  sazonalidade VARCHAR(100) NULL DEFAULT '',
  statusproduto VARCHAR(10) NULL DEFAULT '',
  tipoestoque VARCHAR(30) NULL DEFAULT '',
  tipotributacaoicms VARCHAR(30) NULL DEFAULT '',
  undcompra INT NULL DEFAULT 0,
  undvenda INT NULL DEFAULT 0,
  usuarioinclusao INT NULL DEFAULT 0,
  usuarioultimaalteracao INT NULL DEFAULT 0,
  codfabricante INT NULL DEFAULT 0,
  usaremos TINYINT(1) NULL DEFAULT 0,
  perecivel TINYINT(1) NULL DEFAULT 0,
  desabilitar TINYINT(1) NULL DEFAULT 0,
  naocontrolarestoque TINYINT(1) NULL DEFAULT 0,
  loteeconomico DECIMAL(15,4) NULL DEFAULT 0,
  custoreposicao DECIMAL(15,4) NULL DEFAULT 0,
  produtoequivalente VARCHAR(100) NULL DEFAULT '',
  giromedio DECIMAL(15,4) NULL DEFAULT 0,
  pontopedido DECIMAL(15,4) NULL DEFAULT 0,
  qtdestoquereservado DECIMAL(15,4) NULL DEFAULT 0,
  qtdestoquelivre DECIMAL(15,4) NULL DEFAULT 0,
  qtdestoqueemprestado DECIMAL(15,4) NULL DEFAULT 0,
  codprodfabricante VARCHAR(100) NULL DEFAULT '',
  ncm VARCHAR(30) NULL DEFAULT '',
  idalmoxarifado INT NULL DEFAULT 0,
  infoadicionais TEXT NULL DEFAULT '',
  tipoproduto INT NULL DEFAULT 0,
  basecalcii DECIMAL(15,4) NULL DEFAULT 0,
  despesasaduaneiras DECIMAL(15,4) NULL DEFAULT 0,
  valorifoii DECIMAL(15,4) NULL DEFAULT 0,
  infoadicionaistrib TEXT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbprodutoscofins (
  idprodutoscofins INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  codproduto INT NULL DEFAULT 0,
  idtribcofins INT NULL DEFAULT 0,
  tipocalccofinsprod INT NULL DEFAULT 0,
  tipocalcsttribtcofins INT NULL DEFAULT 0,
  vbccofins DECIMAL(15,4) NULL DEFAULT 0,
  pcofins DECIMAL(15,4) NULL DEFAULT 0,
  valiqprodcofins DECIMAL(15,4) NULL DEFAULT 0,
  qbcprodcofins DECIMAL(15,4) NULL DEFAULT 0,
  datainicio DATE NULL DEFAULT NULL,
  datafinal DATE NULL DEFAULT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbprodutosencargos (
  idprodutosencargos INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idencargo INT NULL DEFAULT 0,
  percentual DECIMAL(15,4) NULL DEFAULT 0,
  percentualbasedecalculo DECIMAL(15,4) NULL DEFAULT 0,
  reembolsavel TINYINT(1) NULL DEFAULT 0,
  codproduto INT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbprodutosicms (
  idprodutosicms INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  codproduto INT NULL DEFAULT 0,
  ididtribicms INT NULL DEFAULT 0,
  codorigemproduto INT NULL DEFAULT 0,
  modbcprod INT NULL DEFAULT 0,
  predbc DECIMAL(15,4) NULL DEFAULT 0,
  vbc DECIMAL(15,4) NULL DEFAULT 0,
  picms DECIMAL(15,4) NULL DEFAULT 0,
  predbcst DECIMAL(15,4) NULL DEFAULT 0,
  vbcst DECIMAL(15,4) NULL DEFAULT 0,
  picmsst DECIMAL(15,4) NULL DEFAULT 0,
  pmvast DECIMAL(15,4) NULL DEFAULT 0,
  vbcstret DECIMAL(15,4) NULL DEFAULT 0,
  pbcop DECIMAL(15,4) NULL DEFAULT 0,
  vicmsstret DECIMAL(15,4) NULL DEFAULT 0,
  ufst VARCHAR(100) NULL DEFAULT '',
  vbcstdest DECIMAL(15,4) NULL DEFAULT 0,
  prpautast DECIMAL(15,4) NULL DEFAULT 0,
  vicmsstdest DECIMAL(15,4) NULL DEFAULT 0,
  motdesicms INT NULL DEFAULT 0,
  modbcst INT NULL DEFAULT 0,
  datainicio DATE NULL DEFAULT NULL,
  datafim DATE NULL DEFAULT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbprodutosipi (
  idprodutosipi INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  codproduto INT NULL DEFAULT 0,
  idtribipi INT NULL DEFAULT 0,
  tipocalcipi INT NULL DEFAULT 0,
  vbcipi DECIMAL(15,4) NULL DEFAULT 0,
  pipi DECIMAL(15,4) NULL DEFAULT 0,
  qunid DECIMAL(15,4) NULL DEFAULT 0,
  vunid DECIMAL(15,4) NULL DEFAULT 0,
  clenq VARCHAR(100) NULL DEFAULT '',
  cnpjprodutor VARCHAR(30) NULL DEFAULT '',
  cselo VARCHAR(100) NULL DEFAULT '',
  qselo INT NULL DEFAULT 0,
  cenq VARCHAR(100) NULL DEFAULT '',
  datainicio DATE NULL DEFAULT NULL,
  datafinal DATE NULL DEFAULT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbprodutoskit (
  idprodutokit INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  codproduto INT NULL DEFAULT 0,
  codprodutoitem INT NULL DEFAULT 0,
  qtd DECIMAL(15,4) NULL DEFAULT 0,
  valorunitario DECIMAL(15,4) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbpropriedades (
  id_propriedade INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  id_entidade INT NULL DEFAULT 0,
  ds_propriedade VARCHAR(100) NULL DEFAULT '',
  texto VARCHAR(150) NULL DEFAULT '',
  tamanho INT NULL DEFAULT 0,
  tp_propriedade VARCHAR(30) NULL DEFAULT '',
  obrigatorio TINYINT(1) NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbramoatuacao (
  codramoatuacao INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricao VARCHAR(150) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- frmImpRels shows column 1 (title), reads column 2 as the report file and the ten nm/ds/tp_paramNN slots.
CREATE TABLE tbrelatorios (
  id_relatorio INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ds_relatorio VARCHAR(150) NULL DEFAULT '',
  nm_rpt VARCHAR(100) NULL DEFAULT '',
  gp_relatorio VARCHAR(5) NULL DEFAULT '',
  bl_ativo VARCHAR(1) NULL DEFAULT '1',
  tp_selecao VARCHAR(1) NULL DEFAULT '',
  nm_param01 VARCHAR(50) NULL DEFAULT '',
  ds_param01 VARCHAR(100) NULL DEFAULT '',
  tp_param01 VARCHAR(20) NULL DEFAULT '',
  nm_param02 VARCHAR(50) NULL DEFAULT '',
  ds_param02 VARCHAR(100) NULL DEFAULT '',
  tp_param02 VARCHAR(20) NULL DEFAULT '',
  nm_param03 VARCHAR(50) NULL DEFAULT '',
  ds_param03 VARCHAR(100) NULL DEFAULT '',
  tp_param03 VARCHAR(20) NULL DEFAULT '',
  nm_param04 VARCHAR(50) NULL DEFAULT '',
  ds_param04 VARCHAR(100) NULL DEFAULT '',
  tp_param04 VARCHAR(20) NULL DEFAULT '',
  nm_param05 VARCHAR(50) NULL DEFAULT '',
  ds_param05 VARCHAR(100) NULL DEFAULT '',
  tp_param05 VARCHAR(20) NULL DEFAULT '',
  nm_param06 VARCHAR(50) NULL DEFAULT '',
  ds_param06 VARCHAR(100) NULL DEFAULT '',
  tp_param06 VARCHAR(20) NULL DEFAULT '',
  nm_param07 VARCHAR(50) NULL DEFAULT '',
  ds_param07 VARCHAR(100) NULL DEFAULT '',
  tp_param07 VARCHAR(20) NULL DEFAULT '',
  nm_param08 VARCHAR(50) NULL DEFAULT '',
  ds_param08 VARCHAR(100) NULL DEFAULT '',
  tp_param08 VARCHAR(20) NULL DEFAULT '',
  nm_param09 VARCHAR(50) NULL DEFAULT '',
  ds_param09 VARCHAR(100) NULL DEFAULT '',
  tp_param09 VARCHAR(20) NULL DEFAULT '',
  nm_param10 VARCHAR(50) NULL DEFAULT '',
  ds_param10 VARCHAR(100) NULL DEFAULT '',
  tp_param10 VARCHAR(20) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbsistemas (
  id_sistema INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ds_sistema VARCHAR(100) NULL DEFAULT '',
  tp_banco VARCHAR(50) NULL DEFAULT '',
  destino VARCHAR(255) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbsolucoes (
  idsolucao INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricao VARCHAR(150) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbtribicms (
  idtribicms INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  cst VARCHAR(30) NULL DEFAULT '',
  idfmlvbc INT NULL DEFAULT 0,
  descricao VARCHAR(150) NULL DEFAULT '',
  vbc TINYINT(1) NULL DEFAULT 0,
  predbc TINYINT(1) NULL DEFAULT 0,
  picms TINYINT(1) NULL DEFAULT 0,
  vicms TINYINT(1) NULL DEFAULT 0,
  idfmlvicms INT NULL DEFAULT 0,
  modbcst TINYINT(1) NULL DEFAULT 0,
  pmvast TINYINT(1) NULL DEFAULT 0,
  predbcst TINYINT(1) NULL DEFAULT 0,
  vbcst TINYINT(1) NULL DEFAULT 0,
  idfmlvbcst INT NULL DEFAULT 0,
  picmsst TINYINT(1) NULL DEFAULT 0,
  vicmsst TINYINT(1) NULL DEFAULT 0,
  idfmlvicmss INT NULL DEFAULT 0,
  motdesicms TINYINT(1) NULL DEFAULT 0,
  pbcop TINYINT(1) NULL DEFAULT 0,
  ufst TINYINT(1) NULL DEFAULT 0,
  vbcstret TINYINT(1) NULL DEFAULT 0,
  idfmlvbcstret INT NULL DEFAULT 0,
  vicmsstret TINYINT(1) NULL DEFAULT 0,
  idfmlvicmsstret INT NULL DEFAULT 0,
  vbcstdest TINYINT(1) NULL DEFAULT 0,
  idfmlvbcstdest INT NULL DEFAULT 0,
  vicmsstdest TINYINT(1) NULL DEFAULT 0,
  idfmlvicmsstdest INT NULL DEFAULT 0,
  simplesnacional TINYINT(1) NULL DEFAULT 0,
  pcredsn TINYINT(1) NULL DEFAULT 0,
  vcredicmssn TINYINT(1) NULL DEFAULT 0,
  idfmlvcredicmssn INT NULL DEFAULT 0,
  ativo TINYINT(1) NULL DEFAULT 0,
  modbc TINYINT(1) NULL DEFAULT 0,
  tipo INT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbtribipi (
  idtribipi INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  cst VARCHAR(30) NULL DEFAULT '',
  descricao VARCHAR(150) NULL DEFAULT '',
  clenq TINYINT(1) NULL DEFAULT 0,
  cnpjprod TINYINT(1) NULL DEFAULT 0,
  cselo TINYINT(1) NULL DEFAULT 0,
  qselo TINYINT(1) NULL DEFAULT 0,
  cenq TINYINT(1) NULL DEFAULT 0,
  vbc TINYINT(1) NULL DEFAULT 0,
  pipi TINYINT(1) NULL DEFAULT 0,
  qunid TINYINT(1) NULL DEFAULT 0,
  vunid TINYINT(1) NULL DEFAULT 0,
  vipi TINYINT(1) NULL DEFAULT 0,
  idfmlvbc INT NULL DEFAULT 0,
  idfmlvunid INT NULL DEFAULT 0,
  idflmvipi INT NULL DEFAULT 0,
  ativo TINYINT(1) NULL DEFAULT 0,
  simplesnacional TINYINT(1) NULL DEFAULT 0,
  tipo INT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbtribpis (
  idtribpis INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  cst VARCHAR(30) NULL DEFAULT '',
  descricao VARCHAR(150) NULL DEFAULT '',
  vbcpis TINYINT(1) NULL DEFAULT 0,
  ppis TINYINT(1) NULL DEFAULT 0,
  vpis TINYINT(1) NULL DEFAULT 0,
  qbcprod TINYINT(1) NULL DEFAULT 0,
  valiqprod TINYINT(1) NULL DEFAULT 0,
  idfmlvbcpis INT NULL DEFAULT 0,
  idfmlvpis INT NULL DEFAULT 0,
  ativo TINYINT(1) NULL DEFAULT 0,
  simplesnacional TINYINT(1) NULL DEFAULT 0,
  tipo INT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbunidades (
  codunidade INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricao VARCHAR(150) NULL DEFAULT '',
  sigla VARCHAR(30) NULL DEFAULT '',
  fracionado TINYINT(1) NULL DEFAULT 0,
  unidadedearea TINYINT(1) NULL DEFAULT 0,
  casasdecimais INT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- EncheCombo(..., "tbusuario", "nome", 0, 2) shows column 2 (nome); "codusuario", 0, 1 shows column 1 (usuario).
-- foto2: the user's picture bytes (retornaBlobDeArquivoMy, frmLogin); foto: its tbimagens id.
CREATE TABLE tbusuario (
  codusuario INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  usuario VARCHAR(50) NULL DEFAULT '',
  nome VARCHAR(150) NULL DEFAULT '',
  departamento VARCHAR(100) NULL DEFAULT '',
  endereco VARCHAR(255) NULL DEFAULT '',
  telefone VARCHAR(30) NULL DEFAULT '',
  momentocomissaoprod VARCHAR(5) NULL DEFAULT '',
  momentocomissaoserv VARCHAR(5) NULL DEFAULT '',
  codfornecedor INT NULL DEFAULT 0,
  comissaovendas DECIMAL(15,4) NULL DEFAULT 0,
  comissaoservicos DECIMAL(15,4) NULL DEFAULT 0,
  comissaooutros DECIMAL(15,4) NULL DEFAULT 0,
  email VARCHAR(255) NULL DEFAULT '',
  perfilsistema VARCHAR(5) NULL DEFAULT '',
  perfilempresa VARCHAR(5) NULL DEFAULT '',
  dataativacao DATE NULL DEFAULT NULL,
  databloqueio DATE NULL DEFAULT NULL,
  motivobloqueio VARCHAR(100) NULL DEFAULT '',
  senhausuario VARCHAR(255) NULL DEFAULT '',
  dataexpiracaosenha DATE NULL DEFAULT NULL,
  arquivoimagem VARCHAR(255) NULL DEFAULT '',
  comissaoprodos TINYINT(1) NULL DEFAULT 0,
  podedesconto TINYINT(1) NULL DEFAULT 0,
  idgrupousuario INT NULL DEFAULT 0,
  foto INT NULL DEFAULT 0,
  padraosenha INT NULL DEFAULT 0,
  foto2 LONGBLOB NULL DEFAULT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE tbworkstations (
  idworkstation INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricao VARCHAR(150) NULL DEFAULT '',
  ipatual VARCHAR(100) NULL DEFAULT '',
  ecf VARCHAR(100) NULL DEFAULT '',
  estacaocomecf TINYINT(1) NULL DEFAULT 0,
  datacadastro DATE NULL DEFAULT NULL,
  dataultimoacesso DATE NULL DEFAULT NULL,
  horarioultimoacesso VARCHAR(30) NULL DEFAULT '',
  horarioultimomovimento VARCHAR(30) NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- The settings row. Every part of the program reads tbparametros where idparametro = 1
-- (clnParametros.Buscar, carregaparametros) and no code inserts it; without it the settings
-- strings stay Nothing and the forms that trim them fail. Columns keep their defaults.
INSERT INTO tbparametros (idparametro) VALUES (1);

-- Orders with their technicians and clients: clnOs.PesquisarRPTOSTecnico filters on
-- vis_os_tecnico.nome (technician) or vis_os_tecnico.nomerazao (client) (frmImp.7).
-- Its other tables come from sql/cat-dados*.sql, loaded before this file.
CREATE OR REPLACE VIEW vis_os_tecnico AS
SELECT DISTINCT tbos.*, tbosintervencoes.codtecnico, tbusuario.nome, tbclientes.nomerazao, tbclientes.nomefantasia
FROM tbos
  LEFT JOIN tbosintervencoes ON tbosintervencoes.idos = tbos.idos
  LEFT JOIN tbusuario ON tbusuario.codusuario = tbosintervencoes.codtecnico
  LEFT JOIN tbclientes ON tbclientes.codcliente = tbos.codcliente;

-- Product grid by page, as clnprodutos.pesquisarGrid2 builds it (clnprodutos.pesquisargridSP):
-- campo/parametro/valor are appended as given, status '9' means every status, a department,
-- group, subgroup or maker other than TODOS filters by its numeric code, then one page.
DELIMITER $$
CREATE PROCEDURE sp_pesquisargrid(IN pcampo VARCHAR(100), IN pparametro VARCHAR(20), IN pvalor VARCHAR(255),
  IN pstatusproduto VARCHAR(10), IN pcbodepartamento VARCHAR(150), IN plbldepartamento VARCHAR(20),
  IN pcbogrupo VARCHAR(150), IN plblgrupo VARCHAR(20), IN pcbosubgrupo VARCHAR(150), IN plblsubgrupo VARCHAR(20),
  IN pcbofabricante VARCHAR(150), IN plblfabricante VARCHAR(20), IN pregistrosporpagina INT, IN ppagina INT)
BEGIN
  SET @vsql = CONCAT('SELECT tbprodutos.codproduto, tbprodutos.descricao, tbprodutos.descricaoamp, tbprodutos.descricaored, ',
    'tbprodutos.codigodebarras, tbprodutos.localizacaoestoque, tbprodutos.qtdestoqueatual, tbprodutos.produtoequivalente, ',
    'tbprodutos.undvenda, und.sigla AS unidadev, tbunidades.sigla AS unidadec, tbgrupoproduto.descricao AS grupo, ',
    'tbsubgrupoproduto.descricao AS subgrupo, tbprodutos.controlaritensunitarios, tbprodutos.statusproduto, ',
    'tbprodutos.precopromocional, tbprodutos.precodevenda, tbprodutos.precocusto, tbfabricante.nomefabricante, ',
    'tbprodutos.pesoliquido, tbprodutos.pesoporbalanca, tbprodutos.foto01, tbmarcamodelo.descricao AS modelo, ',
    'tbprodutos.codfabricante, tbprodutos.codprodfabricante, tbprodutos.ncm ',
    'FROM cat.tbprodutos ',
    'LEFT JOIN cat.tbunidades AS und ON tbprodutos.undvenda = und.codunidade ',
    'LEFT JOIN cat.tbunidades ON tbprodutos.undcompra = tbunidades.codunidade ',
    'LEFT JOIN cat.tbgrupoproduto ON tbprodutos.codgrupoproduto = tbgrupoproduto.codgrupoproduto ',
    'LEFT JOIN cat.tbsubgrupoproduto ON tbprodutos.codsubgrupo = tbsubgrupoproduto.codsubgrupoproduto ',
    'LEFT JOIN cat.tbfabricante ON tbprodutos.codfabricante = tbfabricante.codfabricante ',
    'LEFT JOIN cat.tbmarcamodelo ON tbprodutos.codmarcamodelo = tbmarcamodelo.codmarcamodelo ',
    'WHERE tbprodutos.statusproduto ', IF(pstatusproduto <> '9', CONCAT('= ', QUOTE(pstatusproduto)), '<> ''9'''));
  IF TRIM(pcampo) <> '' AND TRIM(pvalor) <> '' THEN
    SET @vsql = CONCAT(@vsql, ' AND ', pcampo, ' ', pparametro, ' ', pvalor);
  END IF;
  IF pcbodepartamento <> 'TODOS' AND plbldepartamento REGEXP '^[0-9]+$' THEN
    SET @vsql = CONCAT(@vsql, ' AND tbprodutos.coddepartamento = ', plbldepartamento);
  END IF;
  IF pcbogrupo <> 'TODOS' AND plblgrupo REGEXP '^[0-9]+$' THEN
    SET @vsql = CONCAT(@vsql, ' AND tbprodutos.codgrupoproduto = ', plblgrupo);
  END IF;
  IF pcbosubgrupo <> 'TODOS' AND plblsubgrupo REGEXP '^[0-9]+$' THEN
    SET @vsql = CONCAT(@vsql, ' AND tbprodutos.codsubgrupo = ', plblsubgrupo);
  END IF;
  IF pcbofabricante <> 'TODOS' AND plblfabricante REGEXP '^[0-9]+$' THEN
    SET @vsql = CONCAT(@vsql, ' AND tbprodutos.codfabricante = ', plblfabricante);
  END IF;
  SET @vsql = CONCAT(@vsql, ' ORDER BY tbprodutos.descricao LIMIT ', GREATEST(ppagina - 1, 0) * pregistrosporpagina, ', ', pregistrosporpagina);
  PREPARE vcomando FROM @vsql;
  EXECUTE vcomando;
  DEALLOCATE PREPARE vcomando;
END$$
DELIMITER ;
