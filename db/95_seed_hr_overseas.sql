-- Seed of the overseas-employment screens: candidates and overseas-employment permissions in the menu, their
-- settings rows, the lists candidates pick from, the ledger head of direct passengers' accounts,
-- and admin's rights. Vouchertype ids 67-79.

INSERT INTO vouchertype (vouchertype_id, vouchertype_name, MenuType_Id, Head_VoucherTypeId, ispostable, seq_id) VALUES
 (67, 'Candidates', 3, 0, 1, 67),
 (68, 'OEP Permissions', 3, 0, 1, 68),
 (69, 'Embassies', 2, 0, 1, 69),
 (70, 'Case Statuses', 2, 0, 1, 70);

-- Candidates pick permissions of 68, agents among the parties of 'Customers' (140), embassies and
-- case statuses from the lists 69 and 70; a direct passenger's account goes under account 6701.
INSERT INTO vouchertype_oep (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name,
  Permission_VoucherTypeId, Agent_VoucherTypeId, Embassy_VoucherTypeId, CaseStatus_VoucherTypeId, LedgerAccHead_CoaId) VALUES
 (67, 1, 1, 'Frm_CandidatesEmployees', '', 68, 140, 69, 70, 6701),
 (68, 1, 1, 'Frm_Permissions', '', 0, 0, 0, 0, 0);
INSERT INTO vouchertype_setup (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name, WebObject_Name, DragDrop_Allow) VALUES
 (69, 1, 1, 'Frm_CustomerTypes', '', 1), (70, 1, 1, 'Frm_CustomerTypes', '', 1);

INSERT INTO customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name,
                           defa, fiscalyear_id, company_id, owner_Id, ispostable, head_coaid) VALUES
 (6901, 69, 1, 'KSA', 'Saudi Arabia', 1, 1, 1, 1, 1, 0),
 (7001, 70, 1, 'REG', 'Registered', 1, 1, 1, 1, 1, 0);

-- The head (not postable) of direct passengers' own ledger accounts.
INSERT INTO coa (coa_id, VoucherType_Id, fiscalyear_id, companies_id, coa_name, ispostable, head_coaid, coatype_id, Owner_Id)
VALUES (6701, 110, 1, 1, 'Direct Passengers', 0, 0, 1, 1);

-- admin: Add 1, Edit 2, Delete 3, Print 4, Search 5, Open 6, Setup 7.
INSERT INTO rights (right_id, user_id, module_id, accesstype_id) VALUES
 (6701, 1, 67, 1), (6702, 1, 67, 2), (6703, 1, 67, 3), (6705, 1, 67, 5), (6706, 1, 67, 6), (6707, 1, 67, 7),
 (6801, 1, 68, 1), (6802, 1, 68, 2), (6803, 1, 68, 3), (6805, 1, 68, 5), (6806, 1, 68, 6), (6807, 1, 68, 7),
 (6901, 1, 69, 1), (6902, 1, 69, 2), (6903, 1, 69, 3), (6904, 1, 69, 4), (6905, 1, 69, 5), (6906, 1, 69, 6),
 (7001, 1, 70, 1), (7002, 1, 70, 2), (7003, 1, 70, 3), (7004, 1, 70, 4), (7005, 1, 70, 5), (7006, 1, 70, 6);
