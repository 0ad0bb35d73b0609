-- Tables of the trade screens that the harvested schema does not hold yet.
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

-- Every column the trade screens read or write, also where the harvested schema made the table
-- first (then the CREATE above is skipped).
ALTER TABLE customers
  ADD COLUMN IF NOT EXISTS customer_id int NOT NULL,
  ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS customer_name varchar(150) NOT NULL DEFAULT '';
ALTER TABLE hotelroom_trans
  ADD COLUMN IF NOT EXISTS hotelRoomTrans_id int NOT NULL,
  ADD COLUMN IF NOT EXISTS VoucherType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalYear_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS company_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Owner_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Display_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS dated datetime NOT NULL DEFAULT '2000-01-01',
  ADD COLUMN IF NOT EXISTS Remarks varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS TravelAgent_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Hotel_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Party_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS RoomType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS RoomQty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS RoomDays decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS RoomRate decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS RoomAmount decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Stay_From datetime NOT NULL DEFAULT '2000-01-01',
  ADD COLUMN IF NOT EXISTS Stay_Upto datetime NOT NULL DEFAULT '2000-01-01',
  ADD COLUMN IF NOT EXISTS Guest_Name varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Guest_Number varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ConfirmationCode varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Destination varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Vehicle varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Driver_Name varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Driver_Number varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS currency_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Detail text;
ALTER TABLE contract
  ADD COLUMN IF NOT EXISTS contract_id int NOT NULL,
  ADD COLUMN IF NOT EXISTS VoucherType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Display_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Owner_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalYear_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS company_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Party_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Contracted_Weight decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Contracted_Rate decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Remarks varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS dated datetime NOT NULL DEFAULT '2000-01-01';
ALTER TABLE contract_pic
  ADD COLUMN IF NOT EXISTS contractpic_id int NOT NULL,
  ADD COLUMN IF NOT EXISTS contract_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS pic_filename varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS original_filename varchar(255) NOT NULL DEFAULT '';
ALTER TABLE repairorder
  ADD COLUMN IF NOT EXISTS repairorder_Id int NOT NULL,
  ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS company_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Owner_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS display_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS dated datetime NOT NULL DEFAULT '2000-01-01',
  ADD COLUMN IF NOT EXISTS ref varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS customer_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS customer_name varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS customer_cell varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS repair_estimate decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ProductName varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Processor varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ram varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS hdd varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS dvd varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS casing varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS battery varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS scratches varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS damage varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS problem varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wifi varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS lcd_repairing varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS charger varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS laptop_bag varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS RO_No int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS RO_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ro_Dated datetime NOT NULL DEFAULT '2000-01-01',
  ADD COLUMN IF NOT EXISTS camera varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS repair_advancepaid decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS repair_finalpaid decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE repairorder_d
  ADD COLUMN IF NOT EXISTS repairorderD_id int NOT NULL,
  ADD COLUMN IF NOT EXISTS repairorderM_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS repairer_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS repair_detail varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS repair_cost decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS seq_id int NOT NULL DEFAULT 0;
ALTER TABLE repairorder_pic
  ADD COLUMN IF NOT EXISTS repairorderpic_id int NOT NULL,
  ADD COLUMN IF NOT EXISTS repairorder_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS pic_filename varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS original_filename varchar(255) NOT NULL DEFAULT '';
