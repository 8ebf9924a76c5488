-- EFanPlanOriginal.mdb: the project template; the launcher copies it to Work\<KanriNo>\EFanPlan.mdb for every new project.
-- Built by data/Data.targets with the sqlite3 CLI into bin/Mdata/EFanPlanOriginal.mdb (a SQLite file under the Jet file name;
-- the OleDb stand-in reads it). Declared types follow Jet: INTEGER, REAL, TEXT, DATETIME.
-- Schema: the columns the code of both parts uses; keep the column order of the tables read or inserted by position.

CREATE TABLE tblBukken (
  RecNo                  INTEGER,  -- 001/frmCopy.vb:102
  KanriNo                TEXT,  -- 001/frmCopy.vb:107
  Address                TEXT,  -- 002/basNotes.vb:765
  Area1F                 REAL,  -- 002/basNotes.Pre151214.vb:330
  Area2F                 REAL,  -- 002/basNotes.Pre151214.vb:330
  Area3F                 REAL,  -- 002/basNotes.Pre151214.vb:330
  AreaB1F                REAL,  -- 002/basNotes.Pre151214.vb:330
  Busyo                  TEXT,  -- 002/basNotes.vb:765
  DuctRASA               INTEGER,  -- 001/frmMain.PageInSelect.vb:278
  EditDate               TEXT,  -- 002/frmBukken.vb:89
  Fax                    TEXT,  -- 002/basNotes.vb:765
  FireAreaCode           INTEGER,  -- 002/basNotes.vb:390
  HiLoCode               INTEGER,  -- 002/basNotes.Pre151214.vb:330
  Judge_Sw               INTEGER,  -- 001/frmMain.PageOutSelect.vb:169
  Judge_SwQ              INTEGER,  -- 001/frmMain.PageOutSelect.vb:169
  Kenmei                 TEXT,  -- 002/basNotes.vb:390
  KenzaiCode             INTEGER,  -- 002/basNotes.Pre151214.vb:330
  KenzaiNote             TEXT,  -- 001/frmMain.PageOutSelect.vb:159
  LocationCodeNew        INTEGER,  -- 001/basMituTotal.SangyouBuzai.vb:39
  MituClient             TEXT,  -- 002/basNotes.vb:765
  Person                 TEXT,  -- 002/basNotes.vb:390
  PowerSourceCode        INTEGER,  -- 002/basNotes.Pre151214.vb:330
  Sesyu                  TEXT,  -- 002/basNotes.vb:390
  Siten                  TEXT,  -- 002/basNotes.vb:765
  Tantou                 TEXT,  -- 002/basNotes.vb:765
  Tel                    TEXT,  -- 002/basNotes.vb:765
  VentChk                TEXT,  -- 001/basReadRoomDataSen.NeedQ.vb:48
  VentilationCountCode   INTEGER,  -- 002/basNotes.Pre151214.vb:330
  Yuubin                 TEXT  -- 002/basNotes.vb:765
);

CREATE TABLE tblBukken3 (
  RecNo                  INTEGER,  -- 002/basNotes.vb:1110
  ken_Comment            TEXT,  -- 002/frmBukken.vb:132
  WebHouse_N1            TEXT,  -- 002/basNotes.vb:1116 (ALTER ADD String if missing)
  WebHouse_N2            TEXT,  -- 002/basNotes.vb:1121 (ALTER ADD String if missing)
  CSV_UTF8               INTEGER  -- 002/basNotes.vb:1145 (ALTER ADD Integer + UPDATE =0 if missing)
);

CREATE TABLE tblVer (
  Ver                    TEXT  -- 002/frmBukken.vb:115
);

CREATE TABLE tblPlan (
  PlanGroupNo            INTEGER,  -- 001/frmMain.FlexOther.vb:89
  PlanName               TEXT,  -- 001/frmMain.FlexOther.vb:89
  PlanNameEdit           TEXT,  -- 001/frmMain.FlexOther.vb:89
  PlanNo                 INTEGER  -- 001/frmMain.FlexOther.vb:74
);

CREATE TABLE tblPhase (
  mcintPhaseCalcDuct     INTEGER,  -- 002/frmMain.ChangePhase.vb:422
  mcintPhaseCalcDuctSpec INTEGER,  -- 002/frmMain.ChangePhase.vb:420
  mcintPhaseEdit1        INTEGER,  -- 001/frmMain.FlexOther.vb:120
  mcintPhaseEdit2        INTEGER,  -- 001/frmMain.FlexOther.vb:197
  mcintPhasePlanning     INTEGER,  -- 002/frmMain.ChangePhase.vb:418
  mcintPhasePrint        INTEGER,  -- 001/frmMain.FlexOther.vb:201
  mcintPhaseSelect       INTEGER  -- 001/frmMain.FlexOther.vb:184
);

CREATE TABLE tblMituSitei (
  etcFYVB                INTEGER,  -- 001/frmDuctMitu.OK.vb:645
  PlanGroupNo            INTEGER,  -- 001/frmRevisionSet.vb:145
  Revision_id            INTEGER,  -- 001/frmRevisionSet.vb:145
  Revision_Ini           INTEGER,  -- 001/frmRevisionSet.vb:136
  Tugite_FYVB            INTEGER,  -- 001/frmDuctMitu.CopyCancel.vb:25
  Tugite_HoodSw          INTEGER,  -- 001/frmDuctMitu.OK.vb:645
  Tugite_Zai             INTEGER  -- 001/frmDuctMitu.OK.vb:645
);

