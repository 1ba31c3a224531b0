-- WelreLor's database, database\DBWelreLor.mdb in WelreLor's folder (made by the build through the Jet
-- stand-in's SQLite). Tables and columns as the code reads and writes them; a first id column where the
-- code reads the name as the second column. Amounts and dates are kept as the text the program sends.
CREATE TABLE TUser (TID INTEGER PRIMARY KEY AUTOINCREMENT, UserName TEXT, Pwd TEXT, Admin INTEGER);
CREATE TABLE TRate (TID TEXT PRIMARY KEY, Rate TEXT);
CREATE TABLE TIPAdd (TID TEXT PRIMARY KEY, PCNo TEXT, IPAdd TEXT);
CREATE TABLE TPC (TID TEXT, ToDate TEXT, PCNo TEXT, IPAdd TEXT, Status TEXT, StartTime TEXT, EndTime TEXT,
  Duration TEXT, Charge TEXT, Paid TEXT, Prepaid TEXT, PCNote TEXT, DateYear TEXT, Print TEXT, Photostat TEXT, FNB TEXT);
CREATE TABLE TPCUse (TID TEXT, PCNo TEXT, UseDate TEXT, UseDay TEXT, Paid TEXT, Charge TEXT, Duration TEXT,
  UserName TEXT, PCNote TEXT, TStart TEXT, TEnd TEXT, CPrint TEXT, CPstat TEXT, CFNB TEXT);
CREATE TABLE TCollectionItem (TID INTEGER PRIMARY KEY AUTOINCREMENT, ColItem TEXT);
CREATE TABLE TCollection (TID TEXT, ColItem TEXT, ColDate TEXT, ColDay TEXT, ColMth TEXT, ColYear TEXT, ColAmt TEXT);
CREATE TABLE TBillItem (TID INTEGER PRIMARY KEY AUTOINCREMENT, BillItem TEXT);
CREATE TABLE TBill (TID TEXT, BillItem TEXT, BillDate TEXT, BillDay TEXT, BillMth TEXT, BillYear TEXT, BillAmt TEXT, BillNote TEXT);
CREATE TABLE TAssetCat (TID INTEGER PRIMARY KEY AUTOINCREMENT, AstCat TEXT);
CREATE TABLE TAsset (TID TEXT, AstItem TEXT, AstCat TEXT, AstDate TEXT, AstAmt TEXT, AstNote TEXT);
INSERT INTO TUser (UserName, Pwd, Admin) VALUES ('jallera', 'admin', 1);
INSERT INTO TRate (TID, Rate) VALUES ('1', '60');
INSERT INTO TIPAdd (TID, PCNo, IPAdd) VALUES ('1', 'PC-01', ''), ('2', 'PC-02', ''), ('3', 'PC-03', ''),
  ('4', 'PC-04', ''), ('5', 'PC-05', ''), ('6', 'PC-06', ''), ('7', 'PC-07', ''), ('8', 'PC-08', ''),
  ('9', 'PC-09', ''), ('10', 'PC-10', ''), ('11', 'PC-11', '');
