-- MstHinAutoSP.mdb: the automatic-selection master of plan groups 2 and up; same schema as MstHinAutoPES (read only).
-- Built by data/Data.targets with the sqlite3 CLI into bin/Mdata/MstHinAutoSP.mdb (a SQLite file under the Jet file name;
-- the OleDb stand-in reads it). Declared types follow Jet: INTEGER, REAL, TEXT, DATETIME.
-- Schema: the columns the code of both parts uses; keep the column order of the tables read or inserted by position.

CREATE TABLE tblDispVer (
  Ver                    TEXT,  -- 002/frmEULA.vb:53
  yymmdd                 TEXT  -- 002/frmMain.StartPage.vb:366
);

CREATE TABLE tblHinGroupName_ACHRate (
  ACHRate                REAL,  -- 001/basReadRoomDataSen.CalcEffect.vb:222
  DuctFlg                TEXT,  -- 001/basPqPrintSpline.ChkDuctHin.vb:53
  GroupName              TEXT,  -- 001/frmMain.PageInSelect.vb:310
  GroupNo                INTEGER,  -- 001/basFanKiki.vb:1462
  HoodFlg                TEXT,  -- 001/basFanKiki.vb:1471
  Important              TEXT,  -- 002/frmMain.ChangePhase.vb:278
  KenzaiNote             TEXT,  -- 001/frmMain.PageOutSelect.vb:146
  KW_KWC                 INTEGER,  -- 001/frmMain.PageInSelect.vb:336
  Other_Hood             INTEGER,  -- 001/frmMain.PageInSelect.vb:335
  RecNo                  INTEGER,  -- 001/basMituTotal.SetTugite.vb:173
  Revision_flg           INTEGER,  -- 001/frmRevisionSet.vb:217
  Revision_id            INTEGER,  -- 001/frmRevisionSet.vb:219
  Revision_ini           INTEGER,  -- 001/frmRevisionSet.vb:218
  SetFlg                 INTEGER,  -- 001/basReadRoomDataSen.CalcEffect.vb:217
  TugiteFlg              TEXT,  -- 001/basMituTotal.SetTugite.vb:177
  UpdateDate             DATETIME  -- 002/frmMain.ChangePhase.vb:276
);

CREATE TABLE tblHinDisplayList_ND (
  GroupNo                INTEGER,  -- 001/basKikiFlg_N.vb:1738
  HoodCtrl               INTEGER,  -- 001/basKikiFlg_N.vb:1744
  KikiFlg_N              TEXT,  -- 001/frmHinban.HoodCombo.vb:437
  MainPN                 TEXT,  -- 001/frmHinban.HontaiClick.vb:209
  mesc                   INTEGER,  -- 001/frmHinban.HoodCombo.vb:414 WHERE ... AND mesc<>1
  Node                   INTEGER,  -- 001/frmHinban.HoodCombo.vb:425
  NodeName               TEXT,  -- 001/frmHinban.HoodCombo.vb:429
  RecNo                  INTEGER,  -- 001/frmHinban.HoodCombo.vb:425
  SW_ONOFF               INTEGER  -- 001/frmHinban.HoodCombo.vb:440
);

CREATE TABLE tblHinDuctList (
  Code2                  TEXT,  -- 001/basFigure.vb:1130
  GroupNo                INTEGER,  -- 001/basFigure.vb:1130
  mesc                   INTEGER,  -- 001/basFigure.vb:1143
  mesc_ND                INTEGER  -- 001/basFigure.vb:1141
);

-- Read positionally (001 basReadRoomDataSen.AutoHinban.vb:90-118): exactly 18 columns; names of pos 0,1,3,4 are assumptions (only GroupNo, ButtonNo, RecNo are named in SQL).
CREATE TABLE tblHinAuto (
  GroupNo                INTEGER,  -- pos0 (assumed) WHERE GroupNo= 001/basReadRoomDataSen.AutoHinban.vb:77
  ButtonNo               INTEGER,  -- pos1 (assumed) WHERE ButtonNo=
  RoomNo                 INTEGER,  -- pos2 室ナンバー Wk_DataNo 001/basReadRoomDataSen.AutoHinban.vb:163
  RecNo                  INTEGER,  -- pos3 (assumed) ORDER BY RecNo
  Memo                   TEXT,  -- pos4 not read (assumed)
  AreaNo                 INTEGER,  -- pos5 系統 Wk_AreaNo :167
  PlanFlg                INTEGER,  -- pos6 計算対象 Wk_PlanFlg :154/:170
  ClassFlg               INTEGER,  -- pos7 分類 :173
  HCAB                   INTEGER,  -- pos8 集約 :176
  AirTypeSensor          INTEGER,  -- pos9 AirTypeSensor :179
  Setyou                 INTEGER,  -- pos10 設置条件 (1-based rule row no.) :182
  FlgSub                 INTEGER,  -- pos11 分系 :185
  HumSensor              INTEGER,  -- pos12 湿度 :188
  QPS                    INTEGER,  -- pos13 QPS :191
  QStr                   TEXT,  -- pos14 Trim() :194
  VrfName                TEXT,  -- pos15 Trim() :196
  PartNum                TEXT,  -- pos16 Trim() :195
  PriorityRank           INTEGER  -- pos17 :197 (col 18 = added "chk" status column)
);

CREATE TABLE tblHinAutoControl (
  ButtonNo_1             INTEGER,  -- 001/frmMain.FlexOther.vb:252
  ButtonNo_2             INTEGER,  -- 001/frmMain.FlexOther.vb:252
  GroupNo                INTEGER,  -- 001/frmMain.FlexOther.vb:252
  RA_Flg                 INTEGER,  -- 001/frmMain.FlexOther.vb:261
  SA_Flg                 INTEGER  -- 001/frmMain.FlexOther.vb:256
);

CREATE TABLE tblHinAddEstimate (
  Area                   INTEGER,  -- 001/basMituTotal.SangyouBuzai.vb:93
  ButtonNo               INTEGER,  -- 001/frmMain.UpdateEstimate.vb:128
  Daisu                  INTEGER,  -- 001/basMituTotal.SangyouBuzai.vb:128
  FD                     INTEGER,  -- 001/frmMain.UpdateEstimate.vb:116
  GroupNo                INTEGER,  -- 001/basMituTotal.SangyouBuzai.vb:60
  Hinban_Slave           TEXT,  -- 001/basMituTotal.SangyouBuzai.vb:70
  IPflg                  INTEGER,  -- 001/basMituTotal.SangyouBuzai.vb:60
  JointName              TEXT,  -- 001/frmMain.UpdateEstimate.vb:113
  JointNameCNT           TEXT,  -- 001/frmMain.UpdateEstimate.vb:114
  MainPN                 TEXT  -- 001/basMituTotal.SangyouBuzai.vb:60
);

CREATE TABLE tblHinHood (
  duct                   INTEGER,  -- 001/basFanKiki.vb:586
  Fuzoku_Garari          INTEGER,  -- 001/basKikiBaseSet.vb:1329
  Fuzoku_Musiami         INTEGER,  -- 001/basKikiBaseSet.vb:1329
  FY_Hinban              TEXT,  -- 001/basFanKiki.vb:598
  FY_Hinban_FD           TEXT,  -- 001/basFanKiki.vb:617
  FY_Hinban_FD120        TEXT,  -- 001/basFanKiki.vb:608
  GroupNo                INTEGER,  -- 001/basKikiBaseSet.vb:1329
  Keijyou                INTEGER,  -- 001/basKikiBaseSet.vb:1329
  Other_Hinban           TEXT,  -- 001/basFanKiki.vb:602
  Other_Hinban_FD        TEXT,  -- 001/basFanKiki.vb:621
  Other_Hinban_FD120     TEXT,  -- 001/basFanKiki.vb:612
  VB_Hinban              TEXT,  -- 001/basFanKiki.vb:600
  VB_Hinban_FD           TEXT,  -- 001/basFanKiki.vb:619
  VB_Hinban_FD120        TEXT,  -- 001/basFanKiki.vb:610
  Wind                   INTEGER,  -- 001/basKikiBaseSet.vb:1329
  Youto                  INTEGER,  -- 001/basKikiBaseSet.vb:1329
  Zaisitu                INTEGER  -- 001/basKikiBaseSet.vb:1329
);

CREATE TABLE tblHinHoodControl (
  AirInDisp              INTEGER,  -- 001/basKikiBaseSet.vb:1014
  AirInDispF             INTEGER,  -- 001/basKikiBaseSet.vb:1018
  AirInDispN             INTEGER,  -- 001/basKikiBaseSet.vb:1016
  AirInHiLo              INTEGER,  -- 001/basKikiBaseSet.vb:881
  AirInType              INTEGER,  -- 001/basKikiBaseSet.vb:876
  ButtonNo               INTEGER,  -- 001/basKikiBaseSet.vb:863
  GroupNo                INTEGER,  -- 001/basKikiBaseSet.vb:863
  HiLo                   INTEGER,  -- 001/basKikiBaseSet.vb:871
  HiLoDisp               INTEGER,  -- 001/basKikiBaseSet.vb:1012
  HoodDisp               INTEGER,  -- 001/basKikiBaseSet.vb:1004
  HoodDisp_V             INTEGER,  -- 001/basKikiBaseSet.vb:1008
  NetDisp                INTEGER,  -- 001/basKikiBaseSet.vb:1010
  QhiDisp                INTEGER,  -- 001/basKikiBaseSet.vb:1002
  QhiDisp_V              INTEGER,  -- 001/basKikiBaseSet.vb:1006
  QhiType                INTEGER,  -- 001/basKikiBaseSet.vb:1024
  SlitDisp               INTEGER,  -- 001/basKikiBaseSet.vb:1020
  SW                     INTEGER,  -- 001/basKikiBaseSet.vb:893
  SWC                    INTEGER,  -- 001/basKikiBaseSet.vb:890
  VBDisp                 INTEGER  -- 001/basKikiBaseSet.vb:1022
);

