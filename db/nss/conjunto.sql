-- The billing database's electrical sets (fatwin conjunto) under this database's name, where the
-- DRP/DRC calculation's S02 file reads its codigo_conjunto.
CREATE OR REPLACE VIEW `conjunto` AS SELECT * FROM `fatwin`.`conjunto`;
