-- Billing table whose rows point to a consumer by consreg (consum.consreg); frmConsumidorDePara moves them.
CREATE TABLE IF NOT EXISTS `consum_lc_auditoria` (
  `consreg` BIGINT NULL DEFAULT 0
);
