-- Tables and columns that the global module (src/modMileRo.vb) writes and no other sql file holds.
-- Loaded after cat.sql (run inside database cat).

-- Commissions of sellers and technicians (atualizacomissaovendedor, atualizacomissaotecnico,
-- atualizacomissaotecnicoRAT; read by clnComissoes): one row per professional and sale/order/call, with the
-- document's date and the posting's; pago marks those already settled.
CREATE TABLE IF NOT EXISTS tbcomissoes (
  idcomissao INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idprofissional INT NOT NULL DEFAULT 0,
  datadoc DATE NULL DEFAULT NULL,
  datalancamento DATE NULL DEFAULT NULL,
  idorcamento INT NOT NULL DEFAULT 0,
  idos INT NOT NULL DEFAULT 0,
  idchamado INT NOT NULL DEFAULT 0,
  historico VARCHAR(200) NOT NULL DEFAULT '',
  valorbase DECIMAL(15,2) NOT NULL DEFAULT 0,
  percentual DECIMAL(15,4) NOT NULL DEFAULT 0,
  valor DECIMAL(15,2) NOT NULL DEFAULT 0,
  pago TINYINT(1) NOT NULL DEFAULT 0,
  datapagamento DATE NULL DEFAULT NULL,
  KEY idprofissional (idprofissional)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- The defects offered for an equipment type (PopulaComboDefeito); 0 = for every type.
ALTER TABLE tbdefeitos ADD COLUMN IF NOT EXISTS codtipoequipamento INT NULL DEFAULT 0;
