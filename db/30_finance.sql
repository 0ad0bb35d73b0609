-- Tables of the area finance, harvested from src/ by script (SQL strings, helper calls
-- such as FillComboBox/NextAvailableID, field-name arrays, DataRow reads). Stored procedures of
-- the area go at the end of this file (written by the area issues).

CREATE TABLE `books` (
  `books_name` varchar(255) NOT NULL DEFAULT '',
  `booktype_id` int NOT NULL DEFAULT 0,
  `coa_id` int NOT NULL DEFAULT 0,
  `companies_id` int NOT NULL DEFAULT 0,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `vouchertype_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `chequereceiveissue_d` (
  `ChequeReceiveIssueD_id` int NOT NULL DEFAULT 0,
  `ChequeReceiveIssueM_id` int NOT NULL DEFAULT 0,
  `Chq_Amount` decimal(18,4) NOT NULL DEFAULT 0,
  `Chq_Dated` datetime NULL,
  `Chq_Detail` text NOT NULL DEFAULT '',
  `ChqBankCoa_Id` int NOT NULL DEFAULT 0,
  `Clearing_CoaId` int NOT NULL DEFAULT 0,
  `Clearing_Dated` datetime NULL,
  `ClearingStatus_Id` int NOT NULL DEFAULT 0,
  `Discount` decimal(18,4) NOT NULL DEFAULT 0,
  `remarks` text NOT NULL DEFAULT '',
  `seq` varchar(255) NOT NULL DEFAULT '',
  `Tax` decimal(18,4) NOT NULL DEFAULT 0,
  KEY (`ChequeReceiveIssueD_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `chequereceiveissue_m` (
  `ChequeReceiveIssueM_id` int NOT NULL DEFAULT 0,
  `companies_id` int NOT NULL DEFAULT 0,
  `currency_id` int NOT NULL DEFAULT 0,
  `customer_id` varchar(100) NOT NULL DEFAULT '',
  `dated` datetime NULL,
  `Display_Id` varchar(100) NOT NULL DEFAULT '',
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `letterhead_id` int NOT NULL DEFAULT 0,
  `middleman_id` int NOT NULL DEFAULT 0,
  `Owner_Id` int NOT NULL DEFAULT 0,
  `ref_no` varchar(255) NOT NULL DEFAULT '',
  `rep_id` int NOT NULL DEFAULT 0,
  `vouchertype_id` int NOT NULL DEFAULT 0,
  KEY (`ChequeReceiveIssueM_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `coa` (
  `coa_id` int NOT NULL DEFAULT 0,
  `active` int NOT NULL DEFAULT 1,
  `Category` varchar(255) NOT NULL DEFAULT '',
  `coa_name` varchar(255) NOT NULL DEFAULT '',
  `coa_Name_audit` varchar(255) NOT NULL DEFAULT '',
  `coa_Name_urdu` varchar(255) NOT NULL DEFAULT '',
  `coaCompare_Id` int NOT NULL DEFAULT 0,
  `coatype_id` int NOT NULL DEFAULT 0,
  `companies_id` int NOT NULL DEFAULT 0,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `head_coaid` int NOT NULL DEFAULT 0,
  `head_coaid_audit` varchar(255) NOT NULL DEFAULT '',
  `ispostable` int NOT NULL DEFAULT 0,
  `level_id` int NOT NULL DEFAULT 0,
  `open_amount` decimal(18,4) NOT NULL DEFAULT 0,
  `open_date` datetime NULL,
  `Owner_Id` int NOT NULL DEFAULT 0,
  `ref` varchar(255) NOT NULL DEFAULT '',
  `seq_id` bigint NOT NULL DEFAULT 0,
  `vouchertype_id` int NOT NULL DEFAULT 0,
  KEY (`coa_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `coa_d` (
  `coaD_id` int NOT NULL DEFAULT 0,
  `coa_id` int NOT NULL DEFAULT 0,
  `currency_id` int NOT NULL DEFAULT 0,
  `rep_id` int NOT NULL DEFAULT 0,
  `seq_id` bigint NOT NULL DEFAULT 0,
  `tag_id` int NOT NULL DEFAULT 0,
  KEY (`coaD_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `coa_fk` (
  `fk_TableName` varchar(255) NOT NULL DEFAULT '',
  `fk_FieldName` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `coa_reindex` (
  `Coa_Id_New` varchar(255) NOT NULL DEFAULT '',
  `Coa_Id_Old` varchar(255) NOT NULL DEFAULT '',
  `done` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `coa_type` (
  `coatype_id` int NOT NULL DEFAULT 0,
  `coatype_name` varchar(255) NOT NULL DEFAULT '',
  KEY (`coatype_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `financials` (
  `m_id` int NOT NULL DEFAULT 0,
  `EntryType_Id` decimal(10,2) NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `stocks` (
  `m_id` int NOT NULL DEFAULT 0,
  `EntryType_Id` decimal(10,2) NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_accledger` (
  `dated` datetime NULL,
  `user_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_accledger_aging` (
  `chq_dated` datetime NULL,
  `chq_Detail` text NOT NULL DEFAULT '',
  `coa_id` int NOT NULL DEFAULT 0,
  `Contra_CoaId` int NOT NULL DEFAULT 0,
  `Currency_Id` int NOT NULL DEFAULT 0,
  `Dated` datetime NULL,
  `DepositSlip_Detail` text NOT NULL DEFAULT '',
  `Detail` text NOT NULL DEFAULT '',
  `Due_Date` datetime NULL,
  `id` varchar(100) NOT NULL DEFAULT '',
  `Narration` decimal(18,4) NOT NULL DEFAULT 0,
  `OB` varchar(255) NOT NULL DEFAULT '',
  `Open_Amount` decimal(18,4) NOT NULL DEFAULT 0,
  `Rep_Id` int NOT NULL DEFAULT 0,
  `seq` varchar(255) NOT NULL DEFAULT '',
  `seq_id` bigint NOT NULL DEFAULT 0,
  `Settled_Amount` decimal(18,4) NOT NULL DEFAULT 0,
  `Tag_Id` int NOT NULL DEFAULT 0,
  `user_id` int NOT NULL DEFAULT 0,
  `vno` varchar(255) NOT NULL DEFAULT '',
  `voucher_id` int NOT NULL DEFAULT 0,
  `voucher_id2` varchar(255) NOT NULL DEFAULT '',
  `Vouchertype_Id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_acctrans` (
  `coa_id` int NOT NULL DEFAULT 0,
  `user_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_acctrial4col` (
  `coa_id` int NOT NULL DEFAULT 0,
  `cr` decimal(18,4) NOT NULL DEFAULT 0,
  `dr` decimal(18,4) NOT NULL DEFAULT 0,
  `ob` varchar(255) NOT NULL DEFAULT '',
  `tag_id` int NOT NULL DEFAULT 0,
  `user_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_acctrialclosingbalonly` (
  `balance` decimal(18,4) NOT NULL DEFAULT 0,
  `coa_id` int NOT NULL DEFAULT 0,
  `Subscription` varchar(255) NOT NULL DEFAULT '',
  `user_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_acctrialclosingbalonly_comparitive` (
  `Balance` decimal(18,4) NOT NULL DEFAULT 0,
  `balance_2` decimal(18,4) NOT NULL DEFAULT 0,
  `Coa_Id` int NOT NULL DEFAULT 0,
  `Currency_Id` int NOT NULL DEFAULT 0,
  `user_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_coaids` (
  `coa_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_pendingtrans` (
  `bal_qty` decimal(18,4) NOT NULL DEFAULT 0,
  `CheckedQty` decimal(18,4) NOT NULL DEFAULT 0,
  `delivered_qty` decimal(18,4) NOT NULL DEFAULT 0,
  `item_id` int NOT NULL DEFAULT 0,
  `qty` decimal(18,4) NOT NULL DEFAULT 0,
  `saletaxd_id` bigint NOT NULL DEFAULT 0,
  `user_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_pendingtrans_d` (
  `item_id` int NOT NULL DEFAULT 0,
  `m_saletaxd_id` int NOT NULL DEFAULT 0,
  `qty` decimal(18,4) NOT NULL DEFAULT 0,
  `saletaxd_id` bigint NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tmp_vouchers_d` (
  `amount` decimal(18,4) NOT NULL DEFAULT 0,
  `parent_voucherid2` varchar(255) NOT NULL DEFAULT '',
  `taxdeduction_coaid` int NOT NULL DEFAULT 0,
  `user_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `vouchers_d` (
  `voucher_id2` varchar(255) NOT NULL DEFAULT '',
  `Against_mId` int NOT NULL DEFAULT 0,
  `Against_VoucherTypeId` int NOT NULL DEFAULT 0,
  `AgainstTransAcc_VoucherId2` varchar(255) NOT NULL DEFAULT '',
  `amount` decimal(18,4) NOT NULL DEFAULT 0,
  `approved` varchar(255) NOT NULL DEFAULT '',
  `book_memo` varchar(255) NOT NULL DEFAULT '',
  `chq_bank` varchar(255) NOT NULL DEFAULT '',
  `chq_dated` datetime NULL,
  `chq_detail` text NOT NULL DEFAULT '',
  `chq_name` varchar(255) NOT NULL DEFAULT '',
  `chq_TID` int NOT NULL DEFAULT 0,
  `coa_id` int NOT NULL DEFAULT 0,
  `coa_memo` varchar(255) NOT NULL DEFAULT '',
  `currency_id` int NOT NULL DEFAULT 0,
  `current_bal` decimal(18,4) NOT NULL DEFAULT 0,
  `depositslip_detail` text NOT NULL DEFAULT '',
  `narration` decimal(18,4) NOT NULL DEFAULT 0,
  `narration_audit` decimal(18,4) NOT NULL DEFAULT 0,
  `narration_urdu` decimal(18,4) NOT NULL DEFAULT 0,
  `parent_voucherid2` varchar(255) NOT NULL DEFAULT '',
  `prev_bal` decimal(18,4) NOT NULL DEFAULT 0,
  `rep_id` int NOT NULL DEFAULT 0,
  `seq_id` varchar(100) NOT NULL DEFAULT '',
  `tag_id` int NOT NULL DEFAULT 0,
  `tax_addition` decimal(18,4) NOT NULL DEFAULT 0,
  `tax_deduction` decimal(18,4) NOT NULL DEFAULT 0,
  `tender_id` int NOT NULL DEFAULT 0,
  `voucher_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `vouchers_d_pending` (
  `voucher_id2` varchar(255) NOT NULL DEFAULT '',
  `amount` decimal(18,4) NOT NULL DEFAULT 0,
  `Bank_Name` varchar(255) NOT NULL DEFAULT '',
  `Branch_Name` varchar(255) NOT NULL DEFAULT '',
  `chq_dated` datetime NULL,
  `chq_detail` text NOT NULL DEFAULT '',
  `Clear_Date` datetime NULL,
  `coa_name` varchar(255) NOT NULL DEFAULT '',
  `currency_id` int NOT NULL DEFAULT 0,
  `currency_name` varchar(255) NOT NULL DEFAULT '',
  `DepositSlip_Detail` text NOT NULL DEFAULT '',
  `narration` decimal(18,4) NOT NULL DEFAULT 0,
  `Rec_From` varchar(255) NOT NULL DEFAULT '',
  `rep_id` int NOT NULL DEFAULT 0,
  `seq_id` varchar(100) NOT NULL DEFAULT '',
  `tag_id` int NOT NULL DEFAULT 0,
  `voucher_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `vouchers_d_settlement` (
  `vouchersettlement_id` int NOT NULL DEFAULT 0,
  `Against_Detail` text NOT NULL DEFAULT '',
  `Against_mId` int NOT NULL DEFAULT 0,
  `Against_VoucherTypeId` int NOT NULL DEFAULT 0,
  `Against_VoucherTypeName` varchar(255) NOT NULL DEFAULT '',
  `amount` decimal(18,4) NOT NULL DEFAULT 0,
  `currency_id` int NOT NULL DEFAULT 0,
  `currency_name` varchar(255) NOT NULL DEFAULT '',
  `seq_id` varchar(100) NOT NULL DEFAULT '',
  `voucherd_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `vouchers_m` (
  `voucher_id` int NOT NULL DEFAULT 0,
  `Against_Detail` text NOT NULL DEFAULT '',
  `Against_VoucherTypeName` varchar(255) NOT NULL DEFAULT '',
  `companies_id` int NOT NULL DEFAULT 0,
  `currency_name` varchar(255) NOT NULL DEFAULT '',
  `dated` datetime NULL,
  `description` text NOT NULL DEFAULT '',
  `display_id` varchar(100) NOT NULL DEFAULT '',
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `Owner_Id` int NOT NULL DEFAULT 0,
  `posted` varchar(255) NOT NULL DEFAULT '',
  `vno_prefix` varchar(255) NOT NULL DEFAULT '',
  `vno_suffix` bigint NOT NULL DEFAULT 0,
  `voucherd_id` int NOT NULL DEFAULT 0,
  `vouchersettlement_id` int NOT NULL DEFAULT 0,
  `vouchertype_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `vouchers_m_pending` (
  `voucher_id` int NOT NULL DEFAULT 0,
  `companies_id` int NOT NULL DEFAULT 0,
  `description` text NOT NULL DEFAULT '',
  `display_id` varchar(100) NOT NULL DEFAULT '',
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `Owner_Id` int NOT NULL DEFAULT 0,
  `posted` varchar(255) NOT NULL DEFAULT '',
  `vouchertype_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
