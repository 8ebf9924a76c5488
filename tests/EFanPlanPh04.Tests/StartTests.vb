Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Threading

' Jobs P1 (start), P3 (selection conditions), P4 (re-selection), P7 (equipment rows), P9 (switches),
' P10 (views) and P11 (room values) of EFanPlanPh04, run through the program's own main form and
' dialogs, and its early exits (no KanriNo, no work copy, a second instance) run as a process of its
' own. Each test makes its own work folder with a copy of the project template (Mdata beside this
' assembly) holding the sample house of the phase stand-in (stubs/EFanPlanPh00/sample.sql: plan 21 of
' group 1, rooms on 1F and 2F), shows frmMain and answers the modal dialogs from a timer
' (Ph04TestSupport). Modules and controls are Friend, so they are reached by reflection. Expected models
' come from the rules in data/Mdata (MstHinAutoPES / MstHinE), read back from the masters where a test
' compares with them.
<Collection("Ph04 program state")>
Public Class StartTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        DeleteTempFolders()
    End Sub

    '-------------------------------------------------------------------------------
    '  P1: start on a handed-over project
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P1_Start_RoomsModelsAndJudgement()
        Dim strDb As String = NewProject("P1START")
        Dim driver As New DialogDriver()
        Dim strTitle As String = ""
        Dim lstFloor As String = ""
        Dim blnPrint As Boolean = True
        Dim blnImport As Boolean = False
        Dim intRooms As Integer = 0
        Dim strNeed As String = ""
        Dim strJudge As String = ""
        Dim lstModel As List(Of String) = Nothing
        Dim lngPrice As Long = 0

        ' 帳票印刷 is locked (8) in the project's phase flags.
        Execute(strDb, "UPDATE tblPhase SET mcintPhasePrint=8")
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          strTitle = main.Text
                          lstFloor = String.Join("|", DirectCast(Ctl(main, "lstFloor"), ListBox).Items.Cast(Of Object))
                          blnPrint = ToolButton(main, "tlsMenuBtn8").Enabled
                          blnImport = ToolButton(main, "tlsMenuBtn3").Enabled
                          intRooms = Grid(main, "flexRoom").Rows.Count - 1
                          strNeed = Ctl(main, "lblKanki_0").Text
                          strJudge = Ctl(main, "lblKanki_1").Text
                          lstModel = Column(Grid(main, "flexSelect"), 23)
                          lngPrice = CLng(Grid(main, "flexSelect")(3, 37))
                      End Sub)

        Assert.Empty(driver.Seen)
        Assert.EndsWith(" - (P1START) - サンプル邸 新築工事", strTitle)
        Assert.Equal(ReadRows(Path.Combine(MdataFolder(), "MstHinE.mdb"), "select Name from CodeIndexD where Code1='Floor' order by RecNo").Replace(";", "|"), lstFloor)
        Assert.False(blnPrint)
        Assert.True(blnImport)
        Assert.Equal(8S, PhaseFlag(14))
        Assert.Equal(2S, Link("ZumenCnt"))
        ' All 15 rooms are in the area totals; the required airflow of the shared area (共用1) is the
        ' sum of volume x 0.5 of its rooms, saved per area beside the work folder.
        Assert.Equal(15, intRooms)
        Assert.Equal(SharedNeedQ(strDb), CDec(strNeed))
        Assert.True(File.Exists(Path.Combine(CStr(GetMember(GetGlobal("basFanPlanning", "gIni"), "strWorkFolder")), "flexArea_1.xls")))
        ' Models selected for every room with a rule (plan 21): the toilet's constant fan, the
        ' living room's supply opening, and a price for each.
        Assert.Contains(RuleModel(21, "トイレ 常時"), lstModel)
        Assert.StartsWith(RuleModel(21, "居室 常時"), lstModel(0))
        Assert.True(lngPrice > 0)
        Assert.Equal("適合", strJudge)
    End Sub

    '-------------------------------------------------------------------------------
    '  P1: a plan saved with the first equipment configuration only (tblKikiBaseFlgNew_1 empty)
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P1_Start_SharedFlagsReachTheSecondConfiguration()
        Dim strDb As String = NewProject("P1FLAGS")
        Dim driver As New DialogDriver()
        Dim strFlags As String = ""

        ' The shared HiLo, air-inlet and switch flags are in tblKikiBaseFlg; they hold for both
        ' configurations, also for the second one (局所換気) that has no row of its own.
        Execute(strDb, "INSERT INTO tblKikiBaseFlg (PlanGroupNo, PlanNo, HiLo, AirInType, AirInHiLo, SwType, SwFlg) VALUES (1, 21, 1, 2, 1, 1, 1)")
        Execute(strDb, "INSERT INTO tblKikiBaseFlgNew_0 (PlanGroupNo, PlanNo, QhiType, HiLo, AirInType, AirInHiLo, SwType, SWFlg) VALUES (1, 21, 0, 1, 2, 1, 1, 1)")
        RunUi(driver, Sub()
                          StartMain(driver)
                          For Each strName As String In New String() {"HiLo", "AirInType", "AirInHiLo", "SwType", "SWFlg"}
                              strFlags &= CStr(KikiBase(1, strName))
                          Next
                      End Sub)

        Assert.Equal("12111", strFlags)
    End Sub

    '-------------------------------------------------------------------------------
    '  P3: selection conditions (diaKiki) for 常時/局所 with the re-selection they call for, and
    '      the hood replacement (屋外ﾌｰﾄﾞのみ変更 with diaHoodChg)
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P3_SelectionConditions_ReselectAndReplaceHoods()
        Dim strDb As String = NewProject("P3KIKI")
        Dim driver As New DialogDriver()
        Dim strHoodLabel As String = ""
        Dim intZai0, intZai1, intSwType As Short
        Dim strKept As String = Nothing
        Dim strModel As String = ""
        Dim strSwitch As String = ""
        Dim strHoodBefore As String = ""
        Dim strHoodAfter As String = ""

        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          Dim g As Object = Grid(main, "flexSelect")
                          Dim intLD As Integer = RowOf(g, "ＬＤ")
                          Dim intToilet As Integer = RowOf(g, "トイレ")

                          ' The living room's equipment cleared, so that the re-selection shows.
                          g.Row = intLD
                          InvokeHandler(main, "cmdKikiCls_Click", Ctl(main, "cmdKikiCls"))

                          ' Settings not linked; exhaust hoods in stainless for 常時 and for 局所, switches
                          ' with cover; OK stores them and tells to re-select (再自動選定).
                          driver.Add("diaKiki", Sub(f)
                                                    DirectCast(Ctl(f, "optAuto_1"), RadioButton).Checked = True
                                                    Choose(f, "cboZai_EA_0", 1, "cboFD_OA_0_SelectionChangeCommitted")
                                                    Choose(f, "cboZai_EA_1", 1, "cboFD_OA_0_SelectionChangeCommitted")
                                                    Choose(f, "cboSWC", 1, "cboSW_SelectionChangeCommitted")
                                                    strHoodLabel = Ctl(f, "lblMsgHood_EA_0").Text
                                                    ClickButton(f, "OK_Button")
                                                End Sub)
                          driver.Add("MessageBox", Sub(f) f.DialogResult = DialogResult.OK)
                          InvokeHandler(main, "cmdKikiInit_Click", Ctl(main, "cmdKikiInit"))
                          intZai0 = KikiBase(0, "Zai_EA")
                          intZai1 = KikiBase(1, "Zai_EA")
                          intSwType = KikiBase(0, "SwType")
                          strKept = Trim(CStr(g(intLD, 23)))
                          driver.Add("DiaHinAuto", Sub(f) ClickButton(f, "OK_Button"))
                          InvokeHandler(main, "cmdAuto_Click", Ctl(main, "cmdAuto"))
                          strModel = Trim(CStr(g(intLD, 23)))
                          strSwitch = Trim(CStr(g(intToilet, 30)))

                          ' 屋外ﾌｰﾄﾞのみ変更, all hoods: the supply hoods follow the hood table.
                          strHoodBefore = Trim(CStr(g(intLD, 26)))
                          driver.Add("diaKiki", Sub(f) ClickButton(f, "cmdHoodRev"))
                          driver.Add("diaHoodChg", Sub(f)
                                                       DirectCast(Ctl(f, "optHoodChg_0"), RadioButton).Checked = True
                                                       ClickButton(f, "OK_Button")
                                                   End Sub)
                          InvokeHandler(main, "cmdKikiInit_Click", Ctl(main, "cmdKikiInit"))
                          strHoodAfter = Trim(CStr(g(intLD, 26)))
                      End Sub)

        Assert.Equal(New String() {"diaKiki", "MessageBox:機器基本設定変更", "DiaHinAuto", "diaKiki", "diaHoodChg"}, driver.Seen.ToArray())
        Assert.Equal(1S, intZai0)
        Assert.Equal(1S, intZai1)
        Assert.Equal(1S, intSwType)
        Assert.Contains(MasterValue("MstHinAutoPES.mdb", "select FY_Hinban from tblHinHood where GroupNo=1 and duct=100 and Zaisitu=1 and Keijyou=0 and Youto=0 and Fuzoku_Garari=0 and Fuzoku_Musiami=0"), strHoodLabel)
        Assert.Equal("", strKept)
        Assert.StartsWith(RuleModel(21, "居室 常時"), strModel)
        Assert.Equal(MasterValue("MstHinE.mdb", "select SWCHinban from MstHinS0New where MainPN=?", RuleModel(21, "トイレ 常時")), strSwitch)
        Assert.NotEqual(strHoodBefore, strHoodAfter)
        Assert.NotEqual("", MasterValue("MstHinAutoPES.mdb", "select FY_Hinban from tblHinHood where GroupNo=1 and FY_Hinban=?", strHoodAfter))
    End Sub

    '-------------------------------------------------------------------------------
    '  P4: 再自動選定 (DiaHinAuto), with and without clearing the local ventilation
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P4_Reselect_WithAndWithoutLocal()
        Dim strDb As String = NewProject("P4AUTO")
        Dim driver As New DialogDriver()
        Dim strSel1 As String = ""
        Dim strOther1 As String = ""
        Dim strSel2 As String = ""
        Dim strOther2 As String = ""
        Dim strCursor As String = ""
        Dim intRangeRow As Integer

        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          Dim g As Object = Grid(main, "flexSelect")
                          Dim o As Object = Grid(main, "flexOther")
                          Dim intLD As Integer = RowOf(g, "ＬＤ")
                          Dim intRange As Integer = RowOf(o, "キッチン", 1)
                          intRangeRow = intRange

                          ' Models changed by hand in both grids.
                          g(intLD, 23) = "" : g(intLD, 22) = ""
                          o(intRange, 6) = "" : o(intRange, 5) = ""
                          ' The local grid's cursor on the kitchen row stays there.
                          o.Row = intRange
                          o.Col = 6

                          driver.Add("DiaHinAuto", Sub(f)
                                                       DirectCast(Ctl(f, "chkKyoku"), CheckBox).Checked = False
                                                       ClickButton(f, "OK_Button")
                                                   End Sub)
                          InvokeHandler(main, "cmdAuto_Click", Ctl(main, "cmdAuto"))
                          strCursor = o.Row & "," & o.Col
                          strSel1 = Trim(CStr(g(intLD, 23)))
                          strOther1 = Trim(CStr(o(intRange, 6)))

                          driver.Add("DiaHinAuto", Sub(f)
                                                       DirectCast(Ctl(f, "chkKyoku"), CheckBox).Checked = True
                                                       ClickButton(f, "OK_Button")
                                                   End Sub)
                          InvokeHandler(main, "cmdAuto_Click", Ctl(main, "cmdAuto"))
                          strSel2 = Trim(CStr(g(intLD, 23)))
                          strOther2 = Trim(CStr(o(intRange, 6)))
                      End Sub)

        Assert.Equal(New String() {"DiaHinAuto", "DiaHinAuto"}, driver.Seen.ToArray())
        Assert.StartsWith(RuleModel(21, "居室 常時"), strSel1)
        Assert.Equal("", strOther1)
        Assert.Equal(intRangeRow & ",6", strCursor)
        Assert.StartsWith(RuleModel(21, "居室 常時"), strSel2)
        Assert.Equal(RuleModel(21, "台所 局所"), strOther2)
    End Sub

    '-------------------------------------------------------------------------------
    '  P7: clear equipment, add equipment to the room (tblDuctPipe renumbered), delete it again
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P7_ClearAddDeleteEquipmentRows()
        Dim strDb As String = NewProject("P7ROWS")
        Dim driver As New DialogDriver()
        Dim decDesignBefore, decDesignAfter As Decimal
        Dim decToilet As Decimal
        Dim lstSub As New List(Of String)
        Dim intRowsAdded, intRowsDeleted As Integer

        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          Dim g As Object = Grid(main, "flexSelect")
                          Dim intToilet As Integer = RowOf(g, "トイレ")
                          Dim intLD As Integer
                          Dim intRows As Integer

                          ' 機器クリア on the toilet: its fan no longer counts in the design airflow.
                          decDesignBefore = CDec(Ctl(main, "lblKanki_2").Text)
                          decToilet = CDec(g(intToilet, 17))
                          g.Row = intToilet
                          InvokeHandler(main, "cmdKikiCls_Click", Ctl(main, "cmdKikiCls"))
                          Assert.Equal("", Trim(CStr(g(intToilet, 23))))
                          decDesignAfter = CDec(Ctl(main, "lblKanki_2").Text)

                          ' 機器追加 twice on the living room: the first added row becomes number 2
                          ' when the second is inserted above it, and its duct records follow.
                          intLD = RowOf(g, "ＬＤ")
                          intRows = g.Rows.Count
                          g.Row = intLD
                          InvokeHandler(main, "cmdAddKiki_Click", Ctl(main, "cmdAddKiki"))
                          g(intLD + 1, 42) = 1
                          Execute(strDb, "INSERT INTO tblDuctPipe (RoomID, RoomIDSub, KikiType) VALUES (1, 1, 0)")
                          Execute(strDb, "INSERT INTO tblDuctPipeMulti (RoomID, RoomIDSub) VALUES (1, 1)")
                          g.Row = intLD
                          InvokeHandler(main, "cmdAddKiki_Click", Ctl(main, "cmdAddKiki"))
                          intRowsAdded = g.Rows.Count - intRows
                          lstSub.Add(CStr(g(intLD, 41)) & "," & CStr(g(intLD + 1, 41)) & "," & CStr(g(intLD + 2, 41)))

                          ' 追加した機器削除: refused on the room's own row, done on an added row.
                          g.Row = intLD
                          InvokeHandler(main, "cmdDelKiki_Click", Ctl(main, "cmdDelKiki"))
                          g.Row = intLD + 1
                          InvokeHandler(main, "cmdDelKiki_Click", Ctl(main, "cmdDelKiki"))
                          intRowsDeleted = intRows + intRowsAdded - g.Rows.Count
                      End Sub)

        Assert.True(decToilet > 0)
        Assert.Equal(decDesignBefore - decToilet, decDesignAfter)
        Assert.Equal(2, intRowsAdded)
        Assert.Equal("0,1,2", lstSub(0))
        Assert.Equal("2", ReadRows(strDb, "select RoomIDSub from tblDuctPipe where RoomID=1"))
        Assert.Equal("2", ReadRows(strDb, "select RoomIDSub from tblDuctPipeMulti where RoomID=1"))
        Assert.Equal(New String() {"MessageBox:追加機器削除"}, driver.Seen.ToArray())
        Assert.Equal(1, intRowsDeleted)
    End Sub

    '-------------------------------------------------------------------------------
    '  P7: equipment added above two added rows that have duct records: each row keeps its own
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P7_AddEquipment_AboveTwoAddedRowsKeepsTheirDucts()
        Dim strDb As String = NewProject("P7DUCTS")
        Dim driver As New DialogDriver()
        Dim strSub As String = ""

        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          Dim g As Object = Grid(main, "flexSelect")
                          Dim intLD As Integer = RowOf(g, "ＬＤ")

                          ' Two added rows 1 and 2 of the living room, single units with their own
                          ' duct records (the part number tells them apart).
                          g.Row = intLD
                          InvokeHandler(main, "cmdAddKiki_Click", Ctl(main, "cmdAddKiki"))
                          g.Row = intLD + 1
                          InvokeHandler(main, "cmdAddKiki_Click", Ctl(main, "cmdAddKiki"))
                          g(intLD + 1, 42) = 1
                          g(intLD + 2, 42) = 1
                          Execute(strDb, "INSERT INTO tblDuctPipe (RoomID, RoomIDSub, KikiType, Hinban) VALUES (1, 1, 0, 'A'), (1, 2, 0, 'B')")
                          Execute(strDb, "INSERT INTO tblDuctPipeMulti (RoomID, RoomIDSub, Hinban) VALUES (1, 1, 'A'), (1, 2, 'B')")

                          ' A third one on the room's own row: the two become 2 and 3.
                          g.Row = intLD
                          InvokeHandler(main, "cmdAddKiki_Click", Ctl(main, "cmdAddKiki"))
                          strSub = CStr(g(intLD + 1, 41)) & "," & CStr(g(intLD + 2, 41)) & "," & CStr(g(intLD + 3, 41))
                      End Sub)

        Assert.Equal("1,2,3", strSub)
        Assert.Equal("2|A;3|B", ReadRows(strDb, "select RoomIDSub, Hinban from tblDuctPipe where RoomID=1 order by RoomIDSub, Hinban"))
        Assert.Equal("2|A;3|B", ReadRows(strDb, "select RoomIDSub, Hinban from tblDuctPipeMulti where RoomID=1 order by RoomIDSub, Hinban"))
    End Sub

    '-------------------------------------------------------------------------------
    '  P9: the switch combos and 反映
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P9_SwitchCombosAndApply()
        Dim strDb As String = NewProject("P9SW")
        Dim driver As New DialogDriver()
        Dim strNone As String = ""
        Dim strCover As String = ""

        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          Dim g As Object = Grid(main, "flexSelect")
                          Dim intToilet As Integer = RowOf(g, "トイレ")

                          ' 両方なし: the reminder, then 反映 (Yes) leaves the switches without a count.
                          driver.Add("MessageBox", Sub(f) f.DialogResult = DialogResult.OK)
                          driver.Add("MessageBox", Sub(f) f.DialogResult = DialogResult.Yes)
                          Choose(main, "cboSW", 1, "cboSW_SelectionChangeCommitted")
                          InvokeHandler(main, "cmdSWFlg_Click", Ctl(main, "cmdSWFlg"))
                          strNone = Trim(CStr(g(intToilet, 30))) & "|" & CStr(g(intToilet, 31)) & "|" & CStr(g(intToilet, 57))

                          ' 両方あり with switch covers: the cover model of each fan, one per fan.
                          driver.Add("MessageBox", Sub(f) f.DialogResult = DialogResult.OK)
                          driver.Add("MessageBox", Sub(f) f.DialogResult = DialogResult.OK)
                          driver.Add("MessageBox", Sub(f) f.DialogResult = DialogResult.Yes)
                          Choose(main, "cboSW", 0, "cboSW_SelectionChangeCommitted")
                          Choose(main, "cboSWC", 1, "cboSW_SelectionChangeCommitted")
                          InvokeHandler(main, "cmdSWFlg_Click", Ctl(main, "cmdSWFlg"))
                          strCover = Trim(CStr(g(intToilet, 30))) & "|" & CStr(g(intToilet, 31)) & "|" & CStr(g(intToilet, 57))
                      End Sub)

        Assert.Equal(New String() {"MessageBox:スイッチ一括設定", "MessageBox:スイッチ一括設定", "MessageBox:スイッチ一括設定", "MessageBox:スイッチ一括設定", "MessageBox:スイッチ一括設定"}, driver.Seen.ToArray())
        Assert.Equal(MasterValue("MstHinE.mdb", "select SWHinban from MstHinS0New where MainPN=?", RuleModel(21, "トイレ 常時")) & "|0|1", strNone)
        Assert.Equal(MasterValue("MstHinE.mdb", "select SWCHinban from MstHinS0New where MainPN=?", RuleModel(21, "トイレ 常時")) & "|1|0", strCover)
    End Sub

    '-------------------------------------------------------------------------------
    '  P10: area filter, 常時/局所 view, judgement list/detail, damper side
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P10_Views()
        Dim strDb As String = NewProject("P10VIEW")
        Dim driver As New DialogDriver()
        Dim lstShown As New List(Of String)
        Dim strView As String = ""
        Dim strPanels As String = ""
        Dim decExhaust, decSupply As Decimal

        ' The rooms of 2F make a second shared area (共用2).
        Execute(strDb, "UPDATE tblRoom SET ApplyKbn=52, AreaNo=2 WHERE FloorID=2 AND ApplyKbn=51")
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          Dim g As Object = Grid(main, "flexSelect")
                          Dim intToilet As Integer = RowOf(g, "トイレ")

                          ' Filter: 個別, then 共用2, then all.
                          DirectCast(Ctl(main, "optApplyKbn_7"), RadioButton).Checked = True
                          lstShown.Add(String.Join(",", ShownRooms(g)))
                          DirectCast(Ctl(main, "optApplyKbn_2"), RadioButton).Checked = True
                          lstShown.Add(String.Join(",", ShownRooms(g)))
                          DirectCast(Ctl(main, "optApplyKbn_0"), RadioButton).Checked = True
                          lstShown.Add(CStr(ShownRooms(g).Count))

                          ' 局所換気 shows the local grid, 常時換気 the constant one.
                          DirectCast(Ctl(main, "optZyouji_1"), RadioButton).Checked = True
                          strView = Ctl(main, "flexSelect").Visible & "," & Ctl(main, "flexOther").Visible & "," & CStr(GetGlobal("basFanPlanning", "gintHinbanSw"))
                          DirectCast(Ctl(main, "optZyouji_0"), RadioButton).Checked = True
                          strView &= "/" & Ctl(main, "flexSelect").Visible & "," & Ctl(main, "flexOther").Visible & "," & CStr(GetGlobal("basFanPlanning", "gintHinbanSw"))

                          ' Judgement: two areas start with the list, 詳細表示 switches to the detail.
                          strPanels = Ctl(main, "panHantei_0").Visible & "," & Ctl(main, "panHantei_1").Visible
                          DirectCast(Ctl(main, "optHanteiMode_1"), RadioButton).Checked = True
                          strPanels &= "/" & Ctl(main, "panHantei_0").Visible & "," & Ctl(main, "panHantei_1").Visible

                          ' Damper side: a fan without supply airflow counts on the exhaust side only.
                          g(intToilet, 18) = 0
                          DirectCast(Ctl(main, "optRASA_1"), RadioButton).Checked = True
                          InvokeHandler(main, "optRASA_0_CheckedChanged", Ctl(main, "optRASA_0"))
                          decExhaust = CDec(g(intToilet, 17))
                          DirectCast(Ctl(main, "optRASA_0"), RadioButton).Checked = True
                          decSupply = CDec(g(intToilet, 17))
                      End Sub)

        Assert.Equal("書斎", lstShown(0))
        Assert.Equal("主寝室,子供室１,子供室２,トイレ,ホール", lstShown(1))
        Assert.Equal("12", lstShown(2))
        Assert.Equal("False,True,1/True,False,0", strView)
        Assert.Equal("True,False/False,True", strPanels)
        Assert.Equal(40D, decExhaust)
        Assert.Equal(0D, decSupply)
    End Sub

    '-------------------------------------------------------------------------------
    '  P11: editing area, height, ventilation rate and remarks, with the recalculation
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P11_EditRoomValues_Recalculates()
        Dim strDb As String = NewProject("P11EDIT")
        Dim driver As New DialogDriver()
        Dim lstCancel As New List(Of Boolean)
        Dim lstRow As New List(Of String)
        Dim strRemark As String = ""
        Dim decShared As Decimal

        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          Dim g As Object = Grid(main, "flexSelect")
                          Dim intStudy As Integer = RowOf(g, "書斎")

                          ' Only area, height, rate and remarks are editable.
                          For Each intCol As Integer In New Integer() {7, 8, 11, 43, 2, 14, 23}
                              lstCancel.Add(BeforeEdit(main, intStudy, intCol))
                          Next

                          ' The study (個別) is judged on its own: its fan gives 35 m3/h.
                          lstRow.Add(NeedAndJudge(g, intStudy))
                          Edit(main, intStudy, 7, 30)
                          lstRow.Add(NeedAndJudge(g, intStudy))
                          Edit(main, intStudy, 8, 2)
                          lstRow.Add(NeedAndJudge(g, intStudy))
                          Edit(main, intStudy, 11, 0.7)
                          lstRow.Add(NeedAndJudge(g, intStudy))
                          Edit(main, intStudy, 43, "南面に給気口")
                          strRemark = CStr(g(intStudy, 43))

                          ' A room of the shared area: its required airflow follows the new rate.
                          Edit(main, RowOf(g, "ＬＤ"), 11, 0.7)
                          decShared = CDec(g(RowOf(g, "ＬＤ"), 14))
                      End Sub)

        Assert.Equal(New Boolean() {False, False, False, False, True, True, True}, lstCancel.ToArray())
        Assert.EndsWith("|適合", lstRow(0))
        Assert.Equal(New String() {
                         lstRow(0),
                         RoundCap(1, RoundCap(0, 30D * 2.4D) * 0.5D) & "|不適合",
                         RoundCap(1, RoundCap(0, 30D * 2D) * 0.5D) & "|適合",
                         RoundCap(1, RoundCap(0, 30D * 2D) * 0.7D) & "|不適合"}, lstRow.ToArray())
        Assert.Equal("南面に給気口", strRemark)
        Assert.Equal(RoundCap(1, RoundCap(0, 19.87D * 2.4D) * 0.7D), decShared)
    End Sub

    ' Required airflow (column 14) and individual judgement (column 19) of a row.
    Private Shared Function NeedAndJudge(ByVal g As Object, ByVal intRow As Integer) As String
        Return CDec(g(intRow, 14)).ToString() & "|" & Trim(CStr(g(intRow, 19)))
    End Function

    '-------------------------------------------------------------------------------
    '  Grid editing as the grid does it: BeforeEdit (may cancel), the new value, AfterEdit
    '-------------------------------------------------------------------------------
    Private Shared Function BeforeEdit(ByVal main As Form, ByVal intRow As Integer, ByVal intCol As Integer) As Boolean
        Dim e As New C1.Win.C1FlexGrid.RowColEventArgs(intRow, intCol)
        main.GetType().GetMethod("flexSelect_BeforeEdit", mcFlags).Invoke(main, New Object() {Grid(main, "flexSelect"), e})
        Return e.Cancel
    End Function

    Private Shared Sub Edit(ByVal main As Form, ByVal intRow As Integer, ByVal intCol As Integer, ByVal objValue As Object)
        Dim g As Object = Grid(main, "flexSelect")
        Assert.False(BeforeEdit(main, intRow, intCol))
        g(intRow, intCol) = objValue
        main.GetType().GetMethod("sender_AfterEdit1", mcFlags).Invoke(main, New Object() {g, New C1.Win.C1FlexGrid.RowColEventArgs(intRow, intCol)})
    End Sub

    ' Rooms (column 2) of the rows shown (height above 0), from row 3.
    Private Shared Function ShownRooms(ByVal g As Object) As List(Of String)
        Dim lst As New List(Of String)
        For i As Integer = 3 To g.Rows.Count - 1
            If g.Rows(i).HeightDisplay > 0 Then lst.Add(Trim(CStr(g(i, 2))))
        Next
        Return lst
    End Function

    ' Picks an entry of a combo and raises its commit handler, as a user's choice does.
    Private Shared Sub Choose(ByVal f As Form, ByVal strCombo As String, ByVal intIndex As Integer, ByVal strHandler As String)
        Dim cbo As ComboBox = DirectCast(Ctl(f, strCombo), ComboBox)
        cbo.SelectedIndex = intIndex
        InvokeHandler(f, strHandler, cbo)
    End Sub

    Private Function KikiBase(ByVal intIndex As Integer, ByVal strName As String) As Short
        Dim arr As Array = DirectCast(GetGlobal("basKikiBaseSet", "KikiBaseFlgNew"), Array)
        Return CShort(GetMember(arr.GetValue(intIndex), strName))
    End Function

    ' The first value of a query on a master database beside this assembly ("" when none).
    Private Shared Function MasterValue(ByVal strMdb As String, ByVal strSql As String, ByVal ParamArray args() As Object) As String
        Return ReadRows(Path.Combine(MdataFolder(), strMdb), strSql, args).Split(";"c)(0)
    End Function

    '-------------------------------------------------------------------------------
    '  Early exits, each in a process of its own (they end the program): no KanriNo, no work copy,
    '  a second instance. The program shows its message (a window titled with the program's name)
    '  and ends when it is closed, without opening the project.
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub E2_NoKanriNo_MessageThenEnd()
        Dim strApp As String = NewApp("")

        Using proc As Process = StartApp(strApp)
            Try
                Dim x As New X11()
                x.ActivateMain()
                Assert.True(x.WaitMessage(), "no message")
                x.CloseMessage()
                Assert.True(proc.WaitForExit(30000), "the program did not end")
                Assert.Equal(0, proc.ExitCode)
            Finally
                If Not proc.HasExited Then proc.Kill()
            End Try
        End Using
        Assert.False(Directory.Exists(Path.Combine(strApp, "..", "home", "EFanPlan", "Work")))
    End Sub

    <Fact>
    Public Sub E4_NoWorkCopy_MessageThenEnd()
        Dim strApp As String = NewApp("NOWORK")

        Using proc As Process = StartApp(strApp)
            Try
                Dim x As New X11()
                x.ActivateMain()
                Assert.True(x.WaitMessage(), "no message")
                x.CloseMessage()
                Assert.True(proc.WaitForExit(30000), "the program did not end")
                Assert.Equal(0, proc.ExitCode)
            Finally
                If Not proc.HasExited Then proc.Kill()
            End Try
        End Using
        Assert.False(File.Exists(Path.Combine(strApp, "..", "home", "EFanPlan", "Work", "NOWORK", "EFanPlan.mdb")))
    End Sub

    <Fact>
    Public Sub E1_SecondInstance_MessageThenEnd()
        Dim strApp As String = NewApp("E1FIRST")
        Dim strDb As String = Path.Combine(strApp, "..", "home", "EFanPlan", "Work", "E1FIRST", "EFanPlan.mdb")

        Directory.CreateDirectory(Path.GetDirectoryName(strDb))
        File.Copy(Path.Combine(strApp, "Mdata", "EFanPlanOriginal.mdb"), strDb)
        Execute(strDb, File.ReadAllText(SampleSql()))
        Using first As Process = StartApp(strApp)
            Dim second As Process = Nothing
            Try
                Dim x As New X11()
                ' The first instance past its start: its project loaded (the area totals saved).
                x.ActivateMain()
                Assert.True(WaitFile(Path.Combine(strApp, "..", "home", "EFanPlan", "Work", "flexArea_1.xls")), "the first instance did not start")
                second = StartApp(strApp)
                Assert.True(x.WaitMessage(), "no message")
                x.CloseMessage()
                ' It ends without asking whether to save the project (frmCopy): the project is the first instance's.
                Assert.True(second.WaitForExit(30000), "the second instance did not end")
                Assert.Equal(0, second.ExitCode)
                Assert.False(first.HasExited)
            Finally
                If second IsNot Nothing AndAlso Not second.HasExited Then second.Kill()
                If Not first.HasExited Then first.Kill()
                ' Gone with its windows before the next test looks for its program's window.
                first.WaitForExit()
            End Try
        End Using
    End Sub

    ' A copy of the program (this assembly's folder: the exe, its libraries and Mdata) with a
    ' [Link] section naming the project; HOME beside it. Returns the program's folder.
    Private Shared Function NewApp(ByVal strKanriNo As String) As String
        Dim strRoot As String = NewTempFolder("start-")
        Dim strApp As String = Path.Combine(strRoot, "app")
        Dim strHere As String = Path.GetDirectoryName(MdataFolder())

        Directory.CreateDirectory(Path.Combine(strApp, "Mdata"))
        Directory.CreateDirectory(Path.Combine(strRoot, "home"))
        For Each strFile As String In Directory.GetFiles(strHere)
            If strFile.EndsWith(".dll") OrElse Path.GetFileName(strFile).StartsWith("EFanPlanPh04.exe") Then
                File.Copy(strFile, Path.Combine(strApp, Path.GetFileName(strFile)))
            End If
        Next
        For Each strFile As String In Directory.GetFiles(MdataFolder())
            File.Copy(strFile, Path.Combine(strApp, "Mdata", Path.GetFileName(strFile)))
        Next
        If strKanriNo <> "" Then
            File.WriteAllText(Path.Combine(strApp, "EFanLink_10.ini"), "[Link]" & vbCrLf & "KanriNo=" & strKanriNo & vbCrLf & "PhaseNo=7" & vbCrLf)
        End If
        Return strApp
    End Function

    Private Shared Function WaitFile(ByVal strFile As String) As Boolean
        Dim dtEnd As DateTime = DateTime.Now.AddSeconds(60)
        Do While DateTime.Now < dtEnd
            If File.Exists(strFile) Then Return True
            Thread.Sleep(250)
        Loop
        Return False
    End Function

    Private Shared Function StartApp(ByVal strApp As String) As Process
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(strApp, "EFanPlanPh04.exe") & """")
        psi.UseShellExecute = False
        psi.WorkingDirectory = strApp
        psi.EnvironmentVariables("HOME") = Path.Combine(strApp, "..", "home")
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(psi)
    End Function

    ' The program's windows on the X display the tests run on (Xvfb): their titles, the first
    ' activation a window manager would give the main form (_NET_ACTIVE_WINDOW), and closing the
    ' message window as its close box does (WM_DELETE_WINDOW).
    Private Class X11
        <DllImport("libX11.so.6")> Private Shared Function XOpenDisplay(ByVal name As IntPtr) As IntPtr
        End Function
        <DllImport("libX11.so.6")> Private Shared Function XDefaultRootWindow(ByVal display As IntPtr) As IntPtr
        End Function
        <DllImport("libX11.so.6")> Private Shared Function XQueryTree(ByVal display As IntPtr, ByVal w As IntPtr, ByRef root As IntPtr, ByRef parent As IntPtr, ByRef children As IntPtr, ByRef count As Integer) As Integer
        End Function
        <DllImport("libX11.so.6")> Private Shared Function XFetchName(ByVal display As IntPtr, ByVal w As IntPtr, ByRef name As IntPtr) As Integer
        End Function
        <DllImport("libX11.so.6")> Private Shared Function XFree(ByVal data As IntPtr) As Integer
        End Function
        <DllImport("libX11.so.6")> Private Shared Function XInternAtom(ByVal display As IntPtr, ByVal name As String, ByVal onlyIfExists As Boolean) As IntPtr
        End Function
        <DllImport("libX11.so.6")> Private Shared Function XChangeProperty(ByVal display As IntPtr, ByVal w As IntPtr, ByVal prop As IntPtr, ByVal type As IntPtr, ByVal format As Integer, ByVal mode As Integer, ByRef data As IntPtr, ByVal count As Integer) As Integer
        End Function
        <DllImport("libX11.so.6")> Private Shared Function XSendEvent(ByVal display As IntPtr, ByVal w As IntPtr, ByVal propagate As Boolean, ByVal mask As IntPtr, ByVal ev() As IntPtr) As Integer
        End Function
        <DllImport("libX11.so.6")> Private Shared Function XFlush(ByVal display As IntPtr) As Integer
        End Function

        Private Const mcstrMessage As String = "EFanPlanPh04"       ' MsgBox caption: the program's title
        Private ReadOnly mDisplay As IntPtr
        Private ReadOnly mRoot As IntPtr

        Public Sub New()
            mDisplay = XOpenDisplay(IntPtr.Zero)
            If mDisplay = IntPtr.Zero Then Throw New InvalidOperationException("No X display (run the tests under xvfb-run).")
            mRoot = XDefaultRootWindow(mDisplay)
        End Sub

        ' Top-level windows with their titles (UTF-8, as the program stores them).
        Private Function TopWindows() As List(Of KeyValuePair(Of IntPtr, String))
            Dim lst As New List(Of KeyValuePair(Of IntPtr, String))
            Dim root, parent, children As IntPtr
            Dim intCount As Integer

            If XQueryTree(mDisplay, mRoot, root, parent, children, intCount) = 0 Then Return lst
            For i As Integer = 0 To intCount - 1
                Dim w As IntPtr = Marshal.ReadIntPtr(children, i * IntPtr.Size)
                Dim pName As IntPtr = IntPtr.Zero
                Dim strName As String = ""
                If XFetchName(mDisplay, w, pName) <> 0 AndAlso pName <> IntPtr.Zero Then
                    Dim intLen As Integer = 0
                    Do While Marshal.ReadByte(pName, intLen) <> 0
                        intLen += 1
                    Loop
                    Dim bytes(intLen - 1) As Byte
                    Marshal.Copy(pName, bytes, 0, intLen)
                    strName = System.Text.Encoding.UTF8.GetString(bytes)
                    XFree(pName)
                End If
                lst.Add(New KeyValuePair(Of IntPtr, String)(w, strName))
            Next
            If children <> IntPtr.Zero Then XFree(children)
            Return lst
        End Function

        Private Function WaitFor(ByVal match As Func(Of String, Boolean), ByRef w As IntPtr) As Boolean
            Dim dtEnd As DateTime = DateTime.Now.AddSeconds(60)
            Do While DateTime.Now < dtEnd
                For Each kv In TopWindows()
                    If match(kv.Value) Then
                        w = kv.Key
                        Return True
                    End If
                Next
                Thread.Sleep(250)
            Loop
            Return False
        End Function

        Public Sub ActivateMain()
            Dim w As IntPtr
            If Not WaitFor(Function(s) s <> "" AndAlso s <> "mono" AndAlso s <> mcstrMessage, w) Then Throw New TimeoutException("The program shows no window.")
            XChangeProperty(mDisplay, mRoot, XInternAtom(mDisplay, "_NET_ACTIVE_WINDOW", False), New IntPtr(33), 32, 0, w, 1)
            XFlush(mDisplay)
        End Sub

        Public Function WaitMessage() As Boolean
            Return WaitFor(Function(s) s = mcstrMessage, IntPtr.Zero)
        End Function

        Public Sub CloseMessage()
            CloseWindow(mcstrMessage)
        End Sub

        Public Sub CloseWindow(ByVal strTitle As String)
            Dim w As IntPtr
            If Not WaitFor(Function(s) s = strTitle, w) Then Exit Sub
            ' XClientMessageEvent: type, serial, send_event, display, window, message_type, format, data.
            Dim ev(23) As IntPtr
            ev(0) = New IntPtr(33)
            ev(2) = New IntPtr(1)
            ev(3) = mDisplay
            ev(4) = w
            ev(5) = XInternAtom(mDisplay, "WM_PROTOCOLS", False)
            ev(6) = New IntPtr(32)
            ev(7) = XInternAtom(mDisplay, "WM_DELETE_WINDOW", False)
            XSendEvent(mDisplay, w, False, IntPtr.Zero, ev)
            XFlush(mDisplay)
        End Sub
    End Class

    '===============================================================================
    '  The program
    '===============================================================================

    ' Required airflow of the shared area (共用1 rooms), rounded as the program rounds it
    ' (fRound_Cap with the rules of MethodDB: rule 0 the volume, rule 1 the airflow).
    Private Shared Function SharedNeedQ(ByVal strDb As String) As Decimal
        Dim decSum As Decimal = 0
        Dim decVolume As Decimal

        For Each strRow As String In ReadRows(strDb, "select RoomArea, RoomHeight, Ventilation from tblRoom where ApplyKbn=51 order by SeqNumber").Split(";"c)
            Dim v() As String = strRow.Split("|"c)
            decVolume = RoundCap(0, CDec(v(0)) * CDec(v(1)))
            decSum += RoundCap(1, decVolume * CDec(v(2)))
        Next
        Return RoundCap(1, decSum)
    End Function

    Private Shared Function RoundCap(ByVal intID As Short, ByVal decValue As Decimal) As Decimal
        Return CDec(mAsm.GetType("EFanPlanPh04.basRoomList", True).InvokeMember("fRound_Cap", BindingFlags.InvokeMethod Or mcFlags, Nothing, Nothing, New Object() {intID, decValue}))
    End Function

    ' The model the plan's rule (tblHinAuto, by its memo) picks.
    Private Shared Function RuleModel(ByVal intPlanNo As Short, ByVal strMemo As String) As String
        Return ReadRows(Path.Combine(MdataFolder(), "MstHinAutoPES.mdb"), "select QStr from tblHinAuto where GroupNo=1 and ButtonNo=? and Memo=?", intPlanNo, strMemo)
    End Function

    Private Function PhaseFlag(ByVal intPhase As Integer) As Short
        Return CShort(DirectCast(GetGlobal("basMenu", "gtblPhaseFlg"), Short())(intPhase))
    End Function

    Private Shared Function ToolButton(ByVal f As Form, ByVal strName As String) As ToolStripItem
        Return DirectCast(Ctl(f, "tlsMenu"), ToolStrip).Items(strName)
    End Function
End Class
