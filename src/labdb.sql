-- Stands in for the lab's Access database labdb2017.mdb: its tables, the two saved queries
-- (as views) and the rows a new install needs. The Jet stand-in (stubs/Jet) runs this script
-- when the database file does not exist yet. TEXT columns compare without case, as in Access;
-- DATETIME values are stored as 'YYYY-MM-DD HH:MM:SS'.

CREATE TABLE patients (
  refno TEXT COLLATE NOCASE PRIMARY KEY,
  prefno TEXT COLLATE NOCASE,
  rdate DATETIME,
  rnote TEXT COLLATE NOCASE,
  pname TEXT COLLATE NOCASE,
  psex TEXT COLLATE NOCASE,
  page INTEGER,
  age_type TEXT COLLATE NOCASE,
  dname TEXT COLLATE NOCASE,
  paddr TEXT COLLATE NOCASE,
  tamt DOUBLE,
  damt DOUBLE,
  drate DOUBLE,
  pamt DOUBLE,
  bank_amt DOUBLE,
  scode TEXT COLLATE NOCASE,
  pid INTEGER,
  sdate DATETIME,
  pemail TEXT COLLATE NOCASE,
  ppass TEXT COLLATE NOCASE,
  up_stat INTEGER,
  can_note TEXT COLLATE NOCASE,
  pcateg TEXT COLLATE NOCASE,
  rep_status TEXT COLLATE NOCASE,
  pat_scheme TEXT COLLATE NOCASE
);

CREATE TABLE bill_det (
  billno TEXT COLLATE NOCASE,
  iname TEXT COLLATE NOCASE,
  slno INTEGER,
  irate DOUBLE,
  rdate DATETIME,
  scode TEXT COLLATE NOCASE,
  idept TEXT COLLATE NOCASE,
  col_lab TEXT COLLATE NOCASE,
  icost DOUBLE,
  icode TEXT COLLATE NOCASE
);

CREATE TABLE drdeptref (
  refno TEXT COLLATE NOCASE,
  bdate DATETIME,
  drname TEXT COLLATE NOCASE,
  pname TEXT COLLATE NOCASE,
  lamt DOUBLE,
  xamt DOUBLE,
  eamt DOUBLE,
  scamt DOUBLE
);

CREATE TABLE acc_entry (
  eno INTEGER PRIMARY KEY AUTOINCREMENT,
  edate DATETIME,
  ahead TEXT COLLATE NOCASE,
  incamt DOUBLE,
  expamt DOUBLE,
  edesc TEXT COLLATE NOCASE,
  ehead TEXT COLLATE NOCASE
);

CREATE TABLE acc_master (
  ahead TEXT COLLATE NOCASE PRIMARY KEY,
  agroup TEXT COLLATE NOCASE,
  atype TEXT COLLATE NOCASE
);

CREATE TABLE patient_mas (
  pid INTEGER PRIMARY KEY,
  pname TEXT COLLATE NOCASE,
  psex TEXT COLLATE NOCASE,
  page INTEGER,
  age_type TEXT COLLATE NOCASE,
  paddr TEXT COLLATE NOCASE,
  pphone TEXT COLLATE NOCASE,
  pdesc TEXT COLLATE NOCASE
);

CREATE TABLE test_mas (
  iname TEXT COLLATE NOCASE PRIMARY KEY,
  icateg TEXT COLLATE NOCASE,
  idept TEXT COLLATE NOCASE,
  irate DOUBLE,
  irate_1 DOUBLE,
  irate_2 DOUBLE,
  irate_3 DOUBLE,
  icost DOUBLE,
  icode TEXT COLLATE NOCASE,
  test_memo TEXT COLLATE NOCASE
);

CREATE TABLE test_report (
  tcode INTEGER PRIMARY KEY AUTOINCREMENT,
  tname TEXT COLLATE NOCASE,
  slno INTEGER,
  icateg TEXT COLLATE NOCASE,
  iname TEXT COLLATE NOCASE,
  nvalue TEXT COLLATE NOCASE,
  nunit TEXT COLLATE NOCASE,
  tnote TEXT COLLATE NOCASE,
  ttype TEXT COLLATE NOCASE,
  idept TEXT COLLATE NOCASE,
  rtype TEXT COLLATE NOCASE,
  hrange TEXT COLLATE NOCASE,
  rrange TEXT COLLATE NOCASE
);

