-- Sectors of the commercial classifications: one filter button each on the service-order screen.
CREATE TABLE IF NOT EXISTS `setor_clas_comercial` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(60) NOT NULL DEFAULT '',
  `imagem` BLOB NULL,
  PRIMARY KEY (`id`)
);
