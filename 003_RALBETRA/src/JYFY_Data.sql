-- The program's database JYFY1 on MariaDB 10.11 (lower_case_table_names=1, utf8mb4): tables,
-- views and the seed rows that the start and the login need. Run inside an empty database, by
-- the mariadb client or by the SqlOleDb stand-in's sp_attach_db.
SET NAMES utf8mb4;

CREATE TABLE tbsysparam (
  PNAM VARCHAR(50) NOT NULL PRIMARY KEY,
  PVAL VARCHAR(200)
);

-- Accounting parameters; VALNUM is read into integer fields (the year and month).
CREATE TABLE TBCWPARAM (
  NAMSTR VARCHAR(50) NOT NULL PRIMARY KEY,
  VALSTR VARCHAR(100),
  VALNUM INT
);

-- PwdValidDays holds the department's sysid; 部門 its code ('away' = left).
CREATE TABLE employees (
  SYSBH BIGINT NOT NULL PRIMARY KEY,
  員工編號 VARCHAR(20),
  員工姓名 VARCHAR(30),
  username VARCHAR(20),
  工號 VARCHAR(20),
  password VARCHAR(20),
  部門 VARCHAR(20),
  DEPT VARCHAR(30),
  PwdValidDays BIGINT,
  籍貫 VARCHAR(20),
  職務 VARCHAR(20),
  手機 VARCHAR(20),
  zzzt VARCHAR(10),
  ChgPwdDate VARCHAR(20)
);

-- A tree: the root has sysid 0 and PREID 0. ISCK, AVAID, TMPHAS are 'T'/'F'.
CREATE TABLE departments (
  sysid BIGINT NOT NULL PRIMARY KEY,
  部門編號 VARCHAR(20),
  部門名稱 VARCHAR(30),
  PREID BIGINT,
  ISCK CHAR(1),
  AVAID CHAR(1),
  TMPHAS CHAR(1),
  部門主管 VARCHAR(20),
  ZGGH VARCHAR(20),
  部門級別 INT
);

-- The user groups, a tree like departments; ISCK 'T' = a group with every right.
CREATE TABLE groups (
  sysid BIGINT NOT NULL PRIMARY KEY,
  群組編號 VARCHAR(20),
  群組名稱 VARCHAR(30),
  PREID BIGINT,
  ISCK CHAR(1),
  AVAID CHAR(1),
  TMPHAS CHAR(1)
);

-- The trees' rows: node text "[BH]NAM", tag TYP & SYSBH; soft-deleted rows (AVAID 'F') left out.
CREATE VIEW vdepartments AS
SELECT d.*, d.sysid SYSBH, d.部門編號 BH, d.部門名稱 NAM, CASE WHEN d.ISCK = 'T' THEN '1' ELSE '0' END TYP
FROM departments d WHERE IFNULL(d.AVAID, 'T') <> 'F';

CREATE VIEW vgroups AS
SELECT g.*, g.sysid SYSBH, g.群組編號 BH, g.群組名稱 NAM, CASE WHEN g.ISCK = 'T' THEN '1' ELSE '0' END TYP
FROM groups g WHERE IFNULL(g.AVAID, 'T') <> 'F';

-- Group members: YHID = employees.SYSBH, YHGH its 員工編號.
CREATE TABLE TBSYSUSER (
  GRPID BIGINT NOT NULL,
  YHID BIGINT NOT NULL,
  YHGH VARCHAR(12),
  YHNAM VARCHAR(30),
  YHBM VARCHAR(30),
  ISUSRTRT BOOLEAN,
  ISGRPTRT BOOLEAN,
  PRIMARY KEY (GRPID, YHID)
);

-- Rights per module: ISGRP 1 = a group's row (GRPUSRID = group sysid, TRTID 0), 0 = a user's row
-- (GRPUSRID = employees.SYSBH, TRTID = the group). SHOW is a reserved word in MariaDB, hence
-- the quotes.
CREATE TABLE TBSYSTRANT (
  ISGRP INT NOT NULL,
  GRPUSRID BIGINT NOT NULL,
  TRTID BIGINT NOT NULL,
  MODBH BIGINT NOT NULL,
  ISREPORT BOOLEAN DEFAULT 0,
  NEW BOOLEAN DEFAULT 0,
  SAV BOOLEAN DEFAULT 0,
  DEL BOOLEAN DEFAULT 0,
  PRT BOOLEAN DEFAULT 0,
  CHK BOOLEAN DEFAULT 0,
  LOOK BOOLEAN DEFAULT 0,
  SETUP BOOLEAN DEFAULT 0,
  SAVF BOOLEAN DEFAULT 0,
  ONEPAGE BOOLEAN DEFAULT 0,
  DATA1 BOOLEAN DEFAULT 0,
  DATA2 BOOLEAN DEFAULT 0,
  REFRESH BOOLEAN DEFAULT 0,
  EXPCEL BOOLEAN DEFAULT 0,
  FIND BOOLEAN DEFAULT 0,
  FINDADV BOOLEAN DEFAULT 0,
  UCHK BOOLEAN DEFAULT 0,
  `SHOW` BOOLEAN DEFAULT 0,
  SYSLOG BOOLEAN DEFAULT 0,
  SYSLOCK BOOLEAN DEFAULT 0,
  PRCLOCK BOOLEAN DEFAULT 0,
  ALLEDT BOOLEAN DEFAULT 0,
  CELLTRT BOOLEAN DEFAULT 0,
  PRIMARY KEY (ISGRP, GRPUSRID, MODBH, TRTID)
);

-- Subsystems (menu heads), XH = menu order.
CREATE TABLE tbsysmenu (
  BH BIGINT NOT NULL PRIMARY KEY,
  DIRNAM VARCHAR(30),
  XH INT
);

-- Modules: BH = the form's Tag. Texts hold names or SQL fragments (VARCHAR(100) and TEXT keep
-- the row within InnoDB's row size).
CREATE TABLE tbsysmenusub (
  BH BIGINT NOT NULL PRIMARY KEY,
  DIRBH BIGINT DEFAULT 0,
  MODNAM VARCHAR(100) DEFAULT '',
  MASTTAB VARCHAR(100) DEFAULT '',
  MASTKEY VARCHAR(100) DEFAULT '',
  MASTKEYSTR VARCHAR(100) DEFAULT '',
  MGRDTAB VARCHAR(100) DEFAULT '',
  SEARCHTABNAM VARCHAR(100) DEFAULT '',
  CODENAM VARCHAR(100) DEFAULT '',
  MASTDAT VARCHAR(100) DEFAULT '',
  DETDAT VARCHAR(100) DEFAULT '',
  ORDERPX TEXT DEFAULT '',
  ORDERDET TEXT DEFAULT '',
  DEFWHERE TEXT DEFAULT '',
  ISBILL CHAR(1) DEFAULT '',
  CANPRT CHAR(1) DEFAULT '',
  AUTOBH SMALLINT DEFAULT 0,
  MODBH SMALLINT DEFAULT 0,
  MAXKEY VARCHAR(100) DEFAULT '',
  MAXCON TEXT DEFAULT '',
  BC VARCHAR(100) DEFAULT '',
  SC VARCHAR(100) DEFAULT '',
  FY11 VARCHAR(100) DEFAULT '',
  FY21 VARCHAR(100) DEFAULT '',
  PRINTROWS SMALLINT DEFAULT 0,
  SHOWDAYNUM INT DEFAULT 0,
  ZD1 VARCHAR(100) DEFAULT '', ZD2 VARCHAR(100) DEFAULT '', ZD3 VARCHAR(100) DEFAULT '', ZD4 VARCHAR(100) DEFAULT '', ZD5 VARCHAR(100) DEFAULT '',
  ZDD1 VARCHAR(100) DEFAULT '', ZDD2 VARCHAR(100) DEFAULT '', ZDD3 VARCHAR(100) DEFAULT '', ZDD4 VARCHAR(100) DEFAULT '', ZDD5 VARCHAR(100) DEFAULT '',
  DETTAB1 VARCHAR(100) DEFAULT '', DETTAB2 VARCHAR(100) DEFAULT '', DETTAB3 VARCHAR(100) DEFAULT '', DETTAB4 VARCHAR(100) DEFAULT '', DETTAB5 VARCHAR(100) DEFAULT '',
  DGRDDET1 VARCHAR(100) DEFAULT '', DGRDDET2 VARCHAR(100) DEFAULT '', DGRDDET3 VARCHAR(100) DEFAULT '', DGRDDET4 VARCHAR(100) DEFAULT '', DGRDDET5 VARCHAR(100) DEFAULT '',
  DETKEY1 VARCHAR(100) DEFAULT '', DETKEY2 VARCHAR(100) DEFAULT '', DETKEY3 VARCHAR(100) DEFAULT '', DETKEY4 VARCHAR(100) DEFAULT '', DETKEY5 VARCHAR(100) DEFAULT '',
  SHOWDETWHE1 TEXT DEFAULT '', SHOWDETWHE2 TEXT DEFAULT '', SHOWDETWHE3 TEXT DEFAULT '', SHOWDETWHE4 TEXT DEFAULT '', SHOWDETWHE5 TEXT DEFAULT '',
  TAB1_ACT VARCHAR(20) DEFAULT '', TAB2_ACT VARCHAR(20) DEFAULT '', TAB3_ACT VARCHAR(20) DEFAULT '', TAB4_ACT VARCHAR(20) DEFAULT '', TAB5_ACT VARCHAR(20) DEFAULT '',
  HJ1_HJNAM VARCHAR(100) DEFAULT '', HJ1_CZNAM VARCHAR(100) DEFAULT '', HJ1_CZNAM_F VARCHAR(100) DEFAULT '', HJ1_KSZT VARCHAR(100) DEFAULT '', HJ1_JSZT VARCHAR(100) DEFAULT '', HJ1_FDZT VARCHAR(100) DEFAULT '',
  HJ1_COND TEXT DEFAULT '', HJ1_COND_F TEXT DEFAULT '', HJ1_PIC VARCHAR(100) DEFAULT '', HJ1_PIC_F VARCHAR(100) DEFAULT '', HJ1_PROC VARCHAR(100) DEFAULT '', HJ1_PROC_F VARCHAR(100) DEFAULT '',
  HJ1_INSGHFIED VARCHAR(100) DEFAULT '', HJ1_INSNAMFIED VARCHAR(100) DEFAULT '', HJ1_INSDATFIED VARCHAR(100) DEFAULT '', HJ1_INSSTAFIED VARCHAR(100) DEFAULT '',
  HJ1_DELLIMIT TEXT DEFAULT '', HJ1_XGLIMIT TEXT DEFAULT '', HJ1_QM BOOLEAN DEFAULT 0,
  HJ2_HJNAM VARCHAR(100) DEFAULT '', HJ2_CZNAM VARCHAR(100) DEFAULT '', HJ2_CZNAM_F VARCHAR(100) DEFAULT '', HJ2_KSZT VARCHAR(100) DEFAULT '', HJ2_JSZT VARCHAR(100) DEFAULT '', HJ2_FDZT VARCHAR(100) DEFAULT '',
  HJ2_COND TEXT DEFAULT '', HJ2_COND_F TEXT DEFAULT '', HJ2_PIC VARCHAR(100) DEFAULT '', HJ2_PIC_F VARCHAR(100) DEFAULT '', HJ2_PROC VARCHAR(100) DEFAULT '', HJ2_PROC_F VARCHAR(100) DEFAULT '',
  HJ2_INSGHFIED VARCHAR(100) DEFAULT '', HJ2_INSNAMFIED VARCHAR(100) DEFAULT '', HJ2_INSDATFIED VARCHAR(100) DEFAULT '', HJ2_INSSTAFIED VARCHAR(100) DEFAULT '',
  HJ2_DELLIMIT TEXT DEFAULT '', HJ2_XGLIMIT TEXT DEFAULT '', HJ2_QM BOOLEAN DEFAULT 0,
  HJ3_HJNAM VARCHAR(100) DEFAULT '', HJ3_CZNAM VARCHAR(100) DEFAULT '', HJ3_CZNAM_F VARCHAR(100) DEFAULT '', HJ3_KSZT VARCHAR(100) DEFAULT '', HJ3_JSZT VARCHAR(100) DEFAULT '', HJ3_FDZT VARCHAR(100) DEFAULT '',
  HJ3_COND TEXT DEFAULT '', HJ3_COND_F TEXT DEFAULT '', HJ3_PIC VARCHAR(100) DEFAULT '', HJ3_PIC_F VARCHAR(100) DEFAULT '', HJ3_PROC VARCHAR(100) DEFAULT '', HJ3_PROC_F VARCHAR(100) DEFAULT '',
  HJ3_INSGHFIED VARCHAR(100) DEFAULT '', HJ3_INSNAMFIED VARCHAR(100) DEFAULT '', HJ3_INSDATFIED VARCHAR(100) DEFAULT '', HJ3_INSSTAFIED VARCHAR(100) DEFAULT '',
  HJ3_DELLIMIT TEXT DEFAULT '', HJ3_XGLIMIT TEXT DEFAULT '', HJ3_QM BOOLEAN DEFAULT 0,
  HJ4_HJNAM VARCHAR(100) DEFAULT '', HJ4_CZNAM VARCHAR(100) DEFAULT '', HJ4_CZNAM_F VARCHAR(100) DEFAULT '', HJ4_KSZT VARCHAR(100) DEFAULT '', HJ4_JSZT VARCHAR(100) DEFAULT '', HJ4_FDZT VARCHAR(100) DEFAULT '',
  HJ4_COND TEXT DEFAULT '', HJ4_COND_F TEXT DEFAULT '', HJ4_PIC VARCHAR(100) DEFAULT '', HJ4_PIC_F VARCHAR(100) DEFAULT '', HJ4_PROC VARCHAR(100) DEFAULT '', HJ4_PROC_F VARCHAR(100) DEFAULT '',
  HJ4_INSGHFIED VARCHAR(100) DEFAULT '', HJ4_INSNAMFIED VARCHAR(100) DEFAULT '', HJ4_INSDATFIED VARCHAR(100) DEFAULT '', HJ4_INSSTAFIED VARCHAR(100) DEFAULT '',
  HJ4_DELLIMIT TEXT DEFAULT '', HJ4_XGLIMIT TEXT DEFAULT '', HJ4_QM BOOLEAN DEFAULT 0,
  HJ5_HJNAM VARCHAR(100) DEFAULT '', HJ5_CZNAM VARCHAR(100) DEFAULT '', HJ5_CZNAM_F VARCHAR(100) DEFAULT '', HJ5_KSZT VARCHAR(100) DEFAULT '', HJ5_JSZT VARCHAR(100) DEFAULT '', HJ5_FDZT VARCHAR(100) DEFAULT '',
  HJ5_COND TEXT DEFAULT '', HJ5_COND_F TEXT DEFAULT '', HJ5_PIC VARCHAR(100) DEFAULT '', HJ5_PIC_F VARCHAR(100) DEFAULT '', HJ5_PROC VARCHAR(100) DEFAULT '', HJ5_PROC_F VARCHAR(100) DEFAULT '',
  HJ5_INSGHFIED VARCHAR(100) DEFAULT '', HJ5_INSNAMFIED VARCHAR(100) DEFAULT '', HJ5_INSDATFIED VARCHAR(100) DEFAULT '', HJ5_INSSTAFIED VARCHAR(100) DEFAULT '',
  HJ5_DELLIMIT TEXT DEFAULT '', HJ5_XGLIMIT TEXT DEFAULT '', HJ5_QM BOOLEAN DEFAULT 0
);

-- A module's approval-flow settings; ISFLOW 'Y' = the module uses TBYSFLOW.
CREATE TABLE tbsysmenuext (
  BH BIGINT NOT NULL PRIMARY KEY,
  HJGX1 VARCHAR(30) DEFAULT '', HJGX2 VARCHAR(30) DEFAULT '', HJGX3 VARCHAR(30) DEFAULT '', HJGX4 VARCHAR(30) DEFAULT '', HJGX5 VARCHAR(30) DEFAULT '',
  HJFW1 VARCHAR(30) DEFAULT '', HJFW2 VARCHAR(30) DEFAULT '', HJFW3 VARCHAR(30) DEFAULT '', HJFW4 VARCHAR(30) DEFAULT '', HJFW5 VARCHAR(30) DEFAULT '',
  ISFLOW CHAR(1) DEFAULT 'N'
);