CREATE TABLE tblKikiBaseFlg (
  AirInHiLo              INTEGER,  -- 001/basKikiBaseSet.vb:152
  AirInType              INTEGER,  -- 001/basKikiBaseSet.vb:151
  Ami                    INTEGER,  -- 001/basKikiBaseSet.vb:118
  FD                     INTEGER,  -- 001/basKikiBaseSet.vb:113
  Garari                 INTEGER,  -- 001/basKikiBaseSet.vb:117
  HiLo                   INTEGER,  -- 001/basKikiBaseSet.vb:150
  Iro                    TEXT,  -- 001/basKikiBaseSet.vb:128
  PlanGroupNo            INTEGER,  -- 001/basKikiBaseSet.vb:289
  PlanNo                 INTEGER,  -- 001/basKikiBaseSet.vb:289
  QhiFD                  INTEGER,  -- 001/basKikiBaseSet.vb:108
  QhiHiLo                INTEGER,  -- 001/basKikiBaseSet.vb:107
  QhiShape               INTEGER,  -- 001/basKikiBaseSet.vb:110
  QhiType                INTEGER,  -- 001/basKikiBaseSet.vb:106
  QhiZai                 INTEGER,  -- 001/basKikiBaseSet.vb:109
  Shape                  INTEGER,  -- 001/basKikiBaseSet.vb:115
  ShapeRev               INTEGER,  -- 001/basKikiBaseSet.vb:322
  SwFlg                  INTEGER,  -- 001/basKikiBaseSet.vb:154
  SwType                 INTEGER,  -- 001/basKikiBaseSet.vb:153
  Use                    INTEGER,  -- 001/basKikiBaseSet.vb:116
  VB                     INTEGER,  -- 001/basKikiBaseSet.vb:125
  Zai                    INTEGER  -- 001/basKikiBaseSet.vb:114
);

CREATE TABLE tblKikiBaseFlgNew_0 (
  AirInHiLo              INTEGER,  -- 001/basKikiBaseSet.vb:386
  AirInType              INTEGER,  -- 001/basKikiBaseSet.vb:386
  Ami_EA                 INTEGER,  -- 001/basKikiBaseSet.vb:386
  Ami_OA                 INTEGER,  -- 001/basKikiBaseSet.vb:386
  FD_EA                  INTEGER,  -- 001/basKikiBaseSet.vb:386
  FD_OA                  INTEGER,  -- 001/basKikiBaseSet.vb:386
  Garari_EA              INTEGER,  -- 001/basKikiBaseSet.vb:386
  Garari_OA              INTEGER,  -- 001/basKikiBaseSet.vb:386
  HiLo                   INTEGER,  -- 001/basKikiBaseSet.vb:386
  Iro_EA                 TEXT,  -- 001/basKikiBaseSet.vb:386
  Iro_OA                 TEXT,  -- 001/basKikiBaseSet.vb:386
  PlanGroupNo            INTEGER,  -- 001/basKikiBaseSet.vb:335
  PlanNo                 INTEGER,  -- 001/basKikiBaseSet.vb:335
  QhiFD                  INTEGER,  -- 001/basKikiBaseSet.vb:386
  QhiHiLo                INTEGER,  -- 001/basKikiBaseSet.vb:386
  QhiIro                 TEXT,  -- 001/basKikiBaseSet.vb:386
  QhiShape               INTEGER,  -- 001/basKikiBaseSet.vb:386
  QhiType                INTEGER,  -- 001/basKikiBaseSet.vb:386
  QhiVB                  INTEGER,  -- 001/basKikiBaseSet.vb:386
  QhiZai                 INTEGER,  -- 001/basKikiBaseSet.vb:386
  Shape_EA               INTEGER,  -- 001/basKikiBaseSet.vb:386
  Shape_OA               INTEGER,  -- 001/basKikiBaseSet.vb:386
  SWFlg                  INTEGER,  -- 001/basKikiBaseSet.vb:386
  SwType                 INTEGER,  -- 001/basKikiBaseSet.vb:386
  Use_EA                 INTEGER,  -- 001/basKikiBaseSet.vb:386
  Use_OA                 INTEGER,  -- 001/basKikiBaseSet.vb:386
  VB_EA                  INTEGER,  -- 001/basKikiBaseSet.vb:386
  VB_OA                  INTEGER,  -- 001/basKikiBaseSet.vb:386
  Zai_EA                 INTEGER,  -- 001/basKikiBaseSet.vb:386
  Zai_OA                 INTEGER  -- 001/basKikiBaseSet.vb:386
);

