-- Tables of the stock part: purchase quotes and orders (frmPedidos; read by clnImpCotacao for printing)
-- and the CST of an entry's product (frmEntradaestoque).
create table if not exists tbpedidos (
  idpedido int not null auto_increment primary key,
  tipo int default 0,
  datapedido date,
  codfornecedor int default 0,
  contatofornecedor varchar(60) default '',
  telefonefornecedor varchar(30) default '',
  email varchar(100) default '',
  codtransportadora int default 0,
  contatotransportadora varchar(60) default '',
  telefonetransportadora varchar(30) default '',
  formapgto varchar(60) default '',
  tipopgtofrete int default 0,
  numcontrolefornecedor varchar(30) default ''
);

create table if not exists tbpedidosprodutos (
  idpedidoprodutos int not null auto_increment primary key,
  idpedido int default 0,
  codproduto int default 0,
  codprodfornecedor varchar(20) default '',
  qtd decimal(15,3) default 0,
  unitario decimal(15,4) default 0
);

alter table tbentradaestoqueprodutos add column if not exists cst varchar(4) default '';
