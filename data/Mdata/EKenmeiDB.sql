-- EKenmeiDB.mdb: the project list; copied to Data\EKenmeiDB.mdb when missing. tblKenmei ships empty.
-- Built by data/Data.targets with the sqlite3 CLI into bin/Mdata/EKenmeiDB.mdb (a SQLite file under the Jet file name;
-- the OleDb stand-in reads it). Declared types follow Jet: INTEGER, REAL, TEXT, DATETIME.
-- Schema: the columns the code of both parts uses; keep the column order of the tables read or inserted by position.

-- KanriNo must be column 0 (rows are copied by GetName(1..n)).
CREATE TABLE tblKenmei (
  KanriNo                TEXT,  -- must be column 0: 001/frmSave.vb:180 copies columns 1..n by GetName, skips 0
  Kenmei                 TEXT,  -- 002/frmBukken.vb:243
  EditDate               TEXT,  -- 002/frmBukken.vb:244
  Plan                   TEXT,  -- 002/frmBukken.vb:245
  PlanNo                 INTEGER,  -- 002/frmBukken.vb:246
  Ver                    TEXT,  -- 002/frmBukken.vb:242
  Estimate               INTEGER  -- 001/basMituTotal.HyousiData.vb:1339
);

