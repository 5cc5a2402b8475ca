-- Stand-in for the master maintenance of the rest of the back-office system: a few stores,
-- suppliers, makers, departments and tax rates of company 1, so the program can be tried.
INSERT INTO TENPO (KAISYA, CD, NM) VALUES
    (1, 1, '本店'), (1, 2, '駅前店'), (1, 3, '港町店');

INSERT INTO SIIRE (KAISYA, CD, NM, SOUGAKU) VALUES
    (1, 101, '東京食品', 0), (1, 102, '大阪物産', 1), (1, 103, '北海道乳業', 0);

-- Maker 502 is a brand of maker 501.
INSERT INTO MAKER (KAISYA, CD, OYACD, NM, KANA, TNMTNO, PGMID) VALUES
    (1, 501, 501, '山田製菓', 'ﾔﾏﾀﾞｾｲｶ', 0, ''),
    (1, 502, 501, 'ヤマダスナック', 'ﾔﾏﾀﾞｽﾅｯｸ', 0, ''),
    (1, 503, 503, '川上飲料', 'ｶﾜｶﾐｲﾝﾘｮｳ', 0, '');

-- Tax number 1 is the standard rate, 2 the reduced rate for food.
INSERT INTO BUMON (KAISYA, CD, NM, URITAX, SIRTAX, TAXNO, TAXNO_D) VALUES
    (1, 10, '日用品', 1, 0, 1, 1),
    (1, 20, '食品', 1, 0, 2, 2),
    (1, 30, '菓子', 0, 0, 0, 0);

INSERT INTO TAXMF (TAXNO, STDATE, RITU) VALUES
    (1, 19970401, 5), (1, 20140401, 8), (1, 20191001, 10),
    (2, 19970401, 5), (2, 20140401, 8), (2, 20191001, 8);
