-- Service orders grouped under a parent order.
CREATE TABLE IF NOT EXISTS `ordem_servico_agrupamento` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `protocolo_mae` BIGINT NULL DEFAULT 0,
  `sub_mae` BIGINT NULL DEFAULT 0,
  `protocolo_agrupado` BIGINT NULL DEFAULT 0,
  `sub_agrupado` BIGINT NULL DEFAULT 0,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`)
);
