-- Which suppliers serve which families (nss familia and fornecedor), in the stock-room database.
CREATE TABLE IF NOT EXISTS `familia_fornecedor` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_familia` INT NOT NULL DEFAULT 0,
  `descricao_familia` VARCHAR(100) NULL,
  `id_fornecedor` INT NOT NULL DEFAULT 0,
  `descricao_fornecedor` VARCHAR(150) NULL,
  PRIMARY KEY (`id`)
);
