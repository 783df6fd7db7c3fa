-- Voting place of each member (consumer) of the co-operative.
CREATE TABLE IF NOT EXISTS `eleicao_local` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_consumidor` BIGINT NULL DEFAULT 0,
  `local` VARCHAR(150) NULL,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`)
);
