-- Schema of one company-year database (payrollXXX_YYYY_YYYY_NNN).
-- create_vat_scema and create_from_scma (Module1) create the empty database and import this file from
-- the program folder through MySqlBackup, so it holds plain statements only: no USE, no database name.
-- Dates the code leaves blank are stored as 1900-01-01. Ids 19-24 and 46 of allowance_master are the
-- system heads that salary generation writes by number.

CREATE TABLE firm_detail (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  c_id INT NOT NULL DEFAULT 0,
  c_name VARCHAR(200) NOT NULL DEFAULT '',
  esi VARCHAR(50) NOT NULL DEFAULT '',
  epf VARCHAR(50) NOT NULL DEFAULT '',
  address VARCHAR(300) NOT NULL DEFAULT '',
  city VARCHAR(100) NOT NULL DEFAULT '',
  district VARCHAR(100) NOT NULL DEFAULT '',
  pin_code VARCHAR(20) NOT NULL DEFAULT '',
  phone VARCHAR(50) NOT NULL DEFAULT '',
  fax VARCHAR(50) NOT NULL DEFAULT '',
  email_id VARCHAR(100) NOT NULL DEFAULT '',
  pan VARCHAR(20) NOT NULL DEFAULT '',
  tan VARCHAR(20) NOT NULL DEFAULT '',
  partner_detail VARCHAR(300) NOT NULL DEFAULT '',
  state VARCHAR(100) NOT NULL DEFAULT '',
  status INT NOT NULL DEFAULT 0,
  type VARCHAR(20) NOT NULL DEFAULT 'No',
  logo MEDIUMBLOB,
  sc_name VARCHAR(45) NOT NULL DEFAULT '',
  session VARCHAR(45) NOT NULL DEFAULT '',
  sign_name VARCHAR(100) NOT NULL DEFAULT '',
  sign_desi VARCHAR(100) NOT NULL DEFAULT '',
  sign_mob VARCHAR(50) NOT NULL DEFAULT '',
  from1 DATE NOT NULL DEFAULT '1900-01-01',
  to1 DATE NOT NULL DEFAULT '1900-01-01',
  epf_office VARCHAR(100) NOT NULL DEFAULT '',
  bank VARCHAR(300) NOT NULL DEFAULT '',
  bank_branch VARCHAR(300) NOT NULL DEFAULT '',
  acc_no VARCHAR(100) NOT NULL DEFAULT ''
);

CREATE TABLE system_setup (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  tds VARCHAR(10) DEFAULT 'No',
  lwi DECIMAL(18,2) DEFAULT 0,
  allow VARCHAR(10) DEFAULT 'No',
  tss VARCHAR(10) DEFAULT 'No',
  cl DECIMAL(18,2) DEFAULT 0,
  sl DECIMAL(18,2) DEFAULT 0,
  el DECIMAL(18,2) DEFAULT 0,
  fl DECIMAL(18,2) DEFAULT 0,
  arrear VARCHAR(10) DEFAULT 'No',
  da VARCHAR(10) DEFAULT 'No',
  ovt VARCHAR(10) DEFAULT 'No',
  exp VARCHAR(10) DEFAULT 'No',
  clr1 VARCHAR(20) DEFAULT '204,229,255',
  clr2 VARCHAR(20) DEFAULT '240,240,240',
  tss_bal VARCHAR(10) DEFAULT 'No',
  ctc VARCHAR(10) DEFAULT 'No',
  pay_slip DECIMAL(18,2) DEFAULT 1,
  auto_hra VARCHAR(10) DEFAULT 'No',
  basic VARCHAR(10) DEFAULT 'No',
  esi_on_basic VARCHAR(10) DEFAULT 'No',
  sgrd VARCHAR(10) DEFAULT 'No',
  esi_cut VARCHAR(10) DEFAULT 'No',
  biometric VARCHAR(10) DEFAULT 'No',
  bouns VARCHAR(10) DEFAULT 'No',
  lic VARCHAR(10) DEFAULT 'No',
  basic_excel VARCHAR(10) DEFAULT 'No',
  epf_10_per VARCHAR(10) DEFAULT 'No',
  ot_esi VARCHAR(10) DEFAULT 'No',
  day_wise_option VARCHAR(10) DEFAULT 'No',
  bonus_rate DECIMAL(18,2) DEFAULT 8.33
);

