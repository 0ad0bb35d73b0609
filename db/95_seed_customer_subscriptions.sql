-- Seed: the settings row of the finance parties (vouchertype 394, the
-- Party_VoucherTypeId of the receipt and cheque screens), from which those screens read whether
-- they show a party's subscriptions and which voucher type opens them (Frm_Subscription, 308).
INSERT INTO vouchertype_cust (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  Multidimensional_Address, Subscription_visible, Subscription_VoucherTypeId)
VALUES (394, 1, 1, '', '', '0', 1, 308);
