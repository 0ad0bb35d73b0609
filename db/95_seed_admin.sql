-- Seed of area admin: its screens in the menu (vouchertype ids 10-59), their
-- settings rows, and admin's rights on them (right_id = vouchertype_id*100 + accesstype_id).

-- access_types.type_id as Frm_UserRights and Frm_UserRightsAddEdit read it: 0 = a right ticked
-- per screen (a column of the rights grid, at accesstype_id + 2: so ids 1 to n), 1 = a valued
-- parameter kept in rights_detail (ids after them). No other code reads type_id.
UPDATE access_types SET type_id = IF(accesstype_name IN ('Rate Locked', 'Import from Excel', 'Disc. Locked', 'Approval', 'No.of edits allowed', 'No.of prints allowed'), 1, 0);

INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (10, 'Users and Rights', 1, 0, 1, 10),
 (11, 'User Validities', 1, 0, 1, 11),
 (13, 'Letter Heads', 1, 0, 1, 13),
 (14, 'Currency Rates', 1, 0, 1, 14),
 (15, 'Unlinked Data', 1, 0, 1, 15),
 (12, 'Configuration', 1, 0, 1, 12),
 (16, 'Dashboard', 1, 0, 1, 16),
 (20, 'Data Import', 1, 0, 1, 20),
 (21, 'Data Migration from Excel', 1, 0, 1, 21),
 (22, 'Restore from Zip', 1, 0, 1, 22),
 (30, 'Currencies', 2, 0, 1, 30),
 (31, 'Dashboard Panels', 2, 0, 1, 31),
 (32, 'Dashboard Panel Types', 2, 0, 1, 32),
 (33, 'Dashboard Periods', 2, 0, 1, 33);

-- The dashboard: its panels, panel types and periods are the rows of the lists 31-33, the accounts
-- of its balance panels those of the chart of accounts (110); headers
-- dark grey on white.
INSERT INTO vouchertype_dashboard (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
                                   PanelVoucherType_Id, PanelTypeVoucherType_Id, PeriodVoucherType_Id, LocationVoucherType_Id,
                                   CoaVoucherType_Id, ItemVoucherType_Id, PartyVouchertype_Id)
VALUES (16, 1, 1, 'Frm_DashBoard', '', 31, 32, 33, 101, 110, '0', '0');

INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           defa, fiscalyear_id, company_id, owner_Id, ispostable) VALUES
 (3101, 31, 1, '', 'Main Menu', 0, 1, 1, 1, 1),
 (3102, 31, 2, '', 'Balances', 0, 1, 1, 1, 1),
 (3201, 32, 1, '', 'Account Balance', 0, 1, 1, 1, 1),
 (3202, 32, 2, '', 'Stock Balance', 0, 1, 1, 1, 1),
 (3203, 32, 3, '', 'Account Balance with Debit & Credit Transactions', 0, 1, 1, 1, 1),
 (3204, 32, 4, '', 'Menu', 0, 1, 1, 1, 1),
 (3205, 32, 5, '', 'Menu (Selected)', 0, 1, 1, 1, 1),
 (3206, 32, 6, '', 'Picture', 0, 1, 1, 1, 1),
 (3207, 32, 7, '', 'Jobs Detail', 0, 1, 1, 1, 1),
 (3208, 32, 8, '', 'Stock Balance on Grid', 0, 1, 1, 1, 1),
 (3209, 32, 9, '', 'Account Balance on Grid', 0, 1, 1, 1, 1),
 (3210, 32, 10, '', 'Account Balance on Grid (Detailed)', 0, 1, 1, 1, 1),
 (3211, 32, 11, '', 'Account Trans on Grid', 0, 1, 1, 1, 1),
 (3212, 32, 12, '', 'Doc on Grid', 0, 1, 1, 1, 1),
 (3213, 32, 13, '', 'Docs on Grid (all)', 0, 1, 1, 1, 1),
 (3214, 32, 14, '', 'Linked Doc on Grid', 0, 1, 1, 1, 1),
 (3215, 32, 15, '', 'Parties Payments/Receipts on Grid', 0, 1, 1, 1, 1),
 (3301, 33, 1, '', 'Now', 0, 1, 1, 1, 1),
 (3302, 33, 2, '', 'Yesterday', 0, 1, 1, 1, 1),
 (3303, 33, 3, '', 'This Week', 0, 1, 1, 1, 1),
 (3304, 33, 4, '', 'Last Week', 0, 1, 1, 1, 1),
 (3305, 33, 5, '', 'This Month', 0, 1, 1, 1, 1),
 (3306, 33, 6, '', 'Last Month', 0, 1, 1, 1, 1),
 (3307, 33, 7, '', 'This Calender Year', 0, 1, 1, 1, 1),
 (3308, 33, 8, '', 'Last Calender year', 0, 1, 1, 1, 1),
 (3309, 33, 9, '', 'Fiscal Year', 0, 1, 1, 1, 1);

