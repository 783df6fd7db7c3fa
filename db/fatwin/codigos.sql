-- Billing codes (services, fees, agreements) of the billing database: num, description and value.
CREATE TABLE IF NOT EXISTS `codigos` (
  `num` VARCHAR(20) NOT NULL,
  `descri` VARCHAR(150) NULL,
  `valor` VARCHAR(20) NULL,
  PRIMARY KEY (`num`)
);
