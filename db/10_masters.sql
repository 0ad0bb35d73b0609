-- Tables of the area masters, harvested from src/ by script (SQL strings, helper calls
-- such as FillComboBox/NextAvailableID, field-name arrays, DataRow reads). Stored procedures of
-- the area go at the end of this file (written by the area issues).

CREATE TABLE `currency_rate` (
  `currencyrate_id` int NOT NULL DEFAULT 0,
  `Company_Id` int NOT NULL DEFAULT 0,
  `currency_custtypeid` int NOT NULL DEFAULT 0,
  `currency_rate` decimal(18,4) NOT NULL DEFAULT 0,
  `FiscalYear_Id` int NOT NULL DEFAULT 0,
  KEY (`currencyrate_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `cust_manifestcolumns` (
  `Map_Id` int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `API_Key` varchar(255) NOT NULL DEFAULT '',
  `API_ManualConnected` varchar(255) NOT NULL DEFAULT '',
  `API_Password` varchar(255) NOT NULL DEFAULT '',
  `Building_Id` int NOT NULL DEFAULT 0,
  `companies_id` int NOT NULL DEFAULT 0,
  `ContactPerson` varchar(255) NOT NULL DEFAULT '',
  `Credit_Limit` decimal(18,4) NOT NULL DEFAULT 0,
  `cust_nameUrdu` varchar(255) NOT NULL DEFAULT '',
  `customer_address` text NOT NULL DEFAULT '',
  `customer_address1` text NOT NULL DEFAULT '',
  `customer_address2` text NOT NULL DEFAULT '',
  `customer_cellno` varchar(255) NOT NULL DEFAULT '',
  `customer_email` varchar(255) NOT NULL DEFAULT '',
  `customer_fax` varchar(255) NOT NULL DEFAULT '',
  `Customer_Folio` varchar(255) NOT NULL DEFAULT '',
  `customer_name` varchar(255) NOT NULL DEFAULT '',
  `customer_phone` varchar(255) NOT NULL DEFAULT '',
  `customer_sname` varchar(255) NOT NULL DEFAULT '',
  `customertype_id` int NOT NULL DEFAULT 0,
  `defa` int NOT NULL DEFAULT 0,
  `DeliveryRoute_Id` int NOT NULL DEFAULT 0,
  `DOB` datetime NULL,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `Gender` varchar(255) NOT NULL DEFAULT '',
  `HeadCust_Id` int NOT NULL DEFAULT 0,
  `Lead_Days` varchar(255) NOT NULL DEFAULT '',
  `LicienceExpiry` datetime NULL,
  `LicienceNumber` varchar(255) NOT NULL DEFAULT '',
  `Nominee_Cell` varchar(255) NOT NULL DEFAULT '',
  `Nominee_CNIC` varchar(255) NOT NULL DEFAULT '',
  `Nominee_ContactOff` varchar(255) NOT NULL DEFAULT '',
  `Nominee_ContactRes` varchar(255) NOT NULL DEFAULT '',
  `Nominee_Email` varchar(255) NOT NULL DEFAULT '',
  `Nominee_Name` varchar(255) NOT NULL DEFAULT '',
  `NTN` varchar(255) NOT NULL DEFAULT '',
  `OurAccount_Number` varchar(255) NOT NULL DEFAULT '',
  `PartyBusinessCategory_Id` int NOT NULL DEFAULT 0,
  `PartyCreditDays` decimal(18,4) NOT NULL DEFAULT 0,
  `PartyFiler` varchar(255) NOT NULL DEFAULT '',
  `PartyLeakageAllowancee` varchar(255) NOT NULL DEFAULT '',
  `PartyNatureOfBusiness_Id` int NOT NULL DEFAULT 0,
  `PartyReDistAllowance` varchar(255) NOT NULL DEFAULT '',
  `PartyUnloadingAllowance` varchar(255) NOT NULL DEFAULT '',
  `PercentToAdd_Id` int NOT NULL DEFAULT 0,
  `PrevBalanceInTrans_Visible` int NOT NULL DEFAULT 0,
  `Print_Header` varchar(255) NOT NULL DEFAULT '',
  `relation` varchar(255) NOT NULL DEFAULT '',
  `ResaleNumber` varchar(255) NOT NULL DEFAULT '',
  `Saluatation` varchar(255) NOT NULL DEFAULT '',
  `shipto_address` text NOT NULL DEFAULT '',
  `shipto_cellno` varchar(255) NOT NULL DEFAULT '',
  `shipto_ContactPerson` varchar(255) NOT NULL DEFAULT '',
  `shipto_email` varchar(255) NOT NULL DEFAULT '',
  `shipto_fax` varchar(255) NOT NULL DEFAULT '',
  `shipto_name` varchar(255) NOT NULL DEFAULT '',
  `shipto_phone` varchar(255) NOT NULL DEFAULT '',
  `ShipTo_State_Id` int NOT NULL DEFAULT 0,
  `ShipTo_ZipCode` varchar(255) NOT NULL DEFAULT '',
  `State_Id` int NOT NULL DEFAULT 0,
  `STN` varchar(255) NOT NULL DEFAULT '',
  `SubList_ConnectionString` varchar(255) NOT NULL DEFAULT '',
  `SubList_DbName` varchar(255) NOT NULL DEFAULT '',
  `SubList_DetailFieldName` text NOT NULL DEFAULT '',
  `SubList_IdFieldName` varchar(255) NOT NULL DEFAULT '',
  `SubList_ServerType` varchar(255) NOT NULL DEFAULT '',
  `SubList_TableName` varchar(255) NOT NULL DEFAULT '',
  `TaxJurisdiction_Id` int NOT NULL DEFAULT 0,
  `VoucherType_Id` int NOT NULL DEFAULT 0,
  `ZipCode` varchar(255) NOT NULL DEFAULT '',
  `zone_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `customer_deliverydays` (
  `customer_id` bigint NOT NULL DEFAULT 0,
  `day_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `customer_discounts` (
  `CustomerDiscounts_Id` int NOT NULL DEFAULT 0,
  `Brand_Id` int NOT NULL DEFAULT 0,
  `Customer_Id` bigint NOT NULL DEFAULT 0,
  `Discount_Percent` decimal(18,4) NOT NULL DEFAULT 0,
  KEY (`CustomerDiscounts_Id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `customer_familymembers` (
  `customerFamilyMember_id` int NOT NULL DEFAULT 0,
  `customer_id` bigint NOT NULL DEFAULT 0,
  `FamilyMember_Name` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `customer_jobs` (
  `CustomerJob_Id` int NOT NULL DEFAULT 0,
  `company_id` int NOT NULL DEFAULT 0,
  `Customer_Id` bigint NOT NULL DEFAULT 0,
  `Display_Id` bigint NOT NULL DEFAULT 0,
  `Display_Prefix` varchar(255) NOT NULL DEFAULT '',
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `vouchertype_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `customer_jobs_d` (
  `CustomerJobD_Id` int NOT NULL DEFAULT 0,
  `Customer_Job_Id` int NOT NULL DEFAULT 0,
  `detail` text NOT NULL DEFAULT '',
  `JobType_Id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `customer_opening` (
  `customeropening_Id` int NOT NULL DEFAULT 0,
  `currency_id` int NOT NULL DEFAULT 0,
  `customer_Id` bigint NOT NULL DEFAULT 0,
  `rep_id` int NOT NULL DEFAULT 0,
  `seq_id` bigint NOT NULL DEFAULT 0,
  KEY (`customeropening_Id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `customer_pic` (
  `custpic_id` int NOT NULL DEFAULT 0,
  `customer_id` bigint NOT NULL DEFAULT 0,
  `original_filename` varchar(255) NOT NULL DEFAULT '',
  `pic_filename` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `customer_pricelist` (
  `customerpricelist_id` int NOT NULL DEFAULT 0,
  `Attrib1` varchar(255) NOT NULL DEFAULT '',
  `Attrib1_applicable` int NOT NULL DEFAULT 0,
  `Attrib2` varchar(255) NOT NULL DEFAULT '',
  `Attrib2_applicable` int NOT NULL DEFAULT 0,
  `Attrib3` varchar(255) NOT NULL DEFAULT '',
  `Attrib3_applicable` int NOT NULL DEFAULT 0,
  `Attrib4` varchar(255) NOT NULL DEFAULT '',
  `Attrib4_applicable` int NOT NULL DEFAULT 0,
  `Attrib5` varchar(255) NOT NULL DEFAULT '',
  `Attrib5_applicable` int NOT NULL DEFAULT 0,
  `Currency_id` int NOT NULL DEFAULT 0,
  `customer_id` bigint NOT NULL DEFAULT 0,
  `disc2_percent` decimal(18,4) NOT NULL DEFAULT 0,
  `disc_percent` decimal(18,4) NOT NULL DEFAULT 0,
  `discount2_percent` decimal(18,4) NOT NULL DEFAULT 0,
  `discount_percent` decimal(18,4) NOT NULL DEFAULT 0,
  `HeadItem_Id` int NOT NULL DEFAULT 0,
  `item_id` int NOT NULL DEFAULT 0,
  `ItemId_applicable` int NOT NULL DEFAULT 0,
  `LooseCurrency_id` int NOT NULL DEFAULT 0,
  `LooseDiscount_percent` decimal(18,4) NOT NULL DEFAULT 0,
  `Loosetrade_price` decimal(18,4) NOT NULL DEFAULT 0,
  `Looseunit_id` int NOT NULL DEFAULT 0,
  `PackCurrency_id` int NOT NULL DEFAULT 0,
  `Packdiscount_percent` decimal(18,4) NOT NULL DEFAULT 0,
  `Packtrade_price` decimal(18,4) NOT NULL DEFAULT 0,
  `Packunit_id` int NOT NULL DEFAULT 0,
  `Qty2` decimal(18,4) NOT NULL DEFAULT 0,
  `rate` decimal(18,4) NOT NULL DEFAULT 0,
  `rate_unitequalto` decimal(18,4) NOT NULL DEFAULT 0,
  `rate_unitid` bigint NOT NULL DEFAULT 0,
  `Serial` varchar(255) NOT NULL DEFAULT '',
  `Serial_applicable` int NOT NULL DEFAULT 0,
  `tax2_percent` decimal(18,4) NOT NULL DEFAULT 0,
  `tax_percent` decimal(18,4) NOT NULL DEFAULT 0,
  `trade_price` decimal(18,4) NOT NULL DEFAULT 0,
  `unit_id` int NOT NULL DEFAULT 0,
  `Wht1_percent` decimal(18,4) NOT NULL DEFAULT 0,
  KEY (`customerpricelist_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `customer_shipmentcharges` (
  `customershipmentcharges_id` bigint NOT NULL DEFAULT 0,
  `customer_id` bigint NOT NULL DEFAULT 0,
  `DeliveryChg` varchar(255) NOT NULL DEFAULT '',
  `FuelSurcharge` decimal(18,4) NOT NULL DEFAULT 0,
  `GeoDist_CustTypeId` int NOT NULL DEFAULT 0,
  `GST` decimal(18,4) NOT NULL DEFAULT 0,
  `ReturnChg` varchar(255) NOT NULL DEFAULT '',
  `ShipmentType_CustTypeId` int NOT NULL DEFAULT 0,
  `WeightFrom` decimal(18,4) NOT NULL DEFAULT 0,
  `WeightSlap_CustTypeId` int NOT NULL DEFAULT 0,
  `WeightTo` decimal(18,4) NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `customers` (
  `customer_id` bigint NOT NULL DEFAULT 0,
  `active` int NOT NULL DEFAULT 0,
  `API_Key` text NOT NULL DEFAULT '',
  `API_ManualConnected` text NOT NULL DEFAULT '',
  `API_Password` text NOT NULL DEFAULT '',
  `Building_id` int NOT NULL DEFAULT 0,
  `Building_Name` text NOT NULL DEFAULT '',
  `companies_id` int NOT NULL DEFAULT 0,
  `ContactPerson` text NOT NULL DEFAULT '',
  `Credit_Limit` decimal(18,4) NOT NULL DEFAULT 0,
  `cust_nameUrdu` text NOT NULL DEFAULT '',
  `customer_address` text NOT NULL DEFAULT '',
  `customer_address1` text NOT NULL DEFAULT '',
  `customer_address2` text NOT NULL DEFAULT '',
  `customer_cellno` text NOT NULL DEFAULT '',
  `customer_coaid` int NOT NULL DEFAULT 0,
  `customer_coaname` text NOT NULL DEFAULT '',
  `customer_email` text NOT NULL DEFAULT '',
  `customer_fax` text NOT NULL DEFAULT '',
  `Customer_Folio` text NOT NULL DEFAULT '',
  `customer_name` text NOT NULL DEFAULT '',
  `customer_phone` text NOT NULL DEFAULT '',
  `customer_sname` text NOT NULL DEFAULT '',
  `customertype_id` int NOT NULL DEFAULT 0,
  `defa` tinyint(1) NOT NULL DEFAULT 0,
  `DeliveryRoute_Id` int NOT NULL DEFAULT 0,
  `DiscPerPc` decimal(18,4) NOT NULL DEFAULT 0,
  `Display_id` bigint NOT NULL DEFAULT 0,
  `dob` datetime NULL,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `FreightTerm_Id` int NOT NULL DEFAULT 0,
  `gender` text NOT NULL DEFAULT '',
  `HeadCust_Id` int NOT NULL DEFAULT 0,
  `Lead_Days` text NOT NULL DEFAULT '',
  `LetterHead_id` int NOT NULL DEFAULT 0,
  `LicienceExpiry` datetime NULL,
  `LicienceNumber` text NOT NULL DEFAULT '',
  `memo` text NOT NULL DEFAULT '',
  `Nominee_Cell` text NOT NULL DEFAULT '',
  `Nominee_CNIC` text NOT NULL DEFAULT '',
  `Nominee_ContactOff` text NOT NULL DEFAULT '',
  `Nominee_ContactRes` text NOT NULL DEFAULT '',
  `Nominee_Email` text NOT NULL DEFAULT '',
  `Nominee_Name` text NOT NULL DEFAULT '',
  `NTN` text NOT NULL DEFAULT '',
  `OurAccount_Number` text NOT NULL DEFAULT '',
  `Owner_Id` int NOT NULL DEFAULT 0,
  `PartyArea_Id` int NOT NULL DEFAULT 0,
  `PartyBelt_Id` int NOT NULL DEFAULT 0,
  `PartyBusinessCategory_Id` int NOT NULL DEFAULT 0,
  `PartyCompany_Id` int NOT NULL DEFAULT 0,
  `PartyCreditDays` decimal(18,4) NOT NULL DEFAULT 0,
  `PartyFiler` text NOT NULL DEFAULT '',
  `PartyLeakageAllowancee` text NOT NULL DEFAULT '',
  `PartyNatureOfBusiness_Id` int NOT NULL DEFAULT 0,
  `PartyReDistAllowance` text NOT NULL DEFAULT '',
  `PartyRoute_Id` int NOT NULL DEFAULT 0,
  `PartyTerritory_Id` int NOT NULL DEFAULT 0,
  `PartyTerritorySub_Id` int NOT NULL DEFAULT 0,
  `PartyType_Id` int NOT NULL DEFAULT 0,
  `PartyUnloadingAllowance` text NOT NULL DEFAULT '',
  `PartyZone_Id` int NOT NULL DEFAULT 0,
  `PercentToAdd_Id` int NOT NULL DEFAULT 0,
  `PrevBalanceInTrans_Visible` int NOT NULL DEFAULT 0,
  `PriceGroup_Id` int NOT NULL DEFAULT 0,
  `Print_Header` text NOT NULL DEFAULT '',
  `ref` text NOT NULL DEFAULT '',
  `ref_no` text NOT NULL DEFAULT '',
  `relation` text NOT NULL DEFAULT '',
  `ResaleNumber` text NOT NULL DEFAULT '',
  `Saluatation` text NOT NULL DEFAULT '',
  `shipto_address` text NOT NULL DEFAULT '',
  `shipto_cellno` text NOT NULL DEFAULT '',
  `shipto_ContactPerson` text NOT NULL DEFAULT '',
  `shipto_email` text NOT NULL DEFAULT '',
  `shipto_fax` text NOT NULL DEFAULT '',
  `shipto_name` text NOT NULL DEFAULT '',
  `shipto_phone` text NOT NULL DEFAULT '',
  `STN` text NOT NULL DEFAULT '',
  `SubList_ConnectionString` text NOT NULL DEFAULT '',
  `SubList_DbName` text NOT NULL DEFAULT '',
  `SubList_DetailFieldName` text NOT NULL DEFAULT '',
  `SubList_IdFieldName` text NOT NULL DEFAULT '',
  `SubList_ServerType` text NOT NULL DEFAULT '',
  `SubList_TableName` text NOT NULL DEFAULT '',
  `vouchertype_id` int NOT NULL DEFAULT 0,
  `zone_id` int NOT NULL DEFAULT 0,
  `Zone_Name` text NOT NULL DEFAULT '',
  KEY (`customer_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `customers_fk` (
  `fk_TableName` varchar(255) NOT NULL DEFAULT '',
  `fk_FieldName` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `customers_reindex` (
  `customer_id_New` varchar(255) NOT NULL DEFAULT '',
  `customer_id_Old` varchar(255) NOT NULL DEFAULT '',
  `done` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `customertype_fk` (
  `fk_TableName` varchar(255) NOT NULL DEFAULT '',
  `fk_FieldName` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `customertype_reindex` (
  `CustomerType_Id_New` varchar(255) NOT NULL DEFAULT '',
  `CustomerType_Id_Old` varchar(255) NOT NULL DEFAULT '',
  `done` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `employee_experience` (
  `EmployeeExperience_Id` int NOT NULL AUTO_INCREMENT,
  `Address` text NOT NULL DEFAULT '',
  `CompanyName` varchar(255) NOT NULL DEFAULT '',
  `Contact` varchar(255) NOT NULL DEFAULT '',
  `Designation` varchar(255) NOT NULL DEFAULT '',
  `Employee_Id` int NOT NULL DEFAULT 0,
  `ExperienceInYears` varchar(255) NOT NULL DEFAULT '',
  `Salary` decimal(18,4) NOT NULL DEFAULT 0,
  `seq_id` bigint NOT NULL DEFAULT 0,
  KEY (`EmployeeExperience_Id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `employee_qualifications` (
  `EmployeeQualification_Id` int NOT NULL DEFAULT 0,
  `Class` varchar(255) NOT NULL DEFAULT '',
  `Employee_Id` int NOT NULL DEFAULT 0,
  `Percentage` decimal(18,4) NOT NULL DEFAULT 0,
  `Qualification` varchar(255) NOT NULL DEFAULT '',
  `QualificationLevel_Id` int NOT NULL DEFAULT 0,
  `SchoolUniversity` varchar(255) NOT NULL DEFAULT '',
  `seq_id` bigint NOT NULL DEFAULT 0,
  `SubjectsMajorOptional` varchar(255) NOT NULL DEFAULT '',
  `YearOfPassing` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `employee_resignation` (
  `EmployeeResignation_Id` int NOT NULL AUTO_INCREMENT,
  `Employee_Id` int NOT NULL DEFAULT 0,
  `ExitInterview_Date` datetime NULL,
  `Feedback` varchar(255) NOT NULL DEFAULT '',
  `LeaveEncashed` varchar(255) NOT NULL DEFAULT '',
  `LeaveEncashment_Date` datetime NULL,
  `NewWorkplace` varchar(255) NOT NULL DEFAULT '',
  `ReasonforLeaving_Id` int NOT NULL DEFAULT 0,
  `Relieving_Date` datetime NULL,
  `ResignationLetter_Date` datetime NULL,
  `seq_id` bigint NOT NULL DEFAULT 0,
  KEY (`EmployeeResignation_Id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `employees_m` (
  `Employee_id` int NOT NULL DEFAULT 0,
  `BloodGroup` varchar(255) NOT NULL DEFAULT '',
  `CNIC_No` varchar(255) NOT NULL DEFAULT '',
  `Company_Id` int NOT NULL DEFAULT 0,
  `CurrentAddress` text NOT NULL DEFAULT '',
  `CurrentAddress_Type` text NOT NULL DEFAULT '',
  `Display_Id` bigint NOT NULL DEFAULT 0,
  `DOB` datetime NULL,
  `EmergencyContact` varchar(255) NOT NULL DEFAULT '',
  `EmergencyContactRelation` varchar(255) NOT NULL DEFAULT '',
  `FirstName` varchar(255) NOT NULL DEFAULT '',
  `FiscalYear_Id` int NOT NULL DEFAULT 0,
  `Gender` varchar(255) NOT NULL DEFAULT '',
  `NTN_No` varchar(255) NOT NULL DEFAULT '',
  `OldId` int NOT NULL DEFAULT 0,
  `Owner_Id` int NOT NULL DEFAULT 0,
  `PermanentAddress` text NOT NULL DEFAULT '',
  `PermanentAddress_Type` text NOT NULL DEFAULT '',
  `PersonalEmailAddress` text NOT NULL DEFAULT '',
  `PersonalMobilePhone` varchar(255) NOT NULL DEFAULT '',
  `Salutation` varchar(255) NOT NULL DEFAULT '',
  `SecondName` varchar(255) NOT NULL DEFAULT '',
  `VoucherType_Id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `freightpaidby` (
  `freightpaidby_Id` int NOT NULL DEFAULT 0,
  `defa` int NOT NULL DEFAULT 0,
  `freightpaidby_Name` varchar(255) NOT NULL DEFAULT '',
  KEY (`freightpaidby_Id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `item_params` (
  `itemparam_id` int NOT NULL DEFAULT 0,
  `Age_UnitId` int NOT NULL DEFAULT 0,
  `AgeFrom` varchar(255) NOT NULL DEFAULT '',
  `AgeTo` varchar(255) NOT NULL DEFAULT '',
  `item_id` int NOT NULL DEFAULT 0,
  `Normal_Range` varchar(255) NOT NULL DEFAULT '',
  `Normal_Range_Female_From` varchar(255) NOT NULL DEFAULT '',
  `Normal_Range_Female_To` varchar(255) NOT NULL DEFAULT '',
  `Normal_Range_Male_From` varchar(255) NOT NULL DEFAULT '',
  `Normal_Range_Male_To` varchar(255) NOT NULL DEFAULT '',
  `Param_Name` varchar(255) NOT NULL DEFAULT '',
  `Result_Type` varchar(255) NOT NULL DEFAULT '',
  `seq` varchar(255) NOT NULL DEFAULT '',
  `Unit` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items` (
  `item_id` int NOT NULL DEFAULT 0,
  `active` int NOT NULL DEFAULT 0,
  `barcode` varchar(255) NOT NULL DEFAULT '',
  `BeamUsage_Pound` varchar(255) NOT NULL DEFAULT '',
  `Brand_Id` int NOT NULL DEFAULT 0,
  `brandcust_id` int NOT NULL DEFAULT 0,
  `Category` varchar(255) NOT NULL DEFAULT '',
  `color_displayid` int NOT NULL DEFAULT 0,
  `color_name` varchar(255) NOT NULL DEFAULT '',
  `companies_id` int NOT NULL DEFAULT 0,
  `Company_Code` varchar(255) NOT NULL DEFAULT '',
  `current_balqty` decimal(18,4) NOT NULL DEFAULT 0,
  `current_cost` decimal(18,4) NOT NULL DEFAULT 0,
  `Current_CostCurrency_Id` int NOT NULL DEFAULT 0,
  `discountedPriceCurrency_Id` int NOT NULL DEFAULT 0,
  `DiscPerentOnDiscountedPrice` decimal(18,4) NOT NULL DEFAULT 0,
  `display_id` bigint NOT NULL DEFAULT 0,
  `equalunit_id` int NOT NULL DEFAULT 0,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `Group1_Id` int NOT NULL DEFAULT 0,
  `Group2_Id` int NOT NULL DEFAULT 0,
  `head_Itemid` int NOT NULL DEFAULT 0,
  `head_name` varchar(255) NOT NULL DEFAULT '',
  `ispostable` int NOT NULL DEFAULT 0,
  `item_coaid` int NOT NULL DEFAULT 0,
  `item_name` varchar(255) NOT NULL DEFAULT '',
  `item_name2` varchar(255) NOT NULL DEFAULT '',
  `item_name3` varchar(255) NOT NULL DEFAULT '',
  `item_nameUrdu` varchar(255) NOT NULL DEFAULT '',
  `itemscategory_id` int NOT NULL DEFAULT 0,
  `MajorServiceTime` datetime NULL,
  `MinorServiceTime` datetime NULL,
  `Origin_Id` int NOT NULL DEFAULT 0,
  `Owner_Id` int NOT NULL DEFAULT 0,
  `packingname` varchar(255) NOT NULL DEFAULT '',
  `pct_code` decimal(18,4) NOT NULL DEFAULT 0,
  `pic_filename` varchar(255) NOT NULL DEFAULT '',
  `picture` longblob NULL,
  `Ref` varchar(255) NOT NULL DEFAULT '',
  `remarks1` text NOT NULL DEFAULT '',
  `remarks2` text NOT NULL DEFAULT '',
  `retailPriceCurrency_Id` int NOT NULL DEFAULT 0,
  `Size_DisplayId` int NOT NULL DEFAULT 0,
  `Size_Id` bigint NOT NULL DEFAULT 0,
  `size_name` varchar(255) NOT NULL DEFAULT '',
  `Tax2_Multiplier` decimal(18,4) NOT NULL DEFAULT 0,
  `Tax_Multiplier` decimal(18,4) NOT NULL DEFAULT 0,
  `TaxMethod_Id` bigint NOT NULL DEFAULT 0,
  `touch` varchar(255) NOT NULL DEFAULT '',
  `unit_id` int NOT NULL DEFAULT 0,
  `ValuationMethod_Id` int NOT NULL DEFAULT 0,
  `VoucherType_Id` int NOT NULL DEFAULT 0,
  `WaftUsage_Pound` varchar(255) NOT NULL DEFAULT '',
  `Weight` decimal(18,4) NOT NULL DEFAULT 0,
  KEY (`item_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items_colors` (
  `color_id` bigint NOT NULL DEFAULT 0,
  `company_id` int NOT NULL DEFAULT 0,
  `customertype_id` int NOT NULL DEFAULT 0,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `item_id` int NOT NULL DEFAULT 0,
  `vouchertype_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items_commission_cust` (
  `Cust_Id` int NOT NULL DEFAULT 0,
  `ItemCommission_Id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items_commission_item` (
  `Item_Id` int NOT NULL DEFAULT 0,
  `ItemCommission_Id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items_commission_rep` (
  `ItemCommission_Id` int NOT NULL DEFAULT 0,
  `Rep_Id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items_fk` (
  `fk_TableName` varchar(255) NOT NULL DEFAULT '',
  `fk_FieldName` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items_internalmap` (
  `ItemsInternalMap_Id` int NOT NULL DEFAULT 0,
  `source_itemid` int NOT NULL DEFAULT 0,
  `target_itemid` int NOT NULL DEFAULT 0,
  KEY (`ItemsInternalMap_Id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items_maintenanceparam` (
  `item_id` int NOT NULL DEFAULT 0,
  `seq_id` bigint NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items_manifestcolumns` (
  `Map_Id` int NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `Attrib1` varchar(255) NOT NULL DEFAULT '',
  `Attrib2` varchar(255) NOT NULL DEFAULT '',
  `Attrib3` varchar(255) NOT NULL DEFAULT '',
  `Attrib4` varchar(255) NOT NULL DEFAULT '',
  `Attrib5` varchar(255) NOT NULL DEFAULT '',
  `balqty` decimal(18,4) NOT NULL DEFAULT 0,
  `BeamUsage_Pound` varchar(255) NOT NULL DEFAULT '',
  `Brand_Id` int NOT NULL DEFAULT 0,
  `BrandCust_Id` int NOT NULL DEFAULT 0,
  `companies_id` int NOT NULL DEFAULT 0,
  `Company_Code` varchar(255) NOT NULL DEFAULT '',
  `cost` decimal(18,4) NOT NULL DEFAULT 0,
  `cost_price` decimal(18,4) NOT NULL DEFAULT 0,
  `currency_id` int NOT NULL DEFAULT 0,
  `discounted_price` decimal(18,4) NOT NULL DEFAULT 0,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `Group1_Id` int NOT NULL DEFAULT 0,
  `Group2_Id` int NOT NULL DEFAULT 0,
  `head_Itemid` int NOT NULL DEFAULT 0,
  `item_name` varchar(255) NOT NULL DEFAULT '',
  `item_name2` varchar(255) NOT NULL DEFAULT '',
  `item_name3` varchar(255) NOT NULL DEFAULT '',
  `item_nameUrdu` varchar(255) NOT NULL DEFAULT '',
  `itemscategory_id` int NOT NULL DEFAULT 0,
  `kg_ratio` decimal(18,4) NOT NULL DEFAULT 0,
  `level` varchar(255) NOT NULL DEFAULT '',
  `Location_Id` int NOT NULL DEFAULT 0,
  `MajorServiceTime` datetime NULL,
  `min_price` decimal(18,4) NOT NULL DEFAULT 0,
  `MinorServiceTime` datetime NULL,
  `Origin_Id` int NOT NULL DEFAULT 0,
  `OutQty` decimal(18,4) NOT NULL DEFAULT 0,
  `PCT_Code` decimal(18,4) NOT NULL DEFAULT 0,
  `pic_filename` varchar(255) NOT NULL DEFAULT '',
  `rate` decimal(18,4) NOT NULL DEFAULT 0,
  `rate_Unitequalto` decimal(18,4) NOT NULL DEFAULT 0,
  `rate_UnitId` varchar(100) NOT NULL DEFAULT '',
  `RateCurrency_Id` varchar(100) NOT NULL DEFAULT '',
  `Remarks1` text NOT NULL DEFAULT '',
  `Remarks2` text NOT NULL DEFAULT '',
  `ReOrder_Qty` decimal(18,4) NOT NULL DEFAULT 0,
  `retail_price` decimal(18,4) NOT NULL DEFAULT 0,
  `scancode` varchar(255) NOT NULL DEFAULT '',
  `seq_id` varchar(100) NOT NULL DEFAULT '',
  `Serial` varchar(255) NOT NULL DEFAULT '',
  `Size_Id` varchar(100) NOT NULL DEFAULT '',
  `Tag_Id` int NOT NULL DEFAULT 0,
  `Tax_Multiplier` decimal(18,4) NOT NULL DEFAULT 0,
  `TaxMethod_Id` varchar(100) NOT NULL DEFAULT '',
  `touch` varchar(255) NOT NULL DEFAULT '',
  `unit_equalto` decimal(18,4) NOT NULL DEFAULT 0,
  `unit_id` int NOT NULL DEFAULT 0,
  `uom_name` varchar(255) NOT NULL DEFAULT '',
  `ValuationMethod_Id` int NOT NULL DEFAULT 0,
  `VoucherType_Id` int NOT NULL DEFAULT 0,
  `WaftUsage_Pound` varchar(255) NOT NULL DEFAULT '',
  `weight` decimal(18,4) NOT NULL DEFAULT 0,
  `weight_net` decimal(18,4) NOT NULL DEFAULT 0,
  `weight_tare` decimal(18,4) NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items_natureofcomplain` (
  `item_id` int NOT NULL DEFAULT 0,
  `seq_id` bigint NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items_opening` (
  `itemsopening_id` int NOT NULL DEFAULT 0,
  `Amount` decimal(18,4) NOT NULL DEFAULT 0,
  `Attrib1` varchar(255) NOT NULL DEFAULT '',
  `Attrib2` varchar(255) NOT NULL DEFAULT '',
  `Attrib3` varchar(255) NOT NULL DEFAULT '',
  `Attrib4` varchar(255) NOT NULL DEFAULT '',
  `Attrib5` varchar(255) NOT NULL DEFAULT '',
  `balqty` decimal(18,4) NOT NULL DEFAULT 0,
  `cost` decimal(18,4) NOT NULL DEFAULT 0,
  `detail` text NOT NULL DEFAULT '',
  `item_id` int NOT NULL DEFAULT 0,
  `Location_Id` int NOT NULL DEFAULT 0,
  `OutQty` decimal(18,4) NOT NULL DEFAULT 0,
  `qty` decimal(18,4) NOT NULL DEFAULT 0,
  `rate` decimal(18,4) NOT NULL DEFAULT 0,
  `rate_Unitequalto` decimal(18,4) NOT NULL DEFAULT 0,
  `rate_UnitId` bigint NOT NULL DEFAULT 0,
  `RateCurrency_Id` bigint NOT NULL DEFAULT 0,
  `seq_id` bigint NOT NULL DEFAULT 0,
  `Serial` varchar(255) NOT NULL DEFAULT '',
  `Tag_Id` int NOT NULL DEFAULT 0,
  `unit_equalto` decimal(18,4) NOT NULL DEFAULT 0,
  `unit_id` int NOT NULL DEFAULT 0,
  KEY (`itemsopening_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items_pic` (
  `itempic_id` int NOT NULL DEFAULT 0,
  `item_id` int NOT NULL DEFAULT 0,
  `original_filename` varchar(255) NOT NULL DEFAULT '',
  `pic_filename` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items_receipe2_d` (
  `item_id` int NOT NULL DEFAULT 0,
  `items_receiped_id` int NOT NULL DEFAULT 0,
  `items_receipem_id` int NOT NULL DEFAULT 0,
  `qty` decimal(18,4) NOT NULL DEFAULT 0,
  `qty_unitid` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items_receipe2_m` (
  `d_item_id` int NOT NULL DEFAULT 0,
  `d_qty` decimal(18,4) NOT NULL DEFAULT 0,
  `d_qty_unitid` int NOT NULL DEFAULT 0,
  `item_id` int NOT NULL DEFAULT 0,
  `items_receipem_id` int NOT NULL DEFAULT 0,
  `m_qty` decimal(18,4) NOT NULL DEFAULT 0,
  `qty` decimal(18,4) NOT NULL DEFAULT 0,
  `qty_unitid` int NOT NULL DEFAULT 0,
  `valid_from` varchar(255) NOT NULL DEFAULT '',
  `valid_to` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items_receipe_d` (
  `item_id` int NOT NULL DEFAULT 0,
  `items_receiped_id` int NOT NULL DEFAULT 0,
  `items_receipem_id` int NOT NULL DEFAULT 0,
  `qty` decimal(18,4) NOT NULL DEFAULT 0,
  `qty_unitid` int NOT NULL DEFAULT 0,
  `seq_id` bigint NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items_receipe_m` (
  `d_item_id` int NOT NULL DEFAULT 0,
  `d_qty` decimal(18,4) NOT NULL DEFAULT 0,
  `d_qty_unitid` int NOT NULL DEFAULT 0,
  `item_id` int NOT NULL DEFAULT 0,
  `items_receipem_id` int NOT NULL DEFAULT 0,
  `m_qty` decimal(18,4) NOT NULL DEFAULT 0,
  `qty` decimal(18,4) NOT NULL DEFAULT 0,
  `qty_unitid` int NOT NULL DEFAULT 0,
  `seq_id` bigint NOT NULL DEFAULT 0,
  `valid_from` varchar(255) NOT NULL DEFAULT '',
  `valid_to` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items_reindex` (
  `done` varchar(255) NOT NULL DEFAULT '',
  `Item_Id_New` varchar(255) NOT NULL DEFAULT '',
  `Item_Id_Old` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items_sizes` (
  `itemsize_id` int NOT NULL DEFAULT 0,
  `company_id` int NOT NULL DEFAULT 0,
  `cost_price` decimal(18,4) NOT NULL DEFAULT 0,
  `currency_id` int NOT NULL DEFAULT 0,
  `customertype_id` int NOT NULL DEFAULT 0,
  `discounted_price` decimal(18,4) NOT NULL DEFAULT 0,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `item_id` int NOT NULL DEFAULT 0,
  `min_price` decimal(18,4) NOT NULL DEFAULT 0,
  `retail_price` decimal(18,4) NOT NULL DEFAULT 0,
  `size_id` bigint NOT NULL DEFAULT 0,
  `vouchertype_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items_spareparts` (
  `item_id` int NOT NULL DEFAULT 0,
  `itemspareparts_id` int NOT NULL DEFAULT 0,
  `sparepart_itemid` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items_unit` (
  `itemunit_id` int NOT NULL DEFAULT 0,
  `Attrib1` varchar(255) NOT NULL DEFAULT '',
  `Attrib2` varchar(255) NOT NULL DEFAULT '',
  `Attrib3` varchar(255) NOT NULL DEFAULT '',
  `Attrib4` varchar(255) NOT NULL DEFAULT '',
  `Attrib5` varchar(255) NOT NULL DEFAULT '',
  `cost_price` decimal(18,4) NOT NULL DEFAULT 0,
  `currency_id` int NOT NULL DEFAULT 0,
  `discounted_price` decimal(18,4) NOT NULL DEFAULT 0,
  `head_itemunitid` int NOT NULL DEFAULT 0,
  `item_id` int NOT NULL DEFAULT 0,
  `itemsopening_id` int NOT NULL DEFAULT 0,
  `kg_ratio` decimal(18,4) NOT NULL DEFAULT 0,
  `level` int NOT NULL DEFAULT 0,
  `location_id` int NOT NULL DEFAULT 0,
  `Location_name` varchar(255) NOT NULL DEFAULT '',
  `max_price` decimal(18,4) NOT NULL DEFAULT 0,
  `min_price` decimal(18,4) NOT NULL DEFAULT 0,
  `multiplier` varchar(255) NOT NULL DEFAULT '',
  `packing` varchar(255) NOT NULL DEFAULT '',
  `QtyUnitEqualTo` decimal(18,4) NOT NULL DEFAULT 0,
  `rate` decimal(18,4) NOT NULL DEFAULT 0,
  `rate_UnitId` bigint NOT NULL DEFAULT 0,
  `RateCurrency_Id` bigint NOT NULL DEFAULT 0,
  `RateCurrency_Name` varchar(255) NOT NULL DEFAULT '',
  `RateUnitEqualTo` decimal(18,4) NOT NULL DEFAULT 0,
  `RateUom_name` varchar(255) NOT NULL DEFAULT '',
  `ReOrder_Qty` decimal(18,4) NOT NULL DEFAULT 0,
  `retail_price` decimal(18,4) NOT NULL DEFAULT 0,
  `scancode` varchar(255) NOT NULL DEFAULT '',
  `seq_id` bigint NOT NULL DEFAULT 0,
  `Serial` varchar(255) NOT NULL DEFAULT '',
  `unit_id` int NOT NULL DEFAULT 0,
  `uom_name` varchar(255) NOT NULL DEFAULT '',
  `weight` decimal(18,4) NOT NULL DEFAULT 0,
  `weight_net` decimal(18,4) NOT NULL DEFAULT 0,
  `weight_tare` decimal(18,4) NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `items_unit_scancodes` (
  `itemunit_id` int NOT NULL DEFAULT 0,
  `itemunitscancode_id` int NOT NULL DEFAULT 0,
  `scancode` varchar(255) NOT NULL DEFAULT '',
  `uom_name` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `itemspackage_d` (
  `GroupBy` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `itemspackage_m` (
  `itemsPackageM_Id` int NOT NULL DEFAULT 0,
  `item_name` varchar(255) NOT NULL DEFAULT '',
  `itemsPackage_CustomerTypeId` int NOT NULL DEFAULT 0,
  `itemsPackage_Name` varchar(255) NOT NULL DEFAULT '',
  KEY (`itemsPackageM_Id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `oep_candidates` (
  `candidate_Id` int NOT NULL DEFAULT 0,
  `Agent` varchar(255) NOT NULL DEFAULT '',
  `agent_id` int NOT NULL DEFAULT 0,
  `BankAccountNumber` varchar(255) NOT NULL DEFAULT '',
  `BankAccountTitle` varchar(255) NOT NULL DEFAULT '',
  `BankName` varchar(255) NOT NULL DEFAULT '',
  `Candidate_CoaId` datetime NULL,
  `candidate_trade_category` datetime NULL,
  `CandidateAddress` text NOT NULL DEFAULT '',
  `CandidateCNIC` varchar(255) NOT NULL DEFAULT '',
  `CandidateDOB` varchar(255) NOT NULL DEFAULT '',
  `CandidateDomicile` varchar(255) NOT NULL DEFAULT '',
  `CandidateMaritalStatus` varchar(255) NOT NULL DEFAULT '',
  `CandidateName` varchar(255) NOT NULL DEFAULT '',
  `CandidatePassportDateOfIssue` varchar(255) NOT NULL DEFAULT '',
  `CandidatePassportExpiryDate` datetime NULL,
  `CandidatePassportNo` varchar(255) NOT NULL DEFAULT '',
  `CandidatePassportPlaceOfIssue` varchar(255) NOT NULL DEFAULT '',
  `CandidatePlaceOfBirth` varchar(255) NOT NULL DEFAULT '',
  `caseStatus_id` int NOT NULL DEFAULT 0,
  `CNIC` varchar(255) NOT NULL DEFAULT '',
  `company_id` int NOT NULL DEFAULT 0,
  `DirectPassengerOrAgent_Id` int NOT NULL DEFAULT 0,
  `display_id` bigint NOT NULL DEFAULT 0,
  `Embassy_Id` int NOT NULL DEFAULT 0,
  `EntryDate` datetime NULL,
  `EVisaNo` varchar(255) NOT NULL DEFAULT '',
  `Father` varchar(255) NOT NULL DEFAULT '',
  `FatherCNIC` varchar(255) NOT NULL DEFAULT '',
  `FatherName` varchar(255) NOT NULL DEFAULT '',
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `FSC_RegDate` datetime NULL,
  `FSC_RegNo` varchar(255) NOT NULL DEFAULT '',
  `IdNo` varchar(255) NOT NULL DEFAULT '',
  `kafeel` varchar(255) NOT NULL DEFAULT '',
  `NextOfKinAddress` text NOT NULL DEFAULT '',
  `NextOfKinCNIC` varchar(255) NOT NULL DEFAULT '',
  `NextOfKinName` varchar(255) NOT NULL DEFAULT '',
  `NextOfKinRelation` varchar(255) NOT NULL DEFAULT '',
  `OEPregDate` datetime NULL,
  `OEPServiceCharges` decimal(18,4) NOT NULL DEFAULT 0,
  `Owner_Id` int NOT NULL DEFAULT 0,
  `Passport` varchar(255) NOT NULL DEFAULT '',
  `Permission_Id` int NOT NULL DEFAULT 0,
  `Qualification` varchar(255) NOT NULL DEFAULT '',
  `Sponsor` varchar(255) NOT NULL DEFAULT '',
  `TashiraNo` varchar(255) NOT NULL DEFAULT '',
  `vouchertype_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `paymentterms` (
  `PaymentTerm_Id` int NOT NULL DEFAULT 0,
  `defa` int NOT NULL DEFAULT 0,
  `PaymentTerm_Name` varchar(255) NOT NULL DEFAULT '',
  KEY (`PaymentTerm_Id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `saleareas` (
  `SaleArea_ID` int NOT NULL DEFAULT 0,
  `company_id` int NOT NULL DEFAULT 0,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `SaleArea_Detail` text NOT NULL DEFAULT '',
  KEY (`SaleArea_ID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `salebelts_main` (
  `BeltId` int NOT NULL DEFAULT 0,
  `BeltDesc` varchar(255) NOT NULL DEFAULT '',
  `company_id` int NOT NULL DEFAULT 0,
  `fiscalyear_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `salecompany` (
  `Company_Code` varchar(255) NOT NULL DEFAULT '',
  `company_id` int NOT NULL DEFAULT 0,
  `Company_Name` varchar(255) NOT NULL DEFAULT '',
  `fiscalyear_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `salepartytype` (
  `company_id` int NOT NULL DEFAULT 0,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `Sale_party_Detail` text NOT NULL DEFAULT '',
  `Sale_Party_Type` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `saleroute` (
  `Route_ID` int NOT NULL DEFAULT 0,
  `company_id` int NOT NULL DEFAULT 0,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `Route_Detail` text NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `salesubterritories` (
  `SaleSubTerritory_Id` int NOT NULL DEFAULT 0,
  `company_id` int NOT NULL DEFAULT 0,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `SaleSubTerritory_Description` text NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `saleterritories` (
  `SaleTerritory_ID` int NOT NULL DEFAULT 0,
  `company_id` int NOT NULL DEFAULT 0,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `SaleTerritory_Detail` text NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `salezones` (
  `SaleZone_ID` int NOT NULL DEFAULT 0,
  `company_id` int NOT NULL DEFAULT 0,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `SaleZone_Detail` text NOT NULL DEFAULT '',
  KEY (`SaleZone_ID`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `subscribables` (
  `subscribable_id` int NOT NULL DEFAULT 0,
  `active` tinyint(1) NOT NULL DEFAULT 0,
  `barcode` varchar(255) NOT NULL DEFAULT '',
  `BillingMethod_Id` int NOT NULL DEFAULT 0,
  `companies_id` int NOT NULL DEFAULT 0,
  `display_id` varchar(100) NOT NULL DEFAULT '',
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `itemscategory_id` int NOT NULL DEFAULT 0,
  `subscribable_coaid` int NOT NULL DEFAULT 0,
  `subscribable_name` varchar(255) NOT NULL DEFAULT '',
  `subscription` varchar(255) NOT NULL DEFAULT '',
  `vouchertype_id` int NOT NULL DEFAULT 0,
  KEY (`subscribable_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `transallowance` (
  `TransAllowance_Id` int NOT NULL DEFAULT 0,
  `Customer_All` varchar(255) NOT NULL DEFAULT '',
  `Customer_id` bigint NOT NULL DEFAULT 0,
  `Customer_Multiple` varchar(255) NOT NULL DEFAULT '',
  `display_id` bigint NOT NULL DEFAULT 0,
  `DistDisc_Percent` decimal(18,4) NOT NULL DEFAULT 0,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `Free_ItemId` int NOT NULL DEFAULT 0,
  `Free_ItemName` varchar(255) NOT NULL DEFAULT '',
  `Free_ItemUnitId` int NOT NULL DEFAULT 0,
  `Free_Qty` decimal(18,4) NOT NULL DEFAULT 0,
  `From_Dated` datetime NULL,
  `Item_All` varchar(255) NOT NULL DEFAULT '',
  `Item_Id` int NOT NULL DEFAULT 0,
  `Item_Multiple` varchar(255) NOT NULL DEFAULT '',
  `SoleDisc_Percent` decimal(18,4) NOT NULL DEFAULT 0,
  `Tier1_FixedAmount` decimal(18,4) NOT NULL DEFAULT 0,
  `Tier1_LessAmount` decimal(18,4) NOT NULL DEFAULT 0,
  `Tier1_LessPercentage` decimal(18,4) NOT NULL DEFAULT 0,
  `Tier1_MinQty` decimal(18,4) NOT NULL DEFAULT 0,
  `Tier2_FixedAmount` decimal(18,4) NOT NULL DEFAULT 0,
  `Tier2_LessAmount` decimal(18,4) NOT NULL DEFAULT 0,
  `Tier2_LessPercentage` decimal(18,4) NOT NULL DEFAULT 0,
  `Tier2_MinQty` decimal(18,4) NOT NULL DEFAULT 0,
  `Tier3_FixedAmount` decimal(18,4) NOT NULL DEFAULT 0,
  `Tier3_LessAmount` decimal(18,4) NOT NULL DEFAULT 0,
  `Tier3_LessPercentage` decimal(18,4) NOT NULL DEFAULT 0,
  `Tier3_MinQty` decimal(18,4) NOT NULL DEFAULT 0,
  `Tier4_FixedAmount` decimal(18,4) NOT NULL DEFAULT 0,
  `Tier4_LessAmount` decimal(18,4) NOT NULL DEFAULT 0,
  `Tier4_LessPercentage` decimal(18,4) NOT NULL DEFAULT 0,
  `Tier4_MinQty` decimal(18,4) NOT NULL DEFAULT 0,
  `To_Dated` datetime NULL,
  `TradeOffer_Percent` decimal(18,4) NOT NULL DEFAULT 0,
  `Trans_Qty` decimal(18,4) NOT NULL DEFAULT 0,
  `TransAllowanceType_DisplayId` int NOT NULL DEFAULT 0,
  `TransAllowanceType_Id` int NOT NULL DEFAULT 0,
  `VoucherType_Id` int NOT NULL DEFAULT 0,
  KEY (`TransAllowance_Id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `transallowance_cust` (
  `customer_id` bigint NOT NULL DEFAULT 0,
  `TransAllowance_Id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `transallowance_item` (
  `item_id` int NOT NULL DEFAULT 0,
  `TransAllowance_Id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `transallowance_itemcategory` (
  `Item_Id` int NOT NULL DEFAULT 0,
  `TransAllowance_Id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `transallowance_itemhead` (
  `Item_Id` int NOT NULL DEFAULT 0,
  `TransAllowance_Id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `veh_calibration_chart` (
  `calibration_Id` int NOT NULL DEFAULT 0,
  `calibrated_capacity` decimal(18,4) NOT NULL DEFAULT 0,
  `Calibration_At` datetime NULL,
  `Calibration_DateTime` datetime NULL,
  `Calibration_Ref` decimal(18,4) NOT NULL DEFAULT 0,
  `Calibration_ValidUpto` datetime NULL,
  `Company_Id` int NOT NULL DEFAULT 0,
  `Control_No` varchar(255) NOT NULL DEFAULT '',
  `diameter_of_tank` varchar(255) NOT NULL DEFAULT '',
  `Display_Id` bigint NOT NULL DEFAULT 0,
  `FiscalYear_Id` int NOT NULL DEFAULT 0,
  `GOVT_CERT_DATE` datetime NULL,
  `GOVT_CERT_NO` varchar(255) NOT NULL DEFAULT '',
  `height_of_tank` varchar(255) NOT NULL DEFAULT '',
  `length_of_tank` varchar(255) NOT NULL DEFAULT '',
  `LetterHead_Id` int NOT NULL DEFAULT 0,
  `no_of_spring_leaves_f` varchar(255) NOT NULL DEFAULT '',
  `no_of_spring_leaves_r` varchar(255) NOT NULL DEFAULT '',
  `Owner_Id` int NOT NULL DEFAULT 0,
  `PSO_CASH_REC_DATE` datetime NULL,
  `PSO_CASH_REC_NO` varchar(255) NOT NULL DEFAULT '',
  `PSO_SAP_NO` varchar(255) NOT NULL DEFAULT '',
  `Security_Sticker_No` varchar(255) NOT NULL DEFAULT '',
  `tyre_pressure_f` varchar(255) NOT NULL DEFAULT '',
  `tyre_pressure_r` varchar(255) NOT NULL DEFAULT '',
  `Vehicle_Id` int NOT NULL DEFAULT 0,
  `Vendor_Code` varchar(255) NOT NULL DEFAULT '',
  `VoucherType_Id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `veh_calibration_chart_pic` (
  `calibration_Id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `vehicle` (
  `company_id` int NOT NULL DEFAULT 0,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `Make` varchar(255) NOT NULL DEFAULT '',
  `Model` varchar(255) NOT NULL DEFAULT '',
  `Reg` varchar(255) NOT NULL DEFAULT '',
  `Vehicle_Id` int NOT NULL DEFAULT 0,
  KEY (`Vehicle_Id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