INSERT INTO vouchertype_setup (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name) VALUES
 (12, 1, 1, 'Frm_ConfigData', ''),
 (13, 1, 1, 'Frm_LetterHeads', ''),
 (20, 1, 1, 'Frm_DataImport', ''),
 (21, 1, 1, 'frm_DataMigrationCore3', ''),
 (22, 1, 1, 'Frm_RestoreFromZip', ''),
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

-- Field types of settings columns, for the editor of Configuration (Frm_ConfigDataAddEdit).
INSERT INTO datatypes_vouchertypes (table_name, field_name, DataType, ForeignTable, ForeignField_Id, ForeignField_Name, ForeignTable_Criteria) VALUES
 ('vouchertype_setup', 'BaseObject_Name', 'WINFORM_NAME', '', '', '', NULL),
 ('vouchertype_setup', 'WebObject_Name', 'WEBFORM_NAME', '', '', '', NULL),
 ('vouchertype_setup', 'DragDrop_Allow', 'NUM01', '', '', '', NULL),
 ('vouchertype_users', 'BaseObject_Name', 'WINFORM_NAME', '', '', '', NULL),
 ('vouchertype_users', 'DeliveryRoute_Caption', 'TEXT', '', '', '', NULL),
 ('vouchertype_currencyrate', 'BaseObject_Name', 'WINFORM_NAME', '', '', '', NULL),
 ('vouchertype_dashboard', 'BaseObject_Name', 'WINFORM_NAME', '', '', '', NULL);
-- Every other column of the settings tables Configuration lists: form names as above, dates in the
-- date picker, the rest typed as text.
INSERT INTO datatypes_vouchertypes (table_name, field_name, DataType, ForeignTable, ForeignField_Id, ForeignField_Name, ForeignTable_Criteria)
SELECT c.table_name, c.column_name, CASE WHEN c.column_name = 'BaseObject_Name' THEN 'WINFORM_NAME' WHEN c.column_name = 'WebObject_Name' THEN 'WEBFORM_NAME'
       WHEN c.data_type IN ('date', 'datetime') THEN 'DATETIME' ELSE 'TEXT' END, '', '', '', NULL
FROM information_schema.columns c
WHERE c.table_schema = DATABASE() AND c.table_name LIKE 'vouchertype\_%'
  AND NOT EXISTS (SELECT 1 FROM datatypes_vouchertypes d WHERE d.table_name = c.table_name AND d.field_name = c.column_name);

-- admin: Open on every screen of the area; Add, Edit, Delete and Search where the screen checks them.
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (1006, 1, 10, 6), (1001, 1, 10, 1), (1002, 1, 10, 2), (1003, 1, 10, 3), (1005, 1, 10, 5),
 (1106, 1, 11, 6),
 (1306, 1, 13, 6), (1301, 1, 13, 1), (1302, 1, 13, 2), (1303, 1, 13, 3), (1305, 1, 13, 5),
 (1406, 1, 14, 6), (1402, 1, 14, 2),
 (1506, 1, 15, 6), (1507, 1, 15, 7),
 (1606, 1, 16, 6),
 (1206, 1, 12, 6), (1201, 1, 12, 1), (1202, 1, 12, 2), (1203, 1, 12, 3), (1205, 1, 12, 5),
 (2006, 1, 20, 6),
 (2106, 1, 21, 6);
-- Restore from Zip (22): admin's Open right is in 96_seed_lists.sql.
