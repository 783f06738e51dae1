-- HaDB: the tables of haikuPK with their seed rows (SQLite, read through the ADODB stand-in).
CREATE TABLE Te俳句 (俳句ID INTEGER, 作日 DATETIME, 季節ID INTEGER, 季節 TEXT, 項目ID INTEGER, 項目 TEXT, 区分ID INTEGER, 区分 TEXT, 作者ID INTEGER, 作者 TEXT, 俳句 TEXT, 選択 BIT DEFAULT 0);
CREATE TABLE Te俳句Copy (俳句ID INTEGER, 作日 DATETIME, 季節ID INTEGER, 季節 TEXT, 項目ID INTEGER, 項目 TEXT, 区分ID INTEGER, 区分 TEXT, 作者ID INTEGER, 作者 TEXT, 俳句 TEXT, 選択 BIT DEFAULT 0, Ch BIT DEFAULT 0);
CREATE TABLE Te俳句印刷 (俳句ID INTEGER, 作日 DATETIME, 季節ID INTEGER, 季節 TEXT, 項目ID INTEGER, 項目 TEXT, 区分ID INTEGER, 区分 TEXT, 作者ID INTEGER, 作者 TEXT, 俳句 TEXT, 選択 BIT DEFAULT 0, Ch BIT DEFAULT 0, JuNo INTEGER);
CREATE TABLE Te季節 (季節ID INTEGER, 季節 TEXT);
CREATE TABLE Te項目 (項目ID INTEGER, 項目 TEXT);
CREATE TABLE Te区分 (区分ID INTEGER, 区分 TEXT);
CREATE TABLE Te作者 (作者ID INTEGER, 作者 TEXT);
CREATE TABLE Te文字 (SeNo INTEGER, NamA TEXT, SizA REAL, NamB TEXT, SizB REAL, NamC TEXT, SizC REAL, NamD TEXT, SizD REAL, SizE REAL, NamN TEXT, SizN REAL,
  HyCh BIT DEFAULT 0, InCh BIT DEFAULT 0, ToHyo BIT DEFAULT 0, ToIn BIT DEFAULT 0, InHaiku TEXT, InHaSiz REAL, InNam TEXT, InNaSiz REAL, Hyoudai TEXT, UzerNam TEXT, MyPrinter TEXT);
CREATE TABLE TeSettei (GrID INTEGER, KaisiBi DATETIME);
CREATE TABLE TeHelpCh (SeNo INTEGER, HelpCh INTEGER);
CREATE TABLE TeHelp (HelpNo INTEGER, Setumei TEXT);
CREATE TABLE Te表紙 (SeNo INTEGER, BunSyo TEXT, MoNam TEXT, MoSiz REAL, BuLft INTEGER, BuTop INTEGER, BuWid INTEGER, BuHigt INTEGER, SyaPath TEXT, SyaLe INTEGER, SyaTo INTEGER, SyaW INTEGER, SyaH INTEGER);
CREATE TABLE Te表紙Copy (SeNo INTEGER, BunSyo TEXT, MoNam TEXT, MoSiz REAL, BuLft INTEGER, BuTop INTEGER, BuWid INTEGER, BuHigt INTEGER, SyaPath TEXT, SyaLe INTEGER, SyaTo INTEGER, SyaW INTEGER, SyaH INTEGER);
CREATE TABLE TeMemo (SeNo INTEGER, ImNam TEXT);

INSERT INTO Te季節 VALUES (1, '春'), (2, '夏'), (3, '秋'), (4, '冬'), (5, '新年');

INSERT INTO Te文字 VALUES (1, 'IPAMincho', 20, 'IPAMincho', 12, 'IPAMincho', 14, 'IPAGothic', 12, 12, 'IPAGothic', 10, 1, 1, 1, 1, 'IPAMincho', 16, 'IPAGothic', 10, 'わたしの句集', '利用者', NULL);
INSERT INTO Te文字 (SeNo, HyCh, InCh, ToHyo, ToIn) VALUES (2, 0, 0, 0, 0);

INSERT INTO TeSettei VALUES (0, NULL);

INSERT INTO TeHelpCh VALUES (1, 0), (2, 0), (7, 0), (10, 0);

INSERT INTO Te表紙 VALUES
  (1, '句集', 'IPAMincho', 15.75, 160, 96, 160, NULL, NULL, 72, 280, 344, 248),
  (2, 'わたしの句集', 'IPAMincho', 24, 136, 176, 208, NULL, NULL, NULL, NULL, NULL, NULL),
  (3, '利用者', 'IPAMincho', 14.25, 144, 576, 200, NULL, NULL, NULL, NULL, NULL, NULL),
  (4, NULL, NULL, NULL, 336, 96, 32, 176, NULL, 56, 344, 368, 264),
  (5, NULL, NULL, NULL, 232, 88, 40, 232, NULL, NULL, NULL, NULL, NULL),
  (6, NULL, NULL, NULL, 128, 144, 32, 176, NULL, NULL, NULL, NULL, NULL);
INSERT INTO Te表紙Copy SELECT * FROM Te表紙;

INSERT INTO TeMemo VALUES (1, NULL), (2, NULL), (3, NULL), (4, NULL), (5, NULL);

INSERT INTO TeHelp VALUES
  (101, '楽し句の入口です。絵の札をクリックすると、それぞれの画面が開きます。'),
  (102, '句の印刷準備画面を開きます。印刷用に記録した句を確かめて印刷します。'),
  (103, '俳句の登録画面を開きます。句を入力、修正、削除します。'),
  (104, '選択印刷準備画面を開きます。句を検索して、印刷用や表示用に選びます。'),
  (105, '基本登録画面を開きます。季節などの名前、文字、プリンターを設定します。'),
  (106, '表紙の画面を開きます。表紙の文字と写真を配置して印刷します。'),
  (107, '句短冊の画面を開きます。選択した句を短冊に表示して印刷します。'),
  (1, '作った日付を入力します。入力後、日付の形に直されます。'),
  (2, '季節、項目、区分、作者の番号を入力すると、その名前が表示されます。'),
  (3, '俳句を入力します。右の欄に縦書きで表示されます。'),
  (4, '登録した俳句の一覧です。クリックすると、その句を表示して修正できます。'),
  (5, '表示の句を登録します。２５文字を超えた分は記録されません。'),
  (6, 'チェックした欄は、Enter キーで飛ばされます。'),
  (7, '一覧の限定を取り消して、全ての句を表示します。'),
  (8, 'クリックすると、季節などの番号で一覧を限定できます。'),
  (9, '他の画面に移ります。右端で画面を閉じます。'),
  (41, '文字枠と写真枠を選んで、マウスで移動や大きさの変更をします。'),
  (42, 'Ａ、Ｂ、Ｃの文字の書体と大きさを変えます。'),
  (43, '枠の表示と非表示を切り替えます。'),
  (44, '写真の表示、非表示、サンプルの表示、ファイルの選択をします。'),
  (45, '印刷の形を、袋綴じ用か一覧用かで選びます。'),
  (46, '表紙を取り込んで、印刷表示の画面を開きます。'),
  (47, '縦書表紙と横書表紙を切り替え、表示を保存します。'),
  (51, '季節、項目、区分、作者の一覧です。クリックすると修正できます。'),
  (52, '新しく登録する名前の種類を選びます。'),
  (53, '自分流の文字の書体と大きさを設定します。'),
  (54, '設定を見る文字の使い方（表示、印刷）を選びます。'),
  (55, '印刷に使うプリンターを指定します。');
