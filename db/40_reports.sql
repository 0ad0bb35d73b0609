-- Tables of the area reports, harvested from src/ by script (SQL strings, helper calls
-- such as FillComboBox/NextAvailableID, field-name arrays, DataRow reads). Stored procedures of
-- the area go at the end of this file (written by the area issues).

CREATE TABLE `temp_items` (
  `disc_rate` decimal(18,4) NOT NULL DEFAULT 0,
  `ID` varchar(100) NOT NULL DEFAULT '',
  `mrp` varchar(255) NOT NULL DEFAULT '',
  `name` varchar(255) NOT NULL DEFAULT '',
  `Part_No` varchar(255) NOT NULL DEFAULT '',
  `pic` longblob NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_claim_gainloss` (
  `claim_dated` datetime NULL,
  `claim_displayid` int NOT NULL DEFAULT 0,
  `claim_party_id` int NOT NULL DEFAULT 0,
  `claimapprovald_id` int NOT NULL DEFAULT 0,
  `claimcustreject_id` int NOT NULL DEFAULT 0,
  `claimd_id` int NOT NULL DEFAULT 0,
  `claimd_item_id` int NOT NULL DEFAULT 0,
  `claimd_qty` decimal(18,4) NOT NULL DEFAULT 0,
  `claimissued_id` int NOT NULL DEFAULT 0,
  `claimissuetovendord_id` int NOT NULL DEFAULT 0,
  `claimpaymentd_id` int NOT NULL DEFAULT 0,
  `claimreceiptd_id` int NOT NULL DEFAULT 0,
  `claimvendorreject_id` int NOT NULL DEFAULT 0,
  `user_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_netgainlossd` (
  `Name` varchar(255) NOT NULL DEFAULT '',
  `NetGainLossM_Id` int NOT NULL DEFAULT 0,
  `Result` varchar(255) NOT NULL DEFAULT '',
  `v_userid` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_netgainlossm` (
  `NetGainLossM_id` int NOT NULL DEFAULT 0,
  `result` varchar(255) NOT NULL DEFAULT '',
  `v_userid` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_pricelist` (
  `DiscRate` decimal(18,4) NOT NULL DEFAULT 0,
  `DistDiscount` decimal(18,4) NOT NULL DEFAULT 0,
  `Item_Id` int NOT NULL DEFAULT 0,
  `MaxRate` decimal(18,4) NOT NULL DEFAULT 0,
  `party_id` int NOT NULL DEFAULT 0,
  `Rate_maxLevel` decimal(18,4) NOT NULL DEFAULT 0,
  `SoleDiscount` decimal(18,4) NOT NULL DEFAULT 0,
  `tradeoffer` varchar(255) NOT NULL DEFAULT '',
  `unit_name` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_processbalances` (
  `from_date` datetime NULL,
  `processtype_id` int NOT NULL DEFAULT 0,
  `v_companyid` int NOT NULL DEFAULT 0,
  `v_fiscalyearid` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_processbalances_item` (
  `from_date` datetime NULL,
  `processtype_id` int NOT NULL DEFAULT 0,
  `v_companyid` int NOT NULL DEFAULT 0,
  `v_fiscalyearid` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_saleretailprint` (
  `Description` text NOT NULL DEFAULT '',
  `Description_prefix` text NOT NULL DEFAULT '',
  `grouptag` varchar(255) NOT NULL DEFAULT '',
  `item_id` int NOT NULL DEFAULT 0,
  `itemspackageM_id` int NOT NULL DEFAULT 0,
  `Qty` decimal(18,4) NOT NULL DEFAULT 0,
  `Rate` decimal(18,4) NOT NULL DEFAULT 0,
  `SaleRetailD_Id` int NOT NULL DEFAULT 0,
  `SaleRetailM_Id` int NOT NULL DEFAULT 0,
  `Seq_id` bigint NOT NULL DEFAULT 0,
  `user_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_saletax_adj` (
  `coa_id` int NOT NULL DEFAULT 0,
  `companies_id` int NOT NULL DEFAULT 0,
  `dated` datetime NULL,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `user_id` int NOT NULL DEFAULT 0,
  `vouchertype_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_saletaxd_grouptag` (
  `Attrib1` varchar(255) NOT NULL DEFAULT '',
  `dc_m_dated` datetime NULL,
  `dc_m_Display_Id` int NOT NULL DEFAULT 0,
  `item_details` text NOT NULL DEFAULT '',
  `item_id` int NOT NULL DEFAULT 0,
  `item_name` varchar(255) NOT NULL DEFAULT '',
  `item_ref` varchar(255) NOT NULL DEFAULT '',
  `qty` decimal(18,4) NOT NULL DEFAULT 0,
  `Rate` decimal(18,4) NOT NULL DEFAULT 0,
  `rate_unitequalto` decimal(18,4) NOT NULL DEFAULT 0,
  `SaletaxM_Id` bigint NOT NULL DEFAULT 0,
  `seq_Id` bigint NOT NULL DEFAULT 0,
  `Serial` varchar(255) NOT NULL DEFAULT '',
  `tax_percent` decimal(18,4) NOT NULL DEFAULT 0,
  `tax_value` decimal(18,4) NOT NULL DEFAULT 0,
  `unit_equalto` decimal(18,4) NOT NULL DEFAULT 0,
  `user_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_stkledgerfifo` (
  `Attrib1` varchar(255) NOT NULL DEFAULT '',
  `Attrib2` varchar(255) NOT NULL DEFAULT '',
  `Attrib3` varchar(255) NOT NULL DEFAULT '',
  `Attrib4` varchar(255) NOT NULL DEFAULT '',
  `Attrib5` varchar(255) NOT NULL DEFAULT '',
  `Cost` decimal(18,4) NOT NULL DEFAULT 0,
  `Currency_Id` int NOT NULL DEFAULT 0,
  `customer_id` bigint NOT NULL DEFAULT 0,
  `customer_name` varchar(255) NOT NULL DEFAULT '',
  `Dated` datetime NULL,
  `Display_id` bigint NOT NULL DEFAULT 0,
  `Item_id` int NOT NULL DEFAULT 0,
  `locationD_id` bigint NOT NULL DEFAULT 0,
  `Primary_Id` int NOT NULL DEFAULT 0,
  `Qty_Issued` decimal(18,4) NOT NULL DEFAULT 0,
  `Qty_Received` decimal(18,4) NOT NULL DEFAULT 0,
  `saletaxd_id` bigint NOT NULL DEFAULT 0,
  `seq_id` bigint NOT NULL DEFAULT 0,
  `Serial` varchar(255) NOT NULL DEFAULT '',
  `user_id` int NOT NULL DEFAULT 0,
  `Vouchertype_Id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_stkledgerserial` (
  `attrib2` varchar(255) NOT NULL DEFAULT '',
  `BalQty_CPL` varchar(255) NOT NULL DEFAULT '',
  `BalQtyC` decimal(18,4) NOT NULL DEFAULT 0,
  `dated` datetime NULL,
  `id` bigint NOT NULL AUTO_INCREMENT,
  `item_id` int NOT NULL DEFAULT 0,
  `locationd_id` bigint NOT NULL DEFAULT 0,
  `QtyC` decimal(18,4) NOT NULL DEFAULT 0,
  `saletaxM_id` bigint NOT NULL DEFAULT 0,
  `user_id` int NOT NULL DEFAULT 0,
  PRIMARY KEY (`id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_stkricebalance` (
  `article_id` int NOT NULL DEFAULT 0,
  `location_id` int NOT NULL DEFAULT 0,
  `user_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_stkriceledger` (
  `article_id` int NOT NULL DEFAULT 0,
  `location_id` int NOT NULL DEFAULT 0,
  `user_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_stktrial_4col` (
  `BalQtyC` decimal(18,4) NOT NULL DEFAULT 0,
  `item_id` int NOT NULL DEFAULT 0,
  `user_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_stktrialclosingonly` (
  `attrib1` varchar(255) NOT NULL DEFAULT '',
  `attrib2` varchar(255) NOT NULL DEFAULT '',
  `attrib3` varchar(255) NOT NULL DEFAULT '',
  `attrib4` varchar(255) NOT NULL DEFAULT '',
  `attrib5` varchar(255) NOT NULL DEFAULT '',
  `AvgRateC` decimal(18,4) NOT NULL DEFAULT 0,
  `BalQty_CPL` decimal(18,4) NOT NULL DEFAULT 0,
  `BalQtyC` decimal(18,4) NOT NULL DEFAULT 0,
  `CostC` decimal(18,4) NOT NULL DEFAULT 0,
  `Currency_Id` int NOT NULL DEFAULT 0,
  `id` varchar(100) NOT NULL DEFAULT '',
  `Item_id` int NOT NULL DEFAULT 0,
  `item_name` varchar(255) NOT NULL DEFAULT '',
  `ItemsCategory_id` int NOT NULL DEFAULT 0,
  `Location_Name` varchar(255) NOT NULL DEFAULT '',
  `locationD_id` bigint NOT NULL DEFAULT 0,
  `QtyC` decimal(18,4) NOT NULL DEFAULT 0,
  `serial` varchar(255) NOT NULL DEFAULT '',
  `unit_id` int NOT NULL DEFAULT 0,
  `unit_name` varchar(255) NOT NULL DEFAULT '',
  `user_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_stktrialclosingonly_1` (
  `AvgRateC` decimal(18,4) NOT NULL DEFAULT 0,
  `BalQtyC` decimal(18,4) NOT NULL DEFAULT 0,
  `CostC` decimal(18,4) NOT NULL DEFAULT 0,
  `Currency_Id` int NOT NULL DEFAULT 0,
  `Item_id` int NOT NULL DEFAULT 0,
  `item_name` varchar(255) NOT NULL DEFAULT '',
  `ItemsCategory_id` int NOT NULL DEFAULT 0,
  `QtyC` decimal(18,4) NOT NULL DEFAULT 0,
  `unit_id` int NOT NULL DEFAULT 0,
  `unit_name` varchar(255) NOT NULL DEFAULT '',
  `user_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
