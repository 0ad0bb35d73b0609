-- Columns the item screens read and write that the harvested schema lacks.
ALTER TABLE items_maintenanceparam ADD COLUMN IF NOT EXISTS items_MaintenanceParam_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Parameter varchar(255) NOT NULL DEFAULT '', ADD COLUMN IF NOT EXISTS Status_C int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Status_R int NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS Status_X int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Unit varchar(255) NOT NULL DEFAULT '';
-- The service times are numbers the item screen writes from its text boxes (MyConvertToDecimal)
-- and shows back as text; no code reads them as dates.
ALTER TABLE items MODIFY COLUMN MajorServiceTime decimal(18,4) NOT NULL DEFAULT 0,
  MODIFY COLUMN MinorServiceTime decimal(18,4) NOT NULL DEFAULT 0;
-- The recipe grids (Frm_Items3 Fill_All and Grd_Receipes2M_CellEnter) read seq_id of headers and
-- lines; the line dialog writes it.
ALTER TABLE items_receipe2_m ADD COLUMN IF NOT EXISTS seq_id int NOT NULL DEFAULT 0;
ALTER TABLE items_receipe2_d ADD COLUMN IF NOT EXISTS seq_id int NOT NULL DEFAULT 0;
-- frm_ItemsCommission: a commission rule (date range, by percent or by value, the rate, and
-- whether it holds for all items, reps and customers or for those linked in
-- items_commission_item/_rep/_cust), and the lists its settings row names.
CREATE TABLE IF NOT EXISTS items_commission (
  ItemCommission_Id int NOT NULL, Display_Id int NOT NULL DEFAULT 0, VoucherType_Id int NOT NULL DEFAULT 0,
  FiscalYear_Id int NOT NULL DEFAULT 0, Company_Id int NOT NULL DEFAULT 0, Owner_Id int NOT NULL DEFAULT 0,
  Starting_Date datetime NULL, Ending_Date datetime NULL, ByPercentByValue int NOT NULL DEFAULT 0,
  PercentValue decimal(18,4) NOT NULL DEFAULT 0, Items_All int NOT NULL DEFAULT 1, Reps_All int NOT NULL DEFAULT 1,
  Cust_All int NOT NULL DEFAULT 1, PRIMARY KEY (ItemCommission_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE vouchertype_itemcommission ADD COLUMN IF NOT EXISTS Item_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ItemCategory_VoucherTypeId int NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS Rep_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Cust_VouchertypeId int NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS CustTypeVouchertype_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ZoneVoucherType_Id int NOT NULL DEFAULT 0;
-- Frm_Items2 (the older item screen) shows and saves an item's prices, costs and re-order
-- quantity on the item row itself, each with its currency and unit; its process mapping names the
-- process of each source item.
ALTER TABLE items ADD COLUMN IF NOT EXISTS retail_price decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS discounted_price decimal(18,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS ReOrderQtyC decimal(18,4) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS MinSelling_price decimal(18,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS MinSellingPriceCurrency_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS retailPriceUnit_Id int NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS discountedPriceUnit_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Current_CostUnitId int NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS MinSellingPriceUnit_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ReOrderQtyC_UnitId int NOT NULL DEFAULT 0;
ALTER TABLE items_internalmap ADD COLUMN IF NOT EXISTS ProcessType_Id int NOT NULL DEFAULT 0;
-- The harvest typed the item's display number as text: NextAvailableID's MAX(display_id)+1 then
-- repeats a number from the tenth item on ('9' sorts after '10'), and the tree shows two items
-- under one Id.
ALTER TABLE items MODIFY COLUMN display_id bigint NOT NULL DEFAULT 0;