CREATE TABLE department_master (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  department VARCHAR(100) DEFAULT ''
);

CREATE TABLE designation_master (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  designation VARCHAR(100) DEFAULT ''
);

CREATE TABLE branch_master (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  name VARCHAR(100) DEFAULT '',
  address VARCHAR(300) DEFAULT '',
  abb VARCHAR(20) DEFAULT '',
  phone VARCHAR(50) DEFAULT ''
);

CREATE TABLE station_master (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  station VARCHAR(100) DEFAULT ''
);

CREATE TABLE level_master (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  level VARCHAR(100) DEFAULT ''
);

CREATE TABLE status_master (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  status VARCHAR(100) DEFAULT ''
);

CREATE TABLE reason_master (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  reason VARCHAR(100) DEFAULT ''
);

CREATE TABLE allowance_master (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  name VARCHAR(100) DEFAULT '',
  type VARCHAR(20) DEFAULT '',
  cal VARCHAR(20) DEFAULT '',
  amt DECIMAL(18,2) DEFAULT 0,
  rate DECIMAL(18,2) DEFAULT 0,
  status VARCHAR(20) DEFAULT '',
  esi VARCHAR(10) DEFAULT 'No',
  epf VARCHAR(10) DEFAULT 'No',
  link VARCHAR(50) DEFAULT '',
  cal_type VARCHAR(50) DEFAULT ''
);

CREATE TABLE allowance_fix (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  emp_id VARCHAR(20) DEFAULT '',
  a_id INT DEFAULT 0,
  amt DECIMAL(18,2) DEFAULT 0
);

CREATE TABLE loan_master (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  name VARCHAR(100) DEFAULT ''
);

CREATE TABLE loan_assign (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  lid INT DEFAULT 0,
  emp_id VARCHAR(20) DEFAULT '',
  amt DECIMAL(18,2) DEFAULT 0,
  ins DECIMAL(18,2) DEFAULT 0,
  bal DECIMAL(18,2) DEFAULT 0,
  mon INT DEFAULT 0,
  amt_st DECIMAL(18,2) DEFAULT 0
);

CREATE TABLE loan_table (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY
);

CREATE TABLE holiday_master (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  name VARCHAR(100) DEFAULT '',
  date1 DATE
);

