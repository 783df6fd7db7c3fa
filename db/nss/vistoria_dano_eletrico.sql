-- Inspections of the consumer unit for an electrical damage claim.
CREATE TABLE IF NOT EXISTS `vistoria_dano_eletrico` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `protocolo` BIGINT NOT NULL,
  `sub_protocolo` INT NOT NULL,
  `data` DATETIME NULL,
  `responsavel` VARCHAR(150) NULL,
  `observacao` TEXT NULL,
  `id_usuario` INT NOT NULL DEFAULT 0,
  KEY `protocolo` (`protocolo`, `sub_protocolo`)
);