CREATE TABLE tblHinHoodControl_Qhi_D (
  ButtonNo               INTEGER,  -- 001/basKikiBaseSet.vb:483
  GroupNo                INTEGER,  -- 001/basKikiBaseSet.vb:483
  Iro                    TEXT,  -- 001/basKikiBaseSet.vb:535
  QhiFD                  INTEGER,  -- 001/basKikiBaseSet.vb:515
  QhiHiLo                INTEGER,  -- 001/basKikiBaseSet.vb:510
  QhiShape               INTEGER,  -- 001/basKikiBaseSet.vb:525
  QhiType                INTEGER,  -- 001/basKikiBaseSet.vb:490
  QhiZai                 INTEGER,  -- 001/basKikiBaseSet.vb:520
  VB                     INTEGER  -- 001/basKikiBaseSet.vb:530
);

CREATE TABLE tblHinHoodControl_Qhi_V (
  ButtonNo               INTEGER,  -- 001/basKikiBaseSet.vb:557
  GroupNo                INTEGER,  -- 001/basKikiBaseSet.vb:557
  Iro                    TEXT,  -- 001/basKikiBaseSet.vb:601
  QhiFD                  INTEGER,  -- 001/basKikiBaseSet.vb:581
  QhiHiLo                INTEGER,  -- 001/basKikiBaseSet.vb:576
  QhiShape               INTEGER,  -- 001/basKikiBaseSet.vb:591
  QhiType                INTEGER,  -- 001/basKikiBaseSet.vb:562
  QhiZai                 INTEGER,  -- 001/basKikiBaseSet.vb:586
  VB                     INTEGER  -- 001/basKikiBaseSet.vb:596
);

CREATE TABLE tblHinHoodControl_OA_D (
  Ami                    INTEGER,  -- 001/basKikiBaseSet.vb:653
  ButtonNo               INTEGER,  -- 001/basKikiBaseSet.vb:623
  FD                     INTEGER,  -- 001/basKikiBaseSet.vb:628
  Garari                 INTEGER,  -- 001/basKikiBaseSet.vb:648
  GroupNo                INTEGER,  -- 001/basKikiBaseSet.vb:623
  Iro                    TEXT,  -- 001/basKikiBaseSet.vb:663
  Shape                  INTEGER,  -- 001/basKikiBaseSet.vb:638
  Use                    INTEGER,  -- 001/basKikiBaseSet.vb:643
  VB                     INTEGER,  -- 001/basKikiBaseSet.vb:658
  Zai                    INTEGER  -- 001/basKikiBaseSet.vb:633
);

CREATE TABLE tblHinHoodControl_OA_V (
  Ami                    INTEGER,  -- 001/basKikiBaseSet.vb:773
  ButtonNo               INTEGER,  -- 001/basKikiBaseSet.vb:743
  FD                     INTEGER,  -- 001/basKikiBaseSet.vb:748
  Garari                 INTEGER,  -- 001/basKikiBaseSet.vb:768
  GroupNo                INTEGER,  -- 001/basKikiBaseSet.vb:743
  Iro                    TEXT,  -- 001/basKikiBaseSet.vb:783
  Shape                  INTEGER,  -- 001/basKikiBaseSet.vb:758
  Use                    INTEGER,  -- 001/basKikiBaseSet.vb:763
  VB                     INTEGER,  -- 001/basKikiBaseSet.vb:778
  Zai                    INTEGER  -- 001/basKikiBaseSet.vb:753
);

CREATE TABLE tblHinHoodControl_EA_D (
  Ami                    INTEGER,  -- 001/basKikiBaseSet.vb:713
  ButtonNo               INTEGER,  -- 001/basKikiBaseSet.vb:683
  FD                     INTEGER,  -- 001/basKikiBaseSet.vb:688
  Garari                 INTEGER,  -- 001/basKikiBaseSet.vb:708
  GroupNo                INTEGER,  -- 001/basKikiBaseSet.vb:683
  Iro                    TEXT,  -- 001/basKikiBaseSet.vb:723
  Shape                  INTEGER,  -- 001/basKikiBaseSet.vb:698
  Use                    INTEGER,  -- 001/basKikiBaseSet.vb:703
  VB                     INTEGER,  -- 001/basKikiBaseSet.vb:718
  Zai                    INTEGER  -- 001/basKikiBaseSet.vb:693
);

CREATE TABLE tblHinHoodControl_EA_V (
  Ami                    INTEGER,  -- 001/basKikiBaseSet.vb:833
  ButtonNo               INTEGER,  -- 001/basKikiBaseSet.vb:803
  FD                     INTEGER,  -- 001/basKikiBaseSet.vb:808
  Garari                 INTEGER,  -- 001/basKikiBaseSet.vb:828
  GroupNo                INTEGER,  -- 001/basKikiBaseSet.vb:803
  Iro                    TEXT,  -- 001/basKikiBaseSet.vb:843
  Shape                  INTEGER,  -- 001/basKikiBaseSet.vb:818
  Use                    INTEGER,  -- 001/basKikiBaseSet.vb:823
  VB                     INTEGER,  -- 001/basKikiBaseSet.vb:838
  Zai                    INTEGER  -- 001/basKikiBaseSet.vb:813
);

-- tblDispVer: the first row gives the version in the licence dialog's title (Ver) and the date of the data that the update
-- notice compares with the published release date (yymmdd, a date the current culture parses).
INSERT INTO tblDispVer (Ver, yymmdd) VALUES ('1.00', '2024/04/01');
-- tblHinGroupName_ACHRate: one row per plan group of this file (SP: group 2). HoodFlg / TugiteFlg / DuctFlg name the
-- INTEGER column of tbl_Hood / tbl_Tugite / tblDuctHin (MstHinE) that marks the parts of this group.
INSERT INTO tblHinGroupName_ACHRate (ACHRate, DuctFlg, GroupName, GroupNo, HoodFlg, Important, KenzaiNote, KW_KWC, Other_Hood, RecNo,
  Revision_flg, Revision_id, Revision_ini, SetFlg, TugiteFlg, UpdateDate)
  VALUES (0.5, 'GroupFlg2', 'シロッコパック', 2, 'GroupFlg2', '使用品番を確認して下さい。', '', 0, 0, 1,
  1, 2, 0, 0, 'GroupFlg2', '2024-04-01 00:00:00');

-- @@ Ph04 master rows @@
-- Ph04 master rows (setdata) for plan group 2: selection rules, hood and switch defaults, the
-- equipment lists of the model-change dialog and the duct kinds. Values are invented and agree with
-- the products in MstHinE.sql (setdata section).

