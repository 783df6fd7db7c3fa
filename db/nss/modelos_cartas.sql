-- Letter models (rich text) registered by Cadastro.UI.frmCadastroModeloCarta.
CREATE TABLE IF NOT EXISTS `modelos_cartas` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NULL,
  `id_modelos_cartas_tipos` BIGINT NULL DEFAULT 0,
  `descricao_modelos_cartas_tipos` VARCHAR(150) NULL,
  `modelo_rtf` MEDIUMTEXT NULL,
  PRIMARY KEY (`id`)
);
