Option Strict Off
Option Explicit On

' Jobs L7-L9 of EFanPlan.exe, driven from the menu page (reached from behind the expiry check): a new
' project (frmBukkenNew and its checks, the work copy, the hand-over to phase 3), modifying a project
' (frmBukken: list, search, clear, choose; copy to Work, phase flags, compatibility checks) and deleting
' one. The phase program is a stand-in that notes the [Link] section it is handed.
Public Class BukkenTests

    '-------------------------------------------------------------------------------
    '  L7: new project: number checks, work copy from the template, hand-over to phase 3
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L7_NewProject_ChecksThenWorkCopyAndHandOver()
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            Dim strLog As String = lp.PhaseProgram("EFanPlanPh00.exe")
            ' EMPTY01 gets a folder holding only a copy of the template database. Its number is
            ' therefore not in the list, and the test can check that this stray database is
            ' removed rather than reused.
            Dim strEmpty As String = Path.Combine(lp.Folder("Data"), "EMPTY01", "EFanPlan.mdb")
            Dim blnClosed As Boolean = False

            ' EXIST01 is saved so that entering its number brings up the "already exists" message.
            lp.SaveProject("EXIST01", "既存邸", "2024/04/01", True)
            ' A project folder whose database holds no project yet.
            Directory.CreateDirectory(Path.GetDirectoryName(strEmpty))
            File.Copy(Path.Combine(lp.MdataFolder, "EFanPlanOriginal.mdb"), strEmpty)
            ' The project list database is removed so that a later assertion shows the new-project
            ' job creates it again.
            File.Delete(Path.Combine(lp.Folder("Data"), "EKenmeiDB.mdb"))

            driver.Add("frmBukkenNew", Sub(f)
                                           Assert.False(Launcher.Ctl(f, "fraNots").Visible)
                                           ' The numbers are tried in this order, one per OK
                                           ' click. "" gives "required". "A/B" holds a forbidden
                                           ' "/". EXIST01 already exists. The 11-character kana
                                           ' number is too long. EMPTY01 is the only one accepted.
                                           ' Each rejection leaves the form open for the next try.
                                           For Each strNo As String In New String() {"", "A/B", "EXIST01", "あいうえおかきくけこさ", "EMPTY01"}
                                               Launcher.Ctl(f, "txtKanriNo").Text = strNo
                                               Launcher.Click(f, "cmdOK")
                                           Next
                                       End Sub)
            ' cmdSyori_0 starts the new-project job. Application.DoEvents lets pending window
            ' messages run, so Visible shows whether the menu form was hidden after the phase
            ' program was launched.
            lp.Run(driver, Sub()
                               Dim main As Form = lp.StartAtMenu(driver, "サンプル設計事務所", "山田")
                               Launcher.Click(main, "cmdSyori_0")
                               Launcher.WaitForFile(strLog)
                               Application.DoEvents()
                               blnClosed = Not main.Visible
                           End Sub)

            ' Four messages appear for the first four numbers and none for EMPTY01. An existing
            ' folder that holds no listed project is therefore accepted without a question.
            Assert.Equal(New String() {"frmBukkenNew", "MessageBox:必須項目です。",
                                       "MessageBox:新管理No「 A/B 」に使用できない文字が含まれています。" & vbCrLf & "　　（「\」「/」「:」「.」「;」「*」「?」「""」「<」「>」「|」は使用できません）",
                                       "MessageBox:[EXIST01] は 既に存在します。", "MessageBox:管理Noが長すぎます。"}, driver.Seen.ToArray())
            ' The empty project's database is replaced; the work copy is the template.
            Assert.False(File.Exists(strEmpty))
            Dim strWork As String = Path.Combine(lp.Folder("Work"), "EMPTY01", "EFanPlan.mdb")
            ' ReadRows returns the result as one string, so this compares every row of tblPhase in
            ' the work copy with the template's.
            Assert.Equal(Launcher.ReadRows(Path.Combine(lp.MdataFolder, "EFanPlanOriginal.mdb"), "select * from tblPhase"), Launcher.ReadRows(strWork, "select * from tblPhase"))
            ' count(*) comes back as the text "0", so the work copy has no project row. The old
            ' EMPTY01 database was not copied.
            Assert.Equal("0", Launcher.ReadRows(strWork, "select count(*) from tblBukken"))
            Assert.True(File.Exists(Path.Combine(lp.Folder("Data"), "EKenmeiDB.mdb")))
            ' Handed to phase 3 with both settings files written, and the launcher closed.
            Dim strLink As String = Launcher.ReadLog(strLog)
            ' JobNo is 1 for a new project and 2 for a modified one (see the L8 test). Both jobs
            ' hand over to phase 3.
            Assert.Contains("JobNo=1", strLink)
            Assert.Contains("PhaseNo=3", strLink)
            Assert.Contains("KanriNo=EMPTY01", strLink)
            Assert.Contains("Parson=山田", strLink)
            ' blnClosed was taken inside the run, just after the log file appeared.
            Assert.True(blnClosed)
        End Using
    End Sub

    '-------------------------------------------------------------------------------
    '  L8: modify: the list, search by number and name, clear, choose; copy to Work and hand over
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L8_Modify_ListSearchChooseAndHandOver()
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            Dim strLog As String = lp.PhaseProgram("EFanPlanPh00.exe")
            Dim strList As String = Path.Combine(lp.Folder("Data"), "EKenmeiDB.mdb")
            ' The lists and the mode text are filled inside the frmBukken handler and asserted
            ' only after the run ends.
            Dim lstAll As List(Of String) = Nothing
            Dim lstNo As List(Of String) = Nothing
            Dim lstName As List(Of String) = Nothing
            Dim strMode As String = ""

            lp.SaveProject("K001", "山田邸 新築工事", "2024/05/01", True)
            ' K002 is saved with the last argument False. It still appears in the full list below,
            ' so the list is not taken only from tblKenmei.
            lp.SaveProject("K002", "Suzuki House", "2024/03/01", False)
            ' A listed project whose folder is gone.
            Launcher.Execute(strList, "INSERT INTO tblKenmei (KanriNo, Kenmei, EditDate) VALUES ('GONE', '消えた物件', '2023/01/01')")
            ' All four phase flags are set to 1 in K001's own database. The work copy later shows
            ' "0|0|0|1", so the hand-over clears the first three and keeps mcintPhaseSelect.
            Launcher.Execute(Path.Combine(lp.Folder("Data"), "K001", "EFanPlan.mdb"), "UPDATE tblPhase SET mcintPhasePlanning=1, mcintPhaseCalcDuctSpec=1, mcintPhaseCalcDuct=1, mcintPhaseSelect=1")

            ' Number search "002" finds only K002, so a number matches by part. After Clear, the
            ' name search "山田" finds only K001 ("山田邸 新築工事"). K001 is then chosen.
            driver.Add("frmBukken", Sub(f)
                                        strMode = Launcher.Ctl(f, "lblMode").Text
                                        lstAll = Rows(f)
                                        Launcher.Ctl(f, "txtKanriNo").Text = "002"
                                        Launcher.Click(f, "cmdKensaku")
                                        lstNo = Rows(f)
                                        Launcher.Click(f, "cmdClear")
                                        Assert.Equal("", Launcher.Ctl(f, "txtKanriNo").Text)
                                        Launcher.Ctl(f, "txtKenName").Text = "山田"
                                        Launcher.Click(f, "cmdKensaku")
                                        lstName = Rows(f)
                                        Choose(f, "K001")
                                    End Sub)
            lp.Run(driver, Sub()
                               Dim main As Form = lp.StartAtMenu(driver, "サンプル設計事務所", "山田")
                               Launcher.Click(main, "cmdSyori_1")
                               Launcher.WaitForFile(strLog)
                           End Sub)

            ' Choosing K001 brings up no message, so nothing is asked before the copy.
            Assert.Equal(New String() {"frmBukken"}, driver.Seen.ToArray())
            Assert.Equal("修　　正", strMode)
            ' Newest first; the listed project and the one read from its own database.
            Assert.Equal(New String() {"K001|山田邸 新築工事|2024/05/01", "K002|Suzuki House|2024/03/01"}, lstAll.ToArray())
            Assert.Equal(New String() {"K002|Suzuki House|2024/03/01"}, lstNo.ToArray())
            Assert.Equal(New String() {"K001|山田邸 新築工事|2024/05/01"}, lstName.ToArray())
            Assert.Equal("", Launcher.ReadRows(strList, "select * from tblKenmei where KanriNo='GONE'"))
            ' The project in Work, its phase flags put back for plan 21.
            Dim strWork As String = Path.Combine(lp.Folder("Work"), "K001", "EFanPlan.mdb")
            Assert.Equal("山田邸 新築工事", Launcher.ReadRows(strWork, "select Kenmei from tblBukken"))
            Assert.Equal("0|0|0|1", Launcher.ReadRows(strWork, "select mcintPhasePlanning, mcintPhaseCalcDuctSpec, mcintPhaseCalcDuct, mcintPhaseSelect from tblPhase"))
            Dim strLink As String = Launcher.ReadLog(strLog)
            ' Each key is matched with its line break, so a value must end there. For example,
            ' KanriNo=K001 would not match a line KanriNo=K0010.
            For Each strKey As String In New String() {"JobNo=2", "PhaseNo=3", "KanriNo=K001", "PlanNo=21", "PlanEditDate=2024/05/01", "PlanGroupNoPre=1", "PlanFlg=ck"}
                Assert.Contains(strKey & vbCrLf, strLink)
            Next
        End Using
    End Sub

    '-------------------------------------------------------------------------------
    '  L8: another data folder chosen in the list: its projects listed, one handed over
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L8_Modify_ChangeDataFolder()
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            Dim strLog As String = lp.PhaseProgram("EFanPlanPh00.exe")
            Dim strOther As String = Path.Combine(lp.Root, "OtherData")
            Dim lstBefore As List(Of String) = Nothing
            Dim lstAfter As List(Of String) = Nothing
            Dim strLabel As String = ""

            lp.SaveProject("K001", "山田邸 新築工事", "2024/05/01", True)
            ' K009 is saved under Data and its folder is then moved to OtherData. It is missing
            ' from the first list and appears only after the data folder is changed.
            Dim strDb As String = lp.SaveProject("K009", "別フォルダ邸", "2024/06/01", False)
            Directory.CreateDirectory(strOther)
            Directory.Move(Path.GetDirectoryName(strDb), Path.Combine(strOther, "K009"))

            driver.Add("frmBukken", Sub(f)
                                        lstBefore = Rows(f)
                                        ' The folder-dialog handler is registered just before
                                        ' cmdData is clicked, so it answers the dialog that this
                                        ' click opens by picking strOther.
                                        driver.Add("FolderBrowser", Sub(d) DialogDriver.ChooseFolder(d, strOther))
                                        Launcher.Click(f, "cmdData")
                                        lstAfter = Rows(f)
                                        strLabel = Launcher.Ctl(f, "lblDataFolder").Text
                                        Choose(f, "K009")
                                    End Sub)
            lp.Run(driver, Sub()
                               Dim main As Form = lp.StartAtMenu(driver, "サンプル設計事務所", "山田")
                               Launcher.Click(main, "cmdSyori_1")
                               Launcher.WaitForFile(strLog)
                               ' This is checked inside the run, while the program is still open
                               ' after the hand-over.
                               Assert.Equal(strOther, Launcher.Ini("strDataFolder"))
                           End Sub)

            Assert.Equal(New String() {"frmBukken", "FolderBrowser"}, driver.Seen.ToArray())
            Assert.Equal(New String() {"K001|山田邸 新築工事|2024/05/01"}, lstBefore.ToArray())
            Assert.Equal(New String() {"K009|別フォルダ邸|2024/06/01"}, lstAfter.ToArray())
            Assert.Equal("件名ﾃﾞｰﾀ保存先：" & strOther, strLabel)
            Assert.Equal("別フォルダ邸", Launcher.ReadRows(Path.Combine(lp.Folder("Work"), "K009", "EFanPlan.mdb"), "select Kenmei from tblBukken"))
            Assert.Contains("KanriNo=K009" & vbCrLf, Launcher.ReadLog(strLog))
            ' The chosen folder is also written as DataFolder in EFanPlan_10.ini in the program
            ' folder.
            Assert.Equal(strOther, Launcher.IniValue(Path.Combine(lp.ProgramFolder, "EFanPlan_10.ini"), "DataFolder"))
        End Using
    End Sub

    '-------------------------------------------------------------------------------
    '  L8: a project with an unknown part number or price revision is refused
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L8_Modify_RefusesUnknownPartsAndRevisions()
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            Dim strLog As String = lp.PhaseProgram("EFanPlanPh00.exe")
            Dim blnMenu As Boolean = False

            ' SaveProject returns the project's database path. K003 gets a part number the program
            ' does not know, and K004 gets price revision 99.
            Launcher.Execute(lp.SaveProject("K003", "部品不明邸", "2024/05/01", True), "INSERT INTO tblHinban (Hinban, RoomID) VALUES ('XX-UNKNOWN', 1)")
            Launcher.Execute(lp.SaveProject("K004", "改定不明邸", "2024/05/02", True), "INSERT INTO tblMituSitei (Revision_id) VALUES (99)")

            ' Two frmBukken handlers are added in the order the form is expected to open: first
            ' for the K003 try, then for the K004 try.
            driver.Add("frmBukken", Sub(f) Choose(f, "K003"))
            driver.Add("frmBukken", Sub(f) Choose(f, "K004"))
            lp.Run(driver, Sub()
                               Dim main As Form = lp.StartAtMenu(driver, "サンプル設計事務所", "山田")
                               Launcher.Click(main, "cmdSyori_1")
                               Launcher.Click(main, "cmdSyori_1")
                               ' After both refusals, the menu form and its gboxMenu are visible
                               ' again.
                               blnMenu = main.Visible AndAlso Launcher.Ctl(main, "gboxMenu").Visible
                           End Sub)

            ' The four entries are the form and a refusal, twice. Only the start of each message
            ' (with the project number) and its ending are checked.
            Assert.Equal(4, driver.Seen.Count)
            Assert.Equal("frmBukken", driver.Seen(0))
            Assert.StartsWith("MessageBox:この物件［ K003 ] は、", driver.Seen(1))
            Assert.Equal("frmBukken", driver.Seen(2))
            Assert.StartsWith("MessageBox:この物件［ K004 ] は、", driver.Seen(3))
            Assert.All(New String() {driver.Seen(1), driver.Seen(3)}, Sub(s) Assert.EndsWith("にアップデートしてから、再度お試しください。", s))
            ' No work folder and no log exist, so the refusal comes before the copy to Work and
            ' before the phase program is launched.
            Assert.False(Directory.Exists(Path.Combine(lp.Folder("Work"), "K003")))
            Assert.False(Directory.Exists(Path.Combine(lp.Folder("Work"), "K004")))
            Assert.False(File.Exists(strLog))
            Assert.True(blnMenu)
        End Using
    End Sub

    '-------------------------------------------------------------------------------
    '  L9: delete: confirm, folder and list row gone, list refreshed
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L9_Delete_RemovesFolderAndListRow()
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            Dim strList As String = Path.Combine(lp.Folder("Data"), "EKenmeiDB.mdb")
            Dim strMode As String = ""
            Dim lstAfter As List(Of String) = Nothing

            lp.SaveProject("K001", "山田邸 新築工事", "2024/05/01", True)
            lp.SaveProject("K002", "Suzuki House", "2024/03/01", True)

            driver.Add("frmBukken", Sub(f)
                                        strMode = Launcher.Ctl(f, "lblMode").Text
                                        ' The answer is set before OK is clicked, so the
                                        ' confirmation box raised by choosing K002 gets Yes.
                                        driver.Answer(DialogResult.Yes)
                                        Choose(f, "K002")
                                    End Sub)
            driver.Add("frmBukken", Sub(f)
                                        lstAfter = Rows(f)
                                        Launcher.Click(f, "cmdCancel")
                                    End Sub)
            lp.Run(driver, Sub()
                               Dim main As Form = lp.StartAtMenu(driver, "サンプル設計事務所", "山田")
                               ' cmdSyori_2 starts the delete job. It is clicked a second time
                               ' only to see the refreshed list, which the second handler reads
                               ' before cancelling.
                               Launcher.Click(main, "cmdSyori_2")
                               ' The menu page is shown anew, through the expiry check.
                               Launcher.BehindCheck(main)
                               Launcher.Click(main, "cmdSyori_2")
                           End Sub)

            ' The form opens twice with one confirmation between, and no message follows the
            ' deletion.
            Assert.Equal(New String() {"frmBukken", "MessageBox:物件を削除すると全てのデータが消えます。" & vbCrLf & "この物件を本当に削除しますか？", "frmBukken"}, driver.Seen.ToArray())
            Assert.Equal("物件削除", strMode)
            Assert.False(Directory.Exists(Path.Combine(lp.Folder("Data"), "K002")))
            Assert.True(File.Exists(Path.Combine(lp.Folder("Data"), "K001", "EFanPlan.mdb")))
            ' ReadRows gives "K001" alone, so tblKenmei holds exactly one row after K002 is
            ' deleted.
            Assert.Equal("K001", Launcher.ReadRows(strList, "select KanriNo from tblKenmei"))
            Assert.Equal(New String() {"K001|山田邸 新築工事|2024/05/01"}, lstAfter.ToArray())
        End Using
    End Sub

    '===============================================================================

    ' The project list of frmBukken: number, name and date of each row.
    Friend Shared Function Rows(ByVal f As Form) As List(Of String)
        ' grid is late-bound (Option Strict Off), so Rows.Count and Item(row, column) are resolved
        ' at run time.
        Dim grid As Object = Launcher.Ctl(f, "flexBukken")
        Dim lst As New List(Of String)
        Dim i As Integer

        ' The loop starts at row 1, so row 0 never enters the lists. A grid with only that row
        ' gives an empty list.
        For i = 1 To grid.Rows.Count - 1
            lst.Add(Trim(CStr(grid.Item(i, 0))) & "|" & Trim(CStr(grid.Item(i, 1))) & "|" & Trim(CStr(grid.Item(i, 2))))
        Next
        Return lst
    End Function

    ' frmBukken: the project found by its number, chosen with OK.
    Friend Shared Sub Choose(ByVal f As Form, ByVal strKanriNo As String)
        ' The number search can match by part ("002" found K002). The assertion therefore checks
        ' that row 1 holds exactly this number before it is selected and OK is clicked.
        Dim grid As Object = Launcher.Ctl(f, "flexBukken")

        Launcher.Ctl(f, "txtKanriNo").Text = strKanriNo
        Launcher.Click(f, "cmdKensaku")
        Assert.Equal(strKanriNo, Trim(CStr(grid.Item(1, 0))))
        grid.Row = 1
        Launcher.Click(f, "cmdOK")
    End Sub

End Class
