-- Reports area, costing: the procedures rpt_UpdateCost_Seq, rpt_UpdateCost_FE and
-- rpt_BOMupdateCosting call.
DELIMITER $$

DROP PROCEDURE IF EXISTS proc_ItemPerpetualAVCO_v3 $$
-- Perpetual weighted average cost of one item (the costing method 10 of the costing screens):
-- the lines of its stock vouchers (StkLedgerEffect 1) in date order; a line that brings stock in
-- adds qty x rate to the stock value, a line that takes it out is costed at the running average
-- (saletax_d.cost, per rate unit, as the screens read it: qty*unit_equalto*cost/rate_unitequalto).
-- The item's opening (items_opening, as its screen's opening grid enters it) starts the stock and value.
-- Each line keeps the running balance (balqty, smallest unit), which the screens' error list reads.
CREATE PROCEDURE proc_ItemPerpetualAVCO_v3(IN v_itemId BIGINT, IN v_FiscalYearId BIGINT, IN v_CompanyId BIGINT)
BEGIN
  DECLARE v_done INT DEFAULT 0;
  DECLARE v_id INT;
  DECLARE v_qty, v_rate, v_runit DECIMAL(18,4);
  DECLARE v_stock, v_value, v_avg DECIMAL(18,4) DEFAULT 0;
  DECLARE cur CURSOR FOR
    SELECT d.saletaxd_id, d.qty * IF(d.unit_equalto = 0, 1, d.unit_equalto), IF(d.rate_unitequalto = 0, 1, d.rate_unitequalto)
      FROM saletax_d d INNER JOIN saletax_m m ON m.saletaxm_id = d.saletaxm_id
     WHERE d.item_id = v_itemId AND m.fiscalyear_id = v_FiscalYearId AND m.companies_id = v_CompanyId
       AND m.StkLedgerEffect = 1 AND d.qty <> 0
     ORDER BY m.dated, d.qty < 0, d.saletaxd_id;
  DECLARE CONTINUE HANDLER FOR NOT FOUND SET v_done = 1;
  SELECT IFNULL(SUM(qty * IF(unit_equalto = 0, 1, unit_equalto)), 0), IFNULL(SUM(Amount), 0) INTO v_stock, v_value
    FROM items_opening WHERE item_id = v_itemId;
  IF v_stock > 0 THEN
    SET v_avg = v_value / v_stock;
  END IF;
  OPEN cur;
  walk: LOOP
    FETCH cur INTO v_id, v_qty, v_runit;
    IF v_done = 1 THEN
      LEAVE walk;
    END IF;
    SET v_stock = v_stock + v_qty;
    IF v_qty > 0 THEN
      SELECT rate / v_runit INTO v_rate FROM saletax_d WHERE saletaxd_id = v_id;
      SET v_value = v_value + v_qty * v_rate;
      IF v_stock > 0 THEN
        SET v_avg = v_value / v_stock;
      END IF;
      UPDATE saletax_d SET balqty = v_stock, AvgCosting_Done = 1 WHERE saletaxd_id = v_id;
    ELSE
      SET v_value = v_stock * v_avg;
      UPDATE saletax_d SET cost = v_avg * v_runit, balqty = v_stock, AvgCosting_Done = 1 WHERE saletaxd_id = v_id;
    END IF;
  END LOOP;
  CLOSE cur;
END $$

DROP PROCEDURE IF EXISTS proc_StockEntry_CompanyFiscalYear $$
-- Rebuilds the stock table (v_StocksTable_Name) from every stock voucher of a company and fiscal
-- year, as the invoice screens write it for one voucher (proc_StockEntry, entry type 2), and from
-- the openings of its items, as the item screen writes them where its list posts stock (entry type 1).
CREATE PROCEDURE proc_StockEntry_CompanyFiscalYear(IN v_companyid INT, IN v_fiscalyearid INT, IN v_StocksTable_Name VARCHAR(64))
BEGIN
  DECLARE v_done, v_type INT DEFAULT 0;
  DECLARE v_id BIGINT;
  DECLARE cur CURSOR FOR SELECT 2, saletaxm_id FROM saletax_m
    WHERE companies_id = v_companyid AND fiscalyear_id = v_fiscalyearid AND StkLedgerEffect = 1
    UNION ALL SELECT 1, o.itemsopening_id FROM items_opening o JOIN items i ON i.item_id = o.item_id
      JOIN vouchertype_item s ON s.vouchertype_id = i.VoucherType_Id AND s.company_id = i.companies_id AND s.fiscalyear_id = i.fiscalyear_id
    WHERE i.companies_id = v_companyid AND i.fiscalyear_id = v_fiscalyearid AND s.StockEntries = 1;
  DECLARE CONTINUE HANDLER FOR NOT FOUND SET v_done = 1;
  OPEN cur;
  walk: LOOP
    FETCH cur INTO v_type, v_id;
    IF v_done = 1 THEN
      LEAVE walk;
    END IF;
    CALL proc_StockEntry(v_type, v_id, v_StocksTable_Name);
  END LOOP;
  CLOSE cur;
