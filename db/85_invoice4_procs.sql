-- Routines of the sale/purchase invoice screen (Frm_SaleTaxInvoice4).
-- (func_itemMultiplier, which the screen uses throughout, is the items area's: 85_items_procs.sql.)
-- proc_FinancialEntry / proc_StockEntry are the posting routines Common.update_financials and
-- Common.update_StockEntries call; this file writes entry type 4 (ledger of a saletax_m voucher)
-- and 2 (stock of a saletax_m voucher), and stock entry type 1 (an item's opening line, which the
-- item screen posts when its list's StockEntries is on). Other entry types belong to the screens that post them,
-- so these two are created only where no fuller copy exists yet.

DELIMITER $$
CREATE PROCEDURE IF NOT EXISTS proc_FinancialEntry(IN v_EntryType_Id INT, IN v_Entry_Id BIGINT, IN v_FinancialsTable_Name VARCHAR(64))
BEGIN
  -- Ledger of one invoice (saletax_m): the party carries the invoice value (net plus tax) less
  -- what was settled at once (cash, cheque, card, discount tendered); the sales/purchase account
  -- (ContraGainCoa_Id of the voucher type), the tax account (ContraGst1Coa_Id), the discount
  -- account (ContraDiscCoa_Id) and the books take the other side. saletax_m keeps the amounts
  -- signed by the voucher type's QtyPositve, so a purchase posts the mirror of a sale.
  SET @t = v_FinancialsTable_Name;
  SET @m = v_Entry_Id;
  SET @e = v_EntryType_Id;
  SET @sql = CONCAT('DELETE FROM `', REPLACE(@t, '`', ''), '` WHERE m_id = ? AND EntryType_Id = ?');
  PREPARE st FROM @sql; EXECUTE st USING @m, @e; DEALLOCATE PREPARE st;

  IF v_EntryType_Id = 4 THEN
    SET @sql = CONCAT('INSERT INTO `', REPLACE(@t, '`', ''), '` (m_id, EntryType_Id, VoucherType_Id, Dated, coa_id, Narration, currency_Id, rep_id, tag_id, Amount, companies_id, fiscalyear_id) ',
      'SELECT m.saletaxm_id, ?, m.vouchertype_id, m.dated, x.coa_id, CONCAT(vt.vouchertype_name, '' #'', m.display_id), m.currency_Id, m.rep_id, m.tag_id, x.amount, m.companies_id, m.fiscalyear_id ',
      'FROM saletax_m m ',
      'JOIN vouchertype vt ON vt.vouchertype_id = m.vouchertype_id ',
      'JOIN (',
      '  SELECT m1.saletaxm_id, IFNULL(c.customer_coaid, 0) AS coa_id, m1.saletaxm_total + m1.saletaxm_TaxTotal + m1.cash_adjusted + m1.chq_adjusted + m1.creditcard_adjusted + m1.disc_tendered AS amount ',
      '    FROM saletax_m m1 LEFT JOIN customers c ON c.customer_id = m1.Customer_id ',
      '  UNION ALL SELECT m2.saletaxm_id, IFNULL(s.ContraGainCoa_Id, 0), -m2.saletaxm_total FROM saletax_m m2 ',
      '    LEFT JOIN vouchertype_trans s ON s.vouchertype_id = m2.vouchertype_id AND s.Company_Id = m2.companies_id AND s.FiscalYear_Id = m2.fiscalyear_id ',
      '  UNION ALL SELECT m3.saletaxm_id, IFNULL(s.ContraGst1Coa_Id, 0), -m3.saletaxm_TaxTotal FROM saletax_m m3 ',
      '    LEFT JOIN vouchertype_trans s ON s.vouchertype_id = m3.vouchertype_id AND s.Company_Id = m3.companies_id AND s.FiscalYear_Id = m3.fiscalyear_id ',
      '  UNION ALL SELECT m4.saletaxm_id, m4.CashCoa_Id, -m4.cash_adjusted FROM saletax_m m4 ',
      '  UNION ALL SELECT m5.saletaxm_id, m5.BankCoa_Id, -m5.chq_adjusted FROM saletax_m m5 ',
      '  UNION ALL SELECT m6.saletaxm_id, m6.CreditCardCoa_Id, -m6.creditcard_adjusted FROM saletax_m m6 ',
      '  UNION ALL SELECT m7.saletaxm_id, IFNULL(s.ContraDiscCoa_Id, 0), -m7.disc_tendered FROM saletax_m m7 ',
      '    LEFT JOIN vouchertype_trans s ON s.vouchertype_id = m7.vouchertype_id AND s.Company_Id = m7.companies_id AND s.FiscalYear_Id = m7.fiscalyear_id ',
      ') x ON x.saletaxm_id = m.saletaxm_id ',
      'WHERE m.saletaxm_id = ? AND x.amount <> 0');
    PREPARE st FROM @sql; EXECUTE st USING @e, @m; DEALLOCATE PREPARE st;
  END IF;
END$$
DELIMITER ;

DELIMITER $$
CREATE PROCEDURE IF NOT EXISTS proc_StockEntry(IN v_EntryType_Id INT, IN v_Entry_Id BIGINT, IN v_StocksTable_Name VARCHAR(64))
BEGIN
  -- Stock of one invoice (saletax_d lines of a voucher whose StkLedgerEffect is 1): each line
  -- moves qty x unit_equalto of the smallest unit at its location (qty is already signed by
  -- QtyPositve); a line with another "to" location moves the same quantity in there.
  SET @t = v_StocksTable_Name;
  SET @m = v_Entry_Id;
  SET @e = v_EntryType_Id;
  SET @sql = CONCAT('DELETE FROM `', REPLACE(@t, '`', ''), '` WHERE m_id = ? AND EntryType_Id = ?');
  PREPARE st FROM @sql; EXECUTE st USING @m, @e; DEALLOCATE PREPARE st;

  IF v_EntryType_Id = 2 THEN
    SET @sql = CONCAT('INSERT INTO `', REPLACE(@t, '`', ''), '` (m_id, d_id, EntryType_Id, VoucherType_Id, Dated, item_id, locationd_id, Serial, Qty, Rate, Amount, companies_id, fiscalyear_id) ',
      'SELECT m.saletaxm_id, d.saletaxd_id, ?, m.vouchertype_id, m.dated, d.item_id, d.locationD_id, d.Serial, ',
      '  d.qty * IF(d.unit_equalto = 0, 1, d.unit_equalto), d.rate, d.Amount, m.companies_id, m.fiscalyear_id ',
      'FROM saletax_d d JOIN saletax_m m ON m.saletaxm_id = d.saletaxm_id ',
      'WHERE m.saletaxm_id = ? AND m.StkLedgerEffect = 1 AND d.qty <> 0 ',
      'UNION ALL ',
      'SELECT m.saletaxm_id, d.saletaxd_id, ?, m.vouchertype_id, m.dated, d.item_id, d.locationDTo_id, d.Serial, ',
      '  -d.qty * IF(d.unit_equalto = 0, 1, d.unit_equalto), d.rate, -d.Amount, m.companies_id, m.fiscalyear_id ',
      'FROM saletax_d d JOIN saletax_m m ON m.saletaxm_id = d.saletaxm_id ',
      'WHERE m.saletaxm_id = ? AND m.StkLedgerEffect = 1 AND d.qty <> 0 AND d.locationDTo_id <> 0 AND d.locationDTo_id <> d.locationD_id');
    PREPARE st FROM @sql; EXECUTE st USING @e, @m, @e, @m; DEALLOCATE PREPARE st;
  ELSEIF v_EntryType_Id = 1 THEN
    -- An item's opening line (items_opening, m_id its itemsopening_id), as the item screen's
    -- entries show it (proc_stkItem_Collect): at the start of the item's fiscal year, under the
    -- item's list, in the smallest unit.
    SET @sql = CONCAT('INSERT INTO `', REPLACE(@t, '`', ''), '` (m_id, d_id, EntryType_Id, VoucherType_Id, Dated, item_id, locationd_id, Serial, Qty, Rate, Amount, companies_id, fiscalyear_id) ',
      'SELECT o.itemsopening_id, o.itemsopening_id, ?, i.VoucherType_Id, IFNULL(f.dt_from, ''1900-01-01''), o.item_id, o.Location_Id, o.Serial, ',
      '  o.qty * IF(o.unit_equalto = 0, 1, o.unit_equalto), o.rate / IF(o.unit_equalto = 0, 1, o.unit_equalto), o.Amount, i.companies_id, i.fiscalyear_id ',
      'FROM items_opening o JOIN items i ON i.item_id = o.item_id LEFT JOIN fiscalyear f ON f.fiscalyear_id = i.fiscalyear_id ',
      'WHERE o.itemsopening_id = ? AND o.qty <> 0');
    PREPARE st FROM @sql; EXECUTE st USING @e, @m; DEALLOCATE PREPARE st;
  END IF;
END$$
DELIMITER ;

-- Open documents of one voucher type on one party account, to settle against (settlement dialog,
-- against-voucher lists of the line editor and job lines): invoices (saletax_m, Id = saletaxm_id)
-- and voucher lines on the account (vouchers_d, Id = voucher_id2, as Fill_Settlement joins them).
-- Amount is the document's value, Paid what settlements (saletax_m_settlement,
-- vouchers_d_settlement) already take of it, Bal = Amount - Paid. A party type or zone of 0 means
-- all. With v_InsertIntoTempTable 1 the rows go to tmp_saletax_adj under v_UserId; else returned.
DROP PROCEDURE IF EXISTS proc_saletax_adj_1;
DELIMITER $$
CREATE PROCEDURE proc_saletax_adj_1(IN v_companies_id BIGINT, IN v_fiscalyear_id BIGINT, IN v_coa_id BIGINT,
    IN v_vouchertype_id BIGINT, IN v_partytype_id BIGINT, IN v_zone_id BIGINT, IN v_InsertIntoTempTable BIGINT, IN v_UserId BIGINT)
BEGIN
  DELETE FROM tmp_saletax_adj WHERE user_id = v_UserId;
  INSERT INTO tmp_saletax_adj (user_id, companies_id, fiscalyear_id, vouchertype_id, coa_id, dated, Id, Detail, Amount, Paid, Bal)
  SELECT v_UserId, d.companies_id, d.fiscalyear_id, d.vouchertype_id, d.coa_id, d.dated, d.Id, d.Detail, d.Amount, d.Paid, d.Amount - d.Paid
    FROM (SELECT m.companies_id, m.fiscalyear_id, m.VoucherType_Id AS vouchertype_id, c.customer_coaid AS coa_id, m.dated,
                 m.saletaxm_id AS Id,
                 CONCAT('# [', m.Display_Id, '] Dt: [', DATE_FORMAT(m.dated, '%d %b %y'), '] ', c.customer_name, ' ', m.ref_no) AS Detail,
                 ABS(m.saletaxm_total) + ABS(m.saletaxm_TaxTotal) AS Amount,
                 (SELECT IFNULL(SUM(ABS(s.amount)), 0) FROM saletax_m_settlement s
                   WHERE s.Against_VoucherTypeId = m.VoucherType_Id AND s.Against_mId = m.saletaxm_id)
               + (SELECT IFNULL(SUM(ABS(s.amount)), 0) FROM vouchers_d_settlement s
                   WHERE s.Against_VoucherTypeId = m.VoucherType_Id AND s.Against_mId = m.saletaxm_id) AS Paid
            FROM saletax_m m JOIN customers c ON c.customer_id = m.customer_id
           WHERE m.VoucherType_Id = v_vouchertype_id AND m.companies_id = v_companies_id AND m.fiscalyear_id = v_fiscalyear_id
             AND (v_coa_id = 0 OR c.customer_coaid = v_coa_id)
             AND (v_partytype_id = 0 OR c.customertype_id = v_partytype_id) AND (v_zone_id = 0 OR c.zone_id = v_zone_id)
          UNION ALL
          SELECT vm.companies_id, vm.fiscalyear_id, vm.vouchertype_id, vd.coa_id, vm.dated, vd.voucher_id2,
                 CONCAT('# [', vm.display_id, '] Dt: [', DATE_FORMAT(vm.dated, '%d %b %y'), '] ', coa.coa_name, ' ', vd.coa_memo),
                 ABS(vd.amount),
                 (SELECT IFNULL(SUM(ABS(s.amount)), 0) FROM saletax_m_settlement s
                   WHERE s.Against_VoucherTypeId = vm.vouchertype_id AND s.Against_mId = vd.voucher_id2)
               + (SELECT IFNULL(SUM(ABS(s.amount)), 0) FROM vouchers_d_settlement s WHERE s.voucherd_id = vd.voucher_id2)
            FROM vouchers_m vm JOIN vouchers_d vd ON vd.voucher_id = vm.voucher_id JOIN coa ON coa.coa_id = vd.coa_id
           WHERE vm.vouchertype_id = v_vouchertype_id AND vm.companies_id = v_companies_id AND vm.fiscalyear_id = v_fiscalyear_id
             AND (v_coa_id = 0 OR vd.coa_id = v_coa_id)
             AND (v_partytype_id = 0 AND v_zone_id = 0 OR EXISTS (SELECT 1 FROM customers c WHERE c.customer_coaid = vd.coa_id
                  AND (v_partytype_id = 0 OR c.customertype_id = v_partytype_id) AND (v_zone_id = 0 OR c.zone_id = v_zone_id)))) d;
  IF v_InsertIntoTempTable <> 1 THEN
    SELECT * FROM tmp_saletax_adj WHERE user_id = v_UserId;
  END IF;
END$$
DELIMITER ;
