-- Seed of the trade screens: vouchertype ids 500-599.
-- 500-549 screens, 550-599 the lists (customer_type / customers kinds) they pick from.

INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (500, 'Hotel Services', 10, 0, 1, 500),
 (501, 'Transport Services', 10, 0, 1, 501),
 (502, 'Shipments', 10, 0, 1, 502),
 (503, 'Complaints', 10, 0, 1, 503),
 (504, 'Repair Orders', 10, 0, 1, 504),
 (505, 'Repair Bills', 10, 0, 1, 505),
 (506, 'Tenders', 10, 0, 1, 506),
 (507, 'Purchase Contracts', 10, 0, 1, 507),
 (555, 'Repairers', 3, 0, 1, 555),
 (556, 'Shipment Types', 2, 0, 1, 556),
 (557, 'Courier Companies', 3, 0, 1, 557),
 (558, 'Delivery Status', 2, 0, 1, 558),
 (559, 'Cities', 2, 0, 1, 559),
 (560, 'Countries', 2, 0, 1, 560),
 (561, 'Distance Bands', 2, 0, 1, 561),
 (562, 'Shippers', 3, 0, 1, 562),
 (563, 'Nature of Complaints', 2, 0, 1, 563),
 (564, 'Technicians', 3, 0, 1, 564),
 (565, 'How Complaints Solved', 2, 0, 1, 565),
 (566, 'Buildings', 2, 0, 1, 566),
 (508, 'Yarn Inward', 10, 0, 1, 508),
 (512, 'Sizing Work Orders', 10, 0, 1, 512),
 (513, 'Sizing Orders', 10, 0, 1, 513),
 (520, 'Rice Stock Transfer', 10, 0, 1, 520),
 (521, 'Rice Purchase', 10, 0, 1, 521),
 (578, 'Commission Agents', 3, 0, 1, 578),
 (579, 'Contractors', 3, 0, 1, 579),
 (573, 'Crops', 2, 0, 1, 573),
 (574, 'Rice Brands', 2, 0, 1, 574),
 (575, 'Rice Articles', 2, 0, 1, 575),
 (576, 'Packing Material', 2, 0, 1, 576),
 (577, 'Godowns', 2, 0, 1, 577),
 (570, 'Yarn Counts', 2, 0, 1, 570),
 (571, 'Yarn Types', 2, 0, 1, 571),
 (572, 'Beam Brands', 2, 0, 1, 572),
 (509, 'Beam Inward', 10, 0, 1, 509),
 (569, 'Yarn Brands', 2, 0, 1, 569),
 (510, 'Vehicles', 10, 0, 1, 510),
 (567, 'Beams', 2, 0, 1, 567),
 (568, 'Yarns', 2, 0, 1, 568),
 (511, 'Vehicle Calibration Charts', 10, 0, 1, 511),
 (550, 'Travel Agents', 3, 0, 1, 550),
 (551, 'Trade Parties', 3, 0, 1, 551),
 (552, 'Hotels', 2, 0, 1, 552),
 (553, 'Room Types', 2, 0, 1, 553),
 (554, 'Currencies', 2, 0, 1, 554);

INSERT INTO vouchertype_traveltrans (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  CurrencyVoucherType_Id, FinancialEntries, Party_Visible, Party_VouchertypeId, PrintType_Id, TransPositive,
  TravelAgent_visible, TravelAgent_VoucherTypeId, Hotel_VoucherTypeId, RoomType_VouchertypeId) VALUES
 (500, 1, 1, 'Frm_HotelService_Trans', '', 554, 0, 1, 551, 1, 1, 1, 550, 552, 553),
 (501, 1, 1, 'Frm_TransportService_Trans', '', 554, 0, 1, 551, 1, 1, 1, 550, 0, 0);

INSERT INTO vouchertype_contract (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  fileattachment_visible, FinancialEntries, ftpServer_address, Party_VoucherTypeId) VALUES
 (507, 1, 1, 'Frm_PurchaseContract', '', 1, 0, '', 551);

