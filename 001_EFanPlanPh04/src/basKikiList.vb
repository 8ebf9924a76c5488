' Builds the equipment settings list workbook from the rows of frmMain.flexSelect, starting from
' the KankiMituE.xls template in the master folder. PrintKikiList prepares the target file and
' opens it in Excel through the shared xlsApp, xlsBook and xlsSheet objects, then calls
' KikiList_Print to fill the sheet. Depending on strTarget and L_W.AllPrintSw, the workbook is
' then saved as a file, previewed, printed, or saved in place for a batch run. Sheets whose names
' start with "B" are removed before output, and any temporary work file is deleted afterwards.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Module basKikiList
    ''' <summary>
    ''' strTarget selects the output: "Excel" saves the book under the job's Doc folder, "PREVIEW"
    ''' shows a print preview, and any other value prints. The cursor is reset to default on every
    ''' exit path.
    ''' </summary>
    Public Sub PrintKikiList(ByRef strTarget As String)

        Dim iLoop1 As Short
        Dim maxsheet As Short
        Dim iTmp As Short
        Dim stTmp As String
        Dim stTmp2 As String
        Dim stMstaFolder As String = ""
        Dim stFile2 As String = ""
        Dim stFile As String
        Dim stPath As String
        Dim stWorkFolder As String
        Dim teian As Integer
        Dim stTmpLen() As String = New String() {}
        Dim stTmpName As String
        Dim stTmpShell As String

        On Error GoTo ErrPrintKikiList

        frmMain.Cursor = Cursors.WaitCursor
        ' A grid with exactly four rows is treated as having no equipment data, so nothing is
        ' opened.
        If frmMain.flexSelect.Rows.Count = 4 Then
            stTmp = "機器データがありません。"
            MsgBox(stTmp, MsgBoxStyle.OkOnly, "機器設定一覧表")
            frmMain.Cursor = Cursors.Default
            Exit Sub
        End If

        ' With AllPrintSw = 2 the sheet is written into the existing book named by L_W.BookName.
        ' The template copy, sheet removal and printing are skipped.
        If L_W.AllPrintSw = 2 Then
            stTmp2 = getNots08()
            stWorkFolder = gIni.strWorkFolder & "\" & Trim(L_W.KanriNo)
            gstrBookName = stWorkFolder & "\Doc\" & Trim(L_W.KanriNo) & "(" & stTmp2 & ").XLS"
            gstrBookNameSave = stWorkFolder & "\Doc\" & Trim(L_W.KanriNo) & "(" & stTmp2 & ").XLS"
            gstrBookName = L_W.BookName
            stMstaFolder = gIni.strMstaFolder
            stFile2 = "KankiMituE.xls"
            GoTo KikiList_Cont2
        End If

        stMstaFolder = gIni.strMstaFolder
        ' Excel output goes to a named file in the Doc subfolder, which is created on demand.
        ' Preview and print use a Work.XLS file directly in the job folder, and that file is
        ' deleted at the end.
        If strTarget = "Excel" Then
            stWorkFolder = gIni.strWorkFolder & "\" & Trim(L_W.KanriNo)
            If Not My.Computer.FileSystem.DirectoryExists(stWorkFolder & "\Doc") Then
                My.Computer.FileSystem.CreateDirectory(stWorkFolder & "\Doc")
            End If
            gstrBookName = stWorkFolder & "\Doc\" & Trim(L_W.KanriNo) & "機器設定一覧.XLS"
            gstrBookNameSave = stWorkFolder & "\Doc\" & Trim(L_W.KanriNo) & "機器設定一覧.XLS"
        Else
            stWorkFolder = gIni.strWorkFolder & "\" & Trim(L_W.KanriNo)
            gstrBookName = stWorkFolder & "\" & Trim(L_W.KanriNo) & "Work.XLS"
            gstrBookNameSave = stWorkFolder & "\" & Trim(L_W.KanriNo) & "Work.XLS"
        End If
        stFile2 = "KankiMituE.xls"

        If Not My.Computer.FileSystem.FileExists(stMstaFolder & "\" & stFile2) Then
            stTmp = "ファイルが見つかりません。" & vbCrLf & "  フォルダ：" & stMstaFolder & vbCrLf & "  ファイル：" & stFile2
            MsgBox(stTmp, MsgBoxStyle.OkOnly, "機器設定一覧表")
            frmMain.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Any earlier output is removed first, ignoring errors. The copy below overwrites anyway,
        ' so a locked old file surfaces as a copy failure.
        If My.Computer.FileSystem.FileExists(gstrBookName) Then
            On Error Resume Next
            My.Computer.FileSystem.DeleteFile(gstrBookName)
            On Error GoTo 0
        End If

        On Error Resume Next
        My.Computer.FileSystem.CopyFile(stMstaFolder & "\" & stFile2, gstrBookName, True)
        If Err.Number Then
            stTmp = "ファイルが作成できません。" & vbCrLf & "  ファイル：" & gstrBookName
            MsgBox(stTmp, MsgBoxStyle.Critical, "機器設定一覧表")
            frmMain.Cursor = Cursors.Default
            Exit Sub
        End If
        On Error GoTo 0

KikiList_Cont2:
        '----
        On Error Resume Next
        ' When Excel_App_Open returns False, the routine simply returns.
        If (Excel_App_Open(frmMain, "機器設定一覧表") = False) Then
            Exit Sub
        End If

        ' This loop tries to open the book at most twice. On the first failure teian becomes 1, a
        ' fresh template copy is placed in the tmp_up2 folder under the temp folder, and
        ' gstrBookName is repointed there. A second failure leaves the loop with Err still set.
        While True
            On Error Resume Next
            xlsBook = xlsApp.Workbooks.Open(FileName:=gstrBookName)
            If (Err.Number <> 0) Then
                If (teian = 0) Then
                    teian = 1
                    stPath = gIni.strTmpFolderV3 & "\tmp_up2"
                    On Error Resume Next
                    '   Temp\tmp_up
                    If Not My.Computer.FileSystem.DirectoryExists(gIni.strTmpFolderV3) Then
                        My.Computer.FileSystem.CreateDirectory(gIni.strTmpFolderV3)
                    End If
                    '   Temp\tmp_up2
                    If Not My.Computer.FileSystem.DirectoryExists(stPath) Then
                        My.Computer.FileSystem.CreateDirectory(stPath)
                    End If
                    On Error GoTo 0
                    gstrBookName = stPath & "\" & Trim(L_W.KanriNo) & "機器設定一覧.XLS"
                    My.Computer.FileSystem.CopyFile(stMstaFolder & "\" & stFile2, gstrBookName, True)
                    ' The error is cleared so that only the retry's own open result decides the
                    ' check after the loop.
                    Err.Number = 0
                Else
                    Exit While
                End If
            Else
                Exit While
            End If
        End While
        ' Err is non-zero here only when the open in the temporary folder also failed. In that
        ' case Excel is quit without a workbook to close.
        If (Err.Number) Then
            stTmp = "ExcelﾌｧｲﾙがOpenできません。" & vbCrLf & "  （" & gstrBookName & "）" & vbCrLf & "  処理を終了します。"
            MsgBox(stTmp, MsgBoxStyle.Critical, "機器設定一覧表")
            frmMain.Cursor = Cursors.Default
            On Error GoTo 0
            xlsApp.Quit()
            xlsApp = Nothing
            Exit Sub
        End If
        On Error GoTo 0

        gintSheetCnt = xlsBook.WorkSheets.Count

        frmMain.Cursor = Cursors.WaitCursor

        ' KikiList_Print returns False if the sheet could not be opened or if an error was not
        ' resumed. The book is closed without saving and Excel is quit.
        If (KikiList_Print() = False) Then
            xlsSheet = Nothing
            xlsBook.Close()
            xlsBook = Nothing
            xlsApp.Quit()
            xlsApp = Nothing
            frmMain.Cursor = Cursors.Default
            Exit Sub
        End If

        ' In batch mode the filled book is saved in place and Excel is shut down before
        ' ProcessCheck runs. Cleanup errors are ignored.
        If L_W.AllPrintSw = 2 Then
            xlsBook.Save()
            On Error Resume Next
            xlsBook.Close()
            xlsBook = Nothing
            xlsApp.Quit()
            xlsApp = Nothing

            ProcessCheck()
            On Error GoTo 0

            frmMain.Cursor = Cursors.Default
            Exit Sub
        End If
        ' This suppresses Excel's confirmation prompts, so the sheet deletions below run without
        ' asking.
        xlsApp.DisplayAlerts = False '上書き時の問い合わせを抑止

        maxsheet = xlsBook.WorkSheets.Count
        ' Each sheet whose name starts with "B" according to AnsiLeftB is deleted, and this
        ' includes the sheet KikiList_Print just filled. maxsheet is not reduced, so after a
        ' deletion the index eventually passes the last sheet. The resulting error then ends the
        ' loop through the Exit For.
        For iLoop1 = 1 To maxsheet
            On Error Resume Next
            xlsSheet = xlsBook.WorkSheets(iLoop1)
            If (Err.Number <> 0) Then
                On Error GoTo ErrPrintKikiList
                Exit For
            End If
            On Error GoTo ErrPrintKikiList

            xlsSheet.Activate()

            If AnsiLeftB(xlsSheet.Name, 1) = "B" Then
                xlsSheet.Delete()
                ' After a delete, the following sheets shift down by one place, so the same index
                ' is checked again. With sheets A, B1, B2, C, deleting B1 at index 2 moves B2 into
                ' index 2, and B2 is then deleted as well.
                iLoop1 = iLoop1 - 1
            End If
        Next
        On Error Resume Next
        ' Whatever sheets remain, the first one is made active so that output starts there.
        iTmp = xlsBook.WorkSheets.Count

        If (iTmp > 0) Then
            xlsSheet = xlsBook.WorkSheets(1)
            xlsSheet.Activate()
        End If
        On Error GoTo 0
        ' Preview and print act on every worksheet of the first open workbook. Excel is made
        ' visible so the preview window can be seen, and errors are ignored.
        If (strTarget <> "Excel") Then
            xlsBook = xlsApp.Workbooks(1)
            xlsBook.WorkSheets(1).Select()
            xlsBook.Application.Visible = True

            On Error Resume Next
            If (strTarget = "PREVIEW") Then
                xlsApp.Workbooks(1).WorkSheets.PrintPreview()
            Else
                xlsApp.Workbooks(1).WorkSheets.printout(Preview:=False)
            End If
            On Error GoTo 0
        End If

        If (strTarget = "Excel") Then
            xlsBook.Save()
        End If
        If (Not xlsSheet Is Nothing) Then
            xlsSheet = Nothing
        End If
        xlsBook.Close()
        xlsBook = Nothing
        xlsApp.Quit()
        xlsApp = Nothing
        frmMain.Cursor = Cursors.Default
        '------------------------------------------------------------------------

        If (strTarget = "Excel") Then  'Excelはここまで
            MsgBox("Excel出力が終了しました", MsgBoxStyle.OkOnly, "機器設定一覧表")
            ' The output file is offered for opening only when intEcoMode is 0 or 1.
            If (gIni.intEcoMode = 1 Or gIni.intEcoMode = 0) Then
                If MsgBox("Excelを起動して、出力ﾌｧｲﾙを開きますか？" & vbCrLf, MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "機器設定一覧表") = MsgBoxResult.Yes Then
                    stFile = gstrBookName
                    stFile = """" & stFile & """"
                    iTmp = SplitStringByDelimiter(stFile, stTmpLen, "\")
                    stTmpName = StrConv(stTmpLen(iTmp - 1), VbStrConv.Uppercase)
                    iTmp = SplitStringByDelimiter(stTmpName, stTmpLen, ".")
                    stTmp2 = StrConv(stTmpLen(iTmp - 1), VbStrConv.Uppercase)
                    Dim stringBuilder As System.Text.StringBuilder = New System.Text.StringBuilder(255)
                    ' FindExecutable looks up the program associated with the file. A return value
                    ' above 32 means success, and that program is then launched with the quoted
                    ' path.
                    If (FindExecutable(stFile, vbNullString, stringBuilder) > 32) Then
                        stTmpShell = stringBuilder.ToString()
                        stFile = gstrBookName
                        stFile = """" & stFile & """"
                        Shell(stTmpShell & " " & stFile, 1)
                    End If
                End If
            End If
            ' After a fallback open, the filled file sits in the temporary folder, so it is copied
            ' to the intended Doc path. A failed copy is reported.
            If (teian = 1) Then
                On Error Resume Next
                My.Computer.FileSystem.CopyFile(gstrBookName, gstrBookNameSave, True)
                If Err.Number Then
                    stTmp = "ファイルが作成できません。" & vbCrLf & "  ファイル：" & gstrBookNameSave
                    MsgBox(stTmp, MsgBoxStyle.Critical, "機器設定一覧表")
                End If
                On Error GoTo 0
            End If
            Exit Sub
        End If

        ' For preview and print the work file has no further use. Both branches delete it and
        ' ignore errors.
        If gIni.intEcoMode = 1 And strTarget = "PRINTER" Then
            If L_W.AllPrintSw = 1 Then
            Else
            End If
            On Error Resume Next
            My.Computer.FileSystem.DeleteFile(gstrBookName)
            On Error GoTo 0
        Else
            On Error Resume Next
            My.Computer.FileSystem.DeleteFile(gstrBookName)
            On Error GoTo 0
        End If


        Exit Sub

' Any untrapped error reports its number and text. The book is closed without saving and Excel is
' quit, each only if it exists.
ErrPrintKikiList:
        stTmp = "PrintKikiList ERR=" & Format(Err.Number) & vbCrLf & ErrorToString(Err.Number)
        MsgBox(stTmp, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        xlsSheet = Nothing
        If Not xlsBook Is Nothing Then
            xlsBook.Close(False)
        End If
        xlsBook = Nothing
        If Not xlsApp Is Nothing Then
            xlsApp.Quit()
        End If
        xlsApp = Nothing
        frmMain.Cursor = Cursors.Default
        On Error GoTo 0
        Exit Sub
    End Sub
    '********************************************************************************
    '*  機　能     : 明細データ設定
    '*  返　値     : True=正常終了
    '********************************************************************************
    Function KikiList_Print() As Object
        Dim i As Short
        Dim j As Short
        Dim strTmp As String
        Dim strTmp2 As String
        '-------------------------------------------------------------------------------
        Dim flexTarget As C1FlexGrid = frmMain.flexSelect

        On Error GoTo KikiList_err
        ' Starts as False and becomes True only after all rows and borders are written. An error
        ' that ErrMsg declines to resume returns False.
        KikiList_Print = False

        ' ExSheetOpen2 sets xlsSheet to the sheet to be filled. If it returns False, this function
        ' returns False.
        If (ExSheetOpen2("B常時換気", "常時換気機器設定一覧", "B常時換気") = False) Then
            Exit Function
        End If
        ' Rows 1 to 4 form the header: the version number, a title, the current date, the job
        ' number, the subject and the frequency.
        xlsSheet.cells(1, 1) = Trim(L_W.VerNo)
        xlsSheet.cells(2, 1) = "常　時　換　気　機　器　設　定　一　覧　表"
        xlsSheet.cells(3, 10) = Format(Now(), "yyyy年MM月dd日")
        xlsSheet.cells(3, 1) = "管理No：" & Trim(L_W.KanriNo)
        xlsSheet.cells(4, 1) = "件　名：" & Trim(L_W.Kenmei)
        xlsSheet.cells(4, 10) = CInt(L_W.Hz) & "Hz"
        ' Grid rows from index 3 onward are written to sheet rows from 6 onward, one to one. j
        ' always points to the next free sheet row.
        j = 6
        For i = 3 To flexTarget.Rows.Count - 1
            ' Every data row after the first gets border 3 set across columns A to J.
            If (j > 6) Then
                strTmp = "A" & Trim(Str(j)) & ":J" & Trim(Str(j))
                xlsSheet.range(strTmp).borders(3S).LineStyle = 1S
            End If

            xlsSheet.cells(j, 1) = flexTarget(i, 1)
            xlsSheet.cells(j, 2) = flexTarget(i, 2)
            xlsSheet.cells(j, 3) = flexTarget(i, 20)
            ' Column D receives the part number as returned by GetHinban_P, not the raw grid
            ' value.
            strTmp = flexTarget(i, SelectTextMatrixIndex.gcintSelectIdx_Hinban)
            strTmp2 = GetHinban_P(strTmp)
            flexTarget(i, SelectTextMatrixIndex.gcintSelectIdx_Hinban) = strTmp
            xlsSheet.cells(j, 4) = strTmp2
            If CIntSafty(flexTarget(i, SelectTextMatrixIndex.gcintSelectIdx_Daisu)) > 0 Then
                xlsSheet.cells(j, 5) = flexTarget(i, 24)  '台数
            End If
            xlsSheet.cells(j, 6) = flexTarget(i, 26) '台数B2
            If CIntSafty(flexTarget(i, SelectTextMatrixIndex.gcintSelectIdx_DaisuB1)) > 0 Then
                xlsSheet.cells(j, 7) = flexTarget(i, 27)  '台数
            End If
            xlsSheet.cells(j, 8) = flexTarget(i, 30) '台数B2
            If CIntSafty(flexTarget(i, SelectTextMatrixIndex.gcintSelectIdx_DaisuB2)) > 0 Then
                xlsSheet.cells(j, 9) = flexTarget(i, 31)  '台数
            End If
            xlsSheet.cells(j, 10) = flexTarget(i, 43)
            j = j + 1
        Next
        ' The row just past the data gets borders 3 and 4, and the block A6:J(j) gets borders 1
        ' and 2. For example, a grid with six rows writes grid rows 3 to 5 into sheet rows 6 to 8.
        ' That leaves j = 9, so the borders cover A9:J9 and A6:J9.
        strTmp = "A" & Trim(Str(j)) & ":J" & Trim(Str(j))
        xlsSheet.range(strTmp).borders(3S).LineStyle = 1S
        strTmp = "A" & Trim(Str(j)) & ":J" & Trim(Str(j))
        xlsSheet.range(strTmp).borders(4S).LineStyle = 1S

        strTmp = "A6:J" & Trim(Str(j))
        xlsSheet.range(strTmp).borders(1S).LineStyle = 1S
        strTmp = "A6:J" & Trim(Str(j))
        xlsSheet.range(strTmp).borders(2S).LineStyle = 1S
        '-------------------------------------------------------------------------------
        KikiList_Print = True
        ' xlsSheet is released here, and the caller later reassigns it to walk the sheets.
        xlsSheet = Nothing
        On Error GoTo 0
        Exit Function

KikiList_err:
        ' When ErrMsg returns True, execution resumes at the statement after the one that failed,
        ' so a single failed cell write does not abort the list. Otherwise the function returns
        ' its current value.
        If ErrMsg(Err.Number, "KikiList_Print") Then
            On Error GoTo KikiList_err
            Resume Next
        End If
        On Error GoTo 0
        Exit Function
    End Function

    End Module