CREATE TABLE tblKikiBaseFlgNew_1 (
  AirInHiLo              INTEGER,  -- 001/basKikiBaseSet.vb:253
  AirInType              INTEGER,  -- 001/basKikiBaseSet.vb:252
  Ami_EA                 INTEGER,  -- 001/basKikiBaseSet.vb:244
  Ami_OA                 INTEGER,  -- 001/basKikiBaseSet.vb:233
  FD_EA                  INTEGER,  -- 001/basKikiBaseSet.vb:239
  FD_OA                  INTEGER,  -- 001/basKikiBaseSet.vb:228
  Garari_EA              INTEGER,  -- 001/basKikiBaseSet.vb:243
  Garari_OA              INTEGER,  -- 001/basKikiBaseSet.vb:232
  HiLo                   INTEGER,  -- 001/basKikiBaseSet.vb:250
  Iro_EA                 TEXT,  -- 001/basKikiBaseSet.vb:246
  Iro_OA                 TEXT,  -- 001/basKikiBaseSet.vb:235
  PlanGroupNo            INTEGER,  -- 001/basKikiBaseSet.vb:405
  PlanNo                 INTEGER,  -- 001/basKikiBaseSet.vb:405
  QhiFD                  INTEGER,  -- 001/basKikiBaseSet.vb:210
  QhiHiLo                INTEGER,  -- 001/basKikiBaseSet.vb:209
  QhiIro                 TEXT,  -- 001/basKikiBaseSet.vb:214
  QhiShape               INTEGER,  -- 001/basKikiBaseSet.vb:212
  QhiType                INTEGER,  -- 001/basKikiBaseSet.vb:208
  QhiVB                  INTEGER,  -- 001/basKikiBaseSet.vb:213
  QhiZai                 INTEGER,  -- 001/basKikiBaseSet.vb:211
  Shape_EA               INTEGER,  -- 001/basKikiBaseSet.vb:241
  Shape_OA               INTEGER,  -- 001/basKikiBaseSet.vb:230
  SwFlg                  INTEGER,  -- 001/basKikiBaseSet.vb:255
  SwType                 INTEGER,  -- 001/basKikiBaseSet.vb:254
  Use_EA                 INTEGER,  -- 001/basKikiBaseSet.vb:242
  Use_OA                 INTEGER,  -- 001/basKikiBaseSet.vb:231
  VB_EA                  INTEGER,  -- 001/basKikiBaseSet.vb:245
  VB_OA                  INTEGER,  -- 001/basKikiBaseSet.vb:234
  Zai_EA                 INTEGER,  -- 001/basKikiBaseSet.vb:240
  Zai_OA                 INTEGER  -- 001/basKikiBaseSet.vb:229
);

CREATE TABLE tblRoom (
  ApplyKbn               INTEGER,  -- 001/basReadRoomDataSen.Read.vb:78
  AreaNo                 INTEGER,  -- 001/basReadRoomDataSen.Read.vb:123
  CalcType               INTEGER,  -- 001/basReadRoomDataSen.Read.vb:56
  ColorCode              INTEGER,  -- 001/basReadRoomDataSen.Read.vb:56
  FloorID                INTEGER,  -- 001/basFigure.vb:1343
  FloorNew               TEXT,  -- 001/basFigure.vb:1344
  KikiType_0             INTEGER,  -- 001/basMituTotal.HyousiData.vb:260
  KikiType_1             INTEGER,  -- 001/basMituTotal.HyousiData.vb:260
  MatArea                REAL,  -- 001/basReadRoomDataSen.Read.vb:56
  RoomArea               REAL,  -- 001/basReadRoomDataSen.Read.vb:56
  RoomAreaInputJou       REAL,  -- 001/basReadRoomDataSen.Read.vb:56
  RoomAreaInputM2        REAL,  -- 001/basReadRoomDataSen.Read.vb:56
  RoomBlockID            INTEGER,  -- 001/basReadRoomDataSen.Read.vb:590
  RoomCapacity           REAL,  -- 001/basReadRoomDataSen.Read.vb:56
  RoomHeight             REAL,  -- 001/basReadRoomDataSen.Read.vb:56
  RoomID                 INTEGER,  -- 001/basMituTotal.HyousiData.vb:261
  RoomName               TEXT,  -- 001/basReadRoomDataSen.Read.vb:56
  RoomType               TEXT,  -- 001/basReadRoomDataSen.Read.vb:56
  RoomTypeID             INTEGER,  -- 001/basReadRoomDataSen.Read.vb:107
  SeqNumber              INTEGER,  -- 001/basFigure.vb:1340
  Ventilation            REAL,  -- 001/basReadRoomDataSen.Read.vb:56
  ZumenID                INTEGER  -- 001/basFigure.vb:1340
);

-- One row per drawing; the columns after ZumenID are those of ZumenTextMatrixIndex (001/basFanPlanning.vb), read by name.
CREATE TABLE tblZumen (
  ZumenID                INTEGER,  -- 002/frmMain.ChangePhase.vb:393 HasRows of "select * from tblZumen"
  SeqNumber              INTEGER,  -- 001/frmMain.ReadRoomData.vb:41 order by SeqNumber
  FileName               TEXT,
  ScaleFactor            REAL,
  SelectLeft             INTEGER,
  SelectTop              INTEGER,
  SelectWidth            INTEGER,
  Selectheight           INTEGER,
  RealWidth              REAL,
  RealHeight             REAL,
  ZumenName              TEXT,
  Scale_S                TEXT
);

CREATE TABLE tblDevD (
  ZumenID                INTEGER  -- 002/frmMain.ChangePhase.vb:432 only HasRows is used; real columns unknown
);

