-- Seed of the finance area (issues 12-14): its screens in the menu (vouchertype ids 300-399),
-- their settings rows, the lookup lists they need to be usable, and admin's rights.

-- Lookup lists of the finance screens (rows of customer_type, typed by vouchertype_id).
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (390, 'Currencies', 2, 0, 1, 90),
 (391, 'Representatives', 2, 0, 1, 91),
 (392, 'Tags', 2, 0, 1, 92);

INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           defa, fiscalyear_id, company_id, owner_Id, ispostable) VALUES
 (390, 390, 1, 'PKR', 'PKR', 1, 1, 1, 1, 1),
 (391, 391, 1, 'OFFICE', 'Office', 1, 1, 1, 1, 1);

-- Screens.
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (301, 'Payment Voucher', 7, 0, 1, 1),
 (302, 'Receipt Voucher', 7, 0, 1, 2),
 (303, 'Post-dated Cheques', 7, 0, 1, 3),
 (304, 'Journal Voucher', 7, 0, 1, 4);

INSERT INTO vouchertype_transacc (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, PrintType_Id, AgingStarting_Date,
                                  CurrencyVoucherType_Id, CurrencyDefault_Id, SaveDirect_Enabled, Decimals) VALUES
 (303, 1, 1, 'Frm_JV_Pending', 1, '2026-01-01', 390, 390, 1, 2);

-- Payment (amounts leave the book: stored negative on the book side) and receipt vouchers, with
-- cheque details, rep, tag and settlement against invoices and vouchers.
INSERT INTO vouchertype_transacc (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, PrintType_Id, AgingStarting_Date,
                                  CurrencyVoucherType_Id, CurrencyDefault_Id, Decimals, AmountPositive, Voucher_Prefix,
                                  Rep_VoucherTypeId, Tag_VoucherTypeId, Against_VoucherTypeId, Approval_Required, DisplayType_Id, Rep_DefaultId) VALUES
 (301, 1, 1, 'Frm_PaymentReceiptVoucher3', 2, '2026-01-01', 390, 390, 2, 0, 'PV', 391, 392, 302, 1, 1, 391),
 (302, 1, 1, 'Frm_PaymentReceiptVoucher3', 2, '2026-01-01', 390, 390, 2, 1, 'RV', 391, 392, 301, 1, 1, 391);

-- The general journal (Frm_JV): lines are debits and credits that must balance.
INSERT INTO vouchertype_transacc (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, PrintType_Id, AgingStarting_Date,
                                  CurrencyVoucherType_Id, CurrencyDefault_Id, Decimals, Voucher_Prefix,
                                  Rep_VoucherTypeId, Tag_VoucherTypeId, Approval_Required, DisplayType_Id, Tender_Visible) VALUES
 (304, 1, 1, 'Frm_JV', 1, '2026-01-01', 390, 390, 2, 'JV', 391, 392, 1, 1, 0);

-- admin may approve the vouchers (rights_detail 'Approval').
INSERT INTO rights_detail (module_id, user_id, accesstype_id, Value) VALUES (301, 1, 9, 1), (302, 1, 9, 1), (304, 1, 9, 1);

-- admin (user 1): right_id = vouchertype_id*100 + accesstype_id.
INSERT INTO rights (right_id, user_id, module_id, accesstype_id)
SELECT v.vouchertype_id * 100 + a.accesstype_id, 1, v.vouchertype_id, a.accesstype_id
FROM vouchertype v CROSS JOIN access_types a
WHERE v.vouchertype_id BETWEEN 300 AND 389 AND a.accesstype_id BETWEEN 1 AND 9;
