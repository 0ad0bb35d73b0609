-- Area invoice3: routines the gen-3 invoice screens call.
-- func_itemMultiplier is also written, the same, by the invoice4 area (db/85_invoice4_procs.sql):
-- both screens read units through it; either copy makes it.

DROP FUNCTION IF EXISTS func_itemMultiplier;
DELIMITER $$
CREATE FUNCTION func_itemMultiplier(v_item_id BIGINT, v_unit_id BIGINT) RETURNS DECIMAL(18,6)
READS SQL DATA
BEGIN
  DECLARE v_level INT DEFAULT NULL;
  DECLARE v_result DECIMAL(18,6) DEFAULT 1;
  DECLARE v_mult DECIMAL(18,6);
  DECLARE done INT DEFAULT 0;
  DECLARE cur CURSOR FOR
    SELECT IFNULL(NULLIF(TRIM(multiplier), '') + 0, 1) FROM items_unit
     WHERE item_id = v_item_id AND CAST(IFNULL(NULLIF(level, ''), 0) AS SIGNED) <= v_level;
  DECLARE CONTINUE HANDLER FOR NOT FOUND SET done = 1;

  SELECT CAST(IFNULL(NULLIF(level, ''), 1) AS SIGNED) INTO v_level
    FROM items_unit WHERE itemunit_id = v_unit_id AND item_id = v_item_id LIMIT 1;
  IF v_level IS NULL THEN
    RETURN 1;
  END IF;
  SET done = 0;
  OPEN cur;
  read_loop: LOOP
    FETCH cur INTO v_mult;
    IF done = 1 THEN LEAVE read_loop; END IF;
    IF v_mult <> 0 THEN SET v_result = v_result * v_mult; END IF;
  END LOOP;
  CLOSE cur;
  RETURN v_result;
END$$
DELIMITER ;
