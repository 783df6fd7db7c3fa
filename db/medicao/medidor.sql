-- Meters.
CREATE TABLE IF NOT EXISTS `medidor` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `numero` VARCHAR(150) NULL,
  `modelo` VARCHAR(150) NULL,
  `id_fabricante` BIGINT NULL DEFAULT 0,
  `descricao_fabricante` VARCHAR(150) NULL,
  `id_tipo_medidor` BIGINT NULL DEFAULT 0,
  `descricao_tipo_medidor` VARCHAR(150) NULL,
  `id_tipo_fase` BIGINT NULL DEFAULT 0,
  `descricao_tipo_fase` VARCHAR(150) NULL,
  `id_transformador` BIGINT NULL DEFAULT 0,
  `descricao_transformador` VARCHAR(150) NULL,
  `id_almox` BIGINT NULL DEFAULT 0,
  `situacao` VARCHAR(150) NULL,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  `fase_ligacao` VARCHAR(150) NULL,
  `numero_digitos` BIGINT NULL,
  `const_kwh` DECIMAL(14,4) NULL DEFAULT 1,
  `ultima_leitura_kwh` BIGINT NULL DEFAULT 0,
  PRIMARY KEY (`id`)
);
