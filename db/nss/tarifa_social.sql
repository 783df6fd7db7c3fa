-- Consumers with the social tariff; frmConsumidorDePara moves them by id_consumidor.
CREATE TABLE IF NOT EXISTS `tarifa_social` (
  `id_consumidor` BIGINT NULL DEFAULT 0
);
