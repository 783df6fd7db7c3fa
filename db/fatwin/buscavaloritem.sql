-- The items of an invoice (nf.itensserv) are "code?value$reference;" one after another. The sum of
-- the values of the items whose code starts with pBusca (item 0302080099 holds a reference, not a
-- value); buscavlritem is the same sum under the name other queries use.
DELIMITER //
CREATE FUNCTION IF NOT EXISTS `buscavaloritem`(pTexto TEXT, pBusca VARCHAR(20)) RETURNS DOUBLE DETERMINISTIC
BEGIN
  DECLARE dblSoma DOUBLE DEFAULT 0;
  DECLARE strItem, strCodigo TEXT;
  DECLARE intPos INT DEFAULT 1;
  WHILE pTexto IS NOT NULL AND intPos <= CHAR_LENGTH(pTexto) DO
    SET strItem = SUBSTRING_INDEX(SUBSTRING(pTexto, intPos), ';', 1);
    SET intPos = intPos + CHAR_LENGTH(strItem) + 1;
    SET strCodigo = TRIM(SUBSTRING_INDEX(strItem, '?', 1));
    IF LOCATE('?', strItem) > 0 AND LEFT(strCodigo, CHAR_LENGTH(pBusca)) = pBusca AND strCodigo <> '0302080099' THEN
      SET dblSoma = dblSoma + (SUBSTRING_INDEX(SUBSTRING(strItem, LOCATE('?', strItem) + 1), '$', 1) + 0);
    END IF;
  END WHILE;
  RETURN dblSoma;
END//
CREATE FUNCTION IF NOT EXISTS `buscavlritem`(pTexto TEXT, pBusca VARCHAR(20)) RETURNS DOUBLE DETERMINISTIC
  RETURN `buscavaloritem`(pTexto, pBusca)//
-- The reference (the text after "$") of the last item whose code starts with pBusca.
CREATE FUNCTION IF NOT EXISTS `buscarefitem`(pTexto TEXT, pBusca VARCHAR(20)) RETURNS VARCHAR(255) DETERMINISTIC
BEGIN
  DECLARE strRef VARCHAR(255) DEFAULT '';
  DECLARE strItem TEXT;
  DECLARE intPos INT DEFAULT 1;
  WHILE pTexto IS NOT NULL AND intPos <= CHAR_LENGTH(pTexto) DO
    SET strItem = SUBSTRING_INDEX(SUBSTRING(pTexto, intPos), ';', 1);
    SET intPos = intPos + CHAR_LENGTH(strItem) + 1;
    IF LEFT(TRIM(SUBSTRING_INDEX(strItem, '?', 1)), CHAR_LENGTH(pBusca)) = pBusca THEN
      SET strRef = IF(LOCATE('$', strItem) > 0, SUBSTRING(strItem, LOCATE('$', strItem) + 1), '');
    END IF;
  END WHILE;
  RETURN strRef;
END//
DELIMITER ;
