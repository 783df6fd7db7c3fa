CREATE TABLE IF NOT EXISTS `atendimento_comercial` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `protocolo` BIGINT NOT NULL,
  `sub_protocolo` INT NOT NULL DEFAULT 1,
  `codigo_classificacao_comercial` VARCHAR(20) NOT NULL DEFAULT '',
  `evento` CHAR(1) NOT NULL DEFAULT 'I',
  `id_registro` BIGINT NOT NULL DEFAULT 0,
  `id_consumidor` INT NOT NULL DEFAULT 0,
  `nome_consumidor` VARCHAR(150) NOT NULL DEFAULT '',
  `id_uc` INT NOT NULL DEFAULT 0,
  `nome_uc` VARCHAR(150) NOT NULL DEFAULT '',
  `id_reclamante` INT NOT NULL DEFAULT 0,
  `nome_reclamante` VARCHAR(150) NOT NULL DEFAULT '',
  `observacao` TEXT NULL,
  `data_hora` DATETIME NULL,
  `id_usuario` INT NOT NULL DEFAULT 0,
  KEY `protocolo` (`protocolo`)
);
