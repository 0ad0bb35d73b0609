-- Reports area, stock: the procedures of rpt_LedgerStock3's layouts 4-8, 10, 13 and 15-17 and of
-- the invoice screens' item balance (Common.itemBalance) that no other file defines. Each fills
-- the per-user tmp_* table its caller reads (this user's earlier rows removed first).
DELIMITER $$

-- The session table tt_stkentries (as proc_stkItem_Collect makes it) from the company's stock
-- table (companies.StocksTable_Name, posted by proc_StockEntry): the movements up to v_dt_to of
-- the items in v_itemid (comma separated); v_LocationId 0 and v_serial '' take all.
DROP PROCEDURE IF EXISTS proc_stkStock_Collect $$
CREATE PROCEDURE proc_stkStock_Collect(IN v_companyid INT, IN v_fiscalyearid INT, IN v_LocationId BIGINT,
    IN v_itemid TEXT, IN v_serial VARCHAR(100), IN v_dt_to DATETIME, IN v_StocksTable_Name VARCHAR(64))
BEGIN
  DROP TEMPORARY TABLE IF EXISTS tt_stkentries;
  CREATE TEMPORARY TABLE tt_stkentries (item_id int, locationd_id int, m_id bigint, d_id bigint, vouchertype_id int,
    dated datetime, qty decimal(18,4), rate decimal(18,4), serial varchar(100), attrib1 varchar(255)) ENGINE=MEMORY;
  SET @stc_sql = CONCAT('INSERT INTO tt_stkentries SELECT item_id, locationd_id, m_id, d_id, vouchertype_id, dated, qty, rate, serial, '''' FROM `',
    REPLACE(v_StocksTable_Name, '`', ''), '` WHERE companies_id = ? AND fiscalyear_id = ? AND dated <= ? ',
    'AND FIND_IN_SET(item_id, ?) > 0 AND (? = 0 OR locationd_id = ?) AND (? = '''' OR serial = ?)');
  SET @stc_company = v_companyid, @stc_fiscalyear = v_fiscalyearid, @stc_dt_to = v_dt_to,
      @stc_items = REPLACE(v_itemid, ' ', ''), @stc_location = v_LocationId, @stc_serial = IFNULL(v_serial, '');
  PREPARE stc_stmt FROM @stc_sql;
  EXECUTE stc_stmt USING @stc_company, @stc_fiscalyear, @stc_dt_to, @stc_items, @stc_location, @stc_location, @stc_serial, @stc_serial;
  DEALLOCATE PREPARE stc_stmt;
END $$

-- tt_stkentries laid out as the stock ledger in tmp_stkledgerserial, as proc_stkLedgerSerial_v3
-- does: per item and location an opening line (OB) with the quantity and value before
-- v_dt_from, then each movement with the running quantity; the movement's line (saletaxd_id),
-- its signed quantity (QtyC) and rate (CostC) kept too.
DROP PROCEDURE IF EXISTS proc_stkLedger_Fill $$
CREATE PROCEDURE proc_stkLedger_Fill(IN v_dt_from DATETIME, IN v_UserId INT, IN v_ShowValue INT)
BEGIN
  DELETE FROM tmp_stkledgerserial WHERE user_id = v_UserId;
  INSERT INTO tmp_stkledgerserial (user_id, item_id, locationd_id, saletaxM_id, saletaxd_id, vouchertype_id, dated, OB, serial,
      qty_in, qty_out, balance, rate, value_in, value_out, QtyC, CostC)
  SELECT v_UserId, item_id, locationd_id, m_id, d_id, vouchertype_id, dated, OB, serial, IF(qty > 0, qty, 0), IF(qty < 0, -qty, 0),
         SUM(qty) OVER (PARTITION BY item_id, locationd_id ORDER BY OB DESC, dated, m_id, d_id ROWS UNBOUNDED PRECEDING),
         IF(v_ShowValue = 1, rate, 0), IF(v_ShowValue = 1 AND value > 0, value, 0), IF(v_ShowValue = 1 AND value < 0, -value, 0),
         qty, rate
    FROM (SELECT item_id, locationd_id, 0 AS m_id, 0 AS d_id, 0 AS vouchertype_id, v_dt_from AS dated, 'OB' AS OB, '' AS serial,
                 SUM(qty) AS qty, 0 AS rate, SUM(qty * rate) AS value
            FROM tt_stkentries WHERE dated < v_dt_from GROUP BY item_id, locationd_id
          UNION ALL
          SELECT item_id, locationd_id, m_id, d_id, vouchertype_id, dated, '', IFNULL(serial, ''), qty, rate, qty * rate
            FROM tt_stkentries WHERE dated >= v_dt_from) x;
END $$

-- Layouts 4 and 5 (and 7/8 before the tax): the ledger of the items in v_itemid from the entries
-- themselves (openings and stock vouchers, proc_stkItem_Collect: this generation takes no
-- company, year or stock table), with values (layout 5 always shows them).
DROP PROCEDURE IF EXISTS proc_stkLedgerSerial3 $$
CREATE PROCEDURE proc_stkLedgerSerial3(IN v_LocationId BIGINT, IN v_itemid TEXT, IN v_serial TEXT, IN v_dt_to DATETIME,
    IN v_dt_from DATETIME, IN v_InsertIntoTempTable BIGINT, IN v_UserId BIGINT)
BEGIN
  CALL proc_stkItem_Collect(v_itemid, v_LocationId, v_serial, v_dt_to);
  CALL proc_stkLedger_Fill(v_dt_from, v_UserId, 1);
  IF v_InsertIntoTempTable = 0 THEN
    SELECT * FROM tmp_stkledgerserial WHERE user_id = v_UserId ORDER BY item_id, locationd_id, OB DESC, dated;
  END IF;
END $$

-- Layout 6: the same ledger, every serial.
DROP PROCEDURE IF EXISTS proc_stkLedgerSerial_ralnerex $$
CREATE PROCEDURE proc_stkLedgerSerial_ralnerex(IN v_LocationId BIGINT, IN v_itemid TEXT, IN v_dt_to DATETIME,
    IN v_dt_from DATETIME, IN v_InsertIntoTempTable BIGINT, IN v_UserId BIGINT)
BEGIN
  CALL proc_stkLedgerSerial3(v_LocationId, v_itemid, '', v_dt_to, v_dt_from, v_InsertIntoTempTable, v_UserId);
END $$

-- Layouts 7 and 8: the rows proc_stkLedgerSerial3 left for the user, with the item's name, the
-- invoice's number and party, and the tax percent and amount of the movement's invoice line
-- -> tmp_stkledgertax.
DROP PROCEDURE IF EXISTS proc_stkLedgerSerial3_Tax $$
CREATE PROCEDURE proc_stkLedgerSerial3_Tax(IN v_UserId BIGINT)
BEGIN
  DELETE FROM tmp_stkledgertax WHERE user_id = v_UserId;
  INSERT INTO tmp_stkledgertax (user_id, item_id, item_name, locationd_id, saletaxm_id, saletaxd_id, vouchertype_id, display_id,
      dated, OB, customer_name, qty_in, qty_out, balance, rate, value_in, value_out, tax_percent, tax_value)
  SELECT v_UserId, t.item_id, IFNULL(i.item_name, ''), t.locationd_id, t.saletaxM_id, t.saletaxd_id, t.vouchertype_id,
         IFNULL(m.display_id, ''), t.dated, t.OB, IFNULL(c.customer_name, ''), t.qty_in, t.qty_out, t.balance, t.rate,
         t.value_in, t.value_out, IFNULL(d.tax_percent, 0), ABS(IFNULL(d.tax_value, 0))
    FROM tmp_stkledgerserial t
    LEFT JOIN items i ON i.item_id = t.item_id
    LEFT JOIN saletax_m m ON m.saletaxm_id = t.saletaxM_id AND m.vouchertype_id = t.vouchertype_id AND t.OB = ''
    LEFT JOIN saletax_d d ON d.saletaxd_id = t.saletaxd_id AND d.saletaxm_id = m.saletaxm_id
    LEFT JOIN customers c ON c.customer_id = m.customer_id
   WHERE t.user_id = v_UserId
   ORDER BY t.item_id, t.locationd_id, t.OB DESC, t.dated, t.id;
END $$

-- Layout 10: proc_stkLedgerSerial_v3's ledger with values (the screen hides them by section).
DROP PROCEDURE IF EXISTS proc_stkLedgerSerial_v3_1 $$
CREATE PROCEDURE proc_stkLedgerSerial_v3_1(IN v_companyid INT, IN v_fiscalyearid INT, IN v_LocationId BIGINT,
    IN v_itemid TEXT, IN v_serial VARCHAR(100), IN v_dt_from DATETIME, IN v_dt_to DATETIME,
    IN v_InsertIntoTempTable INT, IN v_UserId INT, IN v_StocksTable_Name VARCHAR(64))
BEGIN
  CALL proc_stkLedgerSerial_v3(v_companyid, v_fiscalyearid, v_LocationId, v_itemid, v_serial, v_dt_from, v_dt_to,
    v_InsertIntoTempTable, v_UserId, v_StocksTable_Name, 1);
END $$

-- Layouts 15-17 (FIFO): every movement of the items in the company's stock table from v_dt_from
-- (the screen sends 1901-01-01) to v_dt_to, with its invoice's number, party, currency and its
-- line's sequence and attributes; the screen then sets the received rows' issued quantities
-- first in, first out (Update_StockLedger_FIFO_V3).
DROP PROCEDURE IF EXISTS proc_stkLedgerFIFO_v3 $$
CREATE PROCEDURE proc_stkLedgerFIFO_v3(IN v_companyid INT, IN v_fiscalyearid INT, IN v_LocationId BIGINT,
    IN v_itemid TEXT, IN v_serial VARCHAR(100), IN v_dt_from DATETIME, IN v_dt_to DATETIME,
    IN v_InsertIntoTempTable INT, IN v_UserId INT, IN v_StocksTable_Name VARCHAR(64), IN v_ShowValue INT)
BEGIN
  CALL proc_stkStock_Collect(v_companyid, v_fiscalyearid, v_LocationId, v_itemid, v_serial, v_dt_to, v_StocksTable_Name);
  CALL proc_stkLedger_Fill(v_dt_from, v_UserId, v_ShowValue);
  UPDATE tmp_stkledgerserial t
    INNER JOIN saletax_m m ON m.saletaxm_id = t.saletaxM_id AND m.vouchertype_id = t.vouchertype_id
    LEFT JOIN saletax_d d ON d.saletaxd_id = t.saletaxd_id
    LEFT JOIN customers c ON c.customer_id = m.customer_id
     SET t.Display_id = m.display_id, t.customer_id = m.customer_id, t.customer_name = IFNULL(c.customer_name, ''),
         t.Currency_Id = m.currency_Id, t.q_id = IFNULL(d.seq_id, 0),
         t.Attrib1 = IFNULL(d.Attrib1, ''), t.attrib2 = IFNULL(d.Attrib2, ''), t.Attrib3 = IFNULL(d.Attrib3, ''),
         t.Attrib4 = IFNULL(d.Attrib4, ''), t.Attrib5 = IFNULL(d.Attrib5, '')
   WHERE t.user_id = v_UserId AND t.OB = '';
  IF v_InsertIntoTempTable = 0 THEN
    SELECT * FROM tmp_stkledgerserial WHERE user_id = v_UserId ORDER BY item_id, locationd_id, OB DESC, dated;
  END IF;
END $$

-- Layout 13: the rice movements of a company and fiscal year one by one (the same movements as
-- proc_stkRiceBal: purchases and transfers in, milled output in; transfers out, milling input,
-- loadings and rice sales out), dated and numbered by their voucher, with the running bags and
-- net weight per godown and article -> tmp_stkriceledger. A 0 for location, item, crop or brand
-- takes all.
DROP PROCEDURE IF EXISTS proc_stkRiceLedger $$
CREATE PROCEDURE proc_stkRiceLedger(IN v_user_id INT, IN v_company_id INT, IN v_fiscalyear_id INT,
  IN v_location_id INT, IN v_item_id INT, IN v_crop_id INT, IN v_brand_id INT)
BEGIN
  DELETE FROM tmp_stkriceledger WHERE user_id = v_user_id;
  INSERT INTO tmp_stkriceledger (user_id, location_id, article_id, crop_id, brand_id, dated, vouchertype_id, display_id,
      bags_qty, gross_wt, emptybag_wt, net_wt, bal_bags, bal_net_wt)
  SELECT v_user_id, location_id, article_id, crop_id, brand_id, dated, vouchertype_id, display_id, bags, gross, bardana, net,
         SUM(bags) OVER (PARTITION BY location_id, article_id ORDER BY dated, bags < 0, vouchertype_id, display_id ROWS UNBOUNDED PRECEDING),
         SUM(net) OVER (PARTITION BY location_id, article_id ORDER BY dated, bags < 0, vouchertype_id, display_id ROWS UNBOUNDED PRECEDING)
  FROM (
    SELECT location_id, article_id, crop_id, brand_id, dated, vouchertype_id, display_id,
           bags, gross_weight gross, bags * bag_weight bardana, net_weight net
      FROM purchaserice WHERE company_id = v_company_id AND fiscalyear_id = v_fiscalyear_id
    UNION ALL
    SELECT locationto_id, article_id, crop_id, brand_id, dated, VoucherType_Id, display_id, bags_qty, gross_wt, emptybag_wt, net_wt
      FROM transferrice WHERE company_id = v_company_id AND fiscalyear_id = v_fiscalyear_id
    UNION ALL
    SELECT locationfrom_id, article_id, crop_id, brand_id, dated, VoucherType_Id, display_id, -bags_qty, -gross_wt, -emptybag_wt, -net_wt
      FROM transferrice WHERE company_id = v_company_id AND fiscalyear_id = v_fiscalyear_id
    UNION ALL
    SELECT d.locationfrom_id, d.item_id, d.crop_id, d.brand_id, m.dated, m.vouchertype_id, m.display_id,
           -d.bags, -d.weight, -d.emptybag_weight, -d.net_weight
      FROM processrice_input d JOIN processrice m ON m.processrice_Id = d.processrice_id
     WHERE m.company_id = v_company_id AND m.fiscalyear_id = v_fiscalyear_id
    UNION ALL
    SELECT d.locationto_id, d.item_id, d.crop_id, d.brand_id, m.dated, m.vouchertype_id, m.display_id,
           d.bags, d.weight, d.emptybag_weight, d.net_weight
      FROM processrice_output_core d JOIN processrice m ON m.processrice_Id = d.processrice_id
     WHERE m.company_id = v_company_id AND m.fiscalyear_id = v_fiscalyear_id
    UNION ALL
    SELECT d.locationto_id, d.item_id, d.crop_id, 0, m.dated, m.vouchertype_id, m.display_id,
           d.bags, d.weight, d.emptybag_weight, d.net_weight
      FROM processrice_output_by d JOIN processrice m ON m.processrice_Id = d.processrice_id
     WHERE m.company_id = v_company_id AND m.fiscalyear_id = v_fiscalyear_id
    UNION ALL
    SELECT d.locationto_id, d.item_id, d.crop_id, d.brand_id, m.dated, m.vouchertype_id, m.display_id,
           -d.bags, -d.gross_weight, -d.emptybag_weight, -d.net_weight
      FROM processrice_loading d JOIN processrice m ON m.processrice_Id = d.processrice_id
     WHERE m.company_id = v_company_id AND m.fiscalyear_id = v_fiscalyear_id
    UNION ALL
    SELECT d.locationfrom_id, d.item_id, d.crop_id, d.brand_id, m.dated, m.vouchertype_id, m.Display_Id,
           -d.bags, -d.gross_weight, -d.emptybag_weight, -d.net_weight
      FROM salerice_articles_d d JOIN salerice_m m ON m.salerice_id = d.salerice_id
      JOIN vouchertype_salerice v ON v.vouchertype_id = m.vouchertype_id AND v.FiscalYear_Id = m.fiscalyear_id AND v.Company_Id = m.company_id
     WHERE m.company_id = v_company_id AND m.fiscalyear_id = v_fiscalyear_id AND v.Role_Id IN (2, 3)
  ) moves
  WHERE (v_location_id = 0 OR location_id = v_location_id) AND (v_item_id = 0 OR article_id = v_item_id)
    AND (v_crop_id = 0 OR crop_id = v_crop_id) AND (v_brand_id = 0 OR brand_id = v_brand_id);
END $$

-- The invoice screens' balance of one item (Common.itemBalance, StockEntries 0): the same rows as
-- the item screen's proc_stkTrialClosingOnly_SingleItem_v2 (QtyC the balance per location).
DROP PROCEDURE IF EXISTS proc_stkTrialClosingOnly_SingleItem $$
CREATE PROCEDURE proc_stkTrialClosingOnly_SingleItem(IN v_itemid TEXT, IN v_serial VARCHAR(100), IN v_ShowZeroBalance INT,
    IN v_dt_to DATETIME, IN v_InsertIntoTempTable INT, IN v_LocationId BIGINT, IN v_UserId INT)
BEGIN
  CALL proc_stkTrialClosingOnly_SingleItem_v2(v_itemid, v_serial, v_ShowZeroBalance, v_dt_to, v_InsertIntoTempTable, v_LocationId, v_UserId);
END $$

DELIMITER ;
