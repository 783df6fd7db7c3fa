-- The items of an invoice (nf.itensserv) one a line, made once an invoice by criaitensfatura for the
-- group A bill to print them: code, its description (codigos), value and reference.
CREATE TABLE IF NOT EXISTS `temp_item_fatura` (
  `id` INT NOT NULL AUTO_INCREMENT,
  `numnf` BIGINT NULL DEFAULT 0,
  `mesano` VARCHAR(7) NULL,
  `coditem` VARCHAR(20) NULL,
  `descricao` VARCHAR(150) NULL,
  `valor` DOUBLE NULL DEFAULT 0,
  `ref` VARCHAR(100) NULL,
  PRIMARY KEY (`id`),
  KEY `numnf` (`numnf`, `mesano`)
);
DELIMITER //
CREATE PROCEDURE IF NOT EXISTS `criaitensfatura`(pNumNf DOUBLE, pMesAno VARCHAR(7))
BEGIN
  DECLARE strTexto, strItem TEXT;
  DECLARE intPos INT DEFAULT 1;
  SELECT `itensserv` INTO strTexto FROM `nf` WHERE `numnf` = pNumNf AND `mesano` = pMesAno LIMIT 1;
  WHILE strTexto IS NOT NULL AND intPos <= CHAR_LENGTH(strTexto) DO
    SET strItem = SUBSTRING_INDEX(SUBSTRING(strTexto, intPos), ';', 1);
    SET intPos = intPos + CHAR_LENGTH(strItem) + 1;
    IF LOCATE('?', strItem) > 0 THEN
      INSERT INTO `temp_item_fatura` (`numnf`, `mesano`, `coditem`, `descricao`, `valor`, `ref`)
      SELECT pNumNf, pMesAno, TRIM(SUBSTRING_INDEX(strItem, '?', 1)),
             (SELECT `descri` FROM `codigos` WHERE `num` = TRIM(SUBSTRING_INDEX(strItem, '?', 1))),
             SUBSTRING_INDEX(SUBSTRING(strItem, LOCATE('?', strItem) + 1), '$', 1) + 0,
             IF(LOCATE('$', strItem) > 0, SUBSTRING(strItem, LOCATE('$', strItem) + 1), '');
    END IF;
  END WHILE;
END//
DELIMITER ;
