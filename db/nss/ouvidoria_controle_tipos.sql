-- Kinds of movement of an ombudsman complaint: 1 start, 2 conclusion, 3 cancellation, 6 a sector's
-- answer to a forwarding.
CREATE TABLE IF NOT EXISTS `ouvidoria_controle_tipos` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `descricao` VARCHAR(150) NULL,
  PRIMARY KEY (`id`)
);
INSERT IGNORE INTO `ouvidoria_controle_tipos` (`id`, `descricao`) VALUES
  (1, 'INÍCIO'), (2, 'CONCLUSÃO'), (3, 'CANCELAMENTO'), (6, 'ANÁLISE');
