-- Codes of the billing database's items and fees (num), with the fee value (decimal comma, as the
-- billing database writes it) and the date it is in force from.
CREATE TABLE IF NOT EXISTS `codigos` (
  `num` VARCHAR(20) NOT NULL,
  `descri` VARCHAR(150) NULL,
  `valor` VARCHAR(20) NULL,
  `datanova` DATE NULL,
  PRIMARY KEY (`num`)
);
