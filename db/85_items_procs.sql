-- Functions the item screens call (Frm_Items3 opening-balance grid and line dialog, Common.PackingName).
DELIMITER $$
DROP FUNCTION IF EXISTS func_itemMultiplier $$
-- How many base units (the unit with head_itemunitid 0) one unit of the item holds: the product of
-- the multipliers along the unit's chain up to the base unit. 0 when the unit is not the item's.
CREATE FUNCTION func_itemMultiplier(v_item_id BIGINT, v_unit_id BIGINT) RETURNS DECIMAL(30,9)
READS SQL DATA
BEGIN
  DECLARE v_result DECIMAL(30,9) DEFAULT 1;
  DECLARE v_mult DECIMAL(30,9);
  DECLARE v_head BIGINT;
  DECLARE v_steps INT DEFAULT 0;
  SET v_head = v_unit_id;
  WHILE v_head <> 0 AND v_steps < 10 DO
    SET v_mult = NULL;
    SELECT IFNULL(NULLIF(multiplier, ''), 1), head_itemunitid INTO v_mult, v_head
      FROM items_unit WHERE itemunit_id = v_head AND item_id = v_item_id LIMIT 1;
    IF v_mult IS NULL THEN RETURN 0; END IF;
    SET v_result = v_result * v_mult;
    SET v_steps = v_steps + 1;
  END WHILE;
  RETURN v_result;
END $$

DROP FUNCTION IF EXISTS func_itemPacking $$
-- The item's units from the base unit up, each with its multiplier, e.g. "1 Pc / 12 Box".
CREATE FUNCTION func_itemPacking(v_item_id BIGINT) RETURNS VARCHAR(255)
READS SQL DATA
BEGIN
  DECLARE v_packing VARCHAR(255);
  SELECT GROUP_CONCAT(CONCAT(TRIM(TRAILING '.' FROM TRIM(TRAILING '0' FROM multiplier)), ' ', uom_name) ORDER BY itemunit_id SEPARATOR ' / ')
    INTO v_packing FROM items_unit WHERE item_id = v_item_id;
  RETURN IFNULL(v_packing, '');
END $$
DELIMITER ;