CREATE TABLE tblHinban (
  BikouNote              TEXT,  -- 001/basReadRoomDataSen.Read.vb:446
  CalcP                  REAL,  -- 001/basReadRoomDataSen.Read.vb:358
  CalcQ                  REAL,  -- 001/basReadRoomDataSen.Read.vb:356
  CalcSyu                INTEGER,  -- 001/basReadRoomDataSen.Read.vb:372
  Daisu                  INTEGER,  -- 001/basMituTotal.HyousiData.vb:453
  DuctSw2                INTEGER,  -- 001/basReadRoomDataSen.Read.vb:306
  EffectQ                REAL,  -- 001/basReadRoomDataSen.Read.vb:288
  EffectQ0               REAL,  -- 001/basReadRoomDataSen.Read.vb:287
  EffectQ1               REAL,  -- 001/basReadRoomDataSen.Read.vb:289
  HinAutoFlg             INTEGER,  -- 001/basReadRoomDataSen.Read.vb:447
  Hinban                 TEXT,  -- 001/basMituTotal.HyousiData.vb:306
  HinName                TEXT,  -- 001/basReadRoomDataSen.Read.vb:352
  KikiFlg                INTEGER,  -- 001/basReadRoomDataSen.Read.vb:298
  KikiType               INTEGER,  -- 001/basMituTotal.HyousiData.vb:287
  NeedP                  REAL,  -- 001/basReadRoomDataSen.Read.vb:294
  NeedQ                  REAL,  -- 001/basReadRoomDataSen.Read.vb:280
  NotchType              INTEGER,  -- 001/basReadRoomDataSen.Read.vb:451
  Power                  REAL,  -- 001/basReadRoomDataSen.Read.vb:359
  RoomID                 INTEGER,  -- 001/basMituTotal.HyousiData.vb:189
  RoomIDSub              INTEGER,  -- 001/basMituTotal.HyousiData.vb:189
  RoomType               TEXT,  -- 001/basReadRoomDataSen.Read.vb:396
  SelectNotch            INTEGER,  -- 001/basReadRoomDataSen.Read.vb:450
  Tanka                  INTEGER,  -- 001/basMituTotal.HyousiData.vb:457
  ZumenID                INTEGER  -- 001/basReadRoomDataSen.Read.vb:395
);

CREATE TABLE tblHinbanK (
  FloorID                INTEGER,  -- 001/basFigure.vb:1361
  FloorNew               TEXT,  -- 001/basFigure.vb:1361
  GroopNo                INTEGER,  -- 001/basFigure.vb:1361
  Hinban                 TEXT,  -- 001/basMituTotal.HyousiData.vb:857
  KikiName               TEXT,  -- 001/basMituTotal.Flags.vb:282
  KikiType               INTEGER,  -- 001/basMituTotal.Flags.vb:260
  LHflg                  INTEGER,  -- 001/basMituTotal.HyousiData.vb:776
  PlanName               TEXT,  -- 001/basMituTotal.HyousiData.vb:873
  PlanNo                 INTEGER  -- 001/basMituTotal.HyousiData.vb:872
);

CREATE TABLE tblHinbanD (
  BuzaiID                INTEGER,  -- 001/basKikiFlg_N.vb:1459
  Hinban                 TEXT,  -- 001/frmDuctMitu.OK.vb:273
  HontID                 INTEGER,  -- 001/basKikiFlg_N.vb:1459
  KeitouNo               TEXT,  -- 001/basMituTotal.Flags.vb:310
  Rotation               TEXT  -- 001/basKikiFlg_N.vb:1465
);

-- positional INSERT with 9 values: order is fixed.
CREATE TABLE tblBuzai (
  RoomID                 INTEGER,  -- 001/frmMain.UpdateEstimate.vb:195 "insert into tblBuzai values(" 9 positional values: keep this order
  Syu                    INTEGER,  -- 001/basMituTotal.Flags.vb:17
  HinbanB                TEXT,  -- 001/basMituTotal.HyousiData.vb:519
  HinName                TEXT,  -- 001/basReadRoomDataSen.Read.vb:518
  Daisu                  INTEGER,  -- 001/basMituTotal.HyousiData.vb:555
  Tanka                  INTEGER,  -- 001/basMituTotal.HyousiData.vb:539
  RoomIDSub              INTEGER,  -- 001/basMituTotal.HyousiData.vb:506
  KikiType               INTEGER,  -- 001/basReadRoomDataSen.Read.vb:498
  Out_Flg                INTEGER  -- 001/basMituTotal.HyousiData.vb:529
);

CREATE TABLE tblBuzaiK (
  Daisu                  INTEGER,  -- 001/basMituTotal.HyousiData.vb:600
  Dlen                   REAL,  -- 001/basMituTotal.SangyouBuzai.vb:135
  DlenNeed               REAL,  -- 001/basMituTotal.SangyouBuzai.vb:135
  HinbanB                TEXT,  -- 001/basMituTotal.HyousiData.vb:593
  HinName                TEXT,  -- 001/basMituTotal.SangyouBuzai.vb:135
  Out_Flg                INTEGER,  -- 001/basMituTotal.HyousiData.vb:588
  RoomID                 INTEGER,  -- 001/basMituTotal.HyousiData.vb:353
  Syu                    INTEGER,  -- 001/basMituTotal.HyousiData.vb:584
  Tanka                  INTEGER  -- 001/basMituTotal.HyousiData.vb:591
);

CREATE TABLE tblBuzaiD (
  BuzaiID                INTEGER,  -- 001/basFigure.vb:1311
  Dsyu                   TEXT,  -- 001/frmDuctMitu.OK.vb:306
  FloorID                INTEGER,  -- 001/basFigure.vb:1314
  FloorName              TEXT,  -- 001/basFigure.vb:1310
  Hinban                 TEXT,  -- 001/basKikiFlg_N.vb:1306
  HontID                 INTEGER,  -- 001/basFigure.vb:1312
  Kigou                  TEXT,  -- 001/basFigure.vb:1304
  RoomName               TEXT,  -- 001/basMituTotal.Flags.vb:326
  ZumenID                INTEGER  -- 001/basFigure.vb:1313
);

CREATE TABLE tblConnD (
  BuzaiID_1              INTEGER,  -- 001/basMituTotal.vb:57
  BuzaiID_2              INTEGER,  -- 001/basMituTotal.vb:57
  Dlen                   REAL,  -- 001/basMituTotal.vb:67
  Dpos                   INTEGER,  -- 001/basMituTotal.vb:67
  Dsize                  REAL,  -- 001/basMituTotal.vb:66
  Dsyu                   TEXT,  -- 001/basMituTotal.vb:79
  FloorName              TEXT,  -- 001/basMituTotal.vb:76
  RoomID                 INTEGER,  -- 001/basMituTotal.vb:65
  RoomName               TEXT  -- 001/basMituTotal.vb:77
);

