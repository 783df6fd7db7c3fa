-- Staff (colaborador) of a vehicle movement (movto_veiculo).
CREATE TABLE IF NOT EXISTS `movto_veiculo_det` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `id_movto_veiculo` INT NOT NULL DEFAULT 0,
  `id_colaborador` INT NOT NULL DEFAULT 0,
  PRIMARY KEY (`id`),
  KEY `id_movto_veiculo` (`id_movto_veiculo`)
);
