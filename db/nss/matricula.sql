-- Member numbers (matricula) of the co-operative and the consumer holding each.
CREATE TABLE IF NOT EXISTS `matricula` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_consumidor` BIGINT NULL DEFAULT 0,
  PRIMARY KEY (`id`)
);
