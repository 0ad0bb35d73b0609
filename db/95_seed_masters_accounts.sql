-- Seed: the chart of accounts and lookup-list screens in the menu, their settings
-- rows, admin's rights, and the lookup data they need to be usable at all.
-- vouchertype ids: 60-99 HR, 101 and 110-139 chart of accounts and lists.

INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (110, 'Chart of Accounts', 7, 0, 1, 1),
 (111, 'Account Groups', 7, 0, 1, 2),
 (112, 'Customer Types', 2, 0, 1, 2),
 (113, 'Item Categories', 2, 0, 1, 3),
 (114, 'Currencies', 2, 0, 1, 4),
 (115, 'Re-index Chart of Accounts', 1, 0, 1, 10),
 (116, 'Re-index Lookup Lists', 1, 0, 1, 11);

-- Frm_COA reads its settings from vouchertype_coa (Setup_VoucherType): opening lines by currency
-- (the list 'Currencies'), linked accounts of the chart itself, drag and drop, sorted by name.
INSERT INTO vouchertype_coa (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
                             Currency_Visible, CurrencyVoucherType_Id, LinkTo_Visible, LinkTo_CoaVoucherTypeId,
                             DragDrop_Allow, SortingType_Id)
VALUES (110, 1, 1, 'Frm_COA', '', 1, 114, 1, '110', 1, 1);
-- Frm_CoaType reads no settings row.
INSERT INTO vouchertype_coa (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name)
VALUES (111, 1, 1, 'Frm_CoaType', '');

-- Frm_CustomerTypes reads vouchertype_setup (DragDrop_Allow); the re-index tools read none.
INSERT INTO vouchertype_setup (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name, DragDrop_Allow) VALUES
 (101, 1, 1, 'Frm_CustomerTypes', '', 1),
 (112, 1, 1, 'Frm_CustomerTypes', '', 1),
 (113, 1, 1, 'Frm_CustomerTypes', '', 1),
 (114, 1, 1, 'Frm_CustomerTypes', '', 1),
 (115, 1, 1, 'Frm_Reindex_Coa', '', 0),
 (116, 1, 1, 'Frm_Reindex_CustomerType', '', 0);

-- Rights of admin: right_id = vouchertype_id*100 + accesstype_id
-- (1 Add, 2 Edit, 3 Delete, 4 Print, 5 Search, 6 Open, 7 Setup).
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (11001, 1, 110, 1), (11002, 1, 110, 2), (11003, 1, 110, 3), (11004, 1, 110, 4), (11005, 1, 110, 5), (11006, 1, 110, 6), (11007, 1, 110, 7),
 (11101, 1, 111, 1), (11102, 1, 111, 2), (11103, 1, 111, 3), (11106, 1, 111, 6),
 (10101, 1, 101, 1), (10102, 1, 101, 2), (10103, 1, 101, 3), (10104, 1, 101, 4), (10105, 1, 101, 5), (10106, 1, 101, 6),
 (11201, 1, 112, 1), (11202, 1, 112, 2), (11203, 1, 112, 3), (11204, 1, 112, 4), (11205, 1, 112, 5), (11206, 1, 112, 6),
 (11301, 1, 113, 1), (11302, 1, 113, 2), (11303, 1, 113, 3), (11304, 1, 113, 4), (11305, 1, 113, 5), (11306, 1, 113, 6),
 (11401, 1, 114, 1), (11402, 1, 114, 2), (11403, 1, 114, 3), (11404, 1, 114, 4), (11405, 1, 114, 5), (11406, 1, 114, 6),
 (11506, 1, 115, 6),
 (11606, 1, 116, 6);

-- Account groups: the roots of the chart; without them no account can be added.
INSERT INTO coa_type (coatype_id, coatype_name) VALUES
 (1, 'Assets'), (2, 'Liabilities'), (3, 'Capital'), (4, 'Revenue'), (5, 'Expenses');

-- The currency an opening line needs: the list 'Currencies' (a group and its value).
INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           defa, fiscalyear_id, company_id, owner_Id, ispostable, head_coaid) VALUES
 (2, 114, 1, 'CUR', 'Currencies', 0, 1, 1, 1, 0, 0),
 (3, 114, 2, 'PKR', 'Pak Rupee', 1, 1, 1, 1, 1, 2);

-- Columns that hold an account id or a list id, which the re-index tools rewrite.
INSERT INTO coa_fk (fk_TableName, fk_FieldName) VALUES
 ('coa', 'head_coaid'), ('coa', 'head_coaid_audit'), ('coa', 'coaCompare_Id'), ('coa', 'LinkedCoa_Id'),
 ('coa_d', 'coa_id'), ('vouchers_d', 'coa_id'), ('books', 'coa_id'), ('items', 'item_coaid'),
 ('customers', 'customer_coaid');
