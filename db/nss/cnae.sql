-- Economic activity codes (CNAE) chosen for a new connection.
CREATE TABLE IF NOT EXISTS `cnae` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `codigo` VARCHAR(20) NULL,
  `descricao` VARCHAR(255) NULL,
  PRIMARY KEY (`id`)
);
