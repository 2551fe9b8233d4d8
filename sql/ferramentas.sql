-- Outside databases that the forms query, here in the system's own MariaDB (server and port of the
-- settings): the video tutorials (frmvideotutoriais), the promotion banners and the clicks on them
-- (frmBanners), the support's e-mail data (frmLogin), each with the user and password the form uses.
set names utf8mb4;

create database if not exists tutoriaisdb;
create table if not exists tutoriaisdb.tbvideos (
  idvideo int not null auto_increment primary key,
  idsistema int default 1,
  tipo int default 1,
  titulo varchar(150) default '',
  link varchar(255) default '',
  data date null,
  descricao text
);

create database if not exists promodb;
create table if not exists promodb.tbpromocoes (
  idpromocao int not null auto_increment primary key,
  id_sistema int default 1,
  descricao varchar(150) default '',
  ramo varchar(100) default 'TODOS',
  link_banner varchar(255) default '',
  link_desc_oferta varchar(255) default '',
  link_compra varchar(255) default '',
  datafinal date null
);
create table if not exists promodb.tbpromocoesclick (
  idpromocaoclick int not null auto_increment primary key,
  data date null,
  horario varchar(10) default '',
  cliente varchar(150) default '',
  ramo varchar(100) default '',
  email varchar(150) default '',
  idpromocao int default 0
);
create table if not exists promodb.tbregistrocat (
  idregistrocat int not null auto_increment primary key,
  nome varchar(150) default '',
  ramo varchar(100) default ''
);

create database if not exists basecomunicacao;
create table if not exists basecomunicacao.tbcomunicacao (
  idcomunicacao int not null auto_increment primary key,
  sistema varchar(20) default 'CAT',
  smtp varchar(150) default '',
  email varchar(150) default '',
  usuario varchar(150) default '',
  psw varchar(150) default '',
  porta int default 25,
  `ssl` tinyint(1) default 0
);

create user if not exists 'tutoriaisdb'@'localhost' identified by 'ÚÁæÆÉ¼²È¼´Ì';
create user if not exists 'tutoriaisdb'@'127.0.0.1' identified by 'ÚÁæÆÉ¼²È¼´Ì';
grant select on tutoriaisdb.* to 'tutoriaisdb'@'localhost', 'tutoriaisdb'@'127.0.0.1';
create user if not exists 'promouser'@'localhost' identified by 'ÚÁæÆÉ¼²È¼´Ì';
create user if not exists 'promouser'@'127.0.0.1' identified by 'ÚÁæÆÉ¼²È¼´Ì';
grant select, insert on promodb.* to 'promouser'@'localhost', 'promouser'@'127.0.0.1';
create user if not exists 'usuario_bd'@'localhost' identified by '<SENHA_BD_CRIPTOGRAFADA>';
create user if not exists 'usuario_bd'@'127.0.0.1' identified by '<SENHA_BD_CRIPTOGRAFADA>';
grant select on basecomunicacao.* to 'usuario_bd'@'localhost', 'usuario_bd'@'127.0.0.1';