CREATE TABLE toutputs (
  tcode INTEGER,
  toutput TEXT COLLATE NOCASE
);

CREATE TABLE test_result (
  rkey INTEGER PRIMARY KEY AUTOINCREMENT,
  tcode INTEGER,
  tresult TEXT COLLATE NOCASE,
  refno TEXT COLLATE NOCASE,
  munit TEXT COLLATE NOCASE,
  nvalues TEXT COLLATE NOCASE,
  bslno INTEGER,
  hflag TEXT COLLATE NOCASE,
  test_memo TEXT COLLATE NOCASE
);

CREATE TABLE bill_set (
  byear TEXT COLLATE NOCASE,
  subtext TEXT COLLATE NOCASE,
  ncurr INTEGER,
  nfrom INTEGER,
  nupto INTEGER,
  status INTEGER
);

CREATE TABLE sys_tab (
  sys_uid TEXT COLLATE NOCASE,
  comp_code TEXT COLLATE NOCASE,
  comp_name TEXT COLLATE NOCASE
);

CREATE TABLE datatable (
  datakey TEXT COLLATE NOCASE PRIMARY KEY,
  datavalue TEXT COLLATE NOCASE,
  datastatus TEXT COLLATE NOCASE
);

CREATE TABLE datetable (
  date_type TEXT COLLATE NOCASE PRIMARY KEY,
  date_value DATETIME
);

CREATE TABLE user_mas (
  uname TEXT COLLATE NOCASE PRIMARY KEY,
  upass TEXT COLLATE NOCASE,
  utype TEXT COLLATE NOCASE
);

CREATE TABLE listtab (
  lkey TEXT COLLATE NOCASE,
  litem TEXT COLLATE NOCASE,
  lorder INTEGER
);

CREATE TABLE categ_mas (
  categ_name TEXT COLLATE NOCASE
);

CREATE TABLE dr_tab (
  drname TEXT COLLATE NOCASE,
  drphone TEXT COLLATE NOCASE
);

CREATE TABLE col_labs (
  lab_code TEXT COLLATE NOCASE PRIMARY KEY,
  lab_name TEXT COLLATE NOCASE,
  lab_cname TEXT COLLATE NOCASE,
  lab_mob TEXT COLLATE NOCASE
);

CREATE TABLE billtext (
  cname TEXT COLLATE NOCASE,
  cabout TEXT COLLATE NOCASE,
  caddr1 TEXT COLLATE NOCASE,
  caddr2 TEXT COLLATE NOCASE,
  caddr3 TEXT COLLATE NOCASE,
  caddr4 TEXT COLLATE NOCASE,
  tinno TEXT COLLATE NOCASE,
  cst TEXT COLLATE NOCASE,
  fnote TEXT COLLATE NOCASE,
  logo1 TEXT COLLATE NOCASE
);

CREATE TABLE result_text (
  cname TEXT COLLATE NOCASE,
  cabout TEXT COLLATE NOCASE,
  caddr1 TEXT COLLATE NOCASE,
  caddr2 TEXT COLLATE NOCASE,
  caddr3 TEXT COLLATE NOCASE,
  caddr4 TEXT COLLATE NOCASE,
  tinno TEXT COLLATE NOCASE,
  cst TEXT COLLATE NOCASE,
  fnote TEXT COLLATE NOCASE,
  logo1 TEXT COLLATE NOCASE
);

CREATE TABLE result_settings (
  item_name TEXT COLLATE NOCASE PRIMARY KEY,
  item_text TEXT COLLATE NOCASE,
  item_x INTEGER,
  item_y INTEGER
);

CREATE TABLE sms_text (
  test_name TEXT COLLATE NOCASE,
  test_sms TEXT COLLATE NOCASE,
  sms_order INTEGER
);

-- Saved query QpatientsBill: one row per bill line. buser is the billing user, ruser the
-- result user ('Nil' while the result is pending) and resdate the result date.
CREATE VIEW QpatientsBill AS
SELECT p.refno, p.prefno, p.rdate, p.pname, p.psex, p.page, p.age_type, p.paddr, p.dname,
       p.tamt, p.damt, p.pamt, p.bank_amt, p.can_note, p.pat_scheme, p.scode AS buser,
       b.slno, b.iname, b.irate, b.idept, b.icost, b.icode, b.col_lab, b.scode AS ruser,
       b.rdate AS resdate
