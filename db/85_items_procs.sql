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

-- Item screen (Frm_Items3) with StockEntries 0, where nothing is posted to a stock table: the
-- stock movements of the items in v_itemid (comma separated) up to v_dt_to, read from the entries
-- themselves: opening balances (items_opening, at the start of the item's fiscal year, under the
-- item screen's voucher type) and the lines of the vouchers that move stock (saletax_m
-- StkLedgerEffect 1: qty x unit_equalto in at its location, out of its "to" location), in the
-- smallest unit -> session table tt_stkentries. v_LocationId 0 and v_serial '' take all.
DELIMITER $$
DROP PROCEDURE IF EXISTS proc_stkItem_Collect $$
CREATE PROCEDURE proc_stkItem_Collect(IN v_itemid TEXT, IN v_LocationId BIGINT, IN v_serial VARCHAR(100), IN v_dt_to DATETIME)
BEGIN
  DROP TEMPORARY TABLE IF EXISTS tt_stkentries;
  CREATE TEMPORARY TABLE tt_stkentries (item_id int, locationd_id int, m_id bigint, d_id bigint, vouchertype_id int,
    dated datetime, qty decimal(18,4), rate decimal(18,4), serial varchar(100), attrib1 varchar(255)) ENGINE=MEMORY;
  INSERT INTO tt_stkentries
  SELECT * FROM (
    SELECT o.item_id, o.Location_Id AS locationd_id, o.itemsopening_id AS m_id, o.itemsopening_id AS d_id, i.VoucherType_Id AS vouchertype_id,
           IFNULL(f.dt_from, '1900-01-01') AS dated, o.qty * IF(o.unit_equalto = 0, 1, o.unit_equalto) AS qty,
           o.rate / IF(o.unit_equalto = 0, 1, o.unit_equalto) AS rate, o.Serial AS serial, o.Attrib1 AS attrib1
      FROM items_opening o JOIN items i ON i.item_id = o.item_id LEFT JOIN fiscalyear f ON f.fiscalyear_id = i.fiscalyear_id
    UNION ALL
    SELECT d.item_id, d.Locationd_id, m.saletaxm_id, d.saletaxd_id, m.VoucherType_Id, m.dated,
           d.qty * IF(d.unit_equalto = 0, 1, d.unit_equalto), d.rate / IF(d.unit_equalto = 0, 1, d.unit_equalto), d.serial, d.Attrib1
      FROM saletax_d d JOIN saletax_m m ON m.saletaxm_id = d.saletaxm_id WHERE m.StkLedgerEffect = 1 AND d.qty <> 0
    UNION ALL
    SELECT d.item_id, d.locationDto_id, m.saletaxm_id, d.saletaxd_id, m.VoucherType_Id, m.dated,
           -d.qty * IF(d.unit_equalto = 0, 1, d.unit_equalto), d.rate / IF(d.unit_equalto = 0, 1, d.unit_equalto), d.serial, d.Attrib1
      FROM saletax_d d JOIN saletax_m m ON m.saletaxm_id = d.saletaxm_id
     WHERE m.StkLedgerEffect = 1 AND d.qty <> 0 AND d.locationDto_id <> 0 AND d.locationDto_id <> d.Locationd_id) e
   WHERE FIND_IN_SET(e.item_id, REPLACE(v_itemid, ' ', '')) > 0 AND e.dated <= v_dt_to
     AND (v_LocationId = 0 OR e.locationd_id = v_LocationId) AND (IFNULL(v_serial, '') = '' OR e.serial = v_serial);
END $$

-- The item's balance per location (and serial) -> tmp_stktrialclosingonly: QtyC and BalQtyC the
-- balance, attrib1 a date as the screen shows it (the latest of the entries, else v_dt_to).
DROP PROCEDURE IF EXISTS proc_stkTrialClosingOnly_SingleItem_v2 $$
CREATE PROCEDURE proc_stkTrialClosingOnly_SingleItem_v2(IN v_itemid TEXT, IN v_serial VARCHAR(100), IN v_ShowZeroBalance INT,
    IN v_dt_to DATETIME, IN v_InsertIntoTempTable INT, IN v_LocationId INT, IN v_UserId INT)