-- Repair orders (role 1, printed as the repair order) and repair bills (role 2, against an order).
INSERT INTO vouchertype_repairorder (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  fileattachment_visible, FinancialEntries, ftpServer_address, Location_VoucherTypeId, Party_VoucherTypeId, PrintType_Id,
  QtyPositive, Repairer_Enabled, Repairer_VoucherTypeId, RO_VoucherTypeId, Role_Id) VALUES
 (504, 1, 1, 'Frm_RepairOrder', '', 1, 0, '', 101, 551, 1, 1, 1, 555, 504, 1),
 (505, 1, 1, 'Frm_RepairOrder', '', 1, 0, '', 101, 551, 2, 1, 1, 555, 504, 2);

INSERT INTO vouchertype_couriershipments (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  CityProvince_VouchertypeId, Country_VouchertypeId, CourierCompany_VoucherTypeId, CurrencyVoucherType_Id,
  DeliveryStatus_VoucherTypeId, FinancialEntries, GeoDist_VoucherType_Id, PrintType_Id, Shipmenttype_VouchertypeId,
  Shipper_VouchertypeId, TransPositive) VALUES
 (502, 1, 1, 'Frm_ShipmentCollection', '', 559, 560, 557, 554, 558, 0, 561, 1, 556, 562, 1);

INSERT INTO vouchertype_complain (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  BaseComplain_VoucherTypeId, BuildingVoucherType_Id, ComplainRole_Id, HowComplainSolvedVouchertype_Id, LetterHeadEnabled,
  LocationEnabled, LocationVoucherType_Id, NatureOfComplainEnabled, NatureOfComplainVoucherType_Id, Party_VoucherTypeId,
  PrintType_Id, TechnicianEnabled, TechnicianVoucherType_Id) VALUES
 (503, 1, 1, 'Frm_Complain', '', 503, 566, 0, 565, 1, 1, 101, 1, 563, 551, 1, 1, 564);

-- tmp_selected holds one row (the finance seed may have put it there already).
INSERT INTO tmp_selected (Selected) SELECT 0 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM tmp_selected);

INSERT INTO vouchertype_tenders (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  Party_VoucherTypeId, fileattachment_visible, ftpServer_address, currency_vouchertypeid, LedgerAccHead_CoaId, GST_CoaId) VALUES
 (506, 1, 1, 'Frm_Tender', '', 551, 1, '', 554, 0, 0);

INSERT INTO vouchertype_vehcalibrationchart (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  ftpServer_address, vehicle_vouchertypeid) VALUES
 (511, 1, 1, 'Frm_Veh_CalibrationChart', '', '', 510);

INSERT INTO vouchertype_veh (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name, ftpServer_address) VALUES
 (510, 1, 1, 'Frm_Vehicles', '', '');

INSERT INTO vouchertype_beaminward (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  PartyVouchertype_Id, BeamVoucherType_Id, PrintType_Id) VALUES
 (509, 1, 1, 'Frm_BeamInward', '', 551, 567, 1);

INSERT INTO vouchertype_yarninward (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  PartyVouchertype_Id, YarnVoucherType_Id, BrandVoucherType_Id, UnitReadOnly_Id, PrintType_Id) VALUES
 (508, 1, 1, 'Frm_YarnInward', '', 551, 568, 569, 0, 1);

INSERT INTO vouchertype_sizingworkorder (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  PartyVouchertype_Id, YarnInwardVoucherType_Id, BeamInwardVoucherType_Id, PrintType_Id) VALUES
 (512, 1, 1, 'Frm_SizingWorkOrder', '', 551, 508, 509, 1);

-- Sizing orders open through a table Open_Voucher searches (vouchertype_sizingworkorder) and read
-- their settings from vouchertype_sizingorder.
INSERT INTO vouchertype_sizingworkorder (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name) VALUES
 (513, 1, 1, 'Frm_SizingOrder', '');
INSERT INTO vouchertype_sizingorder (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  PrintType_Id, Party_VoucherTypeId, YarnBrand_VoucherTypeId, YarnCount_VoucherTypeId, YarnType_VoucherTypeId, BeamBrand_VoucherTypeId) VALUES
 (513, 1, 1, 'Frm_SizingOrder', '', 1, 551, 569, 570, 571, 572);

INSERT INTO vouchertype_transferrice (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  fileattachment_visible, ftpServer_address, Article_VoucherTypeId, PackingMaterial_VoucherTypeId, Crop_VoucherTypeId,
  Brand_VoucherTypeId, Location_VoucherTypeId, PrintType_Id) VALUES
 (520, 1, 1, 'Frm_StockTransferRice', '', 0, '', 575, 576, 573, 574, 577, 1);