ALTER TABLE couriershipments
  ADD COLUMN IF NOT EXISTS courierShipment_id int NOT NULL,
  ADD COLUMN IF NOT EXISTS VoucherType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalYear_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS company_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Owner_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Display_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS dated datetime NOT NULL DEFAULT '2000-01-01',
  ADD COLUMN IF NOT EXISTS Remarks varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS shipper_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS shipper_name varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS shipper_phone varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS shipper_address varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS shipper_email varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS shipper_city int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS shipper_cnic varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS consignee_name varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS consignee_email varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS consignee_phone varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS consignee_phone2 varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS consignee_address varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS consignee_city int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS consignee_country int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS CollectedAmount decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS CollectPacket_Id varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS CollectPacket_Wt decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Product_Description varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ShipmentType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Pieces decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS CourierCompany_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS CourierCompany_Wt decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS StandardCharges decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS DeliveryCharges decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Tax_Percent decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Tax_Value decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Pickup_Count decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS PerPickup_Rate decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Pickup_Amount decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Packing_Charges decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS CourierTracking_Id varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS CourierCharges_01 decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS CourierCharges_02 decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS CourierCharges_03 decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS CourierCharges_04 decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS TrackingDetail text,
  ADD COLUMN IF NOT EXISTS Total_Payable decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS DeliveryStatus_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS slip_link varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Invoice_No int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Invoice_Date date NOT NULL DEFAULT '1901-01-01',
  ADD COLUMN IF NOT EXISTS receipt_status varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS receipt_invoice_cheque_no varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS receipt_invoice_cheque_date date NOT NULL DEFAULT '1901-01-01',
  ADD COLUMN IF NOT EXISTS receipt_payment_method varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS receipt_message varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS receipt_slip_link varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS billing_method varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS weight_charged decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS shipment_charges decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS cash_handling_charges decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS return_charges decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS insurance_charges decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fuel_surcharge_percentage decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fuel_surcharge_amount decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS gst decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS gst_amount decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS net_charges decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS gross_charges decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE complain_m
  ADD COLUMN IF NOT EXISTS complainm_id int NOT NULL,
  ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS display_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Owner_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS dated datetime NOT NULL DEFAULT '2000-01-01',
  ADD COLUMN IF NOT EXISTS ref_no varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS customer_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS letterhead_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS location_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS asset_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS NatureOfComplain_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ForwardedToTechnician1_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ForwardedToTechnician2_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ForwardedToTechnician_DateTime datetime NOT NULL DEFAULT '2000-01-01',
  ADD COLUMN IF NOT EXISTS Visited int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Visited_DateTime datetime NOT NULL DEFAULT '2000-01-01',
  ADD COLUMN IF NOT EXISTS Solved int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Solved_DateTime datetime NOT NULL DEFAULT '2000-01-01',
  ADD COLUMN IF NOT EXISTS HowComplainSolved_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Priority varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ComplainDetail varchar(1000) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ComplainantName varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ComplainantMobileNo varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ComplainantDesignation varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Remarks varchar(500) NOT NULL DEFAULT '';
ALTER TABLE complain_natureofcomplains
  ADD COLUMN IF NOT EXISTS Complain_Id int NOT NULL,
  ADD COLUMN IF NOT EXISTS NatureOfComplain_Id int NOT NULL;
ALTER TABLE complain_technicians
  ADD COLUMN IF NOT EXISTS Complain_Id int NOT NULL,
  ADD COLUMN IF NOT EXISTS Technician_Id int NOT NULL;
ALTER TABLE complain_maintenanceparam
  ADD COLUMN IF NOT EXISTS complain_id int NOT NULL,
  ADD COLUMN IF NOT EXISTS Parameter varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Value decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Unit varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Status varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS seq_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Detail varchar(500) NOT NULL DEFAULT '';
ALTER TABLE sms
  ADD COLUMN IF NOT EXISTS sms_id int NOT NULL,
  ADD COLUMN IF NOT EXISTS number varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS message text;
ALTER TABLE tmp_selected
  ADD COLUMN IF NOT EXISTS Selected int NOT NULL DEFAULT 0;
ALTER TABLE items
  ADD COLUMN IF NOT EXISTS item_id int NOT NULL,
  ADD COLUMN IF NOT EXISTS item_name varchar(255) NOT NULL DEFAULT '';
ALTER TABLE subscribables
  ADD COLUMN IF NOT EXISTS subscribable_id int NOT NULL,
  ADD COLUMN IF NOT EXISTS subscribable_name varchar(150) NOT NULL DEFAULT '';
ALTER TABLE subscription_m
  ADD COLUMN IF NOT EXISTS subscriptionm_id int NOT NULL,
  ADD COLUMN IF NOT EXISTS customer_id int NOT NULL DEFAULT 0;
ALTER TABLE subscription_d
  ADD COLUMN IF NOT EXISTS subscriptiond_id int NOT NULL,
  ADD COLUMN IF NOT EXISTS subscriptionm_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS subscribable_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Subscription_EndingDate datetime NOT NULL DEFAULT '2000-01-01';
ALTER TABLE salereceipt_m
  ADD COLUMN IF NOT EXISTS SaleReceiptm_id int NOT NULL,
  ADD COLUMN IF NOT EXISTS customer_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Display_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS dated datetime NOT NULL DEFAULT '2000-01-01',
  ADD COLUMN IF NOT EXISTS chq_amount decimal(18,4) NOT NULL DEFAULT 0;