-- Grid column formats per module, table/view (TABNAM), grid (GRDNAM) and user (EMPNO; '' = the
-- module's default).
CREATE TABLE TBSYSFORMAT (
  SYSBH BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  MODBH BIGINT,
  TABNAM VARCHAR(50),
  GRDNAM VARCHAR(50),
  EMPNO VARCHAR(20),
  COLNAM VARCHAR(50),
  COLHEAD VARCHAR(30),
  COLDISPLAYXH INT,
  COLWIDTH INT,
  COLFROZEN BOOLEAN,
  COLSHOW BOOLEAN,
  ISREAD BOOLEAN,
  ISHIDE BOOLEAN,
  ISMUST BOOLEAN,
  ISVALID BOOLEAN DEFAULT 1,
  ISSHOW BOOLEAN DEFAULT 1,
  COL2 BOOLEAN DEFAULT 1,
  COL3 BOOLEAN DEFAULT 1,
  COL4 BOOLEAN DEFAULT 1,
  COL5 BOOLEAN DEFAULT 1
);

CREATE VIEW vtbsysformat AS
SELECT f.*, e.員工姓名 EMPNAM FROM TBSYSFORMAT f LEFT JOIN employees e ON e.員工編號 = f.EMPNO;

-- Saved queries; FINDTYP '常用', '限制' or '首頁'.
CREATE TABLE tbsysfind (
  MODBH BIGINT,
  FINDNAM VARCHAR(50),
  FINDSQL TEXT,
  FINDTYP VARCHAR(10)
);

-- Who may use a saved query (FINDNAM), or an approval stage (FINDNAM 'A'..'D', 'U').
CREATE TABLE tbsysfindyh (
  BH BIGINT,
  GH VARCHAR(20),
  XM VARCHAR(30),
  FINDNAM VARCHAR(50),
  GHID BIGINT
);

-- Import sources: columns SCOL of table STAB shown as DCOL; flags 'T'/'F'.
CREATE TABLE tbsyssource (
  MODH BIGINT,
  IMPNAM VARCHAR(50),
  STAB VARCHAR(50),
  DTAB VARCHAR(50),
  ISAUTO CHAR(1),
  ISDEF CHAR(1),
  AVAID CHAR(1),
  SCOL VARCHAR(50),
  DCOL VARCHAR(50),
  SHEAD VARCHAR(30),
  KD INT,
  ISSHOW CHAR(1),
  ISFIND CHAR(1),
  XH INT
);

-- The event log; BH = module (0 = login), SYSBH = the record.
CREATE TABLE tbsysevent (
  ITEMID BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  BH BIGINT,
  SHTYP VARCHAR(50),
  DAT VARCHAR(30),
  EMPNO VARCHAR(20),
  EMPNAM VARCHAR(30),
  EVENTSTR VARCHAR(200),
  SYSBH BIGINT,
  MYADVICE VARCHAR(200)
);

-- SHOW is a reserved word in MariaDB, hence the quotes.
CREATE TABLE tbsystyp (
  BH VARCHAR(20) NOT NULL PRIMARY KEY,
  KIND VARCHAR(30),
  VAL VARCHAR(50),
  MEMO VARCHAR(60),
  `SHOW` VARCHAR(60),
  EXP VARCHAR(60)
);

-- Notices; WSEL holds the T-SQL text that spSMS runs.
CREATE TABLE tbsyssms (
  SYSBH BIGINT NOT NULL PRIMARY KEY,
  FLAG BOOLEAN,
  XTFLAG BOOLEAN,
  SJFLAG BOOLEAN,
  MODH VARCHAR(20),
  TITLE VARCHAR(50),
  STRSQL TEXT,
  STRGRP TEXT,
  STRORD TEXT,
  ISTXT BOOLEAN,
  ISGB BOOLEAN,
  QTXT TEXT,
  HTXT TEXT,
  WSEL TEXT,
  WJG INT,
  JB INT,
  HJ INT,
  DHCF CHAR(1)
);

-- A notice's receivers (BH = tbsyssms.SYSBH).
CREATE TABLE TBSYSSMSD (
  ITEMID BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  BH BIGINT,
  EMPID BIGINT,
  EMPNAM VARCHAR(20),
  EMPNO VARCHAR(20),
  DEPT VARCHAR(20),
  DEPTID BIGINT,
  SJH VARCHAR(11),
  ALLOW BOOLEAN
);

CREATE VIEW vTbsyssmsd AS
SELECT d.*, s.FLAG, s.XTFLAG, s.SJFLAG, s.TITLE FROM TBSYSSMSD d JOIN tbsyssms s ON s.SYSBH = d.BH;

-- Notices sent; DAT 'yyyy-MM-dd'.
CREATE TABLE tbsyssmslog (
  ITEMID BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  SMSBH BIGINT,
  EMPID BIGINT,
  DAT VARCHAR(10),
  ISXTOLD SMALLINT,
  ISSJOLD SMALLINT,
  HJ SMALLINT,
  JB INT
);

-- Approval-flow stages of a record (MODH module, SYSH record); HJFH '0', 'A'..'D', 'U'; CHK_A..C
-- the approvers' employees.SYSBH.
CREATE TABLE TBYSFLOW (
  ITEMID BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  MODH BIGINT,
  SYSH BIGINT,
  XH INT,
  HJFH VARCHAR(2),
  HJFH_F VARCHAR(2),
  HJNAM VARCHAR(30),
  HJNAM_F VARCHAR(30),
  ISFLAG SMALLINT DEFAULT 0,
  FLAG SMALLINT DEFAULT 0,
  ISHOT SMALLINT DEFAULT 0,
  ISOK SMALLINT DEFAULT 0,
  ISFIRSTHJ SMALLINT DEFAULT 0,
  ISLASTHJ SMALLINT DEFAULT 0,
  ISLASTOK SMALLINT DEFAULT 0,
  CHK BIGINT DEFAULT 0,
  CHK_A BIGINT DEFAULT 0,
  CHK_B BIGINT DEFAULT 0,
  CHK_C BIGINT DEFAULT 0,
  CHK_A_NAM VARCHAR(30),
  CHK_B_NAM VARCHAR(30),
  CHK_C_NAM VARCHAR(30),
  CHK_A_BM VARCHAR(30),
  CHK_B_BM VARCHAR(30),
  CHK_C_BM VARCHAR(30),
  LASTYY VARCHAR(100)
);

-- What each approver did at a stage (FLOWID = TBYSFLOW.ITEMID).
CREATE TABLE TBYSFLOWDET (
  ITEMID BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  MODH BIGINT,
  SYSH BIGINT,
  FLOWID BIGINT,
  EMPID BIGINT,
  EMPNO VARCHAR(20),
  EMPNAM VARCHAR(30),
  DEPID BIGINT,
  DEPNO VARCHAR(20),
  DEPNAM VARCHAR(30),
  DAT VARCHAR(30),
  ISOK SMALLINT,
  MEMO VARCHAR(200)
);

-- Pictures of a customer or an employee (CUS = its code).
CREATE TABLE t_cusfiles (
  ID BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  CUS VARCHAR(20),
  FILESN VARCHAR(100),
  FILES LONGBLOB,
  UPTIME VARCHAR(10)
);

-- Target of the designers' placeholder commands (SELECT a FROM TB); stays empty.
CREATE TABLE tb (
  a INT
);

INSERT INTO tbsysparam (PNAM, PVAL) VALUES
  ('version', '2012.01.01'), ('mpsdatstyle', '0'), ('upnow', '0'), ('localcurrency', 'RMB'),
  ('jejd', '2'), ('autogetprice', '0');

INSERT INTO TBCWPARAM (NAMSTR, VALSTR, VALNUM) VALUES
  ('company', '试用单位', NULL), ('ysnownian', '2014', 2014), ('ysnowyue', '07', 7), ('ysbxdgl', '0', 0);

-- 部門編號 is the sysid as text: ufrmDept writes it so.
INSERT INTO departments (sysid, 部門編號, 部門名稱, PREID, ISCK, AVAID, TMPHAS, 部門主管, ZGGH, 部門級別) VALUES
  (0, '0', '公司', 0, 'F', 'T', 'T', '', '', 0),
  (1, '1', '管理部', 0, 'F', 'T', 'F', '', '', 1);

INSERT INTO employees (SYSBH, 員工編號, 員工姓名, username, 工號, password, 部門, DEPT, PwdValidDays, zzzt) VALUES
  (102, 'SYS01', '管理员', 'SYS01', 'SYS01', '', '1', '管理部', 1, '在职');

INSERT INTO groups (sysid, 群組編號, 群組名稱, PREID, ISCK, AVAID, TMPHAS) VALUES
  (0, '0', '全部群组', 0, 'F', 'T', 'T'),
  (1, '01', '系统管理员', 0, 'T', 'T', 'F');

INSERT INTO TBSYSUSER (GRPID, YHID, YHGH, YHNAM, YHBM, ISUSRTRT, ISGRPTRT) VALUES
  (1, 102, 'SYS01', '管理员', '1', 1, 1);

-- Initialise data (ufrmXCsh): clears the logs and the documents the modules' screens write
-- (customers, advance receipts, BOM lines, budget subjects with their lines, standards and month
-- closings, claims and adjustments, loans and settlement slips, petty-cash accounts and books,
-- notices), leaving the setup tables and seeds.
DELIMITER $$
CREATE PROCEDURE spYsinit()
BEGIN
  TRUNCATE TABLE tbsysevent;
  TRUNCATE TABLE TBYSFLOW;
  TRUNCATE TABLE TBYSFLOWDET;
  TRUNCATE TABLE tbsyssmslog;
  TRUNCATE TABLE Customers;
  TRUNCATE TABLE CUSTDET1;
  TRUNCATE TABLE CUSTDET2;
  TRUNCATE TABLE TBCWFKD;
  TRUNCATE TABLE TBSYSBOM;
  TRUNCATE TABLE TBYSSYSKM;
  TRUNCATE TABLE TBYSSYSXM;
  TRUNCATE TABLE TBYSSYSBZ;
  TRUNCATE TABLE TBYSSYSXMJZ_Y;
  TRUNCATE TABLE tbyssysxmjz;
  TRUNCATE TABLE TBYSSYSXMTMP;
  TRUNCATE TABLE TBYSSYSPZ;
  TRUNCATE TABLE TBYSSYSPZD;
  TRUNCATE TABLE TBRSQJD;
  TRUNCATE TABLE TBYSMONEY;
  TRUNCATE TABLE TBYSDET;
  TRUNCATE TABLE tbsyssms;
  TRUNCATE TABLE TBSYSSMSD;
END$$
DELIMITER ;

-- Department names are unique (ufrmDept's note says so): a name given twice is refused.
ALTER TABLE departments ADD UNIQUE KEY uqDeptName (部門名稱);

-- The department hierarchy for the budget reports: rebuilt from departments when a row has
-- ISUP 1 (ufrmDept marks it so) or the table is empty.
CREATE TABLE tbysdept (
  ITEMID BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  SYSID BIGINT,
  SUBID BIGINT,
  LEV INT,
  ISUP SMALLINT,
  TMP INT,
  C0 BIGINT, C1 BIGINT, C2 BIGINT, C3 BIGINT, C4 BIGINT, C5 BIGINT
);

-- ufrmMytrant's grids: the rights rows with their module's name (DETTAB1), the columns its rights
-- grids show (DGRDDET1: the module name first, then the flags only, which its tick menu sets),
-- and the members with the grid's tick column tempCheck (MGRDTAB; only its type is read).
CREATE VIEW vtbsystrant AS
SELECT m.MODNAM, t.NEW, t.SAV, t.DEL, t.PRT, t.CHK, t.LOOK, t.SETUP, t.SAVF, t.ONEPAGE, t.DATA1, t.DATA2, t.REFRESH, t.EXPCEL, t.FIND, t.FINDADV, t.UCHK, t.`SHOW`, t.SYSLOG, t.SYSLOCK, t.PRCLOCK, t.ALLEDT, t.CELLTRT, t.ISGRP, t.GRPUSRID, t.TRTID, t.MODBH, t.ISREPORT
FROM TBSYSTRANT t JOIN tbsysmenusub m ON m.BH = t.MODBH;

CREATE VIEW vtbsystrant1 AS
SELECT MODNAM, NEW, SAV, DEL, PRT, CHK, LOOK, SETUP, SAVF, ONEPAGE, DATA1, DATA2, REFRESH, EXPCEL, FIND, FINDADV, UCHK, `SHOW`, SYSLOG, SYSLOCK, PRCLOCK, ALLEDT, CELLTRT FROM vtbsystrant;

CREATE VIEW vtbsysuser AS
SELECT ISGRPTRT tempCheck, GRPID, YHID, YHGH, YHNAM, YHBM, ISUSRTRT, ISGRPTRT FROM TBSYSUSER;

-- The system modules: departments, user groups and the groups' members and rights.
INSERT INTO tbsysmenu (BH, DIRNAM, XH) VALUES (90, '系统管理', 90);

INSERT INTO tbsysmenusub (BH, DIRBH, MODNAM, MASTTAB, MGRDTAB, DETTAB1, DGRDDET1) VALUES
  (10100, 90, '部门设置', 'departments', '', '', ''),
  (10200, 90, '用户分组', 'groups', '', '', ''),
  (10300, 90, '用户权限', 'TBSYSUSER', 'vtbsysuser', 'vtbsystrant', 'vtbsystrant1');

INSERT INTO tbsysmenuext (BH, ISFLOW) VALUES (10100, 'N'), (10200, 'N'), (10300, 'N');

-- Notices and SMS (ufrmSMS): its module, and its list's default columns (the others hidden).
INSERT INTO tbsysmenusub (BH, DIRBH, MODNAM) VALUES (10900, 90, '系统通知与短信');

INSERT INTO TBSYSFORMAT (MODBH, TABNAM, GRDNAM, EMPNO, COLNAM, COLHEAD, COLDISPLAYXH, COLWIDTH, ISREAD) VALUES
  (10900, 'vTbsyssmsd', 'dgvView', '', 'TITLE', '通知', 0, 300, 1),
  (10900, 'vTbsyssmsd', 'dgvView', '', 'XTFLAG', '系统通知', 1, 80, 1),
  (10900, 'vTbsyssmsd', 'dgvView', '', 'SJFLAG', '手机短信', 2, 80, 1),
  (10900, 'vTbsyssmsd', 'dgvView', '', 'ALLOW', '拒绝', 3, 60, 0);

-- Delivers the enabled system notices (FLAG, XTFLAG; only p_sysbh unless it is 0) into
-- tbsyssmslog. A notice's recipients are the employees in service when it is a broadcast (ISGB),
-- else its TBSYSSMSD rows; a TBSYSSMSD row with ALLOW refuses it. A recipient gets a row dated
-- today when the notice's count query WSEL, with #@EMPID# set to the recipient, counts 0 (the
-- WSEL ufrmSMS writes counts the rows the recipient already has). WSEL holds T-SQL's
-- "select @intOutput=<count> from ..."; it runs as "SET @intOutput = (select <count> from ...)".
-- p_empid is who publishes; p_str returns the number of rows written.
DELIMITER $$
CREATE PROCEDURE spSMS(IN p_sysbh BIGINT, IN p_empid INT, OUT p_str VARCHAR(30))
BEGIN
  DECLARE v_notice BIGINT DEFAULT -1;
  DECLARE v_emp BIGINT;
  DECLARE v_isgb INT;
  DECLARE v_jb INT;
  DECLARE v_wsel TEXT;
  DECLARE v_added INT DEFAULT 0;
  notices: LOOP
    SET v_notice = (SELECT MIN(SYSBH) FROM tbsyssms WHERE SYSBH > v_notice AND FLAG = 1 AND XTFLAG = 1 AND (p_sysbh = 0 OR SYSBH = p_sysbh));
    IF v_notice IS NULL THEN LEAVE notices; END IF;
    SELECT IFNULL(ISGB, 0), JB, REPLACE(WSEL, '@intOutput=', '') INTO v_isgb, v_jb, v_wsel FROM tbsyssms WHERE SYSBH = v_notice;
    SET v_emp = -1;
    recipients: LOOP
      SET v_emp = (SELECT MIN(m.SYSBH) FROM employees m WHERE m.SYSBH > v_emp AND IFNULL(m.部門, '') <> 'away'
        AND (v_isgb = 1 OR EXISTS (SELECT 1 FROM TBSYSSMSD d WHERE d.BH = v_notice AND d.EMPID = m.SYSBH))
        AND NOT EXISTS (SELECT 1 FROM TBSYSSMSD d WHERE d.BH = v_notice AND d.EMPID = m.SYSBH AND d.ALLOW = 1));
      IF v_emp IS NULL THEN LEAVE recipients; END IF;
      SET @sql = CONCAT('SET @intOutput = (', REPLACE(v_wsel, '#@EMPID#', v_emp), ')');
      PREPARE q FROM @sql;
      EXECUTE q;
      DEALLOCATE PREPARE q;
      IF @intOutput = 0 THEN
        INSERT INTO tbsyssmslog (SMSBH, EMPID, DAT, ISXTOLD, ISSJOLD, HJ, JB) VALUES (v_notice, v_emp, DATE_FORMAT(CURDATE(), '%Y-%m-%d'), 0, 0, 0, v_jb);
        SET v_added = v_added + 1;
      END IF;
    END LOOP;
  END LOOP;
  SET p_str = v_added;
END$$
DELIMITER ;

-- Customers (ufrmClient, module 110100); SYSBH comes from getNumber. Step 1 (审核) writes SH_*,
-- step 2 (信用控制) BLSTATE with its user in 理貨組, number in XYED and date in BZNR.
CREATE TABLE Customers (
  SYSBH BIGINT NOT NULL PRIMARY KEY,
  客戶編號 VARCHAR(16), 客戶代號 VARCHAR(50), 客戶簡稱 VARCHAR(40), 客戶全稱 VARCHAR(40), 客戶英名 VARCHAR(50),
  統一編號 VARCHAR(20), 聯絡人 VARCHAR(20), 電話 VARCHAR(20), 財務聯絡人 VARCHAR(20), 財務電話 VARCHAR(20),
  傳真 VARCHAR(20), 公司地址 VARCHAR(70), 送貨地址 VARCHAR(70), 開始日期 VARCHAR(20), SR VARCHAR(20),
  SR名稱 VARCHAR(30), 理貨組 VARCHAR(50), 變更瓦數 VARCHAR(12), 幣別 VARCHAR(4), 稅率 DECIMAL(5,2),
  每月結帳日 TINYINT UNSIGNED, 次月對帳日 TINYINT UNSIGNED, 支付日 TINYINT UNSIGNED, 天 TINYINT UNSIGNED,
  負責人 VARCHAR(20), 信用額度 DECIMAL(19,4), 備註欄 VARCHAR(200), 允許出貨 BOOLEAN, 客戶類別 VARCHAR(20),
  助理名稱 VARCHAR(30), 助理工號 VARCHAR(10), XYED VARCHAR(30), YED DECIMAL(19,4), XYTS INT, JHJZRQ VARCHAR(50),
  JHCHK VARCHAR(20), KHYQ VARCHAR(100), BZNR VARCHAR(50), BBNAM VARCHAR(12), LOCKCK BOOLEAN, FKFS VARCHAR(20),
  YSKE DECIMAL(19,4), YFKE DECIMAL(19,4), SH_GH1 VARCHAR(10), SH_NAM1 VARCHAR(20), SH_DAT1 VARCHAR(20),
  SH_CHKSTATE VARCHAR(20), BL_NAM1 VARCHAR(20), BL_DAT1 VARCHAR(20), BLSTATE VARCHAR(20), CJR VARCHAR(20),
  CJRNAM VARCHAR(30), CJRQ VARCHAR(20)
);

-- A customer's contacts and competitors (BH = Customers.SYSBH).
CREATE TABLE CUSTDET1 (
  SYSBH BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  BH BIGINT, NAM VARCHAR(30), ZW VARCHAR(20), SR VARCHAR(20), AH VARCHAR(50), RG VARCHAR(50), HF BOOLEAN,
  SJ VARCHAR(24), ZD BOOLEAN, BGDH VARCHAR(24), JTDH VARCHAR(24), QQ VARCHAR(24), EMAIL VARCHAR(24), MEMO VARCHAR(150)
);

CREATE TABLE CUSTDET2 (
  SYSBH BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  BH BIGINT, NAM VARCHAR(50), YS VARCHAR(150), CL VARCHAR(150), QZ BOOLEAN, MEMO VARCHAR(150)
);

-- A new number for table pTab: mode 0 the largest pKey + 1, from 2 (keys 0 and 1 are no records
-- to the program's log); mode n the largest number in the last n characters of pKey + 1, n
-- digits long; over the rows of condition pCond.
DELIMITER $$
CREATE PROCEDURE getNumber(IN pTab VARCHAR(20), IN pKey VARCHAR(20), IN pMode INT, IN pCond VARCHAR(500), OUT pNum VARCHAR(20))
BEGIN
  SET @gnSql = CONCAT('SELECT IFNULL(MAX(', IF(pMode = 0, pKey, CONCAT('CAST(RIGHT(', pKey, ',', pMode, ') AS UNSIGNED)')),
    '),', IF(pMode = 0, 1, 0), ')+1 INTO @gnNum FROM ', pTab, ' WHERE ', IF(IFNULL(TRIM(pCond), '') = '', '(1=1)', pCond));
  PREPARE gnStmt FROM @gnSql;
  EXECUTE gnStmt;
  DEALLOCATE PREPARE gnStmt;
  SET pNum = IF(pMode = 0, @gnNum, LPAD(@gnNum, pMode, '0'));
END$$

-- The approval flow of record pDid of module pModh (tbsysmenuext.ISFLOW 'Y'). pIsdel 0, a new
-- record: one TBYSFLOW row per step n of the module that has a name (HJn_HJNAM), HJFH A,B,C,D,U
-- and HJFH_F E,F,G,H,V, approved by the first three employees given that step in tbsysfindyh;
-- the first step is current. pIsdel 1: the record's flow rows are removed.
CREATE PROCEDURE spCheckFlow(IN pDid BIGINT, IN pEmpid BIGINT, IN pModh BIGINT, IN pMasttab VARCHAR(32), IN pMastkey VARCHAR(32), IN pIsdel INT)
BEGIN
  DECLARE n INT DEFAULT 1;
  DECLARE vNam, vNamF VARCHAR(100);
  DECLARE vFirst, vLast INT;
  DELETE FROM TBYSFLOW WHERE MODH = pModh AND SYSH = pDid;
  IF pIsdel = 0 THEN
    WHILE n <= 5 DO
      SELECT ELT(n, HJ1_HJNAM, HJ2_HJNAM, HJ3_HJNAM, HJ4_HJNAM, HJ5_HJNAM), ELT(n, HJ1_CZNAM_F, HJ2_CZNAM_F, HJ3_CZNAM_F, HJ4_CZNAM_F, HJ5_CZNAM_F)
        INTO vNam, vNamF FROM tbsysmenusub WHERE BH = pModh;
      IF IFNULL(vNam, '') <> '' THEN
        INSERT INTO TBYSFLOW (MODH, SYSH, XH, HJFH, HJFH_F, HJNAM, HJNAM_F, ISFLAG, CHK_A, CHK_A_NAM, CHK_A_BM, CHK_B, CHK_B_NAM, CHK_B_BM, CHK_C, CHK_C_NAM, CHK_C_BM)
        SELECT pModh, pDid, n, SUBSTRING('ABCDU', n, 1), SUBSTRING('EFGHV', n, 1), vNam, vNamF, 1,
          IFNULL(MAX(IF(r = 1, id, NULL)), 0), MAX(IF(r = 1, nam, NULL)), MAX(IF(r = 1, bm, NULL)),
          IFNULL(MAX(IF(r = 2, id, NULL)), 0), MAX(IF(r = 2, nam, NULL)), MAX(IF(r = 2, bm, NULL)),
          IFNULL(MAX(IF(r = 3, id, NULL)), 0), MAX(IF(r = 3, nam, NULL)), MAX(IF(r = 3, bm, NULL))
        FROM (SELECT e.SYSBH id, e.員工姓名 nam, e.DEPT bm, ROW_NUMBER() OVER (ORDER BY e.SYSBH) r
              FROM tbsysfindyh y JOIN employees e ON e.員工編號 = y.GH
              WHERE y.BH = pModh AND y.FINDNAM = SUBSTRING('ABCDU', n, 1)) a;
      END IF;
      SET n = n + 1;
    END WHILE;
    SELECT MIN(XH), MAX(XH) INTO vFirst, vLast FROM TBYSFLOW WHERE MODH = pModh AND SYSH = pDid;
    UPDATE TBYSFLOW SET ISFIRSTHJ = 1, ISHOT = 1 WHERE MODH = pModh AND SYSH = pDid AND XH = vFirst;
    UPDATE TBYSFLOW SET ISLASTHJ = 1 WHERE MODH = pModh AND SYSH = pDid AND XH = vLast;
  END IF;
END$$
DELIMITER ;

-- The basic-data modules: code tables (ufrmType) and customers (ufrmClient).
INSERT INTO tbsysmenu (BH, DIRNAM, XH) VALUES (10, '基础', 10);

INSERT INTO tbsysmenusub (BH, DIRBH, MODNAM, MASTTAB, MASTKEY) VALUES (100100, 10, '代码设置', 'TBSYSTYP', 'BH');

INSERT INTO tbsysmenusub (BH, DIRBH, MODNAM, MASTTAB, MASTKEY, MASTKEYSTR, MGRDTAB, SEARCHTABNAM, CODENAM, MASTDAT, DEFWHERE,
  CANPRT, AUTOBH, MODBH, MAXKEY, ZD1, ZD2, ZD3, ZD4, ZD5, DETTAB1, DETTAB2, DGRDDET1, DGRDDET2,
  HJ1_HJNAM, HJ1_CZNAM, HJ1_CZNAM_F, HJ1_KSZT, HJ1_JSZT, HJ1_FDZT, HJ1_COND, HJ1_COND_F,
  HJ1_INSSTAFIED, HJ1_INSNAMFIED, HJ1_INSGHFIED, HJ1_INSDATFIED, HJ1_XGLIMIT, HJ1_DELLIMIT,
  HJ2_HJNAM, HJ2_CZNAM, HJ2_CZNAM_F, HJ2_KSZT, HJ2_JSZT, HJ2_FDZT, HJ2_COND, HJ2_COND_F,
  HJ2_INSSTAFIED, HJ2_INSNAMFIED, HJ2_INSGHFIED, HJ2_INSDATFIED) VALUES
  (110100, 10, '客户资料', 'Customers', 'SYSBH', '客戶編號', 'Customers', 'Customers', 'SYSBH', '開始日期', '(1=1)',
  'T', 1, 0, '客戶編號', '客戶編號', '客戶簡稱', '客戶全稱', '電話', '聯絡人', 'CUSTDET1', 'CUSTDET2', 'CUSTDET1', 'CUSTDET2',
  '审核', '审核', '反审核', '未审核', '已审核', '未审核', 'SH_CHKSTATE<>N''已审核''', 'SH_CHKSTATE=N''已审核''',
  'SH_CHKSTATE', 'SH_NAM1', 'SH_GH1', 'SH_DAT1', 'SH_CHKSTATE=N''已审核''', 'SH_CHKSTATE=N''已审核''',
  '信用控制', '冻结信用', '解冻信用', '正常', '冻结', '正常', 'BLSTATE<>N''冻结''', 'BLSTATE=N''冻结''',
  'BLSTATE', '理貨組', 'XYED', 'BZNR');

INSERT INTO tbsysmenuext (BH, ISFLOW) VALUES (100100, 'N'), (110100, 'N');

-- The administrator runs both customer steps.
INSERT INTO tbsysfindyh (BH, GH, XM, FINDNAM, GHID) VALUES (110100, 'SYS01', '管理员', 'A', 102), (110100, 'SYS01', '管理员', 'B', 102);

-- The list's columns, read-only, so that a double click opens the record (the others hidden).
INSERT INTO TBSYSFORMAT (MODBH, TABNAM, GRDNAM, EMPNO, COLNAM, COLHEAD, COLDISPLAYXH, COLWIDTH, ISREAD) VALUES
  (110100, 'Customers', 'dgvView', '', '客戶編號', '客户编号', 0, 80, 1), (110100, 'Customers', 'dgvView', '', '客戶簡稱', '客户简称', 1, 100, 1),
  (110100, 'Customers', 'dgvView', '', '客戶全稱', '客户全称', 2, 160, 1), (110100, 'Customers', 'dgvView', '', '聯絡人', '联络人', 3, 80, 1),
  (110100, 'Customers', 'dgvView', '', '電話', '电话', 4, 100, 1), (110100, 'Customers', 'dgvView', '', '客戶類別', '客户类别', 5, 70, 1),
  (110100, 'Customers', 'dgvView', '', 'SH_CHKSTATE', '审核状态', 6, 70, 1), (110100, 'Customers', 'dgvView', '', 'BLSTATE', '信用状态', 7, 70, 1);

-- The customer categories (VAL the code, MEMO its description) and settlement terms the
-- customer screen lists.
INSERT INTO tbsystyp (BH, KIND, VAL, MEMO) VALUES
  ('KL001', '客戶類別', 'A', '潜在类客户'), ('KL002', '客戶類別', 'B', '成交类客户'), ('KL003', '客戶類別', 'C', '放弃类客户'),
  ('JS001', '结算方式', '月结', ''), ('JS002', '结算方式', '现结', '');

-- Budget subjects, budget lines and post standards (module 200100).
INSERT INTO tbsysmenu (BH, DIRNAM, XH) VALUES (20, '预算', 20), (25, '报销与出纳', 25), (30, '报表', 30);

-- Subject categories, a tree (the root has SYSID 0); subjects take a leaf. AVAID, TMPHAS 'T'/'F'.
CREATE TABLE tbyskind (
  SYSID BIGINT NOT NULL PRIMARY KEY,
  PREID BIGINT,
  STRBH VARCHAR(20),
  STRNAM VARCHAR(30),
  ISCK CHAR(1) DEFAULT 'F',
  AVAID CHAR(1) DEFAULT 'T',
  TMPHAS CHAR(1) DEFAULT 'F'
);

-- The category tree's rows (node text "[BH]NAM"); vtbyskind_ holds the categories that own
-- subjects or categories.
CREATE VIEW vtbyskind AS
SELECT k.*, k.SYSID SYSBH, k.STRBH BH, k.STRNAM NAM, CASE WHEN k.ISCK = 'T' THEN '1' ELSE '0' END TYP
FROM tbyskind k WHERE IFNULL(k.AVAID, 'T') <> 'F';

-- Budget subjects (科目): SYSBH from getNumber; EXP1/EXP2/EXP3 the parent's KMBH, KMMC, SYSBH;
-- TMP5 the level, PX1..5/PXID1..5 the path from the root; HSWB the period code ('J' quarter,
-- 'Y' month, else the year) and DWRATE the period; SHZT/SHJG the approval.
CREATE TABLE TBYSSYSKM (
  SYSBH BIGINT NOT NULL PRIMARY KEY,
  TYPID BIGINT, TYPBH VARCHAR(20), TYPNAM VARCHAR(30), KMBH VARCHAR(20), EASYCODE VARCHAR(30), KMMC VARCHAR(50),
  YEFX VARCHAR(2), JDBH INT, HSWB VARCHAR(10), HSWBMC VARCHAR(10),
  ISQMTH BOOLEAN DEFAULT 0, ISWLHS BOOLEAN DEFAULT 0, ISSJHS BOOLEAN DEFAULT 0, ISXJKM BOOLEAN DEFAULT 0, ISYHKM BOOLEAN DEFAULT 0, ISRJZ BOOLEAN DEFAULT 0, ISDJXJ BOOLEAN DEFAULT 0,
  DWZ VARCHAR(10), DWZDW VARCHAR(10), DWRATE INT,
  ISKHWL BOOLEAN DEFAULT 0, ISGYSWL BOOLEAN DEFAULT 0, ISBMWL BOOLEAN DEFAULT 0, ISRYWL BOOLEAN DEFAULT 0, ISWLWL BOOLEAN DEFAULT 0, ISCKWL BOOLEAN DEFAULT 0, ISXJLL BOOLEAN DEFAULT 0,
  QTHSXM VARCHAR(30), MEMO VARCHAR(120),
  YER VARCHAR(6),
  DAT01 DECIMAL(19,4) DEFAULT 0, DAT02 DECIMAL(19,4) DEFAULT 0, DAT03 DECIMAL(19,4) DEFAULT 0, DAT04 DECIMAL(19,4) DEFAULT 0, DAT05 DECIMAL(19,4) DEFAULT 0, DAT06 DECIMAL(19,4) DEFAULT 0,
  DAT11 DECIMAL(19,4) DEFAULT 0, DAT12 DECIMAL(19,4) DEFAULT 0, DAT13 DECIMAL(19,4) DEFAULT 0, DAT14 DECIMAL(19,4) DEFAULT 0, DAT15 DECIMAL(19,4) DEFAULT 0, DAT16 DECIMAL(19,4) DEFAULT 0,
  DAT21 DECIMAL(19,4) DEFAULT 0, DAT22 DECIMAL(19,4) DEFAULT 0, DAT23 DECIMAL(19,4) DEFAULT 0, DAT24 DECIMAL(19,4) DEFAULT 0, DAT25 DECIMAL(19,4) DEFAULT 0, DAT26 DECIMAL(19,4) DEFAULT 0,
  DAT31 DECIMAL(19,4) DEFAULT 0, DAT32 DECIMAL(19,4) DEFAULT 0, DAT33 DECIMAL(19,4) DEFAULT 0, DAT34 DECIMAL(19,4) DEFAULT 0, DAT35 DECIMAL(19,4) DEFAULT 0, DAT36 DECIMAL(19,4) DEFAULT 0,
  TMP1 DECIMAL(19,4) DEFAULT 0, TMP2 DECIMAL(19,4) DEFAULT 0, TMP3 DECIMAL(19,4) DEFAULT 0, TMP4 DECIMAL(19,4) DEFAULT 0, TMP5 DECIMAL(19,4) DEFAULT 0,
  CRTGH VARCHAR(20), CRTNAM VARCHAR(30), CRTDAT VARCHAR(20), SHGH VARCHAR(20), SHNAM VARCHAR(30), SHDAT VARCHAR(20), SHZT VARCHAR(20), SHJG BOOLEAN DEFAULT 0,
  EXP1 VARCHAR(20), EXP2 VARCHAR(50), EXP3 BIGINT DEFAULT 0,
  PX1 VARCHAR(20), PX2 VARCHAR(20), PX3 VARCHAR(20), PX4 VARCHAR(20), PX5 VARCHAR(20),
  PXID1 BIGINT, PXID2 BIGINT, PXID3 BIGINT, PXID4 BIGINT, PXID5 BIGINT,
  DAT01N DECIMAL(19,4) DEFAULT 0, DAT02N DECIMAL(19,4) DEFAULT 0, DAT03N DECIMAL(19,4) DEFAULT 0, DAT04N DECIMAL(19,4) DEFAULT 0, DAT05N DECIMAL(19,4) DEFAULT 0,
  DAT06N DECIMAL(19,4) DEFAULT 0, DAT07N DECIMAL(19,4) DEFAULT 0,
  TXT01N VARCHAR(10), TXT02N VARCHAR(10), TXT03N VARCHAR(10), TXT04N VARCHAR(10), TXT05N VARCHAR(10)
);

CREATE VIEW vtbyskind_ AS
SELECT * FROM vtbyskind v WHERE v.TMPHAS = 'T' OR v.SYSBH IN (SELECT TYPID FROM TBYSSYSKM);

-- Budget lines (预算项目) of a subject (EXP3 = TBYSSYSKM.SYSBH), one per budget object: a
-- department (ISQMTH 1, DAT07N its sysid, DAT06N its code) or a person (DAT07N employees.SYSBH,
-- TYPID/TYPBH/TYPNAM the department). DAT02 the budget, DWRATE the period, EASYCODE the
-- control (预算控制方式), QTHSXM the spending principle (预算支出原则); SHJG ticked = approved.
CREATE TABLE TBYSSYSXM LIKE TBYSSYSKM;
ALTER TABLE TBYSSYSXM MODIFY SYSBH BIGINT NOT NULL AUTO_INCREMENT, MODIFY DAT06N VARCHAR(20), MODIFY DAT07N BIGINT;

-- Reimbursement standards per post (GWMC) of a subject (BH = TBYSSYSKM.SYSBH): lodging,
-- meals, transport, communication and other amounts, vehicle class JTGJ.
CREATE TABLE TBYSSYSBZ (
  ITEMID BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  BH BIGINT,
  GWMC VARCHAR(32),
  JTGJ VARCHAR(32),
  ZSBZ DECIMAL(19,4) DEFAULT 0, HSBZ DECIMAL(19,4) DEFAULT 0, JTBZ DECIMAL(19,4) DEFAULT 0, TXBZ DECIMAL(19,4) DEFAULT 0, QTBZ DECIMAL(19,4) DEFAULT 0,
  MEMO VARCHAR(50)
);

-- The budget objects: departments (BMID 0) and the people in service with their department.
CREATE VIEW vTbysdeptandemp AS
SELECT d.部門編號 EMPBH, d.部門名稱 EMPMC, '部门预算' XZ, 0 BMID, '' BMBH, '' BMMC, d.sysid EMPID
FROM departments d WHERE d.sysid > 0 AND IFNULL(d.AVAID, 'T') = 'T'
UNION ALL
SELECT e.員工編號, e.員工姓名, '个人预算', IFNULL((SELECT d.sysid FROM departments d WHERE d.部門編號 = e.部門), 0), e.部門, e.DEPT, e.SYSBH
FROM employees e WHERE IFNULL(e.部門, '') <> 'away';

-- The budget subjects module: subjects numbered 0001.. (getNumber over KMBH), budget lines
-- (DETTAB1) and post standards (DETTAB2); one approval step (审核) that locks the lines.
INSERT INTO tbsysmenusub (BH, DIRBH, MODNAM, MASTTAB, MASTKEY, MASTKEYSTR, MGRDTAB, SEARCHTABNAM, CODENAM, MASTDAT, ORDERPX, DEFWHERE,
  AUTOBH, MAXKEY, MAXCON, ZD1, ZD2, ZD3, DETTAB1, DETTAB2, DGRDDET1, DGRDDET2,
  HJ1_HJNAM, HJ1_CZNAM, HJ1_CZNAM_F, HJ1_KSZT, HJ1_JSZT, HJ1_FDZT, HJ1_COND, HJ1_COND_F, HJ1_PIC,
  HJ1_INSSTAFIED, HJ1_INSNAMFIED, HJ1_INSGHFIED, HJ1_INSDATFIED, HJ1_XGLIMIT, HJ1_DELLIMIT) VALUES
  (200100, 20, '预算科目', 'TBYSSYSKM', 'SYSBH', 'KMBH', 'TBYSSYSKM', 'TBYSSYSKM', 'SYSBH', 'CRTDAT', ' order by KMBH', '(1=1)',
  1, 'KMBH', '(1=1)', 'KMBH', 'KMMC', 'MEMO', 'TBYSSYSXM', 'TBYSSYSBZ', 'TBYSSYSXM', 'TBYSSYSBZ',
  '审核', '审核', '反审核', '未审核', '已审核', '未审核', 'isnull(SHZT,'''')<>N''已审核''', 'SHZT=N''已审核''', 'SHJG',
  'SHZT', 'SHNAM', 'SHGH', 'SHDAT', 'SHZT=N''已审核''', 'SHZT=N''已审核''');

INSERT INTO tbsysmenuext (BH, ISFLOW) VALUES (200100, 'N');

INSERT INTO tbsysfindyh (BH, GH, XM, FINDNAM, GHID) VALUES (200100, 'SYS01', '管理员', 'A', 102);

-- A grid column whose format row has COLTYP 'combo' is a drop-down list (initGridColumns); the
-- screen adds its items.
ALTER TABLE TBSYSFORMAT ADD COLUMN COLTYP VARCHAR(10) DEFAULT '';

-- The columns the three grids show by default (the others hidden); the budget lines' control
-- mode and spending principle and the standards' vehicle class are drop-down lists.
INSERT INTO TBSYSFORMAT (MODBH, TABNAM, GRDNAM, EMPNO, COLNAM, COLHEAD, COLDISPLAYXH, COLWIDTH, ISREAD) VALUES
  (200100, 'TBYSSYSKM', 'dgvView', '', 'KMBH', '科目代号', 0, 80, 1), (200100, 'TBYSSYSKM', 'dgvView', '', 'KMMC', '科目名称', 1, 120, 1),
  (200100, 'TBYSSYSKM', 'dgvView', '', 'TYPNAM', '科目类别', 2, 90, 1), (200100, 'TBYSSYSKM', 'dgvView', '', 'HSWBMC', '预算期间', 3, 80, 1),
  (200100, 'TBYSSYSKM', 'dgvView', '', 'DAT02', '预算金额', 4, 90, 1), (200100, 'TBYSSYSKM', 'dgvView', '', 'SHZT', '审核', 5, 60, 1),
  (200100, 'TBYSSYSXM', 'dgvMain', '', 'KMBH', '对象编号', 0, 80, 1), (200100, 'TBYSSYSXM', 'dgvMain', '', 'KMMC', '预算对象', 1, 100, 1),
  (200100, 'TBYSSYSXM', 'dgvMain', '', 'TYPNAM', '所属部门', 2, 90, 1), (200100, 'TBYSSYSXM', 'dgvMain', '', 'DWRATE', '预算期间', 3, 70, 1),
  (200100, 'TBYSSYSXM', 'dgvMain', '', 'DAT02', '预算金额', 4, 90, 0), (200100, 'TBYSSYSXM', 'dgvMain', '', 'EASYCODE', '报销验证', 5, 100, 0),
  (200100, 'TBYSSYSXM', 'dgvMain', '', 'QTHSXM', '使用原则', 6, 100, 0), (200100, 'TBYSSYSXM', 'dgvMain', '', 'SHJG', '审核', 7, 50, 0),
  (200100, 'TBYSSYSXM', 'dgvMain', '', 'SHZT', '状态', 8, 60, 1),
  (200100, 'TBYSSYSBZ', 'dgv1', '', 'GWMC', '岗位', 0, 90, 1), (200100, 'TBYSSYSBZ', 'dgv1', '', 'JTGJ', '交通工具', 1, 90, 0),
  (200100, 'TBYSSYSBZ', 'dgv1', '', 'ZSBZ', '住宿标准', 2, 80, 0), (200100, 'TBYSSYSBZ', 'dgv1', '', 'HSBZ', '伙食标准', 3, 80, 0),
  (200100, 'TBYSSYSBZ', 'dgv1', '', 'JTBZ', '交通标准', 4, 80, 0), (200100, 'TBYSSYSBZ', 'dgv1', '', 'TXBZ', '通讯标准', 5, 80, 0),
  (200100, 'TBYSSYSBZ', 'dgv1', '', 'QTBZ', '其他标准', 6, 80, 0), (200100, 'TBYSSYSBZ', 'dgv1', '', 'MEMO', '备注', 7, 120, 0);
UPDATE TBSYSFORMAT SET COLTYP = 'combo' WHERE MODBH = 200100 AND COLNAM IN ('EASYCODE', 'QTHSXM', 'JTGJ');

-- Subject categories, and the code lists the budget screens read: control modes (报销验证),
-- periods (VAL the name, MEMO the code: J quarter, Y month, N year), spending principles,
-- vehicle classes and posts.
INSERT INTO tbyskind (SYSID, PREID, STRBH, STRNAM, AVAID, TMPHAS) VALUES
  (0, 0, '0', '全部科目', 'T', 'T'), (1, 0, '01', '管理费用', 'T', 'F'), (2, 0, '02', '销售费用', 'T', 'F');

INSERT INTO tbsystyp (BH, KIND, VAL, MEMO) VALUES
  ('YK001', '预算控制方式', '不控制', ''), ('YK002', '预算控制方式', '超预算提醒', ''), ('YK003', '预算控制方式', '超预算拒绝', ''),
  ('YQ001', '预算账期', '年度预算', 'N'), ('YQ002', '预算账期', '季度预算', 'J'), ('YQ003', '预算账期', '月度预算', 'Y'),
  ('YZ001', '预算支出原则', '不限制', ''), ('YZ002', '预算支出原则', '遵守55%原则', ''), ('YZ003', '预算支出原则', '遵守10%原则', ''),
  ('JT001', '交通工具分类', '不确定', ''), ('JT002', '交通工具分类', '飞机', ''), ('JT003', '交通工具分类', '火车', ''), ('JT004', '交通工具分类', '汽车', ''),
  ('GW001', '工作岗位', '经理', ''), ('GW002', '工作岗位', '职员', '');

-- Expense claims (250021) and budget adjustments (200200).
-- Claim and adjustment headers: PZZ 'Z' a claim, 'S' an adjustment; PZBH the number, PZXH the
-- sequence within the year and word; EMPNO/EMPNAM/EXP01 the claimant (employees.SYSBH), JSFS
-- '需要还款结算' when the claim is settled against the claimant's loans (JSBH the loans then).
-- Three steps: 审核 (SH*), 复核 (FH*), 过账 (GZ*); posting moves the lines into the budget.
CREATE TABLE TBYSSYSPZ (
  SYSBH BIGINT NOT NULL PRIMARY KEY, PZBH VARCHAR(20), PZZ VARCHAR(10), FJS INT, PZXH BIGINT, PZRQ VARCHAR(20), YWRQ VARCHAR(20),
  YER VARCHAR(4), YUE VARCHAR(2), MONQJ VARCHAR(7), YERS INT, YUES INT, CKXX VARCHAR(50),
  CRTGH VARCHAR(20), CRTNAM VARCHAR(30), CRTDAT VARCHAR(20),
  SHGH VARCHAR(20), SHNAM VARCHAR(30), SHDAT VARCHAR(20), SHZT VARCHAR(20) DEFAULT '未审核',
  FHGH VARCHAR(20), FHNAM VARCHAR(30), FHDAT VARCHAR(20), FHZT VARCHAR(20) DEFAULT '未复核',
  GZGH VARCHAR(20), GZNAM VARCHAR(30), GZDAT VARCHAR(20), GZZT VARCHAR(20) DEFAULT '未过账',
  EMPNO VARCHAR(20), EMPNAM VARCHAR(30), JSBH VARCHAR(30), JSFS VARCHAR(30),
  EXP01 BIGINT, EXP02 BIGINT, EXP03 VARCHAR(10), EXP04 VARCHAR(10), EXP05 VARCHAR(10), MEMO VARCHAR(50)
);

-- Their lines (BH = TBYSSYSPZ.SYSBH, XC the line number): the budget subject (KMID =
-- TBYSSYSKM.SYSBH) and object (KHID = the budget line's DAT07N; E4 'T' a department, 'F' a
-- person), DFE the amount claimed, JFE the amount an adjustment adds to the budget.
CREATE TABLE TBYSSYSPZD (
  ITEMID BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY, BH BIGINT, XC INT, ZY VARCHAR(100),
  KMID BIGINT, KMBH VARCHAR(20), KMMC VARCHAR(50), KMQC VARCHAR(150), KMJB INT,
  JFE DECIMAL(19,4) DEFAULT 0, DFE DECIMAL(19,4) DEFAULT 0, BB VARCHAR(10), BBMC VARCHAR(10), DW VARCHAR(10),
  DJ DECIMAL(19,4), SL DECIMAL(19,4), HL DECIMAL(18,10), BBJE DECIMAL(19,4),
  KHID BIGINT, KHJC VARCHAR(30), BMID BIGINT, BMBH VARCHAR(20), BMMC VARCHAR(50),
  EMPID BIGINT, EMPNO VARCHAR(20), EMPNAM VARCHAR(30), JBRNAM VARCHAR(30), JSFS VARCHAR(30), JSH VARCHAR(30),
  WLYW VARCHAR(100), YWBILLID BIGINT, YWBILLNO VARCHAR(20), FPBILL VARCHAR(50),
  E1 VARCHAR(50), E2 VARCHAR(50), E3 VARCHAR(50), E4 VARCHAR(1), E5 VARCHAR(50), E6 VARCHAR(50), E7 VARCHAR(50), E8 VARCHAR(50), E9 VARCHAR(50),
  SM VARCHAR(50), KHBH VARCHAR(20), GSID BIGINT, GSBH VARCHAR(20), GSJC VARCHAR(30),
  CKID BIGINT, CKBH VARCHAR(20), CKJC VARCHAR(30), LPID BIGINT, LPBH VARCHAR(20), LPJC VARCHAR(50)
);

-- The lines with their header, for the detail search (CODENAM BH).
CREATE VIEW vTbyssyspzd AS
SELECT d.*, p.PZBH, p.PZZ, p.PZRQ, p.EMPNAM BXRNAM, p.SHZT, p.FHZT, p.GZZT FROM TBYSSYSPZD d JOIN TBYSSYSPZ p ON p.SYSBH = d.BH;

-- The budget lines of months closed (YER 'yyyymm'; DAT31 what was posted in the month).
CREATE TABLE TBYSSYSXMJZ_Y LIKE TBYSSYSXM;

-- The budget lines with DGZ, what claims not yet posted take from them.
CREATE VIEW vtbyssysxmye AS
SELECT x.*, IFNULL((SELECT SUM(d.DFE) FROM TBYSSYSPZD d JOIN TBYSSYSPZ p ON p.SYSBH = d.BH
  WHERE p.PZZ = 'Z' AND IFNULL(p.GZZT, '') <> '已过账' AND d.KMID = x.EXP3 AND d.KHID = x.DAT07N
  AND IFNULL(d.E4, '') = IF(IFNULL(x.ISQMTH, 0) = 1, 'T', 'F')), 0) DGZ
FROM TBYSSYSXM x;

-- Posting (过账, step 3) of claim or adjustment pSysbh adds its lines to their budget lines: a
-- claim's DFE to what is posted (DAT12) and posted this month (DAT31), an adjustment's JFE to
-- the budget's adjustments (DAT11); pSign -1 takes them back (反过账).
DELIMITER $$
CREATE PROCEDURE spYspzPost(IN pSysbh BIGINT, IN pSign INT)
BEGIN
  UPDATE TBYSSYSXM x JOIN (SELECT KMID, KHID, IFNULL(E4, '') E4, SUM(IFNULL(DFE, 0)) DFE, SUM(IFNULL(JFE, 0)) JFE
    FROM TBYSSYSPZD WHERE BH = pSysbh GROUP BY KMID, KHID, IFNULL(E4, '')) l
    ON l.KMID = x.EXP3 AND l.KHID = x.DAT07N AND l.E4 = IF(IFNULL(x.ISQMTH, 0) = 1, 'T', 'F')
  SET x.DAT12 = IFNULL(x.DAT12, 0) + pSign * l.DFE, x.DAT31 = IFNULL(x.DAT31, 0) + pSign * l.DFE,
    x.DAT11 = IFNULL(x.DAT11, 0) + pSign * l.JFE;
END$$

CREATE PROCEDURE spYspzGz(IN pSysbh BIGINT, IN pStrbh VARCHAR(50), IN pTmp VARCHAR(50), OUT pStr VARCHAR(200))
BEGIN
  CALL spYspzPost(pSysbh, 1);
  SET pStr = CONCAT(pStrbh, ' 已过账');
END$$

CREATE PROCEDURE spYspzFgz(IN pSysbh BIGINT, IN pStrbh VARCHAR(50), IN pTmp VARCHAR(50), OUT pStr VARCHAR(200))
BEGIN
  CALL spYspzPost(pSysbh, -1);
  SET pStr = CONCAT(pStrbh, ' 已反过账');
END$$
DELIMITER ;

-- The claim and adjustment modules: one number series (6 digits) over both; steps in order,
-- each undone only before the next; an approved record is not changed or deleted.
INSERT INTO tbsysmenusub (BH, DIRBH, MODNAM, MASTTAB, MASTKEY, MASTKEYSTR, MGRDTAB, SEARCHTABNAM, CODENAM, MASTDAT, DETDAT,
  ORDERPX, ORDERDET, DEFWHERE, ISBILL, CANPRT, AUTOBH, MAXKEY, MAXCON, ZD1, ZD2, ZD3, ZDD1, ZDD2, ZDD3,
  DETTAB1, DGRDDET1, TAB1_ACT,
  HJ1_HJNAM, HJ1_CZNAM, HJ1_CZNAM_F, HJ1_KSZT, HJ1_JSZT, HJ1_FDZT, HJ1_COND, HJ1_COND_F,
  HJ1_INSSTAFIED, HJ1_INSNAMFIED, HJ1_INSGHFIED, HJ1_INSDATFIED, HJ1_XGLIMIT, HJ1_DELLIMIT,
  HJ2_HJNAM, HJ2_CZNAM, HJ2_CZNAM_F, HJ2_KSZT, HJ2_JSZT, HJ2_FDZT, HJ2_COND, HJ2_COND_F,
  HJ2_INSSTAFIED, HJ2_INSNAMFIED, HJ2_INSGHFIED, HJ2_INSDATFIED,
  HJ3_HJNAM, HJ3_CZNAM, HJ3_CZNAM_F, HJ3_KSZT, HJ3_JSZT, HJ3_FDZT, HJ3_COND, HJ3_COND_F,
  HJ3_INSSTAFIED, HJ3_INSNAMFIED, HJ3_INSGHFIED, HJ3_INSDATFIED, HJ3_PROC, HJ3_PROC_F)
SELECT m.BH, m.DIR, m.NAM, 'TBYSSYSPZ', 'SYSBH', 'PZBH', 'TBYSSYSPZ', 'vTbyssyspzd', 'BH', 'PZRQ', 'PZRQ',
  ' order by PZBH desc', 'order by PZBH desc, XC', m.WHE, 'F', 'T', 1, 'PZBH', '(1=1)', 'PZBH', 'EMPNAM', 'CKXX', 'ZY', 'KMMC', 'KHJC',
  'TBYSSYSPZD', 'TBYSSYSPZD', 'sel ins udp del',
  '审核', '审核', '反审核', '未审核', '已审核', '未审核', 'SHZT<>N''已审核''', 'SHZT=N''已审核'' and FHZT<>N''已复核''',
  'SHZT', 'SHNAM', 'SHGH', 'SHDAT', 'SHZT=N''已审核''', 'SHZT=N''已审核''',
  '复核', '复核', '反复核', '未复核', '已复核', '未复核', 'SHZT=N''已审核'' and FHZT<>N''已复核''', 'FHZT=N''已复核'' and GZZT<>N''已过账''',
  'FHZT', 'FHNAM', 'FHGH', 'FHDAT',
  '过账', '过账', '反过账', '未过账', '已过账', '未过账', 'FHZT=N''已复核'' and GZZT<>N''已过账''', 'GZZT=N''已过账''',
  'GZZT', 'GZNAM', 'GZGH', 'GZDAT', 'spYspzGz', 'spYspzFgz'
FROM (SELECT 250021 BH, 25 DIR, '费用报销单' NAM, '(PZZ=''Z'')' WHE UNION ALL SELECT 200200, 20, '预算调整单', '(PZZ=''S'')') m;

INSERT INTO tbsysmenuext (BH, ISFLOW) VALUES (250021, 'N'), (200200, 'N');

-- The administrator runs the three steps of both.
INSERT INTO tbsysfindyh (BH, GH, XM, FINDNAM, GHID)
SELECT m.BH, 'SYS01', '管理员', s.S, 102 FROM (SELECT 250021 BH UNION ALL SELECT 200200) m, (SELECT 'A' S UNION ALL SELECT 'B' UNION ALL SELECT 'C') s;

-- The columns the grids show by default (the others hidden); the lines' settlement method is a
-- drop-down list of 财务结算.
INSERT INTO TBSYSFORMAT (MODBH, TABNAM, GRDNAM, EMPNO, COLNAM, COLHEAD, COLDISPLAYXH, COLWIDTH, ISREAD, COLTYP)
SELECT m.BH, c.TABNAM, c.GRDNAM, '', c.COLNAM, c.COLHEAD, c.XH, c.W, c.RO, c.TYP FROM (SELECT 250021 BH UNION ALL SELECT 200200) m JOIN (
  SELECT 'TBYSSYSPZ' TABNAM, 'dgvView' GRDNAM, 'PZBH' COLNAM, '单据号' COLHEAD, 0 XH, 80 W, 1 RO, '' TYP UNION ALL
  SELECT 'TBYSSYSPZ', 'dgvView', 'PZRQ', '日期', 1, 80, 1, '' UNION ALL
  SELECT 'TBYSSYSPZ', 'dgvView', 'EMPNAM', '报销人', 2, 80, 1, '' UNION ALL
  SELECT 'TBYSSYSPZ', 'dgvView', 'CKXX', '参考信息', 3, 140, 1, '' UNION ALL
  SELECT 'TBYSSYSPZ', 'dgvView', 'SHZT', '审核', 4, 60, 1, '' UNION ALL
  SELECT 'TBYSSYSPZ', 'dgvView', 'FHZT', '复核', 5, 60, 1, '' UNION ALL
  SELECT 'TBYSSYSPZ', 'dgvView', 'GZZT', '过账', 6, 60, 1, '' UNION ALL
  SELECT 'TBYSSYSPZ', 'dgvView', 'CRTNAM', '制单', 7, 70, 1, '' UNION ALL
  SELECT 'TBYSSYSPZD', 'dgvMain', 'XC', '行', 0, 40, 1, '' UNION ALL
  SELECT 'TBYSSYSPZD', 'dgvMain', 'ZY', '摘要', 1, 140, 0, '' UNION ALL
  SELECT 'TBYSSYSPZD', 'dgvMain', 'KMBH', '科目编号', 2, 80, 1, '' UNION ALL
  SELECT 'TBYSSYSPZD', 'dgvMain', 'KMMC', '预算科目', 3, 120, 1, '' UNION ALL
  SELECT 'TBYSSYSPZD', 'dgvMain', 'KHJC', '预算对象', 4, 100, 1, '' UNION ALL
  SELECT 'TBYSSYSPZD', 'dgvMain', 'AMOUNT', '', 5, 90, 1, '' UNION ALL
  SELECT 'TBYSSYSPZD', 'dgvMain', 'JSFS', '结算方式', 6, 90, 0, 'combo' UNION ALL
  SELECT 'TBYSSYSPZD', 'dgvMain', 'SM', '备注', 7, 140, 0, '' UNION ALL
  SELECT 'vTbyssyspzd', 'rmvDetail', 'PZBH', '单据号', 0, 80, 1, '' UNION ALL
  SELECT 'vTbyssyspzd', 'rmvDetail', 'PZRQ', '日期', 1, 80, 1, '' UNION ALL
  SELECT 'vTbyssyspzd', 'rmvDetail', 'ZY', '摘要', 2, 140, 1, '' UNION ALL
  SELECT 'vTbyssyspzd', 'rmvDetail', 'KMMC', '预算科目', 3, 120, 1, '' UNION ALL
  SELECT 'vTbyssyspzd', 'rmvDetail', 'KHJC', '预算对象', 4, 100, 1, '' UNION ALL
  SELECT 'vTbyssyspzd', 'rmvDetail', 'AMOUNT', '', 5, 90, 1, '' UNION ALL
  SELECT 'vTbyssyspzd', 'rmvDetail', 'JSFS', '结算方式', 6, 90, 1, 'combo' UNION ALL
  SELECT 'vTbyssyspzd', 'rmvDetail', 'GZZT', '过账', 7, 60, 1, '') c;
UPDATE TBSYSFORMAT SET COLNAM = IF(MODBH = 250021, 'DFE', 'JFE'), COLHEAD = IF(MODBH = 250021, '报销金额', '调整金额')
WHERE MODBH IN (250021, 200200) AND COLNAM = 'AMOUNT';

-- Settlement methods of a line, the claims' and adjustments' summary phrases, and the company
-- printed on them.
INSERT INTO tbsystyp (BH, KIND, VAL, MEMO) VALUES
  ('CJ001', '财务结算', '现金', ''), ('CJ002', '财务结算', '转账支票', ''),
  ('BZ001', '报销摘要', '差旅费', ''), ('BZ002', '报销摘要', '办公用品', ''), ('BZ003', '报销摘要', '业务招待费', ''),
  ('TZ001', '调整摘要', '追加预算', ''), ('TZ002', '调整摘要', '调减预算', ''),
  ('GS001', '公司名称', '试用单位', ''), ('GS002', '公司地址', '', ''),
  ('CK001', '仓库', '总仓库', '');

-- Reports.
-- The opening budget of the detail report (BudgetDetailForm writes one row; EXP3/DAT07N -2 = any
-- subject/object), and the archive of past periods' budget lines it reads with the current ones.
CREATE TABLE TBYSSYSXMTMP (
  isqmth BOOLEAN, DWRATE VARCHAR(30), PZRQ VARCHAR(20), PZNO VARCHAR(20), ZY VARCHAR(50), SYSBH BIGINT, DAT07N BIGINT, EXP3 BIGINT,
  EXP2 VARCHAR(50), KMMC VARCHAR(50), JFE DECIMAL(19,4), DFE DECIMAL(19,4), YE DECIMAL(19,4)
);
CREATE TABLE tbyssysxmjz LIKE TBYSSYSXM;

-- The lines of claims (报销单, PZZ 'Z': DFE) and adjustments (调整单, 'S': JFE) with their month and
-- GZ 1 once posted (GZZT at the modules' last step, 过账).
CREATE VIEW vtbysbxmx AS
SELECT d.ITEMID, d.BH, p.PZRQ, p.PZBH, d.ZY, d.KMID, d.KMBH, d.KMMC, d.KHID, IFNULL(d.E4, 'F') E4, IFNULL(d.JFE, 0) JFE, IFNULL(d.DFE, 0) DFE,
  p.YER, p.YUE, CASE WHEN p.GZZT = (SELECT s.HJ3_JSZT FROM tbsysmenusub s WHERE s.BH = 250021) THEN 1 ELSE 0 END GZ
FROM TBYSSYSPZD d JOIN TBYSSYSPZ p ON p.SYSBH = d.BH WHERE p.PZZ IN ('Z', 'S');

-- The budget lines with their figures (预算状况, BudgetStatusForm): DAT02 the budget, DAT11 the
-- adjustments, DAT12 the claims posted against the line (its subject and object, in its period:
-- the year, quarter J or month Y of DWRATE), DAT13 what remains, DATH the share used (%), WGZJE
-- its claims not posted yet, DAT91 the budget with adjustments, DAT92 every claim, DAT93 what is
-- left after them; EXP1/EXP2/EXP3 the subject, KMBH/KMMC the budget object, DEPT its department.
CREATE VIEW vtbyssysxmyebY AS
SELECT x.SYSBH, 0 PSYSBH, x.YER, x.TYPID, x.TYPBH, x.TYPNAM, x.KMBH, x.KMMC, k.KMBH EXP1, k.KMMC EXP2, x.EXP3, x.DAT07N,
  x.DWRATE, x.HSWBMC DWRATE1, x.ISQMTH, x.MEMO, k.JDBH, k.TMP5, x.SHJG, x.HSWB, CASE WHEN x.ISQMTH = 1 THEN x.DAT07N ELSE x.TYPID END DEPT,
  IFNULL(x.DAT01, 0) DAT01, IFNULL(x.DAT02, 0) DAT02, IFNULL(x.DAT05, 0) DAT05, IFNULL(x.DAT11, 0) DAT11, IFNULL(x.DAT12, 0) DAT12,
  IFNULL(x.DAT02, 0) + IFNULL(x.DAT11, 0) - IFNULL(x.DAT12, 0) DAT13, IFNULL(x.DAT14, 0) DAT14, IFNULL(x.DAT15, 0) DAT15, IFNULL(x.DAT16, 0) DAT16,
  CASE WHEN IFNULL(x.DAT02, 0) + IFNULL(x.DAT11, 0) > 0 THEN ROUND(100 * IFNULL(x.DAT12, 0) / (IFNULL(x.DAT02, 0) + IFNULL(x.DAT11, 0)), 2) END DATH,
  IFNULL(x.WGZJE, 0) WGZJE, IFNULL(x.DAT02, 0) + IFNULL(x.DAT11, 0) DAT91, IFNULL(x.DAT12, 0) + IFNULL(x.WGZJE, 0) DAT92,
  IFNULL(x.DAT02, 0) + IFNULL(x.DAT11, 0) - IFNULL(x.DAT12, 0) - IFNULL(x.WGZJE, 0) DAT93
FROM (SELECT y.SYSBH, y.YER, y.TYPID, y.TYPBH, y.TYPNAM, y.KMBH, y.KMMC, y.EXP3, y.DAT07N, y.DWRATE, y.HSWBMC, y.ISQMTH, y.MEMO, y.SHJG, y.HSWB,
        y.DAT01, y.DAT02, y.DAT05, y.DAT11, y.DAT14, y.DAT15, y.DAT16, SUM(c.DFE * c.GZ) DAT12, SUM(c.DFE * (1 - c.GZ)) WGZJE
      FROM TBYSSYSXM y LEFT JOIN vtbysbxmx c ON c.KMID = y.EXP3 AND c.KHID = y.DAT07N AND c.E4 = IF(y.ISQMTH = 1, 'T', 'F')
        AND CONCAT(c.YER, CASE y.HSWB WHEN 'Y' THEN c.YUE WHEN 'J' THEN (c.YUE + 2) DIV 3 ELSE '' END) = y.DWRATE
      GROUP BY y.SYSBH) x LEFT JOIN TBYSSYSKM k ON k.SYSBH = x.EXP3;

-- The same added up by department at level LEV 1..5 (预算状况's 部门级别): a line counts for its
-- department's ancestor at that level (tbysdept's C1..C5), or the department itself while the
-- hierarchy is not built; SYSBH is the group's first line.
CREATE VIEW vtbyssysxmyebL AS
SELECT v.LEV, MIN(v.SYSBH) SYSBH, 0 PSYSBH, MIN(v.YER) YER, d.sysid TYPID, d.部門編號 TYPBH, d.部門名稱 TYPNAM, d.部門編號 KMBH, d.部門名稱 KMMC,
  v.EXP1, v.EXP2, v.EXP3, d.sysid DAT07N, v.DWRATE, MIN(v.DWRATE1) DWRATE1, 1 ISQMTH, '' MEMO, MIN(v.JDBH) JDBH, MIN(v.TMP5) TMP5, MIN(v.SHJG) SHJG,
  v.HSWB, d.sysid DEPT, SUM(v.DAT01) DAT01, SUM(v.DAT02) DAT02, SUM(v.DAT05) DAT05, SUM(v.DAT11) DAT11, SUM(v.DAT12) DAT12, SUM(v.DAT13) DAT13,
  SUM(v.DAT14) DAT14, SUM(v.DAT15) DAT15, SUM(v.DAT16) DAT16,
  CASE WHEN SUM(v.DAT91) > 0 THEN ROUND(100 * SUM(v.DAT12) / SUM(v.DAT91), 2) END DATH,
  SUM(v.WGZJE) WGZJE, SUM(v.DAT91) DAT91, SUM(v.DAT92) DAT92, SUM(v.DAT93) DAT93
FROM (SELECT y.*, l.LEV, IFNULL(NULLIF((SELECT MAX(CASE l.LEV WHEN 1 THEN t.C1 WHEN 2 THEN t.C2 WHEN 3 THEN t.C3 WHEN 4 THEN t.C4 ELSE t.C5 END)
        FROM tbysdept t WHERE t.SYSID = y.DEPT AND t.SUBID = y.DEPT), 0), y.DEPT) LDEPT
      FROM vtbyssysxmyebY y JOIN (SELECT 1 LEV UNION SELECT 2 UNION SELECT 3 UNION SELECT 4 UNION SELECT 5) l) v
  JOIN departments d ON d.sysid = v.LDEPT
GROUP BY v.LEV, d.sysid, d.部門編號, d.部門名稱, v.EXP1, v.EXP2, v.EXP3, v.DWRATE, v.HSWB;
CREATE VIEW vtbyssysxmyebY1 AS SELECT * FROM vtbyssysxmyebL WHERE LEV = 1;
CREATE VIEW vtbyssysxmyebY2 AS SELECT * FROM vtbyssysxmyebL WHERE LEV = 2;
CREATE VIEW vtbyssysxmyebY3 AS SELECT * FROM vtbyssysxmyebL WHERE LEV = 3;
CREATE VIEW vtbyssysxmyebY4 AS SELECT * FROM vtbyssysxmyebL WHERE LEV = 4;
CREATE VIEW vtbyssysxmyebY5 AS SELECT * FROM vtbyssysxmyebL WHERE LEV = 5;

-- The subjects with the figures of their lines and of their sub-subjects' lines (预算科目余额总表,
-- BudgetBalanceForm); PSYSBH the parent subject.
CREATE VIEW vtbyssyskmyeb AS
SELECT k.SYSBH, IFNULL(k.EXP3, 0) PSYSBH, k.YER, k.TYPID, k.TYPBH, k.TYPNAM, k.KMBH, k.KMMC, k.JDBH, k.SHJG, k.TMP5, k.HSWB, k.HSWBMC, k.DWRATE,
  IFNULL(SUM(v.DAT02), 0) DAT02, IFNULL(SUM(v.DAT11), 0) DAT11, IFNULL(SUM(v.DAT12), 0) DAT12, IFNULL(SUM(v.DAT13), 0) DAT13,
  CASE WHEN SUM(v.DAT91) > 0 THEN ROUND(100 * SUM(v.DAT12) / SUM(v.DAT91), 2) END DATH,
  IFNULL(SUM(v.WGZJE), 0) WGZJE, IFNULL(SUM(v.DAT91), 0) DAT91, IFNULL(SUM(v.DAT92), 0) DAT92, IFNULL(SUM(v.DAT93), 0) DAT93
FROM TBYSSYSKM k LEFT JOIN TBYSSYSKM c ON c.SYSBH = k.SYSBH OR k.SYSBH IN (c.PXID1, c.PXID2, c.PXID3, c.PXID4, c.PXID5)
  LEFT JOIN vtbyssysxmyebY v ON v.EXP3 = c.SYSBH
GROUP BY k.SYSBH, k.EXP3, k.YER, k.TYPID, k.TYPBH, k.TYPNAM, k.KMBH, k.KMMC, k.JDBH, k.SHJG, k.TMP5, k.HSWB, k.HSWBMC, k.DWRATE;

-- The detail of a budget subject and/or object in one period (预算科目明细跟踪表): the opening
-- budget BudgetDetailForm puts in TBYSSYSXMTMP, then the posted claims against it (the period's
-- length tells year, quarter or month), each with what remains after it (YE).
CREATE VIEW vtbyssysxmmxb AS
SELECT t.SYSBH, IF(t.isqmth = 1, 'BM', 'RY') TYPBH, IF(t.isqmth = 1, '部门', '人员') TYPNAM, k.KMBH, IF(t.EXP3 = -2, '', t.EXP2) KMMC,
  IF(t.DAT07N = -2, '', t.KMMC) DXMC, t.DWRATE, t.PZRQ, t.PZNO, t.ZY, t.JFE, t.DFE, t.YE
FROM TBYSSYSXMTMP t LEFT JOIN TBYSSYSKM k ON k.SYSBH = t.EXP3
UNION ALL
SELECT c.ITEMID, IF(c.E4 = 'T', 'BM', 'RY'), IF(c.E4 = 'T', '部门', '人员'), k.KMBH, k.KMMC, o.EMPMC, t.DWRATE, c.PZRQ, c.PZBH, c.ZY, c.JFE, c.DFE,
  t.YE - SUM(c.DFE - c.JFE) OVER (ORDER BY c.PZRQ, c.PZBH, c.ITEMID)
FROM TBYSSYSXMTMP t JOIN vtbysbxmx c ON c.GZ = 1 AND (t.EXP3 = -2 OR c.KMID = t.EXP3)
    AND (t.DAT07N = -2 OR (c.KHID = t.DAT07N AND c.E4 = IF(t.isqmth = 1, 'T', 'F')))
    AND CONCAT(c.YER, CASE LENGTH(t.DWRATE) WHEN 6 THEN c.YUE WHEN 5 THEN (c.YUE + 2) DIV 3 ELSE '' END) = t.DWRATE
  LEFT JOIN TBYSSYSKM k ON k.SYSBH = c.KMID
  LEFT JOIN vTbysdeptandemp o ON o.EMPID = c.KHID AND (o.XZ = '部门预算') = (c.E4 = 'T');

-- The report modules (menu 报表): the subject balances, the detail of a subject or object (its
-- opening budget in TBYSSYSXMTMP, then its claims) and the budget lines' status.
INSERT INTO tbsysmenusub (BH, DIRBH, MODNAM, MASTTAB, MASTKEY, MGRDTAB, SEARCHTABNAM, CODENAM, MASTDAT, ORDERPX, DEFWHERE, ZD1, ZD2, ZD3) VALUES
  (300100, 30, '预算科目余额总表', 'vtbyssyskmyeb', 'SYSBH', 'vtbyssyskmyeb', 'vtbyssyskmyeb', 'SYSBH', 'DWRATE', ' order by YER, TYPBH, KMBH', '(1=1)', 'KMBH', 'KMMC', 'TYPNAM'),
  (300200, 30, '预算科目明细跟踪表', 'vtbyssysxmmxb', 'SYSBH', 'vtbyssysxmmxb', 'vtbyssysxmmxb', 'SYSBH', 'PZRQ', ' order by PZRQ, PZNO, SYSBH', '(1=1)', 'ZY', 'PZNO', ''),
  (300300, 30, '预算状况', 'vtbyssysxmyebY', 'SYSBH', 'vtbyssysxmyebY', 'vtbyssysxmyebY', 'SYSBH', 'DWRATE', ' order by EXP1, TYPBH, KMBH', '(1=1)', 'EXP2', 'KMMC', 'TYPNAM');

INSERT INTO tbsysmenuext (BH, ISFLOW) VALUES (300100, 'N'), (300200, 'N'), (300300, 'N');

-- The columns the reports show (the others hidden).
INSERT INTO TBSYSFORMAT (MODBH, TABNAM, GRDNAM, EMPNO, COLNAM, COLHEAD, COLDISPLAYXH, COLWIDTH, ISREAD) VALUES
  (300100, 'vtbyssyskmyeb', 'dgvView', '', 'YER', '年月', 0, 60, 1), (300100, 'vtbyssyskmyeb', 'dgvView', '', 'TYPBH', '类别代号', 1, 60, 1),
  (300100, 'vtbyssyskmyeb', 'dgvView', '', 'TYPNAM', '科目类别', 2, 90, 1), (300100, 'vtbyssyskmyeb', 'dgvView', '', 'KMBH', '科目代号', 3, 80, 1),
  (300100, 'vtbyssyskmyeb', 'dgvView', '', 'KMMC', '科目名称', 4, 120, 1), (300100, 'vtbyssyskmyeb', 'dgvView', '', 'DWRATE', '预算期间', 5, 70, 1),
  (300100, 'vtbyssyskmyeb', 'dgvView', '', 'DAT02', '预算额', 6, 90, 1), (300100, 'vtbyssyskmyeb', 'dgvView', '', 'DAT11', '调整额', 7, 90, 1),
  (300100, 'vtbyssyskmyeb', 'dgvView', '', 'DAT12', '已过账', 8, 90, 1), (300100, 'vtbyssyskmyeb', 'dgvView', '', 'DAT13', '剩余预算', 9, 90, 1),
  (300100, 'vtbyssyskmyeb', 'dgvView', '', 'DATH', '使用率%', 10, 70, 1), (300100, 'vtbyssyskmyeb', 'dgvView', '', 'WGZJE', '未过账', 11, 90, 1),
  (300200, 'vtbyssysxmmxb', 'dgvView', '', 'TYPBH', '对象类别', 0, 60, 1), (300200, 'vtbyssysxmmxb', 'dgvView', '', 'TYPNAM', '类别', 1, 60, 1),
  (300200, 'vtbyssysxmmxb', 'dgvView', '', 'KMBH', '科目代号', 2, 80, 1), (300200, 'vtbyssysxmmxb', 'dgvView', '', 'KMMC', '预算科目', 3, 120, 1),
  (300200, 'vtbyssysxmmxb', 'dgvView', '', 'DXMC', '预算对象', 4, 100, 1), (300200, 'vtbyssysxmmxb', 'dgvView', '', 'DWRATE', '预算期间', 5, 70, 1),
  (300200, 'vtbyssysxmmxb', 'dgvView', '', 'PZRQ', '日期', 6, 90, 1), (300200, 'vtbyssysxmmxb', 'dgvView', '', 'PZNO', '单号', 7, 100, 1),
  (300200, 'vtbyssysxmmxb', 'dgvView', '', 'ZY', '摘要', 8, 160, 1), (300200, 'vtbyssysxmmxb', 'dgvView', '', 'JFE', '增加', 9, 90, 1),
  (300200, 'vtbyssysxmmxb', 'dgvView', '', 'DFE', '报销', 10, 90, 1), (300200, 'vtbyssysxmmxb', 'dgvView', '', 'YE', '余额', 11, 90, 1),
  (300300, 'vtbyssysxmyebY', 'dgvView', '', 'EXP1', '科目代号', 0, 80, 1), (300300, 'vtbyssysxmyebY', 'dgvView', '', 'EXP2', '科目名称', 1, 110, 1),
  (300300, 'vtbyssysxmyebY', 'dgvView', '', 'KMMC', '预算对象', 2, 100, 1), (300300, 'vtbyssysxmyebY', 'dgvView', '', 'TYPNAM', '所属部门', 3, 90, 1),
  (300300, 'vtbyssysxmyebY', 'dgvView', '', 'DWRATE', '预算期间', 4, 70, 1), (300300, 'vtbyssysxmyebY', 'dgvView', '', 'DAT02', '预算额', 5, 90, 1),
  (300300, 'vtbyssysxmyebY', 'dgvView', '', 'DAT11', '调整额', 6, 90, 1), (300300, 'vtbyssysxmyebY', 'dgvView', '', 'DAT12', '已过账', 7, 90, 1),
  (300300, 'vtbyssysxmyebY', 'dgvView', '', 'DAT13', '剩余预算', 8, 90, 1), (300300, 'vtbyssysxmyebY', 'dgvView', '', 'DATH', '使用率%', 9, 70, 1),
  (300300, 'vtbyssysxmyebY', 'dgvView', '', 'WGZJE', '未过账', 10, 90, 1), (300300, 'vtbyssysxmyebY', 'dgvView', '', 'DAT93', '可用余额', 11, 90, 1);

-- Claim status and claim totals reports (300400-300600).
-- 报销状况 (300400): a budget line's months (YER 'yyyyMM'; one for a month budget HSWB 'Y' with
-- DWRATE yyyyMM, three for a quarter 'J' with DWRATE yyyyQ, twelve for a year DWRATE yyyy).
-- DAT32 the month's share of the budget (DAT02 plus the adjustments DAT11, in equal parts to the
-- cent, the last month taking what is left), DAT31 the claims posted that month, DAT33 what is
-- left of the share, WGZJE the claims not yet posted. SYSBH is the row's key, PSYSBH the line's;
-- BMID the department (the object, or the person's), EXP1/EXP2 the subject's code and name.
CREATE VIEW vTbyssysxmyebY_Y AS
SELECT CAST(CONCAT(a.PSYSBH, a.YER) AS UNSIGNED) SYSBH, a.*, IFNULL(f.GZJE, 0) DAT31, a.DAT32 - IFNULL(f.GZJE, 0) DAT33, IFNULL(f.WGZJE, 0) WGZJE
FROM (SELECT x.SYSBH PSYSBH, CAST(CASE WHEN x.HSWB = 'Y' THEN IF(x.DWRATE >= 100000, x.DWRATE, FLOOR(x.DWRATE / 10) * 100 + MOD(x.DWRATE, 10))
      WHEN x.HSWB = 'J' THEN FLOOR(x.DWRATE / 10) * 100 + MOD(x.DWRATE, 10) * 3 - 3 + n.seq ELSE x.DWRATE * 100 + n.seq END AS CHAR(6)) YER,
    x.TYPID, x.TYPBH, x.TYPNAM, x.KMBH, x.KMMC, k.KMBH EXP1, k.KMMC EXP2, x.EXP3, x.DAT07N, x.DWRATE, x.HSWBMC DWRATE1, x.HSWB,
    IFNULL(x.ISQMTH, 0) ISQMTH, CASE WHEN x.ISQMTH = 1 THEN x.DAT07N ELSE x.TYPID END BMID, x.MEMO, x.JDBH, x.TMP5, x.SHJG,
    CASE WHEN n.seq = x.N THEN x.B - (x.N - 1) * ROUND(x.B / x.N, 2) ELSE ROUND(x.B / x.N, 2) END DAT32
  FROM (SELECT *, IFNULL(DAT02, 0) + IFNULL(DAT11, 0) B, CASE HSWB WHEN 'Y' THEN 1 WHEN 'J' THEN 3 ELSE 12 END N FROM TBYSSYSXM) x
  JOIN seq_1_to_12 n ON n.seq <= x.N LEFT JOIN TBYSSYSKM k ON k.SYSBH = x.EXP3) a
LEFT JOIN (SELECT KHID, E4, KMID, CONCAT(YER, LPAD(YUE, 2, '0')) YER, SUM(DFE * GZ) GZJE, SUM(DFE * (1 - GZ)) WGZJE
  FROM vtbysbxmx GROUP BY KHID, E4, KMID, CONCAT(YER, LPAD(YUE, 2, '0'))) f
  ON f.KHID = a.DAT07N AND f.E4 = IF(a.ISQMTH = 1, 'T', 'F') AND f.KMID = a.EXP3 AND f.YER = a.YER;

-- The same rows added up by department level LEV 1 to 5 (报销状况's 部门层级, views
-- vtbyssysxmyebY_Y1..5): a department counts under its ancestor of that level (C1..C5 of its own
-- tbysdept row, which the report rebuilds), a higher one under itself.
CREATE VIEW vtbyssysxmyebY_YL AS
SELECT l.LEV * 1000000000000 + ROW_NUMBER() OVER (PARTITION BY l.LEV ORDER BY l.BMID, l.EXP3, l.HSWB, l.DWRATE, l.YER) SYSBH, 0 PSYSBH,
  l.YER, l.BMID TYPID, d.部門編號 TYPBH, d.部門名稱 TYPNAM, d.部門編號 KMBH, d.部門名稱 KMMC, l.EXP1, l.EXP2, l.EXP3, l.BMID DAT07N,
  l.DWRATE, l.DWRATE1, l.HSWB, 1 ISQMTH, l.BMID, '' MEMO, l.JDBH, l.TMP5, l.SHJG, l.DAT32, l.DAT31, l.DAT33, l.WGZJE, l.LEV
FROM (SELECT n.seq LEV, IFNULL(ELT(n.seq, t.C1, t.C2, t.C3, t.C4, t.C5), b.BMID) BMID, b.EXP3, b.HSWB, b.DWRATE, b.YER,
    MAX(b.EXP1) EXP1, MAX(b.EXP2) EXP2, MAX(b.DWRATE1) DWRATE1, MAX(b.JDBH) JDBH, MAX(b.TMP5) TMP5, MIN(b.SHJG) SHJG,
    SUM(b.DAT32) DAT32, SUM(b.DAT31) DAT31, SUM(b.DAT33) DAT33, SUM(b.WGZJE) WGZJE
  FROM vTbyssysxmyebY_Y b JOIN seq_1_to_5 n LEFT JOIN tbysdept t ON t.SYSID = b.BMID AND t.SUBID = b.BMID
  GROUP BY n.seq, IFNULL(ELT(n.seq, t.C1, t.C2, t.C3, t.C4, t.C5), b.BMID), b.EXP3, b.HSWB, b.DWRATE, b.YER) l
LEFT JOIN departments d ON d.sysid = l.BMID;

CREATE VIEW vtbyssysxmyebY_Y1 AS SELECT * FROM vtbyssysxmyebY_YL WHERE LEV = 1;
CREATE VIEW vtbyssysxmyebY_Y2 AS SELECT * FROM vtbyssysxmyebY_YL WHERE LEV = 2;
CREATE VIEW vtbyssysxmyebY_Y3 AS SELECT * FROM vtbyssysxmyebY_YL WHERE LEV = 3;
CREATE VIEW vtbyssysxmyebY_Y4 AS SELECT * FROM vtbyssysxmyebY_YL WHERE LEV = 4;
CREATE VIEW vtbyssysxmyebY_Y5 AS SELECT * FROM vtbyssysxmyebY_YL WHERE LEV = 5;

-- Every level's rows, where the report's filters pick keys (its SEARCHTABNAM).
CREATE VIEW vtbyssysxmyebY_Y0 AS SELECT *, 0 LEV FROM vTbyssysxmyebY_Y UNION ALL SELECT * FROM vtbyssysxmyebY_YL;

-- A budget subject (ANC) with itself and every subject under it (SUB), down its parents (EXP3).
CREATE VIEW vtbyskmsub AS
WITH RECURSIVE t (ANC, SUB, DEPTH) AS (SELECT SYSBH, SYSBH, 0 FROM TBYSSYSKM
  UNION ALL SELECT t.ANC, k.SYSBH, t.DEPTH + 1 FROM t JOIN TBYSSYSKM k ON k.EXP3 = t.SUB AND k.SYSBH <> t.SUB WHERE t.DEPTH < 5)
SELECT ANC, SUB FROM t;

-- 费用报销分级汇总表 (300600): each subject's months, its lines and its lower subjects' added up:
-- DAT32 the budget, DAT31 posted, DAT33 left, DAT02 not yet posted. PSYSBH the upper subject (0
-- at the top), TMP5 the level, DWRATE the month's period by the subject's HSWB.
CREATE VIEW vtbyssyskmyebY_Y AS
SELECT CAST(CONCAT(s.SYSBH, b.YER) AS UNSIGNED) SYSBH, IFNULL(s.EXP3, 0) PSYSBH, b.YER, s.TYPID, s.TYPBH, s.TYPNAM, s.KMBH, s.KMMC,
  s.EXP1, s.EXP2, s.JDBH, s.SHJG, s.TMP5, s.HSWB, s.HSWBMC,
  CASE s.HSWB WHEN 'Y' THEN b.YER WHEN 'J' THEN CONCAT(LEFT(b.YER, 4), CEILING(RIGHT(b.YER, 2) / 3)) ELSE LEFT(b.YER, 4) END DWRATE,
  SUM(b.WGZJE) DAT02, SUM(b.DAT31) DAT31, SUM(b.DAT32) DAT32, SUM(b.DAT33) DAT33
FROM TBYSSYSKM s JOIN vtbyskmsub t ON t.ANC = s.SYSBH JOIN vTbyssysxmyebY_Y b ON b.EXP3 = t.SUB
GROUP BY s.SYSBH, b.YER;

-- 资金预算申请/报销一览表 (300500): each subject's year Y as above, month by month: Mk1 the
-- budget (申请), Mk2 posted (报销) for months 1-9, A-C; MD/ME (periods 13 and 14, which nothing
-- here books) stay 0. DAT02 the year's budget, DAT31 its posted claims.
CREATE VIEW vtbyssyskmyebY_X AS
SELECT CAST(CONCAT(s.SYSBH, LEFT(b.YER, 4)) AS UNSIGNED) SYSBH, IFNULL(s.EXP3, 0) PSYSBH, LEFT(b.YER, 4) Y, s.TYPID, s.TYPBH, s.TYPNAM,
  s.KMBH, s.KMMC, s.EXP1, s.EXP2, s.JDBH, s.SHJG, s.TMP5, s.HSWB, s.HSWBMC, LEFT(b.YER, 4) DWRATE1, 0 BMID,
  SUM(b.DAT32) DAT02, SUM(b.DAT31) DAT31,
  SUM(IF(RIGHT(b.YER, 2) = '01', b.DAT32, 0)) M11, SUM(IF(RIGHT(b.YER, 2) = '01', b.DAT31, 0)) M12,
  SUM(IF(RIGHT(b.YER, 2) = '02', b.DAT32, 0)) M21, SUM(IF(RIGHT(b.YER, 2) = '02', b.DAT31, 0)) M22,
  SUM(IF(RIGHT(b.YER, 2) = '03', b.DAT32, 0)) M31, SUM(IF(RIGHT(b.YER, 2) = '03', b.DAT31, 0)) M32,
  SUM(IF(RIGHT(b.YER, 2) = '04', b.DAT32, 0)) M41, SUM(IF(RIGHT(b.YER, 2) = '04', b.DAT31, 0)) M42,
  SUM(IF(RIGHT(b.YER, 2) = '05', b.DAT32, 0)) M51, SUM(IF(RIGHT(b.YER, 2) = '05', b.DAT31, 0)) M52,
  SUM(IF(RIGHT(b.YER, 2) = '06', b.DAT32, 0)) M61, SUM(IF(RIGHT(b.YER, 2) = '06', b.DAT31, 0)) M62,
  SUM(IF(RIGHT(b.YER, 2) = '07', b.DAT32, 0)) M71, SUM(IF(RIGHT(b.YER, 2) = '07', b.DAT31, 0)) M72,
  SUM(IF(RIGHT(b.YER, 2) = '08', b.DAT32, 0)) M81, SUM(IF(RIGHT(b.YER, 2) = '08', b.DAT31, 0)) M82,
  SUM(IF(RIGHT(b.YER, 2) = '09', b.DAT32, 0)) M91, SUM(IF(RIGHT(b.YER, 2) = '09', b.DAT31, 0)) M92,
  SUM(IF(RIGHT(b.YER, 2) = '10', b.DAT32, 0)) MA1, SUM(IF(RIGHT(b.YER, 2) = '10', b.DAT31, 0)) MA2,
  SUM(IF(RIGHT(b.YER, 2) = '11', b.DAT32, 0)) MB1, SUM(IF(RIGHT(b.YER, 2) = '11', b.DAT31, 0)) MB2,
  SUM(IF(RIGHT(b.YER, 2) = '12', b.DAT32, 0)) MC1, SUM(IF(RIGHT(b.YER, 2) = '12', b.DAT31, 0)) MC2,
  0.0 MD1, 0.0 MD2, 0.0 ME1, 0.0 ME2
FROM TBYSSYSKM s JOIN vtbyskmsub t ON t.ANC = s.SYSBH JOIN vTbyssysxmyebY_Y b ON b.EXP3 = t.SUB
GROUP BY s.SYSBH, LEFT(b.YER, 4);

-- The three reports: filters pick keys (SYSBH) in SEARCHTABNAM; MASTDAT the budget period the
-- 预算期 filter compares, with HSWB its kind; ZD1..ZD4 the columns the 查询字 looks in.
INSERT INTO tbsysmenusub (BH, DIRBH, MODNAM, MASTTAB, MASTKEY, MGRDTAB, SEARCHTABNAM, CODENAM, MASTDAT, ORDERPX, CANPRT, ZD1, ZD2, ZD3, ZD4) VALUES
  (300400, 30, '报销状况', 'vTbyssysxmyebY_Y', 'SYSBH', 'vTbyssysxmyebY_Y', 'vtbyssysxmyebY_Y0', 'SYSBH', 'DWRATE', ' order by EXP1, KMMC, YER', 'T', 'EXP1', 'EXP2', 'KMMC', 'TYPNAM'),
  (300500, 30, '资金预算申请/报销一览表', 'vtbyssyskmyebY_X', 'SYSBH', 'vtbyssyskmyebY_X', 'vtbyssyskmyebY_X', 'SYSBH', 'Y', ' order by TYPBH, KMBH, Y', 'T', 'KMBH', 'KMMC', 'TYPNAM', ''),
  (300600, 30, '费用报销分级汇总表', 'vtbyssyskmyebY_Y', 'SYSBH', 'vtbyssyskmyebY_Y', 'vtbyssyskmyebY_Y', 'SYSBH', 'DWRATE', ' order by TYPBH, KMBH, YER', 'T', 'KMBH', 'KMMC', 'TYPNAM', '');

INSERT INTO tbsysmenuext (BH, ISFLOW) VALUES (300400, 'N'), (300500, 'N'), (300600, 'N');

-- The columns the reports show (the others hidden).
INSERT INTO TBSYSFORMAT (MODBH, TABNAM, GRDNAM, EMPNO, COLNAM, COLHEAD, COLDISPLAYXH, COLWIDTH, ISREAD) VALUES
  (300400, 'vTbyssysxmyebY_Y', 'dgvView', '', 'EXP1', '科目编号', 0, 80, 1), (300400, 'vTbyssysxmyebY_Y', 'dgvView', '', 'EXP2', '科目名称', 1, 100, 1),
  (300400, 'vTbyssysxmyebY_Y', 'dgvView', '', 'KMMC', '预算对象', 2, 100, 1), (300400, 'vTbyssysxmyebY_Y', 'dgvView', '', 'TYPNAM', '所属部门', 3, 90, 1),
  (300400, 'vTbyssysxmyebY_Y', 'dgvView', '', 'DWRATE', '预算期间', 4, 70, 1), (300400, 'vTbyssysxmyebY_Y', 'dgvView', '', 'YER', '月份', 5, 60, 1),
  (300400, 'vTbyssysxmyebY_Y', 'dgvView', '', 'DAT32', '预算额', 6, 90, 1), (300400, 'vTbyssysxmyebY_Y', 'dgvView', '', 'DAT31', '报销额', 7, 90, 1),
  (300400, 'vTbyssysxmyebY_Y', 'dgvView', '', 'DAT33', '剩余预算', 8, 90, 1), (300400, 'vTbyssysxmyebY_Y', 'dgvView', '', 'DATH', '支出率', 9, 70, 1),
  (300400, 'vTbyssysxmyebY_Y', 'dgvView', '', 'DATT', '报销/剩余', 10, 70, 1), (300400, 'vTbyssysxmyebY_Y', 'dgvView', '', 'WGZJE', '未过账报销', 11, 90, 1),
  (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'TYPNAM', '科目类别', 0, 80, 1), (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'KMBH', '科目编号', 1, 70, 1),
  (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'KMMC', '科目名称', 2, 90, 1), (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'Y', '年度', 3, 50, 1),
  (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'DAT02', '申请合计', 4, 80, 1), (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'DATT', '报销合计', 5, 80, 1),
  (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'M11', '1月申请', 6, 70, 1), (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'M12', '1月报销', 7, 70, 1),
  (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'M21', '2月申请', 8, 70, 1), (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'M22', '2月报销', 9, 70, 1),
  (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'M31', '3月申请', 10, 70, 1), (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'M32', '3月报销', 11, 70, 1),
  (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'M41', '4月申请', 12, 70, 1), (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'M42', '4月报销', 13, 70, 1),
  (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'M51', '5月申请', 14, 70, 1), (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'M52', '5月报销', 15, 70, 1),
  (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'M61', '6月申请', 16, 70, 1), (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'M62', '6月报销', 17, 70, 1),
  (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'M71', '7月申请', 18, 70, 1), (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'M72', '7月报销', 19, 70, 1),
  (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'M81', '8月申请', 20, 70, 1), (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'M82', '8月报销', 21, 70, 1),
  (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'M91', '9月申请', 22, 70, 1), (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'M92', '9月报销', 23, 70, 1),
  (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'MA1', '10月申请', 24, 70, 1), (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'MA2', '10月报销', 25, 70, 1),
  (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'MB1', '11月申请', 26, 70, 1), (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'MB2', '11月报销', 27, 70, 1),
  (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'MC1', '12月申请', 28, 70, 1), (300500, 'vtbyssyskmyebY_X', 'dgvView', '', 'MC2', '12月报销', 29, 70, 1),
  (300600, 'vtbyssyskmyebY_Y', 'dgvView', '', 'TYPNAM', '科目类别', 0, 80, 1), (300600, 'vtbyssyskmyebY_Y', 'dgvView', '', 'KMBH', '科目编号', 1, 80, 1),
  (300600, 'vtbyssyskmyebY_Y', 'dgvView', '', 'KMMC', '科目名称', 2, 100, 1), (300600, 'vtbyssyskmyebY_Y', 'dgvView', '', 'YER', '月份', 3, 60, 1),
  (300600, 'vtbyssyskmyebY_Y', 'dgvView', '', 'DAT32', '预算额', 4, 90, 1), (300600, 'vtbyssyskmyebY_Y', 'dgvView', '', 'DAT31', '报销额', 5, 90, 1),
  (300600, 'vtbyssyskmyebY_Y', 'dgvView', '', 'DAT33', '剩余预算', 6, 90, 1), (300600, 'vtbyssyskmyebY_Y', 'dgvView', '', 'DATH', '支出率', 7, 70, 1),
  (300600, 'vtbyssyskmyebY_Y', 'dgvView', '', 'DATT', '报销/剩余', 8, 70, 1), (300600, 'vtbyssyskmyebY_Y', 'dgvView', '', 'DAT02', '未过账报销', 9, 90, 1);

-- Loans (250010) and the loan table. TBRSQJD also holds the settlement slips (ufrmBill):
-- LEFTDAY 1, number JS..., CFGH their account; a loan has LEFTDAY 0 and number JK + yyMM + 4 digits.
CREATE TABLE TBRSQJD (
  SYSBH BIGINT NOT NULL PRIMARY KEY, YER VARCHAR(6), DJNO VARCHAR(20), DAT VARCHAR(20), CFNAM VARCHAR(30),
  GH VARCHAR(20), NAM VARCHAR(20), ZW VARCHAR(80), EMPID BIGINT, BM VARCHAR(30), BMH BIGINT, NR VARCHAR(300),
  JG VARCHAR(20), GG VARCHAR(20), ISJ DECIMAL(19,4), FK DECIMAL(19,4), JE DECIMAL(19,4), DG DECIMAL(19,4),
  KC VARCHAR(32), KC1 DOUBLE, KC2 DOUBLE, QT VARCHAR(80), FKLB VARCHAR(300), CFGH DECIMAL(19,4), LEFTDAY DECIMAL(5,0),
  MEMO VARCHAR(100), CRTGH VARCHAR(20), CRTNAM VARCHAR(30), CRTDAT VARCHAR(20),
  SHGH VARCHAR(20), SHNAM VARCHAR(50), SHDAT VARCHAR(20), SHZT VARCHAR(20) DEFAULT '未审核', SHJG BOOLEAN,
  QRGH VARCHAR(20), QRNAM VARCHAR(20), QRDAT VARCHAR(20), QRZT VARCHAR(20) DEFAULT '未审核', QRJG BOOLEAN,
  LDGH VARCHAR(20), LDNAM VARCHAR(30), LDDAT VARCHAR(20), LDZT VARCHAR(20) DEFAULT '未审核', LDJG BOOLEAN,
  EXP1 VARCHAR(20)
);

-- The borrower picker shows the employee's sex.
ALTER TABLE employees ADD SEXTYP VARCHAR(4);

-- Step 1 (审核) writes SH*; an approved loan is neither changed nor deleted. The number's last
-- 4 digits count this month's loans (MAXCON); DETTAB1 hands the post's standards to the print.
INSERT INTO tbsysmenusub (BH, DIRBH, MODNAM, MASTTAB, MASTKEY, MASTKEYSTR, MGRDTAB, SEARCHTABNAM, CODENAM, MASTDAT, DEFWHERE,
  ORDERPX, CANPRT, AUTOBH, MODBH, MAXKEY, MAXCON, ZD1, ZD2, ZD3, ZD4, ZD5, DETTAB1, DGRDDET1,
  HJ1_HJNAM, HJ1_CZNAM, HJ1_CZNAM_F, HJ1_KSZT, HJ1_JSZT, HJ1_FDZT, HJ1_COND, HJ1_COND_F,
  HJ1_INSSTAFIED, HJ1_INSNAMFIED, HJ1_INSGHFIED, HJ1_INSDATFIED, HJ1_XGLIMIT, HJ1_DELLIMIT) VALUES
  (250010, 25, '借款单', 'TBRSQJD', 'SYSBH', 'DJNO', 'TBRSQJD', 'TBRSQJD', 'SYSBH', 'DAT', 'ISNULL(LEFTDAY,0)=0',
  ' ORDER BY DJNO', 'T', 1, 0, 'DJNO', 'LEFT(DJNO,6)=CONCAT(''JK'',DATE_FORMAT(CURDATE(),''%y%m''))',
  'DJNO', 'NAM', 'BM', 'CFNAM', 'NR', 'TBYSSYSBZ', 'TBYSSYSBZ',
  '审核', '审核', '反审核', '未审核', '已审核', '未审核', 'SHZT<>N''已审核''', 'SHZT=N''已审核''',
  'SHZT', 'SHNAM', 'SHGH', 'SHDAT', 'SHZT=N''已审核''', 'SHZT=N''已审核''');

INSERT INTO tbsysmenuext (BH, ISFLOW) VALUES (250010, 'N');

INSERT INTO tbsysfindyh (BH, GH, XM, FINDNAM, GHID) VALUES (250010, 'SYS01', '管理员', 'A', 102);

INSERT INTO TBSYSFORMAT (MODBH, TABNAM, GRDNAM, EMPNO, COLNAM, COLHEAD, COLDISPLAYXH, COLWIDTH, ISREAD) VALUES
  (250010, 'TBRSQJD', 'dgvView', '', 'DJNO', '借款单号', 0, 110, 1), (250010, 'TBRSQJD', 'dgvView', '', 'DAT', '借款日期', 1, 90, 1),
  (250010, 'TBRSQJD', 'dgvView', '', 'NAM', '借款人', 2, 80, 1), (250010, 'TBRSQJD', 'dgvView', '', 'BM', '部门', 3, 90, 1),
  (250010, 'TBRSQJD', 'dgvView', '', 'CFNAM', '借款单别', 4, 110, 1), (250010, 'TBRSQJD', 'dgvView', '', 'ISJ', '借款金额', 5, 90, 1),
  (250010, 'TBRSQJD', 'dgvView', '', 'NR', '用途', 6, 200, 1), (250010, 'TBRSQJD', 'dgvView', '', 'SHZT', '审核状态', 7, 70, 1),
  (250010, 'TBYSSYSBZ', 'dgvMain', '', 'GWMC', '岗位类别', 0, 100, 1), (250010, 'TBYSSYSBZ', 'dgvMain', '', 'ZSBZ', '住宿标准', 1, 80, 1),
  (250010, 'TBYSSYSBZ', 'dgvMain', '', 'HSBZ', '伙食标准', 2, 80, 1), (250010, 'TBYSSYSBZ', 'dgvMain', '', 'JTBZ', '交通标准', 3, 80, 1),
  (250010, 'TBYSSYSBZ', 'dgvMain', '', 'TXBZ', '通信标准', 4, 80, 1), (250010, 'TBYSSYSBZ', 'dgvMain', '', 'QTBZ', '其他标准', 5, 80, 1),
  (250010, 'TBYSSYSBZ', 'dgvMain', '', 'JTGJ', '交通工具', 6, 90, 1), (250010, 'TBYSSYSBZ', 'dgvMain', '', 'MEMO', '备注', 7, 150, 1);

-- The loan types (借款单别); the save maps them to the account types C, B and A.
INSERT INTO tbsystyp (BH, KIND, VAL, MEMO) VALUES
  ('JD001', '借款单别', '临时备用金借款', ''), ('JD002', '借款单别', '定额备用金借款', ''), ('JD003', '借款单别', '出纳备用金提款', '');

-- Petty-cash accounts, settlement (250110), settlement slips and cashier books (250120).
-- Petty-cash accounts (备用金账户), one row per account and month YER ('yyyymm'): HSTYP 'A' 出纳,
-- 'B' 定额, 'C' 临时; FREOK ticked = closed; E3 = E3ITEM = the account's id (its first ITEMID),
-- N/Y the year and month. The balances are worked out by vTbysmoneyye1; DAT31..DAT38 and E1..E5
-- are further figures the screens total.
CREATE TABLE TBYSMONEY (
  ITEMID BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  YER VARCHAR(6), BMID BIGINT, BMNAM VARCHAR(30), EMPID BIGINT, EMPNAM VARCHAR(30),
  HSTYP VARCHAR(1), HSTYPNAM VARCHAR(20), FREOK BOOLEAN DEFAULT 0, PYER VARCHAR(6), NYER VARCHAR(6), N INT, Y INT,
  DAT31 DECIMAL(19,4) DEFAULT 0, DAT32 DECIMAL(19,4) DEFAULT 0, DAT33 DECIMAL(19,4) DEFAULT 0, DAT34 DECIMAL(19,4) DEFAULT 0,
  DAT35 DECIMAL(19,4) DEFAULT 0, DAT36 DECIMAL(19,4) DEFAULT 0, DAT37 DECIMAL(19,4) DEFAULT 0, DAT38 DECIMAL(19,4) DEFAULT 0,
  E1 DECIMAL(19,4) DEFAULT 0, E2 DECIMAL(19,4) DEFAULT 0, E3 DECIMAL(19,4) DEFAULT 0, E4 DECIMAL(19,4) DEFAULT 0, E5 DECIMAL(19,4) DEFAULT 0,
  E3ITEM BIGINT
);

-- What moves an employee's petty cash, by month YER: approved loans (JK), approved settlement
-- slips (HK repaid, DK a claim set against the loan, ZF a claim paid) and approved claims that
-- need settling (BX); KD 'J' a loan, 'S' a slip, 'B' a claim.
CREATE VIEW vTbysmove AS
SELECT EMPID, YER, DAT, DJNO, CFNAM ZY, IFNULL(ISJ, 0) JK, 0 HK, 0 DK, 0 BX, 0 ZF, 'J' KD FROM TBRSQJD
WHERE IFNULL(LEFTDAY, 0) <> 1 AND SHZT = '已审核'
UNION ALL
SELECT EMPID, YER, DAT, DJNO, CFNAM, 0, IFNULL(ISJ, 0), IFNULL(DG, 0), 0, IFNULL(FK, 0), 'S' FROM TBRSQJD
WHERE LEFTDAY = 1 AND SHZT = '已审核'
UNION ALL
SELECT p.EXP01, p.MONQJ, p.PZRQ, p.PZBH, '费用报销单', 0, 0, 0, IFNULL((SELECT SUM(d.DFE) FROM TBYSSYSPZD d WHERE d.BH = p.SYSBH), 0), 0, 'B'
FROM TBYSSYSPZ p WHERE p.PZZ = 'Z' AND p.JSFS = '需要还款结算' AND p.SHZT = '已审核';

-- The accounts with their balances in their month: loans DAT11 at the month's start, DAT12
-- lent, DAT13 repaid, DAT14 set against claims, DAT11234 left; DAT15..DAT15678 the same from
-- the year's start; claims DAT21..DAT21234 (start, claimed, paid, set against loans, unpaid) and
-- DAT25..DAT25678 for the year. The cashier's account [A] (the screens' hints) has its
-- withdrawals (its loans, 出纳备用金提款) as DAT12 and takes every account's slips: their
-- repayments come in (DAT13) and the claims they pay go out (DAT23); its DAT11 is the balance
-- before the month + the month's withdrawals - the claims paid in it, DAT11234 that + the
-- month's repayments. Loans and claims name no account: a holder's accounts share them.
CREATE VIEW vTbysmoneyye1 AS
SELECT m.BMNAM, m.EMPNAM, m.HSTYPNAM, m.YER,
  SUM(CASE WHEN v.YER < m.YER THEN v.LB WHEN v.YER = m.YER THEN v.LM ELSE 0 END) DAT11,
  SUM(CASE WHEN v.YER = m.YER THEN v.JK ELSE 0 END) DAT12,
  SUM(CASE WHEN v.YER = m.YER THEN v.HK ELSE 0 END) DAT13,
  SUM(CASE WHEN v.YER = m.YER THEN v.DK ELSE 0 END) DAT14,
  SUM(CASE WHEN v.YER <= m.YER THEN v.LB ELSE 0 END) DAT11234,
  SUM(CASE WHEN v.YER < CONCAT(LEFT(m.YER, 4), '01') THEN v.LB ELSE 0 END) DAT15,
  SUM(CASE WHEN v.YER BETWEEN CONCAT(LEFT(m.YER, 4), '01') AND m.YER THEN v.JK ELSE 0 END) DAT16,
  SUM(CASE WHEN v.YER BETWEEN CONCAT(LEFT(m.YER, 4), '01') AND m.YER THEN v.HK ELSE 0 END) DAT17,
  SUM(CASE WHEN v.YER BETWEEN CONCAT(LEFT(m.YER, 4), '01') AND m.YER THEN v.DK ELSE 0 END) DAT18,
  SUM(CASE WHEN v.YER <= m.YER THEN v.LB ELSE 0 END) DAT15678,
  SUM(CASE WHEN v.YER < m.YER THEN v.UB ELSE 0 END) DAT21,
  SUM(CASE WHEN v.YER = m.YER THEN v.BX ELSE 0 END) DAT22,
  SUM(CASE WHEN v.YER = m.YER THEN v.ZF ELSE 0 END) DAT23,
  SUM(CASE WHEN v.YER = m.YER THEN v.DK ELSE 0 END) DAT24,
  SUM(CASE WHEN v.YER <= m.YER THEN v.UB ELSE 0 END) DAT21234,
  SUM(CASE WHEN v.YER < CONCAT(LEFT(m.YER, 4), '01') THEN v.UB ELSE 0 END) DAT25,
  SUM(CASE WHEN v.YER BETWEEN CONCAT(LEFT(m.YER, 4), '01') AND m.YER THEN v.BX ELSE 0 END) DAT26,
  SUM(CASE WHEN v.YER BETWEEN CONCAT(LEFT(m.YER, 4), '01') AND m.YER THEN v.ZF ELSE 0 END) DAT27,
  SUM(CASE WHEN v.YER BETWEEN CONCAT(LEFT(m.YER, 4), '01') AND m.YER THEN v.DK ELSE 0 END) DAT28,
  SUM(CASE WHEN v.YER <= m.YER THEN v.UB ELSE 0 END) DAT25678,
  m.DAT31, m.DAT32, m.DAT33, m.DAT34, m.DAT35, m.DAT36, m.DAT37, m.DAT38, m.FREOK,
  m.ITEMID, m.BMID, m.EMPID, m.HSTYP, m.PYER, m.NYER, m.N, m.Y, m.E1, m.E2, m.E3, m.E4, m.E5, m.E3ITEM
