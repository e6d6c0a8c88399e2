-- SK0310 タグ発行 が読み書きするテーブル（Oracle DDL）
-- 会社コード KAISYA は共通設定（INI\mate_get.xml の Xml会社）の値です。

-- 店舗・事業部（BUKACD = 1 が仕入事業部）
CREATE TABLE TENPO (
    KAISYA      NUMBER(4)       NOT NULL,
    CD          NUMBER(5)       NOT NULL,
    NM          VARCHAR2(40),
    BUKACD      NUMBER(2)       DEFAULT 0,
    CONSTRAINT PK_TENPO PRIMARY KEY (KAISYA, CD)
);

-- 担当者（PASSWD = 0 はパスワード無し）
CREATE TABLE TANTO (
    KAISYA      NUMBER(4)       NOT NULL,
    CD          NUMBER(5)       NOT NULL,
    NM          VARCHAR2(40),
    PASSWD      NUMBER(9)       DEFAULT 0,
    TLEVEL      NUMBER(2)       DEFAULT 0,
    CONSTRAINT PK_TANTO PRIMARY KEY (KAISYA, CD)
);

-- ブランド（仕入先）
CREATE TABLE SIIRE (
    KAISYA      NUMBER(4)       NOT NULL,
    CD          NUMBER(6)       NOT NULL,
    NM          VARCHAR2(40),
    CONSTRAINT PK_SIIRE PRIMARY KEY (KAISYA, CD)
);

-- 部門（ZONE = 1 はタグに企画名称を印字）
CREATE TABLE BUMON (
    KAISYA      NUMBER(4)       NOT NULL,
    CD          NUMBER(5)       NOT NULL,
    NM          VARCHAR2(40),
    ZONE        NUMBER(1)       DEFAULT 0,
    SIZEKUBN    NUMBER(3)       DEFAULT 0,
    CONSTRAINT PK_BUMON PRIMARY KEY (KAISYA, CD)
);

-- 名称（MAIN 大区分 3:季節 6:サイズ 8:色 20～:品番区分、SUB 小区分）
CREATE TABLE SNAME (
    KAISYA      NUMBER(4)       NOT NULL,
    MAIN        NUMBER(3)       NOT NULL,
    SUB         NUMBER(9)       NOT NULL,
    NM          VARCHAR2(40),
    CONSTRAINT PK_SNAME PRIMARY KEY (KAISYA, MAIN, SUB)
);

-- 企画名称
CREATE TABLE KIKAK (
    KAISYA      NUMBER(4)       NOT NULL,
    BUMON       NUMBER(5)       NOT NULL,
    KIKAKCD     NUMBER(3)       NOT NULL,
    KIKAKMEIS   NUMBER(5)       NOT NULL,
    NM          VARCHAR2(40),
    CONSTRAINT PK_KIKAK PRIMARY KEY (KAISYA, BUMON, KIKAKCD, KIKAKMEIS)
);

-- 商品（TENPO は仕入事業部、CD は JAN）
CREATE TABLE SYOHN (
    KAISYA      NUMBER(4)       NOT NULL,
    TENPO       NUMBER(5)       NOT NULL,
    CD          NUMBER(13)      NOT NULL,
    NM          VARCHAR2(40),
    COLONO      NUMBER(5),
    SIZENO      NUMBER(5),
    BUMON       NUMBER(5),
    KIKAKCD1    NUMBER(5),
    SIIRE       NUMBER(6),
    ITAK        NUMBER(1),
    KISETU      NUMBER(3),
    ESDATE      NUMBER(8),
    HINKUBN1    NUMBER(3),
    HINKUBN2    NUMBER(9),
    HINBAN      VARCHAR2(15),
    UKINS       NUMBER(11),
    UKIN        NUMBER(11),
    CONSTRAINT PK_SYOHN PRIMARY KEY (KAISYA, TENPO, CD)
);

-- 管理（SYSTUKI システム月 yyyymm）
CREATE TABLE KANRI (
    KAISYA      NUMBER(4)       NOT NULL,
    SYSTUKI     NUMBER(6),
    CONSTRAINT PK_KANRI PRIMARY KEY (KAISYA)
);

-- タグ発行データ（DENPNO 33:発注 36:仕入、HDATE = 0 は未発行）
CREATE TABLE TAGTR (
    KAISYA      NUMBER(4)       NOT NULL,
    S_DATE      NUMBER(8)       NOT NULL,
    TENPO       NUMBER(5)       NOT NULL,
    DENPNO      NUMBER(3)       NOT NULL,
    KUBN        NUMBER(2)       NOT NULL,
    SIIRE       NUMBER(6)       NOT NULL,
    DENP        NUMBER(8)       NOT NULL,
    SEQ         NUMBER(5)       NOT NULL,
    GYO         NUMBER(3)       NOT NULL,
    MGYO        NUMBER(3)       NOT NULL,
    JAN         NUMBER(13),
    JANNM       VARCHAR2(40),
    HINBAN      VARCHAR2(15),
    COLONM      VARCHAR2(20),
    SIZENM      VARCHAR2(20),
    UKIN        NUMBER(11),
    UKINS       NUMBER(11),
    KOSU        NUMBER(5),
    ITAK        NUMBER(1),
    BUMONNM     VARCHAR2(20),
    KISETUNM    VARCHAR2(20),
    HINKUBNNM   VARCHAR2(20),
    NDATE       NUMBER(8),
    HDATE       NUMBER(8)       DEFAULT 0,
    TNMTNO      NUMBER(3),
    PGMID       VARCHAR2(10),
    CONSTRAINT PK_TAGTR PRIMARY KEY (KAISYA, S_DATE, TENPO, DENPNO, KUBN, SIIRE, DENP, SEQ, GYO, MGYO)
);
