-- Units requested by a new-connection order before they become a uc row.
CREATE TABLE IF NOT EXISTS `uc_nova_ligacao` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_consumidor` BIGINT NULL DEFAULT 0,
  `nome` VARCHAR(150) NULL,
  `endereco` VARCHAR(150) NULL,
  `numero` VARCHAR(150) NULL,
  `complemento` VARCHAR(150) NULL,
  `bairro` VARCHAR(150) NULL,
  `cidade` VARCHAR(150) NULL,
  `uf` VARCHAR(150) NULL,
  `cep` VARCHAR(150) NULL,
  `id_endereco` BIGINT NULL DEFAULT 0,
  `zlc` VARCHAR(150) NULL,
  `rota` VARCHAR(150) NULL,
  `sequencia` BIGINT NULL DEFAULT 0,
  `id_medidor` BIGINT NULL DEFAULT 0,
  `numero_medidor` VARCHAR(150) NULL,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`)
);