FROM TBYSMONEY m LEFT JOIN (SELECT a.ITEMID, v.YER, v.JK, v.HK, IF(a.HSTYP = 'A', 0, v.DK) DK, v.BX, v.ZF,
    IF(a.HSTYP = 'A', v.JK + v.HK - v.ZF, v.JK - v.HK - v.DK) LB, IF(a.HSTYP = 'A', v.JK - v.ZF, 0) LM,
    IF(a.HSTYP = 'A', v.BX, v.BX - v.ZF - v.DK) UB
  FROM TBYSMONEY a JOIN vTbysmove v ON v.EMPID = a.EMPID OR (a.HSTYP = 'A' AND v.KD = 'S')) v ON v.ITEMID = m.ITEMID
GROUP BY m.ITEMID;

-- The open accounts of the current month (tbcwparam ysnownian + ysnowyue).
CREATE VIEW vTBYSMONEYYE AS
SELECT * FROM vTbysmoneyye1 WHERE IFNULL(FREOK, 0) = 0 AND YER = (SELECT CONCAT(MAX(CASE WHEN NAMSTR = 'ysnownian' THEN VALSTR END),
  MAX(CASE WHEN NAMSTR = 'ysnowyue' THEN VALSTR END)) FROM TBCWPARAM);

-- The settlement slips; SHZT '已作废' = voided. Columns 6-7 the balances before, 8-10 the slip's
-- amounts (the screen heads them so).
CREATE VIEW vTbysjsd AS
SELECT YER, DJNO, DAT 结算日期, NAM 账户名, CFNAM 单别, SHZT, KC1 未归还借款, KC2 未支付报销, ISJ 归还借款, FK 付报销款,
  DG 报销冲借款, MEMO 备注, NR 凭证号, CRTNAM 操作用户, SHDAT 审核日期, SHJG, SYSBH, CFGH, LEFTDAY, EMPID
