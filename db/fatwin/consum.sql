-- Consumers of the billing database (the invoices' cons_id is their consreg).
CREATE TABLE IF NOT EXISTS `consum` (
  `consreg` INT NOT NULL AUTO_INCREMENT,
  `nome` VARCHAR(150) NULL,
  `cgc` VARCHAR(20) NULL,
  `nome_conjuge` VARCHAR(150) NULL,
  `insc` VARCHAR(150) NULL,
  `rg` VARCHAR(150) NULL,
  `end` VARCHAR(150) NULL,
  `complement` VARCHAR(150) NULL,
  `numero` VARCHAR(150) NULL,
  `quadra` VARCHAR(150) NULL,
  `lote` VARCHAR(150) NULL,
  `bairro` VARCHAR(150) NULL,
  `distrito` VARCHAR(150) NULL,
  `cidade` VARCHAR(150) NULL,
  `uf` VARCHAR(150) NULL,
  `cep` VARCHAR(150) NULL,
  PRIMARY KEY (`consreg`)
);
