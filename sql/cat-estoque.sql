-- The stock part: the CST of an entry's product (frmEntradaestoque).
alter table tbentradaestoqueprodutos add column if not exists cst varchar(4) default '';
