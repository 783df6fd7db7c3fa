-- Installment agreements brought from the old system (ids such as SA-123), read like os_parcela.
CREATE TABLE IF NOT EXISTS `sistema_antigo_parcelamento` LIKE `os_parcela`;
ALTER TABLE `sistema_antigo_parcelamento` MODIFY `id` VARCHAR(20) NOT NULL;
