-- One row a menu item of a profile: `name` is the ToolStripItem name, `habilitado` its state.
CREATE TABLE IF NOT EXISTS `permissao_menu_det` (
  `id_detalhe` INT NOT NULL AUTO_INCREMENT,
  `id_permissao` INT NOT NULL,
  `id_sistema` INT NOT NULL,
  `name` VARCHAR(100) NOT NULL,
  `habilitado` TINYINT(1) NOT NULL DEFAULT 1,
  PRIMARY KEY (`id_detalhe`),
  KEY `perfil` (`id_sistema`, `id_permissao`)
);