INSERT INTO customertype_fk (fk_TableName, fk_FieldName) VALUES
 ('customer_type', 'head_coaid'), ('coa_d', 'currency_id'), ('coa_d', 'rep_id'), ('coa_d', 'tag_id'),
 ('customers', 'customertype_id'), ('customers', 'Building_Id'), ('customers', 'zone_id'),
 ('items', 'itemscategory_id'), ('items', 'ValuationMethod_Id'), ('items', 'Brand_Id'), ('items', 'Origin_Id'),
 ('items', 'retailPriceCurrency_Id'), ('items', 'discountedPriceCurrency_Id'), ('items', 'Current_CostCurrency_Id'),
 ('items', 'Group1_Id'), ('items', 'Group2_Id'),
 ('saletax_m', 'location_id'), ('saletax_m', 'middleman_id'), ('saletax_m', 'rep_id'), ('saletax_m', 'Currency_Id'),
 ('saletax_d', 'RateCurrency_Id'), ('users', 'Location_Id');

-- HR.
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (60, 'Departments', 3, 0, 1, 60);
INSERT INTO vouchertype_dept (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name) VALUES
 (60, 1, 1, 'Frm_Departments', '');
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (6001, 1, 60, 1), (6002, 1, 60, 2), (6003, 1, 60, 3), (6005, 1, 60, 5), (6006, 1, 60, 6), (6007, 1, 60, 7);
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (61, 'Employee Profiles', 3, 0, 1, 61),
 (62, 'Holiday Lists', 2, 0, 1, 62);
-- Profiles pick customer types from the list 'Customer Types' and holiday lists from 'Holiday Lists'.
INSERT INTO vouchertype_employeeprofile (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
                                         CustomerType_VoucherTypeId, HolidayList_VoucherTypeId)
VALUES (61, 1, 1, 'Frm_EmployeeProfiles', '', 112, 62);
UPDATE vouchertype_employeeprofile SET Employee_VoucherTypeId=63 WHERE vouchertype_id=61;
INSERT INTO vouchertype_setup (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name, DragDrop_Allow)
VALUES (62, 1, 1, 'Frm_CustomerTypes', '', 1);
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (6101, 1, 61, 1), (6102, 1, 61, 2), (6103, 1, 61, 3), (6105, 1, 61, 5), (6106, 1, 61, 6), (6107, 1, 61, 7),
 (6201, 1, 62, 1), (6202, 1, 62, 2), (6203, 1, 62, 3), (6204, 1, 62, 4), (6205, 1, 62, 5), (6206, 1, 62, 6);

-- Employees read their gender, qualification level and reason for leaving from lists.
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (63, 'Employees', 3, 0, 1, 63),
 (64, 'Genders', 2, 0, 1, 64),
 (65, 'Qualification Levels', 2, 0, 1, 65),
 (66, 'Reasons for Leaving', 2, 0, 1, 66);
INSERT INTO vouchertype_emp (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
                             Gender_VoucherTypeId, QualificationLevel_VoucherTypeId, ReasonForLeaving_VoucherTypeId)
VALUES (63, 1, 1, 'Frm_Employees', '', 64, 65, 66);
INSERT INTO vouchertype_setup (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name, DragDrop_Allow) VALUES
 (64, 1, 1, 'Frm_CustomerTypes', '', 1), (65, 1, 1, 'Frm_CustomerTypes', '', 1), (66, 1, 1, 'Frm_CustomerTypes', '', 1);
INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           defa, fiscalyear_id, company_id, owner_Id, ispostable, head_coaid) VALUES
 (4, 64, 1, 'M', 'Male', 1, 1, 1, 1, 1, 0),
 (5, 64, 2, 'F', 'Female', 0, 1, 1, 1, 1, 0);
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (6301, 1, 63, 1), (6302, 1, 63, 2), (6303, 1, 63, 3), (6305, 1, 63, 5), (6306, 1, 63, 6), (6307, 1, 63, 7),
 (6401, 1, 64, 1), (6402, 1, 64, 2), (6403, 1, 64, 3), (6404, 1, 64, 4), (6405, 1, 64, 5), (6406, 1, 64, 6),
 (6501, 1, 65, 1), (6502, 1, 65, 2), (6503, 1, 65, 3), (6504, 1, 65, 4), (6505, 1, 65, 5), (6506, 1, 65, 6),
 (6601, 1, 66, 1), (6602, 1, 66, 2), (6603, 1, 66, 3), (6604, 1, 66, 4), (6605, 1, 66, 5), (6606, 1, 66, 6);
