-- Meter types (medidor.id_tipo_medidor) with the stock-room code of their material.
CREATE TABLE IF NOT EXISTS `tipo_medidor_almox` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NOT NULL DEFAULT '',
  `id_almox` BIGINT NULL DEFAULT 0,
  PRIMARY KEY (`id`)
);
