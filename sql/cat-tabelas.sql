-- Check-list das ordens de serviço (frmOrdemServicochk, clnOschk): cada item a verificar (tipo C, de
-- tbitenschk) ou encontrado com o equipamento (tipo E, de tbitensencontrados), marcado ou não.
create table if not exists tboschk (
  idoschk int not null auto_increment primary key,
  idos int default 0,
  tipo char(1) default 'C',
  iditem int default 0,
  marcado tinyint(1) default 0,
  observacao varchar(100) default '',
  key idos (idos)
);
