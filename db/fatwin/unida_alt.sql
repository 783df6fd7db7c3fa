-- Billing table of a unit's holder changes (old and new consumer, consum.consreg); frmConsumidorDePara moves them.
CREATE TABLE IF NOT EXISTS `unida_alt` (
  `cons_id_old` BIGINT NULL DEFAULT 0,
  `cons_id_new` BIGINT NULL DEFAULT 0
);
