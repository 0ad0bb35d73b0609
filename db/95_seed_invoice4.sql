-- Seed of the invoice screen (Frm_SaleTaxInvoice4): one settings row per voucher type it serves
-- (vouchertype_trans, read by its Setup_VoucherType), the party and item lists those rows name,
-- and admin's rights. Ids 200-249.
--   200 Sale Invoice      (Sales)      stock out, ledger, customers
--   201 Purchase Invoice  (Purchases)  stock in, ledger, suppliers
--   202 Delivery Note     (Sales)      stock out only, customers
-- Layouts (PrintType_Id): 60 the invoice (one invoice, and the ticked rows of the list: the
-- print of ticked rows knows only its own layout pairs), 6 the outward delivery note.
-- Lists (rows of customers / items carry these as vouchertype_id): 210 Customers, 211 Suppliers,
-- 19 Items (the list Frm_UpdateCostofSales costs); 230 and 231 the cash-and-carry discount
-- choices the screen selects the first of when
-- it blanks (each needs at least one row, 'None'); 232 the currencies (the local one; a line's
-- amount is its value times the exchange rate of the chosen currency, 1 without a rate row).

INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (200, 'Sale Invoice', 4, 0, 1, 1),
 (201, 'Purchase Invoice', 5, 0, 1, 1),
 (202, 'Delivery Note', 4, 0, 1, 2),
 (210, 'Customers', 3, 0, 1, 10),
 (211, 'Suppliers', 3, 0, 1, 11),
 (19, 'Items', 3, 0, 1, 20),
 (230, 'Cash and Carry Discounts', 2, 0, 1, 30),
 (231, 'Cash and Carry Discounts 2', 2, 0, 1, 31),
 (232, 'Currencies', 2, 0, 1, 32);

INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           defa, fiscalyear_id, company_id, owner_Id, ispostable)
VALUES (230, 230, 1, 'NONE', 'None', 1, 1, 1, 1, 1),
       (231, 231, 1, 'NONE', 'None', 1, 1, 1, 1, 1),
       (232, 232, 1, 'LOCAL', 'Local Currency', 1, 1, 1, 1, 1);

-- A line keeps one location (locationD_id) and no invoice is against another voucher, so the
-- To-location and Against columns are off (the list search joins them when they are on).
INSERT INTO vouchertype_trans (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
    Party_VoucherTypeId, Item_VoucherTypeId, QtyPositve, StkLedgerEffect, FinancialEntries, StockEntries,
    LocationFromDefault_Id, DetailScreenAppearance, PartyName_Caption, Ref_Caption,
    CashCarryDiscountVouchertype_Id, CashCarryDiscount2Vouchertype_Id,
    fileattachment_visible, AssetTag_Visible, ItemBalance_Visible, ItemBalanceCPL_Visible, Aging_Visible, Rep_Visible, UnitLevel_Default, DetailColumn_Sorting, CurrencyVoucherType_Id, PrintType_Id,
    ToLocationD_Visible, AgainstVoucherType_Visible)
VALUES
 (200, 1, 1, 'Frm_SaleTaxInvoice4', '', 210, 19, 0, 1, 1, 1, 1, 2, 'Customer', 'Ref', 230, 231, 0, 0, 0, 0, 0, 0, 1, 'IQRA', 232, 60, 0, 0),
 (201, 1, 1, 'Frm_SaleTaxInvoice4', '', 211, 19, 1, 1, 1, 1, 1, 2, 'Supplier', 'Bill No.', 230, 231, 0, 0, 0, 0, 0, 0, 1, 'IQRA', 232, 60, 0, 0),
 (202, 1, 1, 'Frm_SaleTaxInvoice4', '', 210, 19, 0, 1, 0, 1, 1, 2, 'Customer', 'Ref', 230, 231, 0, 0, 0, 0, 0, 0, 1, 'IQRA', 232, 6, 0, 0);

-- Aging, and the documents a settlement is set against, count from this date (the lists filter
-- dated >= AgingStarting_Date). These trade documents carry no value addition (landed cost).
UPDATE vouchertype_trans SET AgingStarting_Date = '2000-01-01', ValueAddition_Visible = 0 WHERE vouchertype_id IN (200, 201, 202);
-- The header shows head, number, date, reference, cell-number search and the party first (PO,
-- delivery date, zone, party code, folio and reference date are off): under Mono only its first
-- column is in sight. A line's item is picked in the line editor (with Serial2 on, it comes from a
-- scanned second serial and the item picker is locked).
UPDATE vouchertype_trans SET PO_NoDate_Visible = 0, DeliveryDateValidity_Visible = 0, zone_visible = 0,
    PartyId_Visible = 0, Folio_Visible = 0, RefDate_Visible = 0, Serial2_Visible = 0
 WHERE vouchertype_id IN (200, 201, 202);

