-- Seed of the finance area: its screens in the menu (vouchertype ids 300-399),
-- their settings rows, the lookup lists they need to be usable, and admin's rights.

-- Lookup lists of the finance screens (rows of customer_type, typed by vouchertype_id).
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (390, 'Currencies', 2, 0, 1, 90),
 (391, 'Representatives', 2, 0, 1, 91),
 (392, 'Tags', 2, 0, 1, 92),
 (393, 'Cheque Statuses', 2, 0, 1, 93),
 (394, 'Finance Parties', 2, 0, 1, 94),
 (395, 'Middleman', 2, 0, 1, 95),
 (396, 'Party Types', 2, 0, 1, 96),
 (397, 'Subscription Categories', 2, 0, 1, 97);

INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           defa, fiscalyear_id, company_id, owner_Id, ispostable) VALUES
 (390, 390, 1, 'PKR', 'PKR', 1, 1, 1, 1, 1),
 (391, 391, 1, 'OFFICE', 'Office', 1, 1, 1, 1, 1),
 (395, 395, 1, 'NONE', 'Direct', 1, 1, 1, 1, 1),
 (396, 396, 1, 'REG', 'Regular', 1, 1, 1, 1, 1),
 (397, 397, 1, 'SVC', 'Services', 1, 1, 1, 1, 1),
 -- Cheque statuses: the screens find them by these names and read them in this order.
 (3931, 393, 1, 'NYC', 'Not Yet Cleared', 1, 1, 1, 1, 1),
 (3932, 393, 2, 'ISS', 'Issued to Another Account', 0, 1, 1, 1, 1),
 (3933, 393, 3, 'CLR', 'Cleared', 0, 1, 1, 1, 1),
 (3934, 393, 4, 'VOID', 'Void / Cancelled', 0, 1, 1, 1, 1);

-- The cheque search cross-joins this table for its Selected column: it holds one row.
INSERT INTO tmp_selected (Selected) VALUES (0);

-- Screens.
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (301, 'Payment Voucher', 7, 0, 1, 1),
 (302, 'Receipt Voucher', 7, 0, 1, 2),
 (303, 'Post-dated Cheques', 7, 0, 1, 3),
 (304, 'Journal Voucher', 7, 0, 1, 4),
 (305, 'Cheque Receipts', 7, 0, 1, 5),
 (306, 'Payment Schedules', 7, 0, 1, 6),
 (307, 'Sale Receipts', 7, 0, 1, 7),
 (308, 'Subscriptions', 9, 0, 1, 1),
 (309, 'Subscribables', 9, 0, 1, 2),
 (310, 'Close and Extend Subscriptions', 9, 0, 1, 3),
 (311, 'Extend Half-yearly Subscriptions', 9, 0, 1, 4),
 (312, 'Extend Yearly Subscriptions', 9, 0, 1, 5),
 (313, 'Update Cost of Sales', 6, 0, 1, 90),
 (314, 'Costing Log', 6, 0, 1, 91);

-- Billing methods of the subscribables (the closure screens work on 2, 3 = yearly, 6 = half-yearly).
INSERT INTO subscription_billingmethods (SubscriptionBillingMethod_Id, SubscriptionBillingMethod_Name) VALUES
 (1, 'Monthly'), (2, 'Monthly, closed and extended'), (3, 'Yearly'), (6, 'Half-yearly');

INSERT INTO vouchertype_transacc (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, PrintType_Id, AgingStarting_Date,
                                  CurrencyVoucherType_Id, CurrencyDefault_Id, SaveDirect_Enabled, Decimals) VALUES
 (303, 1, 1, 'Frm_JV_Pending', 1, '2026-01-01', 390, 390, 1, 2);

-- Payment (amounts leave the book: stored negative on the book side) and receipt vouchers, with
-- cheque details, rep, tag and settlement: payments against receipts, receipts against sale invoices.
INSERT INTO vouchertype_transacc (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, PrintType_Id, AgingStarting_Date,
                                  CurrencyVoucherType_Id, CurrencyDefault_Id, Decimals, AmountPositive, Voucher_Prefix,
                                  Rep_VoucherTypeId, Tag_VoucherTypeId, Against_VoucherTypeId, Approval_Required, DisplayType_Id, Rep_DefaultId) VALUES
 (301, 1, 1, 'Frm_PaymentReceiptVoucher3', 2, '2026-01-01', 390, 390, 2, 0, 'PV', 391, 392, 302, 1, 1, 391),
 (302, 1, 1, 'Frm_PaymentReceiptVoucher3', 2, '2026-01-01', 390, 390, 2, 1, 'RV', 391, 392, 200, 1, 1, 391);

