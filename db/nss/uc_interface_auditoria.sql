-- Audit of the units' interface changes; frmConsumidorDePara moves them by id_consumidor.
CREATE TABLE IF NOT EXISTS `uc_interface_auditoria` (
  `id_consumidor` BIGINT NULL DEFAULT 0
);
