-- Installments of the agreements brought from the old system, read like os_parcela_det.
CREATE TABLE IF NOT EXISTS `sistema_antigo_parcelamento_det` LIKE `os_parcela_det`;
ALTER TABLE `sistema_antigo_parcelamento_det` MODIFY `id_parcela` VARCHAR(20) NULL;
