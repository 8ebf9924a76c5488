-- Stand-in for the phase programs EFanPlanPh00..Ph03 (not in this source) : the sample project they would leave in a work copy
-- (物件情報, 図面, 部屋, 換気プラン), a two-storey house of about 100 m2. EFanPlanPh00.exe runs this script (SQLite) on
-- Work\<KanriNo>\EFanPlan.mdb when the project has no rooms yet, then sets tblBukken.KanriNo.
-- Room types and floors are the CodeIndexD codes of MstHinE (RoomType Code2 = RoomTypeID: 1 居室, 2 トイレ, 3 浴室,
-- 4 洗面所, 5 収納, 6 台所, 7 廊下; Floor 1F/2F); plan 21 of group 1 (PES, 第三種) picks models by these IDs.
-- ApplyKbn: 51 共用1 (the whole-house area), 1 対象外, 2 個別. KikiType_0 = 常時換気 grid, KikiType_1 = 局所換気 grid.
-- RoomCapacity is the room volume (area x height), RoomAreaInputJou the area in 畳 (1.65 m2).

-- 物件情報 (only when the launcher has not written one, e.g. an imported project)
INSERT INTO tblBukken (RecNo, Kenmei, Address, PowerSourceCode, VentilationCountCode, LocationCodeNew, FireAreaCode, KenzaiCode, HiLoCode, VentChk, DuctRASA, Judge_Sw, Judge_SwQ, EditDate, Area1F, Area2F, Area3F, AreaB1F)
SELECT 1, 'サンプル邸 新築工事', '東京都', 0, 1, 5, 0, 1, 9, '0', 1, 0, 0, '2024/04/01', 55.46, 49.68, 0, 0
WHERE NOT EXISTS (SELECT 1 FROM tblBukken);

-- 図面 (one plan drawing per floor)
INSERT INTO tblZumen (ZumenID, SeqNumber, FileName, ScaleFactor, SelectLeft, SelectTop, SelectWidth, Selectheight, RealWidth, RealHeight, ZumenName, Scale_S) VALUES (1, 1, '', 1, 0, 0, 0, 0, 0, 0, '1F平面図', '1/100');
INSERT INTO tblZumen (ZumenID, SeqNumber, FileName, ScaleFactor, SelectLeft, SelectTop, SelectWidth, Selectheight, RealWidth, RealHeight, ZumenName, Scale_S) VALUES (2, 2, '', 1, 0, 0, 0, 0, 0, 0, '2F平面図', '1/100');

-- 部屋
INSERT INTO tblRoom (RoomID, SeqNumber, ZumenID, FloorID, FloorNew, RoomName, RoomType, RoomTypeID, ApplyKbn, AreaNo, KikiType_0, KikiType_1, CalcType, RoomAreaInputM2, RoomAreaInputJou, RoomArea, RoomHeight, RoomCapacity, Ventilation, MatArea, ColorCode, RoomBlockID) VALUES
 (1, 1, 1, 1, '1F', 'ＬＤ', '居室', 1, 51, 1, 1, 0, 0, 19.87, 12.04, 19.87, 2.4, 47.69, 0.5, 19.87, 0, 0),
 (2, 2, 1, 1, '1F', 'キッチン', '台所', 6, 51, 1, 0, 1, 0, 6.62, 4.01, 6.62, 2.4, 15.89, 0.5, 6.62, 0, 0),
 (3, 3, 1, 1, '1F', '和室', '居室', 1, 51, 1, 1, 0, 0, 9.94, 6.02, 9.94, 2.4, 23.86, 0.5, 9.94, 0, 0),
 (4, 4, 1, 1, '1F', '洗面所', '洗面所', 4, 51, 1, 1, 0, 0, 3.31, 2.01, 3.31, 2.4, 7.94, 0.5, 3.31, 0, 0),
 (5, 5, 1, 1, '1F', '浴室', '浴室', 3, 51, 1, 1, 0, 0, 3.31, 2.01, 3.31, 2.2, 7.28, 0.5, 3.31, 0, 0),
 (6, 6, 1, 1, '1F', 'トイレ', 'トイレ', 2, 51, 1, 1, 0, 0, 1.65, 1.00, 1.65, 2.4, 3.96, 0.5, 1.65, 0, 0),
 (7, 7, 1, 1, '1F', '玄関・廊下', '廊下', 7, 51, 1, 1, 0, 0, 9.11, 5.52, 9.11, 2.4, 21.86, 0.5, 9.11, 0, 0),
 (8, 8, 1, 1, '1F', '収納', '収納', 5, 1, 1, 0, 0, 0, 1.65, 1.00, 1.65, 2.4, 3.96, 0, 0, 0, 0),
 (9, 9, 2, 2, '2F', '主寝室', '居室', 1, 51, 1, 1, 0, 0, 13.25, 8.03, 13.25, 2.4, 31.80, 0.5, 13.25, 0, 0),
 (10, 10, 2, 2, '2F', '子供室１', '居室', 1, 51, 1, 1, 0, 0, 9.94, 6.02, 9.94, 2.4, 23.86, 0.5, 9.94, 0, 0),
 (11, 11, 2, 2, '2F', '子供室２', '居室', 1, 51, 1, 1, 0, 0, 9.94, 6.02, 9.94, 2.4, 23.86, 0.5, 9.94, 0, 0),
 (12, 12, 2, 2, '2F', 'トイレ', 'トイレ', 2, 51, 1, 1, 1, 0, 1.65, 1.00, 1.65, 2.4, 3.96, 0.5, 1.65, 0, 0),
 (13, 13, 2, 2, '2F', 'ホール', '廊下', 7, 51, 1, 1, 0, 0, 6.62, 4.01, 6.62, 2.4, 15.89, 0.5, 6.62, 0, 0),
 (14, 14, 2, 2, '2F', '書斎', '居室', 1, 2, 1, 1, 0, 0, 4.97, 3.01, 4.97, 2.4, 11.93, 0.5, 4.97, 0, 0),
 (15, 15, 2, 2, '2F', 'ＷＩＣ', '収納', 5, 1, 1, 0, 0, 0, 3.31, 2.01, 3.31, 2.4, 7.94, 0, 0, 0, 0);

-- 換気プラン (第三種 Ｑ－ｈｉシステム, group 1 = PES)
INSERT INTO tblPlan (PlanNo, PlanName, PlanNameEdit, PlanGroupNo)
SELECT 21, 'Ｑ－ｈｉシステム', 'Ｑ－ｈｉシステム', 1
WHERE NOT EXISTS (SELECT 1 FROM tblPlan);
