-- Billing table whose rows point to a consumer by consreg (consum.consreg); frmConsumidorDePara moves them.
CREATE TABLE IF NOT EXISTS `eleicao_local` (
  `consreg` BIGINT NULL DEFAULT 0
);
