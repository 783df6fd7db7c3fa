-- Units hit by a power-outage order (class 200.01): a comma-separated list of uc ids, set by the
-- manoeuvre screen. numbers_aux (1..500) splits the list into rows.
CREATE TABLE IF NOT EXISTS `os_falta_energia_ucs_atingidas` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `protocolo` BIGINT NOT NULL DEFAULT 0,
  `protocolo_sub` INT NOT NULL DEFAULT 0,
  `ucs_atingidas` TEXT NULL,
  `id_usuario` INT NOT NULL DEFAULT 0,
  `data_hora_usuario` DATETIME NULL,
  PRIMARY KEY (`id`),
  UNIQUE KEY `protocolo` (`protocolo`, `protocolo_sub`)
);
CREATE TABLE IF NOT EXISTS `numbers_aux` (
  `n` INT NOT NULL,
  PRIMARY KEY (`n`)
);
INSERT IGNORE INTO `numbers_aux` (`n`) SELECT `seq` FROM `seq_1_to_500`;
