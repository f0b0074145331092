-- Stand-in for the head-office server's data: a small sample set that PosServer loads into a new
-- database after schema.sql, so that a user can log in and try every screen.
-- 로그인: ID DEMO, 비밀번호 1234 (FrmLogin은 입력값을 대문자로 바꿔서 비교한다).

-- 사업장
INSERT INTO office (code, compname, ceoname, addr1, addr2, telno1, compsn)
VALUES (1, '한빛유통', '이대표', '서울특별시 중구 세종대로 1', '2층', '02-123-4567', '123-45-67890');

-- 창고 (두 창고 모두 상품분류 A)
INSERT INTO storehouse (code, name, classcode) VALUES (1, '본창고', 'A');
INSERT INTO storehouse (code, name, classcode) VALUES (2, '차량창고', 'A');

-- 사용자 (코드 01, 기본창고 1)
INSERT INTO local_user (code, loginid, loginpwd, name, hpno, ocode, def_scode, pdakey, pdause)
VALUES ('01', 'DEMO', '1234', '김영업', '010-1234-5678', 1, 1, 'PDA01', 1);

-- 거래처 (part '0' 매입, '1' 매출, '2' 매입+매출; 대한물산만 다른 담당자 02)
INSERT INTO customer (code, compname, ceoname, addr1, addr2, telno1, part, ocode, custshare, charge, curn_baln_buy, curn_baln_sale, curnpoint, multypriceno)
VALUES ('1001', '한빛식품', '박공급', '경기도 수원시 팔달구 1', '', '031-111-2222', '0', 1, 0, '01', 120000, 0, 0, 0);
INSERT INTO customer (code, compname, ceoname, addr1, addr2, telno1, part, ocode, custshare, charge, curn_baln_buy, curn_baln_sale, curnpoint, multypriceno)
VALUES ('1002', '대한물산', '최물산', '인천광역시 남동구 2', '', '032-222-3333', '0', 1, 0, '02', 0, 0, 0, 0);
INSERT INTO customer (code, compname, ceoname, addr1, addr2, telno1, part, ocode, custshare, charge, curn_baln_buy, curn_baln_sale, curnpoint, multypriceno)
VALUES ('2001', '행복마트', '정행복', '서울특별시 마포구 3', '1층', '02-333-4444', '1', 1, 0, '01', 0, 150000, 1200, 0);
INSERT INTO customer (code, compname, ceoname, addr1, addr2, telno1, part, ocode, custshare, charge, curn_baln_buy, curn_baln_sale, curnpoint, multypriceno)
VALUES ('2002', '우리슈퍼', '강우리', '서울특별시 용산구 4', '', '02-444-5555', '1', 1, 0, '01', 0, 80000, 300, 1);
INSERT INTO customer (code, compname, ceoname, addr1, addr2, telno1, part, ocode, custshare, charge, curn_baln_buy, curn_baln_sale, curnpoint, multypriceno)
VALUES ('3001', '미래상회', '윤미래', '경기도 성남시 분당구 5', '', '031-555-6666', '2', 1, 0, '01', 20000, 50000, 0, 0);

-- 상품 (bcode 박스 바코드, bcode2 소포장 바코드, ccode 주매입처)
INSERT INTO product_m (code, name, norm, classcode, bcode, bcode2, packqnt, ccode, hidden, bmanage)
VALUES ('P001', '컵라면', '65g', 'A', '8800000000011', '8800000000012', 24, '1001', 0, 1);
INSERT INTO product_m (code, name, norm, classcode, bcode, bcode2, packqnt, ccode, hidden, bmanage)
VALUES ('P002', '새우과자', '90g', 'A', '8800000000021', '8800000000022', 20, '1001', 0, 1);
INSERT INTO product_m (code, name, norm, classcode, bcode, bcode2, packqnt, ccode, hidden, bmanage)
VALUES ('P003', '사이다', '1.5L', 'A', '8800000000031', '8800000000032', 12, '1002', 0, 1);
INSERT INTO product_m (code, name, norm, classcode, bcode, bcode2, packqnt, ccode, hidden, bmanage)
VALUES ('P004', '생수', '2L', 'A', '8800000000041', '8800000000042', 6, '1002', 0, 1);
INSERT INTO product_m (code, name, norm, classcode, bcode, bcode2, packqnt, ccode, hidden, bmanage)
VALUES ('P005', '초코과자', '12개입', 'A', '8800000000051', '8800000000052', 8, '', 0, 1);
INSERT INTO product_m (code, name, norm, classcode, bcode, bcode2, packqnt, ccode, hidden, bmanage)
VALUES ('P006', '사탕', '100g', 'A', '8800000000061', '8800000000062', 10, '', 0, 1);