-- The general journal (Frm_JV): lines are debits and credits that must balance.
INSERT INTO vouchertype_transacc (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, PrintType_Id, AgingStarting_Date,
                                  CurrencyVoucherType_Id, CurrencyDefault_Id, Decimals, Voucher_Prefix,
                                  Rep_VoucherTypeId, Tag_VoucherTypeId, Approval_Required, DisplayType_Id, Tender_Visible) VALUES
 (304, 1, 1, 'Frm_JV', 1, '2026-01-01', 390, 390, 2, 'JV', 391, 392, 1, 1, 0);

-- Cheques received from parties, several to a document, with their clearing status.
INSERT INTO vouchertype_cheque (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, Party_VoucherTypeId, PrintType_Id,
                                ChequeStatus_VoucherTypeId, ChqStatusId_Default, CurrencyVoucherType_Id, rep_VoucherTypeId,
                                middleman_VoucherTypeId, PaidFromBank_Visible, AmountPositve, LetterHeadEnabled, LetterHead_Id) VALUES
 (305, 1, 1, 'Frm_ChequeReceiptIssue', 394, 1, 393, 3931, 390, 391, 395, 0, 1, 1, 1);

-- Instalment schedules of the customers' (the invoices' list 210) receipt vouchers (302) and sale
-- invoices (200).
INSERT INTO vouchertype_schtrans (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, PartyVoucherType_Id,
                                  Against_VoucherTypeId, CurrencyVoucherType_Id, CurrencyDefault_Id, PrintType_Id) VALUES
 (306, 1, 1, 'Frm_Schedule_PaymentReceipt', 210, '302,200', 390, 390, 1);

-- Receipts from customers (cheque or cash) with their clearing status, adjusted against sale invoices.
INSERT INTO vouchertype_receipt (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, Party_VoucherTypeId, PrintType_Id,
                                 ChequeStatus_VoucherTypeId, ChqStatusId_Default, CurrencyVoucherType_Id, rep_VoucherTypeId,
                                 middleman_VoucherTypeId, location_VoucherTypeId, AmountPositve, LetterHeadEnabled, LetterHead_Id,
                                 SchTrans_Visible, Job_Visible, Candidate_Visible, Tag_VoucherTypeId, DetailGrid_Visible, ReceiptAgainst_VoucherTypeId) VALUES
 (307, 1, 1, 'Frm_SaleReceipt', 394, 1, 393, 3931, 390, 391, 395, 101, 1, 1, 1, 0, 0, 0, 392, 1, 200);

-- Subscriptions of customers to the subscribables of type 309.
INSERT INTO vouchertype_trans (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, Party_VoucherTypeId, Item_VoucherTypeId,
                               RateColumnVisible, TaxColumnVisible, QtyPositve, PrintType_Id, LetterHead_Id, LetterHeadEnabled,
                               Location_Id, LocationEnabled, Location_VoucherTypeId, CurrencyVoucherType_Id, Middleman_VoucherTypeId,
                               Rep_VoucherTypeId, ClipBoard_Enabled) VALUES
 (308, 1, 1, 'Frm_Subscription', 394, 309, 1, 1, 1, 15, 1, 1, 1, 1, 101, 390, 395, 391, 1);

INSERT INTO vouchertype_item (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, CategoryVoucherType_Id) VALUES
 (309, 1, 1, 'Frm_Subscribables', 397);

-- Batch screens that read no settings row.
INSERT INTO vouchertype_setup (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name) VALUES
 (310, 1, 1, 'Frm_SubscriptionClosureAndExtension'),
 (311, 1, 1, 'Frm_SubscriptionClosureAndExtensionHalfYearly'),
 (312, 1, 1, 'Frm_SubscriptionClosureAndExtensionYearly'),
 (313, 1, 1, 'Frm_UpdateCostofSales'),
 (314, 1, 1, 'Frm_LogUpdateCosting');

-- admin may approve the vouchers (rights_detail 'Approval').
INSERT INTO rights_detail (module_id, user_id, accesstype_id, Value) VALUES (301, 1, 19, 1), (302, 1, 19, 1), (304, 1, 19, 1);

-- admin (user 1): right_id = vouchertype_id*100 + accesstype_id.
INSERT INTO rights (right_id, user_id, module_id, accesstype_id)
SELECT v.vouchertype_id * 100 + a.accesstype_id, 1, v.vouchertype_id, a.accesstype_id
FROM vouchertype v CROSS JOIN access_types a
WHERE v.vouchertype_id BETWEEN 300 AND 389 AND a.accesstype_id BETWEEN 1 AND 8;
