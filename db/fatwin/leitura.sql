-- Billing table of readings; its id_consumidor is the consumer's consum.consreg; frmConsumidorDePara moves them.
CREATE TABLE IF NOT EXISTS `leitura` (
  `id_consumidor` BIGINT NULL DEFAULT 0
);