-- Selection rules (tblHinAuto, read by position): pos5 = RoomTypeID of the room, pos6 0 = constant
-- ventilation grid / 1 = local ventilation grid, pos7 0 = shared areas / 1 = individual rooms, pos9 99 = Q-hi from the
-- Q-hi settings, pos13 2 = several units when one is not enough, pos14 = the MainPN chosen.
INSERT INTO tblHinAuto (GroupNo, ButtonNo, RoomNo, RecNo, Memo, AreaNo, PlanFlg, ClassFlg, HCAB, AirTypeSensor, Setyou, FlgSub, HumSensor, QPS, QStr, VrfName, PartNum, PriorityRank) VALUES (2, 11, 1, 1, '居室 常時', 1, 0, 0, 0, 0, 0, 0, 0, 2, 'ZP-10A', '', '', 0);
INSERT INTO tblHinAuto (GroupNo, ButtonNo, RoomNo, RecNo, Memo, AreaNo, PlanFlg, ClassFlg, HCAB, AirTypeSensor, Setyou, FlgSub, HumSensor, QPS, QStr, VrfName, PartNum, PriorityRank) VALUES (2, 11, 2, 2, 'トイレ 常時', 2, 0, 0, 0, 0, 0, 0, 0, 2, 'ZC-10A', '', '', 0);
INSERT INTO tblHinAuto (GroupNo, ButtonNo, RoomNo, RecNo, Memo, AreaNo, PlanFlg, ClassFlg, HCAB, AirTypeSensor, Setyou, FlgSub, HumSensor, QPS, QStr, VrfName, PartNum, PriorityRank) VALUES (2, 11, 3, 3, '洗面所 常時', 4, 0, 0, 0, 0, 0, 0, 0, 2, 'ZC-10A', '', '', 0);
INSERT INTO tblHinAuto (GroupNo, ButtonNo, RoomNo, RecNo, Memo, AreaNo, PlanFlg, ClassFlg, HCAB, AirTypeSensor, Setyou, FlgSub, HumSensor, QPS, QStr, VrfName, PartNum, PriorityRank) VALUES (2, 11, 4, 4, '浴室 常時', 3, 0, 0, 0, 0, 0, 0, 0, 2, 'ZC-10B', '', '', 0);
INSERT INTO tblHinAuto (GroupNo, ButtonNo, RoomNo, RecNo, Memo, AreaNo, PlanFlg, ClassFlg, HCAB, AirTypeSensor, Setyou, FlgSub, HumSensor, QPS, QStr, VrfName, PartNum, PriorityRank) VALUES (2, 11, 5, 5, '居室 個別 常時', 1, 0, 1, 0, 0, 0, 0, 0, 2, 'ZP-10A', '', '', 0);
INSERT INTO tblHinAuto (GroupNo, ButtonNo, RoomNo, RecNo, Memo, AreaNo, PlanFlg, ClassFlg, HCAB, AirTypeSensor, Setyou, FlgSub, HumSensor, QPS, QStr, VrfName, PartNum, PriorityRank) VALUES (2, 11, 6, 6, '台所 常時', 6, 0, 0, 0, 0, 0, 0, 0, 2, 'ZP-10A', '', '', 0);
INSERT INTO tblHinAuto (GroupNo, ButtonNo, RoomNo, RecNo, Memo, AreaNo, PlanFlg, ClassFlg, HCAB, AirTypeSensor, Setyou, FlgSub, HumSensor, QPS, QStr, VrfName, PartNum, PriorityRank) VALUES (2, 11, 7, 7, '台所 局所', 6, 1, 0, 0, 0, 0, 0, 0, 0, 'ZR-60A', '', '', 0);
INSERT INTO tblHinAuto (GroupNo, ButtonNo, RoomNo, RecNo, Memo, AreaNo, PlanFlg, ClassFlg, HCAB, AirTypeSensor, Setyou, FlgSub, HumSensor, QPS, QStr, VrfName, PartNum, PriorityRank) VALUES (2, 11, 8, 8, 'トイレ 局所', 2, 1, 0, 0, 0, 0, 0, 0, 0, 'ZW-10A', '', '', 0);
INSERT INTO tblHinAuto (GroupNo, ButtonNo, RoomNo, RecNo, Memo, AreaNo, PlanFlg, ClassFlg, HCAB, AirTypeSensor, Setyou, FlgSub, HumSensor, QPS, QStr, VrfName, PartNum, PriorityRank) VALUES (2, 11, 9, 9, '居室 局所', 1, 1, 0, 0, 0, 0, 0, 0, 0, 'ZP-10A', '', '', 0);
INSERT INTO tblHinAuto (GroupNo, ButtonNo, RoomNo, RecNo, Memo, AreaNo, PlanFlg, ClassFlg, HCAB, AirTypeSensor, Setyou, FlgSub, HumSensor, QPS, QStr, VrfName, PartNum, PriorityRank) VALUES (2, 21, 1, 1, 'トイレ 常時', 2, 0, 0, 0, 0, 0, 0, 0, 2, 'ZC-10A', '', '', 0);
INSERT INTO tblHinAuto (GroupNo, ButtonNo, RoomNo, RecNo, Memo, AreaNo, PlanFlg, ClassFlg, HCAB, AirTypeSensor, Setyou, FlgSub, HumSensor, QPS, QStr, VrfName, PartNum, PriorityRank) VALUES (2, 21, 2, 2, '洗面所 常時', 4, 0, 0, 0, 0, 0, 0, 0, 2, 'ZC-10A', '', '', 0);
INSERT INTO tblHinAuto (GroupNo, ButtonNo, RoomNo, RecNo, Memo, AreaNo, PlanFlg, ClassFlg, HCAB, AirTypeSensor, Setyou, FlgSub, HumSensor, QPS, QStr, VrfName, PartNum, PriorityRank) VALUES (2, 21, 3, 3, '浴室 常時', 3, 0, 0, 0, 0, 0, 0, 0, 2, 'ZC-10B', '', '', 0);
INSERT INTO tblHinAuto (GroupNo, ButtonNo, RoomNo, RecNo, Memo, AreaNo, PlanFlg, ClassFlg, HCAB, AirTypeSensor, Setyou, FlgSub, HumSensor, QPS, QStr, VrfName, PartNum, PriorityRank) VALUES (2, 21, 4, 4, '居室 常時', 1, 0, 0, 0, 0, 0, 0, 0, 0, 'ZN-10A', '', '', 0);
INSERT INTO tblHinAuto (GroupNo, ButtonNo, RoomNo, RecNo, Memo, AreaNo, PlanFlg, ClassFlg, HCAB, AirTypeSensor, Setyou, FlgSub, HumSensor, QPS, QStr, VrfName, PartNum, PriorityRank) VALUES (2, 21, 5, 5, '居室 個別 常時', 1, 0, 1, 0, 0, 0, 0, 0, 2, 'ZQ-12S', '', '', 0);
INSERT INTO tblHinAuto (GroupNo, ButtonNo, RoomNo, RecNo, Memo, AreaNo, PlanFlg, ClassFlg, HCAB, AirTypeSensor, Setyou, FlgSub, HumSensor, QPS, QStr, VrfName, PartNum, PriorityRank) VALUES (2, 21, 6, 6, '台所 常時', 6, 0, 0, 0, 0, 0, 0, 0, 0, 'ZN-10A', '', '', 0);
INSERT INTO tblHinAuto (GroupNo, ButtonNo, RoomNo, RecNo, Memo, AreaNo, PlanFlg, ClassFlg, HCAB, AirTypeSensor, Setyou, FlgSub, HumSensor, QPS, QStr, VrfName, PartNum, PriorityRank) VALUES (2, 21, 7, 7, '台所 局所', 6, 1, 0, 0, 0, 0, 0, 0, 0, 'ZR-60A', '', '', 0);
INSERT INTO tblHinAuto (GroupNo, ButtonNo, RoomNo, RecNo, Memo, AreaNo, PlanFlg, ClassFlg, HCAB, AirTypeSensor, Setyou, FlgSub, HumSensor, QPS, QStr, VrfName, PartNum, PriorityRank) VALUES (2, 21, 8, 8, 'トイレ 局所', 2, 1, 0, 0, 0, 0, 0, 0, 0, 'ZW-10A', '', '', 0);
INSERT INTO tblHinAuto (GroupNo, ButtonNo, RoomNo, RecNo, Memo, AreaNo, PlanFlg, ClassFlg, HCAB, AirTypeSensor, Setyou, FlgSub, HumSensor, QPS, QStr, VrfName, PartNum, PriorityRank) VALUES (2, 21, 9, 9, '居室 局所', 1, 1, 0, 0, 0, 0, 0, 0, 0, 'ZN-10A', '', '', 0);

-- Plan changes: SA_Flg / RA_Flg 1 = reselect the supply rooms (RoomTypeID 1) / the other rooms.
INSERT INTO tblHinAutoControl (GroupNo, ButtonNo_1, ButtonNo_2, RA_Flg, SA_Flg) VALUES (2, 11, 21, 1, 1);
INSERT INTO tblHinAutoControl (GroupNo, ButtonNo_1, ButtonNo_2, RA_Flg, SA_Flg) VALUES (2, 21, 11, 1, 1);

