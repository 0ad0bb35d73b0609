-- Area invoice3 (issue 11): the gen-3 invoice screens on the menu (vouchertype ids 250-299).
--  250 Sale Invoice (gen 3)      Frm_SaleTaxInvoice3          settings: vouchertype_trans
--  251 Invoice Printing          Frm_SaleTaxInvoice_Printing  settings: vouchertype_trans
--  252 Sale/Purchase Single Page Frm_SalePurchaseSinglePage   settings: vouchertype_trans_singlepage
--  253, 254, 255: the lists the invoice screen reads (customers, items, currencies).
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (250, 'Sale Invoice (gen 3)', 4, 0, 1, 250),
 (251, 'Invoice Printing', 4, 0, 1, 251),
 (252, 'Sale/Purchase Single Page', 4, 0, 1, 252),
 (253, 'Customers (invoice)', 3, 0, 1, 253),
 (254, 'Items (invoice)', 3, 0, 1, 254),
 (255, 'Currencies (invoice)', 2, 0, 1, 255);

-- The invoice screen: a sale (QtyPositve 0), lines entered in the modal line editor
-- (DetailScreenAppearance 2), first unit level by default, two decimals, no representative.
INSERT INTO vouchertype_trans (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name,
  Party_VoucherTypeId, Item_VoucherTypeId, CurrencyVoucherType_Id, Location_VoucherTypeId,
  DetailScreenAppearance, UnitLevel_Default, Decimals, Rep_Visible, AutoRefreshAfterDataManipulation,
  PrintType_Id)
VALUES (250, 1, 1, 'Frm_SaleTaxInvoice3', 253, 254, 255, 101, 2, 1, 2, 0, 1, 4);

-- The printing screen prints the invoices of voucher type 250 in layout 4.
INSERT INTO vouchertype_trans (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name,
  Party_VoucherTypeId, Item_VoucherTypeId, Decimals, PrintType_Id, vouchertypeTrans_id2)
VALUES (251, 1, 1, 'Frm_SaleTaxInvoice_Printing', 253, 254, 2, 4, 250);

INSERT INTO vouchertype_trans_singlepage (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name)
VALUES (252, 1, 1, 'Frm_SalePurchaseSinglePage', '');

-- The currency the invoices are kept in (a row of the list 255).
INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           defa, fiscalyear_id, company_id, owner_Id, ispostable)
VALUES (250, 255, 1, 'PKR', 'Rupees', 1, 1, 1, 1, 1);

-- admin's rights: right_id = vouchertype_id*100 + accesstype_id, for the access types the
-- screens check (Add, Edit, Delete, Print, Search, Open, Setup, Add/Edit/Del Item, Add Linked
-- Item, No.of edits allowed, No.of prints allowed).
INSERT INTO rights (right_id, user_id, module_id, accesstype_id)
SELECT v.id * 100 + a.accesstype_id, 1, v.id, a.accesstype_id
FROM (SELECT 250 AS id UNION SELECT 251 UNION SELECT 252) v
JOIN access_types a ON a.accesstype_id IN (1, 2, 3, 4, 5, 6, 7, 12, 13, 14, 15, 20, 21);
INSERT INTO rights_detail (rightsdetail_id, user_id, module_id, accesstype_id, value)
VALUES (25020, 1, 250, 20, 0), (25021, 1, 250, 21, 0);
