-- calbeLor's MariaDB schema: cs2002 is the main database, jinryo01 holds the orders
-- (WSREC.JinryoDir & saup) and han01 the oriental-medicine orders (WSREC.MisDir & saup).
-- jr, jy, ... are the templates that month tables (jr202612, ...) are copied from.
CREATE DATABASE IF NOT EXISTS cs2002 CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS jinryo01 CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS han01 CHARACTER SET utf8mb4;

USE cs2002;

CREATE TABLE IF NOT EXISTS batchcode (
  bc_gubun VARCHAR(10) NOT NULL DEFAULT '',
  bc_index VARCHAR(10) NOT NULL DEFAULT '',
  bc_yscode VARCHAR(20) NOT NULL DEFAULT '',
  bc_ysmyung VARCHAR(200) NOT NULL DEFAULT '',
  bc_myung VARCHAR(200) NOT NULL DEFAULT '',
  bc_etc1 VARCHAR(100) NOT NULL DEFAULT '',
  bc_etc2 VARCHAR(100) NOT NULL DEFAULT '',
  bc_etc3 VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (bc_gubun, bc_index, bc_yscode)
);

CREATE TABLE IF NOT EXISTS bsh (
  bsh_chart VARCHAR(20) NOT NULL DEFAULT '',
  bsh_ymd VARCHAR(8) NOT NULL DEFAULT '',
  bsh_ibymd VARCHAR(8) NOT NULL DEFAULT '',
  bsh_bscode VARCHAR(20) NOT NULL DEFAULT '',
  bsh_jinchal VARCHAR(10) NOT NULL DEFAULT '',
  PRIMARY KEY (bsh_chart, bsh_ymd)
);

CREATE TABLE IF NOT EXISTS member (
  user_id VARCHAR(20) NOT NULL DEFAULT '',
  user_pass VARCHAR(100) NOT NULL DEFAULT '',
  user_bu VARCHAR(10) NOT NULL DEFAULT '',
  user_jinchal VARCHAR(10) NOT NULL DEFAULT '',
  user_name VARCHAR(50) NOT NULL DEFAULT '',
  user_jungji VARCHAR(8) NOT NULL DEFAULT '',
  user_part VARCHAR(10) NOT NULL DEFAULT '',
  user_signpath VARCHAR(200) NOT NULL DEFAULT '',
  user_etc1 VARCHAR(100) NOT NULL DEFAULT '',
  user_etc2 VARCHAR(100) NOT NULL DEFAULT '',
  user_etc3 VARCHAR(100) NOT NULL DEFAULT '',
  user_etc4 VARCHAR(100) NOT NULL DEFAULT '',
  user_etc5 VARCHAR(100) NOT NULL DEFAULT '',
  user_indate VARCHAR(8) NOT NULL DEFAULT '',
  user_pwdate VARCHAR(8) NOT NULL DEFAULT '',
  user_certid VARCHAR(100) NOT NULL DEFAULT '',
  user_certpass VARCHAR(100) NOT NULL DEFAULT '',
  user_certdn VARCHAR(200) NOT NULL DEFAULT '',
  user_certssn VARCHAR(100) NOT NULL DEFAULT '',
  user_certstatus VARCHAR(10) NOT NULL DEFAULT '',
  user_certsymd VARCHAR(8) NOT NULL DEFAULT '',
  user_certeymd VARCHAR(8) NOT NULL DEFAULT '',
  user_certnumber VARCHAR(100) NOT NULL DEFAULT '',
  user_certdate VARCHAR(14) NOT NULL DEFAULT '',
  user_lock VARCHAR(1) NOT NULL DEFAULT '',
  user_lockdate VARCHAR(14) NOT NULL DEFAULT '',
  PRIMARY KEY (user_id)
);

-- the first user, so the start can log in
INSERT IGNORE INTO member (user_id, user_name, user_bu, user_part, user_indate) VALUES ('admin', '관리자', '01', '1', '20260101');

-- per-program rights, read when WSREC.Setup121 is Y, A or M: ua_auth = all, select, insert, update, delete, print as 1/0
CREATE TABLE IF NOT EXISTS userauth (
  ua_id VARCHAR(20) NOT NULL DEFAULT '',
  ua_program VARCHAR(100) NOT NULL DEFAULT '',
  ua_auth VARCHAR(6) NOT NULL DEFAULT '000000',
  PRIMARY KEY (ua_id, ua_program)
);
INSERT IGNORE INTO userauth (ua_id, ua_program, ua_auth) VALUES
  ('admin', '오더일자별리스트', '111111'), ('admin', '처방일괄입력', '111111'), ('admin', '버발오더일괄확인', '111111');

CREATE TABLE IF NOT EXISTS doctor (
  doctor_code VARCHAR(10) NOT NULL DEFAULT '',
  doctor_myung VARCHAR(50) NOT NULL DEFAULT '',
  doctor_kwamok VARCHAR(2) NOT NULL DEFAULT '',
  doctor_saup VARCHAR(2) NOT NULL DEFAULT '',
  doctor_ymd VARCHAR(8) NOT NULL DEFAULT '',
  doctor_jungji VARCHAR(8) NOT NULL DEFAULT '',
  PRIMARY KEY (doctor_code, doctor_ymd)
);

-- code table: kt_code is a 2-digit group and a 2-digit index, "NN00" names the group
-- (16 kwamok, 45/46 inpatient/outpatient 진료구분, 48 groups, 61-64 batch-code indexes)
CREATE TABLE IF NOT EXISTS kt (
  kt_code VARCHAR(10) NOT NULL DEFAULT '',
  kt_myung VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (kt_code)
);

CREATE TABLE IF NOT EXISTS bsbase (
  bsb_index VARCHAR(2) NOT NULL DEFAULT '',
  bsb_station VARCHAR(10) NOT NULL DEFAULT '',
  bsb_stationname VARCHAR(50) NOT NULL DEFAULT '',
  PRIMARY KEY (bsb_index, bsb_station)
);

-- departments and outside institutions; dp_gubun 04 = referral institutions
CREATE TABLE IF NOT EXISTS dp (
  dp_gubun VARCHAR(2) NOT NULL DEFAULT '',
  dp_code VARCHAR(20) NOT NULL DEFAULT '',
  dp_myung VARCHAR(100) NOT NULL DEFAULT '',
  dp_yoyangkiho VARCHAR(20) NOT NULL DEFAULT '',
  PRIMARY KEY (dp_gubun, dp_code)
);

CREATE TABLE IF NOT EXISTS it (
  it_chart VARCHAR(20) NOT NULL DEFAULT '',
  it_ibymd VARCHAR(8) NOT NULL DEFAULT '',
  it_teymd VARCHAR(8) NOT NULL DEFAULT '',
  it_auto INT NOT NULL AUTO_INCREMENT,
  PRIMARY KEY (it_chart, it_ibymd),
  UNIQUE KEY (it_auto)
);

CREATE TABLE IF NOT EXISTS wj (
  wj_chart VARCHAR(20) NOT NULL DEFAULT '',
  wj_suname VARCHAR(50) NOT NULL DEFAULT '',
  wj_birthday VARCHAR(8) NOT NULL DEFAULT '',
  wj_sex VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (wj_chart)
);

-- holidays
CREATE TABLE IF NOT EXISTS gh (
  gh_ymd VARCHAR(8) NOT NULL DEFAULT '',
  gh_saup VARCHAR(2) NOT NULL DEFAULT '',
  PRIMARY KEY (gh_ymd, gh_saup)
);

-- rare/incurable-disease registrations; ndis_jumin is stored encrypted (modCommon.Encryptsql)
CREATE TABLE IF NOT EXISTS nmsgdis (
  ndis_index VARCHAR(2) NOT NULL DEFAULT '',
  ndis_jumin VARCHAR(100) NOT NULL DEFAULT '',
  ndis_suname VARCHAR(50) NOT NULL DEFAULT '',
  ndis_symd VARCHAR(8) NOT NULL DEFAULT '',
  ndis_eymd VARCHAR(8) NOT NULL DEFAULT '',
  ndis_gongsang VARCHAR(10) NOT NULL DEFAULT '',
  PRIMARY KEY (ndis_index, ndis_jumin, ndis_symd)
);

-- unit settings by date; fs_gubun 'K' with fs_yes '1' = dispensing fee not charged
CREATE TABLE IF NOT EXISTS foodstaff (
  fs_saup VARCHAR(2) NOT NULL DEFAULT '',
  fs_gubun VARCHAR(2) NOT NULL DEFAULT '',
  fs_ymd VARCHAR(8) NOT NULL DEFAULT '',
  fs_yes VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (fs_saup, fs_gubun, fs_ymd)
);

CREATE TABLE IF NOT EXISTS selfmedicinehistory (
  smh_ordernumber VARCHAR(30) NOT NULL DEFAULT '',
  smh_symd VARCHAR(8) NOT NULL DEFAULT '',
  smh_eymd VARCHAR(8) NOT NULL DEFAULT '',
  smh_chart VARCHAR(20) NOT NULL DEFAULT '',
  smh_yoyangkiho VARCHAR(20) NOT NULL DEFAULT '',
  smh_hospitalname VARCHAR(100) NOT NULL DEFAULT '',
  smh_bigo VARCHAR(200) DEFAULT '',
  smh_user VARCHAR(20) NOT NULL DEFAULT '',
  PRIMARY KEY (smh_chart, smh_ordernumber)
);

-- price codes
CREATE TABLE IF NOT EXISTS jk (
  jk_code VARCHAR(20) NOT NULL DEFAULT '', jk_ymd VARCHAR(8) NOT NULL DEFAULT '', jk_ycode VARCHAR(20) NOT NULL DEFAULT '',
  jk_kormyung VARCHAR(200) NOT NULL DEFAULT '', jk_engmyung VARCHAR(200) NOT NULL DEFAULT '', jk_tejang VARCHAR(10) NOT NULL DEFAULT '',
  jk_bogu VARCHAR(2) NOT NULL DEFAULT '', jk_bogasan VARCHAR(2) NOT NULL DEFAULT '', jk_jbgu VARCHAR(2) NOT NULL DEFAULT '',
  jk_jbgasan VARCHAR(2) NOT NULL DEFAULT '', jk_sjgu VARCHAR(2) NOT NULL DEFAULT '', jk_sjgasan VARCHAR(2) NOT NULL DEFAULT '',
  jk_gHcheck VARCHAR(2) NOT NULL DEFAULT '', jk_smcheck VARCHAR(2) NOT NULL DEFAULT '', jk_naicheck VARCHAR(2) NOT NULL DEFAULT '',
  jk_xraycheck VARCHAR(2) NOT NULL DEFAULT '', jk_macheck VARCHAR(2) NOT NULL DEFAULT '', jk_ycodecheck VARCHAR(2) NOT NULL DEFAULT '',
  jk_bodanga VARCHAR(20) NOT NULL DEFAULT '', jk_bokdanga VARCHAR(20) NOT NULL DEFAULT '', jk_bosdanga VARCHAR(20) NOT NULL DEFAULT '',
  jk_jbdanga VARCHAR(20) NOT NULL DEFAULT '', jk_jbkdanga VARCHAR(20) NOT NULL DEFAULT '', jk_jbsdanga VARCHAR(20) NOT NULL DEFAULT '',
  jk_ildanga VARCHAR(20) NOT NULL DEFAULT '', jk_noincheck VARCHAR(2) NOT NULL DEFAULT '', jk_extend VARCHAR(10) NOT NULL DEFAULT '',
  jk_daeche VARCHAR(20) NOT NULL DEFAULT '', jk_username VARCHAR(20) NOT NULL DEFAULT '', jk_addPct VARCHAR(10) NOT NULL DEFAULT '',
  jk_minusPct VARCHAR(10) NOT NULL DEFAULT '', jk_dur VARCHAR(10) NOT NULL DEFAULT '', jk_age VARCHAR(10) NOT NULL DEFAULT '',
  jk_agedanwi VARCHAR(10) NOT NULL DEFAULT '', jk_etc1 VARCHAR(100) NOT NULL DEFAULT '', jk_etc2 VARCHAR(100) NOT NULL DEFAULT '',
  jk_etc3 VARCHAR(100) NOT NULL DEFAULT '', jk_multiple VARCHAR(10) NOT NULL DEFAULT '', jk_etc4 VARCHAR(100) NOT NULL DEFAULT '',
  jk_etc5 VARCHAR(100) NOT NULL DEFAULT '', jk_etc6 VARCHAR(100) NOT NULL DEFAULT '', jk_etc7 VARCHAR(100) NOT NULL DEFAULT '',
  jk_etc8 VARCHAR(100) NOT NULL DEFAULT '', jk_etc9 VARCHAR(100) NOT NULL DEFAULT '', jk_etc10 VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (jk_code, jk_ymd)
);