FROM TBRSQJD WHERE LEFTDAY = 1;

-- Approves settlement slip pDid (number pPno); pStr '' when done, else why not.
DELIMITER $$
CREATE PROCEDURE spChk1_JSSQ(IN pDid BIGINT, IN pPno VARCHAR(20), OUT pStr VARCHAR(30))
BEGIN
  SET pStr = '';
  IF NOT EXISTS (SELECT 1 FROM TBRSQJD WHERE SYSBH = pDid AND DJNO = pPno AND LEFTDAY = 1) THEN
    SET pStr = '结算单不存在';
  ELSE
    UPDATE TBRSQJD SET SHJG = 1, SHZT = '已审核' WHERE SYSBH = pDid;
  END IF;
END$$

-- Voids approved settlement slip pDid (number pPno): its amounts leave the balances.
CREATE PROCEDURE spChk2_JSSQ(IN pDid BIGINT, IN pPno VARCHAR(20), OUT pStr VARCHAR(30))
BEGIN
  SET pStr = '';
  IF NOT EXISTS (SELECT 1 FROM TBRSQJD WHERE SYSBH = pDid AND DJNO = pPno AND LEFTDAY = 1 AND SHJG = 1) THEN
    SET pStr = '结算单不存在或已作废';
  ELSE
    UPDATE TBRSQJD SET SHJG = 0, SHZT = '已作废' WHERE SYSBH = pDid;
  END IF;
