-- Stand-in for ORCA's database (the host system can't be had here): only the tables and
-- columns that the program reads and writes, with a few sample drugs.

CREATE TABLE tbl_tensu (
    srycd char(9) NOT NULL,
    name varchar(200),
    kananame varchar(200),
    ten numeric(11,2),
    taniname varchar(24),
    madokukbn numeric(1),
    ykzkbn numeric(1),
    yakkakjncd char(12),
    yukoedymd char(8)
);

CREATE TABLE tbl_tensuplus2 (
    srycd char(9) PRIMARY KEY,
    chokinissu numeric(3),
    chokikigen char(8),
    chokierr numeric(1),
    touyokgnage1 char(2), touyojgnage1 char(2), touyoryo11 numeric(9,5), touyoryo21 numeric(9,5),
    touyokgnage2 char(2), touyojgnage2 char(2), touyoryo12 numeric(9,5), touyoryo22 numeric(9,5),
    touyokgnage3 char(2), touyojgnage3 char(2), touyoryo13 numeric(9,5), touyoryo23 numeric(9,5),
    touyokgnage4 char(2), touyojgnage4 char(2), touyoryo14 numeric(9,5), touyoryo24 numeric(9,5),
    touyokgnage5 char(2), touyojgnage5 char(2), touyoryo15 numeric(9,5), touyoryo25 numeric(9,5),
    touyokgnage6 char(2), touyojgnage6 char(2), touyoryo16 numeric(9,5), touyoryo26 numeric(9,5),
    touyokgnage7 char(2), touyojgnage7 char(2), touyoryo17 numeric(9,5), touyoryo27 numeric(9,5),
    touyokgnage8 char(2), touyojgnage8 char(2), touyoryo18 numeric(9,5), touyoryo28 numeric(9,5),
    touyokgnage9 char(2), touyojgnage9 char(2), touyoryo19 numeric(9,5), touyoryo29 numeric(9,5),
    touyokgnage10 char(2), touyojgnage10 char(2), touyoryo110 numeric(9,5), touyoryo210 numeric(9,5),
    touyoerr numeric(1),
    naifukukbn numeric(1),
    termid varchar(16),
    opid varchar(16),
    creymd char(8),
    upymd char(8),
    uphms char(6),
    hospnum numeric(2),
    tukijgnkaisu numeric(3),
    tukijgntouyoryo numeric(9,5)
);

-- 一般名: the code is the start of yakkakjncd shared by the drugs of that name.
CREATE TABLE tbl_genericname (
    genericcd varchar(12) PRIMARY KEY,
    genericname varchar(200)
);

INSERT INTO tbl_tensu VALUES
    ('620000001', 'アムロジピン錠５ｍｇ「見本」', 'ｱﾑﾛｼﾞﾋﾟﾝｼﾞｮｳ5MG', 10.10, '錠', 0, 1, '2171022F1010', '99999999'),
    ('620000002', 'アムロジピンＯＤ錠５ｍｇ「見本」', 'ｱﾑﾛｼﾞﾋﾟﾝODｼﾞｮｳ5MG', 10.10, '錠', 0, 1, '2171022F2010', '99999999'),
    ('620000003', 'ロキソプロフェンＮａ錠６０ｍｇ「見本」', 'ﾛｷｿﾌﾟﾛﾌｪﾝNAｼﾞｮｳ60MG', 9.80, '錠', 0, 1, '1149019F1010', '99999999'),
    ('620000004', 'トリアゾラム錠０．２５ｍｇ「見本」', 'ﾄﾘｱｿﾞﾗﾑｼﾞｮｳ0.25MG', 8.50, '錠', 5, 1, '1124007F1010', '99999999'),
    ('620000005', 'モルヒネ塩酸塩注射液１０ｍｇ「見本」', 'ﾓﾙﾋﾈｴﾝｻﾝｴﾝﾁｭｳｼｬｴｷ10MG', 313.00, '管', 1, 4, '8114400A1010', '99999999'),
    ('620000006', 'ロキソプロフェンＮａテープ１００ｍｇ「見本」', 'ﾛｷｿﾌﾟﾛﾌｪﾝNAﾃｰﾌﾟ100MG', 17.10, '枚', 0, 6, '2649735S1010', '99999999'),
    ('620000007', 'ジゴキシン錠０．１２５ｍｇ「見本」', 'ｼﾞｺﾞｷｼﾝｼﾞｮｳ0.125MG', 5.90, '錠', 2, 1, '2113003F1010', '99999999'),
    ('620000008', '旧アムロジピン錠２．５ｍｇ「見本」', 'ｷｭｳｱﾑﾛｼﾞﾋﾟﾝｼﾞｮｳ2.5MG', 10.10, '錠', 0, 1, '2171022F3010', '20200331'),
    ('620000009', '調剤用ガーゼ「見本」', 'ﾁｮｳｻﾞｲﾖｳｶﾞｰｾﾞ', 1.00, '枚', 0, 0, '9999999X9999', '99999999');

INSERT INTO tbl_tensuplus2 (srycd, chokinissu, chokikigen, chokierr, hospnum) VALUES
    ('620000004', 30, '20991231', 1, 1);

INSERT INTO tbl_genericname VALUES
    ('1124007F1', '【般】トリアゾラム錠０．２５ｍｇ'),
    ('1149019F1', '【般】ロキソプロフェンＮａ錠６０ｍｇ'),
    ('2171022F1', '【般】アムロジピン錠５ｍｇ');
