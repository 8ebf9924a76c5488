-- MethodDB.mdb: the rounding rules of the room list; copied to User\MethodDB.mdb when missing (002/frmMain.FormEvents.vb:299),
-- read by Ph04's SetMathMethod (001/basRoomList.vb) from the user's copy, else from this master.
-- Built by data/Data.targets with the sqlite3 CLI into bin/Mdata/MethodDB.mdb. Declared types follow Jet.

CREATE TABLE tblMathMethod (
  ID                     INTEGER,  -- 001/basRoomList.vb SetMathMethod: rule no. given to fRound_Cap (0 room volume, 1 airflow)
  Method                 INTEGER,  -- 1 none, 2 / 3 / 4 mapped by fRound_Cap to fRound's codes 0 / 2 / 1
  PositionS              INTEGER   -- number of decimals + 1
);

-- Room volume (m3) to 2 decimals, rounded half up; airflow (m3/h) to whole numbers, rounded up.
INSERT INTO tblMathMethod (ID, Method, PositionS) VALUES (0, 2, 3);
INSERT INTO tblMathMethod (ID, Method, PositionS) VALUES (1, 4, 1);
