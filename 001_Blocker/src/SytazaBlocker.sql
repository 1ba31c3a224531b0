-- Blocker's database, SytazaBlocker.mdb beside Blocker.exe (made by the build through the Jet stand-in's SQLite).
-- The name is the second column of TProg and TBlock, as Blocker reads it.
CREATE TABLE TGen (TID TEXT PRIMARY KEY, Pwd TEXT);
CREATE TABLE TProg (TID INTEGER PRIMARY KEY AUTOINCREMENT, ProgName TEXT);
CREATE TABLE TBlock (TID INTEGER PRIMARY KEY AUTOINCREMENT, ProgName TEXT);
INSERT INTO TGen (TID, Pwd) VALUES ('1', 'admin');
