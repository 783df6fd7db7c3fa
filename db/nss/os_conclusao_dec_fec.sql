-- Origin, type, cause and detail (DEC/FEC) of a concluded switching order (os.id/os.id_sub).
CREATE TABLE IF NOT EXISTS `os_conclusao_dec_fec` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `protocolo` BIGINT NOT NULL DEFAULT 0,
  `sub_protocolo` INT NOT NULL DEFAULT 0,
  `id_dec_fec_origem` INT NULL,
  `nome_dec_fec_origem` VARCHAR(150) NULL,
  `id_dec_fec_tipo` INT NULL,
  `nome_dec_fec_tipo` VARCHAR(150) NULL,
  `id_dec_fec_causa` INT NULL,
  `nome_dec_fec_causa` VARCHAR(150) NULL,
  `id_dec_fec_detalhe` INT NULL,
  `nome_dec_fec_detalhe` VARCHAR(150) NULL,
  PRIMARY KEY (`id`),
  KEY `protocolo` (`protocolo`, `sub_protocolo`)
);