BEGIN
  CALL proc_stkItem_Collect(v_itemid, v_LocationId, v_serial, v_dt_to);
  DELETE FROM tmp_stktrialclosingonly WHERE user_id = v_UserId;
  INSERT INTO tmp_stktrialclosingonly (user_id, Item_id, item_name, ItemsCategory_id, locationD_id, Location_Name, BalQtyC, QtyC, serial, attrib1)
  SELECT v_UserId, t.item_id, IFNULL(i.item_name, ''), IFNULL(i.itemscategory_id, 0), t.locationd_id, IFNULL(l.customertype_name, ''),
         SUM(t.qty), SUM(t.qty), IFNULL(t.serial, ''), DATE_FORMAT(IFNULL(MAX(STR_TO_DATE(NULLIF(t.attrib1, ''), '%Y-%m-%d')), v_dt_to), '%Y-%m-%d')
    FROM tt_stkentries t LEFT JOIN items i ON i.item_id = t.item_id LEFT JOIN customer_type l ON l.customertype_id = t.locationd_id
   GROUP BY t.item_id, t.locationd_id, t.serial
  HAVING v_ShowZeroBalance = 1 OR SUM(t.qty) <> 0;
  IF v_InsertIntoTempTable = 0 THEN
    SELECT * FROM tmp_stktrialclosingonly WHERE user_id = v_UserId;
  END IF;
END $$

-- The item's stock ledger from the same entries, as proc_stkLedgerSerial_v3 lays it out in
-- tmp_stkledgerserial (an opening line before v_dt_from, then each movement with the running
-- quantity); it takes the same arguments (the stock table's name is not read).
DROP PROCEDURE IF EXISTS proc_stkLedgerSerial_SingleItem $$
CREATE PROCEDURE proc_stkLedgerSerial_SingleItem(IN v_companyid INT, IN v_fiscalyearid INT, IN v_LocationId BIGINT,
    IN v_itemid TEXT, IN v_serial VARCHAR(100), IN v_dt_from DATETIME, IN v_dt_to DATETIME,
    IN v_InsertIntoTempTable INT, IN v_UserId INT, IN v_StocksTable_Name VARCHAR(64), IN v_ShowValue INT)
BEGIN
  CALL proc_stkItem_Collect(v_itemid, v_LocationId, v_serial, v_dt_to);
  DELETE FROM tmp_stkledgerserial WHERE user_id = v_UserId;
  INSERT INTO tmp_stkledgerserial (user_id, item_id, locationd_id, saletaxM_id, vouchertype_id, dated, OB, serial, qty_in, qty_out, balance, rate, value_in, value_out)
  SELECT v_UserId, item_id, locationd_id, m_id, vouchertype_id, dated, OB, serial, IF(qty > 0, qty, 0), IF(qty < 0, -qty, 0),
         SUM(qty) OVER (PARTITION BY item_id, locationd_id ORDER BY OB DESC, dated, m_id, d_id ROWS UNBOUNDED PRECEDING),
         IF(v_ShowValue = 1, rate, 0), IF(v_ShowValue = 1 AND value > 0, value, 0), IF(v_ShowValue = 1 AND value < 0, -value, 0)
    FROM (SELECT item_id, locationd_id, 0 AS m_id, 0 AS d_id, 0 AS vouchertype_id, v_dt_from AS dated, 'OB' AS OB, '' AS serial,
                 SUM(qty) AS qty, 0 AS rate, SUM(qty * rate) AS value
            FROM tt_stkentries WHERE dated < v_dt_from GROUP BY item_id, locationd_id
          UNION ALL
          SELECT item_id, locationd_id, m_id, d_id, vouchertype_id, dated, '', serial, qty, rate, qty * rate
            FROM tt_stkentries WHERE dated >= v_dt_from) x;
  IF v_InsertIntoTempTable = 0 THEN
    SELECT * FROM tmp_stkledgerserial WHERE user_id = v_UserId ORDER BY item_id, locationd_id, OB DESC, dated;
  END IF;
END $$
DELIMITER ;