CREATE TABLE employee_detail (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  emp_id VARCHAR(20) DEFAULT '',
  emp_code VARCHAR(50) DEFAULT '',
  emp_name VARCHAR(100) DEFAULT '',
  f_name VARCHAR(100) DEFAULT '',
  m_name VARCHAR(100) DEFAULT '',
  name VARCHAR(100) DEFAULT '',
  rel1 VARCHAR(20) DEFAULT '',
  sex VARCHAR(20) DEFAULT '',
  status VARCHAR(20) DEFAULT '',
  age INT DEFAULT 0,
  address VARCHAR(300) DEFAULT '',
  t_address VARCHAR(300) DEFAULT '',
  city VARCHAR(100) DEFAULT '',
  state VARCHAR(100) DEFAULT '',
  pincode VARCHAR(20) DEFAULT '',
  contact VARCHAR(50) DEFAULT '',
  em_contact VARCHAR(50) DEFAULT '',
  email VARCHAR(100) DEFAULT '',
  blood_group VARCHAR(20) DEFAULT '',
  dob DATE DEFAULT '1900-01-01',
  doj DATE DEFAULT '1900-01-01',
  doj_esi DATE DEFAULT '1900-01-01',
  doc DATE DEFAULT '1900-01-01',
  leave_date DATE DEFAULT '1900-01-01',
  expirydate DATE DEFAULT '1900-01-01',
  tds_date DATE DEFAULT '1900-01-01',
  promotion1 DATE DEFAULT '1900-01-01',
  promotion2 DATE DEFAULT '1900-01-01',
  inc_date DATE DEFAULT '1900-01-01',
  designation INT DEFAULT 0,
  department INT DEFAULT 0,
  station INT DEFAULT 0,
  level INT DEFAULT 0,
  branch1 INT DEFAULT 0,
  reason INT DEFAULT 0,
  nomi VARCHAR(100) DEFAULT '',
  basic_pay DECIMAL(18,2) DEFAULT 0,
  basic_prev DECIMAL(18,2) DEFAULT 0,
  tds_prev DECIMAL(18,2) DEFAULT 0,
  ctc DECIMAL(18,2) DEFAULT 0,
  daily_wages VARCHAR(20) DEFAULT '',
  inc_amt DECIMAL(18,2) DEFAULT 0,
  op_adv DECIMAL(18,2) DEFAULT 0,
  op_adv_pb DECIMAL(18,2) DEFAULT 0,
  adv_inst DECIMAL(18,2) DEFAULT 0,
  adv_pb_inst DECIMAL(18,2) DEFAULT 0,
  tot_adv DECIMAL(18,2) DEFAULT 0,
  pen_adv DECIMAL(18,2) DEFAULT 0,
  tot_adv_pb DECIMAL(18,2) DEFAULT 0,
  pen_adv_pb DECIMAL(18,2) DEFAULT 0,
  esi VARCHAR(50) DEFAULT '',
  epf VARCHAR(50) DEFAULT '',
  uan VARCHAR(50) DEFAULT '',
  pan VARCHAR(50) DEFAULT '',
  insurance_no VARCHAR(50) DEFAULT '',
  acc_no VARCHAR(50) DEFAULT '',
  bank VARCHAR(100) DEFAULT '',
  branch VARCHAR(100) DEFAULT '',
  bank_ifs_code VARCHAR(50) DEFAULT '',
  branch_address VARCHAR(300) DEFAULT '',
  pay_mode VARCHAR(50) DEFAULT '',
  type VARCHAR(50) DEFAULT '',
  cate VARCHAR(50) DEFAULT '',
  documenttype VARCHAR(20) DEFAULT '',
  documentnumber VARCHAR(50) DEFAULT '',
  edu_qual VARCHAR(100) DEFAULT '',
  physicallyhandicap VARCHAR(50) DEFAULT '',
  phy_handicap_status VARCHAR(20) DEFAULT 'No',
  internationalworker VARCHAR(20) DEFAULT 'No',
  esi_status VARCHAR(10) DEFAULT 'No',
  epf_status VARCHAR(10) DEFAULT 'No',
  epf_basic VARCHAR(10) DEFAULT 'No',
  esi_gross VARCHAR(10) DEFAULT 'No',
  da_status VARCHAR(10) DEFAULT 'No',
  epf_covid_sch VARCHAR(10) DEFAULT 'No',
  epf_no_pen_fund VARCHAR(10) DEFAULT 'No',
  professional_tax VARCHAR(10) DEFAULT 'No',
  stop_salary VARCHAR(10) DEFAULT 'No',
  stop_salary_reason VARCHAR(300) DEFAULT '',
  leave_reason VARCHAR(20) DEFAULT '',
  leave_reason_new VARCHAR(300) DEFAULT '',
  time_from VARCHAR(20) DEFAULT '',
  time_to VARCHAR(20) DEFAULT '',
  picture MEDIUMBLOB
);

CREATE TABLE emp_nominee_master (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  emp_id VARCHAR(20) DEFAULT '',
  nom_name VARCHAR(100) DEFAULT '',
  nom_dob DATE DEFAULT '1900-01-01',
  nom_relation VARCHAR(50) DEFAULT '',
  nom_address VARCHAR(300) DEFAULT '',
  nom_sex VARCHAR(10) DEFAULT '',
  guardian_name VARCHAR(100) DEFAULT '',
  guardian_rel VARCHAR(50) DEFAULT '',
  bank_name VARCHAR(100) DEFAULT '',
  bank_ifsc VARCHAR(20) DEFAULT '',
  bank_branch VARCHAR(100) DEFAULT '',
  bank_address VARCHAR(300) DEFAULT '',
  bank_acc_no VARCHAR(50) DEFAULT ''
);

