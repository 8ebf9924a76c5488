-- MstHinE.mdb: the product master (read only).
-- Built by data/Data.targets with the sqlite3 CLI into bin/Mdata/MstHinE.mdb (a SQLite file under the Jet file name;
-- the OleDb stand-in reads it). Declared types follow Jet: INTEGER, REAL, TEXT, DATETIME.
-- Schema: the columns the code of both parts uses; keep the column order of the tables read or inserted by position.

CREATE TABLE MstHin0New (
  Hinban                 TEXT,  -- 001/basSub03.vb:51
  Hinmei                 TEXT,  -- 001/basSub03.vb:69
  MainPN                 TEXT,  -- 001/frmChgHinban.vb:315
  NoEstimate             INTEGER,  -- 001/basSub03.vb:62
  OEM_Kbn                TEXT,  -- 001/basSub03.vb:107
  Tanka1                 INTEGER,  -- 001/basSub03.vb:70
  Tanka2                 INTEGER,  -- 001/basSetData.vb:193 list price of price revision 2 (GetTanka reads Tanka<n>, n = the revision id, minus 1 for the prices before it); NULL = not in that price list
  SeisanEnd              TEXT  -- 001/basSetData.vb:447 production end date yyyy/MM/dd (getSeisanKbn: past = ended, future = ending)
);

CREATE TABLE MstHinS0New (
  CRName                 TEXT,  -- 001/basFanKiki.vb:319
  CRType                 TEXT,  -- 001/basFanKiki.vb:301
  Flg_Jouji              INTEGER,  -- 001/frmHinban.FlexHinban.vb:320
  GHinban                TEXT,  -- 001/frmMain.UpdateEstimate.vb:360
  GHinban_INI            TEXT,  -- 001/frmMain.UpdateEstimate.vb:470
  GNum                   INTEGER,  -- 001/frmMain.UpdateEstimate.vb:361
  grille                 INTEGER,  -- 001/frmMain.UpdateEstimate.vb:471
  HDHinban               TEXT,  -- 001/frmHinban.SelectClick.vb:261
  HDNum                  INTEGER,  -- 001/basFanKiki.vb:303
  HDType                 TEXT,  -- 001/basFanKiki.vb:302
  KikiFlg_1              INTEGER,  -- 001/basFanKiki.vb:238 WHERE KikiFlg_1=6 AND KikiFlg_2=3 (set fan)
  KikiFlg_2              INTEGER,  -- 001/basFanKiki.vb:238
  KikiFlg_N              INTEGER,  -- 001/basFanKiki.vb:299
  Kokei                  INTEGER,  -- 001/basFanKiki.vb:300
  LVMainPN               TEXT,  -- 001/basFanKiki.vb:320
  LVType                 TEXT,  -- 001/basFigure.vb:583
  MainPN                 TEXT,  -- 001/basFanKiki.vb:263
  PName1                 TEXT,  -- 001/basFanKiki.vb:298
  PName2                 TEXT,  -- 001/frmHinban.HontaiClick.vb:400
  PName3                 TEXT,  -- 001/frmHinban.HontaiClick.vb:400
  SWCHinban              TEXT,  -- 001/basFanKiki.vb:307
  SWHinban               TEXT,  -- 001/basFanKiki.vb:309
  SWNum                  INTEGER,  -- 001/frmChgHinban.vb:389
  SWType                 TEXT,  -- 001/diaKiki.SwRev.vb:154
  T1                     INTEGER,  -- 001/frmHinban.ApplyData.vb:327
  T2                     INTEGER,  -- 001/frmHinban.ApplyData.vb:333
  T3                     INTEGER,  -- 001/frmHinban.ApplyData.vb:339
  wind                   TEXT  -- 001/frmChgHinban.vb:393
);

CREATE TABLE MstHinS1New (
  MainPN                 TEXT,  -- 001/basFigure.vb:1003 WHERE MainPN=?
  MainPN_HD              TEXT,  -- 001/basFigure.vb:1000 WHERE MainPN_HD=?
  Length_flg             INTEGER,  -- 001/basFigure.vb:984
  Q1_RA50                REAL,  -- 001/basFigure.vb:1026 gdbRDMst("Q"&j&"_RA"&Hz) j=1..16
  Q1_EV50                REAL,
  Q1_SA50                REAL,
  Q1_RA60                REAL,
  Q1_EV60                REAL,
  Q1_SA60                REAL,
  Q2_RA50                REAL,
  Q2_EV50                REAL,
  Q2_SA50                REAL,
  Q2_RA60                REAL,
  Q2_EV60                REAL,
  Q2_SA60                REAL,
  Q3_RA50                REAL,
  Q3_EV50                REAL,
  Q3_SA50                REAL,
  Q3_RA60                REAL,
  Q3_EV60                REAL,
  Q3_SA60                REAL,
  Q4_RA50                REAL,
  Q4_EV50                REAL,
  Q4_SA50                REAL,
  Q4_RA60                REAL,
  Q4_EV60                REAL,
  Q4_SA60                REAL,
  Q5_RA50                REAL,
  Q5_EV50                REAL,
  Q5_SA50                REAL,
  Q5_RA60                REAL,
  Q5_EV60                REAL,
  Q5_SA60                REAL,
  Q6_RA50                REAL,
  Q6_EV50                REAL,
  Q6_SA50                REAL,
  Q6_RA60                REAL,
  Q6_EV60                REAL,
  Q6_SA60                REAL,
  Q7_RA50                REAL,
  Q7_EV50                REAL,
  Q7_SA50                REAL,
  Q7_RA60                REAL,
  Q7_EV60                REAL,
  Q7_SA60                REAL,
  Q8_RA50                REAL,
  Q8_EV50                REAL,
  Q8_SA50                REAL,
  Q8_RA60                REAL,
  Q8_EV60                REAL,
  Q8_SA60                REAL,
  Q9_RA50                REAL,
  Q9_EV50                REAL,
  Q9_SA50                REAL,
  Q9_RA60                REAL,
  Q9_EV60                REAL,
  Q9_SA60                REAL,
  Q10_RA50               REAL,
  Q10_EV50               REAL,
  Q10_SA50               REAL,
  Q10_RA60               REAL,
  Q10_EV60               REAL,
  Q10_SA60               REAL,
  Q11_RA50               REAL,
  Q11_EV50               REAL,
  Q11_SA50               REAL,
  Q11_RA60               REAL,
  Q11_EV60               REAL,
  Q11_SA60               REAL,
  Q12_RA50               REAL,
  Q12_EV50               REAL,
  Q12_SA50               REAL,
  Q12_RA60               REAL,
  Q12_EV60               REAL,
  Q12_SA60               REAL,
  Q13_RA50               REAL,
  Q13_EV50               REAL,
  Q13_SA50               REAL,
  Q13_RA60               REAL,
  Q13_EV60               REAL,
  Q13_SA60               REAL,
  Q14_RA50               REAL,
  Q14_EV50               REAL,
  Q14_SA50               REAL,
  Q14_RA60               REAL,
  Q14_EV60               REAL,
  Q14_SA60               REAL,
  Q15_RA50               REAL,
  Q15_EV50               REAL,
  Q15_SA50               REAL,
  Q15_RA60               REAL,
  Q15_EV60               REAL,
  Q15_SA60               REAL,
  Q16_RA50               REAL,
  Q16_EV50               REAL,
  Q16_SA50               REAL,
  Q16_RA60               REAL,
  Q16_EV60               REAL,
  Q16_SA60               REAL
);

CREATE TABLE MstHinS2L (
  HDType                 TEXT,  -- 001/frmChgHinban.vb:438
  KikiFlg_N              INTEGER  -- 001/frmChgHinban.vb:442
);

CREATE TABLE MstHinS3L (
  cover_flg              INTEGER,  -- 001/diaKiki.SwRev.vb:180
  SWHinban               TEXT,  -- 001/diaKiki.SwRev.vb:167
  SWType                 TEXT  -- 001/diaKiki.SwRev.vb:167
);

CREATE TABLE MstHinS4 (
  LVHinban               TEXT,  -- 001/basFigure.vb:634
  LVMainPN               TEXT  -- 001/basFigure.vb:637
);

CREATE TABLE MstHinS4LNew (
  Hinban                 TEXT,  -- 001/basFigure.vb:621
  LVType                 TEXT  -- 001/basFigure.vb:619
);

CREATE TABLE MstHinS7 (
  CRMainPN               TEXT,  -- 001/basFanKiki.vb:356
  CRName                 TEXT,  -- 001/frmHinban.ColorDuctSyu.vb:246
  CRType                 TEXT,  -- 001/basFanKiki.vb:350
  RecNo                  INTEGER  -- 001/frmHinban.ColorDuctSyu.vb:326
);

CREATE TABLE MstHinSPEC (
  MainPN                 TEXT,  -- 001/basFigure.vb:818
  notch                  INTEGER,  -- 001/basFigure.vb:818
  PowerConsumption50     REAL,  -- 001/basFigure.vb:826
  PowerConsumption60     REAL,  -- 001/basFigure.vb:831
  SensibleHeat50         REAL,  -- 001/basFigure.vb:829
  SensibleHeat60         REAL,  -- 001/basFigure.vb:834
  wind                   TEXT,  -- 001/basFigure.vb:818
  grille                 INTEGER  -- 001/basFigure.vb:817 grille key of the power rows (GetPow_MstHinSPEC filters on it)
);

CREATE TABLE CodeIndexD (
  Code1                  TEXT,  -- 001/basFigure.vb:670
  Code2                  TEXT,  -- 001/basFigure.vb:717
  MESC                   INTEGER,  -- 001/basFigure.vb:673
  Name                   TEXT,  -- 001/basFigure.vb:724
  RecNo                  INTEGER  -- 001/basFigure.vb:670
);

CREATE TABLE tbl_Hontai (
  dc                     INTEGER,  -- 001/basPqPrintSpline.Teikou.vb:327
  grille                 INTEGER,  -- 001/basFigure.vb:790
  MainPN                 TEXT,  -- 001/basFigure.vb:788
  notch                  INTEGER,  -- 001/basFigure.vb:876
  notchtype              INTEGER,  -- 001/basFigure.vb:879
  RA1_SizeP              INTEGER,  -- 001/frmHinban.KikiSyuDuctCalc.vb:500
  RA_Max                 INTEGER,  -- 001/basFigure.vb:795
  SA1_SizeP              INTEGER,  -- 001/frmHinban.KikiSyuDuctCalc.vb:504
  SA_Max                 INTEGER,  -- 001/frmHinban.KikiSyuDuctCalc.vb:503
  Effect_EA              REAL,  -- 001/basSetData.vb:326 effective-airflow ratio of two-stage duct units (GetEffect)
  Effect_SA              REAL  -- 001/basSetData.vb:328
);

-- plus one INTEGER column per name stored in tblHinGroupName_ACHRate.HoodFlg (values 1..9 tested).
CREATE TABLE tbl_Hood (
  Comment                TEXT,  -- 001/frmHinban.HontaiClick.vb:768
  duct                   INTEGER,  -- 001/basFanKiki.vb:1562
  Fuzoku_FD              INTEGER,  -- 001/basFanKiki.vb:1575
  Fuzoku_Garari          INTEGER,  -- 001/basFanKiki.vb:1562
  Fuzoku_Musiami         INTEGER,  -- 001/basFanKiki.vb:1562
  Hinban_H               TEXT,  -- 001/basFanKiki.vb:1562
  Iro                    TEXT,  -- 001/basFanKiki.vb:1562
  Keijyou                INTEGER,  -- 001/basFanKiki.vb:1562
  KikiFlg_N              INTEGER,  -- 001/frmHinban.HontaiClick.vb:633
  VB                     INTEGER,  -- 001/basFanKiki.vb:1594
  Youto                  INTEGER,  -- 001/basFanKiki.vb:1562
  Zaisitu                INTEGER,  -- 001/basFanKiki.vb:1562
  zetaEA                 REAL,  -- 001/basFanKiki.vb:1613
  zetaOA                 REAL,  -- 001/basFanKiki.vb:1613
  GroupFlg1              INTEGER,  -- column NAME is data: tblHinGroupName_ACHRate.HoodFlg is spliced into "AND (<HoodFlg>=1 or ...)" 001/basFanKiki.vb:1530
  GroupFlg2              INTEGER  -- column named by tblHinGroupName_ACHRate of plan group 2 (MstHinAutoSP)
);

