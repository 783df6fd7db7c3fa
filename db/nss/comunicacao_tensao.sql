-- The result of a supply-voltage report told to the consumer (frmComunicacaoTensaoFornecimento).
CREATE TABLE IF NOT EXISTS `comunicacao_tensao` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `protocolo` BIGINT NOT NULL,
  `protocolo_sub` INT NOT NULL,
  `id_laudo` INT NOT NULL DEFAULT 0,
  `data` DATETIME NULL,
  `meio` VARCHAR(30) NULL,
  `texto` TEXT NULL,
  `id_usuario` INT NOT NULL DEFAULT 0,
  UNIQUE KEY `protocolo` (`protocolo`, `protocolo_sub`)
);
