-- Billing codes of agreements, fees and other charges: num, description and value (text, as the
-- billing system writes it, with a decimal comma).
CREATE TABLE IF NOT EXISTS `codigos` (
  `num` VARCHAR(20) NOT NULL,
  `descri` VARCHAR(150) NULL,
  `valor` VARCHAR(20) NULL,
  `datanova` DATE NULL,
  PRIMARY KEY (`num`)
);