CREATE TABLE tbl_notch (
  a1                     TEXT,  -- 001/basFigure.vb:115
  a10                    TEXT,  -- 001/basFigure.vb:240
  a11                    TEXT,  -- 001/basFigure.vb:254
  a12                    TEXT,  -- 001/basFigure.vb:268
  a13                    TEXT,  -- 001/basFigure.vb:282
  a14                    TEXT,  -- 001/basFigure.vb:296
  a15                    TEXT,  -- 001/basFigure.vb:310
  a16                    TEXT,  -- 001/basFigure.vb:324
  a2                     TEXT,  -- 001/basFigure.vb:128
  a3                     TEXT,  -- 001/basFigure.vb:142
  a4                     TEXT,  -- 001/basFigure.vb:156
  a5                     TEXT,  -- 001/basFigure.vb:170
  a6                     TEXT,  -- 001/basFigure.vb:184
  a7                     TEXT,  -- 001/basFigure.vb:198
  a8                     TEXT,  -- 001/basFigure.vb:212
  a9                     TEXT,  -- 001/basFigure.vb:226
  id                     INTEGER  -- 001/basFigure.vb:113
);

CREATE TABLE tbl_NotchJoji (
  PN                     TEXT,  -- 001/basFigure.vb:369 WHERE PN=?
  Joji_1                 TEXT,  -- 001/basFigure.vb:395 gdbRDMst("Joji_" & i), "0" ends the list
  Joji_2                 TEXT,
  Joji_3                 TEXT,
  Joji_4                 TEXT,
  Joji_5                 TEXT,
  Joji_6                 TEXT,
  Joji_7                 TEXT,
  Joji_8                 TEXT,
  Joji_9                 TEXT,
  Joji_10                TEXT,
  Joji_11                TEXT,
  Joji_12                TEXT,
  Joji_13                TEXT,
  Joji_14                TEXT,
  Joji_15                TEXT,
  Joji_16                TEXT
);

CREATE TABLE tbl_NotchKyokusho (
  PN                     TEXT,  -- 001/basFigure.vb:372 WHERE PN=?
  Kyokusyo1              TEXT,  -- 001/basFigure.vb:395 gdbRDMst("Kyokusyo" & i)
  Kyokusyo2              TEXT,
  Kyokusyo3              TEXT,
  Kyokusyo4              TEXT,
  Kyokusyo5              TEXT,
  Kyokusyo6              TEXT,
  Kyokusyo7              TEXT,
  Kyokusyo8              TEXT,
  Kyokusyo9              TEXT,
  Kyokusyo10             TEXT,
  Kyokusyo11             TEXT,
  Kyokusyo12             TEXT,
  Kyokusyo13             TEXT,
  Kyokusyo14             TEXT,
  Kyokusyo15             TEXT,
  Kyokusyo16             TEXT
);

CREATE TABLE tbl_grille_V (
  Hinban_GR              TEXT,  -- 001/basFigure.vb:1261
  LVMainPN               TEXT,  -- 001/frmHinban.HoodCombo.vb:586
  LVType                 TEXT,  -- 001/frmHinban.HoodCombo.vb:585
  MainPN_GR              TEXT,  -- 001/frmHinban.HoodCombo.vb:582
  RingPlate              TEXT  -- 001/basFigure.vb:1263
);

CREATE TABLE tbl_duct (
  duct                   INTEGER,  -- 001/basMituTotal.Flags.vb:210
  lambda                 REAL,  -- 001/basPqPrintSpline.DuctMas.vb:146
  PriceCheck             INTEGER,  -- 001/basMituTotal.Flags.vb:211
  Syu                    TEXT,  -- 001/basMituTotal.Flags.vb:204
  zeta1                  REAL,  -- 001/basPqPrintSpline.DuctMas.vb:155
  zeta2                  REAL,  -- 001/basPqPrintSpline.DuctMas.vb:157
  zeta3                  REAL  -- 001/basPqPrintSpline.DuctMas.vb:152
);

-- plus one INTEGER column per name stored in tblHinGroupName_ACHRate.DuctFlg (=1 tested).
CREATE TABLE tblDuctHin (
  Code                   REAL,  -- 001/basPqPrintSpline.ChkDuctHin.vb:139
  Hinban                 TEXT,  -- 001/basPqPrintSpline.ChkDuctHin.vb:144
  Syu                    TEXT,  -- 001/basPqPrintSpline.ChkDuctHin.vb:139
  GroupFlg1              INTEGER,  -- column NAME is data: tblHinGroupName_ACHRate.DuctFlg spliced as "AND <DuctFlg>=1" 001/basPqPrintSpline.ChkDuctHin.vb:139
  GroupFlg2              INTEGER  -- column named by tblHinGroupName_ACHRate of plan group 2 (MstHinAutoSP)
);

CREATE TABLE tblKikiFlg (
  DuctCode               TEXT,  -- 001/frmDuctExtension.vb:130
  flg_Estimate           INTEGER,  -- 001/basMituTotal.Flags.vb:168
  KikiFlg_N              INTEGER,  -- 001/basMituTotal.Flags.vb:162
  KikiType               INTEGER,  -- 001/basSetData.vb:136 old equipment type of a KikiFlg_N (GetKikiType)
  ShapeNo                TEXT  -- 001/basSetData.vb:144 GetKikiShapeNo
);

CREATE TABLE tbl_fan_pq (
  PN                     TEXT,  -- 001/frmHinban.KikiSyuDuctCalc.vb:520 existence (HasRows); 001/basPqPrint.vb:135 WHERE PN=? AND Hz=
  Hz                     INTEGER,  -- 001/basPqPrint.vb:135 50 or 60
  SAEA                   TEXT,  -- 001/basPqPrint.vb:140 'SA' or 'EA'
  Noti                   INTEGER,  -- 001/basPqPrint.vb:161 notch, Order by Noti
  QPa                    TEXT,  -- 001/basPqPrint.vb:172
  data                   INTEGER,  -- 001/basPqPrint.vb:173 number of points (at most 20)
  d1                     REAL,  -- 001/basPqPrint.vb:177 rd("d" & i), i=1..data
  d2                     REAL,
  d3                     REAL,
  d4                     REAL,
  d5                     REAL,
  d6                     REAL,
  d7                     REAL,
  d8                     REAL,
  d9                     REAL,
  d10                    REAL,
  d11                    REAL,
  d12                    REAL,
  d13                    REAL,
  d14                    REAL,
  d15                    REAL,
  d16                    REAL,
  d17                    REAL,
  d18                    REAL,
  d19                    REAL,
  d20                    REAL
);

CREATE TABLE tbl_fan_pq_M (
  PN                     TEXT,  -- 001/basSplineYuatu.vb:128 WHERE PN=?
  SAEA                   TEXT,  -- 001/basSplineYuatu.vb:128 WHERE SAEA=?
  QPa                    TEXT,  -- 001/basSplineYuatu.vb:147 "Q" row = air volumes, other = pressures
  data                   INTEGER,  -- 001/basSplineYuatu.vb:142 number of points
  d1                     REAL,  -- 001/basSplineYuatu.vb:148 gdbRDMst("d" & i), i=1..data
  d2                     REAL,
  d3                     REAL,
  d4                     REAL,
  d5                     REAL,
  d6                     REAL,
  d7                     REAL,
  d8                     REAL,
  d9                     REAL,
  d10                    REAL,
  d11                    REAL,
  d12                    REAL,
  d13                    REAL,
  d14                    REAL,
  d15                    REAL,
  d16                    REAL,
  d17                    REAL,
  d18                    REAL,
  d19                    REAL,
  d20                    REAL
);

-- plus one INTEGER column per name stored in tblHinGroupName_ACHRate.TugiteFlg (=1 tested).
CREATE TABLE tbl_Tugite (
  duct                   INTEGER,  -- 001/basMituTotal.SetTugite.vb:266
  DuctCode_D             INTEGER,  -- 001/basMituTotal.SetTugite.vb:266
  FYVB                   INTEGER,  -- 001/basMituTotal.SetTugite.vb:266
  NonDuctCode            INTEGER,  -- 001/basMituTotal.SetTugite.vb:696
  PN_Tugite              TEXT,  -- 001/basMituTotal.SetTugite.vb:266
  Zaisitu                INTEGER,  -- 001/basMituTotal.SetTugite.vb:696
  GroupFlg1              INTEGER,  -- column NAME is data: tblHinGroupName_ACHRate.TugiteFlg spliced as "AND <TugiteFlg>=1" 001/basMituTotal.SetTugite.vb:266
  GroupFlg2              INTEGER  -- column named by tblHinGroupName_ACHRate of plan group 2 (MstHinAutoSP)
);

CREATE TABLE tbl_Tugite_PAC (
  duct                   INTEGER,  -- 001/basMituTotal.SetTugite.vb:1031
  PN_Tugite              TEXT  -- 001/basMituTotal.SetTugite.vb:1031
);

CREATE TABLE tbl_Kousei_20 (
  Daisu                  INTEGER,  -- 001/basMituTotal.TypesPac.vb:397 (same layout as tbl_Kousei_30)
  Flg                    INTEGER,  -- 001/basMituTotal.TypesPac.vb:372 (same layout as tbl_Kousei_30)
  Hinban                 TEXT,  -- 001/basMituTotal.TypesPac.vb:362 (same layout as tbl_Kousei_30)
  kousei                 TEXT  -- 001/basMituTotal.TypesPac.vb:362 (same layout as tbl_Kousei_30)
);

CREATE TABLE tbl_Kousei_30 (
  Daisu                  INTEGER,  -- 001/basMituTotal.TypesPac.vb:397
  Flg                    INTEGER,  -- 001/basMituTotal.TypesPac.vb:372
  Hinban                 TEXT,  -- 001/basMituTotal.TypesPac.vb:362
  kousei                 TEXT  -- 001/basMituTotal.TypesPac.vb:362
);

CREATE TABLE tbl_Buzai_20 (
  Bu_Flg                 INTEGER,  -- 001/basMituTotal.TypesPac.vb:217 (same layout as tbl_Buzai_30)
  Bu_Hinban              TEXT,  -- 001/basMituTotal.TypesPac.vb:217 (same layout as tbl_Buzai_30)
  Bu_Num                 INTEGER,  -- 001/basMituTotal.TypesPac.vb:239 (same layout as tbl_Buzai_30)
  Hinban                 TEXT,  -- 001/basMituTotal.TypesPac.vb:217 (same layout as tbl_Buzai_30)
  SyuCode                TEXT,  -- 001/basMituTotal.TypesPac.vb:217 (same layout as tbl_Buzai_30)
  SyuCode2               TEXT  -- 001/basMituTotal.TypesPac.vb:217 (same layout as tbl_Buzai_30)
);

CREATE TABLE tbl_Buzai_30 (
  Bu_Flg                 INTEGER,  -- 001/basMituTotal.TypesPac.vb:217
  Bu_Hinban              TEXT,  -- 001/basMituTotal.TypesPac.vb:217
  Bu_Num                 INTEGER,  -- 001/basMituTotal.TypesPac.vb:239
  Hinban                 TEXT,  -- 001/basMituTotal.TypesPac.vb:217
  SyuCode                TEXT,  -- 001/basMituTotal.TypesPac.vb:217
  SyuCode2               TEXT  -- 001/basMituTotal.TypesPac.vb:217
);

CREATE TABLE tbl_PAC_Order_Subtotal (
  KikiFlg_N              INTEGER,  -- 001/basMituTotal.Flags.vb:336
  Order_No               INTEGER  -- 001/basMituTotal.Flags.vb:339
);

