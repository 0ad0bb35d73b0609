-- The single-page sale/purchase screen (252, registered
-- by the invoice3 seed) takes its customers and suppliers from the invoice customer list (253)
-- and its items from the invoice item list (254), shows avg. cost and balance quantity, and
-- refreshes its results after a save.
UPDATE vouchertype_trans_singlepage
   SET Cust_VoucherTypeId = 253, Supp_VoucherTypeId = 253, Item_VouchertypeId = 254,
       AvgCost_Visible = 1, BalQty_Visible = 1, AutoRefreshAfterDataManipulation = 1
 WHERE vouchertype_id = 252;

-- The sale invoice's lines (250) carry no destination location (the line editor fills only the
-- source location), so the List tab's detailed search, and the printing screen's (251) that finds
-- them, join no destination location either.
UPDATE vouchertype_trans SET ToLocationD_Visible = 0 WHERE vouchertype_id IN (250, 251);
