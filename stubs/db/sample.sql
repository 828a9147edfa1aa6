-- Stand-in for the maker's database contents: a small sample company (company 1) for SK0421's
-- start: stores, class masters, products, staff, customers, options, fiscal calendar and transfers.
-- Load after schema.sql and messages.sql.
INSERT INTO TENPO (KAISYA, CD, NM) VALUES (1, 1, '本店'), (1, 2, '駅前店'), (1, 3, '郊外店');
INSERT INTO DBNRI (KAISYA, CD, NM) VALUES (1, 1, '衣料'), (1, 2, '雑貨');
INSERT INTO BUNRI (KAISYA, CD, NM) VALUES (1, 11, '紳士服'), (1, 12, '婦人服'), (1, 21, '家庭用品');
INSERT INTO BUMON (KAISYA, CD, NM) VALUES (1, 10, '紳士'), (1, 20, '婦人'), (1, 30, '雑貨');
INSERT INTO SIIRE (KAISYA, CD, NM) VALUES (1, 101, '東京繊維'), (1, 102, '大阪物産');
INSERT INTO MAKER (KAISYA, CD, NM) VALUES (1, 201, 'サンプル工業'), (1, 202, 'テスト製作所');
INSERT INTO CLASS (KAISYA, CD, NM) VALUES (1, 1, '定番'), (1, 2, '季節');

INSERT INTO SYOHN (KAISYA, TENPO, CD, NM)
SELECT 1, t, p.cd, p.nm
FROM generate_series(1, 3) AS t,
     (VALUES (4901234567894, 'ワイシャツ'), (4901234567900, 'ブラウス'),
             (4901234567917, 'マグカップ'), (4901234567924, 'タオル')) AS p(cd, nm);

INSERT INTO TANTO (KAISYA, CD, NM, PASSWORD, LEVEL) VALUES
    (1, 1, '山田太郎', 0, 1),
    (1, 2, '佐藤花子', 1111, 2);
INSERT INTO KMF (KAISYA, CD, NM) VALUES (1, 1, '鈴木一郎'), (1, 2, '高橋次郎');

INSERT INTO SNAME (KAISYA, MAIN, SUB, NM, VALUE1) VALUES
    (1, 999, 40, '商品マスタ店舗ロック', 0),
    (1, 999, 49, 'カラー名称選択', 0),
    (1, 999, 50, 'サイズ名称選択', 0),
    (1, 8, 0, 'なし', 0), (1, 8, 1, 'ホワイト', 0), (1, 8, 2, 'ブラック', 0), (1, 8, 3, 'ネイビー', 0),
    (1, 6, 0, 'なし', 0), (1, 6, 1, 'Ｓ', 0), (1, 6, 2, 'Ｍ', 0), (1, 6, 3, 'Ｌ', 0),
    (1, 3, 0, '通年', 0), (1, 3, 1, '春夏', 0), (1, 3, 2, '秋冬', 0);
INSERT INTO SYSTM (KAISYA, HAJIME, SIME) VALUES (1, 4, 20);

INSERT INTO REGMF (KAISYA, TENPO, CD, NM) VALUES (1, 1, 1, 'レジ１'), (1, 1, 2, 'レジ２');
INSERT INTO TOKNM (KAISYA, TENPO, CD, NM) VALUES (1, 1, 1, '歳末セール'), (1, 1, 2, '週末特売');
INSERT INTO BAINM (KAISYA, TENPO, CD, NM) VALUES (1, 1, 1, '値下げ');
INSERT INTO MIXMT (KAISYA, TENPO, CD, NM) VALUES (1, 1, 1, '２点まとめ割');

-- Transfers: KUBN 2 = store transfer, 4 = department transfer, others (1, 3) are dropped by SK0421.
INSERT INTO IDO_T (KAISYA, TENPO, KUBN, S_DATE, DELDATE, DENP, GYO, JAN, BUMON, ATEN, ABUMON,
                   HINBAN, COLONO, COLOR, SIZENO, SSIZE, KISETU, KOSU, DKIN, DKEI, UKIN, UKEI) VALUES
    (1, 1, 2, 20261201, 0, 1001, 1, 4901234567894, 10, 2, 10, 'WS-100', 1, 'ホワイト', 2, 'Ｍ', 0, 5, 1200, 6000, 2980, 14900),
    (1, 1, 2, 20261201, 0, 1001, 2, 4901234567900, 20, 2, 20, 'BL-200', 2, 'ブラック', 1, 'Ｓ', 1, 3, 1500, 4500, 3900, 11700),
    (1, 2, 2, 20261210, 0, 2001, 1, 4901234567917, 30, 3, 30, 'MG-01', 0, '', 0, '', 0, 12, 300, 3600, 780, 9360),
    (1, 1, 4, 20261215, 0, 1002, 1, 0, 10, 1, 20, '', 0, '', 0, '', 0, 1, 50000, 50000, 0, 0),
    (1, 3, 2, 20261215, 0, 3001, 1, 4901234567924, 30, 1, 30, 'TW-05', 3, 'ネイビー', 3, 'Ｌ', 2, 20, 250, 5000, 600, 12000),
    (1, 3, 2, 20261215, 99999999, 3001, 2, 4901234567894, 10, 1, 10, 'WS-100', 1, 'ホワイト', 3, 'Ｌ', 0, 2, 1200, 2400, 2980, 5960),
    (1, 2, 4, 20261220, 0, 2002, 1, 4901234567900, 20, 2, 10, 'BL-200', 3, 'ネイビー', 2, 'Ｍ', 1, 4, 1500, 6000, 3900, 15600),
    (1, 1, 1, 20261215, 0, 1003, 1, 4901234567917, 30, 0, 0, 'MG-01', 0, '', 0, '', 0, 30, 300, 9000, 780, 23400),
    (1, 2, 3, 20261205, 0, 2003, 1, 4901234567924, 30, 1, 30, 'TW-05', 0, '', 0, '', 0, 10, 250, 2500, 600, 6000);

-- Rows dated today, so a start on any day finds data.
INSERT INTO IDO_T (KAISYA, TENPO, KUBN, S_DATE, DELDATE, DENP, GYO, JAN, BUMON, ATEN, ABUMON,
                   HINBAN, COLONO, COLOR, SIZENO, SSIZE, KISETU, KOSU, DKIN, DKEI, UKIN, UKEI) VALUES
    (1, 1, 2, to_char(current_date, 'YYYYMMDD')::int, 0, 9001, 1, 4901234567894, 10, 3, 10, 'WS-100', 2, 'ブラック', 1, 'Ｓ', 0, 6, 1200, 7200, 2980, 17880),
    (1, 2, 4, to_char(current_date, 'YYYYMMDD')::int, 0, 9002, 1, 0, 20, 2, 30, '', 0, '', 0, '', 0, 1, 20000, 20000, 0, 0),
    (1, 3, 1, to_char(current_date, 'YYYYMMDD')::int, 0, 9003, 1, 4901234567917, 30, 0, 0, 'MG-01', 0, '', 0, '', 0, 8, 300, 2400, 780, 6240);
