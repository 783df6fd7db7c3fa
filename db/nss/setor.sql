-- Sectors of the staff.
CREATE TABLE IF NOT EXISTS `setor` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
