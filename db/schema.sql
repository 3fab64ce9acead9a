-- torneNor: every database, table, column and stored function that the code in src reads or writes
-- (MariaDB 10.11, utf8mb4). Loadable again and again as root: mariadb < db/schema.sql
--
-- Databases, as the example host and the tests set them:
--   clinic    WSREC.DBDir: patients, insurance, admissions, codes, drugs, acupoints, phrases
--   jinryo01  WSREC.JinryoDir & saup "01": monthly visit (jr) and diagnosis (js) tables
--   mis01     WSREC.MisDir & saup "01": the same monthly tables for an oriental-medicine branch
--   emr       medical-record dictionary (mrdic) and forms (mrform)
--   post      road-address tables post5<sido>
--   manual    the central server database read by clsMyCon.GetSvConData (the code names no table)
--   cs2002    the hard-coded database of the dead form frm인적사항조회 (bh only)
--
-- Conventions: dates are yyyyMMdd text, codes are text; text columns are NOT NULL DEFAULT ''
-- because the code compares them with ''. Resident numbers (wj_jumin, it_jumin, jr_jumin,
-- ndis_jumin) hold HEX(AES_ENCRYPT(number, key)) text.
--
-- Monthly tables: jr<yyyyMM>, js<yyyyMM> (and the jr-shaped JR<yyyyMM> / CJR<yyyyMM> of
-- frm진료차트조회, and jy<yyyyMM>) are made LIKE the templates jr000000, js000000 and jy000000 of
-- the branch database, e.g. CREATE TABLE jinryo01.js202401 LIKE jinryo01.js000000.
-- modCommon.TableCreate takes the statement of a table from this file by name.
-- The GROUP BY queries of the code need sql_mode without ONLY_FULL_GROUP_BY (the MariaDB default).

SET NAMES utf8mb4;

-- ============================================================================================
-- Main database (WSREC.DBDir)
-- ============================================================================================
CREATE DATABASE IF NOT EXISTS clinic CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE clinic;

-- Patients (인적사항)
CREATE TABLE IF NOT EXISTS wj (
  wj_auto     INT NOT NULL AUTO_INCREMENT,
  wj_chart    VARCHAR(10)  NOT NULL DEFAULT '',
  wj_suname   VARCHAR(50)  NOT NULL DEFAULT '',
  wj_jumin    VARCHAR(64)  NOT NULL DEFAULT '',
  wj_birthday VARCHAR(8)   NOT NULL DEFAULT '',
  wj_sex      VARCHAR(2)   NOT NULL DEFAULT '',
  wj_tel      VARCHAR(30)  NOT NULL DEFAULT '',
  wj_hptel    VARCHAR(30)  NOT NULL DEFAULT '',
  wj_fymd     VARCHAR(8)   NOT NULL DEFAULT '',
  wj_lymd     VARCHAR(8)   NOT NULL DEFAULT '',
  wj_jinchal  VARCHAR(10)  NOT NULL DEFAULT '',
  wj_juso     VARCHAR(200) NOT NULL DEFAULT '',
  wj_xray     VARCHAR(50)  NOT NULL DEFAULT '',
  wj_etc13    VARCHAR(500) NOT NULL DEFAULT '',
  PRIMARY KEY (wj_auto),
  KEY (wj_chart)
) DEFAULT CHARSET=utf8mb4;

-- Insurance history (보험)
CREATE TABLE IF NOT EXISTS bh (
  bh_auto     INT NOT NULL AUTO_INCREMENT,
  bh_chart    VARCHAR(10)  NOT NULL DEFAULT '',
  bh_chymd    VARCHAR(8)   NOT NULL DEFAULT '',
  bh_yuhyung  VARCHAR(2)   NOT NULL DEFAULT '',
  bh_jongbl   VARCHAR(10)  NOT NULL DEFAULT '',
  bh_piboname VARCHAR(50)  NOT NULL DEFAULT '',
  PRIMARY KEY (bh_auto),
  KEY (bh_chart)
) DEFAULT CHARSET=utf8mb4;

-- Latest bh row per chart (written by BhRepository.SaveBhLatest with REPLACE)
CREATE TABLE IF NOT EXISTS bh_latest (
  bh_chart VARCHAR(10) NOT NULL,
  bh_auto  INT NOT NULL DEFAULT 0,
  PRIMARY KEY (bh_chart)
) DEFAULT CHARSET=utf8mb4;

-- Eligibility notices (자격 알림), matched to wj by the encrypted resident number
CREATE TABLE IF NOT EXISTS nmsgdis (
  ndis_jumin       VARCHAR(64) NOT NULL DEFAULT '',
  ndis_index       VARCHAR(2)  NOT NULL DEFAULT '',
  ndis_symd        VARCHAR(8)  NOT NULL DEFAULT '',
  ndis_eymd        VARCHAR(8)  NOT NULL DEFAULT '',
  ndis_specialkiho VARCHAR(20) NOT NULL DEFAULT '',
  ndis_number      VARCHAR(30) NOT NULL DEFAULT '',
  KEY (ndis_jumin)
) DEFAULT CHARSET=utf8mb4;

