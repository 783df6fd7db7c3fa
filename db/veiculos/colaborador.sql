-- Staff (colaboradores) who execute service orders.
CREATE TABLE IF NOT EXISTS `colaborador` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `nome` VARCHAR(150) NULL,
  `cargo` VARCHAR(150) NULL,
  `email` VARCHAR(150) NULL,
  `telefone` VARCHAR(150) NULL,
  `situacao` VARCHAR(150) NULL,
  `id_usuario` BIGINT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  `profissao` VARCHAR(100) NULL,
  `id_setor` INT NULL DEFAULT 0,
  `descricao_setor` VARCHAR(100) NULL,
  `ativo` TINYINT(1) NOT NULL DEFAULT 1,
  `cpf` VARCHAR(20) NULL,
  `rg` VARCHAR(20) NULL,
  PRIMARY KEY (`id`)
);
