-- The technical report that decides an electrical damage claim, and the date it was refunded.
CREATE TABLE IF NOT EXISTS `laudo_dano_eletrico` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `protocolo` BIGINT NOT NULL,
  `sub_protocolo` INT NOT NULL,
  `data` DATETIME NULL,
  `procedente` TINYINT NOT NULL DEFAULT 0,
  `parecer` TEXT NULL,
  `valor` DOUBLE NOT NULL DEFAULT 0,
  `data_ressarcimento` DATETIME NULL,
  `id_usuario` INT NOT NULL DEFAULT 0,
  UNIQUE KEY `protocolo` (`protocolo`, `sub_protocolo`)
);