CREATE TABLE tblPointD (
  AiteBuzaiID            INTEGER,  -- 001/frmDuctMitu.OK.vb:290
  AiteKigou              TEXT,  -- 001/frmDuctMitu.OK.vb:286
  BuzaiID                INTEGER,  -- 001/frmDuctMitu.OK.vb:286
  SR                     TEXT  -- 001/frmDuctMitu.OK.vb:286
);

CREATE TABLE tblDuctPipe (
  Dlen                   REAL,  -- 001/frmDuctExtension.vb:214
  Dlen_1                 REAL,  -- 001/frmHinPQDuct.vb:1043
  Dpos                   INTEGER,  -- 001/frmHinPQDuct.vb:1087
  Dpos_1                 INTEGER,  -- 001/frmHinPQDuct.vb:1044
  DuctCode               TEXT,  -- 001/basReadRoomDataSen.Read.vb:894
  DuctCode_1             TEXT,  -- 001/frmHinPQDuct.vb:1018
  Effect                 REAL,  -- 001/frmHinPQDuct.vb:1323
  Effect_1               REAL,  -- 001/frmHinPQDuct.vb:1323
  EffectQ                REAL,  -- 001/frmHinPQDuct.vb:1046
  EffectQ0               REAL,  -- 001/frmHinPQDuct.vb:1323
  EffectQ1               REAL,  -- 001/frmHinPQDuct.vb:1323
  Hinban                 TEXT,  -- 001/frmChgHinban.vb:913
  HinbanB1               TEXT,  -- 001/frmHinPQDuct.vb:1323
  KikiFlg                INTEGER,  -- 001/frmDuctExtension.vb:369
  KikiType               INTEGER,  -- 001/basReadRoomDataSen.Read.vb:884
  LH                     INTEGER,  -- 001/frmHinPQDuct.vb:1090
  LH_1                   INTEGER,  -- 001/frmHinPQDuct.vb:1049
  Mas                    REAL,  -- 001/frmHinPQDuct.vb:1084
  Mas_1                  REAL,  -- 001/frmHinPQDuct.vb:1041
  P1                     REAL,  -- 001/frmHinPQDuct.vb:1085
  P1_1                   REAL,  -- 001/frmHinPQDuct.vb:1042
  Q0                     REAL,  -- 001/frmHinPQDuct.vb:1323
  RoomID                 INTEGER,  -- 001/basReadRoomDataSen.Read.vb:884
  RoomIDSub              INTEGER,  -- 001/basReadRoomDataSen.Read.vb:884
  Syu                    TEXT,  -- 001/frmDuctExtension.vb:369
  Syu_1                  TEXT,  -- 001/frmHinPQDuct.vb:1011
  zetaB1                 REAL,  -- 001/frmHinPQDuct.vb:1097
  zetaB1_1               REAL  -- 001/frmHinPQDuct.vb:1057
);

CREATE TABLE tblDuctPipeMulti (
  Dlen_0                 REAL,  -- 001/frmHinPQDuctMulti.ReadData.vb:104
  Dlen_1                 REAL,  -- 001/frmHinPQDuctMulti.ReadData.vb:145
  Dlen_2                 REAL,  -- 001/frmHinPQDuctMulti.ReadData.vb:177
  Dpos_0                 INTEGER,  -- 001/frmHinPQDuctMulti.ReadData.vb:105
  Dpos_1                 INTEGER,  -- 001/frmHinPQDuctMulti.ReadData.vb:146
  Dpos_2                 INTEGER,  -- 001/frmHinPQDuctMulti.ReadData.vb:178
  DuctCode_0             TEXT,  -- 001/frmHinPQDuctMulti.ReadData.vb:120
  DuctCode_1             TEXT,  -- 001/frmHinPQDuctMulti.ReadData.vb:156
  DuctCode_2             TEXT,  -- 001/frmHinPQDuctMulti.ReadData.vb:182
  EffectQ                REAL,  -- 001/frmHinPQDuctMulti.ReadData.vb:201
  GrilleCnt              INTEGER,  -- 001/frmHinPQDuctMulti.ReadData.vb:211
  Hinban                 TEXT,  -- 001/frmChgHinban.vb:942
  HinbanA1               TEXT,  -- 001/frmHinPQDuctMulti.ReadData.vb:101
  HinbanA2               TEXT,  -- 001/frmHinPQDuctMulti.ReadData.vb:142
  KikiType               INTEGER,  -- 001/frmHinPQDuctMulti.ReadData.vb:46
  LH                     INTEGER,  -- 001/frmHinPQDuctMulti.ReadData.vb:204
  Mas_0                  REAL,  -- 001/frmHinPQDuctMulti.ReadData.vb:102
  Mas_1                  REAL,  -- 001/frmHinPQDuctMulti.ReadData.vb:143
  Mas_2                  REAL,  -- 001/frmHinPQDuctMulti.ReadData.vb:175
  P1_0                   REAL,  -- 001/frmHinPQDuctMulti.ReadData.vb:103
  P1_1                   REAL,  -- 001/frmHinPQDuctMulti.ReadData.vb:144
  P1_2                   REAL,  -- 001/frmHinPQDuctMulti.ReadData.vb:176
  RoomID                 INTEGER,  -- 001/frmChgHinban.vb:934
  RoomIDSub              INTEGER,  -- 001/frmChgHinban.vb:934
  RoomName_0             TEXT,  -- 001/frmHinPQDuctMulti.ReadData.vb:228
  RoomName_1             TEXT,  -- 001/frmHinPQDuctMulti.ReadData.vb:229
  Syu_0                  TEXT,  -- 001/frmHinPQDuctMulti.ReadData.vb:125
  Syu_1                  TEXT,  -- 001/frmHinPQDuctMulti.ReadData.vb:160
  Syu_2                  TEXT,  -- 001/frmHinPQDuctMulti.ReadData.vb:185
  zetaA1                 REAL,  -- 001/frmHinPQDuctMulti.ReadData.vb:112
  zetaA2                 REAL,  -- 001/frmHinPQDuctMulti.ReadData.vb:150
  zetaB1                 REAL  -- 001/frmHinPQDuctMulti.ReadData.vb:97
);

