-- Addresses: cities (municipios).
CREATE TABLE IF NOT EXISTS `logra_municipio` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NULL,
  `descricao_uf` VARCHAR(150) NULL,
  `id_fatwin` BIGINT NULL DEFAULT 0,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`)
);
