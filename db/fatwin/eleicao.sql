-- Billing table whose rows point to a consumer (cons_id = consum.consreg); frmConsumidorDePara moves them.
CREATE TABLE IF NOT EXISTS `eleicao` (
  `cons_id` BIGINT NULL DEFAULT 0
);
