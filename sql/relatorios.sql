-- Reports.
SET NAMES utf8mb4;

-- The accounting codes' kind, C (credit, receivables) or D (debit, payables): frmImpContas,
-- frmContasAReceber and frmContasAPagar list the codes of one kind.
ALTER TABLE tbcodcontabil ADD COLUMN IF NOT EXISTS tipo char(2) NOT NULL DEFAULT '';

-- The lists frmImpRels offers (group 4: the menu's lists with no parameters): the tables and
-- registers frmImp prints by their title alone.
INSERT INTO tbrelatorios (ds_relatorio, nm_rpt, gp_relatorio, bl_ativo) VALUES
  ('TABELA DE BANCOS', 'm_tab_bancos.rdlc', '4', '1'),
  ('TABELA DE CONDIÇÕES DE PAGAMENTO', 'm_tab_condpgto.rdlc', '4', '1'),
  ('TABELA DE FABRICANTES', 'm_tab_fabricantes.rdlc', '4', '1'),
  ('TABELA DE MARCAS', 'm_tab_marcas.rdlc', '4', '1'),
  ('TABELA DE CÓDIGOS CONTÁBEIS', 'm_tab_codcontabil.rdlc', '4', '1'),
  ('TABELA DE SUBGRUPO DE PRODUTOS', 'm_tab_subgrupos.rdlc', '4', '1'),
  ('TABELA DE GRUPOS DE PRODUTOS', 'm_tab_grupos.rdlc', '4', '1'),
  ('TABELA DE DEPARTAMENTOS', 'm_tab_departamentos.rdlc', '4', '1'),
  ('TABELA DE ENCARGOS SOBRE PRODUTOS/VENDAS', 'm_tab_encargos.rdlc', '4', '1'),
  ('TABELA DE CORES', 'm_tab_cores.rdlc', '4', '1'),
  ('CADASTRO DE SERVIÇOS (SERVIÇOS PADRÃO)', 'm_servicos.rdlc', '4', '1'),
  ('TABELA DE PREÇOS DE SERVIÇOS', 'm_precos-servicos.rdlc', '4', '1'),
  ('CADASTRO DE CLIENTES', 'm_clientes.rdlc', '4', '1'),
  ('CADASTRO DE FORNECEDORES', 'm_fornecedores.rdlc', '4', '1');