CREATE TABLE sal_gen (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  emp_id VARCHAR(20) DEFAULT '',
  department INT DEFAULT 0,
  mon INT DEFAULT 0,
  year1 INT DEFAULT 0,
  date1 DATE,
  pan VARCHAR(20) DEFAULT '',
  remarks VARCHAR(300) DEFAULT '',
  esi_arrear VARCHAR(10) DEFAULT 'No',
  mon_days DECIMAL(18,2) DEFAULT 0,
  basic DECIMAL(18,2) DEFAULT 0,
  w_days DECIMAL(18,2) DEFAULT 0,
  w_off DECIMAL(18,2) DEFAULT 0,
  el DECIMAL(18,2) DEFAULT 0,
  cl DECIMAL(18,2) DEFAULT 0,
  lwi DECIMAL(18,2) DEFAULT 0,
  sl DECIMAL(18,2) DEFAULT 0,
  fl DECIMAL(18,2) DEFAULT 0,
  p_days DECIMAL(18,2) DEFAULT 0,
  ot_hour DECIMAL(18,2) DEFAULT 0,
  ot_days DECIMAL(18,2) DEFAULT 0,
  ot_rate DECIMAL(18,2) DEFAULT 0,
  ot_amt DECIMAL(18,2) DEFAULT 0,
  gross_sal DECIMAL(18,2) DEFAULT 0,
  tot_ded DECIMAL(18,2) DEFAULT 0,
  net_pay DECIMAL(18,2) DEFAULT 0,
  epf_sal DECIMAL(18,2) DEFAULT 0,
  cal_basic DECIMAL(18,2) DEFAULT 0,
  ot DECIMAL(18,2) DEFAULT 0,
  ett DECIMAL(18,2) DEFAULT 0,
  tss DECIMAL(18,2) DEFAULT 0,
  arrear DECIMAL(18,2) DEFAULT 0,
  ett_sal DECIMAL(18,2) DEFAULT 0,
  tss_sal DECIMAL(18,2) DEFAULT 0,
  esi DECIMAL(18,2) DEFAULT 0,
  esi_sal DECIMAL(18,2) DEFAULT 0,
  adv_bonus DECIMAL(18,2) DEFAULT 0,
  tds DECIMAL(18,2) DEFAULT 0,
  incre DECIMAL(18,2) DEFAULT 0,
  sp DECIMAL(18,2) DEFAULT 0,
  exp DECIMAL(18,2) DEFAULT 0,
  vpf DECIMAL(18,2) DEFAULT 0,
  ctc DECIMAL(18,2) DEFAULT 0,
  tds_prev DECIMAL(18,2) DEFAULT 0,
  tds_actual DECIMAL(18,2) DEFAULT 0,
  tds_last DECIMAL(18,2) DEFAULT 0,
  lic DECIMAL(18,2) DEFAULT 0,
  lic_amount DECIMAL(18,2) DEFAULT 0,
  one_day_sal DECIMAL(18,2) DEFAULT 0
);

CREATE TABLE sal_gen_dtg (
  emp_id VARCHAR(20) DEFAULT '',
  mon INT DEFAULT 0,
  a_id INT DEFAULT 0,
  amt DECIMAL(18,2) DEFAULT 0,
  status VARCHAR(20) DEFAULT '',
  year1 INT DEFAULT 0
);

CREATE TABLE sal_gen_loan (
  emp_id VARCHAR(20) DEFAULT '',
  mon INT DEFAULT 0,
  lid INT DEFAULT 0,
  ins DECIMAL(18,2) DEFAULT 0,
  loan_add DECIMAL(18,2) DEFAULT 0,
  year1 INT DEFAULT 0
);

CREATE TABLE tds_cal (
  emp_id VARCHAR(20) DEFAULT '',
  mon INT DEFAULT 0,
  amount_on DECIMAL(18,2) DEFAULT 0,
  tax DECIMAL(18,2) DEFAULT 0,
  less DECIMAL(18,2) DEFAULT 0,
  edu_cess DECIMAL(18,2) DEFAULT 0,
  sur DECIMAL(18,2) DEFAULT 0,
  tax_pay DECIMAL(18,2) DEFAULT 0
);

CREATE TABLE tds_sections (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  type VARCHAR(10) DEFAULT '',
  amt_limit DECIMAL(18,2) DEFAULT 0,
  sen_limit DECIMAL(18,2) DEFAULT 0,
  description VARCHAR(300) DEFAULT ''
);

CREATE TABLE tds_sec_assign (
  emp_id VARCHAR(20) DEFAULT '',
  tds_id INT DEFAULT 0,
  decl DECIMAL(18,2) DEFAULT 0,
  actual DECIMAL(18,2) DEFAULT 0,
  exempt DECIMAL(18,2) DEFAULT 0,
  balance DECIMAL(18,2) DEFAULT 0,
  disability_senior VARCHAR(10) DEFAULT 'No',
  type VARCHAR(10) DEFAULT ''
);

