-- Users of the program; frmLogin checks login and senha (SHA-256 of the password).
CREATE TABLE IF NOT EXISTS `usuarios` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `nome` VARCHAR(100) NOT NULL DEFAULT '',
  `login` VARCHAR(50) NOT NULL,
  `senha` VARCHAR(64) NOT NULL DEFAULT '',
  `perfil_menus` INT NOT NULL DEFAULT 0,
  `tipo_acesso` VARCHAR(30) NOT NULL DEFAULT '',
  PRIMARY KEY (`id`),
  UNIQUE KEY `login` (`login`)
);
INSERT IGNORE INTO `usuarios` (`id`, `nome`, `login`, `senha`, `perfil_menus`, `tipo_acesso`)
VALUES (1, 'Administrador', 'admin', SHA2('admin', 256), 0, 'Administrador');
