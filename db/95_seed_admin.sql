-- Seed of area admin (issues 5 and 20): its screens in the menu (vouchertype ids 10-59), their
-- settings rows, and admin's rights on them (right_id = vouchertype_id*100 + accesstype_id).

-- access_types.type_id as Frm_UserRights and Frm_UserRightsAddEdit read it: 0 = a right ticked
-- per screen (a column of the rights grid, at accesstype_id + 2), 1 = a valued parameter kept in
-- rights_detail. No other code reads type_id.
UPDATE access_types SET type_id = IF(accesstype_name IN ('No.of edits allowed', 'No.of prints allowed'), 1, 0);

INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (10, 'Users and Rights', 1, 0, 1, 10),
 (11, 'User Validities', 1, 0, 1, 11),
 (13, 'Letter Heads', 1, 0, 1, 13),
 (14, 'Currency Rates', 1, 0, 1, 14),
 (15, 'Unlinked Data', 1, 0, 1, 15),
 (30, 'Currencies', 2, 0, 1, 30);

INSERT INTO vouchertype_setup (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name) VALUES
 (13, 1, 1, 'Frm_LetterHeads', ''),
 (15, 1, 1, 'Frm_UnlinkedData', '');

-- Currency rates are kept for the rows of the list 'Currencies' (30).
INSERT INTO vouchertype_currencyrate (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name, Currency_VoucherTypeId)
VALUES (14, 1, 1, 'Frm_CurrencyRates', '', 30);

INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           defa, fiscalyear_id, company_id, owner_Id, ispostable)
VALUES (30, 30, 1, 'PKR', 'Rupee', 1, 1, 1, 1, 1),
       (31, 30, 2, 'USD', 'Dollar', 0, 1, 1, 1, 1);

INSERT INTO vouchertype_users (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name) VALUES
 (10, 1, 1, 'Frm_UserRights', ''),
 (11, 1, 1, 'Frm_UserValidities', '');

-- admin: Open on every screen of the area; Add, Edit, Delete and Search where the screen checks them.
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (1006, 1, 10, 6), (1001, 1, 10, 1), (1002, 1, 10, 2), (1003, 1, 10, 3), (1005, 1, 10, 5),
 (1106, 1, 11, 6),
 (1306, 1, 13, 6), (1301, 1, 13, 1), (1302, 1, 13, 2), (1303, 1, 13, 3), (1305, 1, 13, 5),
 (1406, 1, 14, 6), (1402, 1, 14, 2),
 (1506, 1, 15, 6), (1507, 1, 15, 7);