ALTER TABLE tenders
  ADD COLUMN IF NOT EXISTS tender_id int NOT NULL,
  ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS display_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS company_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Owner_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS dated datetime NOT NULL DEFAULT '2000-01-01',
  ADD COLUMN IF NOT EXISTS tender_no varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ref varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS customer_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS coa_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS item_detail varchar(1000) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS CustomTariffCode varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Remarks varchar(500) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS CF_Forex decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS CF_Local decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS LandedCost decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS LandedCostExGST decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ContractPriceExclGST decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS EstiCost decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS EstiFreight decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ForexRate decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS CustomValuation decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS CustomDuty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS SalesTax decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ACD decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS RegDuty decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS IncomeTax decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS AddSalesTax decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS CustomClearing decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS SuggestedPriceExclGST decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ContractPriceInclGST decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ContractPriceGST decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ExpenseBroughtForward decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS FundsReceivedBroughtForward decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS EstiCost_Type varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS EstiFreight_Type varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ForexRate_Type varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS CustomValuation_Type varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS CustomDuty_Type varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS SalesTax_Type varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ACD_Type varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS RegDuty_Type varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS IncomeTax_Type varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS AddSalesTax_Type varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS CustomClearing_Type varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS SuggestedPriceExclGST_Type varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ContractPriceInclGST_Type varchar(50) NOT NULL DEFAULT '';
ALTER TABLE tenders_pic
  ADD COLUMN IF NOT EXISTS tenderpic_id int NOT NULL,
  ADD COLUMN IF NOT EXISTS tender_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS pic_filename varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS original_filename varchar(255) NOT NULL DEFAULT '';
ALTER TABLE coa
  ADD COLUMN IF NOT EXISTS coa_id int NOT NULL,
  ADD COLUMN IF NOT EXISTS coa_name varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS head_coaid int NOT NULL DEFAULT 0;

-- Vehicle calibration charts (Frm_Veh_CalibrationChart): the screen stores the place and the
-- reference of a calibration as text; attachments; its settings.
ALTER TABLE veh_calibration_chart
  MODIFY COLUMN Calibration_At varchar(255) NOT NULL DEFAULT '',
  MODIFY COLUMN Calibration_Ref varchar(255) NOT NULL DEFAULT '';
ALTER TABLE veh_calibration_chart_pic
  ADD COLUMN IF NOT EXISTS veh_calibration_chart_pic_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS pic_filename varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS original_filename varchar(255) NOT NULL DEFAULT '';
ALTER TABLE vouchertype_vehcalibrationchart
  ADD COLUMN IF NOT EXISTS ftpServer_address varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS vehicle_vouchertypeid int NOT NULL DEFAULT 0;

-- Vehicles (Frm_Vehicles): the vehicle card the invoice screens read, its attachments, settings.
ALTER TABLE vehicle
  ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Display_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Owner_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Category varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Chassis varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Engine varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Engine_Capacity varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Cylinders varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS HorsePower varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Tyres varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Registered_In varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Loading_Capacity varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Reg_Book_Stat varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Ownership_Name varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Ownership_Address varchar(255) NOT NULL DEFAULT '';