-- positional INSERT with 27 values: order is fixed.
CREATE TABLE tblZukei (
  ZumenID                INTEGER,  -- 001/basZumen_Duct04.vb:643 INSERT tblZukei values(...) has 27 positional values: keep this column order
  ZumenType              INTEGER,  -- 001/basZumen_Duct04.vb:43
  ZukeiType              TEXT,  -- 001/basZumen_Duct04.vb:34
  Strings                TEXT,  -- 001/basZumen_Duct04.vb:45
  Value1                 INTEGER,  -- 001/basZumen_Duct04.vb:49
  Value2                 INTEGER,  -- 001/basZumen_Duct04.vb:50
  Value3                 INTEGER,  -- 001/basZumen_Duct04.vb:100
  Value4                 INTEGER,  -- 001/basZumen_Duct04.vb:101
  Value5                 INTEGER,  -- 001/basZumen_Duct04.vb:51
  Value6                 INTEGER,  -- 001/basZumen_Duct04.vb:52
  Value7                 INTEGER,  -- 001/basZumen_Duct04.vb:104
  Value8                 INTEGER,  -- 001/basZumen_Duct04.vb:105
  Value9                 REAL,  -- 001/basZumen_Duct04.vb:53
  GroopNo                INTEGER,  -- 001/basZumen_Duct04.vb:34
  KikiType               INTEGER,  -- 001/basZumen_Duct04.vb:60
  Dsize                  INTEGER,  -- 001/basZumen_Duct04.vb:61
  DsizePos               INTEGER,  -- 001/basZumen_Duct04.vb:62
  Kigou                  TEXT,  -- 001/basZumen_Duct04.vb:63
  KigouPos               INTEGER,  -- 001/basZumen_Duct04.vb:64
  Hinban                 TEXT,  -- 001/basZumen_Duct04.vb:65
  RoomID                 INTEGER,  -- 001/basZumen_Duct04.vb:66
  RoomIDSub              INTEGER,  -- 001/basZumen_Duct04.vb:67
  ColorCodeName          TEXT,  -- 001/basZumen_Duct04.vb:68
  KigouMove              INTEGER,  -- 001/basZumen_Duct04.vb:69
  KigouX                 INTEGER,  -- 001/basZumen_Duct04.vb:70
  KigouY                 INTEGER,  -- 001/basZumen_Duct04.vb:71
  Reserve27              INTEGER  -- name unknown: 27th value (always 0) of positional INSERT 001/basZumen_Duct04.vb:643
);

CREATE TABLE tblZukeiD (
  Strings                TEXT,  -- 001/basMituTotal.Flags.vb:126
  ZukeiType              TEXT,  -- 001/basMituTotal.Flags.vb:121
  ZumenType              INTEGER  -- 001/basMituTotal.Flags.vb:121
);

CREATE TABLE tblZukeiKigou (
  ZumenID                INTEGER  -- 001/frmMain.FlexOther.vb:176 only "DELETE FROM tblZukeiKigou"; columns unknown
);

CREATE TABLE tblEstimateNew (
  BaseName               TEXT,  -- 001/basMituTotal.HyousiData.vb:625
  Daisu                  INTEGER,  -- 001/basMituTotal.HyousiData.vb:678
  Floor                  TEXT,  -- 001/basMituTotal.HyousiData.vb:740
  Groop                  INTEGER,  -- 001/basMituTotal.Flags.vb:54
  Hinban                 TEXT,  -- 001/basMituTotal.HyousiData.vb:629
  Kingaku                INTEGER,  -- 001/basMituTotal.HyousiData.vb:683
  PAC_Flg                INTEGER,  -- 001/basMituTotal.HyousiData.vb:1248
  SeqNumber              INTEGER,  -- 001/basMituTotal.HyousiData.vb:208
  Syu                    INTEGER,  -- 001/basMituTotal.HyousiData.vb:631
  Tanka                  INTEGER  -- 001/basMituTotal.HyousiData.vb:668
);

CREATE TABLE tblPAC_Order (
  BuzaiID                INTEGER,  -- 001/basMituTotal.Flags.vb:352
  FloorID                INTEGER,  -- 001/basMituTotal.Flags.vb:355
  HontID                 INTEGER,  -- 001/basMituTotal.Flags.vb:352
  Order_No               INTEGER  -- 001/basMituTotal.Flags.vb:357
);

CREATE TABLE tbl_FORM (
  Kaisya_Code            TEXT,  -- 001/basMituTotal.HyousiData.vb:82
  Nouki_Sw               INTEGER,  -- 001/basMituTotal.HyousiData.vb:81
  Select_Pat_No          INTEGER  -- 001/basMituTotal.HyousiData.vb:80
);

