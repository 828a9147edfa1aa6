-- Stand-in for the maker's message master: the texts of the message numbers SK0421 asks for
-- (FncGET_MSG), written in plain Japanese for this replacement.
DELETE FROM MSG;
INSERT INTO MSG (NO, MSG) VALUES
    (15, '該当するデータがありません。'),
    (16, '開始が終了より大きくなっています。'),
    (17, '入力エラーがあります。訂正してください。'),
    (20, 'ファイルの書き込みに失敗しました。'),
    (21, '処理を取り消しました。'),
    (22, 'ＣＳＶファイル名が正しくありません。'),
    (23, 'ＰＤＦファイル名が正しくありません。'),
    (25, '印刷が終わりました。'),
    (26, 'ＣＳＶ出力中です。'),
    (27, 'ＣＳＶ出力が終わりました。'),
    (28, 'ＰＤＦ出力中です。'),
    (29, 'ＰＤＦファイルを受け付けました。'),
    (31, 'パスワードが違います。'),
    (87, '未登録'),
    (90, '画面定義ファイルを読めませんでした。');