INSERT INTO vouchertype_purchaserice (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  Article_VoucherTypeId, Brand_VoucherTypeId, CommissionAgent_VoucherTypeId, Crop_VoucherTypeId, fileattachment_visible,
  FinancialEntries, ftpServer_address, LabourContractor_VoucherTypeId, Location_VoucherTypeId, OtherServicesCont_VoucherTypeId,
  PackingMaterial_VoucherTypeId, Party_VoucherTypeId, UnloadingContractor_VoucherTypeId, Weighbridge_VoucherTypeId) VALUES
 (521, 1, 1, 'Frm_PurchaseRice', '', 575, 574, '578', 573, 1, 0, '', '579', 577, '579', 576, 551, '579', '579');

-- Lookup rows the screens need to be usable: currencies, hotels, room types.
INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           defa, fiscalyear_id, company_id, owner_Id, ispostable) VALUES
 (5001, 554, 1, 'PKR', 'PKR', 1, 1, 1, 1, 1),
 (5002, 554, 2, 'USD', 'USD', 0, 1, 1, 1, 1),
 (5011, 552, 1, 'H1', 'Pearl Hotel', 0, 1, 1, 1, 1),
 (5012, 552, 2, 'H2', 'Grand Hotel', 0, 1, 1, 1, 1),
 (5021, 553, 1, 'SGL', 'Single Room', 0, 1, 1, 1, 1),
 (5022, 553, 2, 'DBL', 'Double Room', 0, 1, 1, 1, 1),
 (5031, 556, 1, 'OVN', 'Overnight', 0, 1, 1, 1, 1),
 (5032, 556, 2, 'DTD', 'Detain', 0, 1, 1, 1, 1),
 (5041, 558, 1, 'BKD', 'Consignment Booked', 0, 1, 1, 1, 1),
 (5042, 558, 2, 'DLV', 'Delivered', 0, 1, 1, 1, 1),
 (5043, 558, 3, 'RTN', 'Returned', 0, 1, 1, 1, 1),
 (5051, 559, 1, 'KHI', 'Karachi', 0, 1, 1, 1, 1),
 (5052, 559, 2, 'LHE', 'Lahore', 0, 1, 1, 1, 1),
 (5061, 560, 1, 'PK', 'Pakistan', 0, 1, 1, 1, 1),
 (5071, 563, 1, 'NPW', 'No power', 0, 1, 1, 1, 1),
 (5072, 563, 2, 'NSE', 'Noise', 0, 1, 1, 1, 1),
 (5081, 565, 1, 'PND', 'Pending', 0, 1, 1, 1, 1),
 (5082, 565, 2, 'RPL', 'Part replaced', 0, 1, 1, 1, 1),
 (5091, 566, 1, 'B1', 'Tower A', 0, 1, 1, 1, 1),
 (5101, 569, 1, 'KHT', 'Kohinoor', 0, 1, 1, 1, 1),
 (5111, 570, 1, '20S', '20s', 0, 1, 1, 1, 1),
 (5121, 571, 1, 'CTN', 'Cotton', 0, 1, 1, 1, 1),
 (5131, 572, 1, 'STD', 'Standard Beam', 0, 1, 1, 1, 1),
 (5141, 573, 1, 'C26', 'Crop 2026', 0, 1, 1, 1, 1),
 (5151, 574, 1, 'GLD', 'Golden', 0, 1, 1, 1, 1),
 (5161, 577, 1, 'G1', 'Godown One', 0, 1, 1, 1, 1),
 (5162, 577, 2, 'G2', 'Godown Two', 0, 1, 1, 1, 1);

-- Rights of admin (user 1): right_id = vouchertype_id*100 + accesstype_id.
INSERT INTO rights (right_id, user_id, module_id, accesstype_id)
SELECT v.vouchertype_id * 100 + a.accesstype_id, 1, v.vouchertype_id, a.accesstype_id
FROM vouchertype v JOIN access_types a ON a.accesstype_id IN (1, 2, 3, 4, 5, 6, 7, 9)
WHERE v.vouchertype_id IN (500, 501, 502, 503, 504, 505, 506, 507, 508, 509, 510, 511, 512, 513, 520, 521);
