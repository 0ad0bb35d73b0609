-- Chart of accounts, account groups, lookup lists and HR.
-- Written to compose with the harvested schema: tables only if missing, columns only if missing.

-- Account groups (the "T" roots of the chart).
CREATE TABLE IF NOT EXISTS coa_type (
  coatype_id int NOT NULL,
  coatype_name varchar(100) NOT NULL DEFAULT '',
  PRIMARY KEY (coatype_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Chart of accounts. Ids may reach 2147483647 and beyond (Frm_Reindex_Coa renumbers them).
CREATE TABLE IF NOT EXISTS coa (
  coa_id bigint NOT NULL,
  coa_name varchar(150) NOT NULL DEFAULT '',
  coa_name_urdu varchar(150) NOT NULL DEFAULT '',
  coa_name_audit varchar(150) NOT NULL DEFAULT '',
  ref varchar(50) NOT NULL DEFAULT '',
  ispostable int NOT NULL DEFAULT 0,
  coatype_id int NOT NULL DEFAULT 0,
  open_date datetime NULL,
  open_amount decimal(18,2) NOT NULL DEFAULT 0,
  head_coaid bigint NOT NULL DEFAULT 0,
  head_coaid_audit bigint NOT NULL DEFAULT 0,
  seq_id int NOT NULL DEFAULT 0,
  level_id int NOT NULL DEFAULT 0,
  Vouchertype_Id int NOT NULL DEFAULT 0,
  companies_id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  active int NOT NULL DEFAULT 1,
  Owner_Id int NOT NULL DEFAULT 0,
  coaCompare_Id bigint NOT NULL DEFAULT 0,
  PRIMARY KEY (coa_id),
  KEY (head_coaid),
  KEY (companies_id, fiscalyear_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
-- The account a "Yes & Linked" account is linked to (Frm_CoaAddEdit saves it, Frm_COA shows it).
ALTER TABLE coa ADD COLUMN IF NOT EXISTS LinkedCoa_Id bigint NOT NULL DEFAULT 0;

-- Opening lines of a ledger account (per currency, rep and tag; credit stored negative).
CREATE TABLE IF NOT EXISTS coa_d (
  coaD_Id bigint NOT NULL,
  coa_id bigint NOT NULL DEFAULT 0,
  rep_id bigint NOT NULL DEFAULT 0,
  currency_id bigint NOT NULL DEFAULT 0,
  open_amount decimal(18,2) NOT NULL DEFAULT 0,
  tag_id bigint NOT NULL DEFAULT 0,
  narration varchar(255) NOT NULL DEFAULT '',
  seq_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (coaD_Id),
  KEY (coa_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Settings of the chart screen that Frm_COA.Setup_VoucherType reads.
ALTER TABLE vouchertype_coa
  ADD COLUMN IF NOT EXISTS LinkTo_Visible int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS LinkTo_CoaVoucherTypeId varchar(100) NOT NULL DEFAULT '0',
  ADD COLUMN IF NOT EXISTS CurrencyVoucherType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Currency_Visible int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS rep_visible int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS RepVoucherType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS FinancialEntries int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS tag_visible int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS tag_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS tag_defaultId bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS SortingType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS DragDrop_Allow int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Urdu_Visible int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ref_visible int NOT NULL DEFAULT 0;

-- Re-index maps and the lists of columns that hold an account / list id.
CREATE TABLE IF NOT EXISTS coa_reindex (
  Coa_Id_Old bigint NOT NULL,
  Coa_Id_New bigint NOT NULL DEFAULT 0,
  done int NOT NULL DEFAULT 0,
  PRIMARY KEY (Coa_Id_Old)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS coa_fk (
  fk_TableName varchar(64) NOT NULL,
  fk_FieldName varchar(64) NOT NULL,
  PRIMARY KEY (fk_TableName, fk_FieldName)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS customertype_reindex (
  CustomerType_Id_Old bigint NOT NULL,
  CustomerType_Id_New bigint NOT NULL DEFAULT 0,
  done int NOT NULL DEFAULT 0,
  PRIMARY KEY (CustomerType_Id_Old)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS customertype_fk (
  fk_TableName varchar(64) NOT NULL,
  fk_FieldName varchar(64) NOT NULL,
  PRIMARY KEY (fk_TableName, fk_FieldName)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Tables of other areas that these screens check before a delete (only the columns read here;
-- the areas that own them define them in full).
CREATE TABLE IF NOT EXISTS vouchers_d (
  vouchersd_id bigint NOT NULL AUTO_INCREMENT,
  voucher_id bigint NOT NULL DEFAULT 0,
  coa_id bigint NOT NULL DEFAULT 0,
  PRIMARY KEY (vouchersd_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS books (
  books_id bigint NOT NULL AUTO_INCREMENT,
  coa_id bigint NOT NULL DEFAULT 0,
  companies_id int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (books_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS items (
  item_id bigint NOT NULL,
  item_name varchar(150) NOT NULL DEFAULT '',
  PRIMARY KEY (item_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE items
  ADD COLUMN IF NOT EXISTS item_coaid bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS itemscategory_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ValuationMethod_Id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Brand_Id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Origin_Id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS retailPriceCurrency_Id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS discountedPriceCurrency_Id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Current_CostCurrency_Id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Group1_Id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Group2_Id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS customers (
  customer_id bigint NOT NULL,
  customer_name varchar(150) NOT NULL DEFAULT '',
  PRIMARY KEY (customer_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE customers
  ADD COLUMN IF NOT EXISTS customer_coaid bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS customertype_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Building_Id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS zone_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS saletax_m (
  saletaxm_id bigint NOT NULL,
  PRIMARY KEY (saletaxm_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE saletax_m
  ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS display_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS dated datetime NULL,
  ADD COLUMN IF NOT EXISTS location_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS middleman_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS rep_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Currency_Id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS saletax_d (
  saletaxd_id bigint NOT NULL,
  saletaxm_id bigint NOT NULL DEFAULT 0,
  PRIMARY KEY (saletaxd_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE saletax_d
  ADD COLUMN IF NOT EXISTS RateCurrency_Id bigint NOT NULL DEFAULT 0;

-- HR ------------------------------------------------------------------------------
-- Departments (Frm_Departments): name, description, default; numbered per type, year, company.
CREATE TABLE IF NOT EXISTS departments (
  department_id bigint NOT NULL,
  vouchertype_id int NOT NULL DEFAULT 0,
  display_id bigint NOT NULL DEFAULT 0,
  department_name varchar(150) NOT NULL DEFAULT '',
  department_description varchar(255) NOT NULL DEFAULT '',
  defa int NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  companies_id int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  PRIMARY KEY (department_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE vouchertype_dept
  ADD COLUMN IF NOT EXISTS Description_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS NavigationBar_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS Name_Caption varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Description_Caption varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS DisplayId_Caption varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS StartupTab_Name varchar(100) NOT NULL DEFAULT '';

-- Employees (Frm_Employees.save_saletax writes employees_m and its three detail tables).
CREATE TABLE IF NOT EXISTS employees_m (
  Employee_id bigint NOT NULL,
  VoucherType_Id int NOT NULL DEFAULT 0,
  Display_Id bigint NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  Company_Id int NOT NULL DEFAULT 0,
  FiscalYear_Id int NOT NULL DEFAULT 0,
  Salutation varchar(20) NOT NULL DEFAULT '',
  OldId varchar(50) NOT NULL DEFAULT '',
  FirstName varchar(100) NOT NULL DEFAULT '',
  SecondName varchar(100) NOT NULL DEFAULT '',
  DOB datetime NULL,
  Gender int NOT NULL DEFAULT 0,
  PersonalEmailAddress varchar(150) NOT NULL DEFAULT '',
  PersonalMobilePhone varchar(50) NOT NULL DEFAULT '',
  EmergencyContact varchar(100) NOT NULL DEFAULT '',
  EmergencyContactRelation varchar(50) NOT NULL DEFAULT '',
  PermanentAddress_Type int NOT NULL DEFAULT 0,
  PermanentAddress varchar(255) NOT NULL DEFAULT '',
  CurrentAddress_Type int NOT NULL DEFAULT 0,
  CurrentAddress varchar(255) NOT NULL DEFAULT '',
  BloodGroup varchar(10) NOT NULL DEFAULT '',
  NTN_No varchar(50) NOT NULL DEFAULT '',
  CNIC_No varchar(50) NOT NULL DEFAULT '',
  PRIMARY KEY (Employee_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS employee_qualifications (
  EmployeeQualification_Id bigint NOT NULL AUTO_INCREMENT,
  Employee_Id bigint NOT NULL DEFAULT 0,
  SchoolUniversity varchar(150) NOT NULL DEFAULT '',
  Qualification varchar(150) NOT NULL DEFAULT '',
  QualificationLevel_Id bigint NOT NULL DEFAULT 0,
  YearOfPassing datetime NULL,
  Class varchar(50) NOT NULL DEFAULT '',
  Percentage varchar(20) NOT NULL DEFAULT '',
  SubjectsMajorOptional varchar(255) NOT NULL DEFAULT '',
  seq_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (EmployeeQualification_Id),
  KEY (Employee_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS employee_experience (
  EmployeeExperience_Id bigint NOT NULL AUTO_INCREMENT,
  Employee_Id bigint NOT NULL DEFAULT 0,
  CompanyName varchar(150) NOT NULL DEFAULT '',
  Designation varchar(100) NOT NULL DEFAULT '',
  Salary varchar(50) NOT NULL DEFAULT '',
  Address varchar(255) NOT NULL DEFAULT '',
  Contact varchar(100) NOT NULL DEFAULT '',
  ExperienceInYears varchar(20) NOT NULL DEFAULT '',
  seq_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (EmployeeExperience_Id),
  KEY (Employee_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS employee_resignation (
  EmployeeResignation_Id bigint NOT NULL AUTO_INCREMENT,
  Employee_Id bigint NOT NULL DEFAULT 0,
  ResignationLetter_Date datetime NULL,
  Relieving_Date datetime NULL,
  ReasonforLeaving_Id bigint NOT NULL DEFAULT 0,
  LeaveEncashed datetime NULL,
  LeaveEncashment_Date datetime NULL,
  ExitInterview_Date datetime NULL,
  NewWorkplace varchar(150) NOT NULL DEFAULT '',
  Feedback varchar(255) NOT NULL DEFAULT '',
  seq_id int NOT NULL DEFAULT 0,
  PRIMARY KEY (EmployeeResignation_Id),
  KEY (Employee_Id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Employee profiles (Frm_EmployeeProfiles).
CREATE TABLE IF NOT EXISTS employee_profiles (
  employeeprofile_id bigint NOT NULL,
  vouchertype_id int NOT NULL DEFAULT 0,
  display_id bigint NOT NULL DEFAULT 0,
  dated datetime NULL,
  employee_id bigint NOT NULL DEFAULT 0,
  letterhead_id bigint NOT NULL DEFAULT 0,
  customertype_id bigint NOT NULL DEFAULT 0,
  holidaylist_id bigint NOT NULL DEFAULT 0,
  allowed int NOT NULL DEFAULT 0,
  amount decimal(18,2) NOT NULL DEFAULT 0,
  fiscalyear_id int NOT NULL DEFAULT 0,
  companies_id int NOT NULL DEFAULT 0,
  Owner_Id int NOT NULL DEFAULT 0,
  PRIMARY KEY (employeeprofile_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
ALTER TABLE vouchertype_employeeprofile
  ADD COLUMN IF NOT EXISTS NavigationBar_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS StartupTab_Name varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS LetterHeadID_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS LetterHeadID_Caption varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS LetterHead_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS CustomerTypeId_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS CustomerTypeId_Caption varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS CustomerType_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS HolidayListId_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS HolidayListId_Caption varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS HolidayList_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS EmployeeId_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS EmployeeId_Caption varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Employee_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Allowed_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS Allowed_Caption varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Amount_visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS Amount_caption varchar(100) NOT NULL DEFAULT '';

-- The tables above may come from the harvested schema first (db/10..60); the columns these
-- screens read and write are added where that schema lacks them.
ALTER TABLE coa_type
  ADD COLUMN IF NOT EXISTS coatype_id int NOT NULL,
  ADD COLUMN IF NOT EXISTS coatype_name varchar(100) NOT NULL DEFAULT '';
ALTER TABLE coa
  ADD COLUMN IF NOT EXISTS coa_id bigint NOT NULL,
  ADD COLUMN IF NOT EXISTS coa_name varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS coa_name_urdu varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS coa_name_audit varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ref varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ispostable int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS coatype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS open_date datetime NULL,
  ADD COLUMN IF NOT EXISTS open_amount decimal(18,2) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS head_coaid bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS head_coaid_audit bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS seq_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS level_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Vouchertype_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS active int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS Owner_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS coaCompare_Id bigint NOT NULL DEFAULT 0;
ALTER TABLE coa_d
  ADD COLUMN IF NOT EXISTS coaD_Id bigint NOT NULL,
  ADD COLUMN IF NOT EXISTS coa_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS rep_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS currency_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS open_amount decimal(18,2) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS tag_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS narration varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS seq_id int NOT NULL DEFAULT 0;
ALTER TABLE coa_reindex
  ADD COLUMN IF NOT EXISTS Coa_Id_Old bigint NOT NULL,
  ADD COLUMN IF NOT EXISTS Coa_Id_New bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS done int NOT NULL DEFAULT 0;
ALTER TABLE coa_fk
  ADD COLUMN IF NOT EXISTS fk_TableName varchar(64) NOT NULL,
  ADD COLUMN IF NOT EXISTS fk_FieldName varchar(64) NOT NULL;
ALTER TABLE customertype_reindex
  ADD COLUMN IF NOT EXISTS CustomerType_Id_Old bigint NOT NULL,
  ADD COLUMN IF NOT EXISTS CustomerType_Id_New bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS done int NOT NULL DEFAULT 0;
ALTER TABLE customertype_fk
  ADD COLUMN IF NOT EXISTS fk_TableName varchar(64) NOT NULL,
  ADD COLUMN IF NOT EXISTS fk_FieldName varchar(64) NOT NULL;
ALTER TABLE vouchers_d
  ADD COLUMN IF NOT EXISTS voucher_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS coa_id bigint NOT NULL DEFAULT 0;
ALTER TABLE books
  ADD COLUMN IF NOT EXISTS coa_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0;
ALTER TABLE items
  ADD COLUMN IF NOT EXISTS item_id bigint NOT NULL,
  ADD COLUMN IF NOT EXISTS item_name varchar(150) NOT NULL DEFAULT '';
ALTER TABLE customers
  ADD COLUMN IF NOT EXISTS customer_id bigint NOT NULL,
  ADD COLUMN IF NOT EXISTS customer_name varchar(150) NOT NULL DEFAULT '';
ALTER TABLE saletax_m
  ADD COLUMN IF NOT EXISTS saletaxm_id bigint NOT NULL;
ALTER TABLE saletax_d
  ADD COLUMN IF NOT EXISTS saletaxd_id bigint NOT NULL,
  ADD COLUMN IF NOT EXISTS saletaxm_id bigint NOT NULL DEFAULT 0;
ALTER TABLE departments
  ADD COLUMN IF NOT EXISTS department_id bigint NOT NULL,
  ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS display_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS department_name varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS department_description varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS defa int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Owner_Id int NOT NULL DEFAULT 0;
ALTER TABLE employees_m
  ADD COLUMN IF NOT EXISTS Employee_id bigint NOT NULL,
  ADD COLUMN IF NOT EXISTS VoucherType_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Display_Id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Owner_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Company_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS FiscalYear_Id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Salutation varchar(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS OldId varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS FirstName varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS SecondName varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS DOB datetime NULL,
  ADD COLUMN IF NOT EXISTS Gender int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS PersonalEmailAddress varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS PersonalMobilePhone varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS EmergencyContact varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS EmergencyContactRelation varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS PermanentAddress_Type int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS PermanentAddress varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS CurrentAddress_Type int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS CurrentAddress varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS BloodGroup varchar(10) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS NTN_No varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS CNIC_No varchar(50) NOT NULL DEFAULT '';
ALTER TABLE employee_qualifications
  ADD COLUMN IF NOT EXISTS Employee_Id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS SchoolUniversity varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Qualification varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS QualificationLevel_Id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS YearOfPassing datetime NULL,
  ADD COLUMN IF NOT EXISTS Class varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Percentage varchar(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS SubjectsMajorOptional varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS seq_id int NOT NULL DEFAULT 0;
ALTER TABLE employee_experience
  ADD COLUMN IF NOT EXISTS Employee_Id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS CompanyName varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Designation varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Salary varchar(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Address varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Contact varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ExperienceInYears varchar(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS seq_id int NOT NULL DEFAULT 0;
ALTER TABLE employee_resignation
  ADD COLUMN IF NOT EXISTS Employee_Id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ResignationLetter_Date datetime NULL,
  ADD COLUMN IF NOT EXISTS Relieving_Date datetime NULL,
  ADD COLUMN IF NOT EXISTS ReasonforLeaving_Id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS LeaveEncashed datetime NULL,
  ADD COLUMN IF NOT EXISTS LeaveEncashment_Date datetime NULL,
  ADD COLUMN IF NOT EXISTS ExitInterview_Date datetime NULL,
  ADD COLUMN IF NOT EXISTS NewWorkplace varchar(150) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Feedback varchar(255) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS seq_id int NOT NULL DEFAULT 0;
ALTER TABLE employee_profiles
  ADD COLUMN IF NOT EXISTS employeeprofile_id bigint NOT NULL,
  ADD COLUMN IF NOT EXISTS vouchertype_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS display_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS dated datetime NULL,
  ADD COLUMN IF NOT EXISTS employee_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS letterhead_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS customertype_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS holidaylist_id bigint NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS allowed int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS amount decimal(18,2) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fiscalyear_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS companies_id int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS Owner_Id int NOT NULL DEFAULT 0;
ALTER TABLE vouchertype_emp
  ADD COLUMN IF NOT EXISTS NavigationBar_Visible int NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS StartupTab_Name varchar(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Gender_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS QualificationLevel_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ReasonForLeaving_VoucherTypeId int NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ftpServer_address varchar(255) NOT NULL DEFAULT '';
-- save_saletax inserts qualification rows without an id: the id numbers itself.
ALTER TABLE employee_qualifications ADD KEY IF NOT EXISTS EmployeeQualification_Id (EmployeeQualification_Id);
ALTER TABLE employee_qualifications MODIFY COLUMN EmployeeQualification_Id bigint NOT NULL AUTO_INCREMENT;

-- The files attached to an employee (Tb_AddAttachment), one row a file, as vehicle_pic keeps the
-- vehicle screen's.
CREATE TABLE IF NOT EXISTS employees_pic (
  emppic_id bigint NOT NULL,
  employee_id bigint NOT NULL DEFAULT 0,
  pic_filename varchar(255) NOT NULL DEFAULT '',
  original_filename varchar(255) NOT NULL DEFAULT '',
  PRIMARY KEY (emppic_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
