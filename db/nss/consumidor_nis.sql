-- The consumers' NIS/BPC social benefits (the customer service screen's "Controle NIS/BPC").
CREATE TABLE IF NOT EXISTS `consumidor_nis` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_consumidor` INT NOT NULL DEFAULT 0,
  `nis` VARCHAR(20) NOT NULL DEFAULT '',
  `ativo` TINYINT NOT NULL DEFAULT 1,
  `data_ativacao` DATETIME NULL,
  `motivo_desativacao` TEXT NULL,
  `data_desativacao` DATETIME NULL,
  `id_usuario` INT NOT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`),
  KEY `id_consumidor` (`id_consumidor`)
);