-- The list shows one row per invoice (compact search): its rows are ticked by a click there only,
-- and the actions on ticked rows (approve, renumber, tag, delete, print, knock-off) work on them.
UPDATE vouchertype_trans SET ShowResult_Compact = 1 WHERE vouchertype_id IN (200, 201, 202);
-- Insert From loads a voucher of the type InsertFrom_VoucherTypeId names; none is named (0), so the
-- button is off until a user names the type and turns it on in the Setup tab.
UPDATE vouchertype_trans SET InsertFrom_Visible = 0 WHERE vouchertype_id IN (200, 201, 202);

-- admin may use every part of these screens (right_id = vouchertype_id*100 + accesstype_id);
-- 'Rate Locked' (16), Excel import (17), 'Disc. Locked' (18), approval and the limits (19-21) are
-- kept in rights_detail below, as Users and Rights keeps them.
INSERT INTO rights (right_id, user_id, module_id, accesstype_id)
SELECT v.vouchertype_id * 100 + a.accesstype_id, 1, v.vouchertype_id, a.accesstype_id
  FROM vouchertype v CROSS JOIN access_types a
 WHERE v.vouchertype_id IN (200, 201, 202) AND a.accesstype_id NOT IN (16, 17, 18, 19, 20, 21);

-- Limits: 0 = no limit on edits and prints; approval and Excel import allowed (1).
INSERT INTO rights_detail (module_id, user_id, accesstype_id, Value)
SELECT v.vouchertype_id, 1, a.accesstype_id, CASE a.accesstype_id WHEN 19 THEN 1 WHEN 17 THEN 1 ELSE 0 END
  FROM vouchertype v CROSS JOIN access_types a
 WHERE v.vouchertype_id IN (200, 201, 202) AND a.accesstype_id IN (17, 19, 20, 21);

-- Who pays the freight of an invoice (Blank_All selects the second entry): 1 deducts the freight
-- from a sale, 2 adds it to the bill (the other way round on a purchase).
INSERT INTO freightpaidby (freightpaidby_Id, freightpaidby_Name)
SELECT 1, 'Paid by Us' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM freightpaidby WHERE freightpaidby_Id = 1);
INSERT INTO freightpaidby (freightpaidby_Id, freightpaidby_Name)
SELECT 2, 'Paid by Party' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM freightpaidby WHERE freightpaidby_Id = 2);

-- admin's layout of the entry tab (the screen keeps each user's panel bounds here; without a row
-- every panel starts as a 200 x 200 box at 20, 20): 1 header (below the toolbar), 2 lines,
-- 4 settlement, 5 totals, 7 attachments and 8 asset tags (both shown as the screen opens: below the
-- lines, not over the toolbar). The totals panel wraps its rows (each 360 wide) into columns and does
-- not scroll: one column of 360, high enough to reach the Grand Total, within a 1280 x 1024 screen.
INSERT INTO vouchertype_sizelocation (User_Id, Vouchertype_Id, Object_Id, `left`, Top, Width, Height, `right`, bottom)
SELECT 1, v.vouchertype_id, o.Object_Id, o.l, o.t, o.w, o.h, '', ''
  FROM vouchertype v
  CROSS JOIN (SELECT 1 AS Object_Id, '20' AS l, '45' AS t, '1000' AS w, '230' AS h
              UNION ALL SELECT 2, '20', '285', '620', '330'
              UNION ALL SELECT 4, '650', '285', '230', '150'
              UNION ALL SELECT 5, '650', '445', '360', '420'
              UNION ALL SELECT 7, '330', '620', '302', '158'
              UNION ALL SELECT 8, '20', '620', '302', '329') o
 WHERE v.vouchertype_id IN (200, 201, 202);

-- The invoice screen reads the captions and switches of its item list (Item_VoucherTypeId) from
-- vouchertype_item and of its party list (Party_VoucherTypeId) from vouchertype_cust, and sets up
-- its line grid only when both rows exist. These lists are not screens of their own here.
-- Parties are not kept by job (Job_Visible 0), so lines need no job picked first. Items have no
-- sizes or colours (Size_Visible/color_visible 0): lines are read back without joining them.
INSERT INTO vouchertype_item (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name, Size_Visible, color_visible)
VALUES (19, 1, 1, '', '', 0, 0);
INSERT INTO vouchertype_cust (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name, Multidimensional_Address, Job_Visible)
VALUES (210, 1, 1, '', '', '0', 0), (211, 1, 1, '', '', '0', 0);

-- Where the courier's settlement workbook has its columns, per voucher type (the import writes the
-- sheet's headings' positions here and reads them back; 999 = not in the sheet).
INSERT INTO settlement_manifestcolumns (VoucherType_Id, fiscalyear_id, companies_id)
VALUES (200, 1, 1), (201, 1, 1), (202, 1, 1);

-- The SMS text the invoice queues at print (SmsToSend_Id 4; the screen fills @@1 letterhead,
-- @@2 invoice number, @@3 amount, @@4 date). No screen of the program keeps SMS texts.
INSERT IGNORE INTO sms_strings (SmsString_id, SmsString_Text)
VALUES (4, '@@1: your invoice @@2 of Rs @@3 dated @@4.');
