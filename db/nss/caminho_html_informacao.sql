-- The HTML file that the information screen shows for each commercial classification.
CREATE TABLE IF NOT EXISTS `caminho_html_informacao` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_class_comercial` VARCHAR(20) NOT NULL DEFAULT '',
  `descricao` VARCHAR(150) NULL,
  `caminho` VARCHAR(255) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`)
);
