-- Stand-in for the ORCA receipt system's PostgreSQL database (ORCA itself is not rebuilt): only the
-- tables and columns that the program's SQL reads, with sample data. Two patients: 12345 with a finished
-- stay over three months that changes ward fee mid-stay, an earlier stay and a stay still open; 23456
-- with one finished stay. tbl_syskanri holds the masters: 1005 departments, 1010 doctors, 5000 wards.

CREATE TABLE tbl_syskanri (kanricd varchar(4), kbncd varchar(8), kanritbl varchar(100));
CREATE TABLE tbl_ptnum (ptid bigint, ptnum varchar(20));
CREATE TABLE tbl_ptinf (ptid bigint, name varchar(50), kananame varchar(50), birthday char(8), sex char(1),
    home_adrs varchar(200), home_tel1 varchar(15));
CREATE TABLE tbl_ptnyuinrrk (ptid bigint, rrknum integer, rrkedanum integer, btunum varchar(2), shokaikbn char(1),
    shonum char(1), nyuinka varchar(2), nyuinymd char(8), taiinymd char(8));
CREATE TABLE tbl_ptbyomei (ptid bigint, sryka varchar(2), byomei varchar(100), syubyoflg char(1), sryymd char(8),
    tenkikbn char(1), tenkiymd char(8));
CREATE TABLE tbl_tensu (srycd varchar(9), name varchar(100), yukostymd char(8), yukoedymd char(8));
CREATE TABLE tbl_nyuinact (ptid bigint, nyugaikbn char(1), sryka varchar(2), sryym char(6), zainum integer,
    srykbn varchar(2), srycd1 varchar(9), srysuryo1 numeric, srykaisu1 integer);
CREATE TABLE tbl_nyuinacct (ptid bigint, nyugaikbn char(1), sryka varchar(2), sryym char(6), zainum integer,
    zaiskbkbn char(1), zaiten integer, zaikaisu integer,
    day_1 smallint DEFAULT 0,
    day_2 smallint DEFAULT 0,
    day_3 smallint DEFAULT 0,
    day_4 smallint DEFAULT 0,
    day_5 smallint DEFAULT 0,
    day_6 smallint DEFAULT 0,
    day_7 smallint DEFAULT 0,
    day_8 smallint DEFAULT 0,
    day_9 smallint DEFAULT 0,
    day_10 smallint DEFAULT 0,
    day_11 smallint DEFAULT 0,
    day_12 smallint DEFAULT 0,
    day_13 smallint DEFAULT 0,
    day_14 smallint DEFAULT 0,
    day_15 smallint DEFAULT 0,
    day_16 smallint DEFAULT 0,
    day_17 smallint DEFAULT 0,
    day_18 smallint DEFAULT 0,
    day_19 smallint DEFAULT 0,
    day_20 smallint DEFAULT 0,
    day_21 smallint DEFAULT 0,
    day_22 smallint DEFAULT 0,
    day_23 smallint DEFAULT 0,
    day_24 smallint DEFAULT 0,
    day_25 smallint DEFAULT 0,
    day_26 smallint DEFAULT 0,
    day_27 smallint DEFAULT 0,
    day_28 smallint DEFAULT 0,
    day_29 smallint DEFAULT 0,
    day_30 smallint DEFAULT 0,
    day_31 smallint DEFAULT 0);

INSERT INTO tbl_syskanri VALUES ('1005', '01', '内科'), ('1005', '05', '整形外科'),
    ('1010', '10001', '山田 一郎'), ('1010', '10002', '佐藤 花子'),
    ('5000', '01', '一般病棟'), ('5000', '02', '地域包括ケア病棟');

INSERT INTO tbl_ptnum VALUES (1001, '12345'), (1002, '23456');
INSERT INTO tbl_ptinf VALUES
    (1001, '山田 太郎', 'ヤマダ タロウ', '19750401', '1', '東京都文京区本駒込二丁目28番16号', '03-1234-5678'),
    (1002, '鈴木 花子', 'スズキ ハナコ', '19880512', '2', '大阪府大阪市北区梅田一丁目1番', '06-1111-2222');

-- rrkedanum 2 is a superseded edit of the same stay, which the program leaves out
INSERT INTO tbl_ptnyuinrrk VALUES
    (1001, 3, 1, '01', '2', '0', '01', '20261025', '20261205'),
    (1001, 3, 2, '01', '2', '0', '01', '20261025', '20261130'),
    (1001, 2, 1, '01', '1', '1', '01', '20250401', '20250420'),
    (1001, 4, 1, '02', '2', '0', '05', '20261210', ''),
    (1002, 1, 1, '02', '1', '1', '05', '20261101', '20261110');

INSERT INTO tbl_ptbyomei VALUES
    (1001, '01', '肺炎', '1', '20261025', '1', '20261205'),
    (1001, '01', '高血圧症', '0', '20250401', '', ''),
    (1001, '01', '２型糖尿病', '0', '20261025', '', ''),
    (1002, '05', '大腿骨頸部骨折', '1', '20261101', '4', '20261110');