-- Default selection conditions per plan button (all 18 buttons), in the codes of the conditions dialog:
-- Q-hi type 0 (A2), weak notch, standard (resin, round) hood; outside hoods standard material and shape, no FD,
-- silver; constant ventilation on the weak notch; switch: plain, counted.
INSERT INTO tblHinHoodControl (GroupNo, ButtonNo, HiLo, AirInType, AirInHiLo, SWC, SW, HoodDisp, HoodDisp_V, QhiDisp, QhiDisp_V, NetDisp, HiLoDisp, AirInDisp, AirInDispN, AirInDispF, SlitDisp, VBDisp, QhiType) VALUES (2, 11, 1, 0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 1);
INSERT INTO tblHinHoodControl (GroupNo, ButtonNo, HiLo, AirInType, AirInHiLo, SWC, SW, HoodDisp, HoodDisp_V, QhiDisp, QhiDisp_V, NetDisp, HiLoDisp, AirInDisp, AirInDispN, AirInDispF, SlitDisp, VBDisp, QhiType) VALUES (2, 12, 1, 0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 1);
INSERT INTO tblHinHoodControl (GroupNo, ButtonNo, HiLo, AirInType, AirInHiLo, SWC, SW, HoodDisp, HoodDisp_V, QhiDisp, QhiDisp_V, NetDisp, HiLoDisp, AirInDisp, AirInDispN, AirInDispF, SlitDisp, VBDisp, QhiType) VALUES (2, 13, 1, 0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 1);
INSERT INTO tblHinHoodControl (GroupNo, ButtonNo, HiLo, AirInType, AirInHiLo, SWC, SW, HoodDisp, HoodDisp_V, QhiDisp, QhiDisp_V, NetDisp, HiLoDisp, AirInDisp, AirInDispN, AirInDispF, SlitDisp, VBDisp, QhiType) VALUES (2, 14, 1, 0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 1);
INSERT INTO tblHinHoodControl (GroupNo, ButtonNo, HiLo, AirInType, AirInHiLo, SWC, SW, HoodDisp, HoodDisp_V, QhiDisp, QhiDisp_V, NetDisp, HiLoDisp, AirInDisp, AirInDispN, AirInDispF, SlitDisp, VBDisp, QhiType) VALUES (2, 15, 1, 0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 1);
INSERT INTO tblHinHoodControl (GroupNo, ButtonNo, HiLo, AirInType, AirInHiLo, SWC, SW, HoodDisp, HoodDisp_V, QhiDisp, QhiDisp_V, NetDisp, HiLoDisp, AirInDisp, AirInDispN, AirInDispF, SlitDisp, VBDisp, QhiType) VALUES (2, 16, 1, 0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 1);
INSERT INTO tblHinHoodControl (GroupNo, ButtonNo, HiLo, AirInType, AirInHiLo, SWC, SW, HoodDisp, HoodDisp_V, QhiDisp, QhiDisp_V, NetDisp, HiLoDisp, AirInDisp, AirInDispN, AirInDispF, SlitDisp, VBDisp, QhiType) VALUES (2, 21, 1, 0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 1);
INSERT INTO tblHinHoodControl (GroupNo, ButtonNo, HiLo, AirInType, AirInHiLo, SWC, SW, HoodDisp, HoodDisp_V, QhiDisp, QhiDisp_V, NetDisp, HiLoDisp, AirInDisp, AirInDispN, AirInDispF, SlitDisp, VBDisp, QhiType) VALUES (2, 22, 1, 0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 1);
INSERT INTO tblHinHoodControl (GroupNo, ButtonNo, HiLo, AirInType, AirInHiLo, SWC, SW, HoodDisp, HoodDisp_V, QhiDisp, QhiDisp_V, NetDisp, HiLoDisp, AirInDisp, AirInDispN, AirInDispF, SlitDisp, VBDisp, QhiType) VALUES (2, 23, 1, 0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 1);
INSERT INTO tblHinHoodControl (GroupNo, ButtonNo, HiLo, AirInType, AirInHiLo, SWC, SW, HoodDisp, HoodDisp_V, QhiDisp, QhiDisp_V, NetDisp, HiLoDisp, AirInDisp, AirInDispN, AirInDispF, SlitDisp, VBDisp, QhiType) VALUES (2, 24, 1, 0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 1);
INSERT INTO tblHinHoodControl (GroupNo, ButtonNo, HiLo, AirInType, AirInHiLo, SWC, SW, HoodDisp, HoodDisp_V, QhiDisp, QhiDisp_V, NetDisp, HiLoDisp, AirInDisp, AirInDispN, AirInDispF, SlitDisp, VBDisp, QhiType) VALUES (2, 25, 1, 0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 1);
INSERT INTO tblHinHoodControl (GroupNo, ButtonNo, HiLo, AirInType, AirInHiLo, SWC, SW, HoodDisp, HoodDisp_V, QhiDisp, QhiDisp_V, NetDisp, HiLoDisp, AirInDisp, AirInDispN, AirInDispF, SlitDisp, VBDisp, QhiType) VALUES (2, 26, 1, 0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 1);
INSERT INTO tblHinHoodControl (GroupNo, ButtonNo, HiLo, AirInType, AirInHiLo, SWC, SW, HoodDisp, HoodDisp_V, QhiDisp, QhiDisp_V, NetDisp, HiLoDisp, AirInDisp, AirInDispN, AirInDispF, SlitDisp, VBDisp, QhiType) VALUES (2, 31, 1, 0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 1);
INSERT INTO tblHinHoodControl (GroupNo, ButtonNo, HiLo, AirInType, AirInHiLo, SWC, SW, HoodDisp, HoodDisp_V, QhiDisp, QhiDisp_V, NetDisp, HiLoDisp, AirInDisp, AirInDispN, AirInDispF, SlitDisp, VBDisp, QhiType) VALUES (2, 32, 1, 0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 1);
INSERT INTO tblHinHoodControl (GroupNo, ButtonNo, HiLo, AirInType, AirInHiLo, SWC, SW, HoodDisp, HoodDisp_V, QhiDisp, QhiDisp_V, NetDisp, HiLoDisp, AirInDisp, AirInDispN, AirInDispF, SlitDisp, VBDisp, QhiType) VALUES (2, 33, 1, 0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 1);
INSERT INTO tblHinHoodControl (GroupNo, ButtonNo, HiLo, AirInType, AirInHiLo, SWC, SW, HoodDisp, HoodDisp_V, QhiDisp, QhiDisp_V, NetDisp, HiLoDisp, AirInDisp, AirInDispN, AirInDispF, SlitDisp, VBDisp, QhiType) VALUES (2, 34, 1, 0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 1);
INSERT INTO tblHinHoodControl (GroupNo, ButtonNo, HiLo, AirInType, AirInHiLo, SWC, SW, HoodDisp, HoodDisp_V, QhiDisp, QhiDisp_V, NetDisp, HiLoDisp, AirInDisp, AirInDispN, AirInDispF, SlitDisp, VBDisp, QhiType) VALUES (2, 35, 1, 0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 1);
INSERT INTO tblHinHoodControl (GroupNo, ButtonNo, HiLo, AirInType, AirInHiLo, SWC, SW, HoodDisp, HoodDisp_V, QhiDisp, QhiDisp_V, NetDisp, HiLoDisp, AirInDisp, AirInDispN, AirInDispF, SlitDisp, VBDisp, QhiType) VALUES (2, 36, 1, 0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 1);
INSERT INTO tblHinHoodControl_Qhi_D (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 11, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_D (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 12, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_D (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 13, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_D (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 14, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_D (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 15, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_D (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 16, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_D (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 21, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_D (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 22, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_D (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 23, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_D (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 24, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_D (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 25, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_D (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 26, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_D (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 31, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_D (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 32, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_D (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 33, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_D (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 34, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_D (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 35, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_D (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 36, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_V (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 11, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_V (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 12, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_V (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 13, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_V (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 14, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_V (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 15, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_V (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 16, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_V (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 21, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_V (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 22, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_V (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 23, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_V (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 24, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_V (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 25, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_V (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 26, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_V (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 31, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_V (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 32, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_V (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 33, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_V (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 34, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_V (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 35, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_Qhi_V (GroupNo, ButtonNo, QhiType, QhiHiLo, QhiFD, QhiZai, QhiShape, VB, Iro) VALUES (2, 36, 0, 1, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 11, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 12, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 13, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 14, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 15, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 16, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 21, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 22, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 23, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 24, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 25, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 26, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 31, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 32, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 33, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 34, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 35, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 36, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 11, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 12, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 13, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 14, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 15, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 16, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 21, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 22, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 23, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 24, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 25, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 26, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 31, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 32, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 33, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 34, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 35, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_OA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 36, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 11, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 12, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 13, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 14, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 15, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 16, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 21, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 22, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 23, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 24, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 25, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 26, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 31, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 32, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 33, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 34, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 35, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_D (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 36, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 11, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 12, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 13, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 14, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 15, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 16, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 21, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 22, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 23, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 24, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 25, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 26, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 31, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 32, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 33, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 34, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 35, 0, 0, 0, 0, 0, 0, 0, 'S');
INSERT INTO tblHinHoodControl_EA_V (GroupNo, ButtonNo, FD, Zai, Shape, Use, Garari, Ami, VB, Iro) VALUES (2, 36, 0, 0, 0, 0, 0, 0, 0, 'S');

-- Hood rules by hood conditions (tblHinHood), used when tbl_Hood gives no hood and by the hood check
-- of the conditions dialog. Wind: 0/1/2 = supply/exhaust/Q-hi, 3/4/5 the same in the local grid.
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 0, 0, 0, 0, 0, 'ZH-10AD', 'ZH-10ADF', 'ZH-10ADF', 'ZH-10AD', 'ZH-10ADF', 'ZH-10ADF', 'ZH-10AD', 'ZH-10ADF', 'ZH-10ADF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 0, 0, 1, 0, 0, 'ZH-10AD', 'ZH-10ADF', 'ZH-10ADF', 'ZH-10AD', 'ZH-10ADF', 'ZH-10ADF', 'ZH-10AD', 'ZH-10ADF', 'ZH-10ADF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 0, 0, 2, 0, 0, 'ZH-10AD', 'ZH-10ADF', 'ZH-10ADF', 'ZH-10AD', 'ZH-10ADF', 'ZH-10ADF', 'ZH-10AD', 'ZH-10ADF', 'ZH-10ADF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 0, 0, 3, 0, 0, 'ZH-10AD', 'ZH-10ADF', 'ZH-10ADF', 'ZH-10AD', 'ZH-10ADF', 'ZH-10ADF', 'ZH-10AD', 'ZH-10ADF', 'ZH-10ADF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 0, 0, 4, 0, 0, 'ZH-10AD', 'ZH-10ADF', 'ZH-10ADF', 'ZH-10AD', 'ZH-10ADF', 'ZH-10ADF', 'ZH-10AD', 'ZH-10ADF', 'ZH-10ADF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 0, 0, 5, 0, 0, 'ZH-10AD', 'ZH-10ADF', 'ZH-10ADF', 'ZH-10AD', 'ZH-10ADF', 'ZH-10ADF', 'ZH-10AD', 'ZH-10ADF', 'ZH-10ADF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 0, 0, 0, 0, 1, 'ZH-10ADM', 'ZH-10ADMF', 'ZH-10ADMF', 'ZH-10ADM', 'ZH-10ADMF', 'ZH-10ADMF', 'ZH-10ADM', 'ZH-10ADMF', 'ZH-10ADMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 0, 0, 1, 0, 1, 'ZH-10ADM', 'ZH-10ADMF', 'ZH-10ADMF', 'ZH-10ADM', 'ZH-10ADMF', 'ZH-10ADMF', 'ZH-10ADM', 'ZH-10ADMF', 'ZH-10ADMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 0, 0, 2, 0, 1, 'ZH-10ADM', 'ZH-10ADMF', 'ZH-10ADMF', 'ZH-10ADM', 'ZH-10ADMF', 'ZH-10ADMF', 'ZH-10ADM', 'ZH-10ADMF', 'ZH-10ADMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 0, 0, 3, 0, 1, 'ZH-10ADM', 'ZH-10ADMF', 'ZH-10ADMF', 'ZH-10ADM', 'ZH-10ADMF', 'ZH-10ADMF', 'ZH-10ADM', 'ZH-10ADMF', 'ZH-10ADMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 0, 0, 4, 0, 1, 'ZH-10ADM', 'ZH-10ADMF', 'ZH-10ADMF', 'ZH-10ADM', 'ZH-10ADMF', 'ZH-10ADMF', 'ZH-10ADM', 'ZH-10ADMF', 'ZH-10ADMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 0, 0, 5, 0, 1, 'ZH-10ADM', 'ZH-10ADMF', 'ZH-10ADMF', 'ZH-10ADM', 'ZH-10ADMF', 'ZH-10ADMF', 'ZH-10ADM', 'ZH-10ADMF', 'ZH-10ADMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 1, 0, 0, 0, 0, 'ZH-10AR', 'ZH-10ARF', 'ZH-10ARF', 'ZH-10AR', 'ZH-10ARF', 'ZH-10ARF', 'ZH-10AR', 'ZH-10ARF', 'ZH-10ARF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 1, 0, 1, 0, 0, 'ZH-10AR', 'ZH-10ARF', 'ZH-10ARF', 'ZH-10AR', 'ZH-10ARF', 'ZH-10ARF', 'ZH-10AR', 'ZH-10ARF', 'ZH-10ARF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 1, 0, 2, 0, 0, 'ZH-10AR', 'ZH-10ARF', 'ZH-10ARF', 'ZH-10AR', 'ZH-10ARF', 'ZH-10ARF', 'ZH-10AR', 'ZH-10ARF', 'ZH-10ARF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 1, 0, 3, 0, 0, 'ZH-10AR', 'ZH-10ARF', 'ZH-10ARF', 'ZH-10AR', 'ZH-10ARF', 'ZH-10ARF', 'ZH-10AR', 'ZH-10ARF', 'ZH-10ARF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 1, 0, 4, 0, 0, 'ZH-10AR', 'ZH-10ARF', 'ZH-10ARF', 'ZH-10AR', 'ZH-10ARF', 'ZH-10ARF', 'ZH-10AR', 'ZH-10ARF', 'ZH-10ARF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 1, 0, 5, 0, 0, 'ZH-10AR', 'ZH-10ARF', 'ZH-10ARF', 'ZH-10AR', 'ZH-10ARF', 'ZH-10ARF', 'ZH-10AR', 'ZH-10ARF', 'ZH-10ARF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 1, 0, 0, 0, 1, 'ZH-10ARM', 'ZH-10ARMF', 'ZH-10ARMF', 'ZH-10ARM', 'ZH-10ARMF', 'ZH-10ARMF', 'ZH-10ARM', 'ZH-10ARMF', 'ZH-10ARMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 1, 0, 1, 0, 1, 'ZH-10ARM', 'ZH-10ARMF', 'ZH-10ARMF', 'ZH-10ARM', 'ZH-10ARMF', 'ZH-10ARMF', 'ZH-10ARM', 'ZH-10ARMF', 'ZH-10ARMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 1, 0, 2, 0, 1, 'ZH-10ARM', 'ZH-10ARMF', 'ZH-10ARMF', 'ZH-10ARM', 'ZH-10ARMF', 'ZH-10ARMF', 'ZH-10ARM', 'ZH-10ARMF', 'ZH-10ARMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 1, 0, 3, 0, 1, 'ZH-10ARM', 'ZH-10ARMF', 'ZH-10ARMF', 'ZH-10ARM', 'ZH-10ARMF', 'ZH-10ARMF', 'ZH-10ARM', 'ZH-10ARMF', 'ZH-10ARMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 1, 0, 4, 0, 1, 'ZH-10ARM', 'ZH-10ARMF', 'ZH-10ARMF', 'ZH-10ARM', 'ZH-10ARMF', 'ZH-10ARMF', 'ZH-10ARM', 'ZH-10ARMF', 'ZH-10ARMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 1, 0, 5, 0, 1, 'ZH-10ARM', 'ZH-10ARMF', 'ZH-10ARMF', 'ZH-10ARM', 'ZH-10ARMF', 'ZH-10ARMF', 'ZH-10ARM', 'ZH-10ARMF', 'ZH-10ARMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 4, 0, 0, 0, 0, 'ZH-10AK', 'ZH-10AKF', 'ZH-10AKF', 'ZH-10AK', 'ZH-10AKF', 'ZH-10AKF', 'ZH-10AK', 'ZH-10AKF', 'ZH-10AKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 4, 0, 1, 0, 0, 'ZH-10AK', 'ZH-10AKF', 'ZH-10AKF', 'ZH-10AK', 'ZH-10AKF', 'ZH-10AKF', 'ZH-10AK', 'ZH-10AKF', 'ZH-10AKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 4, 0, 2, 0, 0, 'ZH-10AK', 'ZH-10AKF', 'ZH-10AKF', 'ZH-10AK', 'ZH-10AKF', 'ZH-10AKF', 'ZH-10AK', 'ZH-10AKF', 'ZH-10AKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 4, 0, 3, 0, 0, 'ZH-10AK', 'ZH-10AKF', 'ZH-10AKF', 'ZH-10AK', 'ZH-10AKF', 'ZH-10AKF', 'ZH-10AK', 'ZH-10AKF', 'ZH-10AKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 4, 0, 4, 0, 0, 'ZH-10AK', 'ZH-10AKF', 'ZH-10AKF', 'ZH-10AK', 'ZH-10AKF', 'ZH-10AKF', 'ZH-10AK', 'ZH-10AKF', 'ZH-10AKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 4, 0, 5, 0, 0, 'ZH-10AK', 'ZH-10AKF', 'ZH-10AKF', 'ZH-10AK', 'ZH-10AKF', 'ZH-10AKF', 'ZH-10AK', 'ZH-10AKF', 'ZH-10AKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 4, 0, 0, 0, 1, 'ZH-10AKM', 'ZH-10AKMF', 'ZH-10AKMF', 'ZH-10AKM', 'ZH-10AKMF', 'ZH-10AKMF', 'ZH-10AKM', 'ZH-10AKMF', 'ZH-10AKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 4, 0, 1, 0, 1, 'ZH-10AKM', 'ZH-10AKMF', 'ZH-10AKMF', 'ZH-10AKM', 'ZH-10AKMF', 'ZH-10AKMF', 'ZH-10AKM', 'ZH-10AKMF', 'ZH-10AKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 4, 0, 2, 0, 1, 'ZH-10AKM', 'ZH-10AKMF', 'ZH-10AKMF', 'ZH-10AKM', 'ZH-10AKMF', 'ZH-10AKMF', 'ZH-10AKM', 'ZH-10AKMF', 'ZH-10AKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 4, 0, 3, 0, 1, 'ZH-10AKM', 'ZH-10AKMF', 'ZH-10AKMF', 'ZH-10AKM', 'ZH-10AKMF', 'ZH-10AKMF', 'ZH-10AKM', 'ZH-10AKMF', 'ZH-10AKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 4, 0, 4, 0, 1, 'ZH-10AKM', 'ZH-10AKMF', 'ZH-10AKMF', 'ZH-10AKM', 'ZH-10AKMF', 'ZH-10AKMF', 'ZH-10AKM', 'ZH-10AKMF', 'ZH-10AKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 0, 4, 0, 5, 0, 1, 'ZH-10AKM', 'ZH-10AKMF', 'ZH-10AKMF', 'ZH-10AKM', 'ZH-10AKMF', 'ZH-10AKMF', 'ZH-10AKM', 'ZH-10AKMF', 'ZH-10AKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 0, 0, 0, 0, 0, 'ZH-10SD', 'ZH-10SDF', 'ZH-10SDF', 'ZH-10SD', 'ZH-10SDF', 'ZH-10SDF', 'ZH-10SD', 'ZH-10SDF', 'ZH-10SDF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 0, 0, 1, 0, 0, 'ZH-10SD', 'ZH-10SDF', 'ZH-10SDF', 'ZH-10SD', 'ZH-10SDF', 'ZH-10SDF', 'ZH-10SD', 'ZH-10SDF', 'ZH-10SDF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 0, 0, 2, 0, 0, 'ZH-10SD', 'ZH-10SDF', 'ZH-10SDF', 'ZH-10SD', 'ZH-10SDF', 'ZH-10SDF', 'ZH-10SD', 'ZH-10SDF', 'ZH-10SDF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 0, 0, 3, 0, 0, 'ZH-10SD', 'ZH-10SDF', 'ZH-10SDF', 'ZH-10SD', 'ZH-10SDF', 'ZH-10SDF', 'ZH-10SD', 'ZH-10SDF', 'ZH-10SDF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 0, 0, 4, 0, 0, 'ZH-10SD', 'ZH-10SDF', 'ZH-10SDF', 'ZH-10SD', 'ZH-10SDF', 'ZH-10SDF', 'ZH-10SD', 'ZH-10SDF', 'ZH-10SDF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 0, 0, 5, 0, 0, 'ZH-10SD', 'ZH-10SDF', 'ZH-10SDF', 'ZH-10SD', 'ZH-10SDF', 'ZH-10SDF', 'ZH-10SD', 'ZH-10SDF', 'ZH-10SDF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 0, 0, 0, 0, 1, 'ZH-10SDM', 'ZH-10SDMF', 'ZH-10SDMF', 'ZH-10SDM', 'ZH-10SDMF', 'ZH-10SDMF', 'ZH-10SDM', 'ZH-10SDMF', 'ZH-10SDMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 0, 0, 1, 0, 1, 'ZH-10SDM', 'ZH-10SDMF', 'ZH-10SDMF', 'ZH-10SDM', 'ZH-10SDMF', 'ZH-10SDMF', 'ZH-10SDM', 'ZH-10SDMF', 'ZH-10SDMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 0, 0, 2, 0, 1, 'ZH-10SDM', 'ZH-10SDMF', 'ZH-10SDMF', 'ZH-10SDM', 'ZH-10SDMF', 'ZH-10SDMF', 'ZH-10SDM', 'ZH-10SDMF', 'ZH-10SDMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 0, 0, 3, 0, 1, 'ZH-10SDM', 'ZH-10SDMF', 'ZH-10SDMF', 'ZH-10SDM', 'ZH-10SDMF', 'ZH-10SDMF', 'ZH-10SDM', 'ZH-10SDMF', 'ZH-10SDMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 0, 0, 4, 0, 1, 'ZH-10SDM', 'ZH-10SDMF', 'ZH-10SDMF', 'ZH-10SDM', 'ZH-10SDMF', 'ZH-10SDMF', 'ZH-10SDM', 'ZH-10SDMF', 'ZH-10SDMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 0, 0, 5, 0, 1, 'ZH-10SDM', 'ZH-10SDMF', 'ZH-10SDMF', 'ZH-10SDM', 'ZH-10SDMF', 'ZH-10SDMF', 'ZH-10SDM', 'ZH-10SDMF', 'ZH-10SDMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 1, 0, 0, 0, 0, 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF', 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF', 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 1, 0, 1, 0, 0, 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF', 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF', 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 1, 0, 2, 0, 0, 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF', 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF', 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 1, 0, 3, 0, 0, 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF', 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF', 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 1, 0, 4, 0, 0, 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF', 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF', 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 1, 0, 5, 0, 0, 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF', 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF', 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 1, 0, 0, 0, 1, 'ZH-10SRM', 'ZH-10SRMF', 'ZH-10SRMF', 'ZH-10SRM', 'ZH-10SRMF', 'ZH-10SRMF', 'ZH-10SRM', 'ZH-10SRMF', 'ZH-10SRMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 1, 0, 1, 0, 1, 'ZH-10SRM', 'ZH-10SRMF', 'ZH-10SRMF', 'ZH-10SRM', 'ZH-10SRMF', 'ZH-10SRMF', 'ZH-10SRM', 'ZH-10SRMF', 'ZH-10SRMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 1, 0, 2, 0, 1, 'ZH-10SRM', 'ZH-10SRMF', 'ZH-10SRMF', 'ZH-10SRM', 'ZH-10SRMF', 'ZH-10SRMF', 'ZH-10SRM', 'ZH-10SRMF', 'ZH-10SRMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 1, 0, 3, 0, 1, 'ZH-10SRM', 'ZH-10SRMF', 'ZH-10SRMF', 'ZH-10SRM', 'ZH-10SRMF', 'ZH-10SRMF', 'ZH-10SRM', 'ZH-10SRMF', 'ZH-10SRMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 1, 0, 4, 0, 1, 'ZH-10SRM', 'ZH-10SRMF', 'ZH-10SRMF', 'ZH-10SRM', 'ZH-10SRMF', 'ZH-10SRMF', 'ZH-10SRM', 'ZH-10SRMF', 'ZH-10SRMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 1, 0, 5, 0, 1, 'ZH-10SRM', 'ZH-10SRMF', 'ZH-10SRMF', 'ZH-10SRM', 'ZH-10SRMF', 'ZH-10SRMF', 'ZH-10SRM', 'ZH-10SRMF', 'ZH-10SRMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 4, 0, 0, 0, 0, 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF', 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF', 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 4, 0, 1, 0, 0, 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF', 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF', 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 4, 0, 2, 0, 0, 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF', 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF', 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 4, 0, 3, 0, 0, 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF', 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF', 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 4, 0, 4, 0, 0, 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF', 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF', 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 4, 0, 5, 0, 0, 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF', 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF', 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 4, 0, 0, 0, 1, 'ZH-10SKM', 'ZH-10SKMF', 'ZH-10SKMF', 'ZH-10SKM', 'ZH-10SKMF', 'ZH-10SKMF', 'ZH-10SKM', 'ZH-10SKMF', 'ZH-10SKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 4, 0, 1, 0, 1, 'ZH-10SKM', 'ZH-10SKMF', 'ZH-10SKMF', 'ZH-10SKM', 'ZH-10SKMF', 'ZH-10SKMF', 'ZH-10SKM', 'ZH-10SKMF', 'ZH-10SKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 4, 0, 2, 0, 1, 'ZH-10SKM', 'ZH-10SKMF', 'ZH-10SKMF', 'ZH-10SKM', 'ZH-10SKMF', 'ZH-10SKMF', 'ZH-10SKM', 'ZH-10SKMF', 'ZH-10SKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 4, 0, 3, 0, 1, 'ZH-10SKM', 'ZH-10SKMF', 'ZH-10SKMF', 'ZH-10SKM', 'ZH-10SKMF', 'ZH-10SKMF', 'ZH-10SKM', 'ZH-10SKMF', 'ZH-10SKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 4, 0, 4, 0, 1, 'ZH-10SKM', 'ZH-10SKMF', 'ZH-10SKMF', 'ZH-10SKM', 'ZH-10SKMF', 'ZH-10SKMF', 'ZH-10SKM', 'ZH-10SKMF', 'ZH-10SKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 1, 4, 0, 5, 0, 1, 'ZH-10SKM', 'ZH-10SKMF', 'ZH-10SKMF', 'ZH-10SKM', 'ZH-10SKMF', 'ZH-10SKMF', 'ZH-10SKM', 'ZH-10SKMF', 'ZH-10SKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 0, 0, 0, 0, 0, 'ZH-15AD', 'ZH-15ADF', 'ZH-15ADF', 'ZH-15AD', 'ZH-15ADF', 'ZH-15ADF', 'ZH-15AD', 'ZH-15ADF', 'ZH-15ADF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 0, 0, 1, 0, 0, 'ZH-15AD', 'ZH-15ADF', 'ZH-15ADF', 'ZH-15AD', 'ZH-15ADF', 'ZH-15ADF', 'ZH-15AD', 'ZH-15ADF', 'ZH-15ADF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 0, 0, 2, 0, 0, 'ZH-15AD', 'ZH-15ADF', 'ZH-15ADF', 'ZH-15AD', 'ZH-15ADF', 'ZH-15ADF', 'ZH-15AD', 'ZH-15ADF', 'ZH-15ADF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 0, 0, 3, 0, 0, 'ZH-15AD', 'ZH-15ADF', 'ZH-15ADF', 'ZH-15AD', 'ZH-15ADF', 'ZH-15ADF', 'ZH-15AD', 'ZH-15ADF', 'ZH-15ADF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 0, 0, 4, 0, 0, 'ZH-15AD', 'ZH-15ADF', 'ZH-15ADF', 'ZH-15AD', 'ZH-15ADF', 'ZH-15ADF', 'ZH-15AD', 'ZH-15ADF', 'ZH-15ADF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 0, 0, 5, 0, 0, 'ZH-15AD', 'ZH-15ADF', 'ZH-15ADF', 'ZH-15AD', 'ZH-15ADF', 'ZH-15ADF', 'ZH-15AD', 'ZH-15ADF', 'ZH-15ADF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 0, 0, 0, 0, 1, 'ZH-15ADM', 'ZH-15ADMF', 'ZH-15ADMF', 'ZH-15ADM', 'ZH-15ADMF', 'ZH-15ADMF', 'ZH-15ADM', 'ZH-15ADMF', 'ZH-15ADMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 0, 0, 1, 0, 1, 'ZH-15ADM', 'ZH-15ADMF', 'ZH-15ADMF', 'ZH-15ADM', 'ZH-15ADMF', 'ZH-15ADMF', 'ZH-15ADM', 'ZH-15ADMF', 'ZH-15ADMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 0, 0, 2, 0, 1, 'ZH-15ADM', 'ZH-15ADMF', 'ZH-15ADMF', 'ZH-15ADM', 'ZH-15ADMF', 'ZH-15ADMF', 'ZH-15ADM', 'ZH-15ADMF', 'ZH-15ADMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 0, 0, 3, 0, 1, 'ZH-15ADM', 'ZH-15ADMF', 'ZH-15ADMF', 'ZH-15ADM', 'ZH-15ADMF', 'ZH-15ADMF', 'ZH-15ADM', 'ZH-15ADMF', 'ZH-15ADMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 0, 0, 4, 0, 1, 'ZH-15ADM', 'ZH-15ADMF', 'ZH-15ADMF', 'ZH-15ADM', 'ZH-15ADMF', 'ZH-15ADMF', 'ZH-15ADM', 'ZH-15ADMF', 'ZH-15ADMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 0, 0, 5, 0, 1, 'ZH-15ADM', 'ZH-15ADMF', 'ZH-15ADMF', 'ZH-15ADM', 'ZH-15ADMF', 'ZH-15ADMF', 'ZH-15ADM', 'ZH-15ADMF', 'ZH-15ADMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 1, 0, 0, 0, 0, 'ZH-15AR', 'ZH-15ARF', 'ZH-15ARF', 'ZH-15AR', 'ZH-15ARF', 'ZH-15ARF', 'ZH-15AR', 'ZH-15ARF', 'ZH-15ARF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 1, 0, 1, 0, 0, 'ZH-15AR', 'ZH-15ARF', 'ZH-15ARF', 'ZH-15AR', 'ZH-15ARF', 'ZH-15ARF', 'ZH-15AR', 'ZH-15ARF', 'ZH-15ARF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 1, 0, 2, 0, 0, 'ZH-15AR', 'ZH-15ARF', 'ZH-15ARF', 'ZH-15AR', 'ZH-15ARF', 'ZH-15ARF', 'ZH-15AR', 'ZH-15ARF', 'ZH-15ARF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 1, 0, 3, 0, 0, 'ZH-15AR', 'ZH-15ARF', 'ZH-15ARF', 'ZH-15AR', 'ZH-15ARF', 'ZH-15ARF', 'ZH-15AR', 'ZH-15ARF', 'ZH-15ARF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 1, 0, 4, 0, 0, 'ZH-15AR', 'ZH-15ARF', 'ZH-15ARF', 'ZH-15AR', 'ZH-15ARF', 'ZH-15ARF', 'ZH-15AR', 'ZH-15ARF', 'ZH-15ARF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 1, 0, 5, 0, 0, 'ZH-15AR', 'ZH-15ARF', 'ZH-15ARF', 'ZH-15AR', 'ZH-15ARF', 'ZH-15ARF', 'ZH-15AR', 'ZH-15ARF', 'ZH-15ARF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 1, 0, 0, 0, 1, 'ZH-15ARM', 'ZH-15ARMF', 'ZH-15ARMF', 'ZH-15ARM', 'ZH-15ARMF', 'ZH-15ARMF', 'ZH-15ARM', 'ZH-15ARMF', 'ZH-15ARMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 1, 0, 1, 0, 1, 'ZH-15ARM', 'ZH-15ARMF', 'ZH-15ARMF', 'ZH-15ARM', 'ZH-15ARMF', 'ZH-15ARMF', 'ZH-15ARM', 'ZH-15ARMF', 'ZH-15ARMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 1, 0, 2, 0, 1, 'ZH-15ARM', 'ZH-15ARMF', 'ZH-15ARMF', 'ZH-15ARM', 'ZH-15ARMF', 'ZH-15ARMF', 'ZH-15ARM', 'ZH-15ARMF', 'ZH-15ARMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 1, 0, 3, 0, 1, 'ZH-15ARM', 'ZH-15ARMF', 'ZH-15ARMF', 'ZH-15ARM', 'ZH-15ARMF', 'ZH-15ARMF', 'ZH-15ARM', 'ZH-15ARMF', 'ZH-15ARMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 1, 0, 4, 0, 1, 'ZH-15ARM', 'ZH-15ARMF', 'ZH-15ARMF', 'ZH-15ARM', 'ZH-15ARMF', 'ZH-15ARMF', 'ZH-15ARM', 'ZH-15ARMF', 'ZH-15ARMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 1, 0, 5, 0, 1, 'ZH-15ARM', 'ZH-15ARMF', 'ZH-15ARMF', 'ZH-15ARM', 'ZH-15ARMF', 'ZH-15ARMF', 'ZH-15ARM', 'ZH-15ARMF', 'ZH-15ARMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 4, 0, 0, 0, 0, 'ZH-15AK', 'ZH-15AKF', 'ZH-15AKF', 'ZH-15AK', 'ZH-15AKF', 'ZH-15AKF', 'ZH-15AK', 'ZH-15AKF', 'ZH-15AKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 4, 0, 1, 0, 0, 'ZH-15AK', 'ZH-15AKF', 'ZH-15AKF', 'ZH-15AK', 'ZH-15AKF', 'ZH-15AKF', 'ZH-15AK', 'ZH-15AKF', 'ZH-15AKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 4, 0, 2, 0, 0, 'ZH-15AK', 'ZH-15AKF', 'ZH-15AKF', 'ZH-15AK', 'ZH-15AKF', 'ZH-15AKF', 'ZH-15AK', 'ZH-15AKF', 'ZH-15AKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 4, 0, 3, 0, 0, 'ZH-15AK', 'ZH-15AKF', 'ZH-15AKF', 'ZH-15AK', 'ZH-15AKF', 'ZH-15AKF', 'ZH-15AK', 'ZH-15AKF', 'ZH-15AKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 4, 0, 4, 0, 0, 'ZH-15AK', 'ZH-15AKF', 'ZH-15AKF', 'ZH-15AK', 'ZH-15AKF', 'ZH-15AKF', 'ZH-15AK', 'ZH-15AKF', 'ZH-15AKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 4, 0, 5, 0, 0, 'ZH-15AK', 'ZH-15AKF', 'ZH-15AKF', 'ZH-15AK', 'ZH-15AKF', 'ZH-15AKF', 'ZH-15AK', 'ZH-15AKF', 'ZH-15AKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 4, 0, 0, 0, 1, 'ZH-15AKM', 'ZH-15AKMF', 'ZH-15AKMF', 'ZH-15AKM', 'ZH-15AKMF', 'ZH-15AKMF', 'ZH-15AKM', 'ZH-15AKMF', 'ZH-15AKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 4, 0, 1, 0, 1, 'ZH-15AKM', 'ZH-15AKMF', 'ZH-15AKMF', 'ZH-15AKM', 'ZH-15AKMF', 'ZH-15AKMF', 'ZH-15AKM', 'ZH-15AKMF', 'ZH-15AKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 4, 0, 2, 0, 1, 'ZH-15AKM', 'ZH-15AKMF', 'ZH-15AKMF', 'ZH-15AKM', 'ZH-15AKMF', 'ZH-15AKMF', 'ZH-15AKM', 'ZH-15AKMF', 'ZH-15AKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 4, 0, 3, 0, 1, 'ZH-15AKM', 'ZH-15AKMF', 'ZH-15AKMF', 'ZH-15AKM', 'ZH-15AKMF', 'ZH-15AKMF', 'ZH-15AKM', 'ZH-15AKMF', 'ZH-15AKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 4, 0, 4, 0, 1, 'ZH-15AKM', 'ZH-15AKMF', 'ZH-15AKMF', 'ZH-15AKM', 'ZH-15AKMF', 'ZH-15AKMF', 'ZH-15AKM', 'ZH-15AKMF', 'ZH-15AKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 0, 4, 0, 5, 0, 1, 'ZH-15AKM', 'ZH-15AKMF', 'ZH-15AKMF', 'ZH-15AKM', 'ZH-15AKMF', 'ZH-15AKMF', 'ZH-15AKM', 'ZH-15AKMF', 'ZH-15AKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 0, 0, 0, 0, 0, 'ZH-15SD', 'ZH-15SDF', 'ZH-15SDF', 'ZH-15SD', 'ZH-15SDF', 'ZH-15SDF', 'ZH-15SD', 'ZH-15SDF', 'ZH-15SDF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 0, 0, 1, 0, 0, 'ZH-15SD', 'ZH-15SDF', 'ZH-15SDF', 'ZH-15SD', 'ZH-15SDF', 'ZH-15SDF', 'ZH-15SD', 'ZH-15SDF', 'ZH-15SDF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 0, 0, 2, 0, 0, 'ZH-15SD', 'ZH-15SDF', 'ZH-15SDF', 'ZH-15SD', 'ZH-15SDF', 'ZH-15SDF', 'ZH-15SD', 'ZH-15SDF', 'ZH-15SDF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 0, 0, 3, 0, 0, 'ZH-15SD', 'ZH-15SDF', 'ZH-15SDF', 'ZH-15SD', 'ZH-15SDF', 'ZH-15SDF', 'ZH-15SD', 'ZH-15SDF', 'ZH-15SDF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 0, 0, 4, 0, 0, 'ZH-15SD', 'ZH-15SDF', 'ZH-15SDF', 'ZH-15SD', 'ZH-15SDF', 'ZH-15SDF', 'ZH-15SD', 'ZH-15SDF', 'ZH-15SDF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 0, 0, 5, 0, 0, 'ZH-15SD', 'ZH-15SDF', 'ZH-15SDF', 'ZH-15SD', 'ZH-15SDF', 'ZH-15SDF', 'ZH-15SD', 'ZH-15SDF', 'ZH-15SDF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 0, 0, 0, 0, 1, 'ZH-15SDM', 'ZH-15SDMF', 'ZH-15SDMF', 'ZH-15SDM', 'ZH-15SDMF', 'ZH-15SDMF', 'ZH-15SDM', 'ZH-15SDMF', 'ZH-15SDMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 0, 0, 1, 0, 1, 'ZH-15SDM', 'ZH-15SDMF', 'ZH-15SDMF', 'ZH-15SDM', 'ZH-15SDMF', 'ZH-15SDMF', 'ZH-15SDM', 'ZH-15SDMF', 'ZH-15SDMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 0, 0, 2, 0, 1, 'ZH-15SDM', 'ZH-15SDMF', 'ZH-15SDMF', 'ZH-15SDM', 'ZH-15SDMF', 'ZH-15SDMF', 'ZH-15SDM', 'ZH-15SDMF', 'ZH-15SDMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 0, 0, 3, 0, 1, 'ZH-15SDM', 'ZH-15SDMF', 'ZH-15SDMF', 'ZH-15SDM', 'ZH-15SDMF', 'ZH-15SDMF', 'ZH-15SDM', 'ZH-15SDMF', 'ZH-15SDMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 0, 0, 4, 0, 1, 'ZH-15SDM', 'ZH-15SDMF', 'ZH-15SDMF', 'ZH-15SDM', 'ZH-15SDMF', 'ZH-15SDMF', 'ZH-15SDM', 'ZH-15SDMF', 'ZH-15SDMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 0, 0, 5, 0, 1, 'ZH-15SDM', 'ZH-15SDMF', 'ZH-15SDMF', 'ZH-15SDM', 'ZH-15SDMF', 'ZH-15SDMF', 'ZH-15SDM', 'ZH-15SDMF', 'ZH-15SDMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 1, 0, 0, 0, 0, 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF', 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF', 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 1, 0, 1, 0, 0, 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF', 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF', 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 1, 0, 2, 0, 0, 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF', 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF', 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 1, 0, 3, 0, 0, 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF', 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF', 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 1, 0, 4, 0, 0, 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF', 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF', 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 1, 0, 5, 0, 0, 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF', 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF', 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 1, 0, 0, 0, 1, 'ZH-15SRM', 'ZH-15SRMF', 'ZH-15SRMF', 'ZH-15SRM', 'ZH-15SRMF', 'ZH-15SRMF', 'ZH-15SRM', 'ZH-15SRMF', 'ZH-15SRMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 1, 0, 1, 0, 1, 'ZH-15SRM', 'ZH-15SRMF', 'ZH-15SRMF', 'ZH-15SRM', 'ZH-15SRMF', 'ZH-15SRMF', 'ZH-15SRM', 'ZH-15SRMF', 'ZH-15SRMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 1, 0, 2, 0, 1, 'ZH-15SRM', 'ZH-15SRMF', 'ZH-15SRMF', 'ZH-15SRM', 'ZH-15SRMF', 'ZH-15SRMF', 'ZH-15SRM', 'ZH-15SRMF', 'ZH-15SRMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 1, 0, 3, 0, 1, 'ZH-15SRM', 'ZH-15SRMF', 'ZH-15SRMF', 'ZH-15SRM', 'ZH-15SRMF', 'ZH-15SRMF', 'ZH-15SRM', 'ZH-15SRMF', 'ZH-15SRMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 1, 0, 4, 0, 1, 'ZH-15SRM', 'ZH-15SRMF', 'ZH-15SRMF', 'ZH-15SRM', 'ZH-15SRMF', 'ZH-15SRMF', 'ZH-15SRM', 'ZH-15SRMF', 'ZH-15SRMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 1, 0, 5, 0, 1, 'ZH-15SRM', 'ZH-15SRMF', 'ZH-15SRMF', 'ZH-15SRM', 'ZH-15SRMF', 'ZH-15SRMF', 'ZH-15SRM', 'ZH-15SRMF', 'ZH-15SRMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 4, 0, 0, 0, 0, 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF', 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF', 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 4, 0, 1, 0, 0, 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF', 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF', 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 4, 0, 2, 0, 0, 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF', 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF', 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 4, 0, 3, 0, 0, 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF', 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF', 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 4, 0, 4, 0, 0, 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF', 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF', 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 4, 0, 5, 0, 0, 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF', 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF', 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 4, 0, 0, 0, 1, 'ZH-15SKM', 'ZH-15SKMF', 'ZH-15SKMF', 'ZH-15SKM', 'ZH-15SKMF', 'ZH-15SKMF', 'ZH-15SKM', 'ZH-15SKMF', 'ZH-15SKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 4, 0, 1, 0, 1, 'ZH-15SKM', 'ZH-15SKMF', 'ZH-15SKMF', 'ZH-15SKM', 'ZH-15SKMF', 'ZH-15SKMF', 'ZH-15SKM', 'ZH-15SKMF', 'ZH-15SKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 4, 0, 2, 0, 1, 'ZH-15SKM', 'ZH-15SKMF', 'ZH-15SKMF', 'ZH-15SKM', 'ZH-15SKMF', 'ZH-15SKMF', 'ZH-15SKM', 'ZH-15SKMF', 'ZH-15SKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 4, 0, 3, 0, 1, 'ZH-15SKM', 'ZH-15SKMF', 'ZH-15SKMF', 'ZH-15SKM', 'ZH-15SKMF', 'ZH-15SKMF', 'ZH-15SKM', 'ZH-15SKMF', 'ZH-15SKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 4, 0, 4, 0, 1, 'ZH-15SKM', 'ZH-15SKMF', 'ZH-15SKMF', 'ZH-15SKM', 'ZH-15SKMF', 'ZH-15SKMF', 'ZH-15SKM', 'ZH-15SKMF', 'ZH-15SKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 1, 4, 0, 5, 0, 1, 'ZH-15SKM', 'ZH-15SKMF', 'ZH-15SKMF', 'ZH-15SKM', 'ZH-15SKMF', 'ZH-15SKMF', 'ZH-15SKM', 'ZH-15SKMF', 'ZH-15SKMF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 91, 91, 0, 2, 0, 0, 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF', 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF', 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 91, 91, 0, 5, 0, 0, 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF', 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF', 'ZH-10SR', 'ZH-10SRF', 'ZH-10SRF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 91, 94, 0, 2, 0, 0, 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF', 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF', 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 91, 94, 0, 5, 0, 0, 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF', 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF', 'ZH-10SK', 'ZH-10SKF', 'ZH-10SKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 93, 91, 0, 2, 0, 0, 'ZH-10PR', 'ZH-10PRF', 'ZH-10PRF', 'ZH-10PR', 'ZH-10PRF', 'ZH-10PRF', 'ZH-10PR', 'ZH-10PRF', 'ZH-10PRF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 93, 91, 0, 5, 0, 0, 'ZH-10PR', 'ZH-10PRF', 'ZH-10PRF', 'ZH-10PR', 'ZH-10PRF', 'ZH-10PRF', 'ZH-10PR', 'ZH-10PRF', 'ZH-10PRF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 93, 94, 0, 2, 0, 0, 'ZH-10PK', 'ZH-10PKF', 'ZH-10PKF', 'ZH-10PK', 'ZH-10PKF', 'ZH-10PKF', 'ZH-10PK', 'ZH-10PKF', 'ZH-10PKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 100, 93, 94, 0, 5, 0, 0, 'ZH-10PK', 'ZH-10PKF', 'ZH-10PKF', 'ZH-10PK', 'ZH-10PKF', 'ZH-10PKF', 'ZH-10PK', 'ZH-10PKF', 'ZH-10PKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 91, 91, 0, 2, 0, 0, 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF', 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF', 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 91, 91, 0, 5, 0, 0, 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF', 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF', 'ZH-15SR', 'ZH-15SRF', 'ZH-15SRF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 91, 94, 0, 2, 0, 0, 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF', 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF', 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 91, 94, 0, 5, 0, 0, 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF', 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF', 'ZH-15SK', 'ZH-15SKF', 'ZH-15SKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 93, 91, 0, 2, 0, 0, 'ZH-15PR', 'ZH-15PRF', 'ZH-15PRF', 'ZH-15PR', 'ZH-15PRF', 'ZH-15PRF', 'ZH-15PR', 'ZH-15PRF', 'ZH-15PRF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 93, 91, 0, 5, 0, 0, 'ZH-15PR', 'ZH-15PRF', 'ZH-15PRF', 'ZH-15PR', 'ZH-15PRF', 'ZH-15PRF', 'ZH-15PR', 'ZH-15PRF', 'ZH-15PRF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 93, 94, 0, 2, 0, 0, 'ZH-15PK', 'ZH-15PKF', 'ZH-15PKF', 'ZH-15PK', 'ZH-15PKF', 'ZH-15PKF', 'ZH-15PK', 'ZH-15PKF', 'ZH-15PKF');
INSERT INTO tblHinHood (GroupNo, duct, Zaisitu, Keijyou, Youto, Wind, Fuzoku_Garari, Fuzoku_Musiami, FY_Hinban, FY_Hinban_FD, FY_Hinban_FD120, VB_Hinban, VB_Hinban_FD, VB_Hinban_FD120, Other_Hinban, Other_Hinban_FD, Other_Hinban_FD120) VALUES (2, 150, 93, 94, 0, 5, 0, 0, 'ZH-15PK', 'ZH-15PKF', 'ZH-15PKF', 'ZH-15PK', 'ZH-15PKF', 'ZH-15PKF', 'ZH-15PK', 'ZH-15PKF', 'ZH-15PKF');

-- Equipment lists of the model-change dialog: Node 1 = normal mode, Node 2 = part-number mode.
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 1, 1, '天井埋込形換気扇', '30401', 'ZC-10A', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 1, 2, '天井埋込形換気扇', '30402', 'ZC-10B', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 1, 3, '天井埋込形換気扇', '30403', 'ZC-15A', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 1, 4, 'Q-hi', '30102', 'ZQ-10A', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 1, 5, 'Q-hi', '30103', 'ZQ-10F', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 1, 6, 'Q-hi', '30201', 'ZQ-12S', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 1, 7, 'Q-hi', '30203', 'ZQ-12K', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 1, 8, 'Q-hi', '30202', 'ZQ-24S', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 1, 9, 'Q-hi', '30204', 'ZQ-24K', 1, 0, 1);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 1, 10, 'Q-hi', '60301', 'ZT-KW-10', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 1, 11, 'Q-hi', '60302', 'ZT-KWC-10', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 1, 12, '自然給気口', '120201', 'ZN-10A', 1, 1, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 1, 13, 'レンジフードファン', '80101', 'ZR-60A', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 1, 14, 'パイプ用ファン', '90001', 'ZW-10A', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 1, 15, 'ダクト用送風機', '110101', 'ZD-10A', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 1, 16, 'ダクト用送風機', '110102', 'ZD-15A', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 1, 17, '熱交換パイプファン', '40101', 'ZP-10A', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 1, 18, '天井ポット形換気扇', '100201', 'ZK-15A', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 2, 19, '天井埋込形換気扇', '30401', 'ZC-10A', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 2, 20, '天井埋込形換気扇', '30402', 'ZC-10B', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 2, 21, '天井埋込形換気扇', '30403', 'ZC-15A', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 2, 22, 'Q-hi', '30102', 'ZQ-10A', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 2, 23, 'Q-hi', '30103', 'ZQ-10F', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 2, 24, 'Q-hi', '30201', 'ZQ-12S', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 2, 25, 'Q-hi', '30203', 'ZQ-12K', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 2, 26, 'Q-hi', '30202', 'ZQ-24S', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 2, 27, 'Q-hi', '30204', 'ZQ-24K', 1, 0, 1);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 2, 28, 'Q-hi', '60301', 'ZT-KW-10', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 2, 29, 'Q-hi', '60302', 'ZT-KWC-10', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 2, 30, '自然給気口', '120201', 'ZN-10A', 1, 1, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 2, 31, 'レンジフードファン', '80101', 'ZR-60A', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 2, 32, 'パイプ用ファン', '90001', 'ZW-10A', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 2, 33, 'ダクト用送風機', '110101', 'ZD-10A', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 2, 34, 'ダクト用送風機', '110102', 'ZD-15A', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 2, 35, '熱交換パイプファン', '40101', 'ZP-10A', 1, 0, 0);
INSERT INTO tblHinDisplayList_ND (GroupNo, Node, RecNo, NodeName, KikiFlg_N, MainPN, HoodCtrl, SW_ONOFF, mesc) VALUES (2, 2, 36, '天井ポット形換気扇', '100201', 'ZK-15A', 1, 0, 0);
-- HoodCtrl 1 (the Q-hi hood conditions in frmHinban) only for the kinds whose hood search maps those conditions
-- onto tbl_Hood (KikiType 1, 12, 23, 120: frmHinban.HontaiClick.vb wkSw); the others search with the general conditions.
UPDATE tblHinDisplayList_ND SET HoodCtrl = 0 WHERE KikiFlg_N NOT IN ('30102', '120201');

-- Duct kinds offered in this group (codes of CodeIndexD DuctSyu).
INSERT INTO tblHinDuctList (GroupNo, Code2, mesc, mesc_ND) VALUES (2, 'D0', 0, 0);
INSERT INTO tblHinDuctList (GroupNo, Code2, mesc, mesc_ND) VALUES (2, 'F0', 0, 0);
INSERT INTO tblHinDuctList (GroupNo, Code2, mesc, mesc_ND) VALUES (2, 'S0', 0, 0);
