-- Core tables of the start path: options, users and their rights, the menu, fiscal years,
-- companies, letterheads and units. Columns are those that src/ reads or writes
-- (Frm_Connect, Connect_to_Application, mdiMain, Frm_ChangePassword, Frm_UserRights*, Common).
-- Table names are lower case; the server runs with lower_case_table_names=1 (see README).

CREATE TABLE options (
  options_id int NOT NULL AUTO_INCREMENT,
  title varchar(100) NOT NULL DEFAULT '',
  AutoCascadeWindow int NOT NULL DEFAULT 0,
  Version varchar(50) NULL,
  AccWS_Id int NOT NULL DEFAULT 0,
  Refresh_Action int NOT NULL DEFAULT 0,
  PRIMARY KEY (options_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE fiscalyear (
  fiscalyear_id int NOT NULL,
  fiscalyear_name varchar(100) NOT NULL DEFAULT '',
  dt_from datetime NOT NULL,
  dt_to datetime NOT NULL,
  defa int NOT NULL DEFAULT 0,
  PRIMARY KEY (fiscalyear_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE companies (
  companies_id int NOT NULL,
  companies_name varchar(150) NOT NULL DEFAULT '',
  defa int NOT NULL DEFAULT 0,
  GL_Included int NOT NULL DEFAULT 1,
  Inventory_Included int NOT NULL DEFAULT 1,
  Subscription_Included int NOT NULL DEFAULT 0,
  FinancialsTable_Name varchar(64) NOT NULL DEFAULT '',
  StocksTable_Name varchar(64) NOT NULL DEFAULT '',
  WA_api_TypeId int NOT NULL DEFAULT 0,
  WA_api_Param1 varchar(255) NOT NULL DEFAULT '',
  WA_api_Param2 varchar(255) NOT NULL DEFAULT '',
  companies_CellNo varchar(50) NOT NULL DEFAULT '',
  PRIMARY KEY (companies_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE letterheads (
  letterhead_id int NOT NULL,
  letterhead_name varchar(150) NOT NULL DEFAULT '',
  Short_Code varchar(20) NOT NULL DEFAULT '',
  letterhead_Address varchar(255) NOT NULL DEFAULT '',
  letterhead_CellNo varchar(50) NOT NULL DEFAULT '',
  defa int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  Company_Id int NOT NULL DEFAULT 0,
  FiscalYear_Id int NOT NULL DEFAULT 0,
  PRIMARY KEY (letterhead_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE units (
  unit_id int NOT NULL,
  unit_name varchar(50) NOT NULL DEFAULT '',
  equalto decimal(18,6) NOT NULL DEFAULT 1,
  equalunit_id int NOT NULL DEFAULT 0,
  readonly int NOT NULL DEFAULT 0,
  PRIMARY KEY (unit_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Side-menu headings.
CREATE TABLE menu_type (
  menutype_id int NOT NULL,
  menutype_name varchar(100) NOT NULL DEFAULT '',
  PRIMARY KEY (menutype_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- One row per screen/voucher type; Head_VoucherTypeId 0 = a menu item of its own.
CREATE TABLE vouchertype (
  vouchertype_id int NOT NULL,
  vouchertype_name varchar(150) NOT NULL DEFAULT '',
  MenuType_Id int NOT NULL DEFAULT 0,
  Head_VoucherTypeId int NOT NULL DEFAULT 0,
  ispostable int NOT NULL DEFAULT 1,
  seq_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (vouchertype_id),
  KEY (MenuType_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- type_id 1: granted or not (rights; Frm_UserRights lists these), 2: a value (rights_detail).
-- mdiMain lists menu items for rights.accesstype_id = 6, screens check accesstype_name = 'Open':
-- 'Open' must be id 6.
CREATE TABLE access_types (
  accesstype_id int NOT NULL,
  accesstype_name varchar(50) NOT NULL DEFAULT '',
  type_id int NOT NULL DEFAULT 1,
  PRIMARY KEY (accesstype_id),
  UNIQUE KEY (accesstype_name)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE rights (
  right_id int NOT NULL,
  user_id int NOT NULL DEFAULT 0,
  module_id int NOT NULL DEFAULT 0,
  accesstype_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (right_id),
  KEY (user_id, module_id, accesstype_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Valued rights (No.of edits allowed, No.of prints allowed, ...).
CREATE TABLE rights_detail (
  rightsdetail_id int NOT NULL AUTO_INCREMENT,
  module_id int NOT NULL DEFAULT 0,
  user_id int NOT NULL DEFAULT 0,
  accesstype_id int NOT NULL DEFAULT 0,
  Value decimal(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (rightsdetail_id),
  KEY (user_id, module_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Application users. password = AES_Encrypt(text, key) (Base64); Valid_Upto =
-- AES_Encrypt(MySqlDateTime(date), user_name). PingTime_User/_Backup: the intervals (ms) of
-- mdiMain's heartbeat and backup timers (10 s and a minute, as designed); no screen sets them.
CREATE TABLE users (
  user_id int NOT NULL,
  user_name varchar(50) NOT NULL DEFAULT '',
  password varchar(255) NOT NULL DEFAULT '',
  password_w varchar(100) NOT NULL DEFAULT '',
  user_type int NOT NULL DEFAULT 1,
  Owner_Id int NOT NULL DEFAULT 0,
  Valid_Upto varchar(255) NOT NULL DEFAULT '',
  MultiLogin int NOT NULL DEFAULT 0,
  Logged_In int NOT NULL DEFAULT 0,
  LastPingged_At datetime NULL,
  PingTime_User int NOT NULL DEFAULT 10000,
  PingTime_Backup int NOT NULL DEFAULT 60000,
  message varchar(500) NOT NULL DEFAULT '',
  startupVouchertype_id int NOT NULL DEFAULT 0,
  NeedUpdate_Stock int NOT NULL DEFAULT 0,
  FiscalYear_id int NOT NULL DEFAULT 0,
  FiscalYear_Bounded int NOT NULL DEFAULT 0,
  Company_Id int NOT NULL DEFAULT 0,
  Company_Bounded int NOT NULL DEFAULT 0,
  LetterHead_Id int NOT NULL DEFAULT 0,
  LetterHead_Bounded int NOT NULL DEFAULT 0,
  Location_Id int NOT NULL DEFAULT 0,
  Location_Bounded int NOT NULL DEFAULT 0,
  Rep_Id int NOT NULL DEFAULT 0,
  Rep_Bounded int NOT NULL DEFAULT 0,
  DeliveryRoute_Id int NOT NULL DEFAULT 0,
  DeliveryRoute_Bounded int NOT NULL DEFAULT 0,
  BackDateEntry_DaysAllowed int NOT NULL DEFAULT 0,
  BackDateEntry_Allowed int NOT NULL DEFAULT 0,
  TimeServer_Name varchar(100) NOT NULL DEFAULT '',
  TimeServer_Bounded int NOT NULL DEFAULT 0,
  Middleman_Id int NOT NULL DEFAULT 0,
  Middleman_Bounded int NOT NULL DEFAULT 0,
  PaymentTerm_Id int NOT NULL DEFAULT 0,
  PaymentTerm_Bounded int NOT NULL DEFAULT 0,
  Currency_Id int NOT NULL DEFAULT 0,
  Currency_Bounded int NOT NULL DEFAULT 0,
  Cash_Id int NOT NULL DEFAULT 0,
  Cash_Bounded int NOT NULL DEFAULT 0,
  Bank_Id int NOT NULL DEFAULT 0,
  Bank_Bounded int NOT NULL DEFAULT 0,
  Deduction_Id int NOT NULL DEFAULT 0,
  Deduction_Bounded int NOT NULL DEFAULT 0,
  Consultant_Id int NOT NULL DEFAULT 0,
  Consultant_Bounded int NOT NULL DEFAULT 0,
  Bureau_Id int NOT NULL DEFAULT 0,
  Reporter_Id int NOT NULL DEFAULT 0,
  coa_id int NOT NULL DEFAULT 0,
  tag_id int NOT NULL DEFAULT 0,
  tag_Visible_User int NOT NULL DEFAULT 0,
  audituser_enabled int NOT NULL DEFAULT 0,
  FBR_POS_ID varchar(50) NOT NULL DEFAULT '',
  FBR_POS_Code varchar(50) NOT NULL DEFAULT '',
  BackupEmailSending_Enabled int NOT NULL DEFAULT 0,
  BackupEmailSending_Time datetime NOT NULL DEFAULT '2000-01-01 00:00:00',
  BackupEmailSending_GmailId varchar(150) NOT NULL DEFAULT '',
  BackupEmailSending_GmailPassword varchar(255) NOT NULL DEFAULT '',
  BackupEmailSending_SendToEmailAddress varchar(150) NOT NULL DEFAULT '',
  BackupSendingMethod_Id int NOT NULL DEFAULT 0,
  BackupFtp_Path varchar(255) NOT NULL DEFAULT '',
  BackupFtpUser_Id varchar(100) NOT NULL DEFAULT '',
  BackupFtpPassword varchar(255) NOT NULL DEFAULT '',
  BackupLocalFolderName varchar(255) NOT NULL DEFAULT '',
  WorkingHours_Enabled int NOT NULL DEFAULT 0,
  WorkingHours_Start time NOT NULL DEFAULT '00:00:00',
  WorkingHours_End time NOT NULL DEFAULT '23:59:59',
  Sunday_Working int NOT NULL DEFAULT 1,
  Monday_Working int NOT NULL DEFAULT 1,
  Tuesday_Working int NOT NULL DEFAULT 1,
  Wednesday_Working int NOT NULL DEFAULT 1,
  Thursday_Working int NOT NULL DEFAULT 1,
  Friday_Working int NOT NULL DEFAULT 1,
  Saturday_Working int NOT NULL DEFAULT 1,
  PRIMARY KEY (user_id),
  UNIQUE KEY (user_name)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Typed lists: one table for many kinds of lookup rows (customer types, locations, brands, ...),
-- told apart by the vouchertype_id of their list; locations are the rows of the list
-- 'Locations'.
CREATE TABLE customer_type (
  customertype_id int NOT NULL,
  VoucherType_Id int NOT NULL DEFAULT 0,
  Display_Id int NOT NULL DEFAULT 0,
  customertype_code varchar(50) NOT NULL DEFAULT '',
  customertype_name varchar(150) NOT NULL DEFAULT '',
  customertype_nameUrdu varchar(150) NOT NULL DEFAULT '',
  defa tinyint(1) NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  company_id int NOT NULL DEFAULT 0,
  owner_Id int NOT NULL DEFAULT 0,
  ispostable int NOT NULL DEFAULT 1,
  head_coaid int NOT NULL DEFAULT 0,
  PRIMARY KEY (customertype_id),
  KEY (VoucherType_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