CREATE TABLE day_wise (
  emp_id VARCHAR(20) DEFAULT '',
  month INT DEFAULT 0,
  d1 VARCHAR(10) DEFAULT '', d2 VARCHAR(10) DEFAULT '', d3 VARCHAR(10) DEFAULT '', d4 VARCHAR(10) DEFAULT '',
  d5 VARCHAR(10) DEFAULT '', d6 VARCHAR(10) DEFAULT '', d7 VARCHAR(10) DEFAULT '', d8 VARCHAR(10) DEFAULT '',
  d9 VARCHAR(10) DEFAULT '', d10 VARCHAR(10) DEFAULT '', d11 VARCHAR(10) DEFAULT '', d12 VARCHAR(10) DEFAULT '',
  d13 VARCHAR(10) DEFAULT '', d14 VARCHAR(10) DEFAULT '', d15 VARCHAR(10) DEFAULT '', d16 VARCHAR(10) DEFAULT '',
  d17 VARCHAR(10) DEFAULT '', d18 VARCHAR(10) DEFAULT '', d19 VARCHAR(10) DEFAULT '', d20 VARCHAR(10) DEFAULT '',
  d21 VARCHAR(10) DEFAULT '', d22 VARCHAR(10) DEFAULT '', d23 VARCHAR(10) DEFAULT '', d24 VARCHAR(10) DEFAULT '',
  d25 VARCHAR(10) DEFAULT '', d26 VARCHAR(10) DEFAULT '', d27 VARCHAR(10) DEFAULT '', d28 VARCHAR(10) DEFAULT '',
  d29 VARCHAR(10) DEFAULT '', d30 VARCHAR(10) DEFAULT '', d31 VARCHAR(10) DEFAULT '',
  status VARCHAR(20) DEFAULT '',
  tot_p DECIMAL(18,2) DEFAULT 0,
  tot_cl DECIMAL(18,2) DEFAULT 0,
  tot_l DECIMAL(18,2) DEFAULT 0,
  tot_s DECIMAL(18,2) DEFAULT 0,
  tot_el DECIMAL(18,2) DEFAULT 0,
  tot_t DECIMAL(18,2) DEFAULT 0,
  tot_lwi DECIMAL(18,2) DEFAULT 0,
  tot_sl DECIMAL(18,2) DEFAULT 0,
  tot_fl DECIMAL(18,2) DEFAULT 0
);

CREATE TABLE da_cal (
  mon INT DEFAULT 0,
  amt DECIMAL(18,2) DEFAULT 0,
  date1 DATE
);

CREATE TABLE overtime (
  emp_id VARCHAR(20) DEFAULT '',
  mon INT DEFAULT 0,
  ot_days DECIMAL(18,2) DEFAULT 0,
  ot_hour DECIMAL(18,2) DEFAULT 0,
  ot_rate DECIMAL(18,2) DEFAULT 0,
  ot_amt DECIMAL(18,2) DEFAULT 0,
  esi DECIMAL(18,2) DEFAULT 0,
  net_amt DECIMAL(18,2) DEFAULT 0,
  basic DECIMAL(18,2) DEFAULT 0,
  da DECIMAL(18,2) DEFAULT 0
);

CREATE TABLE expense_master (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  emp_id VARCHAR(20) DEFAULT '',
  epf VARCHAR(20) DEFAULT '',
  state VARCHAR(100) DEFAULT '',
  amt_cl DECIMAL(18,2) DEFAULT 0,
  amt_ad DECIMAL(18,2) DEFAULT 0,
  r_add VARCHAR(300) DEFAULT '',
  amt_ded DECIMAL(18,2) DEFAULT 0,
  r_ded VARCHAR(300) DEFAULT '',
  amt_pass DECIMAL(18,2) DEFAULT 0,
  file_no VARCHAR(50) DEFAULT '',
  mon INT DEFAULT 0,
  year1 INT DEFAULT 0
);

