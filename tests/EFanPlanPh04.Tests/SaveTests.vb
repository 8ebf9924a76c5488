Option Strict Off
Option Explicit On

Imports System.Threading

' Jobs P12 (保存 through frmSave) and P13 (次へ / 戻る / the tool strip with the save check, 処理メニュー through
' frmCopy back to the launcher, the close box through frmCopy) of EFanPlanPh04, run through the program's
' own main form and dialogs. Each test makes its own HOME with a work copy of the project template (Mdata
' beside this assembly) holding the sample house of the phase stand-in (stubs/EFanPlanPh00/sample.sql:
' plan 21 of group 1, rooms on 1F and 2F) and the project list (EKenmeiDB) with its row, shows frmMain
' and answers the modal dialogs from a timer (Ph04TestSupport). Modules and controls are Friend, so they
' are reached by reflection.
<Collection("Ph04 program state")>
Public Class SaveTests
    Implements IDisposable

    Private mstrHome As String

    Public Sub Dispose() Implements IDisposable.Dispose
        DeleteTempFolders()
    End Sub

    '-------------------------------------------------------------------------------
    '  P12: a change on the screen, saved under the current number, is in Data\<KanriNo> and is read
    '  back the same at the next start
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P12_Save_ChangeIsInDataAndBackAtNextStart()
        Dim strDb As String = NewProject("P12SAVE")
        Dim driver As New DialogDriver()
        Dim before As RowValues = Nothing
        Dim after As RowValues = Nothing
        Dim lstModel As List(Of String) = Nothing
        Dim lstModelAgain As List(Of String) = Nothing
        Dim intSw As Integer
        Dim strData As String = Path.Combine(mstrHome, "EFanPlan", "Data", "P12SAVE", "EFanPlan.mdb")

        ' Room height and remarks of the living room, and the switch setting (両方なし) through 反映.
        driver.Add("MessageBox:スイッチ一括設定", Sub(f) f.DialogResult = DialogResult.Yes)
        driver.Add("frmSave", Sub(f)
                                  DirectCast(Ctl(f, "optSyori_0"), RadioButton).Checked = True
                                  ClickButton(f, "OK_Button")
                              End Sub)
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          Dim flex As Object = Grid(main, "flexSelect")
                          Dim r As Integer = RowOf(flex, "ＬＤ")

                          flex(r, 8) = "2.70"
                          InvokeHandler(main, "sender_AfterEdit1", flex, New C1.Win.C1FlexGrid.RowColEventArgs(r, 8))
                          flex(r, 43) = "東側の壁に設置"
                          DirectCast(Ctl(main, "cboSW"), ComboBox).SelectedIndex = 1
                          InvokeHandler(main, "cmdSWFlg_Click", Ctl(main, "cmdSWFlg"), EventArgs.Empty)
                          before = New RowValues(flex, r)
                          lstModel = Column(flex, 23)

                          InvokeHandler(main, "cmdSave_Click", Ctl(main, "cmdSave"), EventArgs.Empty)
                      End Sub)
        Assert.Equal(New String() {"MessageBox:スイッチ一括設定", "frmSave"}, driver.Seen.ToArray())

        ' In the work copy and in Data\<KanriNo>: the room, the remarks, the switch models and the setting.
        For Each strFile As String In New String() {strDb, strData}
            Assert.Equal("2.7|53.65", ReadRows(strFile, "select RoomHeight, RoomCapacity from tblRoom where RoomName='ＬＤ'"))
            Assert.Equal("東側の壁に設置", ReadRows(strFile, "select BikouNote from tblHinban where RoomID=1 and RoomIDSub=0 and KikiType=0"))
            Assert.Equal("1", ReadRows(strFile, "select SWFlg from tblKikiBaseFlgNew_0"))
        Next
        Assert.Equal("P12SAVE|" & mcKenmei, ReadRows(Path.Combine(mstrHome, "EFanPlan", "Data", "EKenmeiDB.mdb"), "select KanriNo, Kenmei from tblKenmei"))

        ' The next start reads it back the same.
        driver = New DialogDriver()
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          Dim flex As Object = Grid(main, "flexSelect")
                          after = New RowValues(flex, RowOf(flex, "ＬＤ"))
                          lstModelAgain = Column(flex, 23)
                          intSw = DirectCast(Ctl(main, "cboSW"), ComboBox).SelectedIndex
                      End Sub)
        Assert.Empty(driver.Seen)
        Assert.Equal(before.ToString(), after.ToString())
        Assert.Equal(lstModel, lstModelAgain)
        Assert.Equal(1, intSw)
    End Sub

    '-------------------------------------------------------------------------------
    '  P12: the natural inlets of the sample (ZN-10A-LW, never opened in frmHinban) are saved with the
    '  louver part frmHinban shows for them, its name and price, in both grids
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P12_Save_NaturalInletLouverPart()
        Dim strDb As String = NewProject("P12LV")
        Dim driver As New DialogDriver()

        driver.Add("frmSave", Sub(f) ClickButton(f, "OK_Button"))
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          InvokeHandler(main, "cmdSave_Click", Ctl(main, "cmdSave"), EventArgs.Empty)
                      End Sub)

        Assert.Equal("0|ZL-10W|ルーバー φ100 白|1600|5;1|ZL-10W|ルーバー φ100 白|1600|1", ReadRows(Path.Combine(mstrHome, "EFanPlan", "Data", "P12LV", "EFanPlan.mdb"), "select KikiType, HinbanB, HinName, Tanka, count(*) from tblBuzai where Syu=11 group by KikiType, HinbanB, HinName, Tanka"))
    End Sub

    '-------------------------------------------------------------------------------
    '  P12: plans 11 (pipe fans) and 23 (duct fans), saved, come back at the next start with the
    '  airflows and the judgement they were saved with
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P12_Save_AirflowsAndJudgementBackAtNextStart()
        For Each intPlan As Integer In New Integer() {11, 23}
            Dim strDb As String = NewProject("P12Q" & intPlan)
            Dim lstShown As New List(Of String)

            Execute(strDb, "UPDATE tblPlan SET PlanNo=?", intPlan)
            For intRun As Integer = 0 To 1
                Dim driver As New DialogDriver()
                driver.Add("frmSave", Sub(f) ClickButton(f, "OK_Button"))
                RunUi(driver, Sub()
                                  Dim main As Form = StartMain(driver)
                                  lstShown.Add(Judgement(main))
                                  If intRun = 0 Then InvokeHandler(main, "cmdSave_Click", Ctl(main, "cmdSave"), EventArgs.Empty)
                              End Sub)
            Next
            Assert.Equal(lstShown(0), lstShown(1))
        Next
    End Sub

    '-------------------------------------------------------------------------------
    '  P12: hoods changed by 屋外ﾌｰﾄﾞのみ変更 and switch covers set by 反映 are saved with their own
    '  prices, those the next start gives them (by the project's price revision)
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P12_Save_ChangedHoodAndSwitchWithTheirPrices()
        Dim strDb As String = NewProject("P12PRICE")
        Dim driver As New DialogDriver()
        Dim lstParts As New List(Of String)
        Dim lstPrices As New List(Of String)

        driver.Add("diaKiki", Sub(f) ClickButton(f, "cmdHoodRev"))
        driver.Add("diaHoodChg", Sub(f) ClickButton(f, "OK_Button"))
        driver.Add("MessageBox:スイッチ一括設定", Sub(f) f.DialogResult = DialogResult.Yes)
        driver.Add("frmSave", Sub(f) ClickButton(f, "OK_Button"))
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          Dim flex As Object = Grid(main, "flexSelect")
                          InvokeHandler(main, "cmdKikiInit_Click", Ctl(main, "cmdKikiInit"))
                          DirectCast(Ctl(main, "cboSWC"), ComboBox).SelectedIndex = 1
                          InvokeHandler(main, "cmdSWFlg_Click", Ctl(main, "cmdSWFlg"))
                          For i As Integer = 3 To flex.Rows.Count - 1
                              lstParts.Add(Trim(CStr(flex(i, 26))) & "|" & Trim(CStr(flex(i, 30))))
                          Next
                          InvokeHandler(main, "cmdSave_Click", Ctl(main, "cmdSave"), EventArgs.Empty)
                      End Sub)
        Assert.Equal(New String() {"diaKiki", "diaHoodChg", "MessageBox:スイッチ一括設定", "frmSave"}, driver.Seen.ToArray())
        Assert.Contains("ZH-10AD|", lstParts)
        Assert.Contains("ZH-10PR|ZS-1C", lstParts)

        ' The next start: the same parts, priced as the saved rows.
        driver = New DialogDriver()
        RunUi(driver, Sub()
                          Dim flex As Object = Grid(StartMain(driver), "flexSelect")
                          For i As Integer = 3 To flex.Rows.Count - 1
                              Assert.Equal(lstParts(i - 3), Trim(CStr(flex(i, 26))) & "|" & Trim(CStr(flex(i, 30))))
                              If Trim(CStr(flex(i, 26))) <> "" Then lstPrices.Add(Trim(CStr(flex(i, 26))) & "|" & CStr(flex(i, 38)))
                              If Trim(CStr(flex(i, 30))) <> "" Then lstPrices.Add(Trim(CStr(flex(i, 30))) & "|" & CStr(flex(i, 39)))
                          Next
                      End Sub)
        Assert.Equal(String.Join(";", lstPrices), ReadRows(strDb, "select HinbanB, Tanka from tblBuzai where KikiType=0 and Syu in (1, 2) order by RoomID, RoomIDSub, Syu"))
    End Sub

    '-------------------------------------------------------------------------------
    '  P12: frmSave's checks of a new number (length, forbidden characters, an existing project), then
    '  a save under the new number that goes on with it: tblKenmei row copied, work folder renamed,
    '  title updated
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P12_SaveAs_NewNumberChecksThenGoOnWithIt()
        Dim strDb As String = NewProject("P12OLD")
        Dim driver As New DialogDriver()
        Dim strData As String = Path.Combine(mstrHome, "EFanPlan", "Data")
        Dim strTitle As String = ""
        Dim lstAfterCheck As New List(Of String)

        Directory.CreateDirectory(Path.Combine(strData, "EXISTS"))
        driver.Add("frmSave", Sub(f)
                                  Dim txt As TextBox = DirectCast(Ctl(f, "TxtKanriNo"), TextBox)
                                  DirectCast(Ctl(f, "optSyori_1"), RadioButton).Checked = True
                                  For Each strNo As String In New String() {"123456789012345678901", "A/B", "EXISTS"}
                                      txt.Text = strNo
                                      ClickButton(f, "OK_Button")
                                      lstAfterCheck.Add(CStr(f.Visible) & "|" & CStr(Directory.Exists(Path.Combine(strData, strNo))))
                                  Next
                                  txt.Text = "P12NEW"
                                  DirectCast(Ctl(f, "chkRev"), CheckBox).Checked = True
                                  ClickButton(f, "OK_Button")
                              End Sub)
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          InvokeHandler(main, "cmdSave_Click", Ctl(main, "cmdSave"), EventArgs.Empty)
                          strTitle = main.Text
                      End Sub)

        ' Each refused number gives its message and leaves the dialog open without a folder.
        Assert.Equal(New String() {"frmSave", "MessageBox:物件ファイル保存の確認", "MessageBox:EFanPlanPh04", "MessageBox:EFanPlanPh04"}, driver.Seen.ToArray())
        Assert.Equal(New String() {"True|False", "True|False", "True|True"}, lstAfterCheck.ToArray())
        ' The copy under the new number, its tblKenmei row copied from the old one, and the program
        ' going on with the new number.
        Assert.Equal("P12NEW", ReadRows(Path.Combine(strData, "P12NEW", "EFanPlan.mdb"), "select KanriNo from tblBukken"))
        Assert.Equal(mcKenmei & "|21", ReadRows(Path.Combine(strData, "EKenmeiDB.mdb"), "select Kenmei, PlanNo from tblKenmei where KanriNo='P12NEW'"))
        Assert.False(Directory.Exists(Path.GetDirectoryName(strDb)))
        Assert.Equal("P12NEW", ReadRows(Path.Combine(mstrHome, "EFanPlan", "Work", "P12NEW", "EFanPlan.mdb"), "select KanriNo from tblBukken"))
        Assert.Equal("P12NEW", CStr(Link("KanriNo")))
        Assert.EndsWith(" - (P12NEW) - " & mcKenmei, strTitle)
    End Sub

    '-------------------------------------------------------------------------------
    '  P12: a new number typed with spaces around it is saved and gone on with under the number itself:
    '  the folders, the project row and the [Link] number all match
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P12_SaveAs_NewNumberWithSpacesAroundIt()
        NewProject("P12SPOLD")
        Dim driver As New DialogDriver()
        Dim strData As String = Path.Combine(mstrHome, "EFanPlan", "Data")

        driver.Add("frmSave", Sub(f)
                                  DirectCast(Ctl(f, "optSyori_1"), RadioButton).Checked = True
                                  DirectCast(Ctl(f, "TxtKanriNo"), TextBox).Text = " P12SP "
                                  DirectCast(Ctl(f, "chkRev"), CheckBox).Checked = True
                                  ClickButton(f, "OK_Button")
                              End Sub)
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          InvokeHandler(main, "cmdSave_Click", Ctl(main, "cmdSave"), EventArgs.Empty)
                      End Sub)

        Assert.Equal("P12SP", ReadRows(Path.Combine(strData, "P12SP", "EFanPlan.mdb"), "select KanriNo from tblBukken"))
        Assert.Equal(mcKenmei, ReadRows(Path.Combine(strData, "EKenmeiDB.mdb"), "select Kenmei from tblKenmei where KanriNo='P12SP'"))
        Assert.Equal("P12SP", ReadRows(Path.Combine(mstrHome, "EFanPlan", "Work", "P12SP", "EFanPlan.mdb"), "select KanriNo from tblBukken"))
        Assert.Equal("P12SP", CStr(Link("KanriNo")))
    End Sub

    '-------------------------------------------------------------------------------
    '  P12: with JobNo 1 (saving under a new number not offered), clicking into the new-number box
    '  leaves the disabled option unchosen, and OK saves under the current number
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P12_Save_NewNumberBoxWhenNewNumberNotOffered()
        NewProject("P12JOB1")
        Dim driver As New DialogDriver()
        Dim strData As String = Path.Combine(mstrHome, "EFanPlan", "Data")
        Dim strChosen As String = ""

        SetMember(GetGlobal("basFanPlanning", "L_W"), "JobNo", 1)
        driver.Add("frmSave", Sub(f)
                                  DirectCast(Ctl(f, "optSyori_0"), RadioButton).Checked = True
                                  InvokeHandler(f, "TxtKanriNo_GotFocus", Ctl(f, "TxtKanriNo"), EventArgs.Empty)
                                  DirectCast(Ctl(f, "TxtKanriNo"), TextBox).Text = "P12JOB1NEW"
                                  strChosen = CStr(DirectCast(Ctl(f, "optSyori_1"), RadioButton).Checked) & "|" & CStr(Ctl(f, "chkRev").Enabled)
                                  ClickButton(f, "OK_Button")
                              End Sub)
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          InvokeHandler(main, "cmdSave_Click", Ctl(main, "cmdSave"), EventArgs.Empty)
                      End Sub)

        Assert.Equal("False|False", strChosen)
        Assert.False(Directory.Exists(Path.Combine(strData, "P12JOB1NEW")))
        Assert.Equal("P12JOB1", ReadRows(Path.Combine(strData, "P12JOB1", "EFanPlan.mdb"), "select KanriNo from tblBukken"))
        Assert.Equal("P12JOB1", CStr(Link("KanriNo")))
    End Sub

    '-------------------------------------------------------------------------------
    '  P13: 次へ, 戻る and a tool-strip jump write the screen back (rooms, models, tblBukken, duct
    '  records of models no longer there) and hand over; the programs of those phases (Ph06, Ph03) are
    '  absent, so the screen stays open and goes on working
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P13_NextBackJump_WriteBackAndStayWhenPhaseIsAbsent()
        Dim strDb As String = NewProject("P13NEXT")
        Dim driver As New DialogDriver()
        Dim lstOpen As New List(Of String)
        Dim lstModel As List(Of String) = Nothing

        ' Duct records: one of a model the living room no longer has, one of the washroom's model.
        Execute(strDb, "INSERT INTO tblDuctPipe (RoomID, RoomIDSub, KikiType, Hinban, DuctCode) VALUES (1, 0, 0, 'ZC-15A', '100'), (4, 0, 0, 'ZC-10A', '100')")
        driver.Add("frmSave", Sub(f) ClickButton(f, "OK_Button"))
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          lstModel = Column(Grid(main, "flexSelect"), 23)
                          InvokeHandler(main, "cmdButton_Click", Ctl(main, "cmdNext"), EventArgs.Empty)
                          lstOpen.Add(CStr(main.Visible) & "|" & CStr(Link("PhaseNo")) & "|" & ReadRows(strDb, "select count(*) from tblHinban where KikiType=0"))
                          InvokeHandler(main, "cmdButton_Click", Ctl(main, "cmdExit"), EventArgs.Empty)
                          lstOpen.Add(CStr(main.Visible) & "|" & CStr(Link("PhaseNo")))
                          ClickTool(main, "tlsMenuBtn4")
                          lstOpen.Add(CStr(main.Visible) & "|" & CStr(Link("PhaseNo")))
                          ' Still working: a save afterwards runs on the reopened project.
                          InvokeHandler(main, "cmdSave_Click", Ctl(main, "cmdSave"), EventArgs.Empty)
                      End Sub)

        Assert.Equal(New String() {"frmSave"}, driver.Seen.ToArray())
        Assert.Equal(New String() {"True|7|" & CStr(lstModel.Count), "True|7", "True|7"}, lstOpen.ToArray())
        Assert.Equal(String.Join("|", lstModel.Where(Function(s) s <> "")), ReadRows(strDb, "select Hinban from tblHinban where KikiType=0 and Hinban<>'#' order by RoomID, RoomIDSub").Replace(";", "|"))
        Assert.Equal("0|0|1", ReadRows(strDb, "select Judge_Sw, Judge_SwQ, DuctRASA from tblBukken"))
        Assert.Equal("4|ZC-10A", ReadRows(strDb, "select RoomID, Hinban from tblDuctPipe"))
        Assert.True(File.Exists(Path.Combine(mstrHome, "EFanPlan", "Data", "P13NEXT", "EFanPlan.mdb")))
    End Sub

    '-------------------------------------------------------------------------------
    '  P13: the save check refuses to go on without a plan; asks (diaKyokuChk) when a room of local
    '  ventilation has no model (OK goes to that list, 無視して次へ goes on); shows the judgement of
    '  the areas, air changes then airflow (Cancel stops, OK goes on and records both in tblBukken)
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P13_SaveCheck_PlanLocalRoomsAndJudgement()
        Dim strDb As String = NewProject("P13CHECK")
        Dim driver As New DialogDriver()
        Dim results As New List(Of String)

        driver.Add("MessageBox:ﾃﾞｰﾀ登録", Sub(f) f.DialogResult = DialogResult.OK)
        driver.Add("diaKyokuChk", Sub(f) ClickButton(f, "OK_Button"))
        For i As Integer = 1 To 2
            driver.Add("diaKyokuChk", Sub(f)
                                          DirectCast(Ctl(f, "chkOK"), CheckBox).Checked = True
                                          ClickButton(f, "OK_Button")
                                      End Sub)
        Next
        driver.Add("MessageBox:ﾃﾞｰﾀ登録", Sub(f) f.DialogResult = DialogResult.Cancel)
        driver.Add("MessageBox:ﾃﾞｰﾀ登録", Sub(f) f.DialogResult = DialogResult.OK)
        driver.Add("MessageBox:ﾃﾞｰﾀ登録", Sub(f) f.DialogResult = DialogResult.OK)
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          Dim flex As Object = Grid(main, "flexSelect")
                          Dim other As Object = Grid(main, "flexOther")

                          ' No plan: refused before anything is written.
                          SetMember(GetGlobal("basFanPlanning", "L_W"), "PlanNo", 0)
                          results.Add(CStr(CallPageOut(main)) & "|" & ReadRows(strDb, "select count(*) from tblHinban"))
                          SetMember(GetGlobal("basFanPlanning", "L_W"), "PlanNo", 21)

                          ' A local-ventilation room without a model.
                          other.Row = 1
                          InvokeHandler(main, "cmdKikiCls_1_Click", Ctl(main, "cmdKikiCls_1"), EventArgs.Empty)
                          results.Add(CStr(CallPageOut(main)) & "|" & CStr(DirectCast(Ctl(main, "optZyouji_1"), RadioButton).Checked) & "|" & ReadRows(strDb, "select count(*) from tblHinban"))

                          ' The whole house short of airflow: the fans of the bathroom and the washroom cleared.
                          DirectCast(Ctl(main, "optZyouji_0"), RadioButton).Checked = True
                          For Each strRoom As String In New String() {"浴室", "洗面所"}
                              flex.Row = RowOf(flex, strRoom)
                              InvokeHandler(main, "cmdKikiCls_Click", Ctl(main, "cmdKikiCls"), EventArgs.Empty)
                          Next
                          results.Add(Ctl(main, "lblKanki_1").Text)
                          results.Add(CStr(CallPageOut(main)) & "|" & ReadRows(strDb, "select count(*) from tblHinban"))
                          results.Add(CStr(CallPageOut(main)) & "|" & ReadRows(strDb, "select Hinban from tblHinban where KikiType=1 and RoomID=? and RoomIDSub=?", CInt(Val(CStr(other(1, 15)))), CInt(Val(CStr(other(1, 24))))))
                      End Sub)

        Assert.Equal(New String() {"MessageBox:ﾃﾞｰﾀ登録", "diaKyokuChk", "diaKyokuChk", "MessageBox:ﾃﾞｰﾀ登録", "diaKyokuChk", "MessageBox:ﾃﾞｰﾀ登録", "MessageBox:ﾃﾞｰﾀ登録"}, driver.Seen.ToArray())
        Assert.Equal(New String() {"False|0", "False|True|0", "不適合", "False|0", "True|#"}, results.ToArray())
        Assert.Equal("1|1", ReadRows(strDb, "select Judge_Sw, Judge_SwQ from tblBukken"))
    End Sub

    '-------------------------------------------------------------------------------
    '  P13: 処理メニュー saves through frmCopy under the current number, clears the work folder and starts
    '  the launcher as EFanPlan.exe 0 1; the screen closes
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P13_ProcessMenu_SavesAndStartsLauncher()
        Dim strDb As String = NewProject("P13MENU")
        Dim driver As New DialogDriver()
        Dim strExe As String = FakeLauncher()
        Dim blnClosed As Boolean

        driver.Add("frmCopy", Sub(f)
                                  DirectCast(Ctl(f, "optSyori_0"), RadioButton).Checked = True
                                  ClickButton(f, "OK_Button")
                              End Sub)
        Try
            RunUi(driver, Sub()
                              Dim main As Form = StartMain(driver)
                              Dim flex As Object = Grid(main, "flexSelect")
                              flex(RowOf(flex, "和室"), 43) = "押入れ側"
                              ClickTool(main, "tlsMenuBtn1")
                              blnClosed = Not main.Visible
                          End Sub)
        Finally
            RemoveLauncher(strExe)
        End Try

        Assert.Equal(New String() {"frmCopy"}, driver.Seen.ToArray())
        Assert.True(blnClosed)
        Assert.Equal("0 1", WaitForArgs())
        Assert.Equal("押入れ側", ReadRows(Path.Combine(mstrHome, "EFanPlan", "Data", "P13MENU", "EFanPlan.mdb"), "select BikouNote from tblHinban where RoomID=3 and RoomIDSub=0 and KikiType=0"))
        Assert.False(File.Exists(strDb))
        Assert.Equal("", CStr(Link("KanriNo")))
        Assert.Equal(1S, CShort(Link("PhaseNo")))
    End Sub

    '-------------------------------------------------------------------------------
    '  P13: 処理メニュー with 保存しない discards the changes (nothing in Data) and still goes back
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P13_ProcessMenu_DontSaveDiscards()
        Dim strDb As String = NewProject("P13DISC")
        Dim driver As New DialogDriver()
        Dim strExe As String = FakeLauncher()

        driver.Add("frmCopy", Sub(f)
                                  DirectCast(Ctl(f, "optSyori_2"), RadioButton).Checked = True
                                  ClickButton(f, "OK_Button")
                              End Sub)
        driver.Add("MessageBox:EFanPlanPh04", Sub(f) f.DialogResult = DialogResult.OK)
        Try
            RunUi(driver, Sub()
                              Dim main As Form = StartMain(driver)
                              ClickTool(main, "tlsMenuBtn1")
                          End Sub)
        Finally
            RemoveLauncher(strExe)
        End Try

        Assert.Equal(New String() {"frmCopy", "MessageBox:EFanPlanPh04"}, driver.Seen.ToArray())
        Assert.Equal("0 1", WaitForArgs())
        Assert.False(Directory.Exists(Path.Combine(mstrHome, "EFanPlan", "Data", "P13DISC")))
        Assert.False(Directory.Exists(Path.GetDirectoryName(strDb)))
    End Sub

    '-------------------------------------------------------------------------------
    '  P13: the window's close box asks through frmCopy; 保存 under the current number copies the work
    '  copy to Data\<KanriNo> and clears the work folder
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P13_CloseBox_AsksThenSavesToData()
        Dim strDb As String = NewProject("P13CLOSE")
        Dim driver As New DialogDriver()

        driver.Add("frmCopy", Sub(f)
                                  DirectCast(Ctl(f, "optSyori_0"), RadioButton).Checked = True
                                  ClickButton(f, "OK_Button")
                              End Sub)
        RunUi(driver, Sub() StartMain(driver).Close())

        Assert.Equal(New String() {"frmCopy"}, driver.Seen.ToArray())
        Assert.Equal("P13CLOSE", ReadRows(Path.Combine(mstrHome, "EFanPlan", "Data", "P13CLOSE", "EFanPlan.mdb"), "select KanriNo from tblBukken"))
        Assert.False(File.Exists(strDb))
    End Sub

    '===============================================================================
    '  The program
    '===============================================================================

    ' A work copy of the project template with the sample house, the project list with its row (as the
    ' launcher leaves them), and the program's folders and [Link] values pointing at them. Returns the
    ' work copy's path.
    Private Function NewProject(ByVal strKanriNo As String) As String
        Dim strDb As String = Ph04TestSupport.NewProject(strKanriNo)
        Dim strData As String
        Dim ini As Object = GetGlobal("basFanPlanning", "gIni")
        Dim link As Object = GetGlobal("basFanPlanning", "L_W")

        mstrHome = Environment.GetEnvironmentVariable("HOME")
        strData = CStr(GetMember(ini, "strDataFolder"))
        Directory.CreateDirectory(strData)
        File.Copy(Path.Combine(MdataFolder(), "EKenmeiDB.mdb"), Path.Combine(strData, "EKenmeiDB.mdb"))
        Execute(Path.Combine(strData, "EKenmeiDB.mdb"), "INSERT INTO tblKenmei (KanriNo, Kenmei, EditDate, Plan, PlanNo, Ver) VALUES (?, ?, '2024/04/01', 'Ｑ－ｈｉシステム', 21, '6.0')", strKanriNo, mcKenmei)

        SetMember(ini, "intTASKMode", 1)
        SetMember(ini, "DocDelete", 0)
        SetMember(link, "JobNo", 2)
        SetMember(link, "PlanGroupNoPre", 0)
        SetGlobal("basFanPlanning", "mintUploadStart", 0)
        Return strDb
    End Function

    ' The launcher beside the program (its Load changes to the program's folder, where LinkExe finds
    ' EFanPlan.exe): a script that notes the arguments it was started with in HOME. Removed by
    ' RemoveLauncher.
    Private Function FakeLauncher() As String
        Dim strExe As String = Path.Combine(Path.GetDirectoryName(mAsm.Location), "EFanPlan.exe")

        ' One left by an aborted run is replaced.
        If File.Exists(strExe) Then File.Delete(strExe)
        File.WriteAllText(strExe, "#!/bin/sh" & vbLf & "echo ""$@"" > """ & Path.Combine(mstrHome, "args.txt") & """" & vbLf)
        Process.Start("chmod", "+x """ & strExe & """").WaitForExit()
        Return strExe
    End Function

    ' Removed once it has run (or was waited for in vain): the program starts it without waiting.
    Private Sub RemoveLauncher(ByVal strExe As String)
        WaitForArgs()
        File.Delete(strExe)
    End Sub

    Private Function WaitForArgs() As String
        Dim strFile As String = Path.Combine(mstrHome, "args.txt")
        Dim i As Integer

        For i = 1 To 300
            If File.Exists(strFile) AndAlso File.ReadAllText(strFile).Trim() <> "" Then Exit For
            Thread.Sleep(100)
        Next
        Return If(File.Exists(strFile), File.ReadAllText(strFile).Trim(), "(not started)")
    End Function

    Private Shared Function CallPageOut(ByVal main As Form) As Boolean
        Return CBool(main.GetType().GetMethod("ProcessPageOutSelect", mcFlags).Invoke(main, Nothing))
    End Function

    ' The judgement panel (required and design airflow, verdict, air changes, exhaust and supply
    ' totals) and each row's exhaust, effective and supply airflow and verdict, numbers as numbers.
    Private Shared Function Judgement(ByVal main As Form) As String
        Dim flex As Object = Grid(main, "flexSelect")
        Dim lst As New List(Of String)

        For Each strName As String In New String() {"lblKanki_0", "lblKanki_2", "lblKanki_1", "lblVC_0", "lblVC_1", "lblVC_2", "lblVC_3"}
            lst.Add(Ctl(main, strName).Text)
        Next
        For i As Integer = 3 To flex.Rows.Count - 1
            lst.Add(CStr(flex(i, 2)) & ":" & String.Join("/", New Integer() {16, 17, 18}.Select(Function(c) CDec(Val(CStr(flex(i, c)))).ToString("0.00"))) & Trim(CStr(flex(i, 19))))
        Next
        Return String.Join("|", lst)
    End Function

    ' What the screen shows of a row: area, height, volume, rate, required airflow, model, count,
    ' remarks, switch and its count. Numbers are compared as numbers (a zero count may show blank).
    Private Class RowValues
        Private ReadOnly mstrText As String

        Public Sub New(ByVal flex As Object, ByVal r As Integer)
            Dim lst As New List(Of String)

            For Each c As Integer In New Integer() {7, 8, 9, 11, 14, 24, 31}
                lst.Add(CDec(Val(CStr(flex(r, c)))).ToString("0.00"))
            Next
            For Each c As Integer In New Integer() {23, 43, 30}
                lst.Add(Trim(CStr(flex(r, c))))
            Next
            mstrText = String.Join("|", lst)
        End Sub

        Public Overrides Function ToString() As String
            Return mstrText
        End Function
    End Class

    Private Shared Sub ClickTool(ByVal f As Form, ByVal strName As String)
        DirectCast(Ctl(f, "tlsMenu"), ToolStrip).Items(strName).PerformClick()
    End Sub
End Class