-- drug codes
CREATE TABLE IF NOT EXISTS ys (
  ys_code VARCHAR(20) NOT NULL DEFAULT '', ys_hmcode VARCHAR(10) NOT NULL DEFAULT '', ys_yakgu VARCHAR(2) NOT NULL DEFAULT '',
  ys_sutakgu VARCHAR(2) NOT NULL DEFAULT '', ys_yoyangno VARCHAR(20) NOT NULL DEFAULT '', ys_bunryu VARCHAR(10) NOT NULL DEFAULT '',
  ys_danwi VARCHAR(10) NOT NULL DEFAULT '', ys_dcode VARCHAR(20) NOT NULL DEFAULT '', ys_haesu INT NOT NULL DEFAULT 0,
  ys_ilto DOUBLE NOT NULL DEFAULT 0, ys_day INT NOT NULL DEFAULT 0, ys_bucode VARCHAR(20) NOT NULL DEFAULT '',
  ys_skcode VARCHAR(20) NOT NULL DEFAULT '', ys_jungji VARCHAR(8) NOT NULL DEFAULT '', ys_yewe VARCHAR(2) NOT NULL DEFAULT '',
  ys_gmcode VARCHAR(20) NOT NULL DEFAULT '', ys_amp VARCHAR(10) NOT NULL DEFAULT '', ys_daycheck VARCHAR(2) NOT NULL DEFAULT '',
  ys_haesucheck VARCHAR(2) NOT NULL DEFAULT '', ys_yongbup VARCHAR(100) NOT NULL DEFAULT '', ys_jobang VARCHAR(10) NOT NULL DEFAULT '',
  ys_chamgo VARCHAR(200) NOT NULL DEFAULT '', ys_sungbun VARCHAR(100) NOT NULL DEFAULT '', ys_username VARCHAR(20) NOT NULL DEFAULT '',
  ys_minwg VARCHAR(10) NOT NULL DEFAULT '', ys_maxwg VARCHAR(10) NOT NULL DEFAULT '', ys_addwg VARCHAR(10) NOT NULL DEFAULT '',
  ys_minilto VARCHAR(10) NOT NULL DEFAULT '', ys_addilto VARCHAR(10) NOT NULL DEFAULT '', ys_wechk VARCHAR(2) NOT NULL DEFAULT '',
  ys_etc1 VARCHAR(100) NOT NULL DEFAULT '', ys_etc2 VARCHAR(100) NOT NULL DEFAULT '', ys_etc3 VARCHAR(100) NOT NULL DEFAULT '',
  ys_jinchal VARCHAR(10) NOT NULL DEFAULT '', ys_maxilto DOUBLE NOT NULL DEFAULT 0, ys_etc4 VARCHAR(100) NOT NULL DEFAULT '',
  ys_etc5 VARCHAR(100) NOT NULL DEFAULT '', ys_etc6 VARCHAR(100) NOT NULL DEFAULT '', ys_acctdept VARCHAR(20) NOT NULL DEFAULT '',
  ys_acctmyung VARCHAR(100) NOT NULL DEFAULT '', ys_etc7 VARCHAR(100) NOT NULL DEFAULT '', ys_etc8 VARCHAR(100) NOT NULL DEFAULT '',
  ys_etc9 VARCHAR(100) NOT NULL DEFAULT '', ys_etc10 VARCHAR(100) NOT NULL DEFAULT '', ys_productcode VARCHAR(20) NOT NULL DEFAULT '',
  ys_special VARCHAR(2) NOT NULL DEFAULT '', ys_notbatch VARCHAR(2) NOT NULL DEFAULT '', ys_etc11 VARCHAR(100) NOT NULL DEFAULT '',
  ys_etc12 VARCHAR(100) NOT NULL DEFAULT '', ys_etc13 VARCHAR(100) NOT NULL DEFAULT '', ys_etc14 VARCHAR(100) NOT NULL DEFAULT '',
  ys_etc15 VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (ys_code)
);

-- drug codes joined with their prices (ys + jk), one row per ys_code
CREATE TABLE IF NOT EXISTS yj (
  ys_code VARCHAR(20) NOT NULL DEFAULT '', jk_ycode VARCHAR(20) NOT NULL DEFAULT '', jk_kormyung VARCHAR(200) NOT NULL DEFAULT '',
  ys_hcode VARCHAR(10) NOT NULL DEFAULT '', ys_mcode VARCHAR(10) NOT NULL DEFAULT '', jk_bodanga VARCHAR(20) NOT NULL DEFAULT '',
  jk_tejang VARCHAR(10) NOT NULL DEFAULT '', ys_yewe VARCHAR(2) NOT NULL DEFAULT '', jk_bogu VARCHAR(2) NOT NULL DEFAULT '',
  jk_bogasan VARCHAR(2) NOT NULL DEFAULT '', jk_ymd VARCHAR(8) NOT NULL DEFAULT '', ys_jungji VARCHAR(8) NOT NULL DEFAULT '',
  ys_bunryu VARCHAR(10) NOT NULL DEFAULT '', ys_yakgu VARCHAR(2) NOT NULL DEFAULT '', ys_wechk VARCHAR(2) NOT NULL DEFAULT '',
  ys_etc1 VARCHAR(100) NOT NULL DEFAULT '', ys_etc2 VARCHAR(100) NOT NULL DEFAULT '', ys_jinchal VARCHAR(10) NOT NULL DEFAULT '',
  ys_etc3 VARCHAR(100) NOT NULL DEFAULT '', ys_etc4 VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (ys_code)
);

-- order history (dd): d is the template of the western tables d00001000, d00002000, ... (a thousand charts each),
-- hd of the oriental-medicine ones
CREATE TABLE IF NOT EXISTS d (
  dd_saup VARCHAR(2) NOT NULL DEFAULT '',
  dd_weibgu VARCHAR(1) NOT NULL DEFAULT '',
  dd_chart VARCHAR(20) NOT NULL DEFAULT '',
  dd_yuhyung VARCHAR(2) NOT NULL DEFAULT '',
  dd_jinchal VARCHAR(10) NOT NULL DEFAULT '',
  dd_ymd VARCHAR(8) NOT NULL DEFAULT '',
  dd_dup INT NOT NULL DEFAULT 0,
  dd_chojae VARCHAR(2) NOT NULL DEFAULT '',
  dd_gubun VARCHAR(1) NOT NULL DEFAULT '',
  dd_code VARCHAR(20) NOT NULL DEFAULT '',
  dd_myung VARCHAR(200) NOT NULL DEFAULT '',
  dd_ilto VARCHAR(20) NOT NULL DEFAULT '',
  dd_haesu VARCHAR(20) NOT NULL DEFAULT '',
  dd_chongto VARCHAR(20) NOT NULL DEFAULT '',
  dd_yongbup VARCHAR(100) NOT NULL DEFAULT '',
  dd_gupyeo VARCHAR(2) NOT NULL DEFAULT '',
  dd_yewe VARCHAR(2) NOT NULL DEFAULT '',
  dd_gyobu VARCHAR(10) NOT NULL DEFAULT '',
  dd_username VARCHAR(20) NOT NULL DEFAULT '',
  dd_chamgo TEXT NOT NULL DEFAULT '',
  dd_hcode VARCHAR(10) NOT NULL DEFAULT '',
  dd_mcode VARCHAR(10) NOT NULL DEFAULT '',
  dd_seq VARCHAR(20) NOT NULL DEFAULT '',
  dd_mcseq BIGINT NOT NULL DEFAULT 0,
  PRIMARY KEY (dd_saup, dd_weibgu, dd_chart, dd_yuhyung, dd_jinchal, dd_ymd, dd_dup),
  KEY (dd_chart, dd_code)
);
CREATE TABLE IF NOT EXISTS hd LIKE d;

-- ---- tables and columns read by the ward-record, order-list, specific-prescription and 자보/산재 screens ----

-- bsb_index '1' rows are nursing stations; bsb_index '2' rows are wards (bsb_ward) of station bsb_station
ALTER TABLE bsbase ADD COLUMN IF NOT EXISTS bsb_ward VARCHAR(10) NOT NULL DEFAULT '';
ALTER TABLE bsbase DROP PRIMARY KEY, ADD PRIMARY KEY (bsb_index, bsb_station, bsb_ward);

