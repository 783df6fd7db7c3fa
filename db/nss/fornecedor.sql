-- Suppliers (technical assistance that damaged equipment is sent to).
CREATE TABLE IF NOT EXISTS `fornecedor` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NOT NULL DEFAULT '',
  `cpf_cnpj` VARCHAR(20) NULL,
  `telefone` VARCHAR(30) NULL,
  `email` VARCHAR(150) NULL,
  `endereco` VARCHAR(150) NULL,
  PRIMARY KEY (`id`)
);
