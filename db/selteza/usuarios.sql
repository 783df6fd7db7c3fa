-- The reports that name the users as `selteza`.`usuarios` (frmRelOS, frmBaixaParcelamento) read the
-- program's own users table.
CREATE OR REPLACE VIEW `usuarios` AS SELECT * FROM `nss`.`usuarios`;
