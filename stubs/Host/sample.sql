-- Sample rows for starting the screens from the host stand-in (README "Start"; ./db.sh sample loads them):
-- patient 70001 in hospital since 2026-12-01 with an order of A001 on 2026-12-15, and patient 70002
-- discharged on 2026-12-10 with a PRN order left running after it; admin has a certificate to sign with.
USE cs2002;
UPDATE member SET user_certid = 'admin', user_certdn = 'cn=관리자,ou=calbeLor' WHERE user_id = 'admin';
REPLACE INTO doctor (doctor_code, doctor_myung, doctor_kwamok, doctor_saup, doctor_ymd, doctor_jungji) VALUES ('77', '닥터김', '01', '01', '20000101', '');
REPLACE INTO ys (ys_code, ys_hmcode, ys_yakgu) VALUES ('A001', '0301', '3');
REPLACE INTO yj (ys_code, jk_ycode, jk_kormyung, ys_hcode, ys_mcode, ys_yakgu, ys_wechk, ys_jungji) VALUES ('A001', '641900010', '해열정', '03', '01', '3', '1', '');
REPLACE INTO wj (wj_chart, wj_suname, wj_jumin, wj_enctype, wj_birthday, wj_sex, wj_jinchal) VALUES
  ('70001', '홍길동', '8001011234567', '', '19800101', 'M', '77'), ('70002', '김영희', '7505052234567', '', '19750505', 'F', '77');
DELETE FROM bh WHERE bh_chart IN ('70001', '70002');
INSERT INTO bh (bh_chart, bh_yuhyung, bh_chymd, bh_saupkiho) VALUES ('70001', '01', '20260101', '11111'), ('70002', '01', '20260101', '11111');
DELETE FROM ich WHERE ch_chart IN ('70001', '70002');
DELETE FROM it WHERE it_chart IN ('70001', '70002');
INSERT INTO it (it_chart, it_ibymd, it_teymd, it_suname, it_sex, it_birthday, it_jinchal, it_bscode) VALUES
  ('70001', '20261201', '', '홍길동', 'M', '19800101', '77', '101010101'), ('70002', '20261201', '20261210', '김영희', 'F', '19750505', '77', '101010102');
INSERT INTO ich (ch_itauto, ch_saup, ch_chart, ch_yuhyung, ch_gubun, ch_ibymd, ch_startymd, ch_endymd, ch_jabo)
  SELECT it_auto, '01', it_chart, '01', '0', it_ibymd, it_ibymd, it_teymd, '0' FROM it WHERE it_chart IN ('70001', '70002');
DELETE FROM odr WHERE or_chart = '70002';
INSERT INTO odr (or_saup, or_chart, or_ibymd, or_ymd, or_eymd, or_code, or_myung, or_dc) VALUES ('01', '70002', '20261201', '20261205', '20261220', 'A001', '해열정', '');
CREATE TABLE IF NOT EXISTS d00071000 LIKE d;
DELETE FROM d00071000 WHERE dd_chart = '70001';
INSERT INTO d00071000 (dd_saup, dd_weibgu, dd_chart, dd_yuhyung, dd_jinchal, dd_ymd, dd_dup, dd_gubun, dd_code, dd_myung)
  VALUES ('01', '1', '70001', '01', '77', '20261210', 1, 'B', 'A001', '해열정');

USE jinryo01;
CREATE TABLE IF NOT EXISTS jr202612 LIKE jr;
CREATE TABLE IF NOT EXISTS jy202612 LIKE jy;
DELETE FROM jr202612 WHERE jr_chart = '70001';
DELETE FROM jy202612 WHERE jy_chart = '70001';
INSERT INTO jr202612 (jr_saup, jr_weibgu, jr_chart, jr_yuhyung, jr_jinchal, jr_ymd, jr_suname, jr_sex, jr_birthday)
  VALUES ('01', '1', '70001', '01', '77', '20261215', '홍길동', 'M', '19800101');
INSERT INTO jy202612 (jy_jrauto, jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_ymd, jy_dup, jy_yscode, jy_myung, jy_gu, jy_ilto, jy_haesu, jy_chongto, jy_yongbup, jy_hcode, jy_mcode, jy_dc)
  SELECT jr_auto, '01', '1', '70001', '01', '77', '20261215', 1, 'A001', '해열정', '1', 3, 3, 1, 'A1', '03', '01', '' FROM jr202612 WHERE jr_chart = '70001';