CREATE TABLE tbl_Price_Revision_Date (
  Revision_Date          DATETIME,  -- 001/frmRevisionSet.vb:230
  Revision_id            INTEGER  -- 001/frmRevisionSet.vb:228
);

-- Price revisions: tblHinGroupName_ACHRate.Revision_id (MstHinAutoPES/SP) names the current one; a project's
-- tblMituSitei.Revision_id must be found here, or the launcher refuses the project (002 frmMain.Revision.vb chkRevision_id).
INSERT INTO tbl_Price_Revision_Date (Revision_Date, Revision_id) VALUES ('2023-04-01 00:00:00', 1);
INSERT INTO tbl_Price_Revision_Date (Revision_Date, Revision_id) VALUES ('2024-04-01 00:00:00', 2);

-- @@ Ph04 master rows @@
-- Ph04 master rows (setdata): a small invented product range for the fan selection.
-- Part numbers and values are invented; they only have to agree with each other so that the
-- code's own selection, judgement and price lookups compute their results from them.

-- Equipment classes. KikiType maps KikiFlg_N onto the old type numbers the code tests (setdata's choice):
--   1,2,21,22,25,120 = Q-hi / 24-hour family (hood from the Q-hi settings, no local ventilation),
--   5 = pipe fan (duct calc), 6 = duct fan (duct calc), 9 = range hood, 13 = two-stage duct unit (GetEffect),
--   41 = heat-recovery pipe fan (duct calc), 0 = hoods. Codes whose GetInOut is 3 use only the Q-hi family.
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (30401, 'F0', 1, 22, 'K3');
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (30402, 'F0', 1, 22, 'K3');
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (30403, 'F0', 1, 22, 'K3');
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (30102, '999', 0, 1, NULL);
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (30103, '999', 0, 2, NULL);
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (30201, '999', 0, 21, NULL);
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (30203, '999', 0, 21, NULL);
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (30202, '999', 0, 22, NULL);
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (30204, '999', 0, 22, NULL);
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (60301, '999', 0, 25, NULL);
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (60302, '999', 0, 25, NULL);
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (120201, '999', 0, 120, NULL);
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (80101, 'D0', 1, 9, NULL);
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (90001, '999', 0, 5, NULL);
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (110101, 'D0', 1, 6, 'K4');
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (110102, 'D0', 1, 6, 'K4');
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (40101, '999', 0, 41, NULL);
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (100201, 'D0', 1, 13, 'S3');
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (141001, '999', 0, 0, NULL);
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (141002, '999', 0, 0, NULL);

-- Notch kinds (tbl_Hontai.notchtype): 1 single speed, 2 strong/weak, 3 strong/constant (24-hour).
INSERT INTO tbl_notch (id, a1, a2) VALUES (1, '強弱なし', NULL);
INSERT INTO tbl_notch (id, a1, a2) VALUES (2, '強', '弱');
INSERT INTO tbl_notch (id, a1, a2) VALUES (3, '強', '常時');
-- 24-hour fans run on the constant notch only in the constant-ventilation grid.
INSERT INTO tbl_NotchJoji (PN, Joji_1, Joji_2) VALUES ('ZC-10A', '2', '0');
INSERT INTO tbl_NotchJoji (PN, Joji_1, Joji_2) VALUES ('ZC-10B', '2', '0');
INSERT INTO tbl_NotchJoji (PN, Joji_1, Joji_2) VALUES ('ZC-15A', '2', '0');
INSERT INTO tbl_NotchJoji (PN, Joji_1, Joji_2) VALUES ('ZQ-24S', '2', '0');
INSERT INTO tbl_NotchJoji (PN, Joji_1, Joji_2) VALUES ('ZQ-24K', '2', '0');

-- Bodies. Every body has one outside hood (HDNum 1): automatic selection reads airflow only then.
-- HDHinban = standard hood; T1..T3 = 1: fit for the cold regions 1..3 (Link Location 0..2).
-- PName2 & PName3: the name in frmHinban's body list. CRType C1: the 24-hour ceiling fans come in the colours
-- of MstHinS7 (本体色変更); CRName stays empty, so the standard colour (white, no suffix) is what selection picks.
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3, CRType) VALUES ('ZC-10A', '天井埋込形換気扇 24時間 φ100 小風量', '天井埋込形換気扇 24時間', '(φ100 小風量)', 30401, 3, 4, 100, 'H1', 'ZH-10PR', 1, 'A', 'ZS-1', 'ZS-1C', 1, NULL, NULL, NULL, NULL, 'ZG-10', 1, 'EA', 1, 1, 1, 1, 'C1');
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3, CRType) VALUES ('ZC-10B', '天井埋込形換気扇 24時間 φ100 中風量', '天井埋込形換気扇 24時間', '(φ100 中風量)', 30402, 3, 4, 100, 'H1', 'ZH-10PR', 1, 'A', 'ZS-1', 'ZS-1C', 1, NULL, NULL, NULL, NULL, 'ZG-10', 1, 'EA', 1, 1, 1, 1, 'C1');
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3, CRType) VALUES ('ZC-15A', '天井埋込形換気扇 24時間 φ150 大風量', '天井埋込形換気扇 24時間', '(φ150 大風量)', 30403, 3, 4, 150, 'H1', 'ZH-15PR', 1, 'A', 'ZS-1', 'ZS-1C', 1, NULL, NULL, NULL, NULL, 'ZG-15', 1, 'EA', 1, 1, 1, 1, 'C1');
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3) VALUES ('ZQ-10A', 'Q-hi 普通換気扇 φ100', 'Q-hi 普通換気扇', '(φ100)', 30102, 3, 1, 100, 'H1', 'ZH-10PR', 1, 'A', 'ZS-1', 'ZS-1C', 1, NULL, NULL, NULL, NULL, NULL, 0, 'EA', 1, 1, 1, 1);
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3) VALUES ('ZQ-10F', 'Q-hi 強制換気扇 φ100', 'Q-hi 強制換気扇', '(φ100)', 30103, 3, 1, 100, 'H1', 'ZH-10PR', 1, 'A', 'ZS-1', 'ZS-1C', 1, NULL, NULL, NULL, NULL, NULL, 0, 'EA', 1, 1, 1, 1);
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3) VALUES ('ZQ-12S', 'Q-hi 居室用換気扇 φ100', 'Q-hi 居室用換気扇', '(φ100)', 30201, 3, 2, 100, 'H1', 'ZH-10PR', 1, 'A', 'ZS-1', 'ZS-1C', 1, NULL, NULL, NULL, NULL, NULL, 0, 'EA', 1, 0, 0, 1);
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3) VALUES ('ZQ-12K', 'Q-hi 居室用換気扇 φ100 寒冷地', 'Q-hi 居室用換気扇', '(φ100 寒冷地)', 30203, 3, 2, 100, 'H1', 'ZH-10PR', 1, 'A', 'ZS-1', 'ZS-1C', 1, NULL, NULL, NULL, NULL, NULL, 0, 'EA', 1, 1, 1, 1);
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3) VALUES ('ZQ-24S', 'Q-hi 24時間換気扇 φ100', 'Q-hi 24時間換気扇', '(φ100)', 30202, 3, 2, 100, 'H1', 'ZH-10PR', 1, 'A', 'ZS-1', 'ZS-1C', 1, NULL, NULL, NULL, NULL, NULL, 0, 'EA', 1, 0, 0, 1);
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3) VALUES ('ZQ-24K', 'Q-hi 24時間換気扇 φ100 寒冷地', 'Q-hi 24時間換気扇', '(φ100 寒冷地)', 30204, 3, 2, 100, 'H1', 'ZH-10PR', 1, 'A', 'ZS-1', 'ZS-1C', 1, NULL, NULL, NULL, NULL, NULL, 0, 'EA', 1, 1, 1, 1);
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3) VALUES ('ZT-KW-10', 'セット換気扇 壁掛形 φ100', 'セット換気扇 壁掛形', '(φ100)', 60301, 6, 3, 100, 'H1', 'ZH-10PR', 1, 'A', 'ZS-1', 'ZS-1C', 1, NULL, NULL, NULL, NULL, NULL, 0, 'EA', 1, 1, 1, 1);
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3) VALUES ('ZT-KWC-10', 'セット換気扇 壁掛形 センサー付 φ100', 'セット換気扇 壁掛形 センサー付', '(φ100)', 60302, 6, 3, 100, 'H1', 'ZH-10PR', 1, 'A', 'ZS-1', 'ZS-1C', 1, NULL, NULL, NULL, NULL, NULL, 0, 'EA', 1, 1, 1, 1);
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3) VALUES ('ZN-10A', '自然給気口 φ100', '自然給気口', '(φ100)', 120201, 12, 2, 100, 'H1', 'ZH-10PR', 1, NULL, NULL, NULL, 0, '-LW', 'LV1', NULL, NULL, NULL, 0, 'SA', 1, 1, 1, 1);
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3) VALUES ('ZR-60A', 'レンジフードファン 幅600', 'レンジフードファン', '(幅600)', 80101, 8, 1, 150, 'H1', 'ZH-15AD', 1, 'A', 'ZS-2', 'ZS-2', 1, NULL, NULL, NULL, NULL, NULL, 0, 'EA', 0, 1, 1, 1);
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3) VALUES ('ZW-10A', 'パイプ用ファン φ100', 'パイプ用ファン', '(φ100)', 90001, 9, 1, 100, 'H1', 'ZH-10AD', 1, 'A', 'ZS-2', 'ZS-2', 1, NULL, NULL, NULL, NULL, NULL, 0, 'EA', 0, 1, 1, 1);
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3) VALUES ('ZD-10A', 'ダクト用送風機 φ100', 'ダクト用送風機', '(φ100)', 110101, 11, 1, 100, 'H1', 'ZH-10AD', 1, 'A', 'ZS-1', 'ZS-1C', 1, NULL, NULL, NULL, NULL, NULL, 0, 'EA', 1, 1, 1, 1);
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3) VALUES ('ZD-15A', 'ダクト用送風機 φ150', 'ダクト用送風機', '(φ150)', 110102, 11, 1, 150, 'H1', 'ZH-15AD', 1, 'A', 'ZS-1', 'ZS-1C', 1, NULL, NULL, NULL, NULL, NULL, 0, 'EA', 1, 1, 1, 1);
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3) VALUES ('ZP-10A', '熱交換パイプファン φ100', '熱交換パイプファン', '(φ100)', 40101, 4, 1, 100, 'H1', 'ZH-10AD', 1, 'A', 'ZS-1', 'ZS-1C', 1, NULL, NULL, NULL, NULL, NULL, 0, 'SA', 1, 1, 1, 1);
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3) VALUES ('ZK-15A', '天井ポット形換気扇 2段ダクト φ150', '天井ポット形換気扇 2段ダクト', '(φ150)', 100201, 10, 2, 150, 'H1', 'ZH-15AD', 1, 'A', 'ZS-1', 'ZS-1C', 1, NULL, NULL, NULL, NULL, 'ZG-15', 2, 'EA', 1, 1, 1, 1);

INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZC-10A', 0, 0, 1, 3, 100, 1, 100, 1, NULL, NULL);
INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZC-10B', 0, 0, 1, 3, 100, 1, 100, 1, NULL, NULL);
INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZC-15A', 0, 0, 1, 3, 150, 1, 150, 1, NULL, NULL);
INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZQ-10A', 0, 0, 1, 2, 100, 1, 100, 1, NULL, NULL);
INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZQ-10F', 0, 0, 1, 2, 100, 1, 100, 1, NULL, NULL);
INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZQ-12S', 0, 0, 1, 2, 100, 1, 100, 1, NULL, NULL);
INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZQ-12K', 0, 0, 1, 2, 100, 1, 100, 1, NULL, NULL);
INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZQ-24S', 0, 0, 1, 3, 100, 1, 100, 1, NULL, NULL);
INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZQ-24K', 0, 0, 1, 3, 100, 1, 100, 1, NULL, NULL);
INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZT-KW-10', 0, 0, 1, 2, 100, 1, 100, 1, NULL, NULL);
INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZT-KWC-10', 0, 0, 1, 2, 100, 1, 100, 1, NULL, NULL);
INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZN-10A', 0, 0, 1, 1, 100, 1, 100, 1, NULL, NULL);
INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZR-60A', 0, 0, 1, 2, 150, 1, 150, 1, NULL, NULL);
INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZW-10A', 0, 0, 1, 2, 100, 1, 100, 1, NULL, NULL);
INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZD-10A', 0, 0, 1, 2, 100, 1, 100, 1, NULL, NULL);
INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZD-15A', 0, 0, 1, 2, 150, 1, 150, 1, NULL, NULL);
INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZP-10A', 0, 0, 1, 2, 100, 1, 100, 1, NULL, NULL);
INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZK-15A', 0, 0, 1, 2, 150, 1, 150, 1, 0.85, 0.9);

-- Airflow per notch (Q1 = first notch, Q2 = second); single-flow units carry the same airflow on the
-- RA and EV columns and none on SA (給気), as the duct calculation writes an exhaust unit's airflow and as a saved
-- project is read back (ReadRoomDataSen clears the effective airflow of a row with a supply airflow, but
-- of the two-stage kind 13 and the kinds it lists); the two-stage ZK-15A has both. 60 Hz is 5 % above
-- 50 Hz. Length_flg 1: the rows hold for every hood.
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_EV50, Q1_EV60, Q1_RA50, Q1_RA60, Q2_EV50, Q2_EV60, Q2_RA50, Q2_RA60) VALUES ('ZC-10A', 1, 70.0, 73.5, 70.0, 73.5, 40.0, 42.0, 40.0, 42.0);
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_EV50, Q1_EV60, Q1_RA50, Q1_RA60, Q2_EV50, Q2_EV60, Q2_RA50, Q2_RA60) VALUES ('ZC-10B', 1, 100.0, 105.0, 100.0, 105.0, 60.0, 63.0, 60.0, 63.0);
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_EV50, Q1_EV60, Q1_RA50, Q1_RA60, Q2_EV50, Q2_EV60, Q2_RA50, Q2_RA60) VALUES ('ZC-15A', 1, 180.0, 189.0, 180.0, 189.0, 120.0, 126.0, 120.0, 126.0);
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_EV50, Q1_EV60, Q1_RA50, Q1_RA60, Q2_EV50, Q2_EV60, Q2_RA50, Q2_RA60) VALUES ('ZQ-10A', 1, 80.0, 84.0, 80.0, 84.0, 50.0, 52.5, 50.0, 52.5);
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_EV50, Q1_EV60, Q1_RA50, Q1_RA60, Q2_EV50, Q2_EV60, Q2_RA50, Q2_RA60) VALUES ('ZQ-10F', 1, 110.0, 115.5, 110.0, 115.5, 70.0, 73.5, 70.0, 73.5);
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_EV50, Q1_EV60, Q1_RA50, Q1_RA60, Q2_EV50, Q2_EV60, Q2_RA50, Q2_RA60) VALUES ('ZQ-12S', 1, 60.0, 63.0, 60.0, 63.0, 35.0, 36.8, 35.0, 36.8);
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_EV50, Q1_EV60, Q1_RA50, Q1_RA60, Q2_EV50, Q2_EV60, Q2_RA50, Q2_RA60) VALUES ('ZQ-12K', 1, 60.0, 63.0, 60.0, 63.0, 35.0, 36.8, 35.0, 36.8);
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_EV50, Q1_EV60, Q1_RA50, Q1_RA60, Q2_EV50, Q2_EV60, Q2_RA50, Q2_RA60) VALUES ('ZQ-24S', 1, 75.0, 78.8, 75.0, 78.8, 45.0, 47.2, 45.0, 47.2);
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_EV50, Q1_EV60, Q1_RA50, Q1_RA60, Q2_EV50, Q2_EV60, Q2_RA50, Q2_RA60) VALUES ('ZQ-24K', 1, 75.0, 78.8, 75.0, 78.8, 45.0, 47.2, 45.0, 47.2);
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_EV50, Q1_EV60, Q1_RA50, Q1_RA60, Q2_EV50, Q2_EV60, Q2_RA50, Q2_RA60) VALUES ('ZT-KW-10', 1, 90.0, 94.5, 90.0, 94.5, 55.0, 57.8, 55.0, 57.8);
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_EV50, Q1_EV60, Q1_RA50, Q1_RA60, Q2_EV50, Q2_EV60, Q2_RA50, Q2_RA60) VALUES ('ZT-KWC-10', 1, 90.0, 94.5, 90.0, 94.5, 55.0, 57.8, 55.0, 57.8);
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_EV50, Q1_EV60, Q1_RA50, Q1_RA60, Q2_EV50, Q2_EV60, Q2_RA50, Q2_RA60) VALUES ('ZR-60A', 1, 400.0, 420.0, 400.0, 420.0, 200.0, 210.0, 200.0, 210.0);
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_EV50, Q1_EV60, Q1_RA50, Q1_RA60, Q2_EV50, Q2_EV60, Q2_RA50, Q2_RA60) VALUES ('ZW-10A', 1, 90.0, 94.5, 90.0, 94.5, 60.0, 63.0, 60.0, 63.0);
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_EV50, Q1_EV60, Q1_RA50, Q1_RA60, Q2_EV50, Q2_EV60, Q2_RA50, Q2_RA60) VALUES ('ZD-10A', 1, 150.0, 157.5, 150.0, 157.5, 100.0, 105.0, 100.0, 105.0);
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_EV50, Q1_EV60, Q1_RA50, Q1_RA60, Q2_EV50, Q2_EV60, Q2_RA50, Q2_RA60) VALUES ('ZD-15A', 1, 300.0, 315.0, 300.0, 315.0, 200.0, 210.0, 200.0, 210.0);
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_EV50, Q1_EV60, Q1_RA50, Q1_RA60, Q2_EV50, Q2_EV60, Q2_RA50, Q2_RA60) VALUES ('ZP-10A', 1, 30.0, 31.5, 30.0, 31.5, 15.0, 15.8, 15.0, 15.8);
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_EV50, Q1_EV60, Q1_RA50, Q1_RA60, Q1_SA50, Q1_SA60, Q2_EV50, Q2_EV60, Q2_RA50, Q2_RA60, Q2_SA50, Q2_SA60) VALUES ('ZK-15A', 1, 200.0, 210.0, 200.0, 210.0, 200.0, 210.0, 130.0, 136.5, 130.0, 136.5, 130.0, 136.5);
-- The natural inlet takes air in only (SA / RA, no exhaust EV), the same at 50 and 60 Hz, whichever louver it has.
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_RA50, Q1_RA60, Q1_SA50, Q1_SA60) VALUES ('ZN-10A', 1, 30.0, 30.0, 30.0, 30.0);

-- Power per notch (W) and sensible heat, grille 0 as tbl_Hontai.grille.
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZC-10A', 'EA', 1, 0, 11, 12.1, 8.8, 9.7);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZC-10A', 'EA', 2, 0, 5, 5.5, 4.0, 4.4);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZC-10B', 'EA', 1, 0, 16, 17.6, 12.8, 14.1);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZC-10B', 'EA', 2, 0, 8, 8.8, 6.4, 7.0);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZC-15A', 'EA', 1, 0, 28, 30.8, 22.4, 24.6);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZC-15A', 'EA', 2, 0, 15, 16.5, 12.0, 13.2);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZQ-10A', 'EA', 1, 0, 12, 13.2, 9.6, 10.6);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZQ-10A', 'EA', 2, 0, 7, 7.7, 5.6, 6.2);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZQ-10F', 'EA', 1, 0, 18, 19.8, 14.4, 15.8);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZQ-10F', 'EA', 2, 0, 10, 11.0, 8.0, 8.8);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZQ-12S', 'EA', 1, 0, 9, 9.9, 7.2, 7.9);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZQ-12S', 'EA', 2, 0, 5, 5.5, 4.0, 4.4);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZQ-12K', 'EA', 1, 0, 10, 11.0, 8.0, 8.8);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZQ-12K', 'EA', 2, 0, 6, 6.6, 4.8, 5.3);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZQ-24S', 'EA', 1, 0, 10, 11.0, 8.0, 8.8);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZQ-24S', 'EA', 2, 0, 5, 5.5, 4.0, 4.4);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZQ-24K', 'EA', 1, 0, 11, 12.1, 8.8, 9.7);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZQ-24K', 'EA', 2, 0, 6, 6.6, 4.8, 5.3);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZT-KW-10', 'EA', 1, 0, 14, 15.4, 11.2, 12.3);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZT-KW-10', 'EA', 2, 0, 8, 8.8, 6.4, 7.0);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZT-KWC-10', 'EA', 1, 0, 15, 16.5, 12.0, 13.2);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZT-KWC-10', 'EA', 2, 0, 8, 8.8, 6.4, 7.0);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZR-60A', 'EA', 1, 0, 120, 132.0, 96.0, 105.6);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZR-60A', 'EA', 2, 0, 45, 49.5, 36.0, 39.6);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZW-10A', 'EA', 1, 0, 13, 14.3, 10.4, 11.4);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZW-10A', 'EA', 2, 0, 9, 9.9, 7.2, 7.9);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZD-10A', 'EA', 1, 0, 20, 22.0, 16.0, 17.6);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZD-10A', 'EA', 2, 0, 12, 13.2, 9.6, 10.6);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZD-15A', 'EA', 1, 0, 42, 46.2, 33.6, 37.0);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZD-15A', 'EA', 2, 0, 25, 27.5, 20.0, 22.0);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZP-10A', 'SA', 1, 0, 8, 8.8, 6.4, 7.0);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZP-10A', 'SA', 2, 0, 4, 4.4, 3.2, 3.5);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZK-15A', 'EA', 1, 0, 30, 33.0, 24.0, 26.4);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZK-15A', 'EA', 2, 0, 18, 19.8, 14.4, 15.8);

