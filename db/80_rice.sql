-- Rice mill: what the rice sale, processing and purchase report screens need beyond
-- the harvest (db/50_trades.sql, db/05_vouchertype_settings.sql) and db/80_trades.sql.

-- Rice sales (Frm_SaleRice): the record owner Fill_All reads; numbers the screen orders and
-- finds by.
ALTER TABLE salerice_m
  ADD COLUMN IF NOT EXISTS Owner_Id int NOT NULL DEFAULT 0,
  MODIFY COLUMN Display_Id int NOT NULL DEFAULT 0,
  MODIFY COLUMN brokery decimal(18,4) NOT NULL DEFAULT 0,
  ADD KEY IF NOT EXISTS salerice_m_id (salerice_id),
  ADD KEY IF NOT EXISTS salerice_m_voucher (vouchertype_id, fiscalyear_id, company_id, Display_Id);
ALTER TABLE salerice_articles_d
  ADD KEY IF NOT EXISTS salerice_articles_id (salerice_articles_id),
  ADD KEY IF NOT EXISTS salerice_articles_m (salerice_id),
  ADD KEY IF NOT EXISTS salerice_articles_link (linked_salerice_articles_id);
ALTER TABLE salerice_services_d
  ADD KEY IF NOT EXISTS salerice_services_id (salerice_services_id);
-- Its settings: the order types a loading is made against, a comma list as the screen takes it.
ALTER TABLE vouchertype_salerice
  MODIFY COLUMN LinkWith_VoucherTypeId varchar(255) NOT NULL DEFAULT '';
-- The harvest guessed name columns from the aliases Fill_All gives its joins (location_name,
-- crop_name, brand_name); as table columns they come first in "salerice_articles_d.*" and hide
-- the joined names, so every line showed empty crop and brand. The program never writes them.
ALTER TABLE salerice_articles_d
  DROP COLUMN IF EXISTS location_name,
  DROP COLUMN IF EXISTS crop_name,
  DROP COLUMN IF EXISTS brand_name;

-- Shipments (Frm_ShipmentCollection): the courier's tracking numbers are alphanumeric and the
-- screen tells an unbooked packet by "0"; its payment status is the courier's word ("Paid"),
-- which the search filters on.
ALTER TABLE couriershipments
  MODIFY COLUMN CourierTracking_Id varchar(50) NOT NULL DEFAULT '0',
  MODIFY COLUMN receipt_status varchar(50) NOT NULL DEFAULT '';