CREATE TABLE tbl_Head (
  BASHO_0                TEXT,  -- 001/basMituTotal.HyousiData.vb:109
  BASHO_1                TEXT,  -- 001/basMituTotal.HyousiData.vb:110
  JOKEN_0                TEXT,  -- 001/basMituTotal.HyousiData.vb:114
  JOKEN_1                TEXT,  -- 001/basMituTotal.HyousiData.vb:115
  KIGEN                  INTEGER,  -- 001/basMituTotal.HyousiData.vb:113
  UNCHIN_0               TEXT,  -- 001/basMituTotal.HyousiData.vb:111
  UNCHIN_1               TEXT  -- 001/basMituTotal.HyousiData.vb:112
);

CREATE TABLE tbl_Bikou (
  Bikou                  TEXT,  -- 001/basMituTotal.HyousiData.vb:149
  ColorCodeName          TEXT,  -- 001/basMituTotal.HyousiData.vb:150
  Font_Style             INTEGER,  -- 001/basMituTotal.HyousiData.vb:151
  Pat_No                 INTEGER,  -- 001/basMituTotal.HyousiData.vb:136
  RecNo                  INTEGER  -- 001/basMituTotal.HyousiData.vb:136
);

-- Notes CSV staging: column j receives CSV field j-1 by position (names unknown in code; the original comment calls them Field01..). Needs >= 77 columns.
CREATE TABLE tblNots01 (
  RecNo                  INTEGER,  -- 002/basNotes.vb:221 INSERT (RecNo) VALUES (1)
  Field01                TEXT,  -- 002/basNotes.vb:262 UPDATE SET <GetName(j)> (j=1..76)
  Field02                TEXT,
  Field03                TEXT,
  Field04                TEXT,
  Field05                TEXT,
  Field06                TEXT,
  Field07                TEXT,
  Field08                TEXT,
  Field09                TEXT,
  Field10                TEXT,
  Field11                TEXT,
  Field12                TEXT,
  Field13                TEXT,
  Field14                TEXT,
  Field15                TEXT,
  Field16                TEXT,
  Field17                TEXT,
  Field18                TEXT,
  Field19                TEXT,
  Field20                TEXT,
  Field21                TEXT,
  Field22                TEXT,
  Field23                TEXT,
  Field24                TEXT,
  Field25                TEXT,
  Field26                TEXT,
  Field27                TEXT,
  Field28                TEXT,
  Field29                TEXT,
  Field30                TEXT,
  Field31                TEXT,
  Field32                TEXT,
  Field33                TEXT,
  Field34                TEXT,
  Field35                TEXT,
  Field36                TEXT,
  Field37                TEXT,
  Field38                TEXT,
  Field39                TEXT,
  Field40                TEXT,
  Field41                TEXT,
  Field42                TEXT,
  Field43                TEXT,
  Field44                TEXT,
  Field45                TEXT,
  Field46                TEXT,
  Field47                TEXT,
  Field48                TEXT,
  Field49                TEXT,
  Field50                TEXT,
  Field51                TEXT,
  Field52                TEXT,
  Field53                TEXT,
  Field54                TEXT,
  Field55                TEXT,
  Field56                TEXT,
  Field57                TEXT,
  Field58                TEXT,
  Field59                TEXT,
  Field60                TEXT,
  Field61                TEXT,
  Field62                TEXT,
  Field63                TEXT,
  Field64                TEXT,
  Field65                TEXT,
  Field66                TEXT,
  Field67                TEXT,
  Field68                TEXT,
  Field69                TEXT,
  Field70                TEXT,
  Field71                TEXT,
  Field72                TEXT,
  Field73                TEXT,
  Field74                TEXT,
  Field75                TEXT,
  Field76                TEXT
);

-- Needs >= 121 columns (j = 1..120).
CREATE TABLE tblNots02 (
  RecNo                  INTEGER,  -- 002/basNotes.vb:473
  Field01                TEXT,  -- 002/basNotes.vb:499 UPDATE SET <GetName(j)> (j=1..120)
  Field02                TEXT,
  Field03                TEXT,
  Field04                TEXT,
  Field05                TEXT,
  Field06                TEXT,
  Field07                TEXT,
  Field08                TEXT,
  Field09                TEXT,
  Field10                TEXT,
  Field11                TEXT,
  Field12                TEXT,
  Field13                TEXT,
  Field14                TEXT,
  Field15                TEXT,
  Field16                TEXT,
  Field17                TEXT,
  Field18                TEXT,
  Field19                TEXT,
  Field20                TEXT,
  Field21                TEXT,
  Field22                TEXT,
  Field23                TEXT,
  Field24                TEXT,
  Field25                TEXT,
  Field26                TEXT,
  Field27                TEXT,
  Field28                TEXT,
  Field29                TEXT,
  Field30                TEXT,
  Field31                TEXT,
  Field32                TEXT,
  Field33                TEXT,
  Field34                TEXT,
  Field35                TEXT,
  Field36                TEXT,
  Field37                TEXT,
  Field38                TEXT,
  Field39                TEXT,
  Field40                TEXT,
  Field41                TEXT,
  Field42                TEXT,
  Field43                TEXT,
  Field44                TEXT,
  Field45                TEXT,
  Field46                TEXT,
  Field47                TEXT,
  Field48                TEXT,
  Field49                TEXT,
  Field50                TEXT,
  Field51                TEXT,
  Field52                TEXT,
  Field53                TEXT,
  Field54                TEXT,
  Field55                TEXT,
  Field56                TEXT,
  Field57                TEXT,
  Field58                TEXT,
  Field59                TEXT,
  Field60                TEXT,
  Field61                TEXT,
  Field62                TEXT,
  Field63                TEXT,
  Field64                TEXT,
  Field65                TEXT,
  Field66                TEXT,
  Field67                TEXT,
  Field68                TEXT,
  Field69                TEXT,
  Field70                TEXT,
  Field71                TEXT,
  Field72                TEXT,
  Field73                TEXT,
  Field74                TEXT,
  Field75                TEXT,
  Field76                TEXT,
  Field77                TEXT,
  Field78                TEXT,
  Field79                TEXT,
  Field80                TEXT,
  Field81                TEXT,
  Field82                TEXT,
  Field83                TEXT,
  Field84                TEXT,
  Field85                TEXT,
  Field86                TEXT,
  Field87                TEXT,
  Field88                TEXT,
  Field89                TEXT,
  Field90                TEXT,
  Field91                TEXT,
  Field92                TEXT,
  Field93                TEXT,
  Field94                TEXT,
  Field95                TEXT,
  Field96                TEXT,
  Field97                TEXT,
  Field98                TEXT,
  Field99                TEXT,
  Field100               TEXT,
  Field101               TEXT,
  Field102               TEXT,
  Field103               TEXT,
  Field104               TEXT,
  Field105               TEXT,
  Field106               TEXT,
  Field107               TEXT,
  Field108               TEXT,
  Field109               TEXT,
  Field110               TEXT,
  Field111               TEXT,
  Field112               TEXT,
  Field113               TEXT,
  Field114               TEXT,
  Field115               TEXT,
  Field116               TEXT,
  Field117               TEXT,
  Field118               TEXT,
  Field119               TEXT,
  Field120               TEXT
);