END$$
DELIMITER ;

-- The cashier books of user EMP (spYsdetail writes them): KIND 1 the settlement slips (received,
-- paid, set off), 2 the loans (lent, repaid, balance), 3 the claims (claimed, paid, unpaid).
CREATE TABLE TBYSDET (
  EMP BIGINT, KIND INT, ITEM INT, YER VARCHAR(6), DAT VARCHAR(20), DJNO VARCHAR(20), ZY VARCHAR(100),
  J1 DECIMAL(19,4), J2 DECIMAL(19,4), J3 DECIMAL(19,4)
);

CREATE VIEW vTbysdet1 AS
SELECT YER, DAT 日期, DJNO 单号, ZY 摘要, J1 收, J2 支, J3 抵, EMP, ITEM FROM TBYSDET WHERE KIND = 1;

CREATE VIEW vTbysdet2 AS
SELECT YER, DAT 日期, DJNO 单号, ZY 摘要, J1 借, J2 还, J3 余额, EMP, ITEM FROM TBYSDET WHERE KIND = 2;

CREATE VIEW vTbysdet3 AS
SELECT YER, DAT 日期, DJNO 单号, ZY 摘要, J1 报销, J2 支付, J3 未付, EMP, ITEM FROM TBYSDET WHERE KIND = 3;

