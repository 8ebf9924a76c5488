-- RunCostDB.mdb: running cost settings; copied to User\RunCostDB.mdb when missing, tblColorName copied from here when the user copy lacks it.
-- Built by data/Data.targets with the sqlite3 CLI into bin/Mdata/RunCostDB.mdb (a SQLite file under the Jet file name;
-- the OleDb stand-in reads it). Declared types follow Jet: INTEGER, REAL, TEXT, DATETIME.
-- Schema: the columns the code of both parts uses; keep the column order of the tables read or inserted by position.

CREATE TABLE tblCost (
  ConsTax                INTEGER,  -- 002/frmMain.FormEvents.vb:354
  RunCost                REAL,  -- 002/frmMain.FormEvents.vb:353
  TaxDispFlg             INTEGER  -- 002/frmMain.FormEvents.vb:355
);

CREATE TABLE tblColorName (
  ColorName              TEXT  -- 002/frmMain.FormEvents.vb:394 copied by SELECT INTO from master; no column is read in present code
);

-- The launcher reads the first tblCost row (RunCost yen/kWh, ConsTax %, TaxDispFlg); tblColorName is copied to the user's copy when it lacks it.
INSERT INTO tblCost (ConsTax, RunCost, TaxDispFlg) VALUES (10, 31, 0);
INSERT INTO tblColorName (ColorName) VALUES ('ホワイト');
INSERT INTO tblColorName (ColorName) VALUES ('ブラック');
INSERT INTO tblColorName (ColorName) VALUES ('シルバー');