CREATE TABLE IF NOT EXISTS vehicle_pic (
  vehiclepic_id int NOT NULL,
  vehicle_id int NOT NULL DEFAULT 0,
  pic_filename varchar(255) NOT NULL DEFAULT '',
  original_filename varchar(255) NOT NULL DEFAULT '',
  PRIMARY KEY (vehiclepic_id),
  KEY (vehicle_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE vouchertype_veh
  ADD COLUMN IF NOT EXISTS ftpServer_address varchar(255) NOT NULL DEFAULT '';

-- Beam inward (Frm_BeamInward) and its settings.
ALTER TABLE vouchertype_beaminward
  ADD COLUMN IF NOT EXISTS PartyVouchertype_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS BeamVoucherType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS PrintType_Id int NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS beaminward (
  beaminward_id int NOT NULL,
  vouchertype_id int NOT NULL DEFAULT 0,
  display_id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  company_id int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  dated datetime NOT NULL DEFAULT '2000-01-01',
  party_id int NOT NULL DEFAULT 0,
  beam_id int NOT NULL DEFAULT 0,
  beam_width decimal(18,4) NOT NULL DEFAULT 0,
  beam_weight decimal(18,4) NOT NULL DEFAULT 0,
  beam_qty decimal(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (beaminward_id),
  KEY (vouchertype_id, fiscalyear_id, company_id, display_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Yarn inward (Frm_YarnInward) and its settings.
ALTER TABLE vouchertype_yarninward
  ADD COLUMN IF NOT EXISTS PartyVouchertype_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS YarnVoucherType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS BrandVoucherType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS UnitReadOnly_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS PrintType_Id int NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS yarninward (
  yarninward_id int NOT NULL,
  vouchertype_id int NOT NULL DEFAULT 0,
  display_id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  company_id int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  dated datetime NOT NULL DEFAULT '2000-01-01',
  party_id int NOT NULL DEFAULT 0,
  yarn_id int NOT NULL DEFAULT 0,
  brand_id int NOT NULL DEFAULT 0,
  unit_id int NOT NULL DEFAULT 0,
  cone_wt decimal(18,4) NOT NULL DEFAULT 0,
  bag_packing decimal(18,4) NOT NULL DEFAULT 0,
  bags decimal(18,4) NOT NULL DEFAULT 0,
  total_weight decimal(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (yarninward_id),
  KEY (vouchertype_id, fiscalyear_id, company_id, display_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Sizing work orders (Frm_SizingWorkOrder): a beam inward and a yarn inward sized for a party.
ALTER TABLE vouchertype_sizingworkorder
  ADD COLUMN IF NOT EXISTS PartyVouchertype_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS YarnInwardVoucherType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS BeamInwardVoucherType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS PrintType_Id int NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS sizingworkorder (
  sizingworkorder_id int NOT NULL,
  vouchertype_id int NOT NULL DEFAULT 0,
  display_id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  company_id int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  dated datetime NOT NULL DEFAULT '2000-01-01',
  party_id int NOT NULL DEFAULT 0,
  beaminward_id int NOT NULL DEFAULT 0,
  yarninward_id int NOT NULL DEFAULT 0,
  sizing_length decimal(18,4) NOT NULL DEFAULT 0,
  sizing_ends decimal(18,4) NOT NULL DEFAULT 0,
  sizing_width decimal(18,4) NOT NULL DEFAULT 0,
  beam_qty decimal(18,4) NOT NULL DEFAULT 0,
  yarn_required decimal(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (sizingworkorder_id),
  KEY (vouchertype_id, fiscalyear_id, company_id, display_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Sizing orders (Frm_SizingOrder): its settings row and its orders. The screen is registered in
-- vouchertype_sizingworkorder (a table Open_Voucher searches) and reads its settings from
-- vouchertype_sizingorder by its own vouchertype id.
ALTER TABLE vouchertype_sizingorder
  ADD COLUMN IF NOT EXISTS RequiredQuality_Caption varchar(100) NOT NULL DEFAULT 'Required Quality',
  ADD COLUMN IF NOT EXISTS RequiredQuality_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS YarnBrand_Caption varchar(100) NOT NULL DEFAULT 'Yarn Brand',
  ADD COLUMN IF NOT EXISTS YarnBrand_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS YarnCount_Caption varchar(100) NOT NULL DEFAULT 'Yarn Count',
  ADD COLUMN IF NOT EXISTS YarnCount_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS YarnType_Caption varchar(100) NOT NULL DEFAULT 'Yarn Type',
  ADD COLUMN IF NOT EXISTS YarnType_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS YarnBags_Caption varchar(100) NOT NULL DEFAULT 'Yarn Bags',
  ADD COLUMN IF NOT EXISTS YarnBags_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS ConesInAbag_Caption varchar(100) NOT NULL DEFAULT 'Cones In a Bag',
  ADD COLUMN IF NOT EXISTS ConesInAbag_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS BeamSpace_Caption varchar(100) NOT NULL DEFAULT 'Beam Space',
  ADD COLUMN IF NOT EXISTS BeamSpace_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS BeamBrand_Caption varchar(100) NOT NULL DEFAULT 'Beam Brand',
  ADD COLUMN IF NOT EXISTS BeamBrand_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS BagsUseInWarping_Caption varchar(100) NOT NULL DEFAULT 'Bags Used in Warping',
  ADD COLUMN IF NOT EXISTS BagsUseInWarping_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS Ends_Caption varchar(100) NOT NULL DEFAULT 'Ends',
  ADD COLUMN IF NOT EXISTS Ends_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS ConeLength_Caption varchar(100) NOT NULL DEFAULT 'Cone Length',
  ADD COLUMN IF NOT EXISTS ConeLength_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS WarpingBeam_Caption varchar(100) NOT NULL DEFAULT 'Warping Beam',
  ADD COLUMN IF NOT EXISTS WarpingBeam_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS WarpingLength_Caption varchar(100) NOT NULL DEFAULT 'Warping Length',
  ADD COLUMN IF NOT EXISTS WarpingLength_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS RequiredSizedBeam_Caption varchar(100) NOT NULL DEFAULT 'Required Sized Beam',
  ADD COLUMN IF NOT EXISTS RequiredSizedBeam_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS RequiredLengthPerBeam_Caption varchar(100) NOT NULL DEFAULT 'Required Length Per Beam',
  ADD COLUMN IF NOT EXISTS RequiredLengthPerBeam_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS YarnWeight_Caption varchar(100) NOT NULL DEFAULT 'Yarn Weight',
  ADD COLUMN IF NOT EXISTS YarnWeight_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS NavigationBar_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS StartupTab_Name varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ShowResult_Auto int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS AutoRefreshAfterDataManipulation int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS PrintType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Party_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS YarnBrand_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS YarnCount_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS YarnType_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS BeamBrand_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS YarnBagsEqualunit_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ConesInAbagEqualunit_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS BeamSpaceEqualunit_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS BagsUseInWarpingEqualunit_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ConeLengthEqualunit_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS WarpingBeamEqualunit_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS WarpingLengthEqualunit_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS RequiredSizedBeamEqualunit_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS RequiredLengthPerBeamEqualunit_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS YarnWeightEqualunit_id int NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS sizingorder (
  sizingorder_id int NOT NULL,
  vouchertype_id int NOT NULL DEFAULT 0,
  display_id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  company_id int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  dated datetime NOT NULL DEFAULT '2000-01-01',
  ref varchar(100) NOT NULL DEFAULT '',
  customer_id int NOT NULL DEFAULT 0,
  RequiredQuality varchar(255) NOT NULL DEFAULT '',
  Ends decimal(18,4) NOT NULL DEFAULT 0,
  Remarks varchar(500) NOT NULL DEFAULT '',
  YarnBrand_Id int NOT NULL DEFAULT 0,
  YarnCount_Id int NOT NULL DEFAULT 0,
  YarnType_Id int NOT NULL DEFAULT 0,
  BeamBrand_Id int NOT NULL DEFAULT 0,
  YarnBags decimal(18,4) NOT NULL DEFAULT 0,
  YarnBags_Unit int NOT NULL DEFAULT 0,
  ConesInAbag decimal(18,4) NOT NULL DEFAULT 0,
  ConesInAbag_Unit int NOT NULL DEFAULT 0,
  BeamSpace decimal(18,4) NOT NULL DEFAULT 0,
  BeamSpace_Unit int NOT NULL DEFAULT 0,
  BagsUseInWarping decimal(18,4) NOT NULL DEFAULT 0,
  BagsUseInWarping_Unit int NOT NULL DEFAULT 0,
  ConeLength decimal(18,4) NOT NULL DEFAULT 0,
  ConeLength_Unit int NOT NULL DEFAULT 0,
  WarpingBeam decimal(18,4) NOT NULL DEFAULT 0,
  WarpingBeam_Unit int NOT NULL DEFAULT 0,
  WarpingLength decimal(18,4) NOT NULL DEFAULT 0,
  WarpingLength_Unit int NOT NULL DEFAULT 0,
  RequiredSizedBeam decimal(18,4) NOT NULL DEFAULT 0,
  RequiredSizedBeam_Unit int NOT NULL DEFAULT 0,
  RequiredLengthPerBeam decimal(18,4) NOT NULL DEFAULT 0,
  RequiredLengthPerBeam_Unit int NOT NULL DEFAULT 0,
  YarnWeight decimal(18,4) NOT NULL DEFAULT 0,
  YarnWeight_Unit int NOT NULL DEFAULT 0,
  PRIMARY KEY (sizingorder_id),
  KEY (vouchertype_id, fiscalyear_id, company_id, display_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Rice stock transfer (Frm_StockTransferRice): the columns its save writes, its settings.
ALTER TABLE transferrice
  ADD COLUMN IF NOT EXISTS VoucherType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Owner_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS company_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS dated datetime NOT NULL DEFAULT '2000-01-01';
ALTER TABLE vouchertype_transferrice
  ADD COLUMN IF NOT EXISTS fileattachment_visible int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ftpServer_address varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Article_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS PackingMaterial_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Crop_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Brand_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Location_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS PrintType_Id int NOT NULL DEFAULT 0;

-- Rice purchases (Frm_PurchaseRice): the columns its save writes and the purchase report reads.
CREATE TABLE IF NOT EXISTS purchaserice (
  purchaserice_id int NOT NULL,
  vouchertype_id int NOT NULL DEFAULT 0,
  display_id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  company_id int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  dated datetime NOT NULL DEFAULT '2000-01-01',
  gp_no varchar(255) NOT NULL DEFAULT '',
  vehicle_no varchar(255) NOT NULL DEFAULT '',
  blt_no varchar(255) NOT NULL DEFAULT '',
  remarks varchar(255) NOT NULL DEFAULT '',
  freightpaidby_id int NOT NULL DEFAULT 0,
  paymentterm_id int NOT NULL DEFAULT 0,
  crop_id int NOT NULL DEFAULT 0,
  location_id int NOT NULL DEFAULT 0,
  brand_id int NOT NULL DEFAULT 0,
  supplier_id int NOT NULL DEFAULT 0,
  commissionagent_id int NOT NULL DEFAULT 0,
  labourcontractor_id int NOT NULL DEFAULT 0,
  unloadingcontractor_id int NOT NULL DEFAULT 0,
  otherchargescontractor_id int NOT NULL DEFAULT 0,
  article_id int NOT NULL DEFAULT 0,
  emptybag_articleid int NOT NULL DEFAULT 0,
  freight_amount decimal(18,4) NOT NULL DEFAULT 0,
  commission_amount decimal(18,4) NOT NULL DEFAULT 0,
  labour_amount decimal(18,4) NOT NULL DEFAULT 0,
  unloading_amount decimal(18,4) NOT NULL DEFAULT 0,
  otherservices_amount decimal(18,4) NOT NULL DEFAULT 0,
  bags decimal(18,4) NOT NULL DEFAULT 0,
  bag_packing decimal(18,4) NOT NULL DEFAULT 0,
  gross_weight decimal(18,4) NOT NULL DEFAULT 0,
  bag_weight decimal(18,4) NOT NULL DEFAULT 0,
  net_weight decimal(18,4) NOT NULL DEFAULT 0,
  net_weight_mnd decimal(18,4) NOT NULL DEFAULT 0,
  article_rate decimal(18,4) NOT NULL DEFAULT 0,
  article_amount decimal(18,4) NOT NULL DEFAULT 0,
  bag_rate decimal(18,4) NOT NULL DEFAULT 0,
  bag_amount decimal(18,4) NOT NULL DEFAULT 0,
  net_amount decimal(18,4) NOT NULL DEFAULT 0,
  weighbridge_charges decimal(18,4) NOT NULL DEFAULT 0,
  brokery decimal(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (purchaserice_id),
  KEY (vouchertype_id, fiscalyear_id, company_id, display_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS purchaserice_pic (
  purchaserice_pic_id int NOT NULL,
  purchaserice_id int NOT NULL DEFAULT 0,
  pic_filename varchar(255) NOT NULL DEFAULT '',
  original_filename varchar(255) NOT NULL DEFAULT '',
  PRIMARY KEY (purchaserice_pic_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Shipments: our invoice numbers are counted on (NextAvailableID) and an unbilled shipment
-- holds 0 (Frm_ShipmentCollection.ChargesAndInvoices.vb).
ALTER TABLE couriershipments MODIFY COLUMN Invoice_No int NOT NULL DEFAULT 0;

-- Columns of the harvested tables that clash with what the trade screens write and read: the
-- hotel/transport screens and repair orders read the party's name under the aliases `Party` and
-- `cust_name` next to `table.*`, where a column of that name hid it; the shipment's Packet Id is
-- the text a user types ("ORD-9002"); the parties' settings row is read as an Integer
-- (Multidimensional_Address: '' stopped the complaint screen at its opening).
ALTER TABLE hotelroom_trans DROP COLUMN IF EXISTS Party;
ALTER TABLE repairorder DROP COLUMN IF EXISTS cust_name;
ALTER TABLE couriershipments MODIFY COLUMN CollectPacket_Id varchar(100) NOT NULL DEFAULT '';
ALTER TABLE vouchertype_cust MODIFY COLUMN Multidimensional_Address int NOT NULL DEFAULT 0;
