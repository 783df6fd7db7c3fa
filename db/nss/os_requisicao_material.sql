-- Material requested for a service order (by os.sequencia_os).
CREATE TABLE IF NOT EXISTS `os_requisicao_material` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `sequencia_os` INT NOT NULL DEFAULT 0,
  `descricao` VARCHAR(150) NOT NULL DEFAULT '',
  `quantidade` DOUBLE NOT NULL DEFAULT 0,
  `data_hora` DATETIME NULL,
  `id_usuario` INT NOT NULL DEFAULT 0,
  `nome_usuario` VARCHAR(150) NULL,
  PRIMARY KEY (`id`),
  KEY `sequencia_os` (`sequencia_os`)
);
