-- The program's users (usuarios.id) that answer for each ombudsman sector.
CREATE TABLE IF NOT EXISTS `ouvidoria_usuario_setor` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_ouvidoria_usuario` BIGINT NULL DEFAULT 0,
  `id_ouvidoria_setor` BIGINT NULL DEFAULT 0,
  PRIMARY KEY (`id`)
);
