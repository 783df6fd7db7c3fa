-- Codes of the charges the program sends to billing, by id; the Anexo III compensation takes the
-- description of its code (9070000041) from here.
CREATE TABLE IF NOT EXISTS `codigo` (
  `id` BIGINT NOT NULL,
  `descricao` VARCHAR(255) NULL,
  PRIMARY KEY (`id`)
);