-- Writes user pEmpbh's cashier books of account pZhid (E3ITEM) for month pYer ('' = every month):
-- the slips (a cashier account's books show every account's slips), then the loans and the claims
-- of the account's employee, each from its balance before the month.
DELIMITER $$
CREATE PROCEDURE spYsdetail(IN pYer VARCHAR(20), IN pZhid VARCHAR(20), IN pEmpbh INT)
BEGIN
  DECLARE vEmp BIGINT;
  DECLARE vTyp VARCHAR(1);
  SELECT EMPID, HSTYP INTO vEmp, vTyp FROM TBYSMONEY WHERE E3ITEM = pZhid LIMIT 1;
  DELETE FROM TBYSDET WHERE EMP = pEmpbh;
  INSERT INTO TBYSDET (EMP, KIND, ITEM, YER, DAT, DJNO, ZY, J1, J2, J3)
  SELECT pEmpbh, 1, ROW_NUMBER() OVER (ORDER BY YER, DJNO), YER, DAT, DJNO, NAM, ISJ, FK, DG FROM TBRSQJD
  WHERE LEFTDAY = 1 AND SHZT = '已审核' AND (CFGH = pZhid OR vTyp = 'A') AND (pYer = '' OR YER = pYer);
  INSERT INTO TBYSDET (EMP, KIND, ITEM, YER, DAT, DJNO, ZY, J1, J2, J3)
  SELECT pEmpbh, k.KIND, 0, pYer, '', '', '期初余额', 0, 0, SUM(CASE k.KIND WHEN 2 THEN JK - HK - DK ELSE BX - ZF - DK END)
  FROM vTbysmove, (SELECT 2 KIND UNION SELECT 3) k WHERE pYer <> '' AND EMPID = vEmp AND YER < pYer GROUP BY k.KIND;
  INSERT INTO TBYSDET (EMP, KIND, ITEM, YER, DAT, DJNO, ZY, J1, J2, J3)
  SELECT pEmpbh, KIND, ROW_NUMBER() OVER (PARTITION BY KIND ORDER BY YER, DAT, DJNO), YER, DAT, DJNO, ZY, J1, J2,
    IFNULL((SELECT SUM(J3) FROM TBYSDET WHERE EMP = pEmpbh AND KIND = t.KIND AND ITEM = 0), 0)
    + SUM(J1 - J2) OVER (PARTITION BY KIND ORDER BY YER, DAT, DJNO ROWS UNBOUNDED PRECEDING)
  FROM (SELECT 2 KIND, YER, DAT, DJNO, ZY, JK J1, HK + DK J2 FROM vTbysmove WHERE EMPID = vEmp AND JK + HK + DK <> 0
    UNION ALL SELECT 3, YER, DAT, DJNO, ZY, BX, ZF + DK FROM vTbysmove WHERE EMPID = vEmp AND BX + ZF + DK <> 0) t
  WHERE pYer = '' OR YER = pYer;