-- 사업장 1의 단가
INSERT INTO product_d (pcode, ocode, baseprice, buyprice, saleprice) VALUES ('P001', 1, 1000, 750, 1000);
INSERT INTO product_d (pcode, ocode, baseprice, buyprice, saleprice) VALUES ('P002', 1, 1200, 900, 1200);
INSERT INTO product_d (pcode, ocode, baseprice, buyprice, saleprice) VALUES ('P003', 1, 1800, 1350, 1800);
INSERT INTO product_d (pcode, ocode, baseprice, buyprice, saleprice) VALUES ('P004', 1, 1000, 600, 1000);
INSERT INTO product_d (pcode, ocode, baseprice, buyprice, saleprice) VALUES ('P005', 1, 4500, 3200, 4500);
INSERT INTO product_d (pcode, ocode, baseprice, buyprice, saleprice) VALUES ('P006', 1, 2000, 1400, 2000);

-- 현재고 (두 창고; 사탕은 본창고에 재고 없음)
INSERT INTO invn_real (ocode, scode, pcode, qnt) VALUES (1, 1, 'P001', 240);
INSERT INTO invn_real (ocode, scode, pcode, qnt) VALUES (1, 1, 'P002', 100);
INSERT INTO invn_real (ocode, scode, pcode, qnt) VALUES (1, 1, 'P003', 60);
INSERT INTO invn_real (ocode, scode, pcode, qnt) VALUES (1, 1, 'P004', 36);
INSERT INTO invn_real (ocode, scode, pcode, qnt) VALUES (1, 1, 'P005', 5);
INSERT INTO invn_real (ocode, scode, pcode, qnt) VALUES (1, 2, 'P001', 48);
INSERT INTO invn_real (ocode, scode, pcode, qnt) VALUES (1, 2, 'P002', 20);
INSERT INTO invn_real (ocode, scode, pcode, qnt) VALUES (1, 2, 'P003', 12);
INSERT INTO invn_real (ocode, scode, pcode, qnt) VALUES (1, 2, 'P004', 0);
INSERT INTO invn_real (ocode, scode, pcode, qnt) VALUES (1, 2, 'P005', 8);
INSERT INTO invn_real (ocode, scode, pcode, qnt) VALUES (1, 1, 'P006', 0);
INSERT INTO invn_real (ocode, scode, pcode, qnt) VALUES (1, 2, 'P006', 10);

-- 특별단가: 행복마트의 컵라면
INSERT INTO special_price (ccode, pcode, amount) VALUES ('2001', 'P001', 900);

-- 다중단가: 매출(part 1) 1단계(우리슈퍼의 multypriceno 1)의 새우과자, 금액 그대로(pricetype 0)
INSERT INTO multy_price (pcode, part, pseq, price, pricetype) VALUES ('P002', 1, 1, 1100, 0);

-- 지난 매출 전표 (사용자 01): 2024-05-01 행복마트 두 줄, 2024-05-02 우리슈퍼 한 줄 (FrmTrade의 조회 기간)
INSERT INTO sale (deallistno, dealdate, ccode, pcode, pname, pnorm, boxqnt, piceqnt, qnt, price, amount, tax, dc, total, scode, charge, regucode)
VALUES ('202405010001', '2024-05-01', '2001', 'P001', '컵라면', '65g', 0, 10, 10, 900, 8182, 818, 0, 9000, 1, '01', '01');
INSERT INTO sale (deallistno, dealdate, ccode, pcode, pname, pnorm, boxqnt, piceqnt, qnt, price, amount, tax, dc, total, scode, charge, regucode)
VALUES ('202405010001', '2024-05-01', '2001', 'P002', '새우과자', '90g', 0, 5, 5, 1200, 5455, 545, 0, 6000, 1, '01', '01');
INSERT INTO sale (deallistno, dealdate, ccode, pcode, pname, pnorm, boxqnt, piceqnt, qnt, price, amount, tax, dc, total, scode, charge, regucode)
VALUES ('202405020001', '2024-05-02', '2002', 'P003', '사이다', '1.5L', 0, 2, 2, 1800, 3273, 327, 0, 3600, 1, '01', '01');

-- 카드사
INSERT INTO crcard (code, name, hidden) VALUES (1, '국민카드', 0);
INSERT INTO crcard (code, name, hidden) VALUES (2, '신한카드', 0);

-- 메뉴 (priv_menu에 (1, '01')을 넣으면 사용자 01은 매입단가 숨김)
INSERT INTO app_menu (menuid, menuname) VALUES (1, 'BUYPRICEHIDE');

-- 서버 옵션 (DBUpGradeVer: 명령 008이 돌려주는 버전 번호, ModMain의 g_sDBUpGradeVer와 같게;
-- 나머지는 Option_Check가 SerGetOptVal로 읽는다)
INSERT INTO options (optname, optvalue) VALUES ('DBUpGradeVer', '111');
INSERT INTO options (optname, optvalue) VALUES ('DanBase', '1');
INSERT INTO options (optname, optvalue) VALUES ('SpecialPriceUse', '1');
INSERT INTO options (optname, optvalue) VALUES ('TypeWon', '0');
INSERT INTO options (optname, optvalue) VALUES ('TypeWonRnd', '0');
INSERT INTO options (optname, optvalue) VALUES ('PointPecent', '1');