CREATE TABLE bank_detail (
  bank_name VARCHAR(100) DEFAULT '',
  address VARCHAR(300) DEFAULT '',
  re_date VARCHAR(20) DEFAULT '',
  paid_by VARCHAR(100) DEFAULT '',
  che_no VARCHAR(50) DEFAULT '',
  che_date VARCHAR(20) DEFAULT '',
  d_bank_name VARCHAR(100) DEFAULT '',
  d_name VARCHAR(100) DEFAULT '',
  d_date VARCHAR(20) DEFAULT '',
  mob_no VARCHAR(50) DEFAULT '',
  status VARCHAR(20) DEFAULT ''
);

CREATE TABLE form3a (
  emp_id VARCHAR(20) DEFAULT ''
);

CREATE TABLE holiday_sal (
  emp_id VARCHAR(20) DEFAULT ''
);

CREATE TABLE emp_tmp (
  epf VARCHAR(20) DEFAULT ''
);

CREATE TABLE create_user (
  name VARCHAR(100) DEFAULT '',
  password VARCHAR(100) DEFAULT ''
);

CREATE TABLE admin_master (
  name VARCHAR(100) DEFAULT '',
  password VARCHAR(100) DEFAULT ''
);

CREATE TABLE login (
  name VARCHAR(100) DEFAULT '',
  pass VARCHAR(100) DEFAULT '',
  type VARCHAR(20) DEFAULT ''
);

CREATE TABLE email_login (
  id INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  email VARCHAR(100),
  cc VARCHAR(100),
  password VARCHAR(100)
);

CREATE TABLE email_log (
  emp_id VARCHAR(20) DEFAULT '',
  cc VARCHAR(100) DEFAULT '',
  mon INT DEFAULT 0,
  date1 DATE,
  subject VARCHAR(300) DEFAULT '',
  body TEXT,
  from1 VARCHAR(100) DEFAULT ''
);

CREATE TABLE backup_info (
  file_name VARCHAR(300)
);

-- Seed rows.
INSERT INTO system_setup (id) VALUES (1);

INSERT INTO allowance_master (id, name, type, cal, amt, rate, status, esi, epf, link, cal_type) VALUES
  (19, 'Basic', 'Allowance', 'Monthly', 0, 0, 'System', 'Yes', 'Yes', '', 'Additon/Subtraction'),
  (20, 'Arrear', 'Allowance', 'Monthly', 0, 0, 'System', 'Yes', 'Yes', '', 'Additon/Subtraction'),
  (21, 'PF', 'Deduction', 'Monthly', 0, 0, 'System', 'No', 'No', '', 'Additon/Subtraction'),
  (22, 'VPF', 'Deduction', 'Monthly', 0, 0, 'System', 'No', 'No', '', 'Additon/Subtraction'),
  (23, 'ESI', 'Deduction', 'Monthly', 0, 0, 'System', 'No', 'No', '', 'Additon/Subtraction'),
  (24, 'TDS', 'Deduction', 'Monthly', 0, 0, 'System', 'No', 'No', '', 'Additon/Subtraction'),
  (46, 'Increment', 'Allowance', 'Monthly', 0, 0, 'System', 'Yes', 'Yes', '', 'Additon/Subtraction');

-- ESIC reasons for zero working days; employee_detail.reason holds the id, which the ESI monthly
-- contribution file writes as the reason code.
INSERT INTO reason_master (id, reason) VALUES
  (1, 'On Leave'),
  (2, 'Left Service'),
  (3, 'Retired'),
  (4, 'Out of Coverage'),
  (5, 'Expired'),
  (6, 'Non Implemented Area'),
  (7, 'Compliance by Immediate Employer'),
  (8, 'Suspension of Work'),
  (9, 'Strike/Lockout'),
  (10, 'Retrenchment'),
  (11, 'No Work'),
  (12, 'Does not Belong to this Employer'),
  (13, 'Duplicate IP');

-- The employee screen lists the 80_C and 80_D rows in one grid (the first row's limit is the 80C pool)
-- and takes one 80_DD and one 80_U row.
INSERT INTO tds_sections (id, type, amt_limit, sen_limit, description) VALUES
  (1, '80_C', 150000, 150000, '80C - LIC, PF, PPF, ELSS, Tuition Fees, Housing Loan Principal'),
  (2, '80_D', 25000, 50000, '80D - Medical Insurance Premium'),
  (3, '80_DD', 75000, 125000, '80DD - Maintenance of Disabled Dependant'),
  (4, '80_U', 75000, 125000, '80U - Person with Disability');
