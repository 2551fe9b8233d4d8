-- The finance part: the kind of an accounting code, C (receivables) or D (payables), that
-- frmContasAReceber, frmContasAPagar and frmImpContas list in their accounting-code combos.
alter table tbcodcontabil add column if not exists tipo varchar(2) not null default '';