-- inpatient stays; it_etc7/it_etc8 hold the dosing rule read by the order-day list
ALTER TABLE it
  ADD COLUMN IF NOT EXISTS it_suname VARCHAR(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS it_birthday VARCHAR(8) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS it_sex VARCHAR(1) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS it_jinchal VARCHAR(10) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS it_bscode VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS it_dc VARCHAR(1) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS it_etc7 VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS it_etc8 VARCHAR(100) NOT NULL DEFAULT '';

ALTER TABLE wj
  ADD COLUMN IF NOT EXISTS wj_auto INT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS wj_jinchal VARCHAR(10) NOT NULL DEFAULT '';

-- insurance periods of a stay: ch_etc4 정액 kind, ch_etc9 특정구분 kind, ch_jabo > '0' for 자보
CREATE TABLE IF NOT EXISTS ich (
  ch_auto INT NOT NULL AUTO_INCREMENT,
  ch_itauto INT NOT NULL DEFAULT 0,
  ch_saup VARCHAR(2) NOT NULL DEFAULT '',
  ch_chart VARCHAR(20) NOT NULL DEFAULT '',
  ch_yuhyung VARCHAR(2) NOT NULL DEFAULT '',
  ch_kwamok VARCHAR(2) NOT NULL DEFAULT '',
  ch_gubun VARCHAR(2) NOT NULL DEFAULT '',
  ch_ibymd VARCHAR(8) NOT NULL DEFAULT '',
  ch_startymd VARCHAR(8) NOT NULL DEFAULT '',
  ch_endymd VARCHAR(8) NOT NULL DEFAULT '',
  ch_etc4 VARCHAR(10) NOT NULL DEFAULT '',
  ch_etc9 VARCHAR(10) NOT NULL DEFAULT '',
  ch_jabo VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (ch_auto)
);

-- general code lists by group: VSS vital-sign limits (<Name>Min/<Name>Max), 정액, 특정구분, 유형, ...
CREATE TABLE IF NOT EXISTS baselist (
  bl_gubun VARCHAR(20) NOT NULL DEFAULT '',
  bl_code VARCHAR(50) NOT NULL DEFAULT '',
  bl_myung VARCHAR(200) NOT NULL DEFAULT '',
  PRIMARY KEY (bl_gubun, bl_code)
);

-- progress notes: prog_gubun 'A' 경과기록, 'B' 의사지시기록
CREATE TABLE IF NOT EXISTS progressnote (
  prog_auto INT NOT NULL AUTO_INCREMENT,
  prog_saup VARCHAR(2) NOT NULL DEFAULT '',
  prog_weibgu VARCHAR(1) NOT NULL DEFAULT '',
  prog_chart VARCHAR(20) NOT NULL DEFAULT '',
  prog_yuhyung VARCHAR(2) NOT NULL DEFAULT '',
  prog_jinchal VARCHAR(10) NOT NULL DEFAULT '',
  prog_ymd VARCHAR(8) NOT NULL DEFAULT '',
  prog_dup INT NOT NULL DEFAULT 0,
  prog_time VARCHAR(6) NOT NULL DEFAULT '',
  prog_gubun VARCHAR(1) NOT NULL DEFAULT '',
  prog_progress TEXT,
  prog_rtf MEDIUMTEXT,
  prog_username VARCHAR(20) NOT NULL DEFAULT '',
  prog_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (prog_auto)
);

-- nursing records: ns_etc4 '1' = important, ns_shift M/D/E/N
CREATE TABLE IF NOT EXISTS ns (
  ns_auto INT NOT NULL AUTO_INCREMENT,
  ns_saup VARCHAR(2) NOT NULL DEFAULT '',
  ns_chart VARCHAR(20) NOT NULL DEFAULT '',
  ns_ymd VARCHAR(8) NOT NULL DEFAULT '',
  ns_ibymd VARCHAR(8) NOT NULL DEFAULT '',
  ns_time VARCHAR(6) NOT NULL DEFAULT '',
  ns_shift VARCHAR(1) NOT NULL DEFAULT '',
  ns_jinchal VARCHAR(10) NOT NULL DEFAULT '',
  ns_bscode VARCHAR(20) NOT NULL DEFAULT '',
  ns_neyong1 TEXT,
  ns_neyong2 TEXT,
  ns_nurse VARCHAR(50) NOT NULL DEFAULT '',
  ns_username VARCHAR(20) NOT NULL DEFAULT '',
  ns_etc4 VARCHAR(1) NOT NULL DEFAULT '',
  ns_etc5 VARCHAR(100) NOT NULL DEFAULT '',
  ns_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (ns_auto)
);

-- vital signs
CREATE TABLE IF NOT EXISTS vs (
  vs_auto INT NOT NULL AUTO_INCREMENT,
  vs_chart VARCHAR(20) NOT NULL DEFAULT '',
  vs_ymd VARCHAR(8) NOT NULL DEFAULT '',
  vs_time VARCHAR(6) NOT NULL DEFAULT '',
  vs_nurse VARCHAR(50) NOT NULL DEFAULT '',
  vs_username VARCHAR(20) NOT NULL DEFAULT '',
  vs_hulap1 VARCHAR(10) NOT NULL DEFAULT '',
  vs_hulap2 VARCHAR(10) NOT NULL DEFAULT '',
  vs_maekbak VARCHAR(10) NOT NULL DEFAULT '',
  vs_hohup VARCHAR(10) NOT NULL DEFAULT '',
  vs_cheon VARCHAR(10) NOT NULL DEFAULT '',
  vs_weight VARCHAR(10) NOT NULL DEFAULT '',
  vs_height VARCHAR(10) NOT NULL DEFAULT '',
  vs_glucose VARCHAR(10) NOT NULL DEFAULT '',
  vs_intake VARCHAR(10) NOT NULL DEFAULT '',
  vs_urine VARCHAR(10) NOT NULL DEFAULT '',
  vs_stools VARCHAR(10) NOT NULL DEFAULT '',
  vs_fluids VARCHAR(10) NOT NULL DEFAULT '',
  vs_blood VARCHAR(10) NOT NULL DEFAULT '',
  vs_aspiration VARCHAR(10) NOT NULL DEFAULT '',
  vs_drainage VARCHAR(10) NOT NULL DEFAULT '',
  vs_vomitus VARCHAR(10) NOT NULL DEFAULT '',
  vs_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (vs_auto)
);

-- physical-therapy progress notes
CREATE TABLE IF NOT EXISTS ptprogress (
  pp_auto INT NOT NULL AUTO_INCREMENT,
  pp_chart VARCHAR(20) NOT NULL DEFAULT '',
  pp_ymd VARCHAR(8) NOT NULL DEFAULT '',
  pp_weibgu VARCHAR(1) NOT NULL DEFAULT '',
  pp_yscode VARCHAR(20) NOT NULL DEFAULT '',
  pp_ysmyung VARCHAR(200) NOT NULL DEFAULT '',
  pp_progress TEXT,
  pp_inuser VARCHAR(20) NOT NULL DEFAULT '',
  pp_opername VARCHAR(50) NOT NULL DEFAULT '',
  pp_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (pp_auto)
);

-- standing orders: or_gubun 'C'/'D' are PRN orders running from or_ymd to or_eymd
CREATE TABLE IF NOT EXISTS odr (
  or_auto INT NOT NULL AUTO_INCREMENT,
  or_saup VARCHAR(2) NOT NULL DEFAULT '',
  or_chart VARCHAR(20) NOT NULL DEFAULT '',
  or_ymd VARCHAR(8) NOT NULL DEFAULT '',
  or_eymd VARCHAR(8) NOT NULL DEFAULT '',
  or_gubun VARCHAR(1) NOT NULL DEFAULT '',
  or_code VARCHAR(20) NOT NULL DEFAULT '',
  or_myung VARCHAR(200) NOT NULL DEFAULT '',
  or_ilto VARCHAR(20) NOT NULL DEFAULT '',
  or_haesu VARCHAR(20) NOT NULL DEFAULT '',
  or_chongto VARCHAR(20) NOT NULL DEFAULT '',
  or_yongbup VARCHAR(100) NOT NULL DEFAULT '',
  or_chamgo VARCHAR(200) NOT NULL DEFAULT '',
  or_onedose VARCHAR(20) NOT NULL DEFAULT '',
  or_interval VARCHAR(20) NOT NULL DEFAULT '',
  or_maxhaesu VARCHAR(20) NOT NULL DEFAULT '',
  or_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (or_auto)
);

-- per-user code groups of the specific-prescription screen: us_gubun 'A' group (us_value2 name,
-- us_value3 양방/한방), 'B' code of a group (us_value1 code, us_value2 name, us_value3 group us_auto)
CREATE TABLE IF NOT EXISTS usersetting (
  us_auto INT NOT NULL AUTO_INCREMENT,
  us_id VARCHAR(20) NOT NULL DEFAULT '',
  us_gubun VARCHAR(1) NOT NULL DEFAULT '',
  us_dup INT NOT NULL DEFAULT 0,
  us_value1 VARCHAR(100) NOT NULL DEFAULT '',
  us_value2 VARCHAR(200) NOT NULL DEFAULT '',
  us_value3 VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (us_auto)
);

-- per-user column order/visibility of a spread (pelnodexControls.cls스프레드칼럼수정): "label|1;label|0;..."
CREATE TABLE IF NOT EXISTS spreadcolumn (
  sc_id VARCHAR(20) NOT NULL DEFAULT '',
  sc_program VARCHAR(100) NOT NULL DEFAULT '',
  sc_spread VARCHAR(100) NOT NULL DEFAULT '',
  sc_setting TEXT,
  PRIMARY KEY (sc_id, sc_program, sc_spread)
);

-- psychotherapy sessions (times shown for NN0xx codes)
CREATE TABLE IF NOT EXISTS psysingletherapy (
  ps_auto INT NOT NULL AUTO_INCREMENT,
  ps_saup VARCHAR(2) NOT NULL DEFAULT '',
  ps_weibgu VARCHAR(1) NOT NULL DEFAULT '',
  ps_chart VARCHAR(20) NOT NULL DEFAULT '',
  ps_ymd VARCHAR(8) NOT NULL DEFAULT '',
  ps_gubun VARCHAR(20) NOT NULL DEFAULT '',
  ps_stime VARCHAR(6) NOT NULL DEFAULT '',
  ps_etime VARCHAR(6) NOT NULL DEFAULT '',
  ps_pgauto INT NOT NULL DEFAULT 0,
  ps_cancel VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (ps_auto)
);

CREATE TABLE IF NOT EXISTS psygrouptherapy (
  pg_auto INT NOT NULL AUTO_INCREMENT,
  pg_ymd VARCHAR(8) NOT NULL DEFAULT '',
  pg_gubun VARCHAR(20) NOT NULL DEFAULT '',
  pg_stime VARCHAR(6) NOT NULL DEFAULT '',
  pg_etime VARCHAR(6) NOT NULL DEFAULT '',
  pg_cancel VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (pg_auto)
);

-- insurance of an outpatient visit (bh) and the workplaces of industrial-accident cases (jh)
CREATE TABLE IF NOT EXISTS bh (
  bh_auto INT NOT NULL AUTO_INCREMENT,
  bh_wjauto INT NOT NULL DEFAULT 0,
  bh_chart VARCHAR(20) NOT NULL DEFAULT '',
  bh_yuhyung VARCHAR(2) NOT NULL DEFAULT '',
  bh_chymd VARCHAR(8) NOT NULL DEFAULT '',
  bh_saupkiho VARCHAR(20) NOT NULL DEFAULT '',
  bh_acceptno VARCHAR(50) NOT NULL DEFAULT '',
  bh_vouchno VARCHAR(50) NOT NULL DEFAULT '',
  bh_sungkiho VARCHAR(50) NOT NULL DEFAULT '',
  bh_upchemyung VARCHAR(100) NOT NULL DEFAULT '',
  bh_sagoymd VARCHAR(8) NOT NULL DEFAULT '',
  bh_okymd VARCHAR(8) NOT NULL DEFAULT '',
  PRIMARY KEY (bh_auto)
);

CREATE TABLE IF NOT EXISTS jh (
  jh_saupkiho VARCHAR(20) NOT NULL DEFAULT '',
  jh_yuhyung VARCHAR(2) NOT NULL DEFAULT '',
  jh_saupmyung VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (jh_saupkiho, jh_yuhyung)
);

ALTER TABLE ys ADD COLUMN IF NOT EXISTS ys_notjumsu VARCHAR(1) NOT NULL DEFAULT '';

-- oriental-medicine (한방) twins of the code, price and fee-code tables
CREATE TABLE IF NOT EXISTS hkt LIKE kt;
CREATE TABLE IF NOT EXISTS hys LIKE ys;
CREATE TABLE IF NOT EXISTS hjk LIKE jk;
CREATE TABLE IF NOT EXISTS hyj LIKE yj;

-- ---- tables and columns read by the brought-in medication screen (frmSelfMedicine) and written by its save ----

-- the patient's resident number (encrypted, wj_enctype its type) and the items wjRead reads
ALTER TABLE wj
  ADD COLUMN IF NOT EXISTS wj_jumin VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_tel VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_post VARCHAR(10) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_bunji VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_gongje VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_fymd VARCHAR(8) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_lymd VARCHAR(8) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_chamgo VARCHAR(200) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_kwamok VARCHAR(2) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_xray VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_ibdc VARCHAR(3) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_wedc VARCHAR(3) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_mansung VARCHAR(1) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_hptel VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_email VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_etc1 VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_etc2 VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_etc3 VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_etc6 VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_etc7 VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_etc8 VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_etc11 VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_hanbang VARCHAR(1) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_ptseq VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_juso VARCHAR(200) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_enctype VARCHAR(2) NOT NULL DEFAULT '';

ALTER TABLE bh
  ADD COLUMN IF NOT EXISTS bh_kwange VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bh_piboname VARCHAR(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bh_pibojumin VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bh_jungno VARCHAR(30) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bh_jongbl VARCHAR(2) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bh_enctype VARCHAR(2) NOT NULL DEFAULT '';

-- jh_dc: the workplace's discount rate (fills the patient's rates that are 0)
ALTER TABLE jh ADD COLUMN IF NOT EXISTS jh_dc VARCHAR(3) NOT NULL DEFAULT '';

-- the doctor's licence number, written on each visit (jr_etc10)
ALTER TABLE doctor ADD COLUMN IF NOT EXISTS doctor_license VARCHAR(20) NOT NULL DEFAULT '';

-- closed bills (수납마감): from ps_ymd on, the stay's orders are not changed by ward staff
CREATE TABLE IF NOT EXISTS pstatus (
  ps_saup VARCHAR(2) NOT NULL DEFAULT '',
  ps_chart VARCHAR(20) NOT NULL DEFAULT '',
  ps_gubun VARCHAR(1) NOT NULL DEFAULT '',
  ps_ibymd VARCHAR(8) NOT NULL DEFAULT '',
  ps_ymd VARCHAR(8) NOT NULL DEFAULT '',
  PRIMARY KEY (ps_saup, ps_chart, ps_gubun, ps_ibymd)
);

-- HIRA drug prices, one row per code and start date
CREATE TABLE IF NOT EXISTS yakga (
  ya_code VARCHAR(20) NOT NULL DEFAULT '',
  ya_ymd VARCHAR(8) NOT NULL DEFAULT '',
  ya_toyeo VARCHAR(10) NOT NULL DEFAULT '',
  ya_myung VARCHAR(200) NOT NULL DEFAULT '',
  ya_site VARCHAR(100) NOT NULL DEFAULT '',
  ya_bigub VARCHAR(10) NOT NULL DEFAULT '',
  ya_danga VARCHAR(20) NOT NULL DEFAULT '',
  ya_tejang VARCHAR(10) NOT NULL DEFAULT '',
  ya_yewe1 VARCHAR(10) NOT NULL DEFAULT '',
  PRIMARY KEY (ya_code, ya_ymd)
);

-- ---- tables and columns read and written by the verbal-order, e-signature and discharge clean-up screens ----

-- stays: discharge time (hhmm) and kind (it_gubun '2' discharged)
ALTER TABLE it
  ADD COLUMN IF NOT EXISTS it_tetime VARCHAR(6) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS it_gubun VARCHAR(1) NOT NULL DEFAULT '';

-- 한방 acupuncture points of a code
CREATE TABLE IF NOT EXISTS hyh (
  yh_code VARCHAR(20) NOT NULL DEFAULT '',
  yh_gubun VARCHAR(1) NOT NULL DEFAULT '',
  yh_hcode VARCHAR(20) NOT NULL DEFAULT '',
  yh_hmyung VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (yh_code, yh_gubun, yh_hcode)
);

-- e-signature requests, one table a year (emrcert2026, ...): ec_check '0' requested, '2' signed;
-- ec_status '0' until the XML to sign (ec_decryption) is built; ec_encryption the signed data
CREATE TABLE IF NOT EXISTS emrcert (
  ec_auto BIGINT NOT NULL AUTO_INCREMENT,
  ec_eauto BIGINT NOT NULL DEFAULT 0,
  ec_saup VARCHAR(2) NOT NULL DEFAULT '',
  ec_weibgu VARCHAR(1) NOT NULL DEFAULT '',
  ec_index VARCHAR(2) NOT NULL DEFAULT '',
  ec_code VARCHAR(20) NOT NULL DEFAULT '',
  ec_ymd VARCHAR(8) NOT NULL DEFAULT '',
  ec_chart VARCHAR(20) NOT NULL DEFAULT '',
  ec_jinchal VARCHAR(10) NOT NULL DEFAULT '',
  ec_check VARCHAR(1) NOT NULL DEFAULT '',
  ec_suname VARCHAR(50) NOT NULL DEFAULT '',
  ec_sex VARCHAR(1) NOT NULL DEFAULT '',
  ec_age VARCHAR(10) NOT NULL DEFAULT '',
  ec_bscode VARCHAR(20) NOT NULL DEFAULT '',
  ec_program VARCHAR(100) NOT NULL DEFAULT '',
  ec_user VARCHAR(20) NOT NULL DEFAULT '',
  ec_username VARCHAR(50) NOT NULL DEFAULT '',
  ec_computer VARCHAR(100) NOT NULL DEFAULT '',
  ec_status VARCHAR(1) NOT NULL DEFAULT '',
  ec_type VARCHAR(2) NOT NULL DEFAULT '',
  ec_decryption MEDIUMTEXT,
  ec_encryption MEDIUMTEXT,
  ec_date VARCHAR(14) NOT NULL DEFAULT '',
  ec_ecuser VARCHAR(20) NOT NULL DEFAULT '',
  ec_ecdate VARCHAR(14) NOT NULL DEFAULT '',
  ec_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (ec_auto),
  KEY (ec_ymd, ec_chart)
);

-- EMR signatures, one table a year (emrsign2026, ...), made before an order save asks for a signature
CREATE TABLE IF NOT EXISTS emrsign (
  es_auto BIGINT NOT NULL AUTO_INCREMENT,
  es_user VARCHAR(20) NOT NULL DEFAULT '',
  es_date VARCHAR(14) NOT NULL DEFAULT '',
  es_sign MEDIUMTEXT,
  PRIMARY KEY (es_auto)
);

ALTER TABLE progressnote ADD COLUMN IF NOT EXISTS prog_etc1 VARCHAR(1) NOT NULL DEFAULT '';

ALTER TABLE psysingletherapy
  ADD COLUMN IF NOT EXISTS ps_jinchal VARCHAR(10) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ps_suname VARCHAR(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ps_sex VARCHAR(1) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ps_age VARCHAR(10) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ps_bscode VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ps_username VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ps_etc6 VARCHAR(1) NOT NULL DEFAULT '';

-- nursing checklists: long-term care (ltcdrglist), pneumonia (pnelist), sepsis (seplist); *_etc '2' once a signature is requested
CREATE TABLE IF NOT EXISTS ltcdrglist (
  ldl_auto INT NOT NULL AUTO_INCREMENT,
  ldl_saup VARCHAR(2) NOT NULL DEFAULT '',
  ldl_chart VARCHAR(20) NOT NULL DEFAULT '',
  ldl_ibymd VARCHAR(8) NOT NULL DEFAULT '',
  ldl_startymd VARCHAR(8) NOT NULL DEFAULT '',
  ldl_suname VARCHAR(50) NOT NULL DEFAULT '',
  ldl_sex VARCHAR(1) NOT NULL DEFAULT '',
  ldl_nai VARCHAR(10) NOT NULL DEFAULT '',
  ldl_byungsil VARCHAR(20) NOT NULL DEFAULT '',
  ldl_username VARCHAR(20) NOT NULL DEFAULT '',
  ldl_etc7 VARCHAR(1) NOT NULL DEFAULT '',
  ldl_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (ldl_auto)
);

CREATE TABLE IF NOT EXISTS pnelist (
  pne_auto INT NOT NULL AUTO_INCREMENT,
  pne_chart VARCHAR(20) NOT NULL DEFAULT '',
  pne_ibymd VARCHAR(8) NOT NULL DEFAULT '',
  pne_startymd VARCHAR(8) NOT NULL DEFAULT '',
  pne_suname VARCHAR(50) NOT NULL DEFAULT '',
  pne_sex VARCHAR(1) NOT NULL DEFAULT '',
  pne_nai VARCHAR(10) NOT NULL DEFAULT '',
  pne_byungsil VARCHAR(20) NOT NULL DEFAULT '',
  pne_inuser VARCHAR(20) NOT NULL DEFAULT '',
  pne_etc2 VARCHAR(1) NOT NULL DEFAULT '',
  pne_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (pne_auto)
);

CREATE TABLE IF NOT EXISTS seplist (
  sep_auto INT NOT NULL AUTO_INCREMENT,
  sep_chart VARCHAR(20) NOT NULL DEFAULT '',
  sep_ibymd VARCHAR(8) NOT NULL DEFAULT '',
  sep_startymd VARCHAR(8) NOT NULL DEFAULT '',
  sep_suname VARCHAR(50) NOT NULL DEFAULT '',
  sep_sex VARCHAR(1) NOT NULL DEFAULT '',
  sep_nai VARCHAR(10) NOT NULL DEFAULT '',
  sep_byungsil VARCHAR(20) NOT NULL DEFAULT '',
  sep_inuser VARCHAR(20) NOT NULL DEFAULT '',
  sep_etc2 VARCHAR(1) NOT NULL DEFAULT '',
  sep_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (sep_auto)
);

-- reading reports (판독): bre_etc1 film date, bre_etc2/3 reading date/time, bre_etc5 '1' once a signature is requested
CREATE TABLE IF NOT EXISTS breport (
  bre_auto INT NOT NULL AUTO_INCREMENT,
  bre_gdauto BIGINT NOT NULL DEFAULT 0,
  bre_jrauto BIGINT NOT NULL DEFAULT 0,
  bre_saup VARCHAR(2) NOT NULL DEFAULT '',
  bre_weibgu VARCHAR(1) NOT NULL DEFAULT '',
  bre_chart VARCHAR(20) NOT NULL DEFAULT '',
  bre_suname VARCHAR(50) NOT NULL DEFAULT '',
  bre_jinchal VARCHAR(10) NOT NULL DEFAULT '',
  bre_ymd VARCHAR(8) NOT NULL DEFAULT '',
  bre_yscode VARCHAR(20) NOT NULL DEFAULT '',
  bre_myung VARCHAR(200) NOT NULL DEFAULT '',
  bre_result TEXT,
  bre_pandokjinchal VARCHAR(10) NOT NULL DEFAULT '',
  bre_meonheo VARCHAR(20) NOT NULL DEFAULT '',
  bre_docname VARCHAR(50) NOT NULL DEFAULT '',
  bre_etc1 VARCHAR(14) NOT NULL DEFAULT '',
  bre_etc2 VARCHAR(14) NOT NULL DEFAULT '',
  bre_etc3 VARCHAR(14) NOT NULL DEFAULT '',
  bre_etc5 VARCHAR(1) NOT NULL DEFAULT '',
  bre_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (bre_auto)
);

-- standing orders of a stay, cut back to the discharge date by the clean-up
ALTER TABLE odr
  ADD COLUMN IF NOT EXISTS or_ibymd VARCHAR(8) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS or_update VARCHAR(14) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS or_upuser VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS or_etc1 VARCHAR(200) NOT NULL DEFAULT '';

-- physical-therapy schedules: from io_ymd to io_lymd
CREATE TABLE IF NOT EXISTS instrorder (
  io_auto INT NOT NULL AUTO_INCREMENT,
  io_chart VARCHAR(20) NOT NULL DEFAULT '',
  io_ymd VARCHAR(8) NOT NULL DEFAULT '',
  io_lymd VARCHAR(8) NOT NULL DEFAULT '',
  io_update VARCHAR(14) NOT NULL DEFAULT '',
  io_upuser VARCHAR(20) NOT NULL DEFAULT '',
  io_etc1 VARCHAR(200) NOT NULL DEFAULT '',
  io_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (io_auto)
);

-- meals by day: bl_b/l/d/k_cancel '1' = breakfast/lunch/dinner/snack cancelled
CREATE TABLE IF NOT EXISTS besiklist (
  bl_chart VARCHAR(20) NOT NULL DEFAULT '',
  bl_ymd VARCHAR(8) NOT NULL DEFAULT '',
  bl_b_cancel VARCHAR(1) NOT NULL DEFAULT '',
  bl_l_cancel VARCHAR(1) NOT NULL DEFAULT '',
  bl_d_cancel VARCHAR(1) NOT NULL DEFAULT '',
  bl_k_cancel VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (bl_chart, bl_ymd)
);

-- outings and overnight stays: sol_check '0' out, '2' returned (sol_rymd, sol_rtime)
CREATE TABLE IF NOT EXISTS stayoverlist (
  sol_auto INT NOT NULL AUTO_INCREMENT,
  sol_chart VARCHAR(20) NOT NULL DEFAULT '',
  sol_ibymd VARCHAR(8) NOT NULL DEFAULT '',
  sol_symd VARCHAR(8) NOT NULL DEFAULT '',
  sol_eymd VARCHAR(8) NOT NULL DEFAULT '',
  sol_check VARCHAR(1) NOT NULL DEFAULT '',
  sol_rymd VARCHAR(8) NOT NULL DEFAULT '',
  sol_rtime VARCHAR(6) NOT NULL DEFAULT '',
  sol_update VARCHAR(14) NOT NULL DEFAULT '',
  sol_upuser VARCHAR(20) NOT NULL DEFAULT '',
  sol_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (sol_auto)
);

-- care at another hospital during a stay (위탁진료): the list and its memo, diseases and treatments
CREATE TABLE IF NOT EXISTS trustlist (
  tl_auto INT NOT NULL AUTO_INCREMENT,
  tl_chart VARCHAR(20) NOT NULL DEFAULT '',
  tl_ibymd VARCHAR(8) NOT NULL DEFAULT '',
  tl_ymd VARCHAR(8) NOT NULL DEFAULT '',
  tl_dc VARCHAR(1) NOT NULL DEFAULT '',
  tl_dcdate VARCHAR(14) NOT NULL DEFAULT '',
  tl_dcuser VARCHAR(20) NOT NULL DEFAULT '',
  tl_etc1 VARCHAR(200) NOT NULL DEFAULT '',
  PRIMARY KEY (tl_auto)
);
CREATE TABLE IF NOT EXISTS trustmemo (
  tm_auto INT NOT NULL AUTO_INCREMENT,
  tm_chart VARCHAR(20) NOT NULL DEFAULT '',
  tm_ymd VARCHAR(8) NOT NULL DEFAULT '',
  tm_dc VARCHAR(1) NOT NULL DEFAULT '',
  tm_dcdate VARCHAR(14) NOT NULL DEFAULT '',
  tm_dcuser VARCHAR(20) NOT NULL DEFAULT '',
  tm_etc1 VARCHAR(200) NOT NULL DEFAULT '',
  PRIMARY KEY (tm_auto)
);
CREATE TABLE IF NOT EXISTS trustdisease (
  td_auto INT NOT NULL AUTO_INCREMENT,
  td_chart VARCHAR(20) NOT NULL DEFAULT '',
  td_ymd VARCHAR(8) NOT NULL DEFAULT '',
  td_dc VARCHAR(1) NOT NULL DEFAULT '',
  td_dcdate VARCHAR(14) NOT NULL DEFAULT '',
  td_dcuser VARCHAR(20) NOT NULL DEFAULT '',
  td_etc1 VARCHAR(200) NOT NULL DEFAULT '',
  PRIMARY KEY (td_auto)
);
CREATE TABLE IF NOT EXISTS trusttreatment (
  tt_auto INT NOT NULL AUTO_INCREMENT,
  tt_chart VARCHAR(20) NOT NULL DEFAULT '',
  tt_ymd VARCHAR(8) NOT NULL DEFAULT '',
  tt_dc VARCHAR(1) NOT NULL DEFAULT '',
  tt_dcdate VARCHAR(14) NOT NULL DEFAULT '',
  tt_dcuser VARCHAR(20) NOT NULL DEFAULT '',
  tt_etc1 VARCHAR(200) NOT NULL DEFAULT '',
  PRIMARY KEY (tt_auto)
);

-- support (지원) rows by month (ch202603, ...): ch_gubun '01' pharmacy (ch_outage '2' returned, with the
-- returned quantities), '04' physical therapy
CREATE TABLE IF NOT EXISTS ch (
  ch_auto BIGINT NOT NULL AUTO_INCREMENT,
  ch_saup VARCHAR(2) NOT NULL DEFAULT '',
  ch_weibgu VARCHAR(1) NOT NULL DEFAULT '',
  ch_chart VARCHAR(20) NOT NULL DEFAULT '',
  ch_ymd VARCHAR(8) NOT NULL DEFAULT '',
  ch_gubun VARCHAR(2) NOT NULL DEFAULT '',
  ch_yscode VARCHAR(20) NOT NULL DEFAULT '',
  ch_jrauto BIGINT NOT NULL DEFAULT 0,
  ch_jyauto BIGINT NOT NULL DEFAULT 0,
  ch_outage VARCHAR(1) NOT NULL DEFAULT '',
  ch_outgubun VARCHAR(10) NOT NULL DEFAULT '',
  ch_outilto DOUBLE NOT NULL DEFAULT 0,
  ch_outhaesu INT NOT NULL DEFAULT 0,
  ch_outchongto INT NOT NULL DEFAULT 0,
  ch_outdate VARCHAR(14) NOT NULL DEFAULT '',
  ch_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (ch_auto)
);

-- physical-therapy list and notes of the support rows (pl_chauto/pp_chauto = ch_auto)
CREATE TABLE IF NOT EXISTS ptlist (
  pl_auto INT NOT NULL AUTO_INCREMENT,
  pl_ymd VARCHAR(8) NOT NULL DEFAULT '',
  pl_chauto BIGINT NOT NULL DEFAULT 0,
  pl_yscode VARCHAR(20) NOT NULL DEFAULT '',
  pl_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (pl_auto)
);
ALTER TABLE ptprogress
  ADD COLUMN IF NOT EXISTS pp_chauto BIGINT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS pp_dcsign VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS pp_dcdate VARCHAR(14) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS pp_dcuser VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS pp_dccert VARCHAR(100) NOT NULL DEFAULT '';

-- examination (gd01-gd23) results by kind
CREATE TABLE IF NOT EXISTS gd01 (
  gd_auto BIGINT NOT NULL AUTO_INCREMENT,
  gd_saup VARCHAR(2) NOT NULL DEFAULT '',
  gd_weibgu VARCHAR(1) NOT NULL DEFAULT '',
  gd_chart VARCHAR(20) NOT NULL DEFAULT '',
  gd_ymd VARCHAR(8) NOT NULL DEFAULT '',
  gd_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (gd_auto)
);

-- per-patient lists by month (la202603, ...) and the EMR waiting lists, keyed "saup,weibgu,chart..." with the date at 21-28
CREATE TABLE IF NOT EXISTS la (
  la_key VARCHAR(100) NOT NULL DEFAULT '',
  la_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (la_key)
);
CREATE TABLE IF NOT EXISTS blwait (
  bw_key VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (bw_key)
);
CREATE TABLE IF NOT EXISTS eqwait (
  ew_key VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (ew_key)
);
CREATE TABLE IF NOT EXISTS bloodout (
  bo_key VARCHAR(100) NOT NULL DEFAULT '',
  bo_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (bo_key)
);

-- doctor's notes (md, 한방 hmd) and long-term home-care information (fd)
CREATE TABLE IF NOT EXISTS md (
  md_auto INT NOT NULL AUTO_INCREMENT,
  md_saup VARCHAR(2) NOT NULL DEFAULT '',
  md_chart VARCHAR(20) NOT NULL DEFAULT '',
  md_ymd VARCHAR(8) NOT NULL DEFAULT '',
  md_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (md_auto)
);
CREATE TABLE IF NOT EXISTS fd (
  fd_auto INT NOT NULL AUTO_INCREMENT,
  fd_saup VARCHAR(2) NOT NULL DEFAULT '',
  fd_chart VARCHAR(20) NOT NULL DEFAULT '',
  fd_ymd VARCHAR(8) NOT NULL DEFAULT '',
  PRIMARY KEY (fd_auto)
);

-- narcotics dispensed by the pharmacy; djl_bogo '1' once reported to the narcotics system (조제보고)
CREATE TABLE IF NOT EXISTS drugjojelist (
  djl_auto INT NOT NULL AUTO_INCREMENT,
  djl_saup VARCHAR(2) NOT NULL DEFAULT '',
  djl_weibgu VARCHAR(1) NOT NULL DEFAULT '',
  djl_chart VARCHAR(20) NOT NULL DEFAULT '',
  djl_ymd VARCHAR(8) NOT NULL DEFAULT '',
  djl_bogo VARCHAR(1) NOT NULL DEFAULT '',
  djl_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (djl_auto)
);

-- DUR cancels recorded by the HIRA DUR stand-in
CREATE TABLE IF NOT EXISTS durcancel (
  dc_auto INT NOT NULL AUTO_INCREMENT,
  dc_saup VARCHAR(2) NOT NULL DEFAULT '',
  dc_weibgu VARCHAR(1) NOT NULL DEFAULT '',
  dc_chart VARCHAR(20) NOT NULL DEFAULT '',
  dc_symd VARCHAR(8) NOT NULL DEFAULT '',
  dc_eymd VARCHAR(8) NOT NULL DEFAULT '',
  dc_perdoctor INT NOT NULL DEFAULT 0,
  dc_user VARCHAR(20) NOT NULL DEFAULT '',
  dc_date VARCHAR(14) NOT NULL DEFAULT '',
  PRIMARY KEY (dc_auto)
);
-- ---- tables and columns read by the batch order screen (frmBatchOrder) and written by its save ----

-- inpatient list: it_gubun '2' once discharged; ch_etc7 a special-care code (Z002, Z007)
ALTER TABLE it
  ADD COLUMN IF NOT EXISTS it_gubun VARCHAR(1) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS it_username VARCHAR(20) NOT NULL DEFAULT '';
ALTER TABLE ich ADD COLUMN IF NOT EXISTS ch_etc7 VARCHAR(10) NOT NULL DEFAULT '';
-- ward tree: the ward names of the bsb_index '2' rows; the resident number of a stay (encrypted, it_enctype its type)
ALTER TABLE bsbase ADD COLUMN IF NOT EXISTS bsb_wardname VARCHAR(50) NOT NULL DEFAULT '';
ALTER TABLE it
  ADD COLUMN IF NOT EXISTS it_jumin VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS it_enctype VARCHAR(2) NOT NULL DEFAULT '';

-- consultations asked of doctor room con_tojinchal for a stay (con_ibymd), open from con_ymd until con_endymd
CREATE TABLE IF NOT EXISTS consult (
  con_auto INT NOT NULL AUTO_INCREMENT,
  con_saup VARCHAR(2) NOT NULL DEFAULT '',
  con_chart VARCHAR(20) NOT NULL DEFAULT '',
  con_ibymd VARCHAR(8) NOT NULL DEFAULT '',
  con_suname VARCHAR(50) NOT NULL DEFAULT '',
  con_sex VARCHAR(1) NOT NULL DEFAULT '',
  con_nai VARCHAR(3) NOT NULL DEFAULT '',
  con_bscode VARCHAR(20) NOT NULL DEFAULT '',
  con_kwamok VARCHAR(2) NOT NULL DEFAULT '',
  con_tojinchal VARCHAR(10) NOT NULL DEFAULT '',
  con_toyuhyung VARCHAR(2) NOT NULL DEFAULT '',
  con_ymd VARCHAR(8) NOT NULL DEFAULT '',
  con_endymd VARCHAR(8) NOT NULL DEFAULT '',
  con_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (con_auto)
);

-- code groups (mc_hmcode '97': the PRN order sets of doctor room mc_jinchal, in use until mc_jungji) and their lines
CREATE TABLE IF NOT EXISTS mc (
  mc_code VARCHAR(20) NOT NULL DEFAULT '',
  mc_myung VARCHAR(100) NOT NULL DEFAULT '',
  mc_hmcode VARCHAR(2) NOT NULL DEFAULT '',
  mc_jinchal VARCHAR(10) NOT NULL DEFAULT '',
  mc_jungji VARCHAR(8) NOT NULL DEFAULT '',
  PRIMARY KEY (mc_code)
);
CREATE TABLE IF NOT EXISTS mce (
  mce_code VARCHAR(20) NOT NULL DEFAULT '',
  mce_dup INT NOT NULL DEFAULT 0,
  mce_yscode VARCHAR(20) NOT NULL DEFAULT '',
  mce_chamgo VARCHAR(200) NOT NULL DEFAULT '',
  PRIMARY KEY (mce_code, mce_dup)
);

-- the institution's basics by unit, in force from kb_ymd: 요양기관기호, name, 종별
CREATE TABLE IF NOT EXISTS kb (
  kb_saup VARCHAR(2) NOT NULL DEFAULT '',
  kb_ymd VARCHAR(8) NOT NULL DEFAULT '',
  kb_kiho VARCHAR(20) NOT NULL DEFAULT '',
  kb_myung VARCHAR(100) NOT NULL DEFAULT '',
  kb_jongbl VARCHAR(2) NOT NULL DEFAULT '',
  PRIMARY KEY (kb_saup, kb_ymd)
);

-- diagnosis codes in use from skc_ymd until skc_jungji ('' = still in use); hskcode the oriental-medicine ones
CREATE TABLE IF NOT EXISTS skcode (
  skc_code VARCHAR(20) NOT NULL DEFAULT '',
  skc_kormyung VARCHAR(200) NOT NULL DEFAULT '',
  skc_ymd VARCHAR(8) NOT NULL DEFAULT '',
  skc_jungji VARCHAR(8) NOT NULL DEFAULT '',
  PRIMARY KEY (skc_code)
);
CREATE TABLE IF NOT EXISTS hskcode LIKE skcode;

-- PRN orders: the stay they belong to and who entered them
ALTER TABLE odr
  ADD COLUMN IF NOT EXISTS or_ibymd VARCHAR(8) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS or_username VARCHAR(20) NOT NULL DEFAULT '';

-- The latest bed of a chart on or before ymd (ibymd, when given, limits it to that stay):
-- the room code padded to 9 characters followed by the doctor room, or NULL.
DELIMITER //
CREATE OR REPLACE FUNCTION usf_bsh_latestdata(chart VARCHAR(20), ymd VARCHAR(8), ibymd VARCHAR(8)) RETURNS VARCHAR(40)
READS SQL DATA
BEGIN
  RETURN (SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) FROM bsh
          WHERE bsh_chart = chart AND bsh_ymd <= ymd AND (ibymd IS NULL OR bsh_ibymd = ibymd)
          ORDER BY bsh_ymd DESC LIMIT 1);
END //

-- One part ('bscode' or 'jinchal') of a usf_bsh_latestdata value.
CREATE OR REPLACE FUNCTION usf_bsh_conv(part VARCHAR(10), bshdata VARCHAR(40)) RETURNS VARCHAR(20)
DETERMINISTIC
BEGIN
  IF bshdata IS NULL THEN RETURN ''; END IF;
  IF part = 'bscode' THEN RETURN TRIM(LEFT(bshdata, 9)); END IF;
  IF part = 'jinchal' THEN RETURN TRIM(SUBSTRING(bshdata, 10)); END IF;
  RETURN '';
END //
DELIMITER ;

-- usage (용법) codes: two characters of group then the usage; br_toyak marks the daily slots it uses, br_mcode the 목 code it gives
CREATE TABLE IF NOT EXISTS br (
  br_code VARCHAR(20) NOT NULL DEFAULT '', br_myung VARCHAR(100) NOT NULL DEFAULT '', br_username VARCHAR(20) NOT NULL DEFAULT '',
  br_toyak VARCHAR(10) NOT NULL DEFAULT '', br_mcode VARCHAR(10) NOT NULL DEFAULT '',
  PRIMARY KEY (br_code)
);
CREATE TABLE IF NOT EXISTS hbr LIKE br;

-- support-department rows of the orders (month tables ch yyyyMM; 한방 hch): ch_gubun the department, ch_chk '1' once processed,
-- ch_outage 1/2 while dispensed medicine is to come back (ch_out* the amounts)
ALTER TABLE ch
  ADD COLUMN IF NOT EXISTS ch_yuhyung VARCHAR(10) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ch_jinchal VARCHAR(10) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ch_sebugubun VARCHAR(10) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ch_gdauto BIGINT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ch_myung VARCHAR(200) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ch_ilto DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ch_haesu INT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ch_chongto INT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ch_yongbup VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ch_chamgo TEXT,
  ADD COLUMN IF NOT EXISTS ch_chk VARCHAR(1) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ch_mcodegubun VARCHAR(2) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ch_sutakchk VARCHAR(1) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ch_kwamok VARCHAR(2) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ch_etc11 VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS ch_etc16 VARCHAR(100) NOT NULL DEFAULT '';
CREATE TABLE IF NOT EXISTS hch LIKE ch;

-- rehabilitation rows of the orders (month tables la yyyyMM; 한방 hla)
ALTER TABLE la
  ADD COLUMN IF NOT EXISTS la_jrauto BIGINT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS la_jyauto BIGINT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS la_chart VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS la_ymd VARCHAR(8) NOT NULL DEFAULT '';
CREATE TABLE IF NOT EXISTS hla LIKE la;

-- department summary sheets (gd01-05, gd09, gd20; 한방 hgd01-04): gd_chk '1' when every row is processed, gd_okchk the state
ALTER TABLE gd01
  ADD COLUMN IF NOT EXISTS gd_yuhyung VARCHAR(10) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_jinchal VARCHAR(10) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_gubun VARCHAR(2) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_chk VARCHAR(1) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_okchk VARCHAR(1) NOT NULL DEFAULT '';
CREATE TABLE IF NOT EXISTS gd02 LIKE gd01;
CREATE TABLE IF NOT EXISTS gd03 LIKE gd01;
CREATE TABLE IF NOT EXISTS gd04 LIKE gd01;
CREATE TABLE IF NOT EXISTS gd05 LIKE gd01;
CREATE TABLE IF NOT EXISTS gd09 LIKE gd01;
CREATE TABLE IF NOT EXISTS gd20 LIKE gd01;
CREATE TABLE IF NOT EXISTS gd22 LIKE gd01;
CREATE TABLE IF NOT EXISTS gd23 LIKE gd01;
CREATE TABLE IF NOT EXISTS hgd01 LIKE gd01;
CREATE TABLE IF NOT EXISTS hgd02 LIKE gd01;
CREATE TABLE IF NOT EXISTS hgd03 LIKE gd01;
CREATE TABLE IF NOT EXISTS hgd04 LIKE gd01;

-- reports sent for orders
ALTER TABLE breport
  ADD COLUMN IF NOT EXISTS bre_jyauto BIGINT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS bre_yuhyung VARCHAR(10) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_gubun VARCHAR(2) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_sebugubun VARCHAR(10) NOT NULL DEFAULT '';

-- meal slips of diet orders: fd_bchk/lchk/dchk '1' once breakfast/lunch/dinner is served
ALTER TABLE fd
  ADD COLUMN IF NOT EXISTS fd_yscode VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS fd_jyauto BIGINT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS fd_brcode VARCHAR(10) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS fd_yongbup VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS fd_etc1 VARCHAR(200) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS fd_etc2 VARCHAR(200) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS fd_etc3 VARCHAR(10) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS fd_bchk VARCHAR(1) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS fd_lchk VARCHAR(1) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS fd_dchk VARCHAR(1) NOT NULL DEFAULT '';

-- blood issued for blood-use orders: bo_key "saup,weibgu,chart,yuhyung,jinchal,ymd,dup", one slip per unit (bo_dup)
ALTER TABLE bloodout
  ADD COLUMN IF NOT EXISTS bo_jrauto BIGINT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS bo_jyauto BIGINT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS bo_dup INT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS bo_chk VARCHAR(1) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_yscode VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_myung VARCHAR(200) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_outymd VARCHAR(14) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_barno VARCHAR(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_suname VARCHAR(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_sex VARCHAR(2) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_nai VARCHAR(10) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_jumin VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_byungsil VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_abotype VARCHAR(10) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_rhotype VARCHAR(10) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_tester VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_accepter VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_etc1 VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_etc2 VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_etc3 VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_oilto DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS bo_opdate VARCHAR(14) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_opuser VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_acuser VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_opsign VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_acsign VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_opcert TEXT,
  ADD COLUMN IF NOT EXISTS bo_accert TEXT,
  ADD COLUMN IF NOT EXISTS bo_etc4 VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_etc5 VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_etc6 VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_etc7 VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_etc8 VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_etc9 VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS bo_etc10 VARCHAR(100) NOT NULL DEFAULT '';

-- medication administration records of the orders (한방 hmd): md_act one character a daily slot ("1" acted, "2" skipped)
ALTER TABLE md
  ADD COLUMN IF NOT EXISTS md_jyauto BIGINT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS md_yscode VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS md_ilto VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS md_haesu INT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS md_mcode VARCHAR(10) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS md_seq INT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS md_sa VARCHAR(10) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS md_yb INT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS md_mm VARCHAR(10) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS md_boogi VARCHAR(1) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS md_act VARCHAR(6) NOT NULL DEFAULT '';
CREATE TABLE IF NOT EXISTS hmd LIKE md;

-- physical-therapy reservations, and the day's therapy list made from the department rows (pl_chauto)
CREATE TABLE IF NOT EXISTS ptschedule (
  ps_auto BIGINT NOT NULL AUTO_INCREMENT, ps_jyauto BIGINT NOT NULL DEFAULT 0, ps_chart VARCHAR(20) NOT NULL DEFAULT '',
  ps_ymd VARCHAR(8) NOT NULL DEFAULT '', ps_dc VARCHAR(1) NOT NULL DEFAULT '', ps_dcdate VARCHAR(14) NOT NULL DEFAULT '',
  ps_dcuser VARCHAR(20) NOT NULL DEFAULT '', ps_dccert TEXT,
  PRIMARY KEY (ps_auto)
);
ALTER TABLE ptprogress ADD COLUMN IF NOT EXISTS pp_chauto BIGINT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS pp_dcsign VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS pp_dcdate VARCHAR(14) NOT NULL DEFAULT '', ADD COLUMN IF NOT EXISTS pp_dcuser VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS pp_dccert TEXT;

-- notices to a department that orders were DC'd (om_gubun 'D') or changed ('U') on the days om_ymdlist
CREATE TABLE IF NOT EXISTS ordermessage (
  om_auto BIGINT NOT NULL AUTO_INCREMENT, om_saup VARCHAR(2) NOT NULL DEFAULT '', om_chart VARCHAR(20) NOT NULL DEFAULT '',
  om_suname VARCHAR(50) NOT NULL DEFAULT '', om_bscode VARCHAR(10) NOT NULL DEFAULT '', om_gwa VARCHAR(2) NOT NULL DEFAULT '',
  om_yscode VARCHAR(20) NOT NULL DEFAULT '', om_myung VARCHAR(200) NOT NULL DEFAULT '', om_gubun VARCHAR(1) NOT NULL DEFAULT '',
  om_symd VARCHAR(8) NOT NULL DEFAULT '', om_eymd VARCHAR(8) NOT NULL DEFAULT '', om_ymdlist TEXT,
  om_user VARCHAR(20) NOT NULL DEFAULT '', om_time VARCHAR(14) NOT NULL DEFAULT '', om_read VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (om_auto)
);

-- chuna (추나요법) treatments of oriental-medicine orders: cl_submit '1' once their record is submitted
CREATE TABLE IF NOT EXISTS chunalist (
  cl_auto BIGINT NOT NULL AUTO_INCREMENT, cl_saup VARCHAR(2) NOT NULL DEFAULT '', cl_jrauto BIGINT NOT NULL DEFAULT 0,
  cl_jyauto BIGINT NOT NULL DEFAULT 0, cl_ymd VARCHAR(8) NOT NULL DEFAULT '', cl_submit VARCHAR(1) NOT NULL DEFAULT '',
  cl_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (cl_auto)
);


USE jinryo01;

CREATE TABLE IF NOT EXISTS jr (
  jr_age INT NOT NULL DEFAULT 0,
  jr_auto BIGINT NOT NULL AUTO_INCREMENT,
  jr_bigupyeo DOUBLE NOT NULL DEFAULT 0,
  jr_birthday VARCHAR(100) NOT NULL DEFAULT '',
  jr_bon DOUBLE NOT NULL DEFAULT 0,
  jr_caltext TEXT NOT NULL DEFAULT '',
  jr_chart VARCHAR(100) NOT NULL DEFAULT '',
  jr_chktime VARCHAR(100) NOT NULL DEFAULT '',
  jr_chojae VARCHAR(100) NOT NULL DEFAULT '',
  jr_chong DOUBLE NOT NULL DEFAULT 0,
  jr_chongto INT NOT NULL DEFAULT 0,
  jr_chung DOUBLE NOT NULL DEFAULT 0,
  jr_dc VARCHAR(100) NOT NULL DEFAULT '',
  jr_dccert VARCHAR(100) NOT NULL DEFAULT '',
  jr_dcdate VARCHAR(100) NOT NULL DEFAULT '',
  jr_dcsign VARCHAR(100) DEFAULT '',
  jr_dcuser VARCHAR(100) NOT NULL DEFAULT '',
  jr_dd VARCHAR(100) NOT NULL DEFAULT '',
  jr_disnumber VARCHAR(100) NOT NULL DEFAULT '',
  jr_doccert VARCHAR(100) NOT NULL DEFAULT '',
  jr_docdate VARCHAR(100) NOT NULL DEFAULT '',
  jr_docsign VARCHAR(100) NOT NULL DEFAULT '',
  jr_docuser VARCHAR(100) NOT NULL DEFAULT '',
  jr_enctype VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc1 VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc10 VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc11 VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc12 VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc13 VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc14 VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc15 VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc2 VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc23 VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc24 VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc25 VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc3 VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc4 VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc5 VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc6 VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc7 VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc8 VARCHAR(100) NOT NULL DEFAULT '',
  jr_etc9 VARCHAR(100) NOT NULL DEFAULT '',
  jr_gigan VARCHAR(100) NOT NULL DEFAULT '',
  jr_gongdong VARCHAR(100) NOT NULL DEFAULT '',
  jr_gongje VARCHAR(100) NOT NULL DEFAULT '',
  jr_gongsang VARCHAR(100) NOT NULL DEFAULT '',
  jr_gyobu VARCHAR(100) NOT NULL DEFAULT '',
  jr_incert VARCHAR(100) NOT NULL DEFAULT '',
  jr_indate VARCHAR(100) NOT NULL DEFAULT '',
  jr_insign VARCHAR(100) NOT NULL DEFAULT '',
  jr_jinchal VARCHAR(100) NOT NULL DEFAULT '',
  jr_jongbl VARCHAR(100) NOT NULL DEFAULT '',
  jr_jumin VARCHAR(100) NOT NULL DEFAULT '',
  jr_jungno VARCHAR(100) NOT NULL DEFAULT '',
  jr_jy VARCHAR(100) NOT NULL DEFAULT '',
  jr_kwamok VARCHAR(100) NOT NULL DEFAULT '',
  jr_np VARCHAR(100) NOT NULL DEFAULT '',
  jr_piboname VARCHAR(100) NOT NULL DEFAULT '',
  jr_pulv VARCHAR(100) NOT NULL DEFAULT '',
  jr_saup VARCHAR(100) NOT NULL DEFAULT '',
  jr_saupkiho VARCHAR(100) NOT NULL DEFAULT '',
  jr_sex VARCHAR(100) NOT NULL DEFAULT '',
  jr_simsa VARCHAR(100) NOT NULL DEFAULT '',
  jr_sisulkiho VARCHAR(100) NOT NULL DEFAULT '',
  jr_sjgubun VARCHAR(100) NOT NULL DEFAULT '',
  jr_sjhuhyu VARCHAR(100) NOT NULL DEFAULT '',
  jr_stat VARCHAR(100) NOT NULL DEFAULT '',
  jr_suname VARCHAR(100) NOT NULL DEFAULT '',
  jr_techongto INT NOT NULL DEFAULT 0,
  jr_time VARCHAR(100) NOT NULL DEFAULT '',
  jr_toyak VARCHAR(100) NOT NULL DEFAULT '',
  jr_upcert VARCHAR(100) NOT NULL DEFAULT '',
  jr_update VARCHAR(100) NOT NULL DEFAULT '',
  jr_upsign VARCHAR(100) DEFAULT '',
  jr_upuser VARCHAR(100) NOT NULL DEFAULT '',
  jr_username VARCHAR(100) NOT NULL DEFAULT '',
  jr_vcode VARCHAR(100) NOT NULL DEFAULT '',
  jr_weibgu VARCHAR(100) NOT NULL DEFAULT '',
  jr_yewe VARCHAR(100) NOT NULL DEFAULT '',
  jr_ymd VARCHAR(100) NOT NULL DEFAULT '',
  jr_yuhyung VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (jr_auto),
  KEY (jr_chart, jr_ymd)
);

CREATE TABLE IF NOT EXISTS jy (
  jy_actcert VARCHAR(100) NOT NULL DEFAULT '',
  jy_actdate VARCHAR(100) NOT NULL DEFAULT '',
  jy_actsign VARCHAR(100) DEFAULT '',
  jy_actuser VARCHAR(100) NOT NULL DEFAULT '',
  jy_auto BIGINT NOT NULL AUTO_INCREMENT,
  jy_basis VARCHAR(100) NOT NULL DEFAULT '',
  jy_bcode VARCHAR(100) NOT NULL DEFAULT '',
  jy_bilto DOUBLE NOT NULL DEFAULT 0,
  jy_bs VARCHAR(100) NOT NULL DEFAULT '',
  jy_chamgo TEXT NOT NULL DEFAULT '',
  jy_changed VARCHAR(100) NOT NULL DEFAULT '',
  jy_changeymd VARCHAR(100) NOT NULL DEFAULT '',
  jy_chart VARCHAR(100) NOT NULL DEFAULT '',
  jy_chim VARCHAR(100) NOT NULL DEFAULT '',
  jy_chongto INT NOT NULL DEFAULT 0,
  jy_danga DOUBLE NOT NULL DEFAULT 0,
  jy_dc VARCHAR(100) NOT NULL DEFAULT '',
  jy_dccert VARCHAR(100) NOT NULL DEFAULT '',
  jy_dcdate VARCHAR(100) NOT NULL DEFAULT '',
  jy_dcsign VARCHAR(100) DEFAULT '',
  jy_dcuser VARCHAR(100) NOT NULL DEFAULT '',
  jy_dd VARCHAR(100) NOT NULL DEFAULT '',
  jy_dilto DOUBLE NOT NULL DEFAULT 0,
  jy_doccert VARCHAR(100) NOT NULL DEFAULT '',
  jy_docdate VARCHAR(100) NOT NULL DEFAULT '',
  jy_docsign VARCHAR(100) NOT NULL DEFAULT '',
  jy_docuser VARCHAR(100) NOT NULL DEFAULT '',
  jy_dpcode VARCHAR(100) NOT NULL DEFAULT '',
  jy_dpgubun VARCHAR(100) NOT NULL DEFAULT '',
  jy_dup INT NOT NULL DEFAULT 0,
  jy_etc1 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc10 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc11 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc12 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc13 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc14 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc15 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc16 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc17 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc18 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc19 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc2 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc20 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc24 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc25 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc26 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc3 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc4 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc5 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc6 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc7 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc8 VARCHAR(100) NOT NULL DEFAULT '',
  jy_etc9 VARCHAR(100) NOT NULL DEFAULT '',
  jy_extendcode VARCHAR(100) NOT NULL DEFAULT '',
  jy_giwang VARCHAR(100) NOT NULL DEFAULT '',
  jy_gschk VARCHAR(100) NOT NULL DEFAULT '',
  jy_gu VARCHAR(100) NOT NULL DEFAULT '',
  jy_gumymd VARCHAR(100) NOT NULL DEFAULT '',
  jy_gyobu VARCHAR(100) NOT NULL DEFAULT '',
  jy_haesu INT NOT NULL DEFAULT 0,
  jy_hcode VARCHAR(100) NOT NULL DEFAULT '',
  jy_htoyak VARCHAR(100) NOT NULL DEFAULT '',
  jy_hyul1 VARCHAR(100) NOT NULL DEFAULT '',
  jy_hyul2 VARCHAR(100) NOT NULL DEFAULT '',
  jy_hyul3 VARCHAR(100) NOT NULL DEFAULT '',
  jy_ilto DOUBLE NOT NULL DEFAULT 0,
  jy_incert VARCHAR(100) NOT NULL DEFAULT '',
  jy_insign VARCHAR(100) NOT NULL DEFAULT '',
  jy_jcode VARCHAR(100) NOT NULL DEFAULT '',
  jy_jinchal VARCHAR(100) NOT NULL DEFAULT '',
  jy_jrauto BIGINT NOT NULL DEFAULT 0,
  jy_jumsu DOUBLE NOT NULL DEFAULT 0,
  jy_kumak DOUBLE NOT NULL DEFAULT 0,
  jy_lilto DOUBLE NOT NULL DEFAULT 0,
  jy_mcauto BIGINT NOT NULL DEFAULT 0,
  jy_mcode VARCHAR(100) NOT NULL DEFAULT '',
  jy_milto DOUBLE NOT NULL DEFAULT 0,
  jy_myung VARCHAR(100) NOT NULL DEFAULT '',
  jy_notpulv VARCHAR(100) NOT NULL DEFAULT '',
  jy_oauto BIGINT NOT NULL DEFAULT 0,
  jy_ochamgo TEXT NOT NULL DEFAULT '',
  jy_ochongto INT NOT NULL DEFAULT 0,
  jy_odpcode VARCHAR(100) NOT NULL DEFAULT '',
  jy_odpgubun VARCHAR(100) NOT NULL DEFAULT '',
  jy_oextendcode VARCHAR(100) NOT NULL DEFAULT '',
  jy_ogiwang VARCHAR(100) NOT NULL DEFAULT '',
  jy_ogonghyu VARCHAR(100) NOT NULL DEFAULT '',
  jy_ogschk VARCHAR(100) NOT NULL DEFAULT '',
  jy_ogu VARCHAR(100) NOT NULL DEFAULT '',
  jy_ohaesu INT NOT NULL DEFAULT 0,
  jy_oilto DOUBLE NOT NULL DEFAULT 0,
  jy_orderchongto INT NOT NULL DEFAULT 0,
  jy_orderday VARCHAR(100) NOT NULL DEFAULT '',
  jy_ordernumber VARCHAR(100) NOT NULL DEFAULT '',
  jy_osend VARCHAR(100) NOT NULL DEFAULT '',
  jy_osimya VARCHAR(100) NOT NULL DEFAULT '',
  jy_ostat VARCHAR(100) NOT NULL DEFAULT '',
  jy_owecode VARCHAR(100) NOT NULL DEFAULT '',
  jy_oyongbup VARCHAR(100) NOT NULL DEFAULT '',
  jy_pucert VARCHAR(100) NOT NULL DEFAULT '',
  jy_pudate VARCHAR(100) NOT NULL DEFAULT '',
  jy_pusign VARCHAR(100) DEFAULT '',
  jy_puuser VARCHAR(100) NOT NULL DEFAULT '',
  jy_rilto DOUBLE NOT NULL DEFAULT 0,
  jy_saup VARCHAR(100) NOT NULL DEFAULT '',
  jy_secode VARCHAR(100) NOT NULL DEFAULT '',
  jy_send VARCHAR(100) NOT NULL DEFAULT '',
  jy_simya VARCHAR(100) NOT NULL DEFAULT '',
  jy_sutakkiho VARCHAR(100) NOT NULL DEFAULT '',
  jy_tewonyak VARCHAR(100) NOT NULL DEFAULT '',
  jy_upcert VARCHAR(100) NOT NULL DEFAULT '',
  jy_upsign VARCHAR(100) DEFAULT '',
  jy_upuser VARCHAR(100) NOT NULL DEFAULT '',
  jy_username VARCHAR(100) NOT NULL DEFAULT '',
  jy_wecode VARCHAR(100) NOT NULL DEFAULT '',
  jy_weibgu VARCHAR(100) NOT NULL DEFAULT '',
  jy_ybchasu VARCHAR(100) NOT NULL DEFAULT '',
  jy_ymd VARCHAR(100) NOT NULL DEFAULT '',
  jy_yongbup VARCHAR(100) NOT NULL DEFAULT '',
  jy_yscode VARCHAR(100) NOT NULL DEFAULT '',
  jy_yuhyung VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (jy_auto),
  KEY (jy_jrauto), KEY (jy_chart, jy_ymd)
);

-- order change log (sy) and the copy of each order (ji, when Setup204 is Y); templates of syYYYYMM and jiYYYYMM
CREATE TABLE IF NOT EXISTS sy (
  sy_auto BIGINT NOT NULL AUTO_INCREMENT,
  sy_jyauto BIGINT NOT NULL DEFAULT 0,
  sy_saup VARCHAR(2) NOT NULL DEFAULT '', sy_weibgu VARCHAR(1) NOT NULL DEFAULT '', sy_chart VARCHAR(20) NOT NULL DEFAULT '',
  sy_yuhyung VARCHAR(2) NOT NULL DEFAULT '', sy_jinchal VARCHAR(10) NOT NULL DEFAULT '', sy_dd VARCHAR(2) NOT NULL DEFAULT '',
  sy_ymd VARCHAR(8) NOT NULL DEFAULT '', sy_gubun VARCHAR(1) NOT NULL DEFAULT '', sy_time VARCHAR(14) NOT NULL DEFAULT '',
  sy_dup INT NOT NULL DEFAULT 0, sy_yscode VARCHAR(20) NOT NULL DEFAULT '', sy_myung VARCHAR(200) NOT NULL DEFAULT '',
  sy_gu VARCHAR(2) NOT NULL DEFAULT '', sy_wecode VARCHAR(2) NOT NULL DEFAULT '', sy_hcode VARCHAR(10) NOT NULL DEFAULT '',
  sy_mcode VARCHAR(10) NOT NULL DEFAULT '', sy_danga DOUBLE NOT NULL DEFAULT 0, sy_jumsu DOUBLE NOT NULL DEFAULT 0,
  sy_ilto DOUBLE NOT NULL DEFAULT 0, sy_haesu INT NOT NULL DEFAULT 0, sy_chongto INT NOT NULL DEFAULT 0,
  sy_htoyak DOUBLE NOT NULL DEFAULT 0, sy_yongbup VARCHAR(100) NOT NULL DEFAULT '', sy_simya VARCHAR(2) NOT NULL DEFAULT '',
  sy_extendcode VARCHAR(10) NOT NULL DEFAULT '', sy_gyobu DOUBLE NOT NULL DEFAULT 0, sy_kumak DOUBLE NOT NULL DEFAULT 0,
  sy_gumymd VARCHAR(8) NOT NULL DEFAULT '', sy_changeymd VARCHAR(8) NOT NULL DEFAULT '', sy_gschk VARCHAR(2) NOT NULL DEFAULT '',
  sy_username VARCHAR(20) NOT NULL DEFAULT '', sy_deletetime VARCHAR(14) NOT NULL DEFAULT '', sy_deleteuser VARCHAR(20) NOT NULL DEFAULT '',
  sy_etc1 VARCHAR(100) NOT NULL DEFAULT '', sy_etc2 VARCHAR(100) NOT NULL DEFAULT '', sy_etc3 VARCHAR(100) NOT NULL DEFAULT '',
  sy_giwang VARCHAR(10) NOT NULL DEFAULT '', sy_dpgubun VARCHAR(2) NOT NULL DEFAULT '', sy_sutakgu VARCHAR(2) NOT NULL DEFAULT '',
  sy_sutakkiho VARCHAR(20) NOT NULL DEFAULT '', sy_send VARCHAR(2) NOT NULL DEFAULT '', sy_bcode VARCHAR(20) NOT NULL DEFAULT '',
  sy_jcode VARCHAR(20) NOT NULL DEFAULT '', sy_chamgo TEXT NOT NULL DEFAULT '', sy_bs VARCHAR(10) NOT NULL DEFAULT '',
  sy_rilto DOUBLE NOT NULL DEFAULT 0, sy_milto DOUBLE NOT NULL DEFAULT 0, sy_lilto DOUBLE NOT NULL DEFAULT 0,
  sy_dilto DOUBLE NOT NULL DEFAULT 0, sy_bilto DOUBLE NOT NULL DEFAULT 0, sy_ybchasu VARCHAR(10) NOT NULL DEFAULT '',
  sy_etc4 VARCHAR(100) NOT NULL DEFAULT '', sy_etc5 VARCHAR(100) NOT NULL DEFAULT '', sy_dc VARCHAR(1) NOT NULL DEFAULT '',
  sy_ogu VARCHAR(2) NOT NULL DEFAULT '', sy_owecode VARCHAR(2) NOT NULL DEFAULT '', sy_oilto DOUBLE NOT NULL DEFAULT 0,
  sy_ohaesu INT NOT NULL DEFAULT 0, sy_ochongto INT NOT NULL DEFAULT 0, sy_oyongbup VARCHAR(100) NOT NULL DEFAULT '',
  sy_osimya VARCHAR(2) NOT NULL DEFAULT '', sy_ogonghyu VARCHAR(2) NOT NULL DEFAULT '', sy_ostat VARCHAR(2) NOT NULL DEFAULT '',
  sy_ogschk VARCHAR(2) NOT NULL DEFAULT '', sy_oextendcode VARCHAR(10) NOT NULL DEFAULT '', sy_ochamgo TEXT NOT NULL DEFAULT '',
  sy_ogiwang VARCHAR(10) NOT NULL DEFAULT '', sy_odpgubun VARCHAR(2) NOT NULL DEFAULT '', sy_odpcode VARCHAR(20) NOT NULL DEFAULT '',
  sy_osend VARCHAR(2) NOT NULL DEFAULT '', sy_docdate VARCHAR(14) NOT NULL DEFAULT '', sy_dcdate VARCHAR(14) NOT NULL DEFAULT '',
  sy_docuser VARCHAR(20) NOT NULL DEFAULT '', sy_dcuser VARCHAR(20) NOT NULL DEFAULT '', sy_insign VARCHAR(50) NOT NULL DEFAULT '',
  sy_docsign VARCHAR(50) NOT NULL DEFAULT '', sy_upsign VARCHAR(50), sy_dcsign VARCHAR(50), sy_incert VARCHAR(100) NOT NULL DEFAULT '',
  sy_doccert VARCHAR(100) NOT NULL DEFAULT '', sy_upcert VARCHAR(100) NOT NULL DEFAULT '', sy_dccert VARCHAR(100) NOT NULL DEFAULT '',
  sy_etc6 VARCHAR(100) NOT NULL DEFAULT '', sy_etc7 VARCHAR(100) NOT NULL DEFAULT '', sy_etc8 VARCHAR(100) NOT NULL DEFAULT '',
  sy_etc9 VARCHAR(100) NOT NULL DEFAULT '', sy_etc10 VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (sy_auto),
  KEY (sy_jyauto)
);
CREATE TABLE IF NOT EXISTS ji LIKE jy;
-- order statements (js, jc, kb, jn) by month, cleared with their visit
CREATE TABLE IF NOT EXISTS js (
  js_auto BIGINT NOT NULL AUTO_INCREMENT,
  js_saup VARCHAR(2) NOT NULL DEFAULT '',
  js_weibgu VARCHAR(1) NOT NULL DEFAULT '',
  js_chart VARCHAR(20) NOT NULL DEFAULT '',
  js_ymd VARCHAR(8) NOT NULL DEFAULT '',
  PRIMARY KEY (js_auto)
);
CREATE TABLE IF NOT EXISTS jc (
  jc_auto BIGINT NOT NULL AUTO_INCREMENT,
  jc_saup VARCHAR(2) NOT NULL DEFAULT '',
  jc_weibgu VARCHAR(1) NOT NULL DEFAULT '',
  jc_chart VARCHAR(20) NOT NULL DEFAULT '',
  jc_ymd VARCHAR(8) NOT NULL DEFAULT '',
  PRIMARY KEY (jc_auto)
);
CREATE TABLE IF NOT EXISTS kb (
  kb_auto BIGINT NOT NULL AUTO_INCREMENT,
  kb_saup VARCHAR(2) NOT NULL DEFAULT '',
  kb_weibgu VARCHAR(1) NOT NULL DEFAULT '',
  kb_chart VARCHAR(20) NOT NULL DEFAULT '',
  kb_ymd VARCHAR(8) NOT NULL DEFAULT '',
  PRIMARY KEY (kb_auto)
);
CREATE TABLE IF NOT EXISTS jn (
  jn_auto BIGINT NOT NULL AUTO_INCREMENT,
  jn_saup VARCHAR(2) NOT NULL DEFAULT '',
  jn_weibgu VARCHAR(1) NOT NULL DEFAULT '',
  jn_chart VARCHAR(20) NOT NULL DEFAULT '',
  PRIMARY KEY (jn_auto)
);

-- sign log of the orders (month tables sy yyyyMM): sy_gubun I/U/D, the program, the signs; DC'd with the order
ALTER TABLE sy
  ADD COLUMN IF NOT EXISTS sy_jrauto BIGINT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS sy_program VARCHAR(50) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS sy_sign VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS sy_user VARCHAR(20) NOT NULL DEFAULT '';

-- the amounts of each order after each change
CREATE TABLE IF NOT EXISTS jyreduce (
  jd_auto BIGINT NOT NULL AUTO_INCREMENT, jd_jyauto BIGINT NOT NULL DEFAULT 0, jd_jrauto BIGINT NOT NULL DEFAULT 0,
  jd_ymd VARCHAR(8) NOT NULL DEFAULT '', jd_yscode VARCHAR(20) NOT NULL DEFAULT '', jd_ilto DOUBLE NOT NULL DEFAULT 0,
  jd_haesu INT NOT NULL DEFAULT 0, jd_chongto INT NOT NULL DEFAULT 0, jd_yongbup VARCHAR(100) NOT NULL DEFAULT '',
  jd_dc VARCHAR(1) NOT NULL DEFAULT '', jd_user VARCHAR(20) NOT NULL DEFAULT '', jd_time VARCHAR(14) NOT NULL DEFAULT '',
  PRIMARY KEY (jd_auto)
);

-- the DC'd orders of a visit whose medicine had already been picked up (clsPA.JrDCPickUpSave)
ALTER TABLE jr ADD COLUMN IF NOT EXISTS jr_dcpickup VARCHAR(200) NOT NULL DEFAULT '';


USE han01;

CREATE TABLE IF NOT EXISTS jr LIKE jinryo01.jr;
CREATE TABLE IF NOT EXISTS jy LIKE jinryo01.jy;
CREATE TABLE IF NOT EXISTS sy LIKE jinryo01.sy;
CREATE TABLE IF NOT EXISTS ji LIKE jinryo01.ji;
CREATE TABLE IF NOT EXISTS js LIKE jinryo01.js;
CREATE TABLE IF NOT EXISTS jc LIKE jinryo01.jc;
CREATE TABLE IF NOT EXISTS kb LIKE jinryo01.kb;
CREATE TABLE IF NOT EXISTS jn LIKE jinryo01.jn;
CREATE TABLE IF NOT EXISTS jyreduce LIKE jinryo01.jyreduce;
ALTER TABLE jr ADD COLUMN IF NOT EXISTS jr_dcpickup VARCHAR(200) NOT NULL DEFAULT '';
