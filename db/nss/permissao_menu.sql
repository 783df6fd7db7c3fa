-- Menu permission profiles; usuarios.perfil_menus points at id_permissao.
CREATE TABLE IF NOT EXISTS `permissao_menu` (
  `id_permissao` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(60) NOT NULL DEFAULT '',
  PRIMARY KEY (`id_permissao`)
);
-- The distribution operation centre's profile (COD): the service-order screen opens on its sector
-- and refreshes itself for the users of this profile.
INSERT INTO `permissao_menu` (`descricao`) SELECT 'COD' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM `permissao_menu` WHERE `descricao` = 'COD');
