-- The settings the single-page sale/purchase screen
-- (Frm_SalePurchaseSinglePage) reads from its vouchertype_trans_singlepage row.
ALTER TABLE vouchertype_trans_singlepage
  ADD COLUMN IF NOT EXISTS Supp_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Cust_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Item_VouchertypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS AvgCost_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS BalQty_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS StartupTab_Name varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS AutoRefreshAfterDataManipulation int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS PrintType_Id int NOT NULL DEFAULT 0;
