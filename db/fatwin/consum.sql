-- Consumers of the billing database (consreg), with what the bills print of them.
CREATE TABLE IF NOT EXISTS `consum` (
  `consreg` INT NOT NULL AUTO_INCREMENT,
  `nome` VARCHAR(150) NULL,
  `cgc` VARCHAR(20) NULL,
  `nome_conjuge` VARCHAR(150) NULL,
  PRIMARY KEY (`consreg`)
);