-- 190117710 had another name before 2024/06; 97 is a meal charge, not a ward fee
INSERT INTO tbl_tensu VALUES
    ('190117710', '急性期一般入院料１（旧）', '20220401', '20240531'),
    ('190117710', '一般病棟入院基本料（急性期一般入院料１）', '20240601', '99999999'),
    ('190196710', '地域包括ケア病棟入院料１', '20240601', '99999999'),
    ('197000470', '入院時食事療養（Ｉ）', '20240601', '99999999');

INSERT INTO tbl_nyuinacct (ptid, nyugaikbn, sryka, sryym, zainum, zaiskbkbn, zaiten, zaikaisu, day_25,day_26,day_27,day_28,day_29,day_30,day_31) VALUES (1001, '1', '01', '202610', 1, '1', 1591, 7, 1,1,1,1,1,1,1);
INSERT INTO tbl_nyuinact (ptid, nyugaikbn, sryka, sryym, zainum, srykbn, srycd1, srysuryo1, srykaisu1) VALUES (1001, '1', '01', '202610', 1, '90', '190117710', 1, 1);
INSERT INTO tbl_nyuinacct (ptid, nyugaikbn, sryka, sryym, zainum, zaiskbkbn, zaiten, zaikaisu, day_1,day_2,day_3,day_4,day_5,day_6,day_7,day_8,day_9,day_10,day_11,day_12,day_13,day_14,day_15) VALUES (1001, '1', '01', '202611', 1, '1', 1591, 15, 1,1,1,1,1,1,1,1,1,1,1,1,1,1,1);
INSERT INTO tbl_nyuinact (ptid, nyugaikbn, sryka, sryym, zainum, srykbn, srycd1, srysuryo1, srykaisu1) VALUES (1001, '1', '01', '202611', 1, '90', '190117710', 1, 1);
INSERT INTO tbl_nyuinacct (ptid, nyugaikbn, sryka, sryym, zainum, zaiskbkbn, zaiten, zaikaisu, day_16,day_17,day_18,day_19,day_20,day_21,day_22,day_23,day_24,day_25,day_26,day_27,day_28,day_29,day_30) VALUES (1001, '1', '01', '202611', 2, '1', 2809, 15, 1,1,1,1,1,1,1,1,1,1,1,1,1,1,1);
INSERT INTO tbl_nyuinact (ptid, nyugaikbn, sryka, sryym, zainum, srykbn, srycd1, srysuryo1, srykaisu1) VALUES (1001, '1', '01', '202611', 2, '90', '190196710', 1, 1);
INSERT INTO tbl_nyuinacct (ptid, nyugaikbn, sryka, sryym, zainum, zaiskbkbn, zaiten, zaikaisu, day_1,day_2,day_3,day_4,day_5,day_6,day_7,day_8,day_9,day_10,day_11,day_12,day_13,day_14,day_15,day_16,day_17,day_18,day_19,day_20,day_21,day_22,day_23,day_24,day_25,day_26,day_27,day_28,day_29,day_30) VALUES (1001, '1', '01', '202611', 3, '1', 64, 30, 1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1);
INSERT INTO tbl_nyuinact (ptid, nyugaikbn, sryka, sryym, zainum, srykbn, srycd1, srysuryo1, srykaisu1) VALUES (1001, '1', '01', '202611', 3, '97', '197000470', 1, 1);
INSERT INTO tbl_nyuinacct (ptid, nyugaikbn, sryka, sryym, zainum, zaiskbkbn, zaiten, zaikaisu, day_1,day_2,day_3,day_4,day_5) VALUES (1001, '1', '01', '202612', 1, '1', 2809, 5, 1,1,1,1,1);
INSERT INTO tbl_nyuinact (ptid, nyugaikbn, sryka, sryym, zainum, srykbn, srycd1, srysuryo1, srykaisu1) VALUES (1001, '1', '01', '202612', 1, '90', '190196710', 1, 1);
INSERT INTO tbl_nyuinacct (ptid, nyugaikbn, sryka, sryym, zainum, zaiskbkbn, zaiten, zaikaisu, day_1,day_2,day_3,day_4,day_5,day_6,day_7,day_8,day_9,day_10,day_11,day_12,day_13,day_14,day_15,day_16,day_17,day_18,day_19,day_20) VALUES (1001, '1', '01', '202504', 1, '1', 1591, 20, 1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1);
INSERT INTO tbl_nyuinact (ptid, nyugaikbn, sryka, sryym, zainum, srykbn, srycd1, srysuryo1, srykaisu1) VALUES (1001, '1', '01', '202504', 1, '90', '190117710', 1, 1);
INSERT INTO tbl_nyuinacct (ptid, nyugaikbn, sryka, sryym, zainum, zaiskbkbn, zaiten, zaikaisu, day_1,day_2,day_3,day_4,day_5,day_6,day_7,day_8,day_9,day_10) VALUES (1002, '1', '05', '202611', 1, '1', 2809, 10, 1,1,1,1,1,1,1,1,1,1);
INSERT INTO tbl_nyuinact (ptid, nyugaikbn, sryka, sryym, zainum, srykbn, srycd1, srysuryo1, srykaisu1) VALUES (1002, '1', '05', '202611', 1, '90', '190196710', 1, 1);
