-- Seed of the start path: options, a fiscal year, a company, a letterhead, a location, units,
-- access types, menu headings, the application users admin and clerk, and the shell screen
-- Frm_ChangePassword in the menu.
-- Ids: see db/README.md (id ranges per area).

INSERT INTO options (options_id, title, AutoCascadeWindow, Version) VALUES (1, 'DORNEMEX', 0, '1.0');

INSERT INTO fiscalyear (fiscalyear_id, fiscalyear_name, dt_from, dt_to, defa)
VALUES (1, '2026-2027', '2026-01-01 00:00:00', '2027-12-31 23:59:59', 1);

INSERT INTO companies (companies_id, companies_name, defa, GL_Included, Inventory_Included, Subscription_Included,
                       FinancialsTable_Name, StocksTable_Name)
VALUES (1, 'DORNEMEX', 1, 1, 1, 0, 'financials', 'stocks');

INSERT INTO letterheads (letterhead_id, letterhead_name, Short_Code, defa, Owner_Id, Company_Id, FiscalYear_Id)
VALUES (1, 'DORNEMEX', 'DX', 1, 1, 1, 1);

INSERT INTO units (unit_id, unit_name, equalto, equalunit_id, readonly) VALUES (1, 'Pcs', 1, 1, 1);

-- 'Open' is id 6: mdiMain lists menu items for rights.accesstype_id = 6. Rate Locked (16), Import
-- from Excel (17), Disc. Locked (18), Approval (19) and the limits (20, 21) are values in
-- rights_detail; they follow the rights ticked per screen (95_seed_admin.sql).
INSERT INTO access_types (accesstype_id, accesstype_name) VALUES
 (1, 'Add'), (2, 'Edit'), (3, 'Delete'), (4, 'Print'), (5, 'Search'), (6, 'Open'),
 (7, 'Setup'), (8, 'Options'), (9, 'SMS'),
 (10, 'Add Item'), (11, 'Edit Item'), (12, 'Del Item'),
 (13, 'Add Linked Item'), (14, 'Edit Linked Item'), (15, 'Del Linked Item'),
 (16, 'Rate Locked'), (17, 'Import from Excel'),
 (18, 'Disc. Locked'), (19, 'Approval'), (20, 'No.of edits allowed'), (21, 'No.of prints allowed');
UPDATE access_types SET type_id = 2 WHERE accesstype_id >= 16;

INSERT INTO menu_type (menutype_id, menutype_name) VALUES
 (1, 'Administration'), (2, 'Setup'), (3, 'Masters'), (4, 'Sales'), (5, 'Purchases'),
 (6, 'Inventory'), (7, 'Accounts'), (8, 'Reports'), (9, 'Services'), (10, 'Trades');

-- Screens (vouchertype) and lists.
INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (1, 'Change Password', 1, 0, 1, 1),
 (101, 'Locations', 2, 0, 1, 1);

-- Frm_ChangePassword reads no settings row; it is registered in vouchertype_users.
INSERT INTO vouchertype_users (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name)
VALUES (1, 1, 1, 'Frm_ChangePassword', '');

-- The location: a row of the list 'Locations' (customer_type rows are typed by vouchertype_id).
INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           defa, fiscalyear_id, company_id, owner_Id, ispostable)
VALUES (1, 101, 1, 'MAIN', 'Main Store', 1, 1, 1, 1, 1);

-- Application users. password = AES_Encrypt(password, "YOUR_AES_KEY");
-- Valid_Upto = AES_Encrypt("2027-12-15 0:0:0", user_name);
-- BackupEmailSending_GmailPassword = AES_Encrypt("", "YOUR_AES_KEY") (no mail password, as Users and Rights saves it).
-- admin owns itself (the root of Users and Rights' tree, whose ownership check it then passes).
INSERT INTO users (user_id, user_name, password, password_w, user_type, Owner_Id, Valid_Upto, MultiLogin,
                   FiscalYear_id, FiscalYear_Bounded, Company_Id, Company_Bounded, LetterHead_Id, LetterHead_Bounded,
                   Location_Id, Location_Bounded, WorkingHours_Enabled, PingTime_User, PingTime_Backup, BackupEmailSending_GmailPassword)
VALUES
 (1, 'admin', 'Gk1AKVnQWllp0EYNu76tPQ==', '', 1, 1, 'ea7kBdeqZ/yT4yhUH7jYVfTlmlBN7GgPAOPYofap45c=', 0,
  1, 1, 1, 1, 1, 0, 1, 0, 0, 10000, 60000, 'Ny+/JlVF97nvVCez8uYBqg=='),
 (2, 'clerk', 'O/PGq1df/FUkCZez0yr/Nw==', '', 1, 1, 'hqKe4x6i4Bqs85ue6Yew3wdol7tjANFeqF0powlNqqA=', 0,
  1, 1, 1, 1, 1, 0, 1, 0, 0, 10000, 60000, 'Ny+/JlVF97nvVCez8uYBqg==');

-- Rights: both users may open Change Password.
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (1, 1, 1, 6),
 (2, 2, 1, 6);