END$$
DELIMITER ;

-- The settlement and cashier-book screens: the accounts (MASTKEY/CODENAM ITEMID) found by name,
-- department or type, by month (MASTDAT); their slips, and their three books.
INSERT INTO tbsysmenusub (BH, DIRBH, MODNAM, MASTTAB, MASTKEY, MGRDTAB, SEARCHTABNAM, CODENAM, MASTDAT, ORDERPX,
  CANPRT, ZD1, ZD2, ZD3, DGRDDET1, DGRDDET2, DGRDDET3) VALUES
  (250110, 25, '还款结算', 'TBYSMONEY', 'ITEMID', 'vTbysmoneyye1', 'vTbysmoneyye1', 'ITEMID', 'YER', ' ORDER BY HSTYP,ITEMID',
  'T', 'EMPNAM', 'BMNAM', 'HSTYPNAM', 'vTbysjsd', '', ''),
  (250120, 25, '出纳账簿', 'TBYSMONEY', 'ITEMID', 'vTbysmoneyye1', 'vTbysmoneyye1', 'ITEMID', 'YER', ' ORDER BY HSTYP,ITEMID',
  'T', 'EMPNAM', 'BMNAM', 'HSTYPNAM', 'vTbysdet1', 'vTbysdet2', 'vTbysdet3');