-- Admissions (입원); it_bscode = ward 3 + room 4 + bed 2 digits
CREATE TABLE IF NOT EXISTS it (
  it_auto     INT NOT NULL AUTO_INCREMENT,
  it_chart    VARCHAR(10) NOT NULL DEFAULT '',
  it_suname   VARCHAR(50) NOT NULL DEFAULT '',
  it_jumin    VARCHAR(64) NOT NULL DEFAULT '',
  it_birthday VARCHAR(8)  NOT NULL DEFAULT '',
  it_sex      VARCHAR(2)  NOT NULL DEFAULT '',
  it_ibymd    VARCHAR(8)  NOT NULL DEFAULT '',
  it_ibtime   VARCHAR(6)  NOT NULL DEFAULT '',
  it_teymd    VARCHAR(8)  NOT NULL DEFAULT '',
  it_tetime   VARCHAR(6)  NOT NULL DEFAULT '',
  it_bscode   VARCHAR(9)  NOT NULL DEFAULT '',
  it_jinchal  VARCHAR(10) NOT NULL DEFAULT '',
  it_gubun    VARCHAR(2)  NOT NULL DEFAULT '',
  it_enctype  VARCHAR(2)  NOT NULL DEFAULT '',
  PRIMARY KEY (it_auto),
  KEY (it_chart, it_ibymd)
) DEFAULT CHARSET=utf8mb4;

-- Qualification periods of an admission (입원 자격); ch_endymd '' = open
CREATE TABLE IF NOT EXISTS ich (
  ch_auto     INT NOT NULL AUTO_INCREMENT,
  ch_itauto   INT NOT NULL DEFAULT 0,
  ch_chart    VARCHAR(10) NOT NULL DEFAULT '',
  ch_ibymd    VARCHAR(8)  NOT NULL DEFAULT '',
  ch_saup     VARCHAR(2)  NOT NULL DEFAULT '',
  ch_yuhyung  VARCHAR(2)  NOT NULL DEFAULT '',
  ch_startymd VARCHAR(8)  NOT NULL DEFAULT '',
  ch_endymd   VARCHAR(8)  NOT NULL DEFAULT '',
  ch_gubun    VARCHAR(2)  NOT NULL DEFAULT '0',
  ch_jabo     VARCHAR(2)  NOT NULL DEFAULT '0',
  PRIMARY KEY (ch_auto),
  KEY (ch_chart, ch_ibymd),
  KEY (ch_itauto)
) DEFAULT CHARSET=utf8mb4;

-- Bed history of an admission (read only by usf_bsh_latestdata)
CREATE TABLE IF NOT EXISTS bsh (
  bsh_auto    INT NOT NULL AUTO_INCREMENT,
  bsh_chart   VARCHAR(10) NOT NULL DEFAULT '',
  bsh_ibymd   VARCHAR(8)  NOT NULL DEFAULT '',
  bsh_ymd     VARCHAR(8)  NOT NULL DEFAULT '',
  bsh_jinchal VARCHAR(10) NOT NULL DEFAULT '',
  bsh_bscode  VARCHAR(9)  NOT NULL DEFAULT '',
  PRIMARY KEY (bsh_auto),
  KEY (bsh_chart, bsh_ibymd)
) DEFAULT CHARSET=utf8mb4;

-- Rooms: bed count per ward and room over a period; bs_eymd 99991231 = open
CREATE TABLE IF NOT EXISTS bs (
  bs_dong VARCHAR(3) NOT NULL DEFAULT '',
  bs_sil  VARCHAR(4) NOT NULL DEFAULT '',
  bs_symd VARCHAR(8) NOT NULL DEFAULT '',
  bs_eymd VARCHAR(8) NOT NULL DEFAULT '99991231',
  bs_bed  INT NOT NULL DEFAULT 0
) DEFAULT CHARSET=utf8mb4;

