-- Stand-in for the head-office server's database (PosServer runs this on a new database file).
-- Only the tables and columns that the handheld's SQL names, plus the keys the server needs.
-- Dates are TEXT 'yyyy-MM-dd' (the client compares them as text); never DATE, so that
-- Mono.Data.Sqlite hands them back as text.

-- 사용자 (FrmLogin, 출력물의 담당자)
CREATE TABLE local_user (
    code        TEXT PRIMARY KEY,
    loginid     TEXT NOT NULL,
    loginpwd    TEXT NOT NULL,
    name        TEXT,
    hpno        TEXT,
    ocode       INTEGER,
    def_scode   INTEGER,
    pdakey      TEXT,
    pdause      INTEGER DEFAULT 0
);

-- 사업장
CREATE TABLE office (
    code        INTEGER PRIMARY KEY,
    compname    TEXT,
    ceoname     TEXT,
    addr1       TEXT,
    addr2       TEXT,
    telno1      TEXT,
    compsn      TEXT
);

-- 창고 (classcode = 상품분류, 로그인 시 g_sProbunfu)
CREATE TABLE storehouse (
    code        INTEGER PRIMARY KEY,
    name        TEXT,
    classcode   TEXT
);

-- 상품 (bcode 박스 바코드, bcode2 소포장 바코드, ccode 주매입처)
CREATE TABLE product_m (
    code        TEXT PRIMARY KEY,
    name        TEXT,
    norm        TEXT,
    classcode   TEXT,
    bcode       TEXT,
    bcode2      TEXT,
    packqnt     REAL DEFAULT 0,
    ccode       TEXT,
    hidden      INTEGER DEFAULT 0,
    bmanage     INTEGER DEFAULT 1
);

-- 사업장별 단가
CREATE TABLE product_d (
    pcode       TEXT NOT NULL,
    ocode       INTEGER NOT NULL,
    baseprice   REAL DEFAULT 0,
    buyprice    REAL DEFAULT 0,
    saleprice   REAL DEFAULT 0,
    PRIMARY KEY (pcode, ocode)
);

-- 현재고
CREATE TABLE invn_real (
    ocode       INTEGER NOT NULL,
    scode       INTEGER NOT NULL,
    pcode       TEXT NOT NULL,
    qnt         REAL DEFAULT 0,
    PRIMARY KEY (ocode, scode, pcode)
);

-- 재고실사 (명령 007)
CREATE TABLE invn_chk (
    dealdate    TEXT NOT NULL,
    ocode       INTEGER NOT NULL,
    scode       INTEGER NOT NULL,
    pcode       TEXT NOT NULL,
    qnt         REAL DEFAULT 0,
    PRIMARY KEY (dealdate, ocode, scode, pcode)
);

-- 거래처 (part: '0' 매입, '1' 매출, '2' 매입+매출)
CREATE TABLE customer (
    code            TEXT PRIMARY KEY,
    compname        TEXT,
    ceoname         TEXT,
    addr1           TEXT,
    addr2           TEXT,
    telno1          TEXT,
    part            TEXT,
    ocode           INTEGER,
    custshare       INTEGER DEFAULT 0,
    charge          TEXT,
    curn_baln_buy   REAL DEFAULT 0,
    curn_baln_sale  REAL DEFAULT 0,
    curnpoint       REAL DEFAULT 0,
    multypriceno    INTEGER DEFAULT 0
);

-- 거래처별 특별단가
CREATE TABLE special_price (
    ccode       TEXT NOT NULL,
    pcode       TEXT NOT NULL,
    amount      REAL DEFAULT 0,
    PRIMARY KEY (ccode, pcode)
);

-- 다중단가 (part: 0 매입, 1 매출; pseq = customer.multypriceno; pricetype 0 금액, 1 기준가+, 2 기준가%)
CREATE TABLE multy_price (
    pcode       TEXT NOT NULL,
    part        INTEGER NOT NULL,
    pseq        INTEGER NOT NULL,
    price       REAL DEFAULT 0,
    pricetype   INTEGER DEFAULT 0,
    PRIMARY KEY (pcode, part, pseq)
);

-- 카드사
CREATE TABLE crcard (
    code        INTEGER PRIMARY KEY,
    name        TEXT,
    hidden      INTEGER DEFAULT 0
);

-- 입금 (명령 006; type 1 현금, 5 카드)
CREATE TABLE receive (
    dealdate    TEXT,
    ocode       INTEGER,
    ccode       TEXT,
    amount      REAL DEFAULT 0,
    dc          REAL DEFAULT 0,
    type        INTEGER
);

-- 매출 전표 (명령 003, n = 2)
CREATE TABLE sale (
    code        INTEGER PRIMARY KEY AUTOINCREMENT,
    deallistno  TEXT,
    dealdate    TEXT,
    ccode       TEXT,
    pcode       TEXT,
    pname       TEXT,
    pnorm       TEXT,
    boxqnt      REAL DEFAULT 0,
    piceqnt     REAL DEFAULT 0,
    qnt         REAL DEFAULT 0,
    price       REAL DEFAULT 0,
    amount      REAL DEFAULT 0,
    tax         REAL DEFAULT 0,
    dc          REAL DEFAULT 0,
    total       REAL DEFAULT 0,
    scode       INTEGER,
    charge      TEXT,
    regucode    TEXT
);

-- 매입 전표 (명령 003, n = 1)
CREATE TABLE buy (
    code        INTEGER PRIMARY KEY AUTOINCREMENT,
    deallistno  TEXT,
    dealdate    TEXT,
    ccode       TEXT,
    pcode       TEXT,
    pname       TEXT,
    pnorm       TEXT,
    boxqnt      REAL DEFAULT 0,
    piceqnt     REAL DEFAULT 0,
    qnt         REAL DEFAULT 0,
    price       REAL DEFAULT 0,
    amount      REAL DEFAULT 0,
    tax         REAL DEFAULT 0,
    dc          REAL DEFAULT 0,
    total       REAL DEFAULT 0,
    scode       INTEGER,
    charge      TEXT,
    regucode    TEXT
);

-- 주문 (명령 004)
CREATE TABLE ordbook_m (
    ordno       TEXT PRIMARY KEY,
    orddate     TEXT,
    deldate     TEXT,
    ccode       TEXT
);

CREATE TABLE ordbook_d (
    ordno       TEXT NOT NULL,
    seq         INTEGER NOT NULL,
    pname       TEXT,
    pnorm       TEXT,
    qnt         REAL DEFAULT 0,
    PRIMARY KEY (ordno, seq)
);

-- 메뉴와 사용자별 메뉴 권한 (BUYPRICEHIDE)
CREATE TABLE app_menu (
    menuid      INTEGER PRIMARY KEY,
    menuname    TEXT
);

CREATE TABLE priv_menu (
    menuid      INTEGER NOT NULL,
    ucode       TEXT NOT NULL,
    PRIMARY KEY (menuid, ucode)
);

-- 서버 옵션 (SerGetOptVal, 명령 008의 DBUpGradeVer)
CREATE TABLE options (
    optname     TEXT PRIMARY KEY,
    optvalue    TEXT
);
