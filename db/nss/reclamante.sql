-- Complainants: people who ask for a service or complain without being the holder.
CREATE TABLE IF NOT EXISTS `reclamante` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `nome` VARCHAR(150) NULL,
  `cpf_cnpj` VARCHAR(150) NULL,
  `rg` VARCHAR(150) NULL,
  `telefone` VARCHAR(150) NULL,
  `celular` VARCHAR(150) NULL,
  `email` VARCHAR(150) NULL,
  `endereco` VARCHAR(150) NULL,
  `numero` VARCHAR(150) NULL,
  `complemento` VARCHAR(150) NULL,
  `bairro` VARCHAR(150) NULL,
  `cidade` VARCHAR(150) NULL,
  `uf` VARCHAR(150) NULL,
  `cep` VARCHAR(150) NULL,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`)
);