-- Wards and rooms (only created by clsSeek.ItSearch; no column is read)
CREATE TABLE IF NOT EXISTS bsbase (
  bs_dong  VARCHAR(3)  NOT NULL DEFAULT '',
  bs_sil   VARCHAR(4)  NOT NULL DEFAULT '',
  bs_myung VARCHAR(50) NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

-- Other codes (기타코드): kt_code NN00 = group header; kt_code must stay the first column and
-- kt_myung the second (frm분류코드조회 reads them by position)
CREATE TABLE IF NOT EXISTS kt (
  kt_code  VARCHAR(4)   NOT NULL DEFAULT '',
  kt_myung VARCHAR(100) NOT NULL DEFAULT '',
  kt_kita  VARCHAR(20)  NOT NULL DEFAULT '',
  KEY (kt_code)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS hkt (
  kt_code  VARCHAR(4)   NOT NULL DEFAULT '',
  kt_myung VARCHAR(100) NOT NULL DEFAULT '',
  kt_kita  VARCHAR(20)  NOT NULL DEFAULT '',
  KEY (kt_code)
) DEFAULT CHARSET=utf8mb4;

-- Classification codes (분류코드): br_code = group 2 + code
CREATE TABLE IF NOT EXISTS br (
  br_code  VARCHAR(7)   NOT NULL DEFAULT '',
  br_myung VARCHAR(100) NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS hbr (
  br_code  VARCHAR(7)   NOT NULL DEFAULT '',
  br_myung VARCHAR(100) NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

-- Diagnosis codes (상병), one row per code and validity start sk_ymd; sk_etc1 = end date or ''
CREATE TABLE IF NOT EXISTS sk (
  sk_code      VARCHAR(10)  NOT NULL DEFAULT '',
  sk_ymd       VARCHAR(8)   NOT NULL DEFAULT '',
  sk_kormyung  VARCHAR(200) NOT NULL DEFAULT '',
  sk_engmyung  VARCHAR(200) NOT NULL DEFAULT '',
  sk_kwamok    VARCHAR(2)   NOT NULL DEFAULT '',
  sk_chcode    VARCHAR(10)  NOT NULL DEFAULT '',
  sk_mansung   VARCHAR(2)   NOT NULL DEFAULT '',
  sk_imperfect VARCHAR(2)   NOT NULL DEFAULT '',
  sk_etc1      VARCHAR(8)   NOT NULL DEFAULT '',
  KEY (sk_code, sk_ymd)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS hsk (
  sk_code      VARCHAR(10)  NOT NULL DEFAULT '',
  sk_ymd       VARCHAR(8)   NOT NULL DEFAULT '',
  sk_kormyung  VARCHAR(200) NOT NULL DEFAULT '',
  sk_engmyung  VARCHAR(200) NOT NULL DEFAULT '',
  sk_kwamok    VARCHAR(2)   NOT NULL DEFAULT '',
  sk_chcode    VARCHAR(10)  NOT NULL DEFAULT '',
  sk_mansung   VARCHAR(2)   NOT NULL DEFAULT '',
  sk_imperfect VARCHAR(2)   NOT NULL DEFAULT '',
  sk_etc1      VARCHAR(8)   NOT NULL DEFAULT '',
  KEY (sk_code, sk_ymd)
) DEFAULT CHARSET=utf8mb4;

-- Replacement diagnosis codes (vis_gubun 6): old code vis_vcode, new code vis_skcode
CREATE TABLE IF NOT EXISTS vcodeinsk (
  vis_vcode  VARCHAR(10) NOT NULL DEFAULT '',
  vis_skcode VARCHAR(10) NOT NULL DEFAULT '',
  vis_gubun  VARCHAR(2)  NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

-- Fee/drug codes (약수가): ys_jungji = suspension date or ''; ys_hmcode = section 2 + item 2
CREATE TABLE IF NOT EXISTS ys (
  ys_code   VARCHAR(10) NOT NULL DEFAULT '',
  ys_yakgu  VARCHAR(10) NOT NULL DEFAULT '',
  ys_hcode  VARCHAR(2)  NOT NULL DEFAULT '',
  ys_mcode  VARCHAR(2)  NOT NULL DEFAULT '',
  ys_hmcode VARCHAR(4)  NOT NULL DEFAULT '',
  ys_jungji VARCHAR(8)  NOT NULL DEFAULT '',
  KEY (ys_code)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS hys (
  ys_code   VARCHAR(10) NOT NULL DEFAULT '',
  ys_yakgu  VARCHAR(10) NOT NULL DEFAULT '',
  ys_hcode  VARCHAR(2)  NOT NULL DEFAULT '',
  ys_mcode  VARCHAR(2)  NOT NULL DEFAULT '',
  ys_hmcode VARCHAR(4)  NOT NULL DEFAULT '',
  ys_jungji VARCHAR(8)  NOT NULL DEFAULT '',
  KEY (ys_code)
) DEFAULT CHARSET=utf8mb4;

-- Claim code and name of a fee code from jk_ymd on (약식조)
CREATE TABLE IF NOT EXISTS jk (
  jk_code     VARCHAR(10)  NOT NULL DEFAULT '',
  jk_ymd      VARCHAR(8)   NOT NULL DEFAULT '',
  jk_ycode    VARCHAR(20)  NOT NULL DEFAULT '',
  jk_kormyung VARCHAR(200) NOT NULL DEFAULT '',
  KEY (jk_code, jk_ymd)
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS hjk (
  jk_code     VARCHAR(10)  NOT NULL DEFAULT '',
  jk_ymd      VARCHAR(8)   NOT NULL DEFAULT '',
  jk_ycode    VARCHAR(20)  NOT NULL DEFAULT '',
  jk_kormyung VARCHAR(200) NOT NULL DEFAULT '',
  KEY (jk_code, jk_ymd)
) DEFAULT CHARSET=utf8mb4;

-- yj / hyj: ys joined with jk (frm약수가조회 reads ys_* and jk_* columns from one name)
CREATE OR REPLACE VIEW yj AS
  SELECT ys.*, jk.jk_ymd, jk.jk_ycode, jk.jk_kormyung FROM ys INNER JOIN jk ON ys.ys_code = jk.jk_code;
CREATE OR REPLACE VIEW hyj AS
  SELECT hys.*, hjk.jk_ymd, hjk.jk_ycode, hjk.jk_kormyung FROM hys INNER JOIN hjk ON hys.ys_code = hjk.jk_code;

-- Ingredients (성분)
CREATE TABLE IF NOT EXISTS sung (
  sung_code  VARCHAR(20)  NOT NULL DEFAULT '',
  sung_myung VARCHAR(200) NOT NULL DEFAULT '',
  sung_yang  VARCHAR(20)  NOT NULL DEFAULT '',
  sung_danwi VARCHAR(20)  NOT NULL DEFAULT '',
  sung_dup   INT NOT NULL DEFAULT 0,
  KEY (sung_code)
) DEFAULT CHARSET=utf8mb4;

-- Drug prices (약가), several rows per code by ya_ymd
CREATE TABLE IF NOT EXISTS yakga (
  ya_code    VARCHAR(20)  NOT NULL DEFAULT '',
  ya_ymd     VARCHAR(8)   NOT NULL DEFAULT '',
  ya_myung   VARCHAR(200) NOT NULL DEFAULT '',
  ya_sungbun VARCHAR(200) NOT NULL DEFAULT '',
  ya_bunryu  VARCHAR(20)  NOT NULL DEFAULT '',
  ya_fixed   VARCHAR(20)  NOT NULL DEFAULT '',
  ya_danwi   VARCHAR(20)  NOT NULL DEFAULT '',
  ya_etc3    VARCHAR(50)  NOT NULL DEFAULT '',
  ya_site    VARCHAR(100) NOT NULL DEFAULT '',
  ya_bigub   VARCHAR(50)  NOT NULL DEFAULT '',
  KEY (ya_code, ya_ymd)
) DEFAULT CHARSET=utf8mb4;

-- Bundles (묶음)
CREATE TABLE IF NOT EXISTS mc (
  mc_code   VARCHAR(10)  NOT NULL DEFAULT '',
  mc_myung  VARCHAR(100) NOT NULL DEFAULT '',
  mc_hmcode VARCHAR(4)   NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS hmc (
  mc_code   VARCHAR(10)  NOT NULL DEFAULT '',
  mc_myung  VARCHAR(100) NOT NULL DEFAULT '',
  mc_hmcode VARCHAR(4)   NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

-- Acupoints (경혈): hy_index 0 single, 1 compound
CREATE TABLE IF NOT EXISTS hhy (
  hy_code      VARCHAR(20)  NOT NULL DEFAULT '',
  hy_myung     VARCHAR(100) NOT NULL DEFAULT '',
  hy_index     VARCHAR(1)   NOT NULL DEFAULT '0',
  hy_group     VARCHAR(2)   NOT NULL DEFAULT '',
  hy_groupname VARCHAR(50)  NOT NULL DEFAULT '',
  KEY (hy_code)
) DEFAULT CHARSET=utf8mb4;

-- Sub-points of a compound acupoint
CREATE TABLE IF NOT EXISTS hysk (
  hy_code   VARCHAR(20) NOT NULL DEFAULT '',
  hy_index  VARCHAR(1)  NOT NULL DEFAULT '1',
  hy_seq    INT NOT NULL DEFAULT 0,
  hy_skcode VARCHAR(20) NOT NULL DEFAULT '',
  KEY (hy_code)
) DEFAULT CHARSET=utf8mb4;

-- Links of a code to acupoints or diagnoses (yh_gubun A = fee code to acupoint; C, D, E groups)
CREATE TABLE IF NOT EXISTS hyh (
  yh_code     VARCHAR(20)  NOT NULL DEFAULT '',
  yh_gubun    VARCHAR(2)   NOT NULL DEFAULT '',
  yh_hcode    VARCHAR(20)  NOT NULL DEFAULT '',
  yh_ycode    VARCHAR(20)  NOT NULL DEFAULT '',
  yh_seq      INT NOT NULL DEFAULT 0,
  yh_kormyung VARCHAR(200) NOT NULL DEFAULT '',
  yh_hmyung   VARCHAR(200) NOT NULL DEFAULT '',
  KEY (yh_code, yh_gubun)
) DEFAULT CHARSET=utf8mb4;

-- Vaccination rounds per vaccine kind
CREATE TABLE IF NOT EXISTS irpckind (
  vcncode    VARCHAR(20)  NOT NULL DEFAULT '',
  vcntime    VARCHAR(2)   NOT NULL DEFAULT '',
  vcntmename VARCHAR(100) NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

-- Vaccine lots
CREATE TABLE IF NOT EXISTS irlotno (
  usrcode    VARCHAR(8)   NOT NULL DEFAULT '',
  lotno      VARCHAR(30)  NOT NULL DEFAULT '',
  vacode     VARCHAR(20)  NOT NULL DEFAULT '',
  vaname     VARCHAR(100) NOT NULL DEFAULT '',
  lopperid   VARCHAR(20)  NOT NULL DEFAULT '',
  vendorcode VARCHAR(20)  NOT NULL DEFAULT '',
  vendorname VARCHAR(100) NOT NULL DEFAULT '',
  unit       VARCHAR(20)  NOT NULL DEFAULT '',
  vcncode    VARCHAR(20)  NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

-- Pharmaceutical companies: sl_gubun 0 western, 1 oriental
CREATE TABLE IF NOT EXISTS sitelist (
  sl_code  VARCHAR(10)  NOT NULL DEFAULT '',
  sl_site  VARCHAR(100) NOT NULL DEFAULT '',
  sl_tel   VARCHAR(30)  NOT NULL DEFAULT '',
  sl_gubun VARCHAR(1)   NOT NULL DEFAULT '0'
) DEFAULT CHARSET=utf8mb4;

-- Suppliers: gm_yanghan Y western, H oriental
CREATE TABLE IF NOT EXISTS gm (
  gm_code    VARCHAR(10)  NOT NULL DEFAULT '',
  gm_myung   VARCHAR(100) NOT NULL DEFAULT '',
  gm_tel     VARCHAR(30)  NOT NULL DEFAULT '',
  gm_yanghan VARCHAR(1)   NOT NULL DEFAULT 'Y'
) DEFAULT CHARSET=utf8mb4;

-- Security codes (보장기호)
CREATE TABLE IF NOT EXISTS bo (
  bo_kiho  VARCHAR(20)  NOT NULL DEFAULT '',
  bo_myung VARCHAR(100) NOT NULL DEFAULT '',
  bo_juso  VARCHAR(200) NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

-- Workplaces and insurers (사업장기호)
CREATE TABLE IF NOT EXISTS jh (
  jh_saupkiho  VARCHAR(20)  NOT NULL DEFAULT '',
  jh_saupmyung VARCHAR(100) NOT NULL DEFAULT '',
  jh_yuhyung   VARCHAR(2)   NOT NULL DEFAULT '',
  jh_hal       VARCHAR(20)  NOT NULL DEFAULT '',
  jh_username  VARCHAR(50)  NOT NULL DEFAULT '',
  jh_fax       VARCHAR(30)  NOT NULL DEFAULT '',
  jh_etc1      VARCHAR(100) NOT NULL DEFAULT '',
  jh_etc2      VARCHAR(100) NOT NULL DEFAULT '',
  jh_etc3      VARCHAR(100) NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

-- Referring institutions and doctors (의뢰기관); dp_code 00 is never listed
CREATE TABLE IF NOT EXISTS dp (
  dp_code      VARCHAR(10)  NOT NULL DEFAULT '',
  dp_gubun     VARCHAR(2)   NOT NULL DEFAULT '',
  dp_yoyangkiho VARCHAR(20) NOT NULL DEFAULT '',
  dp_myung     VARCHAR(100) NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

-- DRG codes (read by the DrRepository stand-in)
CREATE TABLE IF NOT EXISTS sdr (
  sdr_code  VARCHAR(10)  NOT NULL DEFAULT '',
  sdr_myung VARCHAR(200) NOT NULL DEFAULT '',
  sdr_ycode VARCHAR(20)  NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

-- DRG reports (only created by clsSeek.DRGSearch; no column is read)
CREATE TABLE IF NOT EXISTS drgreport (
  drg_auto  INT NOT NULL AUTO_INCREMENT,
  drg_chart VARCHAR(10) NOT NULL DEFAULT '',
  drg_ibymd VARCHAR(8)  NOT NULL DEFAULT '',
  drg_code  VARCHAR(10) NOT NULL DEFAULT '',
  PRIMARY KEY (drg_auto)
) DEFAULT CHARSET=utf8mb4;

-- Promise codes of JnSearch (jn_gubun as clsSeek passes it: Val of the kind, so 3 not 03)
CREATE TABLE IF NOT EXISTS jin (
  jn_code  VARCHAR(10)  NOT NULL DEFAULT '',
  jn_gubun VARCHAR(2)   NOT NULL DEFAULT '',
  jn_myung VARCHAR(500) NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

-- Stock phrases (약속코드) by kind so_gubun 1..9, A..F; so_etc1 Y = oriental medicine
CREATE TABLE IF NOT EXISTS so (
  so_code  VARCHAR(10)   NOT NULL DEFAULT '',
  so_gubun VARCHAR(2)    NOT NULL DEFAULT '',
  so_name  VARCHAR(100)  NOT NULL DEFAULT '',
  so_myung VARCHAR(2000) NOT NULL DEFAULT '',
  so_etc1  VARCHAR(10)   NOT NULL DEFAULT '',
  KEY (so_gubun, so_code)
) DEFAULT CHARSET=utf8mb4;

-- Lot-number (지번) address book
CREATE TABLE IF NOT EXISTS pt (
  pt_post     VARCHAR(6)   NOT NULL DEFAULT '',
  pt_no       VARCHAR(10)  NOT NULL DEFAULT '',
  pt_myung    VARCHAR(100) NOT NULL DEFAULT '',
  pt_yakching VARCHAR(100) NOT NULL DEFAULT '',
  pt_ri       VARCHAR(100) NOT NULL DEFAULT '',
  pt_apt      VARCHAR(100) NOT NULL DEFAULT '',
  pt_doseo    VARCHAR(50)  NOT NULL DEFAULT '',
  KEY (pt_post)
) DEFAULT CHARSET=utf8mb4;

-- Admin base list: values by key and sub-key (the clsBaseList stand-in; REPLACE needs the key)
CREATE TABLE IF NOT EXISTS baselist (
  bl_key    VARCHAR(100) NOT NULL,
  bl_subkey VARCHAR(100) NOT NULL,
  bl_value  VARCHAR(2000) NOT NULL DEFAULT '',
  PRIMARY KEY (bl_key, bl_subkey)
) DEFAULT CHARSET=utf8mb4;

-- usf_bsh_latestdata(chart, startymd, ibymd): jinchal|bscode of the admission (chart, ibymd) in
-- force on startymd: the latest bsh row dated on or before startymd, else the it row itself.
-- usf_bsh_conv(kind, data): the jinchal or bscode part of such a text ('' when there is none).
DELIMITER //
CREATE OR REPLACE FUNCTION usf_bsh_latestdata(p_chart VARCHAR(10), p_startymd VARCHAR(8), p_ibymd VARCHAR(8))
RETURNS VARCHAR(100) CHARSET utf8mb4
READS SQL DATA
BEGIN
  DECLARE v VARCHAR(100) DEFAULT NULL;
  SELECT CONCAT(bsh_jinchal, '|', bsh_bscode) INTO v FROM bsh
   WHERE bsh_chart = p_chart AND bsh_ibymd = p_ibymd AND bsh_ymd <= p_startymd
   ORDER BY bsh_ymd DESC, bsh_auto DESC LIMIT 1;
  IF v IS NULL THEN
    SELECT CONCAT(it_jinchal, '|', it_bscode) INTO v FROM it
     WHERE it_chart = p_chart AND it_ibymd = p_ibymd
     ORDER BY it_auto DESC LIMIT 1;
  END IF;
  RETURN v;
END //

CREATE OR REPLACE FUNCTION usf_bsh_conv(p_kind VARCHAR(20), p_data VARCHAR(100))
RETURNS VARCHAR(100) CHARSET utf8mb4
DETERMINISTIC
BEGIN
  IF p_data IS NULL THEN
    RETURN '';
  END IF;
  CASE p_kind
    WHEN 'jinchal' THEN RETURN SUBSTRING_INDEX(p_data, '|', 1);
    WHEN 'bscode' THEN RETURN SUBSTRING_INDEX(SUBSTRING_INDEX(p_data, '|', 2), '|', -1);
    ELSE RETURN '';
  END CASE;
END //
DELIMITER ;

-- ============================================================================================
-- Per-branch databases: JinryoDir & saup (jinryo01) and MisDir & saup (mis01)
-- ============================================================================================
CREATE DATABASE IF NOT EXISTS jinryo01 CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE jinryo01;

-- Visits of a month: template of jr<yyyyMM> (and JR<yyyyMM>, CJR<yyyyMM>); jr_weibgu 1 in, 2 out
CREATE TABLE IF NOT EXISTS jr000000 (
  jr_auto     INT NOT NULL AUTO_INCREMENT,
  jr_chart    VARCHAR(10) NOT NULL DEFAULT '',
  jr_ymd      VARCHAR(8)  NOT NULL DEFAULT '',
  jr_weibgu   VARCHAR(1)  NOT NULL DEFAULT '',
  jr_yuhyung  VARCHAR(2)  NOT NULL DEFAULT '',
  jr_jinchal  VARCHAR(10) NOT NULL DEFAULT '',
  jr_suname   VARCHAR(50) NOT NULL DEFAULT '',
  jr_jumin    VARCHAR(64) NOT NULL DEFAULT '',
  jr_birthday VARCHAR(8)  NOT NULL DEFAULT '',
  jr_sex      VARCHAR(2)  NOT NULL DEFAULT '',
  jr_piboname VARCHAR(50) NOT NULL DEFAULT '',
  jr_jongbl   VARCHAR(10) NOT NULL DEFAULT '',
  jr_saupkiho VARCHAR(20) NOT NULL DEFAULT '',
  jr_jungno   VARCHAR(30) NOT NULL DEFAULT '',
  jr_enctype  VARCHAR(2)  NOT NULL DEFAULT '',
  PRIMARY KEY (jr_auto),
  KEY (jr_chart, jr_ymd)
) DEFAULT CHARSET=utf8mb4;

-- Diagnoses of a month: template of js<yyyyMM>; js_dd = day of js_ymd, js_symd = onset date,
-- js_etc4 = diagnosis name as written
CREATE TABLE IF NOT EXISTS js000000 (
  js_auto        INT NOT NULL AUTO_INCREMENT,
  js_jrauto      INT NOT NULL DEFAULT 0,
  js_saup        VARCHAR(2)   NOT NULL DEFAULT '',
  js_chart       VARCHAR(10)  NOT NULL DEFAULT '',
  js_weibgu      VARCHAR(1)   NOT NULL DEFAULT '',
  js_yuhyung     VARCHAR(2)   NOT NULL DEFAULT '',
  js_ymd         VARCHAR(8)   NOT NULL DEFAULT '',
  js_dd          VARCHAR(2)   NOT NULL DEFAULT '',
  js_jinchal     VARCHAR(10)  NOT NULL DEFAULT '',
  js_dup         INT NOT NULL DEFAULT 0,
  js_skcode      VARCHAR(10)  NOT NULL DEFAULT '',
  js_symd        VARCHAR(8)   NOT NULL DEFAULT '',
  js_part        VARCHAR(2)   NOT NULL DEFAULT '',
  js_kwamok      VARCHAR(2)   NOT NULL DEFAULT '',
  js_result      VARCHAR(2)   NOT NULL DEFAULT '',
  js_sanghae     VARCHAR(2)   NOT NULL DEFAULT '',
  js_specialcode VARCHAR(10)  NOT NULL DEFAULT '',
  js_username    VARCHAR(50)  NOT NULL DEFAULT '',
  js_etc1        VARCHAR(100) NOT NULL DEFAULT '',
  js_etc2        VARCHAR(100) NOT NULL DEFAULT '',
  js_etc3        VARCHAR(100) NOT NULL DEFAULT '',
  js_etc4        VARCHAR(200) NOT NULL DEFAULT '',
  js_etc5        VARCHAR(100) NOT NULL DEFAULT '',
  js_etc6        VARCHAR(100) NOT NULL DEFAULT '',
  js_etc7        VARCHAR(100) NOT NULL DEFAULT '',
  js_etc8        VARCHAR(100) NOT NULL DEFAULT '',
  js_etc9        VARCHAR(100) NOT NULL DEFAULT '',
  js_etc10       VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (js_auto),
  KEY (js_chart, js_ymd)
) DEFAULT CHARSET=utf8mb4;

-- Prescribed items of a month: template of jy<yyyyMM> (read by the JyRepository stand-in for the
-- self-medication list; jy_selfmed Y)
CREATE TABLE IF NOT EXISTS jy000000 (
  jy_auto    INT NOT NULL AUTO_INCREMENT,
  jy_chart   VARCHAR(10)  NOT NULL DEFAULT '',
  jy_weibgu  VARCHAR(1)   NOT NULL DEFAULT '',
  jy_ymd     VARCHAR(8)   NOT NULL DEFAULT '',
  jy_code    VARCHAR(20)  NOT NULL DEFAULT '',
  jy_myung   VARCHAR(200) NOT NULL DEFAULT '',
  jy_qty     DOUBLE NOT NULL DEFAULT 0,
  jy_cnt     INT NOT NULL DEFAULT 0,
  jy_days    INT NOT NULL DEFAULT 0,
  jy_selfmed VARCHAR(1)   NOT NULL DEFAULT '',
  PRIMARY KEY (jy_auto),
  KEY (jy_chart, jy_ymd)
) DEFAULT CHARSET=utf8mb4;

-- Claimed patients (ChungGuGi.ListShow; the host names the database and the table, e.g.
-- jinryo01.gi202401): template gi000000
CREATE TABLE IF NOT EXISTS gi000000 (
  gi_chart   VARCHAR(10) NOT NULL DEFAULT '',
  gi_suname  VARCHAR(50) NOT NULL DEFAULT '',
  gi_yuhyung VARCHAR(2)  NOT NULL DEFAULT '',
  gi_weibgu  VARCHAR(1)  NOT NULL DEFAULT '',
  gi_inymd   VARCHAR(8)  NOT NULL DEFAULT '',
  gi_ibymd   VARCHAR(8)  NOT NULL DEFAULT '',
  gi_chymd   VARCHAR(8)  NOT NULL DEFAULT '',
  gi_teymd   VARCHAR(8)  NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE DATABASE IF NOT EXISTS mis01 CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE mis01;
CREATE TABLE IF NOT EXISTS jr000000 LIKE jinryo01.jr000000;
CREATE TABLE IF NOT EXISTS js000000 LIKE jinryo01.js000000;
CREATE TABLE IF NOT EXISTS jy000000 LIKE jinryo01.jy000000;
CREATE TABLE IF NOT EXISTS gi000000 LIKE jinryo01.gi000000;

-- ============================================================================================
-- emr: medical-record dictionary and forms
-- ============================================================================================
CREATE DATABASE IF NOT EXISTS emr CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE emr;

CREATE TABLE IF NOT EXISTS mrdic (
  mrd_code VARCHAR(10)  NOT NULL DEFAULT '',
  mrd_name VARCHAR(200) NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS mrform (
  mrf_code VARCHAR(10)  NOT NULL DEFAULT '',
  mrf_name VARCHAR(200) NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

-- ============================================================================================
-- post: road addresses, one table per sido code of AddressSearchController (post5<sido>);
-- the road-address search stand-in (ConvenientLib AddressSearcher) reads all post5* tables
-- ============================================================================================
CREATE DATABASE IF NOT EXISTS post CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE post;

CREATE TABLE IF NOT EXISTS post510 (
  pt_post     VARCHAR(6)   NOT NULL DEFAULT '',
  pt_seq      VARCHAR(10)  NOT NULL DEFAULT '',
  pt_myung    VARCHAR(100) NOT NULL DEFAULT '',
  pt_yakching VARCHAR(100) NOT NULL DEFAULT '',
  pt_doro     VARCHAR(100) NOT NULL DEFAULT '',
  pt_bunji    VARCHAR(20)  NOT NULL DEFAULT '',
  pt_dong     VARCHAR(50)  NOT NULL DEFAULT '',
  pt_apt      VARCHAR(100) NOT NULL DEFAULT '',
  pt_juso     VARCHAR(300) NOT NULL DEFAULT '',
  KEY (pt_post)
) DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS post520 LIKE post510;
CREATE TABLE IF NOT EXISTS post530 LIKE post510;
CREATE TABLE IF NOT EXISTS post531 LIKE post510;
CREATE TABLE IF NOT EXISTS post532 LIKE post510;
CREATE TABLE IF NOT EXISTS post533 LIKE post510;
CREATE TABLE IF NOT EXISTS post540 LIKE post510;
CREATE TABLE IF NOT EXISTS post541 LIKE post510;
CREATE TABLE IF NOT EXISTS post550 LIKE post510;
CREATE TABLE IF NOT EXISTS post551 LIKE post510;
CREATE TABLE IF NOT EXISTS post552 LIKE post510;
CREATE TABLE IF NOT EXISTS post560 LIKE post510;
CREATE TABLE IF NOT EXISTS post561 LIKE post510;
CREATE TABLE IF NOT EXISTS post562 LIKE post510;
CREATE TABLE IF NOT EXISTS post563 LIKE post510;
CREATE TABLE IF NOT EXISTS post570 LIKE post510;
CREATE TABLE IF NOT EXISTS post571 LIKE post510;

-- ============================================================================================
-- manual: the central server database of clsMyCon (queries come from the caller)
-- ============================================================================================
CREATE DATABASE IF NOT EXISTS manual CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE manual;
-- inquiries sent by FrmAdditionalServiceRequest
CREATE TABLE IF NOT EXISTS as_request (
  as_no INT NOT NULL AUTO_INCREMENT,
  as_date DATETIME NOT NULL,
  as_userid VARCHAR(20) NOT NULL DEFAULT '',
  as_hospital VARCHAR(100) NOT NULL DEFAULT '',
  as_name VARCHAR(50) NOT NULL DEFAULT '',
  as_tel VARCHAR(30) NOT NULL DEFAULT '',
  as_items TEXT NOT NULL,
  as_memo TEXT NOT NULL,
  PRIMARY KEY (as_no)
);

-- ============================================================================================
-- cs2002: hard-coded in the subquery of frm인적사항조회 (dead code); same bh as the main database
-- ============================================================================================
CREATE DATABASE IF NOT EXISTS cs2002 CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE cs2002;
CREATE TABLE IF NOT EXISTS bh LIKE clinic.bh;
