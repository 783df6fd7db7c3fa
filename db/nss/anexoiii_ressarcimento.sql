-- Compensations for violated commercial-service deadlines, by month (frmRelatorioAnexo3QualidadeAtendimento
-- writes them; frmCalculoRessarcimentoAtendimento lists them).
CREATE TABLE IF NOT EXISTS `anexoiii_ressarcimento` (
  `anomes` INT(6) NOT NULL DEFAULT 0,
  `id_consumidor` INT(11) NOT NULL DEFAULT 0,
  `id_uc` INT(11) NOT NULL DEFAULT 0,
  `sequencia_os` BIGINT(1) NOT NULL DEFAULT 0,
  `cons_id` INT(11) NOT NULL DEFAULT 0,
  `unid_id` INT(11) NOT NULL DEFAULT 0,
  `zona` VARCHAR(3) NOT NULL DEFAULT '000',
  `livro` VARCHAR(2) NOT NULL DEFAULT '00',
  `conta` VARCHAR(6) NOT NULL DEFAULT '000000',
  `id_codigo` BIGINT(20) NOT NULL DEFAULT 0,
  `descricao` VARCHAR(255) DEFAULT '',
  `valor` DOUBLE NOT NULL DEFAULT 0,
  `referencia` VARCHAR(255) NOT NULL DEFAULT '',
  `id_usuario` BIGINT(20) DEFAULT NULL,
  `data_hora_usuario` DATETIME DEFAULT NULL,
  `id_class_comercial` VARCHAR(10) DEFAULT NULL,
  `descr_class_comercial` VARCHAR(255) DEFAULT NULL,
  `protocolo` BIGINT(20) NOT NULL DEFAULT 0,
  `sub_protocolo` INT(11) NOT NULL DEFAULT 0,
  `enviado` TINYINT(1) NOT NULL DEFAULT 0,
  `data_envio` DATETIME DEFAULT NULL,
  PRIMARY KEY (`anomes`, `id_consumidor`, `id_uc`, `sequencia_os`),
  KEY `keyenviado` (`enviado`)
);
