Option Strict Off
Option Explicit On

' Jobs L6, L10 and L11 of EFanPlan.exe and the hand-over (LinkExe): recovering an unfinished project at
' the start, print (its phase program is not in this source: the menu stays), the auxiliary job and the
' manuals. The menu page is reached from behind the expiry check (see Launcher.vb).
Public Class MenuTests

    '-------------------------------------------------------------------------------
    '  L6: an unfinished project of the last session is handed to phase 3 again
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L6_RecoverUnfinishedProject()
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            Dim strLog As String = lp.PhaseProgram("EFanPlanPh00.exe")
            Dim blnClosed As Boolean = False

            ' The last session handed K010 over and ended without bringing it back.
            Dim strWork As String = Path.Combine(lp.Folder("Work"), "K010")
            Directory.CreateDirectory(strWork)
            File.Copy(Path.Combine(lp.MdataFolder, "EFanPlanOriginal.mdb"), Path.Combine(strWork, "EFanPlan.mdb"))
            Dim link As Object = Activator.CreateInstance(Launcher.Asm.GetType("EFanPlan.Link", True), True)
            Launcher.SetMember(link, "KanriNo", "K010")
            Launcher.SetMember(link, "JobNo", 1)
            Launcher.SetMember(link, "PhaseNo", 7)
            link.WriteSettings()

            driver.Answer(DialogResult.Yes)
            lp.Run(driver, Sub()
                               Dim main As Form = lp.Start(driver)
                               Launcher.Ctl(main, "txtSyoki_0").Text = "サンプル設計事務所"
                               Launcher.Ctl(main, "txtSyoki_1").Text = "山田"
                               Launcher.Click(main, "cmdNext")
                               Launcher.WaitForFile(strLog)
                               Application.DoEvents()
                               blnClosed = Not main.Visible
                           End Sub)

            ' Asked before the licence and use-by checks (as written).
            Assert.Equal(New String() {"MessageBox:前回処理した物件が正常に終了されていません。" & vbCrLf & "　　管理No= K010" & vbCrLf & "データを復活しますか？",
                                       "MessageBox:物件情報画面を表示します。" & vbCrLf & "必要に応じて データ保存してください。"}, driver.Seen.ToArray())
            Dim strLink As String = Launcher.ReadLog(strLog)
            Assert.Contains("PhaseNo=3" & vbCrLf, strLink)
            Assert.Contains("KanriNo=K010" & vbCrLf, strLink)
            Assert.True(blnClosed)
        End Using
    End Sub

    '-------------------------------------------------------------------------------
    '  L10: print hands over to phase 14, whose program is absent: the menu stays. A modify
    '  afterwards still checks the project's price revision and hands it over. The project holds a
    '  natural inlet with its louver part, as EFanPlanPh04 saves it (its SaveTests P12).
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L10_Print_PhaseProgramAbsent_MenuStays()
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            Dim strLog As String = lp.PhaseProgram("EFanPlanPh00.exe")
            Dim strLinkIni As String = Path.Combine(lp.ProgramFolder, "EFanLink_10.ini")
            Dim strAfterPrint As String = ""
            Dim strMode As String = ""
            Dim blnMenu As Boolean = False

            Dim strDb As String = lp.SaveProject("K020", "印刷邸", "2024/05/01", True)
            Launcher.Execute(strDb, "INSERT INTO tblMituSitei (Revision_id) VALUES (1)")
            Launcher.Execute(strDb, "INSERT INTO tblHinban (RoomID, RoomIDSub, KikiType, Hinban, Daisu) VALUES (1, 0, 0, 'ZN-10A-LW', 1)")
            Launcher.Execute(strDb, "INSERT INTO tblBuzai (RoomID, Syu, HinbanB, HinName, Daisu, Tanka, RoomIDSub, KikiType) VALUES (1, 11, 'ZL-10W', 'ルーバー φ100 白', 1, 1600, 0, 0)")

            driver.Add("frmBukken", Sub(f)
                                        strMode = Launcher.Ctl(f, "lblMode").Text
                                        BukkenTests.Choose(f, "K020")
                                    End Sub)
            driver.Add("frmBukken", Sub(f) BukkenTests.Choose(f, "K020"))
            lp.Run(driver, Sub()
                               Dim main As Form = lp.StartAtMenu(driver, "サンプル設計事務所", "山田")
                               Launcher.Click(main, "cmdSyori_3")
                               blnMenu = main.Visible AndAlso Launcher.Ctl(main, "gboxMenu").Visible
                               strAfterPrint = Launcher.ReadLog(strLinkIni)
                               Launcher.Click(main, "cmdSyori_1")
                               Launcher.WaitForFile(strLog)
                           End Sub)

            Assert.Equal("印    刷", strMode)
            Assert.True(blnMenu)
            Assert.Contains("JobNo=4" & vbCrLf, strAfterPrint)
            Assert.Contains("PhaseNo=14" & vbCrLf, strAfterPrint)
            Assert.Contains("KanriNo=K020" & vbCrLf, strAfterPrint)
            Assert.Equal(New String() {"frmBukken", "frmBukken"}, driver.Seen.ToArray())
            Assert.Contains("JobNo=2" & vbCrLf, Launcher.ReadLog(strLog))
        End Using
    End Sub

    '-------------------------------------------------------------------------------
    '  L11: 補助機能 (phase 15 has no program) and the manuals in the PDF viewer
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L11_AuxiliaryAndManuals()
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            Dim strLog As String = StartTests.Opener(lp)
            Dim strAux As String = ""
            Dim blnMenu As Boolean = False

            lp.Run(driver, Sub()
                               Dim main As Form = lp.StartAtMenu(driver, "サンプル設計事務所", "山田")
                               Launcher.Click(main, "cmdSyori_4")
                               blnMenu = main.Visible AndAlso Launcher.Ctl(main, "gboxMenu").Visible
                               strAux = Launcher.ReadLog(Path.Combine(lp.ProgramFolder, "EFanLink_10.ini"))
                               For Each strName As String In New String() {"cmdHelp_0", "cmdHelp_1", "cmdHelp_2", "cmdHelp_3"}
                                   Launcher.Click(main, strName)
                               Next
                           End Sub)

            Assert.Empty(driver.Seen)
            Assert.True(blnMenu)
            Assert.Contains("PhaseNo=15" & vbCrLf, strAux)
            Dim strManuals() As String = StartTests.WaitForLines(strLog, 4)
            ' the viewers run side by side, so their lines may come in any order
            Dim strNames = strManuals.Select(Function(s) Path.GetFileName(s)).Select(Function(s) If(s.Contains("入門"), s.Substring(s.IndexOf("入門")), s))
            Assert.Equal(New String() {"Manual.Pdf", "入門【ＰＱ計算】.Pdf", "入門【簡易設計】.pdf", "入門【自由設計】.Pdf"}.OrderBy(Function(s) s, StringComparer.Ordinal), strNames.OrderBy(Function(s) s, StringComparer.Ordinal))
            Assert.All(strManuals, Sub(s) Assert.True(File.Exists(s), s))
        End Using
    End Sub

End Class
