Option Strict Off
Option Explicit On

Imports System.Reflection

' Jobs L1-L5 of EFanPlan.exe from the program's start: initial settings, web links, 次へ with the
' user copies and the company DB migration, the licence agreement, the expired panel (no use-by file is
' shipped), 終了 / Shift+終了 and 戻る from the menu page. See Launcher.vb for how the program is run.
Public Class StartTests

    ''' <summary>
    ''' The main form's caption is this title, " - ", and the name of the page shown: 初期設定 for the
    ''' first page and 処理メニュー for the menu page, as the start, expiry and back tests check.
    ''' </summary>
    Private Const mcstrTitle As String = "換気プラン作成支援ソフト"

    '-------------------------------------------------------------------------------
    '  L1: the start shows the initial settings of SYOKI.DAT; user copies and run cost
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L1_Start_ShowsInitialSettingsAndReadsRunCost()
        ' The user folder is seeded with the files an earlier version would leave behind. A plain
        ' start must then read them and bring the run cost DB up to date, without any dialog.
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            Dim strUser As String = lp.Folder("User")
            Dim strCost As String = Path.Combine(strUser, "RunCostDB.mdb")

            ' The user's files of an earlier version: names, and a run cost DB without tblColorName.
            Directory.CreateDirectory(strUser)
            ' SYOKI.DAT holds the company name on its first line and the person on its second, and
            ' the start puts them in txtSyoki_0 and txtSyoki_1.
            File.WriteAllLines(Path.Combine(strUser, "SYOKI.DAT"), New String() {"サンプル設計事務所", "山田"})
            File.Copy(Path.Combine(lp.MdataFolder, "RunCostDB.mdb"), strCost)
            ' Dropping tblColorName makes the copy look like an earlier version's. The UPDATE sets
            ' values that are easy to tell apart, so the checks on sngRunCost, intTax and
            ' intTaxDispFlg show they came from this file.
            Launcher.Execute(strCost, "DROP TABLE tblColorName; UPDATE tblCost SET RunCost=28.5, ConsTax=8, TaxDispFlg=1")

            lp.Run(driver, Sub()
                               Dim main As Form = lp.Start(driver)
                               Assert.Equal(mcstrTitle & " - 初期設定", main.Text)
                               Assert.Equal("サンプル設計事務所", Launcher.Ctl(main, "txtSyoki_0").Text)
                               Assert.Equal("山田", Launcher.Ctl(main, "txtSyoki_1").Text)
                               Assert.True(Launcher.Ctl(main, "panSyoki").Visible)
                               Assert.False(Launcher.Ctl(main, "gboxMenu").Visible)
                               Assert.True(Launcher.Ctl(main, "cmdEULA").Visible)
                               Assert.False(Launcher.Ctl(main, "cmdSP_Init").Visible)
                               ' 28.5 is exact in Single, so comparing after CSng needs no
                               ' tolerance.
                               Assert.Equal(28.5!, CSng(Launcher.Ini("sngRunCost")))
                               Assert.Equal(8S, Launcher.Ini("intTax"))
                               Assert.Equal(1S, Launcher.Ini("intTaxDispFlg"))
                           End Sub)

            ' A start with SYOKI.DAT present shows no message box and no form besides the main
            ' one.
            Assert.Empty(driver.Seen)
            ' The start makes the missing user copy of MethodDB.mdb and the JpgPQ folder even
            ' though neither was seeded.
            Assert.True(File.Exists(Path.Combine(strUser, "MethodDB.mdb")))
            Assert.True(Directory.Exists(lp.Folder("JpgPQ")))
            ' tblColorName is taken from the master into the user's copy.
            Assert.Equal(Launcher.ReadRows(Path.Combine(lp.MdataFolder, "RunCostDB.mdb"), "select * from tblColorName"), Launcher.ReadRows(strCost, "select * from tblColorName"))
        End Using
    End Sub

    '-------------------------------------------------------------------------------
    '  L1: a plain start takes a newer DXF2Vup.dll from the master folder
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L1_Start_UpdatesDllFromMasterFolder()
        ' The copy is chosen by last-write time: the program folder's DLL is made two days old and
        ' the master's one day old, so the master's is the newer and must replace it.
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            Dim strOwn As String = Path.Combine(lp.ProgramFolder, "DXF2Vup.dll")
            Dim strMaster As String = Path.Combine(lp.MdataFolder, "DXF2Vup.dll")

            ' Both files are removed in Finally, so a failed assertion does not leave a DLL
            ' behind.
            Try
                File.WriteAllText(strOwn, "old")
                File.SetLastWriteTime(strOwn, Now.AddDays(-2))
                File.WriteAllText(strMaster, "new")
                File.SetLastWriteTime(strMaster, Now.AddDays(-1))

                ' Only the start is run; the update happens before any button is pressed.
                lp.Run(driver, Sub() lp.Start(driver))

                Assert.Equal("new", File.ReadAllText(strOwn))
            Finally
                File.Delete(strOwn)
                File.Delete(strMaster)
            End Try
        End Using
    End Sub

    '-------------------------------------------------------------------------------
    '  L1: the web links hand their URL to the desktop's opener
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L1_WebLinks_OpenTheirUrl()
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            ' The fake opener is put on PATH before the program runs, so clicking a link writes
            ' the URL to the log instead of opening a browser.
            Dim strLog As String = Opener(lp)
            Dim lstUrl As New List(Of String)

            lp.Run(driver, Sub()
                               Dim main As Form = lp.Start(driver)
                               For Each strName As String In New String() {"lblWeb_0", "lblWeb_1"}
                                   Dim lbl As LinkLabel = DirectCast(Launcher.Ctl(main, strName), LinkLabel)
                                   lstUrl.Add(lbl.Text)
                                   ' The handler is called directly with the first link of the
                                   ' label, as a click on that link would raise it; it must also
                                   ' mark the label as visited.
                                   Launcher.InvokeHandler(main, "LinkLabel1_LinkClicked", lbl, New LinkLabelLinkClickedEventArgs(lbl.Links(0)))
                                   Assert.True(lbl.LinkVisited)
                               Next
                           End Sub)

            ' The labels' own texts are the URLs handed over, so the check is that each text is an
            ' https address and that the log holds exactly these texts.
            Assert.True(lstUrl.All(Function(s) s.StartsWith("https://")))
            ' the two openers run side by side, so their lines may come in either order
            Assert.Equal(lstUrl.OrderBy(Function(s) s), WaitForLines(strLog, 2).OrderBy(Function(s) s))
        End Using
    End Sub

    '-------------------------------------------------------------------------------
    '  L2: 次へ saves the names, makes the user copies and migrates the company DB
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L2_Next_SavesNamesAndMigratesCompanyDb()
        ' Company DB migration: the master's KaisyaDB is copied and its tblKaisyaNew dropped,
        ' leaving only tblKaisya with an extra company 0007. 次へ must then rebuild tblKaisyaNew
        ' from the master's rows plus the old one.
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            Dim strUser As String = lp.Folder("User")
            Dim strKaisya As String = Path.Combine(strUser, "KaisyaDB.mdb")

            ' A company DB of an earlier version: tblKaisya only.
            Directory.CreateDirectory(strUser)
            File.Copy(Path.Combine(lp.MdataFolder, "KaisyaDB.mdb"), strKaisya)
            Launcher.Execute(strKaisya, "DROP TABLE tblKaisyaNew; INSERT INTO tblKaisya (Code, Name_0) VALUES ('0007', '旧会社')")
            ' Storing the current agreement date means 次へ does not show the licence dialog, as the
            ' licence test shows it would otherwise.
            lp.WriteSettings(lp.EulaDate())

            lp.Run(driver, Sub()
                               Dim main As Form = lp.Start(driver)
                               Launcher.Ctl(main, "txtSyoki_0").Text = "サンプル設計事務所"
                               Launcher.Ctl(main, "txtSyoki_1").Text = "山田"
                               Launcher.Click(main, "cmdNext")
                               ' After 次へ the person's name is handed to the link settings under
                               ' the key Parson.
                               Assert.Equal("山田", Launcher.Link("Parson"))
                           End Sub)

            ' SYOKI.DAT is expected to hold the two names twice, four lines in all.
            Assert.Equal(New String() {"サンプル設計事務所", "山田", "サンプル設計事務所", "山田"}, File.ReadAllLines(Path.Combine(strUser, "SYOKI.DAT")))
            Assert.True(File.Exists(Path.Combine(strUser, "MstKanki_E.DAT")))
            ' The master's companies and the old one, with the added columns; the plan name is the company.
            Assert.Equal("0001|サンプル設計事務所|サンプル設計事務所;0007|サンプル設計事務所|サンプル設計事務所",
                         Launcher.ReadRows(strKaisya, "select Code, PlanName_0, PQName_0 from tblKaisyaNew order by Code"))
            Assert.Equal("旧会社", Launcher.ReadRows(strKaisya, "select Name_0 from tblKaisyaNew where Code='0007'"))
            Assert.Equal("1", Launcher.ReadRows(strKaisya, "select count(*) from pragma_table_info('tblKaisyaNew') where name in ('KankiName_0')"))
        End Using
    End Sub

    '-------------------------------------------------------------------------------
    '  L3: the licence agreement: agree after reading to the end, not asked again
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L3_Licence_AgreeAfterReadingToTheEnd_NotAskedAgain()
        ' blnBefore starts True and blnAfter False, so the assertions after the run fail if the
        ' licence dialog is never shown and its handler never runs.
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            Dim blnBefore As Boolean = True
            Dim blnAfter As Boolean = False

            ' The agreement form shows OK_Button and Cancel_Button but hides the view-only cmdOK.
            ' OK must stay disabled until the text has been scrolled to its end.
            driver.Add("frmEULA", Sub(f)
                                      Dim btn As Control = Launcher.Ctl(f, "OK_Button")
                                      Assert.True(btn.Visible)
                                      Assert.False(Launcher.Ctl(f, "cmdOK").Visible)
                                      Assert.Contains("使用許諾", DirectCast(Launcher.Ctl(f, "txtInfo"), RichTextBox).Text)
                                      blnBefore = btn.Enabled
                                      ReadToTheEnd(f)
                                      blnAfter = btn.Enabled
                                      ' If OK is still disabled, Cancel is clicked instead, so the
                                      ' modal dialog closes and the test fails on its assertions
                                      ' rather than hanging.
                                      Launcher.Click(f, If(blnAfter, "OK_Button", "Cancel_Button"))
                                  End Sub)
            lp.Run(driver, Sub()
                               Dim main As Form = lp.Start(driver)
                               Launcher.Click(main, "cmdNext")
                               ' Agreeing stores the current agreement document's date in strEULA.
                               Assert.Equal(lp.EulaDate(), Launcher.Ini("strEULA"))
                               ' Back and on again: the same document is not asked for again.
                               Launcher.Click(main, "cmdExit")
                               Launcher.Click(main, "cmdNext")
                           End Sub)

            Assert.False(blnBefore)
            Assert.True(blnAfter)
            Assert.Equal(New String() {"frmEULA"}, driver.Seen.ToArray())
            ' The agreement date is also written to EFanPlan_10.ini, so it outlives the process.
            Assert.Equal(lp.EulaDate(), Launcher.IniValue(Path.Combine(lp.ProgramFolder, "EFanPlan_10.ini"), "EULA"))
            ' Its temporary copy is gone.
            Assert.Empty(Directory.GetFiles(Path.Combine(lp.Folder("FanTmp"), "tmp_up2")))

            ' Nor at the next start.
            Dim driver2 As New DialogDriver()
            ' A new driver starts with no handlers and an empty record, so any dialog at the
            ' second start shows up in driver2.Seen. With no use-by file, 次へ lands on the expired
            ' panel.
            lp.Run(driver2, Sub()
                                Dim main As Form = lp.Start(driver2)
                                Launcher.Click(main, "cmdNext")
                                Assert.True(Launcher.Ctl(main, "gboxKigen").Visible)
                            End Sub)
            Assert.Empty(driver2.Seen)
        End Using
    End Sub

    '-------------------------------------------------------------------------------
    '  L3: declining closes the program; the view-only dialog from the about button
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L3_Licence_DeclineCloses_ViewOnlyFromButton()
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            ' Starts True so the check only passes if the view-only dialog really ran and hid both
            ' agreement buttons.
            Dim blnModeButtons As Boolean = True

            lp.Run(driver, Sub()
                               Dim main As Form = lp.Start(driver)

                               ' 使用許諾 on the first page: OK only.
                               driver.Add("frmEULA", Sub(f)
                                                         blnModeButtons = Launcher.Ctl(f, "OK_Button").Visible OrElse Launcher.Ctl(f, "Cancel_Button").Visible
                                                         Assert.True(Launcher.Ctl(f, "cmdOK").Visible)
                                                         Launcher.Click(f, "cmdOK")
                                                     End Sub)
                               Launcher.Click(main, "cmdEULA")

                               ' 次へ: the agreement is declined, and the quit question answered Yes.
                               driver.Add("frmEULA", Sub(f) Launcher.Click(f, "Cancel_Button"))
                               ' The driver's answer Yes goes to the quit question that follows
                               ' the declined agreement; after it the main form must be hidden.
                               driver.Answer(DialogResult.Yes)
                               Launcher.Click(main, "cmdNext")
                               ' DoEvents lets the close that the answer starts be processed
                               ' before Visible is read.
                               Application.DoEvents()
                               Assert.False(main.Visible)
                           End Sub)

            Assert.False(blnModeButtons)
            Assert.Equal(New String() {"frmEULA", "frmEULA", "MessageBox:終了します。" & vbCrLf & "よろしいですか？"}, driver.Seen.ToArray())
            ' A declined agreement stores no date in the INI file.
            Assert.Equal("", Launcher.IniValue(Path.Combine(lp.ProgramFolder, "EFanPlan_10.ini"), "EULA"))
        End Using
    End Sub

    '-------------------------------------------------------------------------------
    '  L4: without a use-by file the expired panel shows; the updater is not here
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L4_Expired_PanelUpdateAndSupportLink()
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            Dim strLog As String = Opener(lp)
            Dim strUrl As String = ""

            ' The agreement date is stored up front, so 次へ goes straight to the use-by check,
            ' which fails because no use-by file is shipped.
            lp.WriteSettings(lp.EulaDate())
            lp.Run(driver, Sub()
                               Dim main As Form = lp.Start(driver)
                               Launcher.Click(main, "cmdNext")
                               Assert.Equal(mcstrTitle & " - 処理メニュー", main.Text)
                               Assert.True(Launcher.Ctl(main, "gboxKigen").Visible)
                               Assert.False(Launcher.Ctl(main, "gboxMenu").Visible)
                               Assert.False(Launcher.Ctl(main, "panSyoki").Visible)
                               ' Without a use-by date the label shows a date of all zeros.
                               Assert.Equal("本ソフトウェアの使用期限：0000年00月00日", Launcher.Ctl(main, "lblKigen").Text)

                               ' The updater program is not present, so cmdUpdate reports it
                               ' missing and the main form stays open.
                               Launcher.Click(main, "cmdUpdate")
                               Assert.True(main.Visible)

                               ' lblWeb_2 is the link on the expired panel, and its text is the
                               ' URL handed to the opener.
                               Dim lbl As LinkLabel = DirectCast(Launcher.Ctl(main, "lblWeb_2"), LinkLabel)
                               strUrl = lbl.Text
                               Launcher.InvokeHandler(main, "LinkLabel1_LinkClicked", lbl, New LinkLabelLinkClickedEventArgs(lbl.Links(0)))
                           End Sub)

            Assert.Equal(New String() {"MessageBox:EFanPlanUp00.EXE が見つかりません。" & vbCrLf}, driver.Seen.ToArray())
            Assert.Equal(New String() {strUrl}, WaitForLines(strLog, 1))
            ' The program's own read of the use-by file leaves at most an empty one: still no date.
            Dim fiEco As New FileInfo(Path.Combine(lp.MdataFolder, "MstEcoNew.DAT"))
            ' Reading the use-by file may create it, but only empty: either it does not exist or
            ' its length is zero.
            Assert.True(Not fiEco.Exists OrElse fiEco.Length = 0)
        End Using
    End Sub

    '-------------------------------------------------------------------------------
    '  L5: 終了 writes the settings, read back at the next start
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L5_Quit_WritesSettingsReadAtNextStart()
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            Dim strIni As String = Path.Combine(lp.ProgramFolder, "EFanPlan_10.ini")

            lp.WriteSettings(lp.EulaDate())
            lp.Run(driver, Sub()
                               Dim main As Form = lp.Start(driver)
                               Launcher.Ctl(main, "txtSyoki_0").Text = "サンプル設計事務所"
                               Launcher.Ctl(main, "txtSyoki_1").Text = "山田"
                               ' 次へ then cmdExit (戻る) returns to the first page without a
                               ' question. The second cmdExit is 終了 and asks once, which the
                               ' single message box checked below shows.
                               Launcher.Click(main, "cmdNext")
                               Launcher.Click(main, "cmdExit")
                               ' The form is moved just before quitting, so the saved Left and Top
                               ' show that the position at quit time is written.
                               main.Location = New Drawing.Point(37, 29)
                               driver.Answer(DialogResult.Yes)
                               Launcher.Click(main, "cmdExit")
                               Application.DoEvents()
                               Assert.False(main.Visible)
                           End Sub)

            Assert.Equal(New String() {"MessageBox:終了します。" & vbCrLf & "よろしいですか？"}, driver.Seen.ToArray())
            Assert.Equal("37", Launcher.IniValue(strIni, "Left"))
            Assert.Equal("29", Launcher.IniValue(strIni, "Top"))
            ' Quitting writes the same INI file to the program folder and to
            ' ~/.local/share/EfanPlan, and the two copies must be identical.
            Assert.Equal(File.ReadAllText(strIni), File.ReadAllText(Path.Combine(lp.Home, ".local", "share", "EfanPlan", "EFanPlan_10.ini")))
            ' A normal quit leaves no project number for hand-over.
            Assert.Equal("", Launcher.IniValue(Path.Combine(lp.ProgramFolder, "EFanLink_10.ini"), "KanriNo"))

            Dim driver2 As New DialogDriver()
            lp.Run(driver2, Sub()
                                Dim main As Form = lp.Start(driver2)
                                ' At the next start the position is read back from the INI file
                                ' into lngLeft and lngTop and applied to the form. The names are
                                ' read back from SYOKI.DAT.
                                Assert.Equal(37, Launcher.Ini("lngLeft"))
                                Assert.Equal(29, Launcher.Ini("lngTop"))
                                Assert.Equal(New Drawing.Point(37, 29), main.Location)
                                Assert.Equal("サンプル設計事務所", Launcher.Ctl(main, "txtSyoki_0").Text)
                                Assert.Equal("山田", Launcher.Ctl(main, "txtSyoki_1").Text)
                                Assert.Equal(lp.Folder("Data"), Launcher.Ini("strDataFolder"))
                            End Sub)
        End Using
    End Sub

    '-------------------------------------------------------------------------------
    '  L5: Shift+終了 clears the settings files and quits without saving
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L5_ShiftQuit_ClearsSettingsFiles()
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            Dim strShared As String = Path.Combine(lp.Home, ".local", "share", "EfanPlan")

            ' The layout file is created only so that its removal by Shift+終了 can be checked.
            File.WriteAllText(Path.Combine(lp.ProgramFolder, "FanPlanLayout.ini"), "[Layout]" & vbCrLf)
            lp.Run(driver, Sub()
                               Dim main As Form = lp.Start(driver)
                               driver.Answer(DialogResult.Yes)
                               ' Shift is released in Finally, so a failing click cannot leave it
                               ' held for later clicks.
                               Launcher.HoldShift(True)
                               Try
                                   Launcher.Click(main, "cmdExit")
                               Finally
                                   Launcher.HoldShift(False)
                               End Try
                               Application.DoEvents()
                               Assert.False(main.Visible)
                           End Sub)

            Assert.Single(driver.Seen)
            Assert.StartsWith("MessageBox:", driver.Seen(0))
            ' Only a fragment of the message is checked; the text before it is not fixed by this
            ' test.
            Assert.Contains("用の設定ファイルを クリアして終了します。", driver.Seen(0))
            ' Each of the three settings files must be gone from both the program folder and the
            ' shared folder.
            For Each strFile As String In New String() {"EFanPlan_10.ini", "EFanLink_10.ini", "FanPlanLayout.ini"}
                Assert.False(File.Exists(Path.Combine(lp.ProgramFolder, strFile)), strFile)
                Assert.False(File.Exists(Path.Combine(strShared, strFile)), strFile)
            Next
        End Using
    End Sub

    '-------------------------------------------------------------------------------
    '  L5: 終了 on the menu page asks, writes the settings and quits
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L5_QuitFromMenuPage()
        Using lp As New Launcher()
            Dim driver As New DialogDriver()

            lp.Run(driver, Sub()
                               Dim main As Form = lp.StartAtMenu(driver, "サンプル設計事務所", "山田")
                               ' The moved position must reach the INI file, so quitting from the
                               ' menu page saves the settings as quitting from the first page
                               ' does.
                               main.Location = New Drawing.Point(41, 23)
                               driver.Answer(DialogResult.Yes)
                               ' cmdExit1 is the menu page's own quit button; cmdExit there is 戻る.
                               Launcher.Click(main, "cmdExit1")
                               Application.DoEvents()
                               Assert.False(main.Visible)
                           End Sub)

            Assert.Equal(New String() {"MessageBox:終了します。" & vbCrLf & "よろしいですか？"}, driver.Seen.ToArray())
            Assert.Equal("41", Launcher.IniValue(Path.Combine(lp.ProgramFolder, "EFanPlan_10.ini"), "Left"))
        End Using
    End Sub

    '-------------------------------------------------------------------------------
    '  L5: 戻る from the menu page
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L5_BackFromMenuPage()
        Using lp As New Launcher()
            Dim driver As New DialogDriver()

            lp.Run(driver, Sub()
                               Dim main As Form = lp.StartAtMenu(driver, "サンプル設計事務所", "山田")
                               ' The same cmdExit button reads 戻る on the menu page and 終了 on the
                               ' first page. Going back also resets the link's PhaseNo to 0, a
                               ' Short.
                               Assert.Equal("戻る", Launcher.Ctl(main, "cmdExit").Text)
                               Launcher.Click(main, "cmdExit")
                               Assert.Equal(mcstrTitle & " - 初期設定", main.Text)
                               Assert.True(Launcher.Ctl(main, "panSyoki").Visible)
                               Assert.False(Launcher.Ctl(main, "gboxMenu").Visible)
                               Assert.Equal("終了", Launcher.Ctl(main, "cmdExit").Text)
                               Assert.Equal(0S, Launcher.Link("PhaseNo"))
                           End Sub)

            Assert.Empty(driver.Seen)
        End Using
    End Sub

    '===============================================================================

    ' The licence text read to its end: its scroll bar's thumb pulled to the bottom, as the user does.
    Private Shared Sub ReadToTheEnd(ByVal f As Form)
        ' The form's RichTextBox holds the licence text; its private vscroll field of TextBoxBase
        ' is read through reflection with Launcher.Flags.
        Dim txt As RichTextBox = DirectCast(Launcher.Ctl(f, "txtInfo"), RichTextBox)
        Dim bar As ScrollBar = DirectCast(GetType(TextBoxBase).GetField("vscroll", Launcher.Flags).GetValue(txt), ScrollBar)

        ' The highest value a scroll bar can reach is Maximum − LargeChange + 1, so Maximum 500
        ' and LargeChange 100 give 401. When the text is shorter than a page, for example Maximum
        ' 50 and LargeChange 100, this is −49, and Math.Max raises it to Minimum.
        bar.Value = Math.Max(bar.Minimum, bar.Maximum - bar.LargeChange + 1)
        ' DoEvents lets the dialog process the scroll before the caller reads whether OK is
        ' enabled.
        Application.DoEvents()
    End Sub

    ' A desktop opener (xdg-open) on PATH that notes what it is given. Returns its log.
    Friend Shared Function Opener(ByVal lp As Launcher) As String
        ' The fake xdg-open and its log both live under the launcher's root.
        Dim strBin As String = Path.Combine(lp.Root, "bin")
        Dim strLog As String = Path.Combine(lp.Root, "xdg-open.log")

        Directory.CreateDirectory(strBin)
        ' The script appends its first argument, one line per call, to the log. WaitForLines
        ' counts those lines, one for each URL or file handed over.
        File.WriteAllText(Path.Combine(strBin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & strLog & "'" & vbLf)
        ' chmod is waited for, so the script is executable before the program can start it.
        Process.Start("chmod", "+x '" & Path.Combine(strBin, "xdg-open") & "'").WaitForExit()
        ' The process's PATH is changed for the rest of the run. The StartsWith check keeps
        ' repeated calls from prepending the same folder again.
        If Not Environment.GetEnvironmentVariable("PATH").StartsWith(strBin) Then
            Environment.SetEnvironmentVariable("PATH", strBin & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        End If
        Return strLog
    End Function

    ''' <summary>
    ''' Polls the log every 100 ms until it has at least intCount lines or 30 seconds pass. It then
    ''' returns whatever lines exist, or none if there is no file, so the caller's assertion reports
    ''' a shortfall instead of waiting forever.
    ''' </summary>
    Friend Shared Function WaitForLines(ByVal strLog As String, ByVal intCount As Integer) As String()
        Dim dtEnd As Date = Now.AddSeconds(30)
        Do
            If File.Exists(strLog) AndAlso File.ReadAllLines(strLog).Length >= intCount Then Exit Do
            Threading.Thread.Sleep(100)
        Loop Until Now > dtEnd
        Return If(File.Exists(strLog), File.ReadAllLines(strLog), New String() {})
    End Function

End Class
