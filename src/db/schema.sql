-- WelreNo's tables (PostgreSQL). Column names follow the program's SQL.
CREATE TABLE TANTO (KAISYA integer NOT NULL, CD integer NOT NULL, NM varchar(40), PASSWORD integer NOT NULL DEFAULT 0,
  TLEVEL integer NOT NULL DEFAULT 0, PRIMARY KEY (KAISYA, CD));
CREATE TABLE TENPO (KAISYA integer NOT NULL, CD integer NOT NULL, NM varchar(40), PRIMARY KEY (KAISYA, CD));
CREATE TABLE MAKER (KAISYA integer NOT NULL, CD integer NOT NULL, NM varchar(40), PRIMARY KEY (KAISYA, CD));
CREATE TABLE SIIRE (KAISYA integer NOT NULL, CD integer NOT NULL, NM varchar(40), PRIMARY KEY (KAISYA, CD));
CREATE TABLE BUMON (KAISYA integer NOT NULL, CD integer NOT NULL, NM varchar(40), GRUP integer, PRIMARY KEY (KAISYA, CD));
-- その他名: names and switches by MAIN and SUB (999-48 VALUE2 is the two-digit JAN header).
CREATE TABLE SNAME (KAISYA integer NOT NULL, MAIN integer NOT NULL, SUB integer NOT NULL, NM varchar(40),
  VALUE1 numeric(12,2) NOT NULL DEFAULT 0, VALUE2 numeric(12,2) NOT NULL DEFAULT 0, PRIMARY KEY (KAISYA, MAIN, SUB));
-- HASU (端数処理): 1 切り捨て, 2 切り上げ, 4 四捨五入.
CREATE TABLE SYSTM (KAISYA integer NOT NULL PRIMARY KEY, HASU integer NOT NULL DEFAULT 0);
-- RITU1 is in force until ZDATE (yyyyMMdd, 0 = no change date), RITU2 from ZDATE on.
CREATE TABLE TAXMF (KAISYA integer NOT NULL, CD integer NOT NULL, ZDATE integer NOT NULL DEFAULT 0,
  RITU1 numeric(5,2) NOT NULL DEFAULT 0, RITU2 numeric(5,2) NOT NULL DEFAULT 0, PRIMARY KEY (KAISYA, CD));
-- URITAX 2 = no tax; TAXNO1 is the product's tax number in TAXMF.
CREATE TABLE SYOHN (KAISYA integer NOT NULL, CD bigint NOT NULL, TENPO integer NOT NULL DEFAULT 0,
  CLASS integer NOT NULL DEFAULT 0, TAXNO1 integer NOT NULL DEFAULT 1, URITAX integer NOT NULL DEFAULT 0,
  SIIRE integer, HINBAN varchar(15), SIZENO integer, SSIZE varchar(15), DELDATE integer NOT NULL DEFAULT 0,
  PRIMARY KEY (KAISYA, CD));
-- Tag data: HDATE is the issue date (yyyyMMdd), 0 until issued.
CREATE TABLE TAGTR (
  KAISYA integer NOT NULL, S_DATE integer NOT NULL, TENPO integer NOT NULL, DENPNO integer NOT NULL,
  KUBN integer NOT NULL, SIIRE integer NOT NULL, DENP integer NOT NULL, SEQ integer NOT NULL,
  GYO integer NOT NULL, MGYO integer NOT NULL,
  LABELNO integer, HDATE integer NOT NULL DEFAULT 0, KOSU integer, HKOSU integer, HINBAN varchar(15),
  JAN bigint, JANNM varchar(50), COLONO integer, COLONM varchar(15), SIZENO integer, SIZENM varchar(15),
  UKINS integer, UKIN integer, DKINS integer, DKIN integer, TEIKA integer, BUMON integer, BUMONNM varchar(20),
  MAKER integer, HINKUBNNM varchar(30), CM1 integer, CM2 integer, ITAK integer, NDATE integer, KISETU integer,
  TANTO integer, MEMO1 varchar(40), MEMO2 varchar(40), TNMTNO integer, PGMID varchar(10),
  PRIMARY KEY (KAISYA, S_DATE, TENPO, DENPNO, KUBN, SIIRE, DENP, SEQ, GYO, MGYO));
