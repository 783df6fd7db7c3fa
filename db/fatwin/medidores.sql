-- Meters of the billing database, with their situation (1 installed, 6 and 7 removed).
CREATE TABLE IF NOT EXISTS `medidores` (
  `id` BIGINT NOT NULL,
  `idsituacao` INT NULL DEFAULT 0,
  PRIMARY KEY (`id`)
);
