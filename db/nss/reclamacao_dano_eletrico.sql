-- An electrical damage claim (class 20.08 service order): how it came, when the damage happened and
-- who claims (the holder or a representative).
CREATE TABLE IF NOT EXISTS `reclamacao_dano_eletrico` (
  `protocolo` BIGINT NOT NULL,
  `sub_protocolo` INT NOT NULL,
  `forma_registro` VARCHAR(30) NULL,
  `data_ocorrencia` DATETIME NULL,
  `relato` TEXT NULL,
  `titular` TINYINT NOT NULL DEFAULT 1,
  `representante_nome` VARCHAR(150) NULL,
  `representante_cpf` VARCHAR(20) NULL,
  `representante_rg` VARCHAR(30) NULL,
  `representante_emissor_rg` VARCHAR(20) NULL,
  `representante_email` VARCHAR(150) NULL,
  `representante_telefone` VARCHAR(20) NULL,
  `representante_celular` VARCHAR(20) NULL,
  `representante_fax` VARCHAR(20) NULL,
  `procuracao` TINYINT NOT NULL DEFAULT 0,
  `id_usuario` INT NOT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`protocolo`, `sub_protocolo`)
);
