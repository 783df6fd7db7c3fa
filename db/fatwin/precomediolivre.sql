-- Billing table whose rows point to a consumer (cons_id = consum.consreg); frmConsumidorDePara moves them.
CREATE TABLE IF NOT EXISTS `precomediolivre` (
  `cons_id` BIGINT NULL DEFAULT 0
);
