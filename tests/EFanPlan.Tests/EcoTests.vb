Option Strict Off
Option Explicit On

Imports System.Text

' Job L12 of EFanPlan.exe: eco mode (Mesc.ctl MESC=119). In frmBukkenNew the order files of the number are
' read from the Notes folder (Notes: kenki_*.csv in Shift_JIS, Salesforce: kenki2_*.csv in UTF-8),
' previewed (client and subject) and the chosen one imported into the new project; 一般ﾓｰﾄﾞに戻す on the
' first page. The menu page is reached from behind the expiry check (see Launcher.vb).
Public Class EcoTests

    '-------------------------------------------------------------------------------
    '  L12: read, preview and import a Notes file
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L12_Eco_ReadPreviewAndImportNotes()
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            Dim strLog As String = lp.PhaseProgram("EFanPlanPh00.exe")
            Dim strEcoIn As String = OrderFiles(lp)
            ' Starts as True and is only set inside the dialog action, so the later Assert.False
            ' also fails if frmBukkenNew never opened.
            Dim blnOkBefore As Boolean = True
            Dim strMes As String = ""
            Dim lstFound As New List(Of String)
            Dim dicPreview As New Dictionary(Of String, String)

            ' The action runs once, from the message loop, when frmBukkenNew is the topmost modal
            ' form. It ends with cmdOK, so the import goes on to start the phase program.
            driver.Add("frmBukkenNew", Sub(f)
                                           Dim grid As Object = Launcher.Ctl(f, "flexNotes")
                                           Dim intNotes As Integer = 0
                                           blnOkBefore = Launcher.Ctl(f, "cmdOK").Enabled
                                           ' The number must be typed before cmdNots. The folder
                                           ' also holds kenki_ECO0002.csv, so the grid listing
                                           ' only ECO0001 rows shows that files are matched by
                                           ' this number.
                                           Launcher.Ctl(f, "txtKanriNo").Text = "ECO0001"
                                           Launcher.Click(f, "cmdNots")
                                           strMes = Launcher.Ctl(f, "lblNotsMes").Text
                                           ' Row 0 is the header, so data rows start at 1. Column
                                           ' 0 holds the number and column 1 holds the source
                                           ' label.
                                           For i As Integer = 1 To grid.Rows.Count - 1
                                               lstFound.Add(CStr(grid.Item(i, 0)) & "|" & CStr(grid.Item(i, 1)))
                                               ' Setting Row updates the preview labels. The
                                               ' preview is stored as client|subject, read from
                                               ' lblNots_1 and then lblNots_0.
                                               grid.Row = i
                                               dicPreview(CStr(grid.Item(i, 1))) = Launcher.Ctl(f, "lblNots_1").Text & "|" & Launcher.Ctl(f, "lblNots_0").Text
                                               If CStr(grid.Item(i, 1)) = "Notes" Then intNotes = i
                                           Next
                                           ' The loop leaves the last row selected, so the Notes
                                           ' row is chosen again before OK. If no Notes row was
                                           ' found, intNotes stays 0 and the header row is
                                           ' selected.
                                           grid.Row = intNotes
                                           Launcher.Click(f, "cmdOK")
                                       End Sub)
            ' The body runs on Launcher.Run's STA thread. cmdSyori_0 opens frmBukkenNew modally,
            ' and WaitForFile keeps pumping messages until the phase-program script writes its
            ' log.
            lp.Run(driver, Sub()
                               Dim main As Form = lp.StartAtMenu(driver, "サンプル設計事務所", "山田")
                               Launcher.Click(main, "cmdSyori_0")
                               Launcher.WaitForFile(strLog)
                           End Sub)

            ' Exactly one dialog was seen, so the read and import raised no message box.
            Assert.Equal(New String() {"frmBukkenNew"}, driver.Seen.ToArray())
            Assert.False(blnOkBefore)
            Assert.Equal("情報は無事読みこめました。", strMes)
            ' Sorted, because the test does not rely on the grid's row order.
            Assert.Equal(New String() {"ECO0001|Notes", "ECO0001|Salesforce"}, lstFound.OrderBy(Function(s) s).ToArray())
            Assert.Equal("株式会社サンプル工務店|サンプル邸新築工事", dicPreview("Notes"))
            Assert.Equal("SF株式会社サンプル|セールスフォース邸", dicPreview("Salesforce"))

            Dim strDb As String = Path.Combine(lp.Folder("Work"), "ECO0001", "EFanPlan.mdb")
            ' These values are read from record 0. Field 58 loses its bracketed part. Field 31
            ' "50Hz" gives PowerSourceCode 0, and field 43 gives VentilationCountCode 1. Fields 35
            ' to 38 give the four areas, including the "0" in field 38.
            Assert.Equal("ECO0001|山田太郎|サンプル邸新築工事|0|1|10.5|60.25|40|0",
                         Launcher.ReadRows(strDb, "select KanriNo, Person, Kenmei, PowerSourceCode, VentilationCountCode, Area1F, Area2F, Area3F, AreaB1F from tblBukken"))
            ' Fields 1, 2 and 29 of the first line land in the same-numbered columns of tblNots01.
            Assert.Equal("ECO0001|株式会社サンプル工務店|サンプル邸新築工事", Launcher.ReadRows(strDb, "select Field01, Field02, Field29 from tblNots01"))
            ' The "true" and "false" text in fields 10 and 11 of the second line is stored as 1
            ' and 0.
            Assert.Equal("1|0", Launcher.ReadRows(strDb, "select Field10, Field11 from tblNots02"))
            ' RecNo 1 comes from fields 1 and 2 of the third line, and RecNo 2 from the fifth
            ' line.
            Assert.Equal("1|依頼先名|鈴木;2|設計データ|設計者", Launcher.ReadRows(strDb, "select RecNo, Field01, Field02 from tblNots022 order by RecNo"))
            ' Contacts from the client record (row 2); Aite cut to 50 Shift_JIS bytes.
            Assert.Equal("依頼先名 鈴木|営業課 高橋|06-1234-5678", Launcher.ReadRows(strDb, "select Aite_New, Tan, Tel from tblNots03 where RecNo=1"))
            ' Worked number: 依頼先名 is 8 Shift_JIS bytes, the space is 1 and 鈴木 is 4, so 13 bytes
            ' are followed by 37 padding spaces, giving 50 bytes in all.
            Assert.Equal("依頼先名 鈴木" & Space(37), Launcher.ReadRows(strDb, "select Aite from tblNots03 where RecNo=1"))
            ' Fields 1 to 3 of the eighth line go to tblNots08.
            Assert.Equal("1|WEB|CheckList|CADName", Launcher.ReadRows(strDb, "select RecNo, Field01, Dummy_1, Dummy_2 from tblNots08"))
            ' Fields 4 and 5 of the eighth line go to tblBukken3. CSV_UTF8 is 0 because the chosen
            ' file is the Shift_JIS one.
            Assert.Equal("x|y|0", Launcher.ReadRows(strDb, "select WebHouse_N1, WebHouse_N2, CSV_UTF8 from tblBukken3"))
            Dim strLink As String = Launcher.ReadLog(strLog)
            ' The trailing vbCrLf makes this an exact value match, not a prefix match.
            Assert.Contains("KanriNo=ECO0001" & vbCrLf, strLink)
            Assert.Contains("PhaseNo=3" & vbCrLf, strLink)
        End Using
    End Sub

    '-------------------------------------------------------------------------------
    '  L12: import a Salesforce (UTF-8) file
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L12_Eco_ImportSalesforce()
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            Dim strLog As String = lp.PhaseProgram("EFanPlanPh00.exe")

            ' Only the files and Mesc.ctl are needed here, so the returned folder is ignored.
            OrderFiles(lp)
            driver.Add("frmBukkenNew", Sub(f)
                                           Dim grid As Object = Launcher.Ctl(f, "flexNotes")
                                           Launcher.Ctl(f, "txtKanriNo").Text = "ECO0001"
                                           Launcher.Click(f, "cmdNots")
                                           For i As Integer = 1 To grid.Rows.Count - 1
                                               ' Only the label decides the row. The UTF-8 file
                                               ' differs from the Notes one in fields 2 and 29,
                                               ' which the assertions below check.
                                               If CStr(grid.Item(i, 1)) = "Salesforce" Then grid.Row = i
                                           Next
                                           Launcher.Click(f, "cmdOK")
                                       End Sub)
            lp.Run(driver, Sub()
                               Dim main As Form = lp.StartAtMenu(driver, "サンプル設計事務所", "山田")
                               Launcher.Click(main, "cmdSyori_0")
                               Launcher.WaitForFile(strLog)
                           End Sub)

            Dim strDb As String = Path.Combine(lp.Folder("Work"), "ECO0001", "EFanPlan.mdb")
            Assert.Equal("ECO0001|セールスフォース邸", Launcher.ReadRows(strDb, "select KanriNo, Kenmei from tblBukken"))
            Assert.Equal("SF株式会社サンプル", Launcher.ReadRows(strDb, "select Field02 from tblNots01"))
            ' A value of 1 marks the import as coming from the UTF-8 file.
            Assert.Equal("1", Launcher.ReadRows(strDb, "select CSV_UTF8 from tblBukken3"))
        End Using
    End Sub

    '-------------------------------------------------------------------------------
    '  L12: a Notes file with an empty first field and a one-character person name
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L12_Eco_ImportNotesEmptyNumberShortPerson()
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            Dim strLog As String = lp.PhaseProgram("EFanPlanPh00.exe")

            ' Field 1 of the Notes file's first line is blanked and field 58 is given one
            ' character. The file name still carries the number, so it is still listed.
            OrderFiles(lp, New Dictionary(Of Integer, String) From {{1, ""}, {58, "林"}})
            driver.Add("frmBukkenNew", Sub(f)
                                           Dim grid As Object = Launcher.Ctl(f, "flexNotes")
                                           Launcher.Ctl(f, "txtKanriNo").Text = "ECO0001"
                                           Launcher.Click(f, "cmdNots")
                                           For i As Integer = 1 To grid.Rows.Count - 1
                                               If CStr(grid.Item(i, 1)) = "Notes" Then grid.Row = i
                                           Next
                                           Launcher.Click(f, "cmdOK")
                                       End Sub)
            lp.Run(driver, Sub()
                               Dim main As Form = lp.StartAtMenu(driver, "サンプル設計事務所", "山田")
                               Launcher.Click(main, "cmdSyori_0")
                               Launcher.WaitForFile(strLog)
                           End Sub)

            Dim strDb As String = Path.Combine(lp.Folder("Work"), "ECO0001", "EFanPlan.mdb")
            ' KanriNo is ECO0001 even with field 1 empty, and the one-character person name is
            ' kept whole.
            Assert.Equal("ECO0001|林|サンプル邸新築工事|0|1", Launcher.ReadRows(strDb, "select KanriNo, Person, Kenmei, PowerSourceCode, VentilationCountCode from tblBukken"))
            Assert.Contains("KanriNo=ECO0001" & vbCrLf, Launcher.ReadLog(strLog))
        End Using
    End Sub

    '-------------------------------------------------------------------------------
    '  L12: 一般ﾓｰﾄﾞに戻す: the SP master and Mesc.ctl go, the button hides
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub L12_Eco_BackToGeneralMode()
        Using lp As New Launcher()
            Dim driver As New DialogDriver()
            Dim blnShown As Boolean = False
            Dim blnAfter As Boolean = True

            ' OrderFiles writes Mesc.ctl with mode 119, so the program starts in eco mode
            ' (intEcoMode 1).
            OrderFiles(lp)
            ' Without this queued answer, the driver would reply No, because the confirmation text
            ' contains "？".
            driver.Answer(DialogResult.Yes)
            lp.Run(driver, Sub()
                               ' Start rather than StartAtMenu, because the button is on the first
                               ' page.
                               Dim main As Form = lp.Start(driver)
                               Assert.Equal(1S, Launcher.Ini("intEcoMode"))
                               blnShown = Launcher.Ctl(main, "cmdSP_Init").Visible
                               Launcher.Click(main, "cmdSP_Init")
                               blnAfter = Launcher.Ctl(main, "cmdSP_Init").Visible
                               Assert.Equal(0S, Launcher.Ini("intEcoMode"))
                           End Sub)

            Assert.True(blnShown)
            Assert.False(blnAfter)
            Assert.Equal(New String() {"MessageBox:一般モードに戻します。" & vbCrLf & vbCrLf & "よろしいですか？"}, driver.Seen.ToArray())
            Assert.False(File.Exists(Path.Combine(lp.MdataFolder, "MstHinAutoSP.mdb")))
            Assert.False(File.Exists(Path.Combine(lp.ProgramFolder, "Mesc.ctl")))
            ' Only the SP master is removed; the PES master stays.
            Assert.True(File.Exists(Path.Combine(lp.MdataFolder, "MstHinAutoPES.mdb")))
        End Using
    End Sub

    '===============================================================================

    ' Eco mode 119 with the order files of ECO0001 (Notes and Salesforce) and another number's file;
    ' dicNotes replaces fields of the first record in the Notes file of ECO0001. Returns the folder.
    Private Shared Function OrderFiles(ByVal lp As Launcher, Optional ByVal dicNotes As Dictionary(Of Integer, String) = Nothing) As String
        ' Under Root, so the folder is deleted with the launcher on Dispose.
        Dim strEcoIn As String = Path.Combine(lp.Root, "EcoIn")
        ' The first line has 76 fields, and every key not listed is written as an empty field.
        Dim r0 As New Dictionary(Of Integer, String) From {{1, "ECO0001"}, {2, "株式会社サンプル工務店"}, {3, "設計部"}, {4, "佐藤一郎"}, {5, "03-1111-2222"},
            {6, "03-1111-3333"}, {8, "東京都千代田区1-1"}, {10, "田中様"}, {29, "サンプル邸新築工事"}, {31, "50Hz"}, {35, "10.5"}, {36, "60.25"}, {37, "40"},
            {38, "0"}, {43, "0.5回/ｈ"}, {58, "山田太郎(営業部)"}}
        Dim r1 As New Dictionary(Of Integer, String) From {{1, "ECO0001"}, {2, "二行目"}, {10, "true"}, {11, "false"}}
        Dim r2 As New Dictionary(Of Integer, String) From {{1, "依頼先名"}, {2, "鈴木"}, {3, "営業課 高橋"}, {4, "06-1234-5678"}, {5, "06-1234-9999"}, {8, "大阪府大阪市2-2"}}
        Dim r4 As New Dictionary(Of Integer, String) From {{1, "設計データ"}, {2, "設計者"}}
        Dim r7 As New Dictionary(Of Integer, String) From {{1, "WEB"}, {2, "CheckList"}, {3, "CADName"}, {4, "x"}, {5, "y"}}
        Dim empty As New Dictionary(Of Integer, String)

        Directory.CreateDirectory(strEcoIn)
        ' A copy, so that dicNotes overrides reach only the Notes file. The Salesforce and ECO0002
        ' files are built from r0 itself.
        Dim r0Notes As New Dictionary(Of Integer, String)(r0)
        If dicNotes IsNot Nothing Then
            For Each kv As KeyValuePair(Of Integer, String) In dicNotes
                r0Notes(kv.Key) = kv.Value
            Next
        End If
        ' Code page 932 is Shift_JIS.
        File.WriteAllText(Path.Combine(strEcoIn, "kenki_ECO0001.csv"), OrderText(r0Notes, r1, r2, empty, r4, empty, empty, r7), Encoding.GetEncoding(932))
        ' r0 is changed only after the Notes file is written, so the UTF-8 file differs in fields
        ' 2 and 29 alone.
        r0(2) = "SF株式会社サンプル"
        r0(29) = "セールスフォース邸"
        ' UTF-8 without a byte order mark.
        File.WriteAllText(Path.Combine(strEcoIn, "kenki2_ECO0001.csv"), OrderText(r0, r1, r2, empty, r4, empty, empty, r7), New UTF8Encoding(False))
        ' A Shift_JIS file for another number, with the same contents otherwise. It must not show
        ' in the grid for ECO0001.
        r0(1) = "ECO0002"
        File.WriteAllText(Path.Combine(strEcoIn, "kenki_ECO0002.csv"), OrderText(r0, r1, r2, empty, r4, empty, empty, r7), Encoding.GetEncoding(932))
        lp.WriteMesc("119", strEcoIn)
        Return strEcoIn
    End Function

    ' An order file: one line per record, every field quoted; the record widths are those of the
    ' tables the lines go to (76, 120, 54, -, 54, -, -, 5).
    Private Shared Function OrderText(ParamArray records() As Dictionary(Of Integer, String)) As String
        ' Widths by record position. Positions 3, 5 and 6 are empty filler records of five fields,
        ' and so is the eighth line's width. More than eight records would run past this array.
        Dim intWidth() As Integer = {76, 120, 54, 5, 54, 5, 5, 5}
        Dim sb As New StringBuilder

        For i As Integer = 0 To records.Length - 1
            Dim rec As Dictionary(Of Integer, String) = records(i)
            ' Keys 1 through the width are written in order, each quoted. A key above the width is
            ' dropped, and an empty record at width 5 becomes five quoted empty strings.
            sb.Append(String.Join(",", Enumerable.Range(1, intWidth(i)).Select(Function(n) """" & If(rec.ContainsKey(n), rec(n), "") & """")))
            sb.Append(vbCrLf)
        Next
        Return sb.ToString()
    End Function

End Class