FROM patients AS p INNER JOIN bill_det AS b ON b.billno = p.refno;

-- Saved query QTestResult: the result rows of a bill with their test template.
CREATE VIEW QTestResult AS
SELECT r.rkey, r.refno, r.tcode, r.tresult, r.munit, r.nvalues, r.bslno, r.hflag, r.test_memo,
       t.tname, t.slno, t.iname, t.icateg, t.idept, t.ttype, t.tnote, t.nunit, t.rtype, t.rrange,
       t.hrange, t.nvalue AS nvaluet, r.tresult || ' ' || r.munit AS resunit
FROM test_result AS r INNER JOIN test_report AS t ON t.tcode = r.tcode;

-- Seed rows.
INSERT INTO user_mas VALUES ('Admin', 'admin', 'Admin');

INSERT INTO bill_set VALUES ('2026', 'A', 1, 1, 500, 1);

INSERT INTO sys_tab VALUES ('LAB001', 'labdemo', 'Demo Clinical Laboratory');

INSERT INTO datetable VALUES ('last_backup', '2026-01-01 00:00:00');

INSERT INTO datatable VALUES ('back_up_path', '-', '0');
INSERT INTO datatable VALUES ('formbilldata', '30#170#30#170#30#420#790', '0');
INSERT INTO datatable VALUES ('billsms', 'Dear <name>, your bill <refno> is registered at <lab>.', '0');
INSERT INTO datatable VALUES ('readysms', 'Dear <name>, your report <refno> is ready at <lab>.', '0');
INSERT INTO datatable VALUES ('resultsms', 'Dear <name>, your results: <result>', '0');
INSERT INTO datatable VALUES ('due_report_print', '0', '0');
INSERT INTO datatable VALUES ('categ_name', 'Category', '0');

INSERT INTO listtab VALUES ('Title', 'Mr.', 1);
INSERT INTO listtab VALUES ('Title', 'Mrs.', 2);
INSERT INTO listtab VALUES ('Title', 'Miss.', 3);
INSERT INTO listtab VALUES ('Title', 'Master.', 4);
INSERT INTO listtab VALUES ('Title', 'Baby.', 5);
INSERT INTO listtab VALUES ('Title', 'Dr.', 6);
INSERT INTO listtab VALUES ('Title', 'Smt.', 7);
INSERT INTO listtab VALUES ('Title', 'Kumari.', 8);

INSERT INTO categ_mas VALUES ('General');

INSERT INTO result_settings VALUES ('middle_footer', 'Lab Technician# # ', 5000, 25);
INSERT INTO result_settings VALUES ('right_footer', 'Pathologist# # ', 7895, 25);
INSERT INTO result_settings VALUES ('bottom_footer', 'End of report', 7895, 25);
INSERT INTO result_settings VALUES ('height', ' ', 3070, 3261);

INSERT INTO billtext VALUES (
  'Demo Clinical Laboratory$250$20$16$1',
  'Clinical laboratory and diagnostics$270$50$10$2',
  '12 Sample Street$30$75$9$0',
  'Sample Town 000000$30$92$9$0',
  'Ph: 0000 5550100$550$75$9$0',
  'Mob: 0000000000$550$92$9$0',
  'Reg: 000REG000$30$110$9$0',
  'Thank you$30$400$9$0',
  'Results are for clinical use only$30$520$8$2',
  'logo.jpg$30$20');

INSERT INTO result_text VALUES ('Demo Clinical Laboratory', 'Clinical laboratory and diagnostics',
  '12 Sample Street', 'Sample Town 000000', 'Ph: 0000 5550100', 'Mob: 0000000000',
  'Reg: 000REG000', '-', 'Results are for clinical use only', '.');

INSERT INTO acc_master VALUES ('LabPurchase', 'Purchase', 'Payment');
INSERT INTO acc_master VALUES ('LabFees', 'Lab Fee', 'Receipt');
INSERT INTO acc_master VALUES ('LabFees(Balance)', 'Lab Fee', 'Receipt');
INSERT INTO acc_master VALUES ('Bank', 'Bank', 'Receipt');