-- PQ curves of the strong notch (static pressure Pa against airflow m3/h) of the ducted units.
INSERT INTO tbl_fan_pq (PN) VALUES ('ZC-10A');
INSERT INTO tbl_fan_pq (PN) VALUES ('ZC-10B');
INSERT INTO tbl_fan_pq (PN) VALUES ('ZC-15A');
INSERT INTO tbl_fan_pq (PN) VALUES ('ZD-10A');
INSERT INTO tbl_fan_pq (PN) VALUES ('ZD-15A');
INSERT INTO tbl_fan_pq (PN) VALUES ('ZK-15A');
INSERT INTO tbl_fan_pq (PN) VALUES ('ZP-10A');
INSERT INTO tbl_fan_pq (PN) VALUES ('ZW-10A');
INSERT INTO tbl_fan_pq_M (PN, SAEA, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZC-10A', 'EA', 'Q', 5, 0, 20, 40, 60, 80);
INSERT INTO tbl_fan_pq_M (PN, SAEA, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZC-10A', 'EA', 'Pa', 5, 110, 95, 70, 35, 0);
INSERT INTO tbl_fan_pq_M (PN, SAEA, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZC-10B', 'EA', 'Q', 5, 0, 30, 60, 90, 115);
INSERT INTO tbl_fan_pq_M (PN, SAEA, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZC-10B', 'EA', 'Pa', 5, 140, 120, 90, 45, 0);
INSERT INTO tbl_fan_pq_M (PN, SAEA, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZC-15A', 'EA', 'Q', 5, 0, 50, 100, 150, 200);
INSERT INTO tbl_fan_pq_M (PN, SAEA, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZC-15A', 'EA', 'Pa', 5, 160, 140, 110, 60, 0);
INSERT INTO tbl_fan_pq_M (PN, SAEA, QPa, data, d1, d2, d3, d4, d5, d6) VALUES ('ZD-10A', 'EA', 'Q', 6, 0, 50, 100, 150, 200, 230);
INSERT INTO tbl_fan_pq_M (PN, SAEA, QPa, data, d1, d2, d3, d4, d5, d6) VALUES ('ZD-10A', 'EA', 'Pa', 6, 190, 175, 150, 110, 45, 0);
INSERT INTO tbl_fan_pq_M (PN, SAEA, QPa, data, d1, d2, d3, d4, d5, d6) VALUES ('ZD-15A', 'EA', 'Q', 6, 0, 100, 200, 300, 400, 450);
INSERT INTO tbl_fan_pq_M (PN, SAEA, QPa, data, d1, d2, d3, d4, d5, d6) VALUES ('ZD-15A', 'EA', 'Pa', 6, 240, 220, 185, 130, 50, 0);
INSERT INTO tbl_fan_pq_M (PN, SAEA, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZK-15A', 'EA', 'Q', 5, 0, 60, 120, 180, 230);
INSERT INTO tbl_fan_pq_M (PN, SAEA, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZK-15A', 'EA', 'Pa', 5, 170, 150, 115, 60, 0);
INSERT INTO tbl_fan_pq_M (PN, SAEA, QPa, data, d1, d2, d3, d4) VALUES ('ZP-10A', 'EA', 'Q', 4, 0, 15, 30, 40);
INSERT INTO tbl_fan_pq_M (PN, SAEA, QPa, data, d1, d2, d3, d4) VALUES ('ZP-10A', 'EA', 'Pa', 4, 60, 45, 25, 0);
INSERT INTO tbl_fan_pq_M (PN, SAEA, QPa, data, d1, d2, d3, d4) VALUES ('ZP-10A', 'SA', 'Q', 4, 0, 15, 30, 40);
INSERT INTO tbl_fan_pq_M (PN, SAEA, QPa, data, d1, d2, d3, d4) VALUES ('ZP-10A', 'SA', 'Pa', 4, 55, 40, 22, 0);
INSERT INTO tbl_fan_pq_M (PN, SAEA, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZW-10A', 'EA', 'Q', 5, 0, 30, 60, 90, 105);
INSERT INTO tbl_fan_pq_M (PN, SAEA, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZW-10A', 'EA', 'Pa', 5, 60, 50, 32, 10, 0);

-- Outside hoods. Resin hoods (Zaisitu 3) are the Q-hi hoods: zeta 999 (their loss is in the fan data), which
-- the Q-hi hood choice asks for. GroupFlg1 / GroupFlg2 = 1: usable for every wind kind in plan groups 1 and 2.
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10AD', '標準深形', 100, 0, 0, 0, 'S', 0, 141001, 3, 0, 0, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10ADF', '標準深形 防火ダンパー付', 100, 1, 0, 0, 'S', 0, 141001, 3, 0, 0, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10ADM', '標準深形 防虫網付', 100, 0, 0, 1, 'S', 0, 141001, 3, 0, 0, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10ADMF', '標準深形 防虫網付 防火ダンパー付', 100, 1, 0, 1, 'S', 0, 141001, 3, 0, 0, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10AR', '標準丸形', 100, 0, 0, 0, 'S', 1, 141001, 3, 0, 0, 1.3, 1.1, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10ARF', '標準丸形 防火ダンパー付', 100, 1, 0, 0, 'S', 1, 141001, 3, 0, 0, 1.3, 1.1, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10ARM', '標準丸形 防虫網付', 100, 0, 0, 1, 'S', 1, 141001, 3, 0, 0, 1.3, 1.1, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10ARMF', '標準丸形 防虫網付 防火ダンパー付', 100, 1, 0, 1, 'S', 1, 141001, 3, 0, 0, 1.3, 1.1, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10AK', '標準角形', 100, 0, 0, 0, 'S', 4, 141002, 3, 0, 0, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10AKF', '標準角形 防火ダンパー付', 100, 1, 0, 0, 'S', 4, 141002, 3, 0, 0, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10AKM', '標準角形 防虫網付', 100, 0, 0, 1, 'S', 4, 141002, 3, 0, 0, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10AKMF', '標準角形 防虫網付 防火ダンパー付', 100, 1, 0, 1, 'S', 4, 141002, 3, 0, 0, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10SD', 'ステンレス深形', 100, 0, 0, 0, 'S', 0, 141001, 3, 0, 1, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10SDF', 'ステンレス深形 防火ダンパー付', 100, 1, 0, 0, 'S', 0, 141001, 3, 0, 1, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10SDM', 'ステンレス深形 防虫網付', 100, 0, 0, 1, 'S', 0, 141001, 3, 0, 1, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10SDMF', 'ステンレス深形 防虫網付 防火ダンパー付', 100, 1, 0, 1, 'S', 0, 141001, 3, 0, 1, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10SR', 'ステンレス丸形', 100, 0, 0, 0, 'S', 1, 141001, 3, 0, 1, 1.3, 1.1, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10SRF', 'ステンレス丸形 防火ダンパー付', 100, 1, 0, 0, 'S', 1, 141001, 3, 0, 1, 1.3, 1.1, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10SRM', 'ステンレス丸形 防虫網付', 100, 0, 0, 1, 'S', 1, 141001, 3, 0, 1, 1.3, 1.1, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10SRMF', 'ステンレス丸形 防虫網付 防火ダンパー付', 100, 1, 0, 1, 'S', 1, 141001, 3, 0, 1, 1.3, 1.1, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10SK', 'ステンレス角形', 100, 0, 0, 0, 'S', 4, 141002, 3, 0, 1, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10SKF', 'ステンレス角形 防火ダンパー付', 100, 1, 0, 0, 'S', 4, 141002, 3, 0, 1, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10SKM', 'ステンレス角形 防虫網付', 100, 0, 0, 1, 'S', 4, 141002, 3, 0, 1, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10SKMF', 'ステンレス角形 防虫網付 防火ダンパー付', 100, 1, 0, 1, 'S', 4, 141002, 3, 0, 1, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15AD', '標準深形', 150, 0, 0, 0, 'S', 0, 141001, 3, 0, 0, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15ADF', '標準深形 防火ダンパー付', 150, 1, 0, 0, 'S', 0, 141001, 3, 0, 0, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15ADM', '標準深形 防虫網付', 150, 0, 0, 1, 'S', 0, 141001, 3, 0, 0, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15ADMF', '標準深形 防虫網付 防火ダンパー付', 150, 1, 0, 1, 'S', 0, 141001, 3, 0, 0, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15AR', '標準丸形', 150, 0, 0, 0, 'S', 1, 141001, 3, 0, 0, 1.3, 1.1, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15ARF', '標準丸形 防火ダンパー付', 150, 1, 0, 0, 'S', 1, 141001, 3, 0, 0, 1.3, 1.1, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15ARM', '標準丸形 防虫網付', 150, 0, 0, 1, 'S', 1, 141001, 3, 0, 0, 1.3, 1.1, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15ARMF', '標準丸形 防虫網付 防火ダンパー付', 150, 1, 0, 1, 'S', 1, 141001, 3, 0, 0, 1.3, 1.1, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15AK', '標準角形', 150, 0, 0, 0, 'S', 4, 141002, 3, 0, 0, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15AKF', '標準角形 防火ダンパー付', 150, 1, 0, 0, 'S', 4, 141002, 3, 0, 0, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15AKM', '標準角形 防虫網付', 150, 0, 0, 1, 'S', 4, 141002, 3, 0, 0, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15AKMF', '標準角形 防虫網付 防火ダンパー付', 150, 1, 0, 1, 'S', 4, 141002, 3, 0, 0, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15SD', 'ステンレス深形', 150, 0, 0, 0, 'S', 0, 141001, 3, 0, 1, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15SDF', 'ステンレス深形 防火ダンパー付', 150, 1, 0, 0, 'S', 0, 141001, 3, 0, 1, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15SDM', 'ステンレス深形 防虫網付', 150, 0, 0, 1, 'S', 0, 141001, 3, 0, 1, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15SDMF', 'ステンレス深形 防虫網付 防火ダンパー付', 150, 1, 0, 1, 'S', 0, 141001, 3, 0, 1, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15SR', 'ステンレス丸形', 150, 0, 0, 0, 'S', 1, 141001, 3, 0, 1, 1.3, 1.1, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15SRF', 'ステンレス丸形 防火ダンパー付', 150, 1, 0, 0, 'S', 1, 141001, 3, 0, 1, 1.3, 1.1, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15SRM', 'ステンレス丸形 防虫網付', 150, 0, 0, 1, 'S', 1, 141001, 3, 0, 1, 1.3, 1.1, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15SRMF', 'ステンレス丸形 防虫網付 防火ダンパー付', 150, 1, 0, 1, 'S', 1, 141001, 3, 0, 1, 1.3, 1.1, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15SK', 'ステンレス角形', 150, 0, 0, 0, 'S', 4, 141002, 3, 0, 1, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15SKF', 'ステンレス角形 防火ダンパー付', 150, 1, 0, 0, 'S', 4, 141002, 3, 0, 1, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15SKM', 'ステンレス角形 防虫網付', 150, 0, 0, 1, 'S', 4, 141002, 3, 0, 1, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15SKMF', 'ステンレス角形 防虫網付 防火ダンパー付', 150, 1, 0, 1, 'S', 4, 141002, 3, 0, 1, 1.6, 1.4, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10PR', '樹脂丸形', 100, 0, 0, 0, 'S', 1, 141001, 3, 0, 3, 999, 999, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10PR-W', '樹脂丸形', 100, 0, 0, 0, 'W', 1, 141001, 3, 0, 3, 999, 999, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10PRF', '樹脂丸形 防火ダンパー付', 100, 1, 0, 0, 'S', 1, 141001, 3, 0, 3, 999, 999, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10PRF-W', '樹脂丸形 防火ダンパー付', 100, 1, 0, 0, 'W', 1, 141001, 3, 0, 3, 999, 999, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10PK', '樹脂角形', 100, 0, 0, 0, 'S', 4, 141002, 3, 0, 3, 999, 999, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10PK-W', '樹脂角形', 100, 0, 0, 0, 'W', 4, 141002, 3, 0, 3, 999, 999, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10PKF', '樹脂角形 防火ダンパー付', 100, 1, 0, 0, 'S', 4, 141002, 3, 0, 3, 999, 999, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-10PKF-W', '樹脂角形 防火ダンパー付', 100, 1, 0, 0, 'W', 4, 141002, 3, 0, 3, 999, 999, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15PR', '樹脂丸形', 150, 0, 0, 0, 'S', 1, 141001, 3, 0, 3, 999, 999, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15PR-W', '樹脂丸形', 150, 0, 0, 0, 'W', 1, 141001, 3, 0, 3, 999, 999, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15PRF', '樹脂丸形 防火ダンパー付', 150, 1, 0, 0, 'S', 1, 141001, 3, 0, 3, 999, 999, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15PRF-W', '樹脂丸形 防火ダンパー付', 150, 1, 0, 0, 'W', 1, 141001, 3, 0, 3, 999, 999, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15PK', '樹脂角形', 150, 0, 0, 0, 'S', 4, 141002, 3, 0, 3, 999, 999, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15PK-W', '樹脂角形', 150, 0, 0, 0, 'W', 4, 141002, 3, 0, 3, 999, 999, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15PKF', '樹脂角形 防火ダンパー付', 150, 1, 0, 0, 'S', 4, 141002, 3, 0, 3, 999, 999, 1, 1);
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('ZH-15PKF-W', '樹脂角形 防火ダンパー付', 150, 1, 0, 0, 'W', 4, 141002, 3, 0, 3, 999, 999, 1, 1);
INSERT INTO MstHinS2L (HDType, KikiFlg_N) VALUES ('H1', 141001);
INSERT INTO MstHinS2L (HDType, KikiFlg_N) VALUES ('H1', 141002);

-- Switches, grilles, louvers and the hood necks named as related items (OEM_Kbn) of the FD hoods.
INSERT INTO MstHinS3L (SWType, SWHinban, cover_flg) VALUES ('A', 'ZS-1', 0);
INSERT INTO MstHinS3L (SWType, SWHinban, cover_flg) VALUES ('A', 'ZS-1C', 0);
INSERT INTO MstHinS3L (SWType, SWHinban, cover_flg) VALUES ('A', 'ZS-2', 1);
INSERT INTO MstHinS4LNew (Hinban, LVType) VALUES ('ZL-10W', 'LV1');
INSERT INTO MstHinS4LNew (Hinban, LVType) VALUES ('ZL-10K', 'LV1');
-- MstHinS4: a louver part and its suffix, as MstHinS0New.LVMainPN holds it (ZN-10A & -LW = ZN-10A-LW); the suffix is no part.
INSERT INTO MstHinS4 (LVHinban, LVMainPN) VALUES ('ZL-10W', '-LW');
INSERT INTO MstHinS4 (LVHinban, LVMainPN) VALUES ('ZL-10K', '-LK');
-- tbl_grille_V.LVMainPN: the natural inlet's default louver, a louver part of MstHinS4LNew and MstHin0New (frmHinban
-- SetLouverDisp; getLVHinban_INI: the louver Ph04 saves as tblBuzai Syu 11).
INSERT INTO tbl_grille_V (Hinban_GR, MainPN_GR, LVMainPN, LVType) VALUES ('ZL-10W', 'ZN-10A', 'ZL-10W', 'LV1');
INSERT INTO tbl_grille_V (Hinban_GR, MainPN_GR, LVMainPN, LVType) VALUES ('ZL-10K', 'ZN-10A', 'ZL-10K', 'LV1');

-- Body colours (本体色変更, MstHinS7 CRType C1): CRName as the colour combo names them (ﾎﾜｲﾄ系 / ﾍﾞｰｼﾞｭ系 / 黒 -> ﾌﾞﾗｯｸ),
-- CRMainPN the suffix after MainPN (white is the standard colour: no suffix); the coloured part numbers follow.
INSERT INTO MstHinS7 (CRType, CRName, CRMainPN, RecNo) VALUES ('C1', 'ﾎﾜｲﾄ', '', 1);
INSERT INTO MstHinS7 (CRType, CRName, CRMainPN, RecNo) VALUES ('C1', 'ﾍﾞｰｼﾞｭ', '-C', 2);
INSERT INTO MstHinS7 (CRType, CRName, CRMainPN, RecNo) VALUES ('C1', 'ﾌﾞﾗｯｸ', '-K', 3);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZC-10A-C', '天井埋込形換気扇 24時間 φ100 小風量 ベージュ', 'ZC-10A', 0, NULL, 19000, 20500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZC-10A-K', '天井埋込形換気扇 24時間 φ100 小風量 ブラック', 'ZC-10A', 0, NULL, 19000, 20500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZC-10B-C', '天井埋込形換気扇 24時間 φ100 中風量 ベージュ', 'ZC-10B', 0, NULL, 23000, 24900, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZC-10B-K', '天井埋込形換気扇 24時間 φ100 中風量 ブラック', 'ZC-10B', 0, NULL, 23000, 24900, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZC-15A-C', '天井埋込形換気扇 24時間 φ150 大風量 ベージュ', 'ZC-15A', 0, NULL, 32000, 34600, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZC-15A-K', '天井埋込形換気扇 24時間 φ150 大風量 ブラック', 'ZC-15A', 0, NULL, 32000, 34600, NULL);

-- Part numbers: names, main part, estimate flag, related item, prices per revision, production end.
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZC-10A', '天井埋込形換気扇 24時間 φ100 小風量', 'ZC-10A', 0, NULL, 18000, 19400, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZC-10B', '天井埋込形換気扇 24時間 φ100 中風量', 'ZC-10B', 0, NULL, 22000, 23800, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZC-15A', '天井埋込形換気扇 24時間 φ150 大風量', 'ZC-15A', 0, NULL, 31000, 33500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZQ-10A', 'Q-hi 普通換気扇 φ100', 'ZQ-10A', 0, NULL, 14000, 15100, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZQ-10F', 'Q-hi 強制換気扇 φ100', 'ZQ-10F', 0, NULL, 17000, 18400, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZQ-12S', 'Q-hi 居室用換気扇 φ100', 'ZQ-12S', 0, NULL, 16000, 17300, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZQ-12K', 'Q-hi 居室用換気扇 φ100 寒冷地', 'ZQ-12K', 0, NULL, 19000, 20500, '2035/03/31');
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZQ-24S', 'Q-hi 24時間換気扇 φ100', 'ZQ-24S', 0, NULL, 20000, 21600, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZQ-24K', 'Q-hi 24時間換気扇 φ100 寒冷地', 'ZQ-24K', 0, NULL, 23000, NULL, '2026/03/31');
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZT-KW-10', 'セット換気扇 壁掛形 φ100', 'ZT-KW-10', 0, NULL, 26000, 28100, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZT-KWC-10', 'セット換気扇 壁掛形 センサー付 φ100', 'ZT-KWC-10', 0, NULL, 30000, 32400, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZN-10A', '自然給気口 φ100', 'ZN-10A', 0, NULL, 6000, 6500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZN-10A-LW', '自然給気口 φ100 ルーバー白', 'ZN-10A', 0, NULL, 7500, 8100, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZN-10A-LK', '自然給気口 φ100 ルーバー黒', 'ZN-10A', 0, NULL, 7500, 8100, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZR-60A', 'レンジフードファン 幅600', 'ZR-60A', 0, NULL, 68000, 73400, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZW-10A', 'パイプ用ファン φ100', 'ZW-10A', 0, NULL, 9000, 9700, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZD-10A', 'ダクト用送風機 φ100', 'ZD-10A', 0, NULL, 36000, 38900, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZD-15A', 'ダクト用送風機 φ150', 'ZD-15A', 0, NULL, NULL, 56200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZP-10A', '熱交換パイプファン φ100', 'ZP-10A', 0, NULL, 38000, 41000, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZK-15A', '天井ポット形換気扇 2段ダクト φ150', 'ZK-15A', 0, NULL, 41000, 44300, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10AD', 'フード φ100 標準深形', 'ZH-10AD', 0, NULL, 2400, 2600, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10ADF', 'フード φ100 標準深形 防火ダンパー付', 'ZH-10ADF', 0, 'ZA-NK10', 6400, 6900, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10ADM', 'フード φ100 標準深形 防虫網付', 'ZH-10ADM', 0, NULL, 3000, 3200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10ADMF', 'フード φ100 標準深形 防虫網付 防火ダンパー付', 'ZH-10ADMF', 0, 'ZA-NK10', 7000, 7600, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10AR', 'フード φ100 標準丸形', 'ZH-10AR', 0, NULL, 2400, 2600, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10ARF', 'フード φ100 標準丸形 防火ダンパー付', 'ZH-10ARF', 0, 'ZA-NK10', 6400, 6900, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10ARM', 'フード φ100 標準丸形 防虫網付', 'ZH-10ARM', 0, NULL, 3000, 3200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10ARMF', 'フード φ100 標準丸形 防虫網付 防火ダンパー付', 'ZH-10ARMF', 0, 'ZA-NK10', 7000, 7600, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10AK', 'フード φ100 標準角形', 'ZH-10AK', 0, NULL, 2400, 2600, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10AKF', 'フード φ100 標準角形 防火ダンパー付', 'ZH-10AKF', 0, 'ZA-NK10', 6400, 6900, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10AKM', 'フード φ100 標準角形 防虫網付', 'ZH-10AKM', 0, NULL, 3000, 3200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10AKMF', 'フード φ100 標準角形 防虫網付 防火ダンパー付', 'ZH-10AKMF', 0, 'ZA-NK10', 7000, 7600, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10SD', 'フード φ100 ステンレス深形', 'ZH-10SD', 0, NULL, 3900, 4200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10SDF', 'フード φ100 ステンレス深形 防火ダンパー付', 'ZH-10SDF', 0, 'ZA-NK10', 7900, 8500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10SDM', 'フード φ100 ステンレス深形 防虫網付', 'ZH-10SDM', 0, NULL, 4500, 4900, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10SDMF', 'フード φ100 ステンレス深形 防虫網付 防火ダンパー付', 'ZH-10SDMF', 0, 'ZA-NK10', 8500, 9200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10SR', 'フード φ100 ステンレス丸形', 'ZH-10SR', 0, NULL, 3900, 4200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10SRF', 'フード φ100 ステンレス丸形 防火ダンパー付', 'ZH-10SRF', 0, 'ZA-NK10', 7900, 8500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10SRM', 'フード φ100 ステンレス丸形 防虫網付', 'ZH-10SRM', 0, NULL, 4500, 4900, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10SRMF', 'フード φ100 ステンレス丸形 防虫網付 防火ダンパー付', 'ZH-10SRMF', 0, 'ZA-NK10', 8500, 9200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10SK', 'フード φ100 ステンレス角形', 'ZH-10SK', 0, NULL, 3900, 4200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10SKF', 'フード φ100 ステンレス角形 防火ダンパー付', 'ZH-10SKF', 0, 'ZA-NK10', 7900, 8500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10SKM', 'フード φ100 ステンレス角形 防虫網付', 'ZH-10SKM', 0, NULL, 4500, 4900, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10SKMF', 'フード φ100 ステンレス角形 防虫網付 防火ダンパー付', 'ZH-10SKMF', 0, 'ZA-NK10', 8500, 9200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15AD', 'フード φ150 標準深形', 'ZH-15AD', 0, NULL, 3600, 3900, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15ADF', 'フード φ150 標準深形 防火ダンパー付', 'ZH-15ADF', 0, 'ZA-NK15', 7600, 8200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15ADM', 'フード φ150 標準深形 防虫網付', 'ZH-15ADM', 0, NULL, 4200, 4500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15ADMF', 'フード φ150 標準深形 防虫網付 防火ダンパー付', 'ZH-15ADMF', 0, 'ZA-NK15', 8200, 8900, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15AR', 'フード φ150 標準丸形', 'ZH-15AR', 0, NULL, 3600, 3900, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15ARF', 'フード φ150 標準丸形 防火ダンパー付', 'ZH-15ARF', 0, 'ZA-NK15', 7600, 8200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15ARM', 'フード φ150 標準丸形 防虫網付', 'ZH-15ARM', 0, NULL, 4200, 4500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15ARMF', 'フード φ150 標準丸形 防虫網付 防火ダンパー付', 'ZH-15ARMF', 0, 'ZA-NK15', 8200, 8900, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15AK', 'フード φ150 標準角形', 'ZH-15AK', 0, NULL, 3600, 3900, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15AKF', 'フード φ150 標準角形 防火ダンパー付', 'ZH-15AKF', 0, 'ZA-NK15', 7600, 8200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15AKM', 'フード φ150 標準角形 防虫網付', 'ZH-15AKM', 0, NULL, 4200, 4500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15AKMF', 'フード φ150 標準角形 防虫網付 防火ダンパー付', 'ZH-15AKMF', 0, 'ZA-NK15', 8200, 8900, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15SD', 'フード φ150 ステンレス深形', 'ZH-15SD', 0, NULL, 5100, 5500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15SDF', 'フード φ150 ステンレス深形 防火ダンパー付', 'ZH-15SDF', 0, 'ZA-NK15', 9100, 9800, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15SDM', 'フード φ150 ステンレス深形 防虫網付', 'ZH-15SDM', 0, NULL, 5700, 6200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15SDMF', 'フード φ150 ステンレス深形 防虫網付 防火ダンパー付', 'ZH-15SDMF', 0, 'ZA-NK15', 9700, 10500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15SR', 'フード φ150 ステンレス丸形', 'ZH-15SR', 0, NULL, 5100, 5500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15SRF', 'フード φ150 ステンレス丸形 防火ダンパー付', 'ZH-15SRF', 0, 'ZA-NK15', 9100, 9800, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15SRM', 'フード φ150 ステンレス丸形 防虫網付', 'ZH-15SRM', 0, NULL, 5700, 6200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15SRMF', 'フード φ150 ステンレス丸形 防虫網付 防火ダンパー付', 'ZH-15SRMF', 0, 'ZA-NK15', 9700, 10500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15SK', 'フード φ150 ステンレス角形', 'ZH-15SK', 0, NULL, 5100, 5500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15SKF', 'フード φ150 ステンレス角形 防火ダンパー付', 'ZH-15SKF', 0, 'ZA-NK15', 9100, 9800, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15SKM', 'フード φ150 ステンレス角形 防虫網付', 'ZH-15SKM', 0, NULL, 5700, 6200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15SKMF', 'フード φ150 ステンレス角形 防虫網付 防火ダンパー付', 'ZH-15SKMF', 0, 'ZA-NK15', 9700, 10500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10PR', 'フード φ100 樹脂丸形', 'ZH-10PR', 0, NULL, 2700, 2900, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10PR-W', 'フード φ100 樹脂丸形 白', 'ZH-10PR-W', 0, NULL, 2700, 2900, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10PRF', 'フード φ100 樹脂丸形 防火ダンパー付', 'ZH-10PRF', 0, 'ZA-NK10', 6700, 7200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10PRF-W', 'フード φ100 樹脂丸形 防火ダンパー付 白', 'ZH-10PRF-W', 0, 'ZA-NK10', 6700, 7200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10PK', 'フード φ100 樹脂角形', 'ZH-10PK', 0, NULL, 2700, 2900, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10PK-W', 'フード φ100 樹脂角形 白', 'ZH-10PK-W', 0, NULL, 2700, 2900, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10PKF', 'フード φ100 樹脂角形 防火ダンパー付', 'ZH-10PKF', 0, 'ZA-NK10', 6700, 7200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-10PKF-W', 'フード φ100 樹脂角形 防火ダンパー付 白', 'ZH-10PKF-W', 0, 'ZA-NK10', 6700, 7200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15PR', 'フード φ150 樹脂丸形', 'ZH-15PR', 0, NULL, 3900, 4200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15PR-W', 'フード φ150 樹脂丸形 白', 'ZH-15PR-W', 0, NULL, 3900, 4200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15PRF', 'フード φ150 樹脂丸形 防火ダンパー付', 'ZH-15PRF', 0, 'ZA-NK15', 7900, 8500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15PRF-W', 'フード φ150 樹脂丸形 防火ダンパー付 白', 'ZH-15PRF-W', 0, 'ZA-NK15', 7900, 8500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15PK', 'フード φ150 樹脂角形', 'ZH-15PK', 0, NULL, 3900, 4200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15PK-W', 'フード φ150 樹脂角形 白', 'ZH-15PK-W', 0, NULL, 3900, 4200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15PKF', 'フード φ150 樹脂角形 防火ダンパー付', 'ZH-15PKF', 0, 'ZA-NK15', 7900, 8500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZH-15PKF-W', 'フード φ150 樹脂角形 防火ダンパー付 白', 'ZH-15PKF-W', 0, 'ZA-NK15', 7900, 8500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZS-1', 'スイッチ 入切', 'ZS-1', 0, NULL, 1500, 1600, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZS-1C', 'スイッチ 入切 センサー付', 'ZS-1C', 0, NULL, 6500, 7000, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZS-2', 'スイッチ 強弱', 'ZS-2', 0, NULL, 2800, 3000, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZG-10', '天井グリル φ100', 'ZG-10', 0, NULL, 1800, 1900, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZG-15', '天井グリル φ150', 'ZG-15', 0, NULL, 2600, 2800, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZL-10W', 'ルーバー φ100 白', 'ZL-10W', 0, NULL, 1500, 1600, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZL-10K', 'ルーバー φ100 黒', 'ZL-10K', 1, NULL, 1500, 1600, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZA-NK10', 'フードネック φ100', 'ZA-NK10', 0, NULL, 1200, 1300, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZA-NK15', 'フードネック φ150', 'ZA-NK15', 0, NULL, 1500, 1600, NULL);

-- Codes (CodeIndexD). RoomType Code2 is the RoomTypeID of tblRoom; the selection rules key on it.
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Floor', '1', '1F', 0, 1);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Floor', '2', '2F', 0, 2);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Floor', '3', '3F', 0, 3);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('RoomType', '1', '居室', 0, 1);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('RoomType', '2', 'トイレ', 0, 2);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('RoomType', '3', '浴室', 0, 3);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('RoomType', '4', '洗面所', 0, 4);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('RoomType', '5', '収納', 0, 5);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('RoomType', '6', '台所', 0, 6);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('RoomType', '7', '廊下', 0, 7);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('RoomType', '8', '機器設定なし', 0, 8);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('RoomType3', '1', '居室', 0, 1);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('RoomType3', '2', 'トイレ', 0, 2);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('RoomType3', '3', '浴室', 0, 3);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('RoomType3', '4', '洗面所', 0, 4);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('RoomType3', '6', '台所', 0, 5);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('DuctSyu', '999', 'ダクトなし', 0, 0);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('DuctSyu', 'D0', 'スパイラルダクト', 0, 1);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('DuctSyu', 'F0', 'アルミフレキシブルダクト', 0, 2);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('DuctSyu', 'S0', '硬質塩化ビニル管', 0, 3);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('DuctSyu_S', 'D0', 'スパイラル', 0, 1);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('DuctSyu_S', 'F0', 'フレキ', 0, 2);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('DuctSyu_S', 'S0', '塩ビ管', 0, 3);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Zaisitu', '0', '標準(アルミ・鋼板)', 0, 1);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Zaisitu', '1', 'ステンレス', 0, 2);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Zaisitu', '3', '樹脂', 0, 3);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Keijyou', '0', '標準(深形)', 0, 1);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Keijyou', '1', '丸形', 0, 2);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Keijyou', '4', '角形', 0, 3);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Youto', '0', '標準', 0, 1);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Youto', '1', '防音用', 0, 2);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Youto', '2', '薄壁用', 0, 3);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Youto', '6', '平形', 0, 4);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Youto', '7', '寒冷地', 0, 5);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Youto', '3', '軒天', 0, 6);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Fuzoku_Musiami', '0', 'なし', 0, 1);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Fuzoku_Musiami', '1', '防虫網', 0, 2);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Fuzoku_Musiami', '2', '防鳥網', 0, 3);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Fuzoku_FD', '0', 'FDなし', 0, 1);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Fuzoku_FD', '1', 'FDあり', 0, 2);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Fuzoku_FD', '2', 'FD120', 0, 3);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Iro', 'S', 'シルバー', 0, 1);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Iro', 'K', 'ブラック/グレー', 0, 2);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Iro', 'B', 'ブラウン/ベージュ', 0, 3);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Iro', 'W', 'ホワイト/アイボリー', 0, 4);
INSERT INTO CodeIndexD (Code1, Code2, Name, MESC, RecNo) VALUES ('Hood_Iro', 'O', 'その他', 0, 5);

