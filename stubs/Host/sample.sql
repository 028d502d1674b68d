-- Sample rows for starting the screens from the host stand-in (README "Start"; ./db.sh sample loads them):
-- patient 70001 in hospital since 2026-12-01 with an order of A001 on 2026-12-15, and patient 70002
-- discharged on 2026-12-10 with a PRN order left running after it; ward 101 (1병동) of station 01, a consultation of
-- 70001, batch-code group 01 and PRN group P01 for the batch order screen, and index 01 of the 집단정신치료 codes (gubun B);
-- admin has a certificate to sign with.
USE cs2002;
UPDATE member SET user_certid = 'admin', user_certdn = 'cn=관리자,ou=calbeLor' WHERE user_id = 'admin';
REPLACE INTO doctor (doctor_code, doctor_myung, doctor_kwamok, doctor_saup, doctor_ymd, doctor_jungji) VALUES ('77', '닥터김', '01', '01', '20000101', '');
REPLACE INTO ys (ys_code, ys_hmcode, ys_yakgu) VALUES ('A001', '0301', '3');
REPLACE INTO yj (ys_code, jk_ycode, jk_kormyung, ys_hcode, ys_mcode, ys_yakgu, ys_wechk, ys_jungji) VALUES ('A001', '641900010', '해열정', '03', '01', '3', '1', '');
REPLACE INTO wj (wj_chart, wj_suname, wj_jumin, wj_enctype, wj_birthday, wj_sex, wj_jinchal) VALUES
  ('70001', '홍길동', '8001011234567', '', '19800101', 'M', '77'), ('70002', '김영희', '7505052234567', '', '19750505', 'F', '77');
DELETE FROM bh WHERE bh_chart IN ('70001', '70002');
INSERT INTO bh (bh_chart, bh_yuhyung, bh_chymd, bh_saupkiho) VALUES ('70001', '04', '20260101', '11111'), ('70002', '04', '20260101', '11111');
DELETE FROM ich WHERE ch_chart IN ('70001', '70002');
DELETE FROM it WHERE it_chart IN ('70001', '70002');
INSERT INTO it (it_chart, it_ibymd, it_teymd, it_gubun, it_suname, it_sex, it_birthday, it_jumin, it_jinchal, it_bscode) VALUES
  ('70001', '20261201', '', '1', '홍길동', 'M', '19800101', '8001011234567', '77', '101010101'),
  ('70002', '20261201', '20261210', '2', '김영희', 'F', '19750505', '7505052234567', '77', '101010102');
INSERT INTO ich (ch_itauto, ch_saup, ch_chart, ch_yuhyung, ch_gubun, ch_ibymd, ch_startymd, ch_endymd, ch_jabo)
  SELECT it_auto, '01', it_chart, '04', '0', it_ibymd, it_ibymd, it_teymd, '0' FROM it WHERE it_chart IN ('70001', '70002');
DELETE FROM odr WHERE or_chart = '70002';
INSERT INTO odr (or_saup, or_chart, or_ibymd, or_ymd, or_eymd, or_code, or_myung, or_dc) VALUES ('01', '70002', '20261201', '20261205', '20261220', 'A001', '해열정', '');
REPLACE INTO bsbase (bsb_index, bsb_station, bsb_stationname, bsb_ward, bsb_wardname) VALUES ('1', '01', '본관', '', ''), ('2', '01', '', '101', '1병동');
DELETE FROM consult WHERE con_chart = '70001';
INSERT INTO consult (con_saup, con_chart, con_ibymd, con_suname, con_sex, con_nai, con_bscode, con_kwamok, con_tojinchal, con_toyuhyung, con_ymd)
  VALUES ('01', '70001', '20261201', '홍길동', 'M', '46', '101010101', '01', '77', '04', '20261210');
REPLACE INTO batchcode (bc_gubun, bc_index, bc_yscode, bc_ysmyung, bc_myung) VALUES ('', '01', 'A001', '해열정', '해열');
REPLACE INTO kt (kt_code, kt_myung) VALUES ('6101', '기본묶음'), ('6201', '집단묶음');
REPLACE INTO mc (mc_code, mc_myung, mc_hmcode, mc_jinchal) VALUES ('P01', '발열시', '97', '00');
REPLACE INTO mce (mce_code, mce_dup, mce_yscode, mce_chamgo) VALUES ('P01', 1, 'A001', ''), ('P01', 2, '', '38도 이상이면 보고');
CREATE TABLE IF NOT EXISTS d00071000 LIKE d;
DELETE FROM d00071000 WHERE dd_chart = '70001';
INSERT INTO d00071000 (dd_saup, dd_weibgu, dd_chart, dd_yuhyung, dd_jinchal, dd_ymd, dd_dup, dd_gubun, dd_code, dd_myung)
  VALUES ('01', '1', '70001', '04', '77', '20261210', 1, 'B', 'A001', '해열정');

USE jinryo01;
CREATE TABLE IF NOT EXISTS jr202612 LIKE jr;
CREATE TABLE IF NOT EXISTS jy202612 LIKE jy;
CREATE TABLE IF NOT EXISTS sy202612 LIKE sy;
DELETE FROM jr202612 WHERE jr_chart = '70001';
DELETE FROM jy202612 WHERE jy_chart = '70001';
INSERT INTO jr202612 (jr_saup, jr_weibgu, jr_chart, jr_yuhyung, jr_jinchal, jr_ymd, jr_suname, jr_sex, jr_birthday)
  VALUES ('01', '1', '70001', '04', '77', '20261215', '홍길동', 'M', '19800101');
INSERT INTO jy202612 (jy_jrauto, jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_ymd, jy_dup, jy_yscode, jy_myung, jy_gu, jy_ilto, jy_haesu, jy_chongto, jy_yongbup, jy_hcode, jy_mcode, jy_dc)
  SELECT jr_auto, '01', '1', '70001', '04', '77', '20261215', 1, 'A001', '해열정', '1', 3, 3, 1, 'A1', '03', '01', '' FROM jr202612 WHERE jr_chart = '70001';
-- codeList: the month's support-department table (ch), the usages of group 04 (the drop-down reads br, the
-- right-click list kt) and the times of the order's acting slots (actcheck=True)
CREATE TABLE IF NOT EXISTS cs2002.ch202612 LIKE cs2002.ch;
REPLACE INTO cs2002.br (br_code, br_myung, br_toyak) VALUES ('04A1', '1일 1회', '1000'), ('04A2', '1일 2회', '1100'), ('04A3', '1일 3회', '1110');
REPLACE INTO cs2002.kt (kt_code, kt_myung) VALUES ('0401', 'A1'), ('0402', 'A2'), ('0403', 'A3');
UPDATE jy202612 SET jy_etc24 = '08:00,13:00,18:00' WHERE jy_chart = '70001';
