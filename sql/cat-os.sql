-- Service orders: a new order starts on the first manual status (frmOrdemServico), so there is one.
insert into tbstatus (descricao) select 'Normal' from dual where not exists (select 1 from tbstatus);