INSERT INTO tbsysmenuext (BH, ISFLOW) VALUES (250110, 'N'), (250120, 'N');

-- The grids' columns: the accounts' figures under the screens' span headers (columns 4-23), the
-- slips' columns under theirs (6-10); the other columns stay hidden.
INSERT INTO TBSYSFORMAT (MODBH, TABNAM, GRDNAM, EMPNO, COLNAM, COLHEAD, COLDISPLAYXH, COLWIDTH, ISREAD)
SELECT m.BH, 'vTbysmoneyye1', 'dgvView', '', c.COLNAM, c.COLHEAD, c.XH, 80, 1 FROM (SELECT 250110 BH UNION SELECT 250120) m,
  (SELECT 'BMNAM' COLNAM, '部门' COLHEAD, 0 XH
  UNION ALL SELECT 'EMPNAM', '账户名', 1
  UNION ALL SELECT 'HSTYPNAM', '账户类别', 2
  UNION ALL SELECT 'YER', '月份', 3
  UNION ALL SELECT 'DAT11', '月初余额', 4
  UNION ALL SELECT 'DAT12', '借款', 5
  UNION ALL SELECT 'DAT13', '还款', 6
  UNION ALL SELECT 'DAT14', '报销冲借款', 7
  UNION ALL SELECT 'DAT11234', '月末余额', 8
  UNION ALL SELECT 'DAT15', '年初余额', 9
  UNION ALL SELECT 'DAT16', '借款', 10
  UNION ALL SELECT 'DAT17', '还款', 11
  UNION ALL SELECT 'DAT18', '报销冲借款', 12
  UNION ALL SELECT 'DAT15678', '余额', 13
  UNION ALL SELECT 'DAT21', '月初未付', 14
  UNION ALL SELECT 'DAT22', '报销', 15
  UNION ALL SELECT 'DAT23', '支付', 16
  UNION ALL SELECT 'DAT24', '冲借款', 17
  UNION ALL SELECT 'DAT21234', '未付报销', 18
  UNION ALL SELECT 'DAT25', '年初未付', 19
  UNION ALL SELECT 'DAT26', '报销', 20
  UNION ALL SELECT 'DAT27', '支付', 21
  UNION ALL SELECT 'DAT28', '冲借款', 22
  UNION ALL SELECT 'DAT25678', '未付报销', 23
  UNION ALL SELECT 'FREOK', '销户', 24) c;

INSERT INTO TBSYSFORMAT (MODBH, TABNAM, GRDNAM, EMPNO, COLNAM, COLHEAD, COLDISPLAYXH, COLWIDTH, ISREAD)
SELECT 250110, 'vTbysjsd', 'dgvJSD', '', c.COLNAM, c.COLHEAD, c.XH, 85, 1 FROM
  (SELECT 'YER' COLNAM, '月份' COLHEAD, 0 XH
  UNION ALL SELECT 'DJNO', '结算单号', 1
  UNION ALL SELECT '结算日期', '', 2
  UNION ALL SELECT '账户名', '', 3
  UNION ALL SELECT '单别', '', 4
  UNION ALL SELECT 'SHZT', '状态', 5
  UNION ALL SELECT '未归还借款', '', 6
  UNION ALL SELECT '未支付报销', '', 7
  UNION ALL SELECT '归还借款', '', 8
  UNION ALL SELECT '付报销款', '', 9
  UNION ALL SELECT '报销冲借款', '', 10) c;

-- The cashier books' columns: month, date, number, summary and the three amounts under the
-- span header (columns 4-6).
INSERT INTO TBSYSFORMAT (MODBH, TABNAM, GRDNAM, EMPNO, COLNAM, COLHEAD, COLDISPLAYXH, COLWIDTH, ISREAD)
SELECT 250120, c.TAB, c.GRD, '', c.COLNAM, c.COLHEAD, c.XH, 90, 1 FROM
  (SELECT 'vTbysdet1' TAB, 'dgvJSD' GRD, 'YER' COLNAM, '月份' COLHEAD, 0 XH
  UNION ALL SELECT 'vTbysdet1', 'dgvJSD', '日期', '', 1
  UNION ALL SELECT 'vTbysdet1', 'dgvJSD', '单号', '', 2
  UNION ALL SELECT 'vTbysdet1', 'dgvJSD', '摘要', '', 3
  UNION ALL SELECT 'vTbysdet1', 'dgvJSD', '收', '', 4
  UNION ALL SELECT 'vTbysdet1', 'dgvJSD', '支', '', 5
  UNION ALL SELECT 'vTbysdet1', 'dgvJSD', '抵', '', 6
  UNION ALL SELECT 'vTbysdet2', 'dgvJKD', 'YER', '月份', 0
  UNION ALL SELECT 'vTbysdet2', 'dgvJKD', '日期', '', 1
  UNION ALL SELECT 'vTbysdet2', 'dgvJKD', '单号', '', 2
  UNION ALL SELECT 'vTbysdet2', 'dgvJKD', '摘要', '', 3
  UNION ALL SELECT 'vTbysdet2', 'dgvJKD', '借', '', 4
  UNION ALL SELECT 'vTbysdet2', 'dgvJKD', '还', '', 5
  UNION ALL SELECT 'vTbysdet2', 'dgvJKD', '余额', '', 6
  UNION ALL SELECT 'vTbysdet3', 'dgvBXD', 'YER', '月份', 0
  UNION ALL SELECT 'vTbysdet3', 'dgvBXD', '日期', '', 1
  UNION ALL SELECT 'vTbysdet3', 'dgvBXD', '单号', '', 2
  UNION ALL SELECT 'vTbysdet3', 'dgvBXD', '摘要', '', 3
  UNION ALL SELECT 'vTbysdet3', 'dgvBXD', '报销', '', 4
  UNION ALL SELECT 'vTbysdet3', 'dgvBXD', '支付', '', 5
  UNION ALL SELECT 'vTbysdet3', 'dgvBXD', '未付', '', 6) c;

-- Advance receipts (110200) and bills of materials (110300).
-- Receipts and payments (付款单); DB 2 = an advance receipt (预收单, ufrmCwys), from a customer,
-- a department or a person (HSLB; HSID its id: Customers.SYSBH, departments.sysid or
-- employees.SYSBH). BB the currency, HL its rate, WBJE the amount and BBJE = WBJE / HL in the
-- local currency; HXJE what has been written off. Step 1 (审核) writes SH*, step 2 (确认) QR*.
CREATE TABLE TBCWFKD (
  SYSBH BIGINT NOT NULL PRIMARY KEY, BH VARCHAR(20), DB INT, YFLB VARCHAR(20), HSLB VARCHAR(20), HSNAM VARCHAR(50), HSID BIGINT,
  RZRQ VARCHAR(20), RZQJ VARCHAR(10), JSFS VARCHAR(60), FPHM VARCHAR(20), KMH BIGINT, KMNAM VARCHAR(30), KMALL VARCHAR(60),
  BB VARCHAR(20), HL DECIMAL(19,4), WBJE DECIMAL(19,4), BBJE DECIMAL(19,4), TZJE DECIMAL(19,4), PZZ VARCHAR(20), FKRQ VARCHAR(20),
  AVAID BOOLEAN, FAXJE DECIMAL(19,4), MEMO VARCHAR(100), CRTGH VARCHAR(20), CRTNAM VARCHAR(30), CRTDAT VARCHAR(20),
  SHGH VARCHAR(20), SHNAM VARCHAR(30), SHDAT VARCHAR(20), SHZT VARCHAR(20) DEFAULT '未审核',
  QRGH VARCHAR(20), QRNAM VARCHAR(30), QRDAT VARCHAR(20), QRZT VARCHAR(20) DEFAULT '未确认',
  SPGH VARCHAR(20), SPNAM VARCHAR(30), SPDAT VARCHAR(20), HJJE DECIMAL(19,4), HXJE DECIMAL(19,4) DEFAULT 0, BBFK BOOLEAN,
  EXP1 VARCHAR(30), EXP2 DECIMAL(19,4), EXP3 DECIMAL(19,4)
);

-- The advance still to be used per accounting item and currency (the receipt screen's balance
-- tab, DGRDDET5): confirmed valid advance receipts less what has been written off.
CREATE VIEW vTbcwysye AS
SELECT HSLB, HSID, HSNAM, BB, SUM(WBJE) WBJE, SUM(BBJE) BBJE, SUM(IFNULL(HXJE, 0)) HXJE, SUM(WBJE - IFNULL(HXJE, 0)) YFKE
FROM TBCWFKD WHERE DB = 2 AND AVAID = 1 AND QRZT = '已确认' GROUP BY HSLB, HSID, HSNAM, BB;

-- Products (料品); the BOM screen (ufrmDefine) lists them and looks materials up among them.
CREATE TABLE products (
  SYSBH BIGINT NOT NULL PRIMARY KEY, 料品編號 VARCHAR(40), 料品名稱 VARCHAR(60), 產品類型 VARCHAR(30), EASYCODE VARCHAR(30),
  交易單位 VARCHAR(10), ZUNIT1 VARCHAR(10), ZUNIT6 VARCHAR(10), 重量 DECIMAL(18,4), 完成值 VARCHAR(30), LPGG VARCHAR(60),
  LPXH VARCHAR(30), TYPNAM VARCHAR(30), CRTGH VARCHAR(20), CRTNAM VARCHAR(30), CRTDAT VARCHAR(20)
);

-- A product's materials (PID the product, PH the material's SYSBH, NUM the quantity for BS
-- products); the screen writes them through the view vTbsysbom_.
CREATE TABLE TBSYSBOM (
  ISGRP BOOLEAN, GRPUSRID BIGINT, PID BIGINT NOT NULL, GRPID BIGINT NOT NULL, PH BIGINT NOT NULL, LL VARCHAR(12) NOT NULL,
  XH SMALLINT NOT NULL, BH VARCHAR(40), NAM VARCHAR(40), GG VARCHAR(30), NUM DECIMAL(18,5), BS DECIMAL(18,5), CNLB VARCHAR(12),
  R DECIMAL(38,6), J DECIMAL(38,6), D DECIMAL(38,6), MINNUM VARCHAR(20), MAXNUM VARCHAR(20), PRC DECIMAL(18,4), RATE DECIMAL(10,4),
  PRT BOOLEAN, MRP BOOLEAN, TYP VARCHAR(20), DZSIZE DECIMAL(19,3), MID BIGINT, TMPUP BOOLEAN, TID BIGINT, NUMM BOOLEAN,
  NUMFT DECIMAL(18,5), NUMP38 DECIMAL(18,5),
  PRIMARY KEY (PID, PH, LL, XH, GRPID)
);

CREATE VIEW vTbsysbom_ AS SELECT * FROM TBSYSBOM;

INSERT INTO tbsysmenusub (BH, DIRBH, MODNAM, MASTTAB, MASTKEY, MASTKEYSTR, MGRDTAB, CODENAM, MASTDAT, DEFWHERE,
  AUTOBH, MODBH, MAXKEY, MAXCON, ZD1, ZD2, ZD3, ZD4, DGRDDET5,
  HJ1_HJNAM, HJ1_CZNAM, HJ1_CZNAM_F, HJ1_KSZT, HJ1_JSZT, HJ1_FDZT, HJ1_COND, HJ1_COND_F,
  HJ1_INSSTAFIED, HJ1_INSNAMFIED, HJ1_INSGHFIED, HJ1_INSDATFIED, HJ1_XGLIMIT, HJ1_DELLIMIT,
  HJ2_HJNAM, HJ2_CZNAM, HJ2_CZNAM_F, HJ2_KSZT, HJ2_JSZT, HJ2_FDZT, HJ2_COND, HJ2_COND_F,
  HJ2_INSSTAFIED, HJ2_INSNAMFIED, HJ2_INSGHFIED, HJ2_INSDATFIED, HJ2_PROC, HJ2_PROC_F) VALUES
  (110200, 10, '预收单', 'TBCWFKD', 'SYSBH', 'BH', 'TBCWFKD', 'SYSBH', 'RZRQ', '(1=1)',
  1, 0, 'BH', '(DB=2)', 'BH', 'HSNAM', 'YFLB', 'MEMO', 'vTbcwysye',
  '审核', '审核', '反审核', '未审核', '已审核', '未审核', 'SHZT<>N''已审核''', 'SHZT=N''已审核'' and QRZT<>N''已确认''',
  'SHZT', 'SHNAM', 'SHGH', 'SHDAT', 'SHZT=N''已审核''', 'SHZT=N''已审核''',
  '确认', '确认', '反确认', '未确认', '已确认', '未确认', 'SHZT=N''已审核'' and QRZT<>N''已确认''', 'QRZT=N''已确认''',
  'QRZT', 'QRNAM', 'QRGH', 'QRDAT', 'spCwysYfke', 'spCwysYfke');

-- Confirming an advance receipt (确认) or undoing it keeps its customer's remaining confirmed
-- advances, as vTbcwysye computes them, in Customers.YFKE (the receipt's customer picker shows it).
DELIMITER $$
CREATE PROCEDURE spCwysYfke(IN pSysbh BIGINT, IN pStrbh VARCHAR(50), IN pTmp VARCHAR(50), OUT pStr VARCHAR(200))
BEGIN
  UPDATE Customers c SET c.YFKE = (SELECT IFNULL(SUM(y.YFKE), 0) FROM vTbcwysye y WHERE y.HSLB = '客户' AND y.HSID = c.SYSBH)
  WHERE c.SYSBH = (SELECT HSID FROM TBCWFKD WHERE SYSBH = pSysbh AND HSLB = '客户');
  SET pStr = '';
END$$
DELIMITER ;

INSERT INTO tbsysmenusub (BH, DIRBH, MODNAM, MASTTAB, MASTKEY, MASTKEYSTR, MGRDTAB, CODENAM, MASTDAT, DEFWHERE,
  AUTOBH, MODBH, ZD1, ZD2, ZD3, ZD4, DETTAB1, DGRDDET1, DETKEY1, TAB1_ACT) VALUES
  (110300, 10, 'BOM材料清单', 'products', 'SYSBH', '料品編號', 'products', 'SYSBH', 'CRTDAT', '(1=1)',
  0, 0, '料品編號', '料品名稱', '產品類型', 'EASYCODE', 'vTbsysbom_', 'vTbsysbom_', 'PID', 'sel,ins,udp,del');

INSERT INTO tbsysmenuext (BH, ISFLOW) VALUES (110200, 'N'), (110300, 'N');

-- The administrator runs both advance-receipt steps.
INSERT INTO tbsysfindyh (BH, GH, XM, FINDNAM, GHID) VALUES (110200, 'SYS01', '管理员', 'A', 102), (110200, 'SYS01', '管理员', 'B', 102);

-- The lists' columns, read-only, so that a double click opens the record (the others hidden).
INSERT INTO TBSYSFORMAT (MODBH, TABNAM, GRDNAM, EMPNO, COLNAM, COLHEAD, COLDISPLAYXH, COLWIDTH, ISREAD) VALUES
  (110200, 'TBCWFKD', 'dgvView', '', 'BH', '单号', 0, 100, 1), (110200, 'TBCWFKD', 'dgvView', '', 'RZRQ', '入帐日期', 1, 90, 1),
  (110200, 'TBCWFKD', 'dgvView', '', 'HSLB', '核算类别', 2, 70, 1), (110200, 'TBCWFKD', 'dgvView', '', 'HSNAM', '核算项目', 3, 120, 1),
  (110200, 'TBCWFKD', 'dgvView', '', 'YFLB', '预收分类', 4, 80, 1), (110200, 'TBCWFKD', 'dgvView', '', 'BB', '币别', 5, 50, 1),
  (110200, 'TBCWFKD', 'dgvView', '', 'WBJE', '预付金额', 6, 90, 1), (110200, 'TBCWFKD', 'dgvView', '', 'BBJE', '本币折算', 7, 90, 1),
  (110200, 'TBCWFKD', 'dgvView', '', 'SHZT', '审核状态', 8, 70, 1), (110200, 'TBCWFKD', 'dgvView', '', 'QRZT', '确认状态', 9, 70, 1),
  (110200, 'TBCWFKD', 'dgvView', '', 'MEMO', '备注说明', 10, 150, 1),
  (110300, 'products', 'dgvView', '', '料品編號', '料品编号', 0, 100, 1), (110300, 'products', 'dgvView', '', '料品名稱', '料品名称', 1, 150, 1),
  (110300, 'products', 'dgvView', '', '產品類型', '产品类型', 2, 80, 1), (110300, 'products', 'dgvView', '', 'LPGG', '规格', 3, 100, 1),
  (110300, 'products', 'dgvView', '', '交易單位', '单位', 4, 50, 1);

-- Whom an advance is received from (客户, 部门 through the department tree, 个人) and its kinds.
INSERT INTO tbsystyp (BH, KIND, VAL, MEMO) VALUES
  ('HS001', '销货核算', '客户', ''), ('HS002', '销货核算', '部门', ''), ('HS003', '销货核算', '个人', ''),
  ('YF001', '预收分类', '预收货款', ''), ('YF002', '预收分类', '订金', '');
