-- Addresses: neighbourhoods.
CREATE TABLE IF NOT EXISTS `logra_bairro` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NULL,
  `id_distrito` BIGINT NULL DEFAULT 0,
  `descricao_distrito` VARCHAR(150) NULL,
  `id_municipio` BIGINT NULL DEFAULT 0,
  `descricao_municipio` VARCHAR(150) NULL,
  `descricao_uf` VARCHAR(150) NULL,
  `id_fatwin` BIGINT NULL DEFAULT 0,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`)
);
