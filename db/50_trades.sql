-- Tables of the area trades, harvested from src/ by script (SQL strings, helper calls
-- such as FillComboBox/NextAvailableID, field-name arrays, DataRow reads). Stored procedures of
-- the area go at the end of this file (written by the area issues).

CREATE TABLE `contract` (
  `contract_id` bigint NOT NULL DEFAULT 0,
  `company_id` int NOT NULL DEFAULT 0,
  `Contracted_Rate` decimal(18,4) NOT NULL DEFAULT 0,
  `Contracted_Weight` decimal(18,4) NOT NULL DEFAULT 0,
  `Dated` datetime NULL,
  `display_id` bigint NOT NULL DEFAULT 0,
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `Owner_Id` int NOT NULL DEFAULT 0,
  `party_id` int NOT NULL DEFAULT 0,
  `Remarks` text NOT NULL DEFAULT '',
  `vouchertype_id` int NOT NULL DEFAULT 0,
  KEY (`contract_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `contract_pic` (
  `contractpic_id` int NOT NULL DEFAULT 0,
  `contract_id` bigint NOT NULL DEFAULT 0,
  `original_filename` varchar(255) NOT NULL DEFAULT '',
  `pic_filename` varchar(255) NOT NULL DEFAULT '',
  KEY (`contractpic_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `processrice` (
  `processrice_Id` int NOT NULL DEFAULT 0,
  `customer_id` bigint NOT NULL DEFAULT 0,
  `dated` datetime NULL,
  `process_jobtype_id` int NOT NULL DEFAULT 0,
  `processcontractor_name` varchar(255) NOT NULL DEFAULT '',
  `processingcont_id` int NOT NULL DEFAULT 0,
  KEY (`processrice_Id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `processrice_input` (
  `processriceinput_id` int NOT NULL AUTO_INCREMENT,
  `bags` decimal(18,4) NOT NULL DEFAULT 0,
  `bagweight` decimal(18,4) NOT NULL DEFAULT 0,
  `brand_id` int NOT NULL DEFAULT 0,
  `brand_name` varchar(255) NOT NULL DEFAULT '',
  `Cost` decimal(18,4) NOT NULL DEFAULT 0,
  `Cost_Amount` decimal(18,4) NOT NULL DEFAULT 0,
  `crop_id` int NOT NULL DEFAULT 0,
  `crop_name` varchar(255) NOT NULL DEFAULT '',
  `emptybag_weight` decimal(18,4) NOT NULL DEFAULT 0,
  `item_id` int NOT NULL DEFAULT 0,
  `location_name` varchar(255) NOT NULL DEFAULT '',
  `locationfrom_id` int NOT NULL DEFAULT 0,
  `Milling` varchar(255) NOT NULL DEFAULT '',
  `Milling_Amount` decimal(18,4) NOT NULL DEFAULT 0,
  `net_weight` decimal(18,4) NOT NULL DEFAULT 0,
  `processrice_id` int NOT NULL DEFAULT 0,
  `seq_id` bigint NOT NULL DEFAULT 0,
  `weight` decimal(18,4) NOT NULL DEFAULT 0,
  KEY (`processriceinput_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `processrice_loading` (
  `processriceloading_id` int NOT NULL AUTO_INCREMENT,
  `bags` decimal(18,4) NOT NULL DEFAULT 0,
  `bagweight` decimal(18,4) NOT NULL DEFAULT 0,
  `brand_id` int NOT NULL DEFAULT 0,
  `brand_name` varchar(255) NOT NULL DEFAULT '',
  `crop_id` int NOT NULL DEFAULT 0,
  `Crop_name` varchar(255) NOT NULL DEFAULT '',
  `emptybag_weight` decimal(18,4) NOT NULL DEFAULT 0,
  `gp_no` varchar(255) NOT NULL DEFAULT '',
  `gross_weight` decimal(18,4) NOT NULL DEFAULT 0,
  `item_id` int NOT NULL DEFAULT 0,
  `linked_salerice_articles_id` int NOT NULL DEFAULT 0,
  `linked_vouchertype_id` int NOT NULL DEFAULT 0,
  `locationto_id` int NOT NULL DEFAULT 0,
  `net_weight` decimal(18,4) NOT NULL DEFAULT 0,
  `processrice_id` int NOT NULL DEFAULT 0,
  `seq_id` bigint NOT NULL DEFAULT 0,
  `vehicle` varchar(255) NOT NULL DEFAULT '',
  KEY (`processriceloading_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `processrice_output_by` (
  `processriceoutputby_id` int NOT NULL DEFAULT 0,
  `bags` decimal(18,4) NOT NULL DEFAULT 0,
  `bagweight` decimal(18,4) NOT NULL DEFAULT 0,
  `Cost` decimal(18,4) NOT NULL DEFAULT 0,
  `Cost_Amount` decimal(18,4) NOT NULL DEFAULT 0,
  `crop_id` int NOT NULL DEFAULT 0,
  `Crop_name` varchar(255) NOT NULL DEFAULT '',
  `emptybag_weight` decimal(18,4) NOT NULL DEFAULT 0,
  `item_id` int NOT NULL DEFAULT 0,
  `locationto_id` int NOT NULL DEFAULT 0,
  `net_weight` decimal(18,4) NOT NULL DEFAULT 0,
  `Rate` decimal(18,4) NOT NULL DEFAULT 0,
  `Rate_Amount` decimal(18,4) NOT NULL DEFAULT 0,
  `seq_id` bigint NOT NULL DEFAULT 0,
  KEY (`processriceoutputby_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `processrice_output_core` (
  `processriceoutputcore_id` int NOT NULL DEFAULT 0,
  `bags` decimal(18,4) NOT NULL DEFAULT 0,
  `bagweight` decimal(18,4) NOT NULL DEFAULT 0,
  `brand_id` int NOT NULL DEFAULT 0,
  `brand_name` varchar(255) NOT NULL DEFAULT '',
  `Cost` decimal(18,4) NOT NULL DEFAULT 0,
  `Cost_Amount` decimal(18,4) NOT NULL DEFAULT 0,
  `crop_id` int NOT NULL DEFAULT 0,
  `Crop_name` varchar(255) NOT NULL DEFAULT '',
  `emptybag_weight` decimal(18,4) NOT NULL DEFAULT 0,
  `item_id` int NOT NULL DEFAULT 0,
  `location_name` varchar(255) NOT NULL DEFAULT '',
  `locationto_id` int NOT NULL DEFAULT 0,
  `net_weight` decimal(18,4) NOT NULL DEFAULT 0,
  `seq_id` bigint NOT NULL DEFAULT 0,
  KEY (`processriceoutputcore_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `processrice_output_dustpowder` (
  `processriceoutputdustpowder_id` int NOT NULL DEFAULT 0,
  `Cost` decimal(18,4) NOT NULL DEFAULT 0,
  `Cost_Amount` decimal(18,4) NOT NULL DEFAULT 0,
  `item_id` int NOT NULL DEFAULT 0,
  `Rate` decimal(18,4) NOT NULL DEFAULT 0,
  `Rate_Amount` decimal(18,4) NOT NULL DEFAULT 0,
  `seq_id` bigint NOT NULL DEFAULT 0,
  KEY (`processriceoutputdustpowder_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `processrice_output_service` (
  `processriceoutputservice_id` int NOT NULL DEFAULT 0,
  `processrice_id` int NOT NULL DEFAULT 0,
  `seq_id` bigint NOT NULL DEFAULT 0,
  `service_name` varchar(255) NOT NULL DEFAULT '',
  KEY (`processriceoutputservice_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `processrice_pic` (
  `processricepic_id` int NOT NULL DEFAULT 0,
  `original_filename` varchar(255) NOT NULL DEFAULT '',
  `pic_filename` varchar(255) NOT NULL DEFAULT '',
  `processrice_id` int NOT NULL DEFAULT 0,
  KEY (`processricepic_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `projects` (
  `project_id` int NOT NULL DEFAULT 0,
  `project_name` varchar(255) NOT NULL DEFAULT '',
  KEY (`project_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `purchase_d` (
  `purchased_id` int NOT NULL DEFAULT 0,
  `balqty` decimal(18,4) NOT NULL DEFAULT 0,
  `cost` decimal(18,4) NOT NULL DEFAULT 0,
  `disc_value` decimal(18,4) NOT NULL DEFAULT 0,
  `disctype_id` int NOT NULL DEFAULT 0,
  `item_id` int NOT NULL DEFAULT 0,
  `purchasem_id` int NOT NULL DEFAULT 0,
  `qty` decimal(18,4) NOT NULL DEFAULT 0,
  `rate` decimal(18,4) NOT NULL DEFAULT 0,
  `tax_value` decimal(18,4) NOT NULL DEFAULT 0,
  `taxtype_id` int NOT NULL DEFAULT 0,
  KEY (`purchased_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `purchase_m` (
  `purchasem_id` int NOT NULL DEFAULT 0,
  `dated` datetime NULL,
  KEY (`purchasem_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `salerice_articles_d` (
  `salerice_articles_id` int NOT NULL DEFAULT 0,
  `article_rate` decimal(18,4) NOT NULL DEFAULT 0,
  `bags` decimal(18,4) NOT NULL DEFAULT 0,
  `bagweight` decimal(18,4) NOT NULL DEFAULT 0,
  `brand_id` int NOT NULL DEFAULT 0,
  `brand_name` varchar(255) NOT NULL DEFAULT '',
  `crop_id` int NOT NULL DEFAULT 0,
  `crop_name` varchar(255) NOT NULL DEFAULT '',
  `emptybag_weight` decimal(18,4) NOT NULL DEFAULT 0,
  `gp_no` varchar(255) NOT NULL DEFAULT '',
  `gross_weight` decimal(18,4) NOT NULL DEFAULT 0,
  `item_id` int NOT NULL DEFAULT 0,
  `linked_salerice_articles_id` int NOT NULL DEFAULT 0,
  `linked_vouchertype_id` int NOT NULL DEFAULT 0,
  `location_name` varchar(255) NOT NULL DEFAULT '',
  `locationfrom_id` int NOT NULL DEFAULT 0,
  `net_Amount` decimal(18,4) NOT NULL DEFAULT 0,
  `net_weight` decimal(18,4) NOT NULL DEFAULT 0,
  `salerice_id` int NOT NULL DEFAULT 0,
  `seq_id` bigint NOT NULL DEFAULT 0,
  `vehicle` varchar(255) NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `salerice_m` (
  `salerice_id` int NOT NULL DEFAULT 0,
  `bags` decimal(18,4) NOT NULL DEFAULT 0,
  `bardana_weight` decimal(18,4) NOT NULL DEFAULT 0,
  `brokery` varchar(255) NOT NULL DEFAULT '',
  `company_id` int NOT NULL DEFAULT 0,
  `customer_id` bigint NOT NULL DEFAULT 0,
  `dated` datetime NULL,
  `Display_Id` varchar(100) NOT NULL DEFAULT '',
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `freight` decimal(18,4) NOT NULL DEFAULT 0,
  `freight_addless` decimal(18,4) NOT NULL DEFAULT 0,
  `gross_weight` decimal(18,4) NOT NULL DEFAULT 0,
  `net_weight` decimal(18,4) NOT NULL DEFAULT 0,
  `sale_value` decimal(18,4) NOT NULL DEFAULT 0,
  `services_value` decimal(18,4) NOT NULL DEFAULT 0,
  `vouchertype_id` int NOT NULL DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `salerice_pic` (
  `salericepic_id` int NOT NULL DEFAULT 0,
  `original_filename` varchar(255) NOT NULL DEFAULT '',
  `pic_filename` varchar(255) NOT NULL DEFAULT '',
  `salerice_id` int NOT NULL DEFAULT 0,
  KEY (`salericepic_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `salerice_services_d` (
  `salerice_services_id` int NOT NULL DEFAULT 0,
  `net_Amount` decimal(18,4) NOT NULL DEFAULT 0,
  `salerice_id` int NOT NULL DEFAULT 0,
  `seq_id` bigint NOT NULL DEFAULT 0,
  `service_detail` text NOT NULL DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `tenders` (
  `tender_id` int NOT NULL DEFAULT 0,
  `ref` varchar(255) NOT NULL DEFAULT '',
  KEY (`tender_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `transferrice` (
  `transferrice_Id` int NOT NULL DEFAULT 0,
  `article_id` int NOT NULL DEFAULT 0,
  `Bag_Packing` varchar(255) NOT NULL DEFAULT '',
  `bags_qty` decimal(18,4) NOT NULL DEFAULT 0,
  `brand_id` int NOT NULL DEFAULT 0,
  `crop_id` int NOT NULL DEFAULT 0,
  `display_id` bigint NOT NULL DEFAULT 0,
  `emptybag_articleid` int NOT NULL DEFAULT 0,
  `emptybag_wt` varchar(255) NOT NULL DEFAULT '',
  `fiscalyear_id` int NOT NULL DEFAULT 0,
  `gross_wt` decimal(18,4) NOT NULL DEFAULT 0,
  `locationfrom_id` int NOT NULL DEFAULT 0,
  `locationto_id` int NOT NULL DEFAULT 0,
  `net_wt` decimal(18,4) NOT NULL DEFAULT 0,
  KEY (`transferrice_Id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE `transferrice_pic` (
  `transferricepic_id` int NOT NULL DEFAULT 0,
  `original_filename` varchar(255) NOT NULL DEFAULT '',
  `pic_filename` varchar(255) NOT NULL DEFAULT '',
  `transferrice_id` int NOT NULL DEFAULT 0,
  KEY (`transferricepic_id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
