CREATE TABLE IF NOT EXISTS `tipo_medicao_aparelho` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NULL,
  PRIMARY KEY (`id`)
);
