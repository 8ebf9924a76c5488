' Drives the main form's step-by-step page changes and the checks that run when leaving the first
' step with an existing project. ChangePhase acts on the current phase number in L_W and the
' pressed button index. For jobs 2 and 4, moving forward opens the project database through
' OpenKenDB and reads its plan group. It then checks that group against the auto part-number
' master databases, writes tblPhase flags through setPhaseFlg, and finally sets a target phase and
' calls LinkExe. After each database visit, gcnDatabase is closed and the folder's last-write time
' is set back to gdtKenFolderUpdate. EcoSet moves the Eco_W record to or from a random-access
' file, and ProcessPageInSyoki prepares the initial page from SYOKI.DAT.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Data.OleDb

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index is the pressed button: 0 goes back, 1 goes next, and 2 ends in step 1. Setting
    ''' blnUnload to True tells the caller to close the form. Every early Exit Sub leaves
    ''' L_W.PhaseNo unchanged, so the user stays on the current step.
    ''' </summary>
    Private Sub ChangePhase(ByRef Index As Short, ByRef blnUnload As Boolean)
        Select Case L_W.PhaseNo
            Case 0 'ステップ０
                Select Case Index
                    Case 0 '戻る('終了)
                        Call L_WInit()
                        blnUnload = True
                    Case 1 '次へ(ページアウト処理)
                        ' Both the page-out of step 0 and the page-in of step 1 must succeed
                        ' before state is reset; if either returns False the form stays on step 0.
                        If ProcessPageOutSyoki() = False Then Exit Sub
                        If ProcessPageInStart() = False Then Exit Sub
                        Call L_WInit()
                        ' L_WInit clears the work state first, so the phase number set afterwards
                        ' is the one that survives.
                        L_W.PhaseNo = 1
                        DisplayPage()
                End Select
            Case 1 'ステップ1
                Select Case Index
                    Case 0 '戻る
                        Call L_WInit()
                        L_W.PhaseNo = 0
                        DisplayPage()
                    Case 2 '終了
                        blnUnload = True
                    Case 1 '次へ
                        ' Page-out validation must pass before any project database work; on
                        ' failure the phase stays 1 and nothing below runs.
                        If ProcessPageOutStart() = False Then Exit Sub

                        ' Only jobs 2 and 4 open an existing plan, so only they get their tblPhase
                        ' flags recalculated in the work-folder copy of the project.
                        If L_W.JobNo = 2 Or L_W.JobNo = 4 Then
                            Call setPhaseFlg()
                        End If

                        ' When EcoMode is 1 and the customer setting is not 1, this whole
                        ' master-file check is skipped.
                        If gIni.intEcoMode = 0 Or gIni.intCustomer = 1 Then 'ECOは処理を行わない
                            Select Case L_W.JobNo
                                Case 2, 4
                                    Dim intROW As Short
                                    ' intROW starts at 1, so if the project cannot be opened or
                                    ' has no plan row, the group check below is skipped because it
                                    ' needs a value above 1.
                                    intROW = 1
                                    '物件ファイルオープン
                                    On Error Resume Next
                                    ' On Error Resume Next captures any failure from OpenKenDB;
                                    ' Err.Number 0 means the database opened and gcmd can be used.
                                    Call OpenKenDB(Trim(L_W.KanriNo), gIni.strDataFolder)
                                    If Err.Number = 0 Then
                                        gcmd.CommandText = "select * from tblPlan"
                                        gdbRD = gcmd.ExecuteReader()
                                        'DB読込
                                        If gdbRD.HasRows = False Then
                                            ' An empty tblPlan resets the plan number to 0 and
                                            ' leaves intROW at 1.
                                            L_W.PlanNo = 0
                                        Else
                                            gdbRD.Read()
                                            ' Only the first tblPlan row is read; its PlanGroupNo
                                            ' text is converted through CIntSafty.
                                            intROW = CIntSafty(gdbRD.Item("PlanGroupNo").ToString)
                                        End If
                                        gdbRD.Close()
                                        If gcnDatabase.State = ConnectionState.Open Then
                                            gcnDatabase.Close()
                                            ' The timestamp is restored only when the closed
                                            ' connection pointed at the target project source.
                                            ' Errors while setting it are ignored.
                                            If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                                                On Error Resume Next
                                                System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                                                On Error GoTo 0
                                            End If
                                        End If
                                    End If
                                    On Error GoTo 0

                                    Dim intCnt As Short
                                    intCnt = 0
                                    ' Only plan groups above 1 need the auto part-number master.
                                    ' For example, with PlanGroupNo 3, the project is accepted
                                    ' only if MstHinAutoSP.mdb exists, Mesc.ctl is found, and
                                    ' tblHinGroupName_ACHRate has rows with GroupNo=3.
                                    If intROW > 1 Then
                                        '-----------------------------------------------------------------------
                                        '品番自動Masterファイルのチェック
                                        If My.Computer.FileSystem.FileExists(gIni.strMstaFolder & "\MstHinAutoSP.mdb") = False Then
                                            intCnt = 1
                                        Else
                                            Dim st1 As String = My.Application.Info.DirectoryPath
                                            ' When the program runs from under Program Files,
                                            ' Mesc.ctl is looked up in the EfanPlan folder under
                                            ' local application data. Otherwise a relative name is
                                            ' used, which resolves against the current directory.
                                            If st1.IndexOf("\Program Files") > 0 Then
                                                Dim st2 As String = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
                                                Dim st3 As String = ""
                                                ' If the local application data path comes back
                                                ' empty, st3 stays empty and the check looks for
                                                ' \Mesc.ctl at the root of the current drive.
                                                If st2 <> "" Then st3 = st2 & "\EfanPlan"
                                                If My.Computer.FileSystem.FileExists(st3 & "\Mesc.ctl") = False Then
                                                    intCnt = 1
                                                    ' A missing control file jumps straight to the
                                                    ' rejection message without querying the master
                                                    ' database.
                                                    GoTo Auto_Return
                                                End If
                                            Else
                                                If My.Computer.FileSystem.FileExists("Mesc.ctl") = False Then
                                                    intCnt = 1
                                                    GoTo Auto_Return
                                                End If
                                            End If
                                            ' OpenAutoSPDB prepares gcnMstHinAutoSPDatabase, and
                                            ' the shared master command is pointed at it before
                                            ' the query.
                                            Call OpenAutoSPDB()
                                            gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
                                            ' The group number comes from a Short, so it is
                                            ' concatenated into the SQL unquoted.
                                            gcmdMstHinAuto.CommandText = "select * from tblHinGroupName_ACHRate " & _
                                                                        " WHERE GroupNo=" & CStr(intROW) & _
                                                                        " ORDER BY RecNo"
                                            gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader()
                                            ' No master rows for the project's group means the
                                            ' project is rejected.
                                            If gdbRDMstHinAuto.HasRows = False Then intCnt = 1
                                            gdbRDMstHinAuto.Close()
                                            If gcnMstHinAutoSPDatabase.State = ConnectionState.Open Then gcnMstHinAutoSPDatabase.Close()
                                        End If
                                    End If

Auto_Return:                        '品番自動にて開けるかのチェック
                                    ' On rejection, the message is shown and the project's folder
                                    ' under the work folder is deleted with all its contents. The
                                    ' method then exits with the phase still at 1.
                                    If intCnt = 1 Then
                                        Dim st As String = ""
                                        st = "この物件［ " & L_W.KanriNo & " ] は、お使いのV-upⅢでは開く事はできません。" & vbNewLine
                                        st = st & "エグザンプル設備　換気扇ターまで お問い合わせください。"
                                        MsgBox(st, MsgBoxStyle.Information, "物件確認")
                                        My.Computer.FileSystem.DeleteDirectory(gIni.strWorkFolder & "\" & L_W.KanriNo, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                        Exit Sub
                                    End If
                            End Select
                        End If

                        '設備機器登録画面→空調機と用途の照合チェック
                        'アップデートにより登録された機種をこのバージョンで起動した場合にここでお知らせにする
                        Select Case L_W.JobNo
                            ' This second check runs for jobs 2 and 4 whatever the Eco mode. It
                            ' re-reads PlanGroupNo and PlanNo from the first tblPlan row.
                            Case 2, 4
                                Dim intROW As Short
                                Dim intMENo As Short
                                intROW = 1
                                intMENo = 0
                                '物件ファイルオープン
                                On Error Resume Next
                                Call OpenKenDB(Trim(L_W.KanriNo), gIni.strDataFolder)
                                If Err.Number = 0 Then
                                    gcmd.CommandText = "select * from tblPlan"
                                    gdbRD = gcmd.ExecuteReader()
                                    'DB読込
                                    If gdbRD.HasRows = False Then
                                        ' An empty tblPlan gives 0 for both the group and the plan
                                        ' number.
                                        intROW = 0 '行数
                                        intMENo = 0 'プランNo
                                    Else
                                        gdbRD.Read()
                                        intROW = CIntSafty(gdbRD.Item("PlanGroupNo").ToString)
                                        intMENo = CIntSafty(gdbRD.Item("PlanNo").ToString)
                                    End If
                                    gdbRD.Close()
                                    If gcnDatabase.State = ConnectionState.Open Then
                                        gcnDatabase.Close()
                                        If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                                            On Error Resume Next
                                            System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                                            On Error GoTo 0
                                        End If
                                    End If
                                End If
                                On Error GoTo 0

                                Dim intCnt As Short
                                intCnt = 0
                                '品番自動にて開けるかのチェック
                                intCnt = chkHinbanRegist(L_W.KanriNo)
                                If intCnt = 0 Then
                                    intCnt = chkRevision_id(L_W.KanriNo)
                                End If
                                ' This is the same rejection path as the master check: show a
                                ' message, delete the work copy, and stay on step 1.
                                If intCnt = 1 Then
                                    Dim st As String = ""
                                    st = "この物件［ " & L_W.KanriNo & " ] は、お使いのV-upⅢでは開く事はできません。" & vbNewLine
                                    st = st & "最新の V-upⅢにアップデートしてから、再度お試しください。"
                                    MsgBox(st, MsgBoxStyle.Information, "物件確認")
                                    My.Computer.FileSystem.DeleteDirectory(gIni.strWorkFolder & "\" & L_W.KanriNo, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                    Exit Sub
                                End If
                        End Select

                        Select Case L_W.JobNo
                            Case 2, 4 '「プランNo選択画面」
                                ' These three fields are cleared before reading, so values from an
                                ' earlier project do not survive if the database cannot be read.
                                L_W.PlanEditDate = ""
                                L_W.PlanGroupNoPre = 0
                                L_W.PlanFlg = ""
                                '物件ファイルオープン
                                Call OpenKenDB(Trim(L_W.KanriNo), gIni.strDataFolder)
                                If Err.Number = 0 Then
                                    gcmd.CommandText = "select * from tblBukken"
                                    gdbRD = gcmd.ExecuteReader()
                                    'DB読込
                                    If gdbRD.HasRows = False Then
                                        ' A project with no tblBukken row gets today's date in
                                        ' yyyy/MM/dd form, so the update-date comparison below
                                        ' treats it as current.
                                        L_W.PlanEditDate = Format(Now, "yyyy/MM/dd")
                                    Else
                                        gdbRD.Read()
                                        ' EditDate is kept as trimmed text and later compared as a
                                        ' string against a yyyy/MM/dd value.
                                        L_W.PlanEditDate = Trim(gdbRD.Item("EditDate").ToString())
                                    End If
                                    gdbRD.Close()

                                    L_W.PlanGroupNoPre = 0
                                    gcmd.CommandText = "select * from tblPlan"
                                    gdbRD = gcmd.ExecuteReader()
                                    'DB読込
                                    If gdbRD.HasRows = False Then
                                        L_W.PlanGroupNoPre = 0
                                    Else
                                        gdbRD.Read()
                                        ' PlanGroupNoPre takes the first tblPlan row's group and
                                        ' later decides which master database is queried.
                                        L_W.PlanGroupNoPre = CIntSafty(gdbRD.Item("PlanGroupNo").ToString())
                                    End If
                                    gdbRD.Close()
                                Else
                                    L_W.PlanGroupNoPre = 0
                                End If

                                If gcnDatabase.State = ConnectionState.Open Then
                                    gcnDatabase.Close()
                                    If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                                        On Error Resume Next
                                        System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                                        On Error GoTo 0
                                    End If
                                End If
                                On Error GoTo 0
                            ' Other jobs start with no plan flag, group 0 and today's date.
                            Case Else
                                L_W.PlanFlg = ""
                                L_W.PlanGroupNoPre = 0
                                L_W.PlanEditDate = Format(Now, "yyyy/MM/dd")
                        End Select

                        Select Case L_W.JobNo
                            Case 2, 4 '「プランNo選択画面」
                                ' The flag defaults to "ck"; only Eco mode 1 can turn it into
                                ' "UD".
                                L_W.PlanFlg = "ck"
                                If gIni.intEcoMode = 1 Then
                                    Dim strUpDT As String = ""
                                    Dim strImpo As String = ""
                                    Call OpenAutoPESDB()
                                    Call OpenAutoSPDB()
                                    ' Both master databases are opened. Group 1 is queried in the
                                    ' PES database, and any other group, including 0, is queried
                                    ' in the SP database. Both connections are closed afterwards.
                                    If L_W.PlanGroupNoPre = 1 Then
                                        gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
                                    Else
                                        gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
                                    End If
                                    gcmdMstHinAuto.CommandText = "select * from tblHinGroupName_ACHRate" & _
                                                                " WHERE GroupNo=" & CType(L_W.PlanGroupNoPre, String) & _
                                                                " ORDER BY RecNo"
                                    gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader()
                                    ' At most the first matching row is used because of Exit Do.
                                    ' With no rows, strUpDT and strImpo stay empty.
                                    Do While gdbRDMstHinAuto.Read()
                                        Dim tmpUpDT As Date
                                        ' UpdateDate is parsed into a Date and reformatted, so it
                                        ' has the same yyyy/MM/dd shape as PlanEditDate.
                                        tmpUpDT = CType(Trim(gdbRDMstHinAuto.Item("UpdateDate").ToString()), Date)
                                        strUpDT = Format(tmpUpDT, "yyyy/MM/dd")
                                        strImpo = Trim(gdbRDMstHinAuto.Item("Important").ToString())
                                        Exit Do
                                    Loop
                                    gdbRDMstHinAuto.Close()
                                    If gcnMstHinAutoPESDatabase.State = ConnectionState.Open Then gcnMstHinAutoPESDatabase.Close()
                                    If gcnMstHinAutoSPDatabase.State = ConnectionState.Open Then gcnMstHinAutoSPDatabase.Close()
                                    ' This is an ordinal string comparison; equal-width yyyy/MM/dd
                                    ' strings order the same way as the dates. No string sorts
                                    ' before an empty one, so a group with no master row always
                                    ' ends as "ck".
                                    If L_W.PlanEditDate < strUpDT Then
                                        L_W.PlanFlg = "UD"
                                    Else
                                        L_W.PlanFlg = "ck"
                                    End If

                                    If L_W.PlanFlg = "UD" Then
                                        Dim st As String = ""
                                        st = "本プランは、現在の客先仕様より以前に作成されています。" & vbNewLine
                                        st = st & "使用品番、見積書追加品番などが変更されている可能性があります。" & vbNewLine
                                        st = st & "仕様確認をして下さい。"
                                        st = st & vbNewLine & vbNewLine
                                        ' The master row's Important text is appended under the
                                        ' heading so the user sees what changed.
                                        st = st & "【重要Point】" & vbNewLine & "　" & strImpo
                                        MsgBox(st, MsgBoxStyle.Information, "プラン作成日確認")
                                    End If

                                End If
                        End Select

                        Select Case L_W.JobNo
                            Case 1, 2, 4, 10 '「立ち上げ画面」「プランNo選択画面」「器具選定通常」「器具選定角」
                                ' For the launching jobs, the ini setting intSankouOut is copied
                                ' into the per-session value.
                                L_W.SankouOutLocal = gIni.intSankouOut
                        End Select

                        ' The undo counter restarts at 1 before another page or program is
                        ' reached.
                        L_W.UndoMDBCnt = 1
                        ' Each launching case sets a target phase before calling LinkExe. A True
                        ' result unloads the form; otherwise the phase is put back to 1 so the
                        ' user stays on step 1.
                        Select Case L_W.JobNo
                            Case 1, 10 '「見積書からの立ち上げ」
                                ' The project connection is closed, and the folder time restored,
                                ' before LinkExe runs.
                                If gcnDatabase.State = ConnectionState.Open Then
                                    gcnDatabase.Close()
                                    If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                                        On Error Resume Next
                                        System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                                        On Error GoTo 0
                                    End If
                                End If
                                L_W.PhaseNo = 3
                                If LinkExe() Then blnUnload = True : Exit Sub
                                L_W.PhaseNo = 1
                            Case 2 '「プランNo選択画面」
                                L_W.PhaseNo = 3
                                If gcnDatabase.State = ConnectionState.Open Then
                                    gcnDatabase.Close()
                                    If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                                        On Error Resume Next
                                        System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                                        On Error GoTo 0
                                    End If
                                End If
                                If LinkExe() Then blnUnload = True : Exit Sub
                                L_W.PhaseNo = 1
                            ' Job 3 launches nothing; it resets the state and redisplays step 1.
                            Case 3 '「新規プラン作成」
                                Call L_WInit()
                                L_W.PhaseNo = 1
                                DisplayPage()
                            Case 4 '「器具選定」
                                ' Job 4 targets phase 14, and the work state is kept.
                                L_W.PhaseNo = 14 '通気補正
                                If LinkExe() Then blnUnload = True : Exit Sub
                                L_W.PhaseNo = 1
                            Case 9 '「プラン名作成」
                                Call L_WInit()
                                ' Job 9 resets the work state first and then targets phase 15.
                                L_W.PhaseNo = 15 'ACH入力
                                If LinkExe() Then blnUnload = True : Exit Sub
                                L_W.PhaseNo = 1
                        End Select
                End Select
            ' In step 2, only the back button is handled; it resets the state and unloads the
            ' form.
            Case 2 'ステップ2 （このステップは使われていない）
                Select Case Index
                    Case 0 '「物件時入力画面」に戻る
                        Call L_WInit()
                        blnUnload = True
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Opens the work-folder copy of the project and checks which tables hold rows. From that it
    ''' sets or clears tblPhase columns, and each Update has no WHERE clause, so it affects every
    ''' row. L_W.PlanNo must be set before the call, because only plan number 80 reaches the
    ''' row-dependent branch. The connection is closed at the end, with the folder timestamp
    ''' restored.
    ''' </summary>
    Private Sub setPhaseFlg()
        Dim intCnt1 As Short
        Dim intCnt2 As Short
        Dim intCnt3 As Short
        Dim intCnt4 As Short

        intCnt1 = 0
        intCnt2 = 0
        intCnt3 = 0
        intCnt4 = 0

        Call OpenKenDB(L_W.KanriNo, gIni.strWorkFolder)

        gcmd.CommandText = "select * from tblRoom"
        gdbRD = gcmd.ExecuteReader()
        If gdbRD.HasRows = False Then
        Else
            intCnt1 = 1
        End If
        gdbRD.Close()

        Dim intCnt11 As Short
        Dim intCnt12 As Short
        intCnt11 = 0
        intCnt12 = 0
        gcmd.CommandText = "select * from tblZumen"
        gdbRD = gcmd.ExecuteReader()
        If gdbRD.HasRows = False Then
        Else
            intCnt11 = 1
        End If
        gdbRD.Close()
        ' Rooms with ZumenID=8 are looked for only when tblZumen has any rows.
        If intCnt11 = 1 Then
            gcmd.CommandText = "select * from tblRoom WHERE ZumenID=8"
            gdbRD = gcmd.ExecuteReader()
            If gdbRD.HasRows = False Then
            Else
                intCnt12 = 1
            End If
            gdbRD.Close()
        End If
        ' For plan number 80 with such rooms, and for every other plan number, the Planning,
        ' CalcDuctSpec and CalcDuct flags are cleared. For plan number 80 without them, the flags
        ' are derived from tblZukeiD, tblDevD and tblHinbanK.
        If L_W.PlanNo = 80 Then
            If intCnt12 = 1 Then
                gcmd.CommandText = "Update tblPhase SET mcintPhasePlanning = 0"
                gcmd.ExecuteNonQuery()
                gcmd.CommandText = "Update tblPhase SET mcintPhaseCalcDuctSpec = 0"
                gcmd.ExecuteNonQuery()
                gcmd.CommandText = "Update tblPhase SET mcintPhaseCalcDuct = 0"
                gcmd.ExecuteNonQuery()
            Else
                gcmd.CommandText = "select * from tblZukeiD"
                gdbRD = gcmd.ExecuteReader()
                If gdbRD.HasRows = False Then
                Else
                    intCnt2 = 1
                End If
                gdbRD.Close()

                gcmd.CommandText = "select * from tblDevD"
                gdbRD = gcmd.ExecuteReader()
                If gdbRD.HasRows = False Then
                Else
                    intCnt3 = 1
                End If
                gdbRD.Close()

                gcmd.CommandText = "select * from tblHinbanK"
                gdbRD = gcmd.ExecuteReader()
                If gdbRD.HasRows = False Then
                Else
                    intCnt4 = 1
                End If
                gdbRD.Close()

                ' Rows in tblZukeiD set Planning to 1. Without them, Planning, Edit1, Edit2 and
                ' Print are all cleared.
                If intCnt2 = 1 Then
                    gcmd.CommandText = "Update tblPhase SET mcintPhasePlanning = 1"
                    gcmd.ExecuteNonQuery()
                Else
                    gcmd.CommandText = "Update tblPhase SET mcintPhasePlanning = 0"
                    gcmd.ExecuteNonQuery()
                    gcmd.CommandText = "Update tblPhase SET mcintPhaseEdit1 = 0"
                    gcmd.ExecuteNonQuery()
                    gcmd.CommandText = "Update tblPhase SET mcintPhaseEdit2 = 0"
                    gcmd.ExecuteNonQuery()
                    gcmd.CommandText = "Update tblPhase SET mcintPhasePrint = 0"
                    gcmd.ExecuteNonQuery()
                End If

                ' tblDevD can only raise CalcDuctSpec; an empty table leaves it as it was.
                If intCnt3 = 1 Then
                    gcmd.CommandText = "Update tblPhase SET mcintPhaseCalcDuctSpec = 1"
                    gcmd.ExecuteNonQuery()
                End If

                ' This block runs after the tblZukeiD block, so its value for Print wins. For
                ' example, with tblZukeiD empty and tblHinbanK holding rows, the result is
                ' Planning 0, Edit1 0, Edit2 0 and Print 1.
                If intCnt4 = 1 Then
                    gcmd.CommandText = "Update tblPhase SET mcintPhaseCalcDuctSpec = 1"
                    gcmd.ExecuteNonQuery()
                    gcmd.CommandText = "Update tblPhase SET mcintPhaseCalcDuct = 1"
                    gcmd.ExecuteNonQuery()
                    gcmd.CommandText = "Update tblPhase SET mcintPhasePrint = 1"
                    gcmd.ExecuteNonQuery()
                Else
                    gcmd.CommandText = "Update tblPhase SET mcintPhaseEdit1 = 0"
                    gcmd.ExecuteNonQuery()
                    gcmd.CommandText = "Update tblPhase SET mcintPhaseEdit2 = 0"
                    gcmd.ExecuteNonQuery()
                    gcmd.CommandText = "Update tblPhase SET mcintPhasePrint = 0"
                    gcmd.ExecuteNonQuery()
                End If
                ' In the row-dependent branch, Select is always cleared.
                gcmd.CommandText = "Update tblPhase SET mcintPhaseSelect = 0"
                gcmd.ExecuteNonQuery()
            End If
        Else
            gcmd.CommandText = "Update tblPhase SET mcintPhasePlanning = 0"
            gcmd.ExecuteNonQuery()
            gcmd.CommandText = "Update tblPhase SET mcintPhaseCalcDuctSpec = 0"
            gcmd.ExecuteNonQuery()
            gcmd.CommandText = "Update tblPhase SET mcintPhaseCalcDuct = 0"
            gcmd.ExecuteNonQuery()
        End If
        If gcnDatabase.State = ConnectionState.Open Then
            gcnDatabase.Close()
            If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                On Error Resume Next
                System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                On Error GoTo 0
            End If
        End If
    End Sub


    ''' <summary>
    ''' An intReadWriteSw of 1 writes Eco_W as record 1 of MstEcoNew.DAT, and any other value reads
    ''' record 1 into Eco_W. The record length is Len(Eco_W). Errors go to ErrMsg, which decides
    ''' whether execution resumes after the failing statement.
    ''' </summary>
    Public Sub EcoSet(ByVal intReadWriteSw As Short)
        On Error GoTo ErrorHandler
        Dim intFile As Short
        Dim strFile As String

        ' FreeFile returns a file number that is not in use, so this file does not clash with
        ' other open files.
        intFile = FreeFile()
        strFile = gIni.strMstaFolder & "\MstEcoNew.DAT"

        If intReadWriteSw = 1 Then

            FileOpen(intFile, strFile, OpenMode.Random, OpenAccess.ReadWrite, OpenShare.LockWrite, Len(Eco_W))
            ' Errors from Kill are ignored, and then the normal handler is restored before the
            ' record is written.
            On Error Resume Next
            Kill(strFile)
            On Error GoTo ErrorHandler
            FilePut(intFile, Eco_W, 1)
        Else
            FileOpen(intFile, strFile, OpenMode.Random, OpenAccess.Read, OpenShare.LockWrite, Len(Eco_W))
            FileGet(intFile, Eco_W, 1)
        End If
        FileClose(intFile)
        Exit Sub

ErrorHandler:
        ' If ErrMsg returns False, execution falls through to End Sub and the method ends.
        If ErrMsg(Err.Number, "EcoSet") Then Resume Next

    End Sub

    ''' <summary>
    ''' Shows the initial-settings panel and hides the menu, the acrobat label and the deadline box.
    ''' It fills the txtSyoki_ text boxes from SYOKI.DAT in the user folder and shows cmdSP_Init
    ''' only in Eco mode 1. The result starts False and becomes True only when the end is reached;
    ''' exceptions are not caught here.
    ''' </summary>
    Public Function ProcessPageInSyoki() As Boolean
        ProcessPageInSyoki = False

        panSyoki.Visible = True
        gboxMenu.Visible = False
        lblAcro.Visible = False
        gboxKigen.Visible = False


        Dim syoki(5) As String
        Dim i As Short
        '----------------------------------------------------
        'SyokiDAT作成
        Dim fileSyoki As String
        Dim fp As Short
        fileSyoki = gIni.strUserFolder & "\SYOKI.DAT"
        ' A missing file is created, along with its folder, holding six empty lines, so the read
        ' below always finds a file.
        If My.Computer.FileSystem.FileExists(fileSyoki) = False Then
            If My.Computer.FileSystem.DirectoryExists(gIni.strUserFolder) = False Then
                My.Computer.FileSystem.CreateDirectory(gIni.strUserFolder)
            End If
            fp = FreeFile()
            FileOpen(fp, fileSyoki, OpenMode.Output, OpenAccess.Write, OpenShare.LockReadWrite, 256)
            For i = 0 To 5
                PrintLine(fp, "")
            Next
            FileClose(fp)
        End If
        '----------------------------------------------------
        fp = FreeFile()
        FileOpen(fp, fileSyoki, OpenMode.Input, OpenAccess.Read, OpenShare.LockReadWrite, 256)
        ' At most two lines are read, because the loop exits after index 1, and it also stops at
        ' end of file. For example, a file holding A, B and C sets txtSyoki_0 to A and txtSyoki_1
        ' to B and ignores C.
        For i = 0 To 5
            If Not EOF(fp) Then
                syoki(i) = LineInput(fp)
                Dim strCntlName As String = "txtSyoki_" & CType(i, String)
                ' If no control with the built name exists, the line is read but not shown.
                Dim tCtrl As System.Windows.Forms.Control = FindControl(Me, strCntlName)
                If Not (tCtrl Is Nothing) Then
                    tCtrl.Text = syoki(i)
                End If
                If i = 1 Then Exit For
            Else
                Exit For
            End If
        Next
        FileClose(fp)



        ' The SP initialise button appears only when EcoMode is 1.
        If gIni.intEcoMode = 1 Then
            cmdSP_Init.Visible = True
        Else
            cmdSP_Init.Visible = False
        End If


        ProcessPageInSyoki = True
    End Function
End Class
