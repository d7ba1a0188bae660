-- Tables made on demand by modCommon.TableCreate (embedded in cspCommon.dll): each "-- [key]" section is one statement, {db} and {table} are replaced.
-- [jr] jrYYYYMM in jinryoNN / hjinryoNN: the month's finished visits (templates "jinryo" and "hjinryo")
CREATE TABLE IF NOT EXISTS `{db}`.`{table}` (
  jr_saup VARCHAR(2) NOT NULL DEFAULT '',
  jr_weibgu VARCHAR(1) NOT NULL DEFAULT '2',
  jr_ymd VARCHAR(8) NOT NULL DEFAULT '',
  jr_dd VARCHAR(2) NOT NULL DEFAULT '',
  jr_chart VARCHAR(8) NOT NULL DEFAULT '',
  jr_jumin VARCHAR(14) NOT NULL DEFAULT '',
  jr_suname VARCHAR(30) NOT NULL DEFAULT '',
  jr_sex VARCHAR(2) NOT NULL DEFAULT '',
  jr_age VARCHAR(5) NOT NULL DEFAULT '',
  jr_yuhyung VARCHAR(2) NOT NULL DEFAULT '',
  jr_jinchal VARCHAR(2) NOT NULL DEFAULT '',
  jr_chojae VARCHAR(1) NOT NULL DEFAULT '',
  jr_caltext VARCHAR(20) NOT NULL DEFAULT '',
  jr_chktime VARCHAR(1) NOT NULL DEFAULT '0',
  jr_dc VARCHAR(1) NOT NULL DEFAULT '0',
  jr_indate VARCHAR(14) NOT NULL DEFAULT '',
  jr_time VARCHAR(6) NOT NULL DEFAULT '',
  jr_jy VARCHAR(1) NOT NULL DEFAULT '',
  jr_etc21 VARCHAR(50) NOT NULL DEFAULT '',
  jr_med VARCHAR(1) NOT NULL DEFAULT '0',
  jr_inj VARCHAR(1) NOT NULL DEFAULT '0',
  jr_lab VARCHAR(1) NOT NULL DEFAULT '0',
  jr_xray VARCHAR(1) NOT NULL DEFAULT '0',
  jr_pt VARCHAR(1) NOT NULL DEFAULT '0'
) DEFAULT CHARSET=utf8mb4;
-- [sn] snYYYY in cs2002: the year's completed payments
CREATE TABLE IF NOT EXISTS `{db}`.`{table}` (
  sn_chart VARCHAR(8) NOT NULL DEFAULT '',
  sn_ymd VARCHAR(8) NOT NULL DEFAULT '',
  sn_yuhyung VARCHAR(2) NOT NULL DEFAULT '',
  sn_jinchal VARCHAR(2) NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;
-- [nso] nursing records
CREATE TABLE IF NOT EXISTS `{db}`.`{table}` (
  nso_auto INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  nso_ymd VARCHAR(8) NOT NULL DEFAULT '',
  nso_chart VARCHAR(8) NOT NULL DEFAULT '',
  nso_code VARCHAR(10) NOT NULL DEFAULT '',
  nso_neyong TEXT NOT NULL DEFAULT '',
  nso_dc VARCHAR(1) NOT NULL DEFAULT '0',
  nso_indate VARCHAR(14) NOT NULL DEFAULT '',
  nso_inuser VARCHAR(20) NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;
-- [nsologs] changes of the nursing records
CREATE TABLE IF NOT EXISTS `{db}`.`{table}` (
  nsl_auto INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  nsl_nsoauto INT NOT NULL DEFAULT 0,
  nsl_neyong TEXT NOT NULL DEFAULT '',
  nsl_indate VARCHAR(14) NOT NULL DEFAULT '',
  nsl_inuser VARCHAR(20) NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;