-- duct master rows
-- Duct calculation (duct helper). Part numbers and values are invented, like the rows above; they only
-- have to agree with each other so that the duct dialogs compute their results from them.
-- tbl_fan_pq: the fan curves per notch and frequency that basPqPrint.DisplayPrePQ_NonDuct loads into
-- frmMain.flexPQPoint: SAEA 'EA'/'SA', Noti (notch 1..),
-- Hz (50/60), QPa ('Q' airflow m3/h, 'P' static pressure Pa), data (number of points), d1..d20.
-- Notch 1 at 50 Hz is the curve of tbl_fan_pq_M where the unit has one; the weak notch runs at 0.7 and
-- 60 Hz at 1.05 of the speed (airflow x n, pressure x n^2). Rows without these columns only mark a curve.
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5, d6) VALUES ('ZD-10A', 'EA', 1, 50, 'Q', 6, 0, 50, 100, 150, 200, 230);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5, d6) VALUES ('ZD-10A', 'EA', 1, 50, 'P', 6, 190, 175, 150, 110, 45, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5, d6) VALUES ('ZD-10A', 'EA', 2, 50, 'Q', 6, 0, 35, 70, 105, 140, 161);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5, d6) VALUES ('ZD-10A', 'EA', 2, 50, 'P', 6, 93.1, 85.7, 73.5, 53.9, 22, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5, d6) VALUES ('ZD-10A', 'EA', 1, 60, 'Q', 6, 0, 52.5, 105, 157.5, 210, 241.5);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5, d6) VALUES ('ZD-10A', 'EA', 1, 60, 'P', 6, 209.5, 192.9, 165.4, 121.3, 49.6, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5, d6) VALUES ('ZD-10A', 'EA', 2, 60, 'Q', 6, 0, 36.8, 73.5, 110.2, 147, 169);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5, d6) VALUES ('ZD-10A', 'EA', 2, 60, 'P', 6, 102.6, 94.5, 81, 59.4, 24.3, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5, d6) VALUES ('ZD-15A', 'EA', 1, 50, 'Q', 6, 0, 100, 200, 300, 400, 450);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5, d6) VALUES ('ZD-15A', 'EA', 1, 50, 'P', 6, 240, 220, 185, 130, 50, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5, d6) VALUES ('ZD-15A', 'EA', 2, 50, 'Q', 6, 0, 70, 140, 210, 280, 315);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5, d6) VALUES ('ZD-15A', 'EA', 2, 50, 'P', 6, 117.6, 107.8, 90.6, 63.7, 24.5, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5, d6) VALUES ('ZD-15A', 'EA', 1, 60, 'Q', 6, 0, 105, 210, 315, 420, 472.5);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5, d6) VALUES ('ZD-15A', 'EA', 1, 60, 'P', 6, 264.6, 242.6, 204, 143.3, 55.1, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5, d6) VALUES ('ZD-15A', 'EA', 2, 60, 'Q', 6, 0, 73.5, 147, 220.5, 294, 330.8);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5, d6) VALUES ('ZD-15A', 'EA', 2, 60, 'P', 6, 129.7, 118.8, 99.9, 70.2, 27, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZW-10A', 'EA', 1, 50, 'Q', 5, 0, 30, 60, 90, 105);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZW-10A', 'EA', 1, 50, 'P', 5, 60, 50, 32, 10, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZW-10A', 'EA', 2, 50, 'Q', 5, 0, 21, 42, 63, 73.5);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZW-10A', 'EA', 2, 50, 'P', 5, 29.4, 24.5, 15.7, 4.9, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZW-10A', 'EA', 1, 60, 'Q', 5, 0, 31.5, 63, 94.5, 110.2);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZW-10A', 'EA', 1, 60, 'P', 5, 66.2, 55.1, 35.3, 11, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZW-10A', 'EA', 2, 60, 'Q', 5, 0, 22.1, 44.1, 66.2, 77.2);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZW-10A', 'EA', 2, 60, 'P', 5, 32.4, 27, 17.3, 5.4, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4) VALUES ('ZP-10A', 'EA', 1, 50, 'Q', 4, 0, 15, 30, 40);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4) VALUES ('ZP-10A', 'EA', 1, 50, 'P', 4, 60, 45, 25, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4) VALUES ('ZP-10A', 'EA', 2, 50, 'Q', 4, 0, 10.5, 21, 28);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4) VALUES ('ZP-10A', 'EA', 2, 50, 'P', 4, 29.4, 22, 12.2, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4) VALUES ('ZP-10A', 'EA', 1, 60, 'Q', 4, 0, 15.8, 31.5, 42);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4) VALUES ('ZP-10A', 'EA', 1, 60, 'P', 4, 66.2, 49.6, 27.6, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4) VALUES ('ZP-10A', 'EA', 2, 60, 'Q', 4, 0, 11, 22.1, 29.4);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4) VALUES ('ZP-10A', 'EA', 2, 60, 'P', 4, 32.4, 24.3, 13.5, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4) VALUES ('ZP-10A', 'SA', 1, 50, 'Q', 4, 0, 15, 30, 40);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4) VALUES ('ZP-10A', 'SA', 1, 50, 'P', 4, 55, 40, 22, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4) VALUES ('ZP-10A', 'SA', 2, 50, 'Q', 4, 0, 10.5, 21, 28);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4) VALUES ('ZP-10A', 'SA', 2, 50, 'P', 4, 26.9, 19.6, 10.8, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4) VALUES ('ZP-10A', 'SA', 1, 60, 'Q', 4, 0, 15.8, 31.5, 42);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4) VALUES ('ZP-10A', 'SA', 1, 60, 'P', 4, 60.6, 44.1, 24.3, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4) VALUES ('ZP-10A', 'SA', 2, 60, 'Q', 4, 0, 11, 22.1, 29.4);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4) VALUES ('ZP-10A', 'SA', 2, 60, 'P', 4, 29.7, 21.6, 11.9, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZK-15A', 'EA', 1, 50, 'Q', 5, 0, 60, 120, 180, 230);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZK-15A', 'EA', 1, 50, 'P', 5, 170, 150, 115, 60, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZK-15A', 'EA', 2, 50, 'Q', 5, 0, 42, 84, 126, 161);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZK-15A', 'EA', 2, 50, 'P', 5, 83.3, 73.5, 56.3, 29.4, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZK-15A', 'EA', 1, 60, 'Q', 5, 0, 63, 126, 189, 241.5);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZK-15A', 'EA', 1, 60, 'P', 5, 187.4, 165.4, 126.8, 66.2, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZK-15A', 'EA', 2, 60, 'Q', 5, 0, 44.1, 88.2, 132.3, 169);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZK-15A', 'EA', 2, 60, 'P', 5, 91.8, 81, 62.1, 32.4, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZB-15M', 'EA', 1, 50, 'Q', 5, 0, 80, 160, 240, 300);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZB-15M', 'EA', 1, 50, 'P', 5, 220, 200, 160, 90, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZB-15M', 'EA', 2, 50, 'Q', 5, 0, 56, 112, 168, 210);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZB-15M', 'EA', 2, 50, 'P', 5, 107.8, 98, 78.4, 44.1, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZB-15M', 'EA', 1, 60, 'Q', 5, 0, 84, 168, 252, 315);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZB-15M', 'EA', 1, 60, 'P', 5, 242.6, 220.5, 176.4, 99.2, 0);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZB-15M', 'EA', 2, 60, 'Q', 5, 0, 58.8, 117.6, 176.4, 220.5);
INSERT INTO tbl_fan_pq (PN, SAEA, Noti, Hz, QPa, data, d1, d2, d3, d4, d5) VALUES ('ZB-15M', 'EA', 2, 60, 'P', 5, 118.8, 108, 86.4, 48.6, 0);

