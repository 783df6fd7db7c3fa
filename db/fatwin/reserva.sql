-- Invoices reserved (flgst R) when an installment agreement pays them.
CREATE TABLE IF NOT EXISTS `reserva` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `numnf` BIGINT NULL DEFAULT 0,
  `mesano` VARCHAR(7) NULL,
  `zona` VARCHAR(3) NULL,
  `livro` VARCHAR(2) NULL,
  `conta` VARCHAR(6) NULL,
  `flgst` VARCHAR(1) NULL,
  `banarrec` VARCHAR(3) NULL,
  `datares` DATE NULL,
  `valortot` DECIMAL(14,2) NULL DEFAULT 0,
  `valorliq` DECIMAL(14,2) NULL DEFAULT 0,
  PRIMARY KEY (`id`)
);
