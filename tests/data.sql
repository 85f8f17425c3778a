-- The rows the tests start from (company 1; the shipped settings name store 1, terminal 1, staff 1).
TRUNCATE TANTO, TENPO, MAKER, SIIRE, BUMON, SNAME, SYSTM, TAXMF, SYOHN, TAGTR;
INSERT INTO TANTO (KAISYA, CD, NM, PASSWORD, TLEVEL) VALUES (1, 1, '山田', 0, 3), (1, 42, '佐藤', 0, 1), (1, 77, '鈴木', 1234, 2);
INSERT INTO TENPO VALUES (1, 1, '本店'), (1, 2, '駅前店');
INSERT INTO MAKER VALUES (1, 10, 'メーカーA'), (1, 20, 'メーカーB');
INSERT INTO SIIRE VALUES (1, 500, '仕入先X'), (1, 600, '仕入先Y');
INSERT INTO BUMON VALUES (1, 12, '衣料', 3);
INSERT INTO SNAME (KAISYA, MAIN, SUB, NM, VALUE1, VALUE2) VALUES (1, 999, 48, 'JAN2段目', 0, 29),
  (1, 98, 1, 'セール', 0, 0), (1, 3, 2, '春夏', 0, 0), (1, 6, 3, 'M', 0, 0), (1, 6, 4, 'L', 0, 0), (1, 8, 5, '赤', 0, 0);
INSERT INTO SYSTM VALUES (1, 4);
INSERT INTO TAXMF VALUES (1, 1, 20191001, 8, 10), (1, 2, 0, 8, 8);
INSERT INTO SYOHN (KAISYA, CD, TENPO, CLASS, TAXNO1, URITAX, SIIRE, HINBAN, SIZENO, SSIZE) VALUES
  (1, 4912345678904, 1, 7, 1, 0, 500, 'AB-1', 3, 'M'), (1, 4912345678911, 1, 7, 1, 0, 500, 'AB-1', 4, 'L'),
  (1, 4900000000017, 2, 5, 2, 2, 600, 'O''NEIL', 0, '');
-- DENPNO 36 is 仕入 (the data kind the settings start with), 33 発注; HDATE > 0 is issued.
INSERT INTO TAGTR (KAISYA, S_DATE, TENPO, DENPNO, KUBN, SIIRE, DENP, SEQ, GYO, MGYO, LABELNO, HDATE, KOSU, HKOSU,
  HINBAN, JAN, JANNM, COLONO, COLONM, SIZENO, SIZENM, UKINS, UKIN, DKINS, DKIN, TEIKA, BUMON, BUMONNM, MAKER, HINKUBNNM,
  CM1, CM2, ITAK, NDATE, KISETU, TANTO, MEMO1, MEMO2) VALUES
  (1, 20240501, 1, 36, 1, 500, 1001, 1, 1, 0, 1, 0, 2, 0, 'AB-1', 4912345678904, '綿シャツ', 5, '赤', 3, 'M',
   1980, 1800, 990, 900, 2200, 12, '衣料', 10, 'メーカーA', 1, 0, 0, 20240510, 2, 1, 'メモ', ''),
  (1, 20240501, 1, 36, 1, 500, 1001, 1, 2, 0, 1, 0, 1, 0, 'AB-1', 4912345678911, '綿シャツ', 5, '赤', 4, 'L',
   1980, 1800, 990, 900, 2200, 12, '衣料', 10, 'メーカーA', 0, 0, 0, 20240510, 2, 1, '', ''),
  (1, 20240502, 2, 36, 1, 600, 1002, 2, 1, 0, 2, 0, 3, 0, 'O''NEIL', 4900000000017, 'ジーンズ', 0, '', 0, '',
   5500, 5000, 3300, 3000, 6000, 12, '衣料', 20, 'メーカーB', 0, 0, 0, 20240512, 0, 1, '', ''),
  (1, 20240503, 1, 36, 1, 600, 1003, 3, 1, 0, 1, 0, 1, 0, 'ZZ-9', 4999999999994, '未登録品', 0, '', 0, '',
   1100, 1000, 550, 500, 1100, 12, '衣料', 20, 'メーカーB', 0, 0, 0, 20240513, 0, 1, '', ''),
  (1, 20240504, 1, 33, 1, 500, 1004, 4, 1, 0, 1, 0, 1, 0, 'AB-1', 4912345678904, '綿シャツ', 5, '赤', 3, 'M',
   1980, 1800, 990, 900, 2200, 12, '衣料', 10, 'メーカーA', 0, 0, 0, 20240514, 2, 1, '', ''),
  (1, 20240401, 1, 36, 1, 500, 999, 5, 1, 0, 1, 20240410, 1, 1, 'AB-1', 4912345678904, '綿シャツ', 5, '赤', 3, 'M',
   1980, 1800, 990, 900, 2200, 12, '衣料', 10, 'メーカーA', 0, 0, 0, 20240402, 2, 1, '', '');