-- Needs >= 54 columns (j = 1..53); rows RecNo 1 and 2.
CREATE TABLE tblNots022 (
  RecNo                  INTEGER,  -- 002/basNotes.vb:544 (rows RecNo 1 and 2)
  Field01                TEXT,  -- 002/basNotes.vb:574 UPDATE SET <GetName(j)> WHERE RecNo=1|2 (j=1..54)
  Field02                TEXT,
  Field03                TEXT,
  Field04                TEXT,
  Field05                TEXT,
  Field06                TEXT,
  Field07                TEXT,
  Field08                TEXT,
  Field09                TEXT,
  Field10                TEXT,
  Field11                TEXT,
  Field12                TEXT,
  Field13                TEXT,
  Field14                TEXT,
  Field15                TEXT,
  Field16                TEXT,
  Field17                TEXT,
  Field18                TEXT,
  Field19                TEXT,
  Field20                TEXT,
  Field21                TEXT,
  Field22                TEXT,
  Field23                TEXT,
  Field24                TEXT,
  Field25                TEXT,
  Field26                TEXT,
  Field27                TEXT,
  Field28                TEXT,
  Field29                TEXT,
  Field30                TEXT,
  Field31                TEXT,
  Field32                TEXT,
  Field33                TEXT,
  Field34                TEXT,
  Field35                TEXT,
  Field36                TEXT,
  Field37                TEXT,
  Field38                TEXT,
  Field39                TEXT,
  Field40                TEXT,
  Field41                TEXT,
  Field42                TEXT,
  Field43                TEXT,
  Field44                TEXT,
  Field45                TEXT,
  Field46                TEXT,
  Field47                TEXT,
  Field48                TEXT,
  Field49                TEXT,
  Field50                TEXT,
  Field51                TEXT,
  Field52                TEXT,
  Field53                TEXT,
  Field54                TEXT
);

CREATE TABLE tblNots03 (
  RecNo                  INTEGER,  -- 002/basNotes.vb:789 INSERT (RecNo) VALUES (k)
  Aite                   TEXT,  -- 002/basNotes.vb:412 (AnsiLeftB 50 bytes)
  Aite_New               TEXT,  -- 002/basNotes.vb:413
  Tan                    TEXT,  -- 002/basNotes.vb:420
  Adress                 TEXT,  -- 002/basNotes.vb:426
  Tel                    TEXT,  -- 002/basNotes.vb:432
  Fax                    TEXT,  -- 002/basNotes.vb:438
  Buka                   TEXT  -- 002/basNotes.vb:444
);

-- New-format import writes columns 1..5 (Field01, Dummy_1, Dummy_2, WebHouse_N1, WebHouse_N2) by position; ALTER adds the last 4 when missing.
CREATE TABLE tblNots08 (
  RecNo                  INTEGER,  -- 002/basNotes.vb:1022
  Field01                TEXT,  -- 002/basNotes.Pre151214.vb:1128 (old format writes only column 1)
  Dummy_1                TEXT,  -- 002/basFieldUpdate_Notes.vb:8 ALTER ADD String
  Dummy_2                TEXT,  -- 002/basFieldUpdate_Notes.vb:9 ALTER ADD String
  WebHouse_N1            TEXT,  -- 002/basNotes.vb:1087 (ALTER ADD at :10)
  WebHouse_N2            TEXT  -- 002/basNotes.vb:1092 (ALTER ADD at :11)
);

-- Rows of the template: tblPhase is only ever UPDATEd without a WHERE (so it holds exactly one row, every phase not done),
-- tblVer names the data version shown in the project list.
INSERT INTO tblPhase (mcintPhaseCalcDuct, mcintPhaseCalcDuctSpec, mcintPhaseEdit1, mcintPhaseEdit2, mcintPhasePlanning, mcintPhasePrint, mcintPhaseSelect)
  VALUES (0, 0, 0, 0, 0, 0, 0);
INSERT INTO tblVer (Ver) VALUES ('1.00');
