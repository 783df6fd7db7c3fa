-- Audit rows of the consumers (id is the consumer's); frmConsumidorDePara moves them.
CREATE TABLE IF NOT EXISTS `consumidor_auditoria` (
  `id` BIGINT NULL DEFAULT 0
);
