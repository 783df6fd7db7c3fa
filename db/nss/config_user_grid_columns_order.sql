-- Column order of the service-order grid, saved per user.
CREATE TABLE IF NOT EXISTS `config_user_grid_columns_order` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_usuario` INT NOT NULL DEFAULT 0,
  `ordem_colunas` TEXT NULL,
  PRIMARY KEY (`id`),
  KEY `id_usuario` (`id_usuario`)
);
