-- Area admin: what the users, rights, configuration and data-tool screens
-- read or write beyond the core schema. Written to compose with the schema harvest
-- (CREATE TABLE IF NOT EXISTS, ADD COLUMN IF NOT EXISTS).

-- access_types.type_id: 0 = a right ticked per screen (a column of Frm_UserRights.Grd_Rights),
-- 1 = a valued parameter kept in rights_detail (Frm_UserRightsAddEdit.Grd_RightsDetail).
ALTER TABLE access_types ADD COLUMN IF NOT EXISTS type_id int NOT NULL DEFAULT 0;

-- Frm_UserRights.Setup_VoucherType: the tabs and fields the users screen shows.
ALTER TABLE vouchertype_users
  ADD COLUMN IF NOT EXISTS Accounts_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS Inventory_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS Backup_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS Election_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS NewsMIS_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS Misc_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS Validity_visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS ModuleDetail_visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS saveas_visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS fbr_visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS hms_visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS audit_visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS DeliveryRoute_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS DeliveryRoute_VouchertypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS DeliveryRoute_Caption varchar(100) NOT NULL DEFAULT 'Delivery Route',
  ADD COLUMN IF NOT EXISTS WorkingHours_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS BureauVouchertype_Id int NOT NULL DEFAULT 0;

-- Look-ups the users screen shows by id (accounts, payment terms).
CREATE TABLE IF NOT EXISTS coa (
  coa_id int NOT NULL,
  coa_name varchar(150) NOT NULL DEFAULT '',
  PRIMARY KEY (coa_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS paymentterms (
  PaymentTerm_Id int NOT NULL,
  PaymentTerm_Name varchar(100) NOT NULL DEFAULT '',
  PRIMARY KEY (PaymentTerm_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Frm_LetterHeads and Frm_letterheadsAddEdit.
ALTER TABLE letterheads
  ADD COLUMN IF NOT EXISTS letterhead_Address varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS letterhead_CellNo varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS defa int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Owner_Id int NOT NULL DEFAULT 0;

-- Frm_CurrencyRates and Frm_CurrencyRatesAddEdit: the rate of a currency (a customer_type row of
-- the currency list) per company and fiscal year.
CREATE TABLE IF NOT EXISTS currency_rate (
  currencyrate_id int NOT NULL,
  currency_custtypeid int NOT NULL DEFAULT 0,
  Company_Id int NOT NULL DEFAULT 0,
  FiscalYear_Id int NOT NULL DEFAULT 0,
  currency_rate decimal(18,6) NOT NULL DEFAULT 0,
  PRIMARY KEY (currencyrate_id),
  KEY (currency_custtypeid, Company_Id, FiscalYear_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- The ledgers Frm_UnlinkedData compares with saletax_m: the columns it lists.
ALTER TABLE financials
  ADD COLUMN IF NOT EXISTS Dated datetime NULL,
  ADD COLUMN IF NOT EXISTS coa_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ref varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Detail varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Narration varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Amount decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE stocks
  ADD COLUMN IF NOT EXISTS Dated datetime NULL;

-- Frm_DashBoard.Setup_VoucherType: the lists of panels, panel types, periods and locations, the
-- voucher types its tiles pick from, and the header colours (ARGB numbers).
ALTER TABLE vouchertype_dashboard
  ADD COLUMN IF NOT EXISTS PartyVouchertype_Id varchar(255) NOT NULL DEFAULT '0',
  ADD COLUMN IF NOT EXISTS ItemVoucherType_Id varchar(255) NOT NULL DEFAULT '0',
  ADD COLUMN IF NOT EXISTS CoaVoucherType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS PrintType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS PanelVoucherType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS PanelTypeVoucherType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS PeriodVoucherType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS LocationVoucherType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Header_BG_Color varchar(20) NOT NULL DEFAULT '-12566464',
  ADD COLUMN IF NOT EXISTS Header_FG_Color varchar(20) NOT NULL DEFAULT '-1';

-- dashboard: Tile_Id holds a comma-separated id list (accounts, items or screens of the panel),
-- Refresh_Time minutes between redraws, seq_id the drawing order (a cut panel is pasted at
-- seq_id + 0.01 before renumbering).
ALTER TABLE dashboard
  MODIFY COLUMN Tile_Id varchar(1000) NOT NULL DEFAULT '',
  MODIFY COLUMN Refresh_Time int NOT NULL DEFAULT 0,
  MODIFY COLUMN seq_id decimal(10,2) NOT NULL DEFAULT 0;
-- Panel_Name, PanelType_Name, Period_Name and Location are the names Frm_DashBoard joins in
-- from customer_type (aliases of its SELECT dashboard.*, ...), not columns of dashboard: kept as
-- columns they would shadow the joined names.
ALTER TABLE dashboard
  DROP COLUMN IF EXISTS Panel_Name,
  DROP COLUMN IF EXISTS PanelType_Name,
  DROP COLUMN IF EXISTS Period_Name,
  DROP COLUMN IF EXISTS Location;

-- datatypes_vouchertypes: ForeignField_Id names the id column of ForeignTable, and ForeignTable_Criteria is a WHERE text with ?fiscalyear_id? and
-- ?company_id? placeholders (Frm_ConfigDataAddEdit), so text rather than a number.
ALTER TABLE datatypes_vouchertypes MODIFY COLUMN ForeignTable_Criteria varchar(500) NULL,
  MODIFY COLUMN ForeignField_Id varchar(100) NOT NULL DEFAULT '';

-- frm_DataMigrationCore3: each column of items_/trans_/cust_manifestcolumns holds the Excel
-- column number of the field of that name (0 = not mapped), so every mapped column is a number.
SET @s = (SELECT CONCAT('ALTER TABLE items_manifestcolumns ', GROUP_CONCAT(CONCAT('MODIFY COLUMN `', column_name, '` int NOT NULL DEFAULT 0')))
          FROM information_schema.columns WHERE table_schema = DATABASE() AND table_name = 'items_manifestcolumns' AND data_type <> 'int');
SET @s = IFNULL(@s, 'DO 0'); PREPARE st FROM @s; EXECUTE st; DEALLOCATE PREPARE st;
SET @s = (SELECT CONCAT('ALTER TABLE trans_manifestcolumns ', GROUP_CONCAT(CONCAT('MODIFY COLUMN `', column_name, '` int NOT NULL DEFAULT 0')))
          FROM information_schema.columns WHERE table_schema = DATABASE() AND table_name = 'trans_manifestcolumns' AND data_type <> 'int');
SET @s = IFNULL(@s, 'DO 0'); PREPARE st FROM @s; EXECUTE st; DEALLOCATE PREPARE st;
SET @s = (SELECT CONCAT('ALTER TABLE cust_manifestcolumns ', GROUP_CONCAT(CONCAT('MODIFY COLUMN `', column_name, '` int NOT NULL DEFAULT 0')))
          FROM information_schema.columns WHERE table_schema = DATABASE() AND table_name = 'cust_manifestcolumns' AND data_type <> 'int');
SET @s = IFNULL(@s, 'DO 0'); PREPARE st FROM @s; EXECUTE st; DEALLOCATE PREPARE st;
