-- Tables of the area admin, harvested from src/ by script (SQL strings, helper calls
-- such as FillComboBox/NextAvailableID, field-name arrays, DataRow reads). Stored procedures of
-- the area go at the end of this file (written by the area issues).

CREATE TABLE `dashboard` (
  `dashboard_id` int NOT NULL AUTO_INCREMENT,
  `active` int NOT NULL DEFAULT 0,
  `company_id` int NOT NULL DEFAULT 0,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `Location` varchar(255) NOT NULL DEFAULT '',
  `Location_Id` int NOT NULL DEFAULT 0,
  `owner_id` int NOT NULL DEFAULT 0,
  `Panel_BG_Color` varchar(255) NOT NULL DEFAULT '',
  `Panel_FG_Color` varchar(255) NOT NULL DEFAULT '',
  `Panel_Id` int NOT NULL DEFAULT 0,
  `Panel_Name` varchar(255) NOT NULL DEFAULT '',
  `Panel_PeriodId` int NOT NULL DEFAULT 0,
  `Panel_TypeId` int NOT NULL DEFAULT 0,
  `PanelType_Name` varchar(255) NOT NULL DEFAULT '',
  `Period_Name` varchar(255) NOT NULL DEFAULT '',
  `Refresh_Time` datetime NULL,
  `seq_id` varchar(100) NOT NULL DEFAULT '',
  `Tile_BG_Color` varchar(255) NOT NULL DEFAULT '',
  `Tile_FG_Color` varchar(255) NOT NULL DEFAULT '',
  `Tile_Height` varchar(255) NOT NULL DEFAULT '',
  `Tile_Id` int NOT NULL DEFAULT 0,
  `Tile_Width` varchar(255) NOT NULL DEFAULT '',
  `vouchertype_id` int NOT NULL DEFAULT 0,
  KEY (`dashboard_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `datatypes_vouchertypes` (
  `DataType` varchar(255) NOT NULL DEFAULT '',
  `field_name` varchar(255) NOT NULL DEFAULT '',
  `ForeignField_Id` int NOT NULL DEFAULT 0,
  `ForeignField_Name` varchar(255) NOT NULL DEFAULT '',
  `ForeignTable` varchar(255) NOT NULL DEFAULT '',
  `ForeignTable_Criteria` decimal(18,4) NOT NULL DEFAULT 0,
  `table_name` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `log_updatecosting` (
  `against_m_id` int NOT NULL DEFAULT 0,
  `bal` decimal(18,4) NOT NULL DEFAULT 0,
  `case_id` int NOT NULL DEFAULT 0,
  `company_id` int NOT NULL DEFAULT 0,
  `cost` decimal(18,4) NOT NULL DEFAULT 0,
  `d_id` int NOT NULL DEFAULT 0,
  `dated` datetime NULL,
  `display_id` bigint NOT NULL DEFAULT 0,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `item_id` int NOT NULL DEFAULT 0,
  `m_id` int NOT NULL DEFAULT 0,
  `party_id` int NOT NULL DEFAULT 0,
  `qty` decimal(18,4) NOT NULL DEFAULT 0,
  `rate` decimal(18,4) NOT NULL DEFAULT 0,
  `vouchertype_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `object_params` (
  `Obj` varchar(255) NOT NULL DEFAULT '',
  `Param` varchar(255) NOT NULL DEFAULT '',
  `User_Id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `sms` (
  `sms_id` int NOT NULL DEFAULT 0,
  `Create_DateTime` datetime NULL,
  `message` text NOT NULL DEFAULT '',
  `number` varchar(255) NOT NULL DEFAULT '',
  `owner_id` int NOT NULL DEFAULT 0,
  KEY (`sms_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `sms_strings` (
  `smsString_id` int NOT NULL DEFAULT 0,
  `SmsString_Text` text NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `updatecosting_seq` (
  `company_id` int NOT NULL DEFAULT 0,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `item_prod` varchar(255) NOT NULL DEFAULT '',
  `item_prod_vouchertypeid` int NOT NULL DEFAULT 0,
  `seq` int NOT NULL DEFAULT 0,
  `vouchertype_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `vouchertype_sizelocation` (
  `bottom` varchar(255) NOT NULL DEFAULT '',
  `Height` varchar(255) NOT NULL DEFAULT '',
  `left` varchar(255) NOT NULL DEFAULT '',
  `Object_Id` int NOT NULL DEFAULT 0,
  `Top` varchar(255) NOT NULL DEFAULT '',
  `User_Id` int NOT NULL DEFAULT 0,
  `Vouchertype_Id` int NOT NULL DEFAULT 0,
  `Width` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `wa` (
  `user_name` varchar(255) NOT NULL DEFAULT '',
  `wa_exp` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
