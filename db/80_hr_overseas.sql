-- The overseas-employment screens, candidates (Frm_CandidatesEmployees) and
-- permissions (Frm_Permissions). Composes with the harvested schema.

-- Candidates: Frm_CandidatesEmployees.save_saletax writes these columns. The harvest typed some
-- of them from the wrong values: the candidate's ledger account id, the trade (text from a combo)
-- and two dates the screen writes as dates.
ALTER TABLE oep_candidates
  MODIFY COLUMN Candidate_CoaId bigint NOT NULL DEFAULT 0,
  MODIFY COLUMN candidate_trade_category varchar(255) NOT NULL DEFAULT '',
  MODIFY COLUMN CandidateDOB datetime NULL,
  MODIFY COLUMN CandidatePassportDateOfIssue datetime NULL;

-- Permissions: no code names a table, so this is the plainest table of the screen's boxes (one
-- row a permission; each benefit is a Yes/No and its detail; Q1..Q9 the checklist answers).
CREATE TABLE IF NOT EXISTS oep_permissions (
  permission_id bigint NOT NULL,
  vouchertype_id int NOT NULL DEFAULT 0,
  display_id bigint NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  company_id int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  PTN varchar(100) NOT NULL DEFAULT '',
  Demand varchar(100) NOT NULL DEFAULT '',
  DemandDate varchar(30) NOT NULL DEFAULT '',
  RequestDate datetime NULL,
  POA_No varchar(100) NOT NULL DEFAULT '',
  PoaDate varchar(30) NOT NULL DEFAULT '',
  EmployerType varchar(100) NOT NULL DEFAULT '',
  Employer_Name varchar(255) NOT NULL DEFAULT '',
  Employer_National_Id varchar(100) NOT NULL DEFAULT '',
  EmployerAddress text NOT NULL DEFAULT '',
  Employer_Country varchar(100) NOT NULL DEFAULT '',
  Employer_Phone varchar(100) NOT NULL DEFAULT '',
  Employer_Fax varchar(100) NOT NULL DEFAULT '',
  Employer_Email varchar(150) NOT NULL DEFAULT '',
  Employer_Website varchar(150) NOT NULL DEFAULT '',
  Employment_Detail_Id varchar(100) NOT NULL DEFAULT '',
  employment_trade_category varchar(255) NOT NULL DEFAULT '',
  employment_job_title varchar(255) NOT NULL DEFAULT '',
  employment_no_of_persons_requested decimal(18,4) NOT NULL DEFAULT 0,
  employment_no_of_persons_granted decimal(18,4) NOT NULL DEFAULT 0,
  employment_no_of_persons_registered decimal(18,4) NOT NULL DEFAULT 0,
  employment_no_of_persons_reg_requests decimal(18,4) NOT NULL DEFAULT 0,
  employment_contract_period decimal(18,4) NOT NULL DEFAULT 0,
  employment_overtime decimal(18,4) NOT NULL DEFAULT 0,
  employment_salary decimal(18,4) NOT NULL DEFAULT 0,
  employment_working_hours decimal(18,4) NOT NULL DEFAULT 0,
  employment_place_of_duty varchar(255) NOT NULL DEFAULT '',
  benefits_accomodation varchar(10) NOT NULL DEFAULT '',
  benefits_accomodation_detail varchar(255) NOT NULL DEFAULT '',
  benefits_freefood varchar(10) NOT NULL DEFAULT '',
  benefits_freefood_detail varchar(255) NOT NULL DEFAULT '',
  benefits_freeticket varchar(10) NOT NULL DEFAULT '',
  benefits_freeticket_detail varchar(255) NOT NULL DEFAULT '',
  benefits_freemedical varchar(10) NOT NULL DEFAULT '',
  benefits_freemedical_detail varchar(255) NOT NULL DEFAULT '',
  benefits_healthinsurance varchar(10) NOT NULL DEFAULT '',
  benefits_healthinsurance_detail varchar(255) NOT NULL DEFAULT '',
  benefits_transportation varchar(10) NOT NULL DEFAULT '',
  benefits_transportation_detail varchar(255) NOT NULL DEFAULT '',
  benefits_others varchar(10) NOT NULL DEFAULT '',
  benefits_others_detail varchar(255) NOT NULL DEFAULT '',
  Demand_UnSkilled decimal(18,4) NOT NULL DEFAULT 0,
  Demand_SemiSkilled decimal(18,4) NOT NULL DEFAULT 0,
  Demand_Skilled decimal(18,4) NOT NULL DEFAULT 0,
  Demand_HighlySkilled decimal(18,4) NOT NULL DEFAULT 0,
  Demand_HighlyQualified decimal(18,4) NOT NULL DEFAULT 0,
  Q1 varchar(10) NOT NULL DEFAULT '',
  Q2 varchar(10) NOT NULL DEFAULT '',
  Q3 varchar(10) NOT NULL DEFAULT '',
  Q4 varchar(10) NOT NULL DEFAULT '',
  Q5 varchar(10) NOT NULL DEFAULT '',
  Q6 varchar(10) NOT NULL DEFAULT '',
  Q7 varchar(10) NOT NULL DEFAULT '',
  Q8 varchar(10) NOT NULL DEFAULT '',
  Q9 varchar(10) NOT NULL DEFAULT '',
  PRIMARY KEY (permission_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- The settings both screens read from their vouchertype_oep row (Setup_VoucherType).
ALTER TABLE vouchertype_oep
  ADD COLUMN IF NOT EXISTS NavigationBar_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS StartupTab_Name varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ftpServer_address varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Permission_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Agent_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Embassy_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS CaseStatus_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS LedgerAccHead_CoaId bigint NOT NULL DEFAULT 0;

-- The files attached to a candidate and to a permission (Tb_AddAttachment), one row a file, as
-- vehicle_pic keeps the vehicle screen's.
CREATE TABLE IF NOT EXISTS oep_candidates_pic (
  candpic_id bigint NOT NULL,
  candidate_id bigint NOT NULL DEFAULT 0,
  pic_filename varchar(255) NOT NULL DEFAULT '',
  original_filename varchar(255) NOT NULL DEFAULT '',
  PRIMARY KEY (candpic_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS oep_permissions_pic (
  permpic_id bigint NOT NULL,
  permission_id bigint NOT NULL DEFAULT 0,
  pic_filename varchar(255) NOT NULL DEFAULT '',
  original_filename varchar(255) NOT NULL DEFAULT '',
  PRIMARY KEY (permpic_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