-- Duct kinds: friction factor lambda and bend loss zeta per size (GetDuctMas reads zeta3, then zeta1, zeta2),
-- and the sizes offered in plan group 1 and 2 (chkDuctHin: tblDuctHin Syu / Code = size / GroupFlg<n> = 1).
INSERT INTO tbl_duct (Syu, duct, lambda, zeta1, zeta2, zeta3, PriceCheck) VALUES ('D0', 100, 0.02, 0.3, 0.3, 0.3, 1);
INSERT INTO tbl_duct (Syu, duct, lambda, zeta1, zeta2, zeta3, PriceCheck) VALUES ('D0', 150, 0.02, 0.3, 0.3, 0.3, 1);
INSERT INTO tbl_duct (Syu, duct, lambda, zeta1, zeta2, zeta3, PriceCheck) VALUES ('F0', 100, 0.04, 0.5, 0.5, 0.5, 1);
INSERT INTO tbl_duct (Syu, duct, lambda, zeta1, zeta2, zeta3, PriceCheck) VALUES ('F0', 150, 0.035, 0.5, 0.5, 0.5, 1);
INSERT INTO tbl_duct (Syu, duct, lambda, zeta1, zeta2, zeta3, PriceCheck) VALUES ('S0', 100, 0.02, 0.35, 0.35, 0.35, 1);
INSERT INTO tbl_duct (Syu, duct, lambda, zeta1, zeta2, zeta3, PriceCheck) VALUES ('S0', 150, 0.018, 0.35, 0.35, 0.35, 1);
INSERT INTO tblDuctHin (Syu, Code, Hinban, GroupFlg1, GroupFlg2) VALUES ('D0', 100, 'ZDS-10', 1, 1);
INSERT INTO tblDuctHin (Syu, Code, Hinban, GroupFlg1, GroupFlg2) VALUES ('D0', 150, 'ZDS-15', 1, 1);
INSERT INTO tblDuctHin (Syu, Code, Hinban, GroupFlg1, GroupFlg2) VALUES ('F0', 100, 'ZDF-10', 1, 1);
INSERT INTO tblDuctHin (Syu, Code, Hinban, GroupFlg1, GroupFlg2) VALUES ('F0', 150, 'ZDF-15', 1, 1);
INSERT INTO tblDuctHin (Syu, Code, Hinban, GroupFlg1, GroupFlg2) VALUES ('S0', 100, 'ZDV-10', 1, 1);
INSERT INTO tblDuctHin (Syu, Code, Hinban, GroupFlg1, GroupFlg2) VALUES ('S0', 150, 'ZDV-15', 1, 1);