END $$

DROP PROCEDURE IF EXISTS proc_stkProcess_Month $$
-- One month (v_dtfrom..v_dtto) of a process (v_ProcessTypeId: 1 oil, 2 tin, 3 plastic), for all
-- its products or for one (v_processitemid <> 0, into tmp_processbalances_item). The vouchertypes
-- come from the screen's vouchertype_reversestock row: material debited to the process (Debit),
-- returned from it (ReturnedMaterial), the month-end process stock counted (ClosingBal) - all on the
-- raw materials mapped to the process in items_internalmap (source -> target) - and the production
-- of the process products (Production). Values are at the materials' cost. The month's production
-- cost = opening + debited - returned - closing; its rate goes to the production lines.
CREATE PROCEDURE proc_stkProcess_Month(IN v_dtfrom DATETIME, IN v_dtto DATETIME, IN v_vouchertypeid BIGINT,
    IN v_fiscalyearid BIGINT, IN v_companyid BIGINT, IN v_userid BIGINT, IN v_ProcessTypeId BIGINT,
    IN v_processitemid BIGINT, IN v_firsttime INT)
BEGIN
  DECLARE v_debit, v_returned, v_closing, v_production BIGINT DEFAULT 0;
  DECLARE v_oq, v_ov, v_dq, v_dv, v_rq, v_rv, v_cq, v_cv, v_pq, v_pv, v_rate DECIMAL(18,4) DEFAULT 0;
  SELECT DebitType_VoucherTypeId, ReturnedMaterialType_VoucherTypeId, ClosingBalType_VoucherTypeId, ProductionType_VoucherTypeId
    INTO v_debit, v_returned, v_closing, v_production
    FROM vouchertype_reversestock
   WHERE vouchertype_id = v_vouchertypeid AND company_id = v_companyid AND fiscalyear_id = v_fiscalyearid LIMIT 1;
  DROP TEMPORARY TABLE IF EXISTS tmp_process_lines;
  CREATE TEMPORARY TABLE tmp_process_lines AS
    SELECT m.vouchertype_id, d.saletaxd_id, d.item_id,
           ABS(d.qty * IF(d.unit_equalto = 0, 1, d.unit_equalto)) AS q,
           ABS(d.qty * IF(d.unit_equalto = 0, 1, d.unit_equalto) * d.cost / IF(d.rate_unitequalto = 0, 1, d.rate_unitequalto)) AS v
      FROM saletax_d d INNER JOIN saletax_m m ON m.saletaxm_id = d.saletaxm_id
     WHERE m.companies_id = v_companyid AND m.fiscalyear_id = v_fiscalyearid AND m.dated BETWEEN v_dtfrom AND v_dtto
       AND ((m.vouchertype_id IN (v_debit, v_returned, v_closing) AND d.item_id IN (SELECT source_itemid FROM items_internalmap
               WHERE processtype_id = v_ProcessTypeId AND (v_processitemid = 0 OR target_itemid = v_processitemid)))
         OR (m.vouchertype_id = v_production AND d.item_id IN (SELECT target_itemid FROM items_internalmap
               WHERE processtype_id = v_ProcessTypeId AND (v_processitemid = 0 OR target_itemid = v_processitemid))));
  SELECT IFNULL(SUM(IF(vouchertype_id = v_debit, q, 0)), 0), IFNULL(SUM(IF(vouchertype_id = v_debit, v, 0)), 0),
         IFNULL(SUM(IF(vouchertype_id = v_returned, q, 0)), 0), IFNULL(SUM(IF(vouchertype_id = v_returned, v, 0)), 0),
         IFNULL(SUM(IF(vouchertype_id = v_closing, q, 0)), 0), IFNULL(SUM(IF(vouchertype_id = v_production, q, 0)), 0)
    INTO v_dq, v_dv, v_rq, v_rv, v_cq, v_pq FROM tmp_process_lines;
  IF v_firsttime = 0 THEN
    IF v_processitemid = 0 THEN
      SELECT closing_qty, closing_value INTO v_oq, v_ov FROM tmp_processbalances
       WHERE processtype_id = v_ProcessTypeId AND tmp_processbalances.v_companyid = v_companyid
         AND tmp_processbalances.v_fiscalyearid = v_fiscalyearid AND from_date < v_dtfrom ORDER BY from_date DESC LIMIT 1;
    ELSE
      SELECT closing_qty, closing_value INTO v_oq, v_ov FROM tmp_processbalances_item
       WHERE processtype_id = v_ProcessTypeId AND item_id = v_processitemid AND tmp_processbalances_item.v_companyid = v_companyid
         AND tmp_processbalances_item.v_fiscalyearid = v_fiscalyearid AND from_date < v_dtfrom ORDER BY from_date DESC LIMIT 1;
    END IF;
  END IF;
  IF v_oq + v_dq - v_rq <> 0 THEN
    SET v_cv = v_cq * (v_ov + v_dv - v_rv) / (v_oq + v_dq - v_rq);
  END IF;
  SET v_pv = v_ov + v_dv - v_rv - v_cv;
  IF v_pq <> 0 THEN
    SET v_rate = v_pv / v_pq;
    UPDATE saletax_d d INNER JOIN tmp_process_lines l ON l.saletaxd_id = d.saletaxd_id AND l.vouchertype_id = v_production
       SET d.rate = v_rate * IF(d.rate_unitequalto = 0, 1, d.rate_unitequalto), d.amount = ABS(d.qty * IF(d.unit_equalto = 0, 1, d.unit_equalto)) * v_rate;
  END IF;
  IF v_processitemid = 0 THEN
    INSERT INTO tmp_processbalances (from_date, to_date, processtype_id, v_companyid, v_fiscalyearid, user_id, opening_qty, opening_value,
        debit_qty, debit_value, returned_qty, returned_value, closing_qty, closing_value, production_qty, production_value, production_rate)
    VALUES (v_dtfrom, v_dtto, v_ProcessTypeId, v_companyid, v_fiscalyearid, v_userid, v_oq, v_ov, v_dq, v_dv, v_rq, v_rv, v_cq, v_cv, v_pq, v_pv, v_rate);
  ELSE
    INSERT INTO tmp_processbalances_item (from_date, to_date, processtype_id, v_companyid, v_fiscalyearid, user_id, item_id, opening_qty, opening_value,
        debit_qty, debit_value, returned_qty, returned_value, closing_qty, closing_value, production_qty, production_value, production_rate)
    VALUES (v_dtfrom, v_dtto, v_ProcessTypeId, v_companyid, v_fiscalyearid, v_userid, v_processitemid, v_oq, v_ov, v_dq, v_dv, v_rq, v_rv, v_cq, v_cv, v_pq, v_pv, v_rate);
  END IF;
  DROP TEMPORARY TABLE IF EXISTS tmp_process_lines;
