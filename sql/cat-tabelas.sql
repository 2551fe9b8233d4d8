-- Check-list of the service orders (frmOrdemServicochk, clnOschk): each item to check (type C, from
-- tbitenschk) or found with the equipment (type E, from tbitensencontrados), ticked or not.
create table if not exists tboschk (
  idoschk int not null auto_increment primary key,
  idos int default 0,
  tipo char(1) default 'C',
  iditem int default 0,
  marcado tinyint(1) default 0,
  observacao varchar(100) default '',
  key idos (idos)
);
