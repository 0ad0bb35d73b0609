-- Tables of the trade screens (issues 17, 18, 19) that the harvested schema does not hold yet.
-- Written to compose with it: CREATE TABLE IF NOT EXISTS and ADD COLUMN IF NOT EXISTS.

-- Parties (customers, travel agents, shippers, repairers, ...) as the trade screens read them.
CREATE TABLE IF NOT EXISTS customers (
  customer_id int NOT NULL,
  vouchertype_id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  companies_id int NOT NULL DEFAULT 0,
  customer_name varchar(150) NOT NULL DEFAULT '',
  PRIMARY KEY (customer_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE customers
  ADD COLUMN IF NOT EXISTS customer_code varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS customer_cellno varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS customer_address varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS customertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS LetterHead_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS active int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS ref varchar(100) NOT NULL DEFAULT '';

-- The settings of the hotel screen share the row of the transport screen's table.
ALTER TABLE vouchertype_traveltrans
  ADD COLUMN IF NOT EXISTS Hotel_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS RoomType_VouchertypeId int NOT NULL DEFAULT 0;

-- Hotel bookings and transport services (Frm_HotelService_Trans, Frm_TransportService_Trans).
CREATE TABLE IF NOT EXISTS hotelroom_trans (
  hotelRoomTrans_id int NOT NULL,
  VoucherType_Id int NOT NULL DEFAULT 0,
  fiscalYear_id int NOT NULL DEFAULT 0,
  company_id int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  Display_Id int NOT NULL DEFAULT 0,
  dated datetime NOT NULL DEFAULT '2000-01-01',
  Remarks varchar(500) NOT NULL DEFAULT '',
  TravelAgent_Id int NOT NULL DEFAULT 0,
  Hotel_Id int NOT NULL DEFAULT 0,
  Party_Id int NOT NULL DEFAULT 0,
  RoomType_Id int NOT NULL DEFAULT 0,
  RoomQty decimal(18,4) NOT NULL DEFAULT 0,
  RoomDays decimal(18,4) NOT NULL DEFAULT 0,
  RoomRate decimal(18,4) NOT NULL DEFAULT 0,
  RoomAmount decimal(18,4) NOT NULL DEFAULT 0,
  Stay_From datetime NOT NULL DEFAULT '2000-01-01',
  Stay_Upto datetime NOT NULL DEFAULT '2000-01-01',
  Guest_Name varchar(150) NOT NULL DEFAULT '',
  Guest_Number varchar(100) NOT NULL DEFAULT '',
  ConfirmationCode varchar(100) NOT NULL DEFAULT '',
  Destination varchar(255) NOT NULL DEFAULT '',
  Vehicle varchar(100) NOT NULL DEFAULT '',
  Driver_Name varchar(150) NOT NULL DEFAULT '',
  Driver_Number varchar(100) NOT NULL DEFAULT '',
  currency_id int NOT NULL DEFAULT 0,
  Detail text,
  PRIMARY KEY (hotelRoomTrans_id),
  KEY (VoucherType_Id, fiscalYear_id, company_id, Display_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Purchase contracts (Frm_PurchaseContract) and their attachments.
CREATE TABLE IF NOT EXISTS contract (
  contract_id int NOT NULL,
  VoucherType_Id int NOT NULL DEFAULT 0,
  Display_Id int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  fiscalYear_id int NOT NULL DEFAULT 0,
  company_id int NOT NULL DEFAULT 0,
  Party_Id int NOT NULL DEFAULT 0,
  Contracted_Weight decimal(18,4) NOT NULL DEFAULT 0,
  Contracted_Rate decimal(18,4) NOT NULL DEFAULT 0,
  Remarks varchar(500) NOT NULL DEFAULT '',
  dated datetime NOT NULL DEFAULT '2000-01-01',
  PRIMARY KEY (contract_id),
  KEY (VoucherType_Id, fiscalYear_id, company_id, Display_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS contract_pic (
  contractpic_id int NOT NULL,
  contract_id int NOT NULL DEFAULT 0,
  pic_filename varchar(255) NOT NULL DEFAULT '',
  original_filename varchar(255) NOT NULL DEFAULT '',
  PRIMARY KEY (contractpic_id),
  KEY (contract_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Repair orders and bills (Frm_RepairOrder), their sourcing lines (Frm_RepairOrderSourcing)
-- and attachments.
CREATE TABLE IF NOT EXISTS repairorder (
  repairorder_Id int NOT NULL,
  fiscalyear_id int NOT NULL DEFAULT 0,
  company_id int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  vouchertype_id int NOT NULL DEFAULT 0,
  display_id int NOT NULL DEFAULT 0,
  dated datetime NOT NULL DEFAULT '2000-01-01',
  ref varchar(100) NOT NULL DEFAULT '',
  customer_id int NOT NULL DEFAULT 0,
  customer_name varchar(150) NOT NULL DEFAULT '',
  customer_cell varchar(100) NOT NULL DEFAULT '',
  repair_estimate decimal(18,4) NOT NULL DEFAULT 0,
  ProductName varchar(150) NOT NULL DEFAULT '',
  Processor varchar(150) NOT NULL DEFAULT '',
  ram varchar(100) NOT NULL DEFAULT '',
  hdd varchar(100) NOT NULL DEFAULT '',
  dvd varchar(100) NOT NULL DEFAULT '',
  casing varchar(100) NOT NULL DEFAULT '',
  battery varchar(100) NOT NULL DEFAULT '',
  scratches varchar(100) NOT NULL DEFAULT '',
  damage varchar(255) NOT NULL DEFAULT '',
  problem varchar(500) NOT NULL DEFAULT '',
  wifi varchar(100) NOT NULL DEFAULT '',
  lcd_repairing varchar(100) NOT NULL DEFAULT '',
  charger varchar(100) NOT NULL DEFAULT '',
  laptop_bag varchar(100) NOT NULL DEFAULT '',
  RO_No int NOT NULL DEFAULT 0,
  RO_VoucherTypeId int NOT NULL DEFAULT 0,
  ro_Dated datetime NOT NULL DEFAULT '2000-01-01',
  camera varchar(100) NOT NULL DEFAULT '',
  repair_advancepaid decimal(18,4) NOT NULL DEFAULT 0,
  repair_finalpaid decimal(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (repairorder_Id),
  KEY (vouchertype_id, fiscalyear_id, company_id, display_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS repairorder_d (
  repairorderD_id int NOT NULL,
  repairorderM_id int NOT NULL DEFAULT 0,
  repairer_id int NOT NULL DEFAULT 0,
  repair_detail varchar(500) NOT NULL DEFAULT '',
  repair_cost decimal(18,4) NOT NULL DEFAULT 0,
  seq_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (repairorderD_id),
  KEY (repairorderM_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS repairorder_pic (
  repairorderpic_id int NOT NULL,
  repairorder_id int NOT NULL DEFAULT 0,
  pic_filename varchar(255) NOT NULL DEFAULT '',
  original_filename varchar(255) NOT NULL DEFAULT '',
  PRIMARY KEY (repairorderpic_id),
  KEY (repairorder_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Courier shipments (Frm_ShipmentCollection).
ALTER TABLE customers
  ADD COLUMN IF NOT EXISTS customer_email varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS zone_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS API_Key varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS API_Password varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS API_ManualConnected int NOT NULL DEFAULT 0;

CREATE TABLE IF NOT EXISTS couriershipments (
  courierShipment_id int NOT NULL,
  VoucherType_Id int NOT NULL DEFAULT 0,
  fiscalYear_id int NOT NULL DEFAULT 0,
  company_id int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  Display_Id int NOT NULL DEFAULT 0,
  dated datetime NOT NULL DEFAULT '2000-01-01',
  Remarks varchar(500) NOT NULL DEFAULT '',
  shipper_id int NOT NULL DEFAULT 0,
  shipper_name varchar(150) NOT NULL DEFAULT '',
  shipper_phone varchar(100) NOT NULL DEFAULT '',
  shipper_address varchar(255) NOT NULL DEFAULT '',
  shipper_email varchar(150) NOT NULL DEFAULT '',
  shipper_city int NOT NULL DEFAULT 0,
  shipper_cnic varchar(50) NOT NULL DEFAULT '',
  consignee_name varchar(150) NOT NULL DEFAULT '',
  consignee_email varchar(150) NOT NULL DEFAULT '',
  consignee_phone varchar(100) NOT NULL DEFAULT '',
  consignee_phone2 varchar(100) NOT NULL DEFAULT '',
  consignee_address varchar(255) NOT NULL DEFAULT '',
  consignee_city int NOT NULL DEFAULT 0,
  consignee_country int NOT NULL DEFAULT 0,
  CollectedAmount decimal(18,4) NOT NULL DEFAULT 0,
  CollectPacket_Id varchar(100) NOT NULL DEFAULT '',
  CollectPacket_Wt decimal(18,4) NOT NULL DEFAULT 0,
  Product_Description varchar(255) NOT NULL DEFAULT '',
  ShipmentType_Id int NOT NULL DEFAULT 0,
  Pieces decimal(18,4) NOT NULL DEFAULT 0,
  CourierCompany_Id int NOT NULL DEFAULT 0,
  CourierCompany_Wt decimal(18,4) NOT NULL DEFAULT 0,
  StandardCharges decimal(18,4) NOT NULL DEFAULT 0,
  DeliveryCharges decimal(18,4) NOT NULL DEFAULT 0,
  Tax_Percent decimal(18,4) NOT NULL DEFAULT 0,
  Tax_Value decimal(18,4) NOT NULL DEFAULT 0,
  Pickup_Count decimal(18,4) NOT NULL DEFAULT 0,
  PerPickup_Rate decimal(18,4) NOT NULL DEFAULT 0,
  Pickup_Amount decimal(18,4) NOT NULL DEFAULT 0,
  Packing_Charges decimal(18,4) NOT NULL DEFAULT 0,
  CourierTracking_Id varchar(100) NOT NULL DEFAULT '',
  CourierCharges_01 decimal(18,4) NOT NULL DEFAULT 0,
  CourierCharges_02 decimal(18,4) NOT NULL DEFAULT 0,
  CourierCharges_03 decimal(18,4) NOT NULL DEFAULT 0,
  CourierCharges_04 decimal(18,4) NOT NULL DEFAULT 0,
  TrackingDetail text,
  Total_Payable decimal(18,4) NOT NULL DEFAULT 0,
  DeliveryStatus_Id int NOT NULL DEFAULT 0,
  slip_link varchar(500) NOT NULL DEFAULT '',
  Invoice_No int NOT NULL DEFAULT 0,
  Invoice_Date date NOT NULL DEFAULT '1901-01-01',
  receipt_status varchar(100) NOT NULL DEFAULT '',
  receipt_invoice_cheque_no varchar(100) NOT NULL DEFAULT '',
  receipt_invoice_cheque_date date NOT NULL DEFAULT '1901-01-01',
  receipt_payment_method varchar(100) NOT NULL DEFAULT '',
  receipt_message varchar(500) NOT NULL DEFAULT '',
  receipt_slip_link varchar(500) NOT NULL DEFAULT '',
  billing_method varchar(100) NOT NULL DEFAULT '',
  weight_charged decimal(18,4) NOT NULL DEFAULT 0,
  shipment_charges decimal(18,4) NOT NULL DEFAULT 0,
  cash_handling_charges decimal(18,4) NOT NULL DEFAULT 0,
  return_charges decimal(18,4) NOT NULL DEFAULT 0,
  insurance_charges decimal(18,4) NOT NULL DEFAULT 0,
  fuel_surcharge_percentage decimal(18,4) NOT NULL DEFAULT 0,
  fuel_surcharge_amount decimal(18,4) NOT NULL DEFAULT 0,
  gst decimal(18,4) NOT NULL DEFAULT 0,
  gst_amount decimal(18,4) NOT NULL DEFAULT 0,
  net_charges decimal(18,4) NOT NULL DEFAULT 0,
  gross_charges decimal(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (courierShipment_id),
  KEY (VoucherType_Id, fiscalYear_id, company_id, Display_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Complaints (Frm_Complain) and the tables it reads beside them.
ALTER TABLE customers
  ADD COLUMN IF NOT EXISTS display_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS building_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS customer_address1 varchar(255) NOT NULL DEFAULT '';

CREATE TABLE IF NOT EXISTS complain_m (
  complainm_id int NOT NULL,
  vouchertype_id int NOT NULL DEFAULT 0,
  display_id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  companies_id int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  dated datetime NOT NULL DEFAULT '2000-01-01',
  ref_no varchar(100) NOT NULL DEFAULT '',
  customer_id int NOT NULL DEFAULT 0,
  letterhead_id int NOT NULL DEFAULT 0,
  location_id int NOT NULL DEFAULT 0,
  asset_id int NOT NULL DEFAULT 0,
  NatureOfComplain_id int NOT NULL DEFAULT 0,
  ForwardedToTechnician1_id int NOT NULL DEFAULT 0,
  ForwardedToTechnician2_id int NOT NULL DEFAULT 0,
  ForwardedToTechnician_DateTime datetime NOT NULL DEFAULT '2000-01-01',
  Visited int NOT NULL DEFAULT 0,
  Visited_DateTime datetime NOT NULL DEFAULT '2000-01-01',
  Solved int NOT NULL DEFAULT 0,
  Solved_DateTime datetime NOT NULL DEFAULT '2000-01-01',
  HowComplainSolved_Id int NOT NULL DEFAULT 0,
  Priority varchar(50) NOT NULL DEFAULT '',
  ComplainDetail varchar(1000) NOT NULL DEFAULT '',
  ComplainantName varchar(150) NOT NULL DEFAULT '',
  ComplainantMobileNo varchar(100) NOT NULL DEFAULT '',
  ComplainantDesignation varchar(150) NOT NULL DEFAULT '',
  Remarks varchar(500) NOT NULL DEFAULT '',
  PRIMARY KEY (complainm_id),
  KEY (vouchertype_id, fiscalyear_id, companies_id, display_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS complain_natureofcomplains (
  Complain_Id int NOT NULL,
  NatureOfComplain_Id int NOT NULL,
  KEY (Complain_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS complain_technicians (
  Complain_Id int NOT NULL,
  Technician_Id int NOT NULL,
  KEY (Complain_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS complain_maintenanceparam (
  complain_id int NOT NULL,
  Parameter varchar(150) NOT NULL DEFAULT '',
  Value decimal(18,4) NOT NULL DEFAULT 0,
  Unit varchar(50) NOT NULL DEFAULT '',
  Status varchar(50) NOT NULL DEFAULT '',
  seq_id int NOT NULL DEFAULT 0,
  Detail varchar(500) NOT NULL DEFAULT '',
  KEY (complain_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- The SMS queue (sent by another engine).
CREATE TABLE IF NOT EXISTS sms (
  sms_id int NOT NULL,
  number varchar(50) NOT NULL DEFAULT '',
  message text,
  PRIMARY KEY (sms_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- One row: the tick column the complaint list cross-joins.
CREATE TABLE IF NOT EXISTS tmp_selected (
  Selected int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Read beside a complaint: the asset item, the customer's last subscription and receipt.
CREATE TABLE IF NOT EXISTS items (
  item_id int NOT NULL,
  item_name varchar(255) NOT NULL DEFAULT '',
  PRIMARY KEY (item_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS subscribables (
  subscribable_id int NOT NULL,
  subscribable_name varchar(150) NOT NULL DEFAULT '',
  PRIMARY KEY (subscribable_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS subscription_m (
  subscriptionm_id int NOT NULL,
  customer_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (subscriptionm_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS subscription_d (
  subscriptiond_id int NOT NULL,
  subscriptionm_id int NOT NULL DEFAULT 0,
  subscribable_id int NOT NULL DEFAULT 0,
  Subscription_EndingDate datetime NOT NULL DEFAULT '2000-01-01',
  PRIMARY KEY (subscriptiond_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS salereceipt_m (
  SaleReceiptm_id int NOT NULL,
  customer_id int NOT NULL DEFAULT 0,
  Display_id int NOT NULL DEFAULT 0,
  dated datetime NOT NULL DEFAULT '2000-01-01',
  chq_amount decimal(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (SaleReceiptm_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Tenders (Frm_Tender): the costing sheet, its attachments, and the settings it reads.
ALTER TABLE vouchertype_tenders
  ADD COLUMN IF NOT EXISTS Party_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fileattachment_visible int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ftpServer_address varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS currency_vouchertypeid int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS LedgerAccHead_CoaId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS GST_CoaId int NOT NULL DEFAULT 0;

CREATE TABLE IF NOT EXISTS tenders (
  tender_id int NOT NULL,
  vouchertype_id int NOT NULL DEFAULT 0,
  display_id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  company_id int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  dated datetime NOT NULL DEFAULT '2000-01-01',
  tender_no varchar(100) NOT NULL DEFAULT '',
  ref varchar(100) NOT NULL DEFAULT '',
  customer_id int NOT NULL DEFAULT 0,
  coa_id int NOT NULL DEFAULT 0,
  item_detail varchar(1000) NOT NULL DEFAULT '',
  CustomTariffCode varchar(100) NOT NULL DEFAULT '',
  Remarks varchar(500) NOT NULL DEFAULT '',
  CF_Forex decimal(18,4) NOT NULL DEFAULT 0,
  CF_Local decimal(18,4) NOT NULL DEFAULT 0,
  LandedCost decimal(18,4) NOT NULL DEFAULT 0,
  LandedCostExGST decimal(18,4) NOT NULL DEFAULT 0,
  ContractPriceExclGST decimal(18,4) NOT NULL DEFAULT 0,
  EstiCost decimal(18,4) NOT NULL DEFAULT 0,
  EstiFreight decimal(18,4) NOT NULL DEFAULT 0,
  ForexRate decimal(18,4) NOT NULL DEFAULT 0,
  CustomValuation decimal(18,4) NOT NULL DEFAULT 0,
  CustomDuty decimal(18,4) NOT NULL DEFAULT 0,
  SalesTax decimal(18,4) NOT NULL DEFAULT 0,
  ACD decimal(18,4) NOT NULL DEFAULT 0,
  RegDuty decimal(18,4) NOT NULL DEFAULT 0,
  IncomeTax decimal(18,4) NOT NULL DEFAULT 0,
  AddSalesTax decimal(18,4) NOT NULL DEFAULT 0,
  CustomClearing decimal(18,4) NOT NULL DEFAULT 0,
  SuggestedPriceExclGST decimal(18,4) NOT NULL DEFAULT 0,
  ContractPriceInclGST decimal(18,4) NOT NULL DEFAULT 0,
  ContractPriceGST decimal(18,4) NOT NULL DEFAULT 0,
  ExpenseBroughtForward decimal(18,4) NOT NULL DEFAULT 0,
  FundsReceivedBroughtForward decimal(18,4) NOT NULL DEFAULT 0,
  EstiCost_Type varchar(50) NOT NULL DEFAULT '',
  EstiFreight_Type varchar(50) NOT NULL DEFAULT '',
  ForexRate_Type varchar(50) NOT NULL DEFAULT '',
  CustomValuation_Type varchar(50) NOT NULL DEFAULT '',
  CustomDuty_Type varchar(50) NOT NULL DEFAULT '',
  SalesTax_Type varchar(50) NOT NULL DEFAULT '',
  ACD_Type varchar(50) NOT NULL DEFAULT '',
  RegDuty_Type varchar(50) NOT NULL DEFAULT '',
  IncomeTax_Type varchar(50) NOT NULL DEFAULT '',
  AddSalesTax_Type varchar(50) NOT NULL DEFAULT '',
  CustomClearing_Type varchar(50) NOT NULL DEFAULT '',
  SuggestedPriceExclGST_Type varchar(50) NOT NULL DEFAULT '',
  ContractPriceInclGST_Type varchar(50) NOT NULL DEFAULT '',
  PRIMARY KEY (tender_id),
  KEY (vouchertype_id, fiscalyear_id, company_id, display_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS tenders_pic (
  tenderpic_id int NOT NULL,
  tender_id int NOT NULL DEFAULT 0,
  pic_filename varchar(255) NOT NULL DEFAULT '',
  original_filename varchar(255) NOT NULL DEFAULT '',
  PRIMARY KEY (tenderpic_id),
  KEY (tender_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- The chart of accounts as the tender's ledger picker reads it.
CREATE TABLE IF NOT EXISTS coa (
  coa_id int NOT NULL,
  coa_name varchar(255) NOT NULL DEFAULT '',
  head_coaid int NOT NULL DEFAULT 0,
  PRIMARY KEY (coa_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
