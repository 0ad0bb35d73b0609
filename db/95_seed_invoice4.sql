-- Seed of the invoice screen (Frm_SaleTaxInvoice4): one settings row per voucher type it serves
-- (vouchertype_trans, read by its Setup_VoucherType), the party and item lists those rows name,
-- and admin's rights. Ids 200-249.
--   200 Sale Invoice      (Sales)      stock out, ledger, customers
--   201 Purchase Invoice  (Purchases)  stock in, ledger, suppliers
--   202 Delivery Note     (Sales)      stock out only, customers
-- Lists (rows of customers / items carry these as vouchertype_id): 210 Customers, 211 Suppliers,
-- 220 Items.

INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (200, 'Sale Invoice', 4, 0, 1, 1),
 (201, 'Purchase Invoice', 5, 0, 1, 1),
 (202, 'Delivery Note', 4, 0, 1, 2),
 (210, 'Customers', 3, 0, 1, 10),
 (211, 'Suppliers', 3, 0, 1, 11),
 (220, 'Items', 3, 0, 1, 20);

INSERT INTO vouchertype_trans (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
    Party_VoucherTypeId, Item_VoucherTypeId, QtyPositve, StkLedgerEffect, FinancialEntries, StockEntries,
    LocationFromDefault_Id, DetailScreenAppearance, PartyName_Caption, Ref_Caption)
VALUES
 (200, 1, 1, 'Frm_SaleTaxInvoice4', '', 210, 220, 0, 1, 1, 1, 1, 2, 'Customer', 'Ref'),
 (201, 1, 1, 'Frm_SaleTaxInvoice4', '', 211, 220, 1, 1, 1, 1, 1, 2, 'Supplier', 'Bill No.'),
 (202, 1, 1, 'Frm_SaleTaxInvoice4', '', 210, 220, 0, 1, 0, 1, 1, 2, 'Customer', 'Ref');

-- admin may use every part of these screens (right_id = vouchertype_id*100 + accesstype_id);
-- 'Disc. Locked' (18) and 'Rate Locked' (19) are restrictions and are not granted.
INSERT INTO rights (right_id, user_id, module_id, accesstype_id)
SELECT v.vouchertype_id * 100 + a.accesstype_id, 1, v.vouchertype_id, a.accesstype_id
  FROM vouchertype v CROSS JOIN access_types a
 WHERE v.vouchertype_id IN (200, 201, 202) AND a.accesstype_id NOT IN (18, 19);

-- Limits: 0 = no limit on edits and prints; Excel import shown (1).
INSERT INTO rights_detail (module_id, user_id, accesstype_id, Value)
SELECT v.vouchertype_id, 1, a.accesstype_id, CASE a.accesstype_id WHEN 11 THEN 1 ELSE 0 END
  FROM vouchertype v CROSS JOIN access_types a
 WHERE v.vouchertype_id IN (200, 201, 202) AND a.accesstype_id IN (9, 11, 20, 21);
