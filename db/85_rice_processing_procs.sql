-- Rice stock procedures: the input and loading dialogs of Frm_ProcessingRice (and the
-- rice stock of rpt_TrialStock3) call them, then read their rows back by user_id.
DELIMITER $$
DROP PROCEDURE IF EXISTS proc_stkRiceBal $$
-- Rice stock of a company and fiscal year by lot (godown, article, crop, brand, gross weight per
-- bag): purchases and transfers in, milled core and by-product output in; transfers out, milling
-- input, loadings of milled output and rice sale loadings/invoices (roles 2 and 3) out. A 0 for
-- location, item, crop or brand takes all.
CREATE PROCEDURE proc_stkRiceBal(IN v_user_id INT, IN v_company_id INT, IN v_fiscalyear_id INT,
  IN v_location_id INT, IN v_item_id INT, IN v_crop_id INT, IN v_brand_id INT)
BEGIN
  DELETE FROM tmp_stkricebalance WHERE user_id = v_user_id;
  SET @r := 0;
  INSERT INTO tmp_stkricebalance (Id, user_id, location_id, article_id, crop_id, brand_id, bag_packing, bags_qty, gross_wt, emptybag_wt, net_wt)
  SELECT @r := @r + 1, v_user_id, location_id, article_id, crop_id, brand_id, bag_packing, SUM(bags), SUM(gross), SUM(bardana), SUM(net)
  FROM (
    SELECT location_id, article_id, crop_id, brand_id, ROUND(gross_weight / NULLIF(bags, 0), 2) bag_packing,
           bags, gross_weight gross, bags * bag_weight bardana, net_weight net
      FROM purchaserice WHERE company_id = v_company_id AND fiscalyear_id = v_fiscalyear_id
    UNION ALL
    SELECT locationto_id, article_id, crop_id, brand_id, ROUND(gross_wt / NULLIF(bags_qty, 0), 2),
           bags_qty, gross_wt, emptybag_wt, net_wt
      FROM transferrice WHERE company_id = v_company_id AND fiscalyear_id = v_fiscalyear_id
    UNION ALL
    SELECT locationfrom_id, article_id, crop_id, brand_id, ROUND(gross_wt / NULLIF(bags_qty, 0), 2),
           -bags_qty, -gross_wt, -emptybag_wt, -net_wt
      FROM transferrice WHERE company_id = v_company_id AND fiscalyear_id = v_fiscalyear_id
    UNION ALL
    SELECT d.locationfrom_id, d.item_id, d.crop_id, d.brand_id, ROUND(d.bagweight, 2),
           -d.bags, -d.weight, -d.emptybag_weight, -d.net_weight
      FROM processrice_input d JOIN processrice m ON m.processrice_Id = d.processrice_id
     WHERE m.company_id = v_company_id AND m.fiscalyear_id = v_fiscalyear_id
    UNION ALL
    SELECT d.locationto_id, d.item_id, d.crop_id, d.brand_id, ROUND(d.bagweight, 2),
           d.bags, d.weight, d.emptybag_weight, d.net_weight
      FROM processrice_output_core d JOIN processrice m ON m.processrice_Id = d.processrice_id
     WHERE m.company_id = v_company_id AND m.fiscalyear_id = v_fiscalyear_id
    UNION ALL
    SELECT d.locationto_id, d.item_id, d.crop_id, 0, ROUND(d.bagweight, 2),
           d.bags, d.weight, d.emptybag_weight, d.net_weight
      FROM processrice_output_by d JOIN processrice m ON m.processrice_Id = d.processrice_id
     WHERE m.company_id = v_company_id AND m.fiscalyear_id = v_fiscalyear_id
    UNION ALL
    SELECT d.locationto_id, d.item_id, d.crop_id, d.brand_id, ROUND(d.bagweight, 2),
           -d.bags, -d.gross_weight, -d.emptybag_weight, -d.net_weight
      FROM processrice_loading d JOIN processrice m ON m.processrice_Id = d.processrice_id
     WHERE m.company_id = v_company_id AND m.fiscalyear_id = v_fiscalyear_id
    UNION ALL
    SELECT d.locationfrom_id, d.item_id, d.crop_id, d.brand_id, ROUND(d.bagweight, 2),
           -d.bags, -d.gross_weight, -d.emptybag_weight, -d.net_weight
      FROM salerice_articles_d d JOIN salerice_m m ON m.salerice_id = d.salerice_id
      JOIN vouchertype_salerice v ON v.vouchertype_id = m.vouchertype_id AND v.FiscalYear_Id = m.fiscalyear_id AND v.Company_Id = m.company_id
     WHERE m.company_id = v_company_id AND m.fiscalyear_id = v_fiscalyear_id AND v.Role_Id IN (2, 3)
  ) moves
  WHERE (v_location_id = 0 OR location_id = v_location_id) AND (v_item_id = 0 OR article_id = v_item_id)
    AND (v_crop_id = 0 OR crop_id = v_crop_id) AND (v_brand_id = 0 OR brand_id = v_brand_id)
  GROUP BY location_id, article_id, crop_id, brand_id, bag_packing;
END $$

DROP PROCEDURE IF EXISTS proc_stkRiceOutputBal $$
-- A milling job's core and by-product output by lot, less what its loading lines took.
CREATE PROCEDURE proc_stkRiceOutputBal(IN v_processrice_Id INT, IN v_user_id INT)
BEGIN
  DELETE FROM tmp_stkriceoutputbalance WHERE user_id = v_user_id;
  SET @r := 0;
  INSERT INTO tmp_stkriceoutputbalance (Id, user_id, location_id, article_id, crop_id, brand_id, bag_packing, bags_qty, gross_wt, emptybag_wt, net_wt)
  SELECT @r := @r + 1, v_user_id, location_id, article_id, crop_id, brand_id, bag_packing, SUM(bags), SUM(gross), SUM(bardana), SUM(net)
  FROM (
    SELECT locationto_id location_id, item_id article_id, crop_id, brand_id, ROUND(bagweight, 2) bag_packing,
           bags, weight gross, emptybag_weight bardana, net_weight net
      FROM processrice_output_core WHERE processrice_id = v_processrice_Id
    UNION ALL
    SELECT locationto_id, item_id, crop_id, 0, ROUND(bagweight, 2), bags, weight, emptybag_weight, net_weight
      FROM processrice_output_by WHERE processrice_id = v_processrice_Id
    UNION ALL
    SELECT locationto_id, item_id, crop_id, brand_id, ROUND(bagweight, 2), -bags, -gross_weight, -emptybag_weight, -net_weight
      FROM processrice_loading WHERE processrice_id = v_processrice_Id
  ) moves
  GROUP BY location_id, article_id, crop_id, brand_id, bag_packing;
END $$
DELIMITER ;
