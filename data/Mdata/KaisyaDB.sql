-- KaisyaDB.mdb: company names; copied to User\KaisyaDB.mdb on first start, else tblKaisyaNew is migrated from tblKaisya / the master.
-- Built by data/Data.targets with the sqlite3 CLI into bin/Mdata/KaisyaDB.mdb (a SQLite file under the Jet file name;
-- the OleDb stand-in reads it). Declared types follow Jet: INTEGER, REAL, TEXT, DATETIME.
-- Schema: the columns the code of both parts uses; keep the column order of the tables read or inserted by position.

-- The master holds only the first 10 columns: the launcher's migration copies this table into an old user copy
-- (select * into ... from [;database=Msta\KaisyaDB.mdb].tblKaisyaNew) and inserts 10 positional values per old row,
-- and on every start adds KankiName_0..2, PlanName_0 and PQName_0 (ALTER ... String) to the user copy when missing
-- (002/frmMain.TableChecks.vb ChkDBTableKaisya, ChkDBTableKaisya_kanki, ChkDBTableKaisya_PQ).
CREATE TABLE tblKaisyaNew (
  Code                   TEXT,  -- 002/frmMain.TableChecks.vb:531 WHERE Code=?; first of 10 positional values at :215
  Name_0                 TEXT,  -- 002/frmMain.TableChecks.vb:215 positional "insert into tblKaisyaNew values(?,...10)"
  Name_1                 TEXT,
  Name_2                 TEXT,
  Name_3                 TEXT,
  Name_4                 TEXT,
  Name_5                 TEXT,
  Name_6                 TEXT,
  Name_7                 TEXT,
  Name_8                 TEXT
);

-- The company table of earlier versions' user copies, read once by the migration; empty here.
CREATE TABLE tblKaisya (
  Code                   TEXT,  -- 002/frmMain.TableChecks.vb:196
  Name_0                 TEXT,  -- 002/frmMain.TableChecks.vb:204
  Name_1                 TEXT,  -- 002/frmMain.TableChecks.vb:205
  Name_2                 TEXT,  -- 002/frmMain.TableChecks.vb:206
  Name_3                 TEXT,  -- 002/frmMain.TableChecks.vb:207
  Name_4                 TEXT,  -- 002/frmMain.TableChecks.vb:208
  Name_5                 TEXT,  -- 002/frmMain.TableChecks.vb:209
  Name_6                 TEXT,  -- 002/frmMain.TableChecks.vb:210
  Name_7                 TEXT,  -- 002/frmMain.TableChecks.vb:211
  Name_8                 TEXT  -- 002/frmMain.TableChecks.vb:212
);


-- One sample company, so that the start-up migration of the user copy has a row to fill (PlanName_0 from SYOKI.DAT, PQName_0 by Code).
INSERT INTO tblKaisyaNew (Code, Name_0, Name_1, Name_2, Name_3, Name_4, Name_5, Name_6, Name_7, Name_8)
  VALUES ('0001', 'サンプル会社（仮データ）', '', '', '', '', '', '', '', '');
