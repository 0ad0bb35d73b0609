-- Area invoice3: the gen-3 invoice screens on the menu (vouchertype ids 250-299).
--  250 Sale Invoice (gen 3)      Frm_SaleTaxInvoice3          settings: vouchertype_trans
--  251 Invoice Printing          Frm_SaleTaxInvoice_Printing  settings: vouchertype_trans
--  252 Sale/Purchase Single Page Frm_SalePurchaseSinglePage   settings: vouchertype_trans_singlepage
--  253, 254, 255: the lists the invoice screen reads (customers, items, currencies);
--  256, 257: the cash-and-carry discount choices it selects the first of when it blanks (each
--  needs at least one row, 'None').
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (250, 'Sale Invoice (gen 3)', 4, 0, 1, 250),
 (251, 'Invoice Printing', 4, 0, 1, 251),
 (252, 'Sale/Purchase Single Page', 4, 0, 1, 252),
 (253, 'Customers (invoice)', 3, 0, 1, 253),
 (254, 'Items (invoice)', 3, 0, 1, 254),
 (255, 'Currencies (invoice)', 2, 0, 1, 255),
 (256, 'Cash and Carry Discounts (invoice)', 2, 0, 1, 256),
 (257, 'Cash and Carry Discounts 2 (invoice)', 2, 0, 1, 257);

-- The invoice screen: a sale (QtyPositve 0), lines entered in the line editor embedded in the
-- screen (DetailScreenAppearance 1), first unit level by default, two decimals, no representative; the
-- line grid shows its item, quantity, rate and amount blocks in that order (IQRA); no voucher
-- types cross-check its lines ('0'); lines carry no job, order or contract.
INSERT INTO vouchertype_trans (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name,
  Party_VoucherTypeId, Item_VoucherTypeId, CurrencyVoucherType_Id, Location_VoucherTypeId,
  DetailScreenAppearance, UnitLevel_Default, Decimals, Rep_Visible, AutoRefreshAfterDataManipulation,
  PrintType_Id, CashCarryDiscountVouchertype_Id, CashCarryDiscount2Vouchertype_Id, LocationFromDefault_Id,
  DetailColumn_Sorting, Aging_Visible, DetailLinked_crosscheck_vouchertypeid, Job_Visible, Order_Visible,
  Contract_Visible)
VALUES (250, 1, 1, 'Frm_SaleTaxInvoice3', 253, 254, 255, 101, 1, 1, 2, 0, 1, 4, 256, 257, 1, 'IQRA', 0, '0', 0, 0, 0);
-- The header shows number, date, reference, letterhead and the party first (folio, reference
-- date, PO, delivery date, zone and party code are off): under Mono only its first column is in
-- sight. A line's item is picked in the line editor (with Serial2 on, it comes from a scanned
-- second serial and the item picker is locked).
UPDATE vouchertype_trans SET PO_NoDate_Visible = 0, DeliveryDateValidity_Visible = 0, zone_visible = 0,
    PartyId_Visible = 0, Folio_Visible = 0, RefDate_Visible = 0, Serial2_Visible = 0 WHERE vouchertype_id = 250;

-- The printing screen prints the invoices of voucher type 250 in layout 4; a sale's lines have
-- no destination location and they are against no other voucher, so those columns are off.
INSERT INTO vouchertype_trans (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name,
  Party_VoucherTypeId, Item_VoucherTypeId, Decimals, PrintType_Id, vouchertypeTrans_id2, ToLocationD_Visible,
  AgainstVoucherType_Visible)
VALUES (251, 1, 1, 'Frm_SaleTaxInvoice_Printing', 253, 254, 2, 4, 250, 0, 0);

INSERT INTO vouchertype_trans_singlepage (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name)
VALUES (252, 1, 1, 'Frm_SalePurchaseSinglePage', '');

-- The currency the invoices are kept in (a row of the list 255).
INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           defa, fiscalyear_id, company_id, owner_Id, ispostable)
VALUES (250, 255, 1, 'PKR', 'Rupees', 1, 1, 1, 1, 1),
       (256, 256, 1, 'NONE', 'None', 1, 1, 1, 1, 1),
       (257, 257, 1, 'NONE', 'None', 1, 1, 1, 1, 1);

-- Who pays the freight of an invoice (Blank_All selects the second entry); the invoice4 seed
-- writes the same two rows, so each is added only where it is missing.
INSERT INTO freightpaidby (freightpaidby_Id, freightpaidby_Name)
SELECT 1, 'Paid by Us' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM freightpaidby WHERE freightpaidby_Id = 1);
INSERT INTO freightpaidby (freightpaidby_Id, freightpaidby_Name)
SELECT 2, 'Paid by Party' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM freightpaidby WHERE freightpaidby_Id = 2);

-- admin's layout of the entry tab (Locate_Objects reads each panel's bounds here; without a row
-- every panel starts as a 200 x 200 box at 20, 20): 1 header (below the toolbar), 2 lines,
-- 4 settlement, 5 totals, 7 attachments and 8 asset tags (both shown as the screen opens: below the
-- lines, not over the toolbar).
INSERT INTO vouchertype_sizelocation (User_Id, Vouchertype_Id, Object_Id, `left`, Top, Width, Height)
SELECT 1, 250, o.Object_Id, o.l, o.t, o.w, o.h
  FROM (SELECT 1 AS Object_Id, '20' AS l, '55' AS t, '1000' AS w, '165' AS h
        UNION ALL SELECT 2, '20', '225', '760', '330'
        UNION ALL SELECT 4, '790', '225', '230', '150'
        UNION ALL SELECT 5, '790', '385', '230', '300'
        UNION ALL SELECT 7, '330', '560', '302', '158'
        UNION ALL SELECT 8, '20', '560', '302', '329') o;

-- admin's rights: right_id = vouchertype_id*100 + accesstype_id, for the access types the
-- screens check (Add, Edit, Delete, Print, Search, Open, Setup, Add/Edit/Del Item, Add Linked
-- Item); No.of edits allowed and No.of prints allowed are limits, kept in rights_detail.
INSERT INTO rights (right_id, user_id, module_id, accesstype_id)
SELECT v.id * 100 + a.accesstype_id, 1, v.id, a.accesstype_id
FROM (SELECT 250 AS id UNION SELECT 251 UNION SELECT 252) v
JOIN access_types a ON a.accesstype_id IN (1, 2, 3, 4, 5, 6, 7, 10, 11, 12, 13);
-- Limits: 0 = no limit on edits and prints.
INSERT INTO rights_detail (module_id, user_id, accesstype_id, Value)
VALUES (250, 1, 20, 0), (250, 1, 21, 0), (251, 1, 20, 0), (251, 1, 21, 0), (252, 1, 20, 0), (252, 1, 21, 0);

-- The invoice screen reads the captions and switches of its item list (Item_VoucherTypeId) from
-- vouchertype_item and of its party list (Party_VoucherTypeId) from vouchertype_cust, and sets up
-- its line grid only when both rows exist. These lists are not screens of their own here.
-- The items here come in no sizes or colours.
INSERT INTO vouchertype_item (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name, Size_Visible, color_visible)
VALUES (254, 1, 1, '', '', 0, 0);
INSERT INTO vouchertype_cust (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name, Multidimensional_Address)
VALUES (253, 1, 1, '', '', '0');

-- The payment term an invoice is on (the invoice takes the first of the list; the printing
-- screen's compact search joins it), added only where missing.
INSERT INTO paymentterms (PaymentTerm_Id, PaymentTerm_Name, defa)
SELECT 1, 'Cash', 1 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM paymentterms WHERE PaymentTerm_Id = 1);
