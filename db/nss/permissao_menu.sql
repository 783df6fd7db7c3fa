-- Menu permission profiles; usuarios.perfil_menus points at id_permissao.
CREATE TABLE IF NOT EXISTS `permissao_menu` (
  `id_permissao` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(60) NOT NULL DEFAULT '',
  PRIMARY KEY (`id_permissao`)
);