END $$

DROP PROCEDURE IF EXISTS proc_stkProcess_Oil $$
CREATE PROCEDURE proc_stkProcess_Oil(IN v_dtfrom DATETIME, IN v_dtto DATETIME, IN v_vouchertypeid BIGINT, IN v_fiscalyearid BIGINT,
    IN v_companyid BIGINT, IN insertIntoTemp BIGINT, IN v_userid BIGINT, IN v_firsttime SMALLINT)
BEGIN
  CALL proc_stkProcess_Month(v_dtfrom, v_dtto, v_vouchertypeid, v_fiscalyearid, v_companyid, v_userid, 1, 0, v_firsttime);
END $$

DROP PROCEDURE IF EXISTS proc_stkProcess_Oil_item $$
CREATE PROCEDURE proc_stkProcess_Oil_item(IN v_dtfrom DATETIME, IN v_dtto DATETIME, IN v_vouchertypeid BIGINT, IN v_fiscalyearid BIGINT,
    IN v_companyid BIGINT, IN insertIntoTemp BIGINT, IN v_userid BIGINT, IN v_processitemid BIGINT, IN v_firsttime SMALLINT)
BEGIN
  CALL proc_stkProcess_Month(v_dtfrom, v_dtto, v_vouchertypeid, v_fiscalyearid, v_companyid, v_userid, 1, v_processitemid, v_firsttime);
END $$

DROP PROCEDURE IF EXISTS proc_stkProcess_TinPlastic $$
-- Tin (2) and plastic (3): the screen clears the type's rows first, so the first month has none
-- before it and opens at zero.
CREATE PROCEDURE proc_stkProcess_TinPlastic(IN v_dtfrom DATETIME, IN v_dtto DATETIME, IN v_vouchertypeid BIGINT, IN v_fiscalyearid BIGINT,
    IN v_companyid BIGINT, IN insertIntoTemp BIGINT, IN v_userid BIGINT, IN v_ProcessTypeId BIGINT)
BEGIN
  CALL proc_stkProcess_Month(v_dtfrom, v_dtto, v_vouchertypeid, v_fiscalyearid, v_companyid, v_userid, v_ProcessTypeId, 0, 0);
END $$

DELIMITER ;