-- Grilles (indoor terminals of the several-room duct): tbl_Hood rows of grille equipment flag 1302xx
-- (IsGril_12) listed by basPqPrint.Gril_Set by their size; FY-GLP04 is the grille the code names as bundled.
INSERT INTO tbl_Hood (Hinban_H, Comment, duct, Fuzoku_FD, Fuzoku_Garari, Fuzoku_Musiami, Iro, Keijyou, KikiFlg_N, VB, Youto, Zaisitu, zetaEA, zetaOA, GroupFlg1, GroupFlg2) VALUES ('FY-GLP04', '天井グリル 同梱品', 100, 0, 0, 0, 'W', 0, 130201, 0, 0, 0, 1.2, 1.0, 0, 0);

-- Bodies for the other duct dialogs: ZB-15M a balance chamber for two rooms (two grilles of 100, primary
-- duct 150: duct calculation for several rooms), ZF-10A a mixed-flow duct fan of equipment kind 4 (pipe duct,
-- no PQ calculation), ZQ-10T a Q-hi ceiling fan (IsQhi_Ten: Q-hi parts).
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3) VALUES ('ZB-15M', 'バランスチャンバー 2室用 φ150', 'バランスチャンバー 2室用', '(φ150)', 110202, 11, 2, 150, 'H1', 'ZH-15AD', 1, 'A', 'ZS-1', 'ZS-1C', 1, NULL, NULL, NULL, NULL, NULL, 2, 'EA', 1, 1, 1, 1);
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3) VALUES ('ZF-10A', '斜流ダクトファン φ100', '斜流ダクトファン', '(φ100)', 110105, 11, 1, 100, 'H1', 'ZH-10AD', 1, 'A', 'ZS-1', 'ZS-1C', 1, NULL, NULL, NULL, NULL, NULL, 0, 'EA', 1, 1, 1, 1);
INSERT INTO MstHinS0New (MainPN, PName1, PName2, PName3, KikiFlg_N, KikiFlg_1, KikiFlg_2, Kokei, HDType, HDHinban, HDNum, SWType, SWHinban, SWCHinban, SWNum, LVMainPN, LVType, GHinban, GNum, GHinban_INI, grille, wind, Flg_Jouji, T1, T2, T3) VALUES ('ZQ-10T', 'Q-hi 天井埋込形換気扇 φ100', 'Q-hi 天井埋込形換気扇', '(φ100)', 30001, 3, 1, 100, 'H1', 'ZH-10AD', 1, 'A', 'ZS-1', 'ZS-1C', 1, NULL, NULL, NULL, NULL, NULL, 0, 'EA', 1, 1, 1, 1);
INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZB-15M', 2, 0, 1, 2, 100, 2, 100, 2, NULL, NULL);
INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZF-10A', 0, 0, 1, 2, 100, 1, 100, 1, NULL, NULL);
INSERT INTO tbl_Hontai (MainPN, grille, dc, notch, notchtype, RA1_SizeP, RA_Max, SA1_SizeP, SA_Max, Effect_EA, Effect_SA) VALUES ('ZQ-10T', 0, 0, 1, 2, 100, 1, 100, 1, NULL, NULL);
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (110202, 'F0', 1, 6, NULL);
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (110105, 'D0', 1, 4, NULL);
INSERT INTO tblKikiFlg (KikiFlg_N, DuctCode, flg_Estimate, KikiType, ShapeNo) VALUES (30001, 'Z9', 1, 23, NULL);
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_EV50, Q1_EV60, Q1_RA50, Q1_RA60, Q2_EV50, Q2_EV60, Q2_RA50, Q2_RA60) VALUES ('ZB-15M', 1, 240, 252, 240, 252, 160, 168, 160, 168);
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_EV50, Q1_EV60, Q1_RA50, Q1_RA60, Q2_EV50, Q2_EV60, Q2_RA50, Q2_RA60) VALUES ('ZF-10A', 1, 120, 126, 120, 126, 80, 84, 80, 84);
INSERT INTO MstHinS1New (MainPN, Length_flg, Q1_EV50, Q1_EV60, Q1_RA50, Q1_RA60, Q2_EV50, Q2_EV60, Q2_RA50, Q2_RA60) VALUES ('ZQ-10T', 1, 100, 105, 100, 105, 60, 63, 60, 63);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZB-15M', 'EA', 1, 2, 30, 33, 24, 26.4);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZB-15M', 'EA', 2, 2, 18, 19.8, 14.4, 15.8);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZF-10A', 'EA', 1, 0, 24, 26.4, 19.2, 21.1);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZF-10A', 'EA', 2, 0, 14, 15.4, 11.2, 12.3);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZQ-10T', 'EA', 1, 0, 20, 22, 16, 17.6);
INSERT INTO MstHinSPEC (MainPN, wind, notch, grille, PowerConsumption50, PowerConsumption60, SensibleHeat50, SensibleHeat60) VALUES ('ZQ-10T', 'EA', 2, 0, 11, 12.1, 8.8, 9.7);

-- Names and prices: the new bodies, the bundled grille and the Q-hi parts of frmQhiDuct (frmMain.UpdateQhiDuct).
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZB-15M', 'バランスチャンバー 2室用 φ150', 'ZB-15M', 0, NULL, 52000, 56200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZF-10A', '斜流ダクトファン φ100', 'ZF-10A', 0, NULL, 31000, 33500, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('ZQ-10T', 'Q-hi 天井埋込形換気扇 φ100', 'ZQ-10T', 0, NULL, 26000, 28100, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('FY-GLP04', '天井グリル φ100 同梱品', 'FY-GLP04', 0, NULL, 0, 0, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('FY-PIW04', '延長パイプ φ100', 'FY-PIW04', 0, NULL, 1600, 1700, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('FY-ETH04', 'エルボ 水平 φ100', 'FY-ETH04', 0, NULL, 1200, 1300, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('FY-ETV04', 'エルボ 垂直 φ100', 'FY-ETV04', 0, NULL, 1200, 1300, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('FY-PW041', '接続パイプ φ100 1m', 'FY-PW041', 0, NULL, 900, 1000, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('FY-PW042', '接続パイプ φ100 2m', 'FY-PW042', 0, NULL, 1500, 1600, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('FY-PFW04', 'フレキシブルパイプ φ100', 'FY-PFW04', 0, NULL, 1100, 1200, NULL);
INSERT INTO MstHin0New (Hinban, Hinmei, MainPN, NoEstimate, OEM_Kbn, Tanka1, Tanka2, SeisanEnd) VALUES ('FY-MWP04', '壁取付パイプ φ100', 'FY-MWP04', 0, NULL, 1400, 1500, NULL);
