-- Summary by classification of the service-order/complaint report (frmRelOS empties and refills it).
CREATE TABLE IF NOT EXISTS `tmp_rel_os_det` (
  `id_class_comercial` VARCHAR(20) NOT NULL DEFAULT '',
  `descr_class_comercial` VARCHAR(150) NULL,
  `total` DOUBLE NOT NULL DEFAULT 0,
  `concluida` DOUBLE NOT NULL DEFAULT 0,
  `cancelada` DOUBLE NOT NULL DEFAULT 0,
  `aberta` DOUBLE NOT NULL DEFAULT 0,
  `perc_concluida` DOUBLE NOT NULL DEFAULT 0,
  `perc_cancelada` DOUBLE NOT NULL DEFAULT 0,
  `perc_aberta` DOUBLE NOT NULL DEFAULT 0,
  `perc_total` DOUBLE NOT NULL DEFAULT 0
);
