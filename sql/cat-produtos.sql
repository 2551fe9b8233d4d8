-- Tables of the product forms that no other part creates.

create table if not exists tbprodutospis (
  idprodutospis int not null auto_increment primary key,
  codproduto int default 0,
  idtribpis int default 0,
  tipocalcpisprod int default 0,
  tipocalcsttribt int default 0,
  vbcpis decimal(15,4) default 0,
  ppis decimal(15,4) default 0,
  qbcprod decimal(15,4) default 0,
  valiqprod decimal(15,4) default 0
);
