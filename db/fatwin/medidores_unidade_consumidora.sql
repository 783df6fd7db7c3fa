-- Where the billing database's meters were installed or removed, one row a movement.
CREATE TABLE IF NOT EXISTS `medidores_unidade_consumidora` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `idsituacao` INT NULL DEFAULT 0,
  `idmedidor` BIGINT NULL DEFAULT 0,
  `idunidade_consumidora` BIGINT NULL DEFAULT 0,
  `lancamento` DATETIME NULL,
  `situacao` VARCHAR(20) NULL,
  `idusuarios` INT NULL DEFAULT 0,
  `os_id` BIGINT NULL DEFAULT 0,
  `os_protocolo` VARCHAR(20) NULL,
  `observacao` TEXT NULL,
  PRIMARY KEY (`id`)
);
