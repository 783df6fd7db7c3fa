-- Consumers of the billing database (the invoices' cons_id is their consreg).
CREATE TABLE IF NOT EXISTS `consum` (
  `consreg` INT NOT NULL AUTO_INCREMENT,
  `nome` VARCHAR(150) NULL,
  PRIMARY KEY (`consreg`)
);
