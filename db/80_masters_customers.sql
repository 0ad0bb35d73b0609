-- Tables the customer screen (Frm_Customers3) and its dialogs read and write, as its code
-- fills and reads them (columns of save_customer's insert, Fill_All's reads, the dialogs).
-- Written to compose with the area harvest: CREATE TABLE IF NOT EXISTS.

CREATE TABLE IF NOT EXISTS customers (
  `customer_id` bigint NOT NULL DEFAULT 0,
  `VoucherType_Id` bigint NOT NULL DEFAULT 0,
  `Display_Id` bigint NOT NULL DEFAULT 0,
  `customertype_id` bigint NOT NULL DEFAULT 0,
  `active` bigint NOT NULL DEFAULT 0,
  `ContactPerson` varchar(255) NOT NULL DEFAULT '',
  `customer_name` varchar(255) NOT NULL DEFAULT '',
  `customer_address` varchar(255) NOT NULL DEFAULT '',
  `customer_cellno` varchar(255) NOT NULL DEFAULT '',
  `customer_phone` varchar(255) NOT NULL DEFAULT '',
  `customer_fax` varchar(255) NOT NULL DEFAULT '',
  `customer_email` varchar(255) NOT NULL DEFAULT '',
  `customer_coaid` bigint NOT NULL DEFAULT 0,
  `fiscalyear_id` bigint NOT NULL DEFAULT 0,
  `companies_id` bigint NOT NULL DEFAULT 0,
  `defa` bigint NOT NULL DEFAULT 0,
  `LetterHead_id` bigint NOT NULL DEFAULT 0,
  `zone_id` bigint NOT NULL DEFAULT 0,
  `customer_address1` varchar(255) NOT NULL DEFAULT '',
  `Building_Id` bigint NOT NULL DEFAULT 0,
  `NTN` varchar(255) NOT NULL DEFAULT '',
  `STN` varchar(255) NOT NULL DEFAULT '',
  `Owner_Id` bigint NOT NULL DEFAULT 0,
  `Customer_Folio` varchar(255) NOT NULL DEFAULT '',
  `LicienceNumber` varchar(255) NOT NULL DEFAULT '',
  `LicienceExpiry` datetime NOT NULL DEFAULT '2000-01-01 00:00:00',
  `ResaleNumber` varchar(255) NOT NULL DEFAULT '',
  `customer_address2` varchar(255) NOT NULL DEFAULT '',
  `Nominee_Name` varchar(255) NOT NULL DEFAULT '',
  `Nominee_CNIC` varchar(255) NOT NULL DEFAULT '',
  `Nominee_ContactRes` varchar(255) NOT NULL DEFAULT '',
  `Nominee_ContactOff` varchar(255) NOT NULL DEFAULT '',
  `Nominee_Cell` varchar(255) NOT NULL DEFAULT '',
  `Nominee_Email` varchar(255) NOT NULL DEFAULT '',
  `Credit_Limit` decimal(18,4) NOT NULL DEFAULT 0,
  `PrevBalanceInTrans_Visible` bigint NOT NULL DEFAULT 0,
  `shipto_ContactPerson` varchar(255) NOT NULL DEFAULT '',
  `shipto_name` varchar(255) NOT NULL DEFAULT '',
  `shipto_address` varchar(255) NOT NULL DEFAULT '',
  `shipto_cellno` varchar(255) NOT NULL DEFAULT '',
  `shipto_phone` varchar(255) NOT NULL DEFAULT '',
  `shipto_fax` varchar(255) NOT NULL DEFAULT '',
  `shipto_email` varchar(255) NOT NULL DEFAULT '',
  `ref` varchar(255) NOT NULL DEFAULT '',
  `HeadCust_Id` bigint NOT NULL DEFAULT 0,
  `FreightTerm_Id` bigint NOT NULL DEFAULT 0,
  `Lead_Days` bigint NOT NULL DEFAULT 0,
  `OurAccount_Number` varchar(255) NOT NULL DEFAULT '',
  `pricegroup_id` bigint NOT NULL DEFAULT 0,
  `PercentToAdd_Id` bigint NOT NULL DEFAULT 0,
  `DeliveryRoute_Id` bigint NOT NULL DEFAULT 0,
  `Print_Header` bigint NOT NULL DEFAULT 0,
  `SubList_ServerType` varchar(255) NOT NULL DEFAULT '',
  `SubList_ConnectionString` varchar(255) NOT NULL DEFAULT '',
  `SubList_DbName` varchar(255) NOT NULL DEFAULT '',
  `SubList_TableName` varchar(255) NOT NULL DEFAULT '',
  `SubList_IdFieldName` varchar(255) NOT NULL DEFAULT '',
  `SubList_DetailFieldName` varchar(255) NOT NULL DEFAULT '',
  `cust_nameUrdu` varchar(255) NOT NULL DEFAULT '',
  `relation` varchar(255) NOT NULL DEFAULT '',
  `customer_sname` varchar(255) NOT NULL DEFAULT '',
  `Saluatation` varchar(255) NOT NULL DEFAULT '',
  `dob` datetime NOT NULL DEFAULT '2000-01-01 00:00:00',
  `gender` bigint NOT NULL DEFAULT 0,
  `PartyCompany_Id` bigint NOT NULL DEFAULT 0,
  `PartyType_Id` bigint NOT NULL DEFAULT 0,
  `PartyZone_Id` bigint NOT NULL DEFAULT 0,
  `PartyArea_Id` bigint NOT NULL DEFAULT 0,
  `PartyTerritory_Id` bigint NOT NULL DEFAULT 0,
  `PartyTerritorySub_Id` bigint NOT NULL DEFAULT 0,
  `PartyRoute_Id` bigint NOT NULL DEFAULT 0,
  `PartyBelt_Id` bigint NOT NULL DEFAULT 0,
  `PartyFiler` bigint NOT NULL DEFAULT 0,
  `PartyNatureOfBusiness_Id` bigint NOT NULL DEFAULT 0,
  `PartyCreditDays` decimal(18,4) NOT NULL DEFAULT 0,
  `PartyReDistAllowance` decimal(18,4) NOT NULL DEFAULT 0,
  `PartyLeakageAllowancee` bigint NOT NULL DEFAULT 0,
  `PartyUnloadingAllowance` bigint NOT NULL DEFAULT 0,
  `PartyBusinessCategory_Id` bigint NOT NULL DEFAULT 0,
  `API_ManualConnected` bigint NOT NULL DEFAULT 0,
  `API_Key` varchar(255) NOT NULL DEFAULT '',
  `API_Password` varchar(255) NOT NULL DEFAULT '',
  `memo` text NOT NULL DEFAULT '',
  `DiscPerPc` decimal(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (customer_id),
  KEY (VoucherType_Id, fiscalyear_id, companies_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS coa (
  coa_id bigint NOT NULL,
  VoucherType_Id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  companies_id int NOT NULL DEFAULT 0,
  coa_name varchar(255) NOT NULL DEFAULT '',
  ispostable int NOT NULL DEFAULT 1,
  head_coaid bigint NOT NULL DEFAULT 0,
  coatype_id int NOT NULL DEFAULT 0,
  open_date datetime NOT NULL DEFAULT '2000-01-01 00:00:00',
  open_amount decimal(18,4) NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  PRIMARY KEY (coa_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS items (
  item_id bigint NOT NULL,
  VoucherType_Id int NOT NULL DEFAULT 0,
  item_name varchar(255) NOT NULL DEFAULT '',
  head_itemid bigint NOT NULL DEFAULT 0,
  ispostable int NOT NULL DEFAULT 1,
  fiscalyear_id int NOT NULL DEFAULT 0,
  companies_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (item_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS items_unit (
  itemunit_id bigint NOT NULL,
  item_id bigint NOT NULL DEFAULT 0,
  uom_name varchar(100) NOT NULL DEFAULT '',
  retail_price decimal(18,4) NOT NULL DEFAULT 0,
  discounted_price decimal(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (itemunit_id),
  KEY (item_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Price-list lines (Frm_CustomerAddEdit3 writes them).
CREATE TABLE IF NOT EXISTS customer_pricelist (
  customerpricelist_id bigint NOT NULL,
  customer_id bigint NOT NULL DEFAULT 0,
  HeadItem_Id bigint NOT NULL DEFAULT 0,
  item_id bigint NOT NULL DEFAULT 0,
  ItemId_applicable bigint NOT NULL DEFAULT 0,
  Currency_id int NOT NULL DEFAULT 0,
  trade_price decimal(18,4) NOT NULL DEFAULT 0,
  unit_id bigint NOT NULL DEFAULT 0,
  discount_percent decimal(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (customerpricelist_id),
  KEY (customer_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Opening-balance lines (Frm_Customer3_OpeningBal writes them): a credit is a negative amount.
CREATE TABLE IF NOT EXISTS customer_opening (
  customeropening_Id bigint NOT NULL,
  customer_Id bigint NOT NULL DEFAULT 0,
  rep_id int NOT NULL DEFAULT 0,
  currency_id int NOT NULL DEFAULT 0,
  open_date datetime NOT NULL DEFAULT '2000-01-01 00:00:00',
  open_amount decimal(18,4) NOT NULL DEFAULT 0,
  seq_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (customeropening_Id),
  KEY (customer_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS customer_familymembers (
  customerfamilymember_id bigint NOT NULL AUTO_INCREMENT,
  customer_id bigint NOT NULL DEFAULT 0,
  FamilyMember_Name varchar(255) NOT NULL DEFAULT '',
  PRIMARY KEY (customerfamilymember_id),
  KEY (customer_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS customer_deliverydays (
  customer_id bigint NOT NULL DEFAULT 0,
  day_id int NOT NULL DEFAULT 0,
  KEY (customer_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS customer_discounts (
  CustomerDiscounts_Id bigint NOT NULL,
  Customer_Id bigint NOT NULL DEFAULT 0,
  Brand_Id int NOT NULL DEFAULT 0,
  Discount_Percent decimal(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (CustomerDiscounts_Id),
  KEY (Customer_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS customer_jobs (
  CustomerJob_Id bigint NOT NULL AUTO_INCREMENT,
  Customer_Id bigint NOT NULL DEFAULT 0,
  Display_Id bigint NOT NULL DEFAULT 0,
  Display_Prefix varchar(50) NOT NULL DEFAULT '',
  VoucherType_Id int NOT NULL DEFAULT 0,
  FiscalYear_Id int NOT NULL DEFAULT 0,
  Company_Id int NOT NULL DEFAULT 0,
  PRIMARY KEY (CustomerJob_Id),
  KEY (Customer_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS customer_jobs_d (
  CustomerJobD_Id bigint NOT NULL AUTO_INCREMENT,
  Customer_Job_Id bigint NOT NULL DEFAULT 0,
  JobType_Id int NOT NULL DEFAULT 0,
  detail varchar(255) NOT NULL DEFAULT '',
  PRIMARY KEY (CustomerJobD_Id),
  KEY (Customer_Job_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS customer_pic (
  custpic_id bigint NOT NULL,
  customer_id bigint NOT NULL DEFAULT 0,
  pic_filename varchar(255) NOT NULL DEFAULT '',
  original_filename varchar(255) NOT NULL DEFAULT '',
  PRIMARY KEY (custpic_id),
  KEY (customer_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS customer_shipmentcharges (
  customershipmentcharges_id bigint NOT NULL AUTO_INCREMENT,
  customer_id bigint NOT NULL DEFAULT 0,
  ShipmentType_CustTypeId int NOT NULL DEFAULT 0,
  GeoDist_CustTypeId int NOT NULL DEFAULT 0,
  WeightSlap_CustTypeId int NOT NULL DEFAULT 0,
  WeightFrom decimal(18,4) NOT NULL DEFAULT 0,
  WeightTo decimal(18,4) NOT NULL DEFAULT 0,
  DeliveryChg decimal(18,4) NOT NULL DEFAULT 0,
  ReturnChg decimal(18,4) NOT NULL DEFAULT 0,
  FuelSurcharge decimal(18,4) NOT NULL DEFAULT 0,
  GST decimal(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (customershipmentcharges_id),
  KEY (customer_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS freightpaidby (
  FreightPaidBy_Id int NOT NULL,
  FreightPaidBy_Name varchar(100) NOT NULL DEFAULT '',
  PRIMARY KEY (FreightPaidBy_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS saleareas (
  SaleArea_ID int NOT NULL,
  SaleArea_Detail varchar(255) NOT NULL DEFAULT '',
  company_id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (SaleArea_ID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS saleterritories (
  SaleTerritory_ID int NOT NULL,
  SaleTerritory_Detail varchar(255) NOT NULL DEFAULT '',
  company_id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (SaleTerritory_ID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS salesubterritories (
  SaleSubTerritory_Id int NOT NULL,
  SaleSubTerritory_Description varchar(255) NOT NULL DEFAULT '',
  company_id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (SaleSubTerritory_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS salebelts_main (
  BeltId int NOT NULL,
  BeltDesc varchar(255) NOT NULL DEFAULT '',
  company_id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (BeltId)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- SMS queue that the outside SMS engine polls.
CREATE TABLE IF NOT EXISTS sms (
  sms_id bigint NOT NULL,
  number varchar(50) NOT NULL DEFAULT '',
  message text NOT NULL DEFAULT '',
  PRIMARY KEY (sms_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS tmp_pricelist (
  Party_Id bigint NOT NULL DEFAULT 0,
  Item_Id bigint NOT NULL DEFAULT 0,
  unit_name varchar(100) NOT NULL DEFAULT '',
  MaxRate decimal(18,4) NOT NULL DEFAULT 0,
  DiscRate decimal(18,4) NOT NULL DEFAULT 0,
  tradeoffer decimal(18,4) NOT NULL DEFAULT 0,
  DistDiscount decimal(18,4) NOT NULL DEFAULT 0,
  SoleDiscount decimal(18,4) NOT NULL DEFAULT 0,
  Rate_maxLevel decimal(18,4) NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS subscribables (
  subscribable_id bigint NOT NULL,
  subscribable_name varchar(255) NOT NULL DEFAULT '',
  barcode varchar(100) NOT NULL DEFAULT '',
  PRIMARY KEY (subscribable_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS subscription_m (
  subscriptionm_id bigint NOT NULL,
  customer_id bigint NOT NULL DEFAULT 0,
  PRIMARY KEY (subscriptionm_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS subscription_d (
  subscriptiond_id bigint NOT NULL,
  subscriptionm_id bigint NOT NULL DEFAULT 0,
  subscribable_id bigint NOT NULL DEFAULT 0,
  SubscriptionBillingMethod_Detail varchar(100) NOT NULL DEFAULT '',
  Subscription_StartingDate datetime NOT NULL DEFAULT '2000-01-01 00:00:00',
  Subscription_EndingDate datetime NOT NULL DEFAULT '2000-01-01 00:00:00',
  qty decimal(18,4) NOT NULL DEFAULT 0,
  rate decimal(18,4) NOT NULL DEFAULT 0,
  disc_percent decimal(18,4) NOT NULL DEFAULT 0,
  disc_value decimal(18,4) NOT NULL DEFAULT 0,
  tax_percent decimal(18,4) NOT NULL DEFAULT 0,
  tax_value decimal(18,4) NOT NULL DEFAULT 0,
  seq_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (subscriptiond_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS transallowance_cust (
  transallowance_id bigint NOT NULL DEFAULT 0,
  customer_id bigint NOT NULL DEFAULT 0,
  KEY (transallowance_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS transallowance_item (
  transallowance_id bigint NOT NULL DEFAULT 0,
  item_id bigint NOT NULL DEFAULT 0,
  KEY (transallowance_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Read by the customer screen's delete checks, price-group list and subscription column; the
-- invoice and voucher areas own these tables (their files come first and win).
CREATE TABLE IF NOT EXISTS saletax_m (
  saletaxm_id bigint NOT NULL,
  VoucherType_Id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  companies_id int NOT NULL DEFAULT 0,
  customer_id bigint NOT NULL DEFAULT 0,
  ref_no varchar(100) NOT NULL DEFAULT '',
  PRIMARY KEY (saletaxm_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS salereceipt_m (
  salereceiptm_id bigint NOT NULL,
  customer_id bigint NOT NULL DEFAULT 0,
  display_id bigint NOT NULL DEFAULT 0,
  dated datetime NOT NULL DEFAULT '2000-01-01 00:00:00',
  PRIMARY KEY (salereceiptm_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS vouchers_d (
  vouchersd_id bigint NOT NULL AUTO_INCREMENT,
  vouchersm_id bigint NOT NULL DEFAULT 0,
  coa_id bigint NOT NULL DEFAULT 0,
  PRIMARY KEY (vouchersd_id),
  KEY (coa_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Frm_Reindex_Customers: the old -> new id map of a run, and the columns that refer to a
-- customer id (each rewritten before the id itself).
CREATE TABLE IF NOT EXISTS customers_reindex (
  customer_id_Old bigint NOT NULL,
  customer_id_New bigint NOT NULL DEFAULT 0,
  done int NOT NULL DEFAULT 0,
  PRIMARY KEY (customer_id_Old)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS customers_fk (
  fk_TableName varchar(100) NOT NULL,
  fk_FieldName varchar(100) NOT NULL,
  PRIMARY KEY (fk_TableName, fk_FieldName)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Trade schemes (Frm_TransactionAllowance): one row a scheme, for one, several or all customers
-- and for one item, several items, item classes (heads) or categories, or all items.
CREATE TABLE IF NOT EXISTS transallowance (
  transallowance_id bigint NOT NULL,
  display_id bigint NOT NULL DEFAULT 0,
  vouchertype_id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  company_id int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  Name varchar(255) NOT NULL DEFAULT '',
  active int NOT NULL DEFAULT 1,
  From_Dated datetime NOT NULL DEFAULT '2000-01-01 00:00:00',
  To_Dated datetime NOT NULL DEFAULT '2000-01-01 00:00:00',
  TransAllowanceType_Id int NOT NULL DEFAULT 0,
  Customer_id bigint NOT NULL DEFAULT 0,
  Customer_All int NOT NULL DEFAULT 0,
  Customer_Multiple int NOT NULL DEFAULT 0,
  Item_Id bigint NOT NULL DEFAULT 0,
  Item_All int NOT NULL DEFAULT 0,
  Item_Multiple int NOT NULL DEFAULT 0,
  Tier1_MinQty decimal(18,4) NOT NULL DEFAULT 0,
  Tier2_MinQty decimal(18,4) NOT NULL DEFAULT 0,
  Tier3_MinQty decimal(18,4) NOT NULL DEFAULT 0,
  Tier4_MinQty decimal(18,4) NOT NULL DEFAULT 0,
  Tier1_LessAmount decimal(18,4) NOT NULL DEFAULT 0,
  Tier2_LessAmount decimal(18,4) NOT NULL DEFAULT 0,
  Tier3_LessAmount decimal(18,4) NOT NULL DEFAULT 0,
  Tier4_LessAmount decimal(18,4) NOT NULL DEFAULT 0,
  Tier1_LessPercentage decimal(18,4) NOT NULL DEFAULT 0,
  Tier2_LessPercentage decimal(18,4) NOT NULL DEFAULT 0,
  Tier3_LessPercentage decimal(18,4) NOT NULL DEFAULT 0,
  Tier4_LessPercentage decimal(18,4) NOT NULL DEFAULT 0,
  Tier1_FixedAmount decimal(18,4) NOT NULL DEFAULT 0,
  Tier2_FixedAmount decimal(18,4) NOT NULL DEFAULT 0,
  Tier3_FixedAmount decimal(18,4) NOT NULL DEFAULT 0,
  Tier4_FixedAmount decimal(18,4) NOT NULL DEFAULT 0,
  Trans_Qty decimal(18,4) NOT NULL DEFAULT 0,
  Free_ItemId bigint NOT NULL DEFAULT 0,
  Free_Qty decimal(18,4) NOT NULL DEFAULT 0,
  Free_ItemUnitId bigint NOT NULL DEFAULT 0,
  TradeOffer_Percent decimal(18,4) NOT NULL DEFAULT 0,
  DistDisc_Percent decimal(18,4) NOT NULL DEFAULT 0,
  SoleDisc_Percent decimal(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (transallowance_id),
  KEY (vouchertype_id, fiscalyear_id, company_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS transallowance_itemhead (
  transallowance_id bigint NOT NULL DEFAULT 0,
  Item_Id bigint NOT NULL DEFAULT 0,
  KEY (transallowance_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS transallowance_itemcategory (
  transallowance_id bigint NOT NULL DEFAULT 0,
  Item_Id bigint NOT NULL DEFAULT 0,
  KEY (transallowance_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- The lists the trade-scheme screen reads (its Setup_VoucherType).
ALTER TABLE vouchertype_transallowance ADD COLUMN IF NOT EXISTS TransAllowanceType_VoucherTypeId int NOT NULL DEFAULT 0;
ALTER TABLE vouchertype_transallowance ADD COLUMN IF NOT EXISTS Cust_VoucherTypeId int NOT NULL DEFAULT 0;
ALTER TABLE vouchertype_transallowance ADD COLUMN IF NOT EXISTS Item_VoucherTypeId int NOT NULL DEFAULT 0;
ALTER TABLE vouchertype_transallowance ADD COLUMN IF NOT EXISTS CategoryVoucherType_Id int NOT NULL DEFAULT 0;

-- Where an area file made one of these tables first, the columns these screens read and write
-- that it lacks.
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `customer_id` bigint NOT NULL DEFAULT 0;
-- The harvest typed the id as text: NextAvailableID's MAX(customer_id)+1 then repeats an id from the
-- tenth customer on ('9' sorts after '10').
ALTER TABLE customers MODIFY COLUMN `customer_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `VoucherType_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `Display_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `customertype_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `active` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `ContactPerson` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `customer_name` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `customer_address` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `customer_cellno` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `customer_phone` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `customer_fax` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `customer_email` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `customer_coaid` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `fiscalyear_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `companies_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `defa` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `LetterHead_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `zone_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `customer_address1` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `Building_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `NTN` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `STN` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `Owner_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `Customer_Folio` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `LicienceNumber` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `LicienceExpiry` datetime NOT NULL DEFAULT '2000-01-01 00:00:00';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `ResaleNumber` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `customer_address2` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `Nominee_Name` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `Nominee_CNIC` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `Nominee_ContactRes` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `Nominee_ContactOff` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `Nominee_Cell` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `Nominee_Email` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `Credit_Limit` decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `PrevBalanceInTrans_Visible` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `shipto_ContactPerson` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `shipto_name` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `shipto_address` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `shipto_cellno` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `shipto_phone` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `shipto_fax` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `shipto_email` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `ref` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `HeadCust_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `FreightTerm_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `Lead_Days` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `OurAccount_Number` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `pricegroup_id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `PercentToAdd_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `DeliveryRoute_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `Print_Header` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `SubList_ServerType` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `SubList_ConnectionString` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `SubList_DbName` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `SubList_TableName` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `SubList_IdFieldName` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `SubList_DetailFieldName` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `cust_nameUrdu` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `relation` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `customer_sname` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `Saluatation` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `dob` datetime NOT NULL DEFAULT '2000-01-01 00:00:00';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `gender` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `PartyCompany_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `PartyType_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `PartyZone_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `PartyArea_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `PartyTerritory_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `PartyTerritorySub_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `PartyRoute_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `PartyBelt_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `PartyFiler` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `PartyNatureOfBusiness_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `PartyCreditDays` decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `PartyReDistAllowance` decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `PartyLeakageAllowancee` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `PartyUnloadingAllowance` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `PartyBusinessCategory_Id` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `API_ManualConnected` bigint NOT NULL DEFAULT 0;
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `API_Key` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `API_Password` varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `memo` text NOT NULL DEFAULT '';
ALTER TABLE customers ADD COLUMN IF NOT EXISTS `DiscPerPc` decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE coa ADD COLUMN IF NOT EXISTS coa_id bigint NOT NULL DEFAULT 0;
ALTER TABLE coa ADD COLUMN IF NOT EXISTS VoucherType_Id int NOT NULL DEFAULT 0;
ALTER TABLE coa ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0;
ALTER TABLE coa ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0;
ALTER TABLE coa ADD COLUMN IF NOT EXISTS coa_name varchar(255) NOT NULL DEFAULT '';
ALTER TABLE coa ADD COLUMN IF NOT EXISTS ispostable int NOT NULL DEFAULT 1;
ALTER TABLE coa ADD COLUMN IF NOT EXISTS head_coaid bigint NOT NULL DEFAULT 0;
ALTER TABLE coa ADD COLUMN IF NOT EXISTS coatype_id int NOT NULL DEFAULT 0;
ALTER TABLE coa ADD COLUMN IF NOT EXISTS open_date datetime NOT NULL DEFAULT '2000-01-01 00:00:00';
ALTER TABLE coa ADD COLUMN IF NOT EXISTS open_amount decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE coa ADD COLUMN IF NOT EXISTS Owner_Id int NOT NULL DEFAULT 0;
ALTER TABLE items ADD COLUMN IF NOT EXISTS item_id bigint NOT NULL DEFAULT 0;
ALTER TABLE items ADD COLUMN IF NOT EXISTS VoucherType_Id int NOT NULL DEFAULT 0;
ALTER TABLE items ADD COLUMN IF NOT EXISTS item_name varchar(255) NOT NULL DEFAULT '';
ALTER TABLE items ADD COLUMN IF NOT EXISTS head_itemid bigint NOT NULL DEFAULT 0;
ALTER TABLE items ADD COLUMN IF NOT EXISTS ispostable int NOT NULL DEFAULT 1;
ALTER TABLE items ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0;
ALTER TABLE items ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0;
ALTER TABLE items_unit ADD COLUMN IF NOT EXISTS itemunit_id bigint NOT NULL DEFAULT 0;
ALTER TABLE items_unit ADD COLUMN IF NOT EXISTS item_id bigint NOT NULL DEFAULT 0;
ALTER TABLE items_unit ADD COLUMN IF NOT EXISTS uom_name varchar(100) NOT NULL DEFAULT '';
ALTER TABLE items_unit ADD COLUMN IF NOT EXISTS retail_price decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE items_unit ADD COLUMN IF NOT EXISTS discounted_price decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE customer_pricelist ADD COLUMN IF NOT EXISTS customerpricelist_id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_pricelist ADD COLUMN IF NOT EXISTS customer_id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_pricelist ADD COLUMN IF NOT EXISTS HeadItem_Id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_pricelist ADD COLUMN IF NOT EXISTS item_id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_pricelist ADD COLUMN IF NOT EXISTS ItemId_applicable bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_pricelist ADD COLUMN IF NOT EXISTS Currency_id int NOT NULL DEFAULT 0;
ALTER TABLE customer_pricelist ADD COLUMN IF NOT EXISTS trade_price decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE customer_pricelist ADD COLUMN IF NOT EXISTS unit_id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_pricelist ADD COLUMN IF NOT EXISTS discount_percent decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE customer_opening ADD COLUMN IF NOT EXISTS customeropening_Id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_opening ADD COLUMN IF NOT EXISTS customer_Id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_opening ADD COLUMN IF NOT EXISTS rep_id int NOT NULL DEFAULT 0;
ALTER TABLE customer_opening ADD COLUMN IF NOT EXISTS currency_id int NOT NULL DEFAULT 0;
ALTER TABLE customer_opening ADD COLUMN IF NOT EXISTS open_date datetime NOT NULL DEFAULT '2000-01-01 00:00:00';
ALTER TABLE customer_opening ADD COLUMN IF NOT EXISTS open_amount decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE customer_opening ADD COLUMN IF NOT EXISTS seq_id int NOT NULL DEFAULT 0;
ALTER TABLE customer_familymembers ADD COLUMN IF NOT EXISTS customerfamilymember_id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_familymembers ADD COLUMN IF NOT EXISTS customer_id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_familymembers ADD COLUMN IF NOT EXISTS FamilyMember_Name varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customer_deliverydays ADD COLUMN IF NOT EXISTS customer_id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_deliverydays ADD COLUMN IF NOT EXISTS day_id int NOT NULL DEFAULT 0;
ALTER TABLE customer_discounts ADD COLUMN IF NOT EXISTS CustomerDiscounts_Id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_discounts ADD COLUMN IF NOT EXISTS Customer_Id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_discounts ADD COLUMN IF NOT EXISTS Brand_Id int NOT NULL DEFAULT 0;
ALTER TABLE customer_discounts ADD COLUMN IF NOT EXISTS Discount_Percent decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE customer_jobs ADD COLUMN IF NOT EXISTS CustomerJob_Id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_jobs ADD COLUMN IF NOT EXISTS Customer_Id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_jobs ADD COLUMN IF NOT EXISTS Display_Id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_jobs ADD COLUMN IF NOT EXISTS Display_Prefix varchar(50) NOT NULL DEFAULT '';
ALTER TABLE customer_jobs ADD COLUMN IF NOT EXISTS VoucherType_Id int NOT NULL DEFAULT 0;
ALTER TABLE customer_jobs ADD COLUMN IF NOT EXISTS FiscalYear_Id int NOT NULL DEFAULT 0;
ALTER TABLE customer_jobs ADD COLUMN IF NOT EXISTS Company_Id int NOT NULL DEFAULT 0;
ALTER TABLE customer_jobs_d ADD COLUMN IF NOT EXISTS CustomerJobD_Id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_jobs_d ADD COLUMN IF NOT EXISTS Customer_Job_Id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_jobs_d ADD COLUMN IF NOT EXISTS JobType_Id int NOT NULL DEFAULT 0;
ALTER TABLE customer_jobs_d ADD COLUMN IF NOT EXISTS detail varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customer_pic ADD COLUMN IF NOT EXISTS custpic_id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_pic ADD COLUMN IF NOT EXISTS customer_id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_pic ADD COLUMN IF NOT EXISTS pic_filename varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customer_pic ADD COLUMN IF NOT EXISTS original_filename varchar(255) NOT NULL DEFAULT '';
ALTER TABLE customer_shipmentcharges ADD COLUMN IF NOT EXISTS customershipmentcharges_id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_shipmentcharges ADD COLUMN IF NOT EXISTS customer_id bigint NOT NULL DEFAULT 0;
ALTER TABLE customer_shipmentcharges ADD COLUMN IF NOT EXISTS ShipmentType_CustTypeId int NOT NULL DEFAULT 0;
ALTER TABLE customer_shipmentcharges ADD COLUMN IF NOT EXISTS GeoDist_CustTypeId int NOT NULL DEFAULT 0;
ALTER TABLE customer_shipmentcharges ADD COLUMN IF NOT EXISTS WeightSlap_CustTypeId int NOT NULL DEFAULT 0;
ALTER TABLE customer_shipmentcharges ADD COLUMN IF NOT EXISTS WeightFrom decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE customer_shipmentcharges ADD COLUMN IF NOT EXISTS WeightTo decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE customer_shipmentcharges ADD COLUMN IF NOT EXISTS DeliveryChg decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE customer_shipmentcharges ADD COLUMN IF NOT EXISTS ReturnChg decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE customer_shipmentcharges ADD COLUMN IF NOT EXISTS FuelSurcharge decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE customer_shipmentcharges ADD COLUMN IF NOT EXISTS GST decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE freightpaidby ADD COLUMN IF NOT EXISTS FreightPaidBy_Id int NOT NULL DEFAULT 0;
ALTER TABLE freightpaidby ADD COLUMN IF NOT EXISTS FreightPaidBy_Name varchar(100) NOT NULL DEFAULT '';
ALTER TABLE saleareas ADD COLUMN IF NOT EXISTS SaleArea_ID int NOT NULL DEFAULT 0;
ALTER TABLE saleareas ADD COLUMN IF NOT EXISTS SaleArea_Detail varchar(255) NOT NULL DEFAULT '';
ALTER TABLE saleareas ADD COLUMN IF NOT EXISTS company_id int NOT NULL DEFAULT 0;
ALTER TABLE saleareas ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0;
ALTER TABLE saleterritories ADD COLUMN IF NOT EXISTS SaleTerritory_ID int NOT NULL DEFAULT 0;
ALTER TABLE saleterritories ADD COLUMN IF NOT EXISTS SaleTerritory_Detail varchar(255) NOT NULL DEFAULT '';
ALTER TABLE saleterritories ADD COLUMN IF NOT EXISTS company_id int NOT NULL DEFAULT 0;
ALTER TABLE saleterritories ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0;
ALTER TABLE salesubterritories ADD COLUMN IF NOT EXISTS SaleSubTerritory_Id int NOT NULL DEFAULT 0;
ALTER TABLE salesubterritories ADD COLUMN IF NOT EXISTS SaleSubTerritory_Description varchar(255) NOT NULL DEFAULT '';
ALTER TABLE salesubterritories ADD COLUMN IF NOT EXISTS company_id int NOT NULL DEFAULT 0;
ALTER TABLE salesubterritories ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0;
ALTER TABLE salebelts_main ADD COLUMN IF NOT EXISTS BeltId int NOT NULL DEFAULT 0;
ALTER TABLE salebelts_main ADD COLUMN IF NOT EXISTS BeltDesc varchar(255) NOT NULL DEFAULT '';
ALTER TABLE salebelts_main ADD COLUMN IF NOT EXISTS company_id int NOT NULL DEFAULT 0;
ALTER TABLE salebelts_main ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0;
ALTER TABLE sms ADD COLUMN IF NOT EXISTS sms_id bigint NOT NULL DEFAULT 0;
ALTER TABLE sms ADD COLUMN IF NOT EXISTS number varchar(50) NOT NULL DEFAULT '';
ALTER TABLE sms ADD COLUMN IF NOT EXISTS message text NOT NULL DEFAULT '';
ALTER TABLE tmp_pricelist ADD COLUMN IF NOT EXISTS Party_Id bigint NOT NULL DEFAULT 0;
ALTER TABLE tmp_pricelist ADD COLUMN IF NOT EXISTS Item_Id bigint NOT NULL DEFAULT 0;
ALTER TABLE tmp_pricelist ADD COLUMN IF NOT EXISTS unit_name varchar(100) NOT NULL DEFAULT '';
ALTER TABLE tmp_pricelist ADD COLUMN IF NOT EXISTS MaxRate decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE tmp_pricelist ADD COLUMN IF NOT EXISTS DiscRate decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE tmp_pricelist ADD COLUMN IF NOT EXISTS tradeoffer decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE tmp_pricelist ADD COLUMN IF NOT EXISTS DistDiscount decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE tmp_pricelist ADD COLUMN IF NOT EXISTS SoleDiscount decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE tmp_pricelist ADD COLUMN IF NOT EXISTS Rate_maxLevel decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE subscribables ADD COLUMN IF NOT EXISTS subscribable_id bigint NOT NULL DEFAULT 0;
ALTER TABLE subscribables ADD COLUMN IF NOT EXISTS subscribable_name varchar(255) NOT NULL DEFAULT '';
ALTER TABLE subscribables ADD COLUMN IF NOT EXISTS barcode varchar(100) NOT NULL DEFAULT '';
ALTER TABLE subscription_m ADD COLUMN IF NOT EXISTS subscriptionm_id bigint NOT NULL DEFAULT 0;
ALTER TABLE subscription_m ADD COLUMN IF NOT EXISTS customer_id bigint NOT NULL DEFAULT 0;
ALTER TABLE subscription_d ADD COLUMN IF NOT EXISTS subscriptiond_id bigint NOT NULL DEFAULT 0;
ALTER TABLE subscription_d ADD COLUMN IF NOT EXISTS subscriptionm_id bigint NOT NULL DEFAULT 0;
ALTER TABLE subscription_d ADD COLUMN IF NOT EXISTS subscribable_id bigint NOT NULL DEFAULT 0;
ALTER TABLE subscription_d ADD COLUMN IF NOT EXISTS SubscriptionBillingMethod_Detail varchar(100) NOT NULL DEFAULT '';
ALTER TABLE subscription_d ADD COLUMN IF NOT EXISTS Subscription_StartingDate datetime NOT NULL DEFAULT '2000-01-01 00:00:00';
ALTER TABLE subscription_d ADD COLUMN IF NOT EXISTS Subscription_EndingDate datetime NOT NULL DEFAULT '2000-01-01 00:00:00';
ALTER TABLE subscription_d ADD COLUMN IF NOT EXISTS qty decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE subscription_d ADD COLUMN IF NOT EXISTS rate decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE subscription_d ADD COLUMN IF NOT EXISTS disc_percent decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE subscription_d ADD COLUMN IF NOT EXISTS disc_value decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE subscription_d ADD COLUMN IF NOT EXISTS tax_percent decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE subscription_d ADD COLUMN IF NOT EXISTS tax_value decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE subscription_d ADD COLUMN IF NOT EXISTS seq_id int NOT NULL DEFAULT 0;
ALTER TABLE transallowance_cust ADD COLUMN IF NOT EXISTS transallowance_id bigint NOT NULL DEFAULT 0;
ALTER TABLE transallowance_cust ADD COLUMN IF NOT EXISTS customer_id bigint NOT NULL DEFAULT 0;
ALTER TABLE transallowance_item ADD COLUMN IF NOT EXISTS transallowance_id bigint NOT NULL DEFAULT 0;
ALTER TABLE transallowance_item ADD COLUMN IF NOT EXISTS item_id bigint NOT NULL DEFAULT 0;
ALTER TABLE saletax_m ADD COLUMN IF NOT EXISTS saletaxm_id bigint NOT NULL DEFAULT 0;
ALTER TABLE saletax_m ADD COLUMN IF NOT EXISTS VoucherType_Id int NOT NULL DEFAULT 0;
ALTER TABLE saletax_m ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0;
ALTER TABLE saletax_m ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0;
ALTER TABLE saletax_m ADD COLUMN IF NOT EXISTS customer_id bigint NOT NULL DEFAULT 0;
ALTER TABLE saletax_m ADD COLUMN IF NOT EXISTS ref_no varchar(100) NOT NULL DEFAULT '';
ALTER TABLE salereceipt_m ADD COLUMN IF NOT EXISTS salereceiptm_id bigint NOT NULL DEFAULT 0;
ALTER TABLE salereceipt_m ADD COLUMN IF NOT EXISTS customer_id bigint NOT NULL DEFAULT 0;
ALTER TABLE salereceipt_m ADD COLUMN IF NOT EXISTS display_id bigint NOT NULL DEFAULT 0;
ALTER TABLE salereceipt_m ADD COLUMN IF NOT EXISTS dated datetime NOT NULL DEFAULT '2000-01-01 00:00:00';
ALTER TABLE vouchers_d ADD COLUMN IF NOT EXISTS vouchersd_id bigint NOT NULL DEFAULT 0;
ALTER TABLE vouchers_d ADD COLUMN IF NOT EXISTS vouchersm_id bigint NOT NULL DEFAULT 0;
ALTER TABLE vouchers_d ADD COLUMN IF NOT EXISTS coa_id bigint NOT NULL DEFAULT 0;
ALTER TABLE customers_reindex ADD COLUMN IF NOT EXISTS customer_id_Old bigint NOT NULL DEFAULT 0;
ALTER TABLE customers_reindex ADD COLUMN IF NOT EXISTS customer_id_New bigint NOT NULL DEFAULT 0;
ALTER TABLE customers_reindex ADD COLUMN IF NOT EXISTS done int NOT NULL DEFAULT 0;
ALTER TABLE customers_fk ADD COLUMN IF NOT EXISTS fk_TableName varchar(100) NOT NULL DEFAULT 0;
ALTER TABLE customers_fk ADD COLUMN IF NOT EXISTS fk_FieldName varchar(100) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS transallowance_id bigint NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS display_id bigint NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS company_id int NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Owner_Id int NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Name varchar(255) NOT NULL DEFAULT '';
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS active int NOT NULL DEFAULT 1;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS From_Dated datetime NOT NULL DEFAULT '2000-01-01 00:00:00';
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS To_Dated datetime NOT NULL DEFAULT '2000-01-01 00:00:00';
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS TransAllowanceType_Id int NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Customer_id bigint NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Customer_All int NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Customer_Multiple int NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Item_Id bigint NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Item_All int NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Item_Multiple int NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Tier1_MinQty decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Tier2_MinQty decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Tier3_MinQty decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Tier4_MinQty decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Tier1_LessAmount decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Tier2_LessAmount decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Tier3_LessAmount decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Tier4_LessAmount decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Tier1_LessPercentage decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Tier2_LessPercentage decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Tier3_LessPercentage decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Tier4_LessPercentage decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Tier1_FixedAmount decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Tier2_FixedAmount decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Tier3_FixedAmount decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Tier4_FixedAmount decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Trans_Qty decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Free_ItemId bigint NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Free_Qty decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS Free_ItemUnitId bigint NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS TradeOffer_Percent decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS DistDisc_Percent decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance ADD COLUMN IF NOT EXISTS SoleDisc_Percent decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE transallowance_itemhead ADD COLUMN IF NOT EXISTS transallowance_id bigint NOT NULL DEFAULT 0;
ALTER TABLE transallowance_itemhead ADD COLUMN IF NOT EXISTS Item_Id bigint NOT NULL DEFAULT 0;
ALTER TABLE transallowance_itemcategory ADD COLUMN IF NOT EXISTS transallowance_id bigint NOT NULL DEFAULT 0;
ALTER TABLE transallowance_itemcategory ADD COLUMN IF NOT EXISTS Item_Id bigint NOT NULL DEFAULT 0;

-- These names are aliases of joins in the screens' own queries (Frm_Customers3/Frm_Customers
-- Fill_All: Zone.customertype_name AS Zone_Name, coa.coa_name AS customer_coaname;
-- Frm_TransactionAllowance Fill_All: customer_type.Display_Id AS TransAllowanceType_DisplayId,
-- FreeItem.item_name AS Free_ItemName), not columns: a table column of the same name comes first
-- in "table.*" and shadows the join. No code writes them.
ALTER TABLE customers DROP COLUMN IF EXISTS Zone_Name;
ALTER TABLE customers DROP COLUMN IF EXISTS customer_coaname;
ALTER TABLE transallowance DROP COLUMN IF EXISTS TransAllowanceType_DisplayId;
ALTER TABLE transallowance DROP COLUMN IF EXISTS Free_ItemName;

-- Frm_Reindex_Items: the old -> new id map and the columns that refer to an item id.
CREATE TABLE IF NOT EXISTS items_reindex (
  Item_Id_Old bigint NOT NULL,
  Item_Id_New bigint NOT NULL DEFAULT 0,
  done int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS items_fk (
  fk_TableName varchar(100) NOT NULL DEFAULT '',
  fk_FieldName varchar(100) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
