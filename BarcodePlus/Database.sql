-- Recreates the SQLite files that stand in for the shipped Access databases (src/Database):
--   cd BarcodePlus/src/Database && rm -f *.mdb && sqlite3 < ../../Database.sql && echo 3.0 > version.txt
-- Each holds one table SFTable typed as the typed DataSets expect (Mono.Data.Sqlite maps
-- BOOLEAN to Boolean and INTEGER to Int64). Text compares without case, as in Jet.
ATTACH 'TitleInfo.mdb' AS t;
CREATE TABLE t.SFTable (ID INTEGER PRIMARY KEY, PLUS TEXT COLLATE NOCASE, PLUSDUPS BOOLEAN,
  USER1 TEXT COLLATE NOCASE, USER1DUPS BOOLEAN, USER2 TEXT COLLATE NOCASE, USER2DUPS BOOLEAN,
  USER3 TEXT COLLATE NOCASE, USER3DUPS BOOLEAN, CLEARME BOOLEAN);
INSERT INTO t.SFTable VALUES (1, 'Standard Fields', 0, 'User Defined 1', 0, 'User Defined 2', 0, 'User Defined 3', 0, 0);
DETACH t;
ATTACH 'PlusCols.mdb' AS c;
CREATE TABLE c.SFTable (PLUS TEXT COLLATE NOCASE, WIDTH INTEGER, REQUIRED BOOLEAN, ID INTEGER PRIMARY KEY);
WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 8)
  INSERT INTO c.SFTable SELECT 'Field ' || i, 10, 0, i FROM n;
VACUUM c INTO 'User1Cols.mdb'; VACUUM c INTO 'User2Cols.mdb'; VACUUM c INTO 'User3Cols.mdb';
DETACH c;
ATTACH 'Desktop_Barcode.mdb' AS d;
CREATE TABLE d.SFTable (ITEMNUMBER TEXT COLLATE NOCASE, QTY TEXT, id INTEGER PRIMARY KEY AUTOINCREMENT);
DETACH d;
ATTACH 'Desktop_Barcode+.mdb' AS d;
CREATE TABLE d.SFTable (PLUS1 TEXT COLLATE NOCASE, PLUS2 TEXT, PLUS3 TEXT, PLUS4 TEXT, PLUS5 TEXT,
  PLUS6 TEXT, PLUS7 TEXT, PLUS8 TEXT, id INTEGER PRIMARY KEY AUTOINCREMENT);
VACUUM d INTO 'Desktop_User1.mdb'; VACUUM d INTO 'Desktop_User2.mdb'; VACUUM d INTO 'Desktop_User3.mdb';
DETACH d;
ATTACH 'Barcode.mdb' AS s;
CREATE TABLE s.SFTable (ITEMNUMBER TEXT COLLATE NOCASE, QTY TEXT);
DETACH s;
ATTACH 'Barcode+.mdb' AS s;
CREATE TABLE s.SFTable (PLUS1 TEXT COLLATE NOCASE, PLUS2 TEXT, PLUS3 TEXT, PLUS4 TEXT, PLUS5 TEXT,
  PLUS6 TEXT, PLUS7 TEXT, PLUS8 TEXT);
VACUUM s INTO 'User1.mdb'; VACUUM s INTO 'User2.mdb'; VACUUM s INTO 'User3.mdb';
DETACH s;
