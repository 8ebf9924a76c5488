' Drives the main form's life cycle, from start-up preparation through the first input page and
' the navigation buttons to shutdown. Load checks that the program may run, applies mode flags and
' restores the window position, then sets Tag to "Initialize". The first Activated event sees that
' tag and does the one-time work: it refreshes helper files, prepares the user folder and
' databases, or reads a job from the command line, and then shows a page. ProcessPageOutSyoki
' finishes the first page. The button handler passes a direction to ChangePhase, and FormClosing
' saves settings and closes every shared connection.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports Microsoft.VisualBasic

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False when it hands control to the recovery path, so the caller stays on this page.
    ''' It returns True only after the settings and master files are ready. The recovery prompt and
    ''' the L_W reset run only while mintStartINI_Chk is 0. The Activated start-up resets that flag
    ''' to 0 before the first page is shown.
    ''' </summary>
    Public Function ProcessPageOutSyoki() As Boolean

        ProcessPageOutSyoki = False

        If mintStartINI_Chk = 0 Then

            ' The flag is set before the prompt, so a later call in the same session skips both
            ' the recovery question and the L_W reset.
            mintStartINI_Chk = 1

            ' The recovery offer needs a non-empty KanriNo and a file EFanPlan.mdb in the folder
            ' named by KanriNo under the work folder. For example, KanriNo "A01" means the code
            ' looks for the work folder path followed by \A01\EFanPlan.mdb.
            If Trim(L_W.KanriNo) <> "" Then
                If My.Computer.FileSystem.DirectoryExists(gIni.strWorkFolder & "\" & L_W.KanriNo) = True Then
                    If My.Computer.FileSystem.FileExists(gIni.strWorkFolder & "\" & L_W.KanriNo & "\EFanPlan.mdb") = True Then
                        If MsgBox("前回処理した物件が正常に終了されていません。" & vbCrLf & _
                                    "　　管理No= " & L_W.KanriNo & vbCrLf & _
                                    "データを復活しますか？", _
                                    MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, _
                                    "V-upⅢ いい換気プラン") = MsgBoxResult.Yes Then

                            MsgBox("物件情報画面を表示します。" & vbCrLf & _
                                    "必要に応じて データ保存してください。", MsgBoxStyle.Information, "V-upⅢ いい換気プラン")


                            ' Phase 3 is the phase the command-line start treats as a resumed job.
                            ' LinkExe runs with it, and the form closes only if LinkExe returns
                            ' True. Either way the function returns False.
                            L_W.PhaseNo = 3
                            If LinkExe() Then
                                Me.Close()
                                Exit Function
                            End If
                            Exit Function
                        End If
                    End If
                End If

            End If

            ' This runs when no recovery was requested or the user answered No. It clears the
            ' shared L_W work state and the drawing values so the new job does not inherit values
            ' from a previous one.
            L_WInit()
            L_W.Ratio = 0
            L_W.OffsetX = 0
            L_W.OffsetY = 0
            L_W.RoomHeight = 0
            L_W.FloorName = ""
            L_W.RoomMat = 0

            L_W.VerNo = ""

            L_W.PrnPlanSw = 0
            L_W.RoomHeight = 0
        End If

        ' The person's name is copied into L_W every time, not only on the first call. This lets a
        ' name edited on a later visit to the page reach the job state.
        L_W.Parson = Trim(txtSyoki_1.Text)    '担当者名

        '初期設定保存処理
        Dim FilePath As String = gIni.strUserFolder & "\SYOKI.DAT"
        ' The file is opened for output, so SYOKI.DAT is overwritten. The loop runs twice, so the
        ' file ends up with four lines: company, person, company, person.
        Dim TextPath As Short = FreeFile()
        FileOpen(TextPath, FilePath, OpenMode.Output, OpenAccess.Write, OpenShare.LockReadWrite, 256)
        Dim intInxO As Short
        For intInxO = 0 To 1
            PrintLine(TextPath, txtSyoki_0.Text)    '会社名
            PrintLine(TextPath, txtSyoki_1.Text)    '担当者名
        Next
        FileClose(TextPath)


        '機器情報データベースコピー
        FilePath = gIni.strUserFolder & "\MstKanki_E.DAT"
        ' The master equipment file is copied into the user folder only when it is absent. An
        ' existing user copy, which may hold edits, is kept.
        If My.Computer.FileSystem.FileExists(FilePath) = False Then
            On Error Resume Next
            My.Computer.FileSystem.CopyFile(gIni.strMstaFolder & "\MstKanki_E.DAT", FilePath, True)

            ' If the copy fails, the error is caught by Resume Next and a default file is
            ' generated instead. It holds one header line, then codes made of a two-digit group
            ' and a two-digit index. Group 00 has 3 entries and groups 01 to 03 have 10 each,
            ' giving 34 lines. For example, group 01 with index 7 becomes "0107".
            If Err.Number Then
                TextPath = FreeFile()
                FileOpen(TextPath, FilePath, OpenMode.Output, OpenAccess.Write, OpenShare.LockReadWrite, 256)
                PrintLine(TextPath, "000001")
                Dim intInxO1 As Short
                For intInxO1 = 1 To 3
                    PrintLine(TextPath, "00" & Format(intInxO1, "00"))
                Next
                For intInxO1 = 1 To 10
                    PrintLine(TextPath, "01" & Format(intInxO1, "00"))
                Next
                For intInxO1 = 1 To 10
                    PrintLine(TextPath, "02" & Format(intInxO1, "00"))
                Next
                For intInxO1 = 1 To 10
                    PrintLine(TextPath, "03" & Format(intInxO1, "00"))
                Next
                FileClose(TextPath)
            End If
            On Error GoTo 0
        End If

        ' These checks run after the user files are in place. The order above matters if they read
        ' those files.
        ChkDBTableKaisya()

        ChkDBTableKaisya_kanki()

        ChkDBTableKaisya_PQ()

        ' Hiding this button once the first page has been completed keeps it from being offered
        ' again.
        If Me.cmdSP_Init.Visible = True Then
            cmdSP_Init.Visible = False
        End If

        ProcessPageOutSyoki = True

    End Function

    Private Sub プラン作成修正ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The body runs only on the first activation after Load, because Load sets Tag to "Initialize"
    ''' and both branches clear it. Later activations, such as returning from a dialog, do nothing.
    ''' </summary>
    Private Sub frmMain_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated

        '最初の表示
        If Me.Tag = "Initialize" Then
            Me.Cursor = Cursors.WaitCursor
            ' A second running instance is told so and ended with End, which stops the process
            ' without the normal close sequence.
            If chkVup2Proc() = False Then
                Me.Tag = ""
                MsgBox("既に「V-upⅢ いい換気プラン」が起動されています。", MsgBoxStyle.OkOnly, Me.Text)
                End
            End If

            ' With no arguments (only the program path), the full start-up preparation runs. With
            ' arguments, the job number, phase and optional KanriNo are read from the command line
            ' instead.
            If System.Environment.GetCommandLineArgs().Length = 1 Then

                'アップデートファイルが存在する場合コピーする
                Dim strCurrentEXE As String = My.Application.Info.DirectoryPath & "\EFanPlanUp00N.EXE"
                Dim strUpdateEXE As String = My.Application.Info.DirectoryPath & "\EFanPlanUp00.EXE"

                On Error Resume Next

                ' The updater is refreshed from a staged copy whose name ends in N, but only when
                ' the staged copy is newer than the installed one. Errors in this block are
                ' ignored because of Resume Next.
                If My.Computer.FileSystem.FileExists(strCurrentEXE) Then
                    If FileDateTime(strCurrentEXE) > FileDateTime(strUpdateEXE) Then
                        Dim osInfo As System.OperatingSystem = Environment.OSVersion
                        'プラットフォーム
                        Dim os As String = "不明"
                        ' The name is built from the platform and the version numbers. On the NT
                        ' platform, any major version of 6 or higher with a minor version other
                        ' than 0 is labelled "Windows7".
                        Select Case osInfo.Platform
                            Case PlatformID.Win32Windows
                                '9x系
                                If osInfo.Version.Major = 4 Then
                                    Select Case osInfo.Version.Minor
                                        Case 0
                                            os = "Windows 95"
                                        Case 10
                                            os = "Windows 98"
                                        Case 90
                                            os = "Windows Me"
                                    End Select
                                End If
                            Case PlatformID.Win32NT
                                'NT系
                                If osInfo.Version.Major = 4 Then
                                    os = "Windows NT 4.0"
                                ElseIf osInfo.Version.Major = 5 Then
                                    Select Case osInfo.Version.Minor
                                        Case 0
                                            os = "Windows 2000"
                                        Case 1
                                            os = "Windows XP"
                                        Case 2
                                            os = "Windows Server 2003"
                                    End Select
                                ElseIf osInfo.Version.Major >= 6 Then
                                    Select Case osInfo.Version.Minor
                                        Case 0
                                            os = "Windows Vista"
                                        Case Else
                                            os = "Windows7"
                                    End Select
                                End If
                        End Select
                        ' Because the condition also tests Major >= 6, any major version of 6 or
                        ' above takes the first branch whatever name was chosen. That branch
                        ' copies with the shell's dialogs, which can show progress or permission
                        ' prompts, and does nothing if the user cancels. Older systems overwrite
                        ' silently.
                        If os = "Windows Vista" Or os = "Windows7" Or osInfo.Version.Major >= 6 Then
                            My.Computer.FileSystem.CopyFile(strCurrentEXE, strUpdateEXE, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
                        Else
                            My.Computer.FileSystem.CopyFile(strCurrentEXE, strUpdateEXE, True)
                        End If
                    End If
                End If

                On Error GoTo 0

                ' The same refresh is repeated for the second updater pair, EFanPlanUp00SN.EXE to
                ' EFanPlanUp00S.EXE, with the same version-based choice of copy method.
                strCurrentEXE = My.Application.Info.DirectoryPath & "\EFanPlanUp00SN.EXE"
                strUpdateEXE = My.Application.Info.DirectoryPath & "\EFanPlanUp00S.EXE"

                On Error Resume Next

                If My.Computer.FileSystem.FileExists(strCurrentEXE) Then
                    If FileDateTime(strCurrentEXE) > FileDateTime(strUpdateEXE) Then
                        Dim osInfo As System.OperatingSystem = Environment.OSVersion
                        'プラットフォーム
                        Dim os As String = "不明"
                        Select Case osInfo.Platform
                            Case PlatformID.Win32Windows
                                '9x系
                                If osInfo.Version.Major = 4 Then
                                    Select Case osInfo.Version.Minor
                                        Case 0
                                            os = "Windows 95"
                                        Case 10
                                            os = "Windows 98"
                                        Case 90
                                            os = "Windows Me"
                                    End Select
                                End If
                            Case PlatformID.Win32NT
                                'NT系
                                If osInfo.Version.Major = 4 Then
                                    os = "Windows NT 4.0"
                                ElseIf osInfo.Version.Major = 5 Then
                                    Select Case osInfo.Version.Minor
                                        Case 0
                                            os = "Windows 2000"
                                        Case 1
                                            os = "Windows XP"
                                        Case 2
                                            os = "Windows Server 2003"
                                    End Select
                                ElseIf osInfo.Version.Major >= 6 Then
                                    Select Case osInfo.Version.Minor
                                        Case 0
                                            os = "Windows Vista"
                                        Case Else
                                            os = "Windows7"
                                    End Select
                                End If
                        End Select
                        If os = "Windows Vista" Or os = "Windows7" Or osInfo.Version.Major >= 6 Then
                            My.Computer.FileSystem.CopyFile(strCurrentEXE, strUpdateEXE, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
                        Else
                            My.Computer.FileSystem.CopyFile(strCurrentEXE, strUpdateEXE, True)
                        End If
                    End If
                End If

                On Error GoTo 0


                Dim strDLL As String = "\DXF2Vup.dll"

                On Error Resume Next

                ' The DLL next to the executable is replaced from the master folder when the
                ' master copy is newer, or copied in when it is missing. If no master copy exists,
                ' nothing is done.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & strDLL) Then
                    If My.Computer.FileSystem.FileExists(gIni.strMstaFolder & strDLL) Then
                        If FileDateTime(gIni.strMstaFolder & strDLL) > FileDateTime(My.Application.Info.DirectoryPath & strDLL) Then
                            My.Computer.FileSystem.CopyFile(gIni.strMstaFolder & strDLL, My.Application.Info.DirectoryPath & strDLL, True)
                        End If
                    End If
                Else
                    If My.Computer.FileSystem.FileExists(gIni.strMstaFolder & strDLL) Then
                        My.Computer.FileSystem.CopyFile(gIni.strMstaFolder & strDLL, My.Application.Info.DirectoryPath & strDLL, True)
                    End If
                End If

                On Error GoTo 0

                On Error Resume Next

                ' The user folder and the picture folder are created if missing. Failures are
                ' ignored, so later steps that depend on these folders can still fail.
                If (Not My.Computer.FileSystem.DirectoryExists(gIni.strUserFolder)) Then My.Computer.FileSystem.CreateDirectory(gIni.strUserFolder)

                On Error GoTo 0

                On Error Resume Next

                If (Not My.Computer.FileSystem.DirectoryExists(gIni.strPicPQFolder)) Then My.Computer.FileSystem.CreateDirectory(gIni.strPicPQFolder)

                On Error GoTo 0


                Dim strMdb As String

                strMdb = "\MethodDB.mdb"

                On Error Resume Next

                ' Each database is copied from the master folder only when the user folder lacks
                ' it, so user data is never overwritten here.
                If My.Computer.FileSystem.FileExists(gIni.strUserFolder & strMdb) = False Then
                    My.Computer.FileSystem.CopyFile(gIni.strMstaFolder & strMdb, gIni.strUserFolder & strMdb, True)
                End If

                On Error GoTo 0

                strMdb = "\RunCostDB.mdb"

                On Error Resume Next

                If My.Computer.FileSystem.FileExists(gIni.strUserFolder & strMdb) = False Then
                    My.Computer.FileSystem.CopyFile(gIni.strMstaFolder & strMdb, gIni.strUserFolder & strMdb, True)
                End If

                On Error GoTo 0


                ' strMdb still holds "\RunCostDB.mdb" from the step above, so both connections
                ' below open the user copy of that database. This part runs after On Error GoTo 0,
                ' so a failure to open or query it raises an error.
                Dim cn As New OleDbConnection
                Dim cmd As New OleDbCommand
                Dim strCnsText As String
                Dim blnTableFlg As Boolean

                Dim strTableName As String

                blnTableFlg = False

                'データベースへ接続
                strTableName = "tblCost"
                strCnsText = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gIni.strUserFolder & strMdb
                With cn
                    .ConnectionString = strCnsText
                    .Open()
                End With
                cmd.Connection = cn

                cmd.CommandText = "select * from " & strTableName
                Dim rdr As OleDbDataReader = cmd.ExecuteReader()

                ' An empty tblCost gives the defaults 31, 10 and 0. Otherwise only the first row
                ' is read, and the loop exits after one pass. The values go through CSngSafty and
                ' CIntSafty rather than direct conversions.
                If rdr.HasRows = False Then
                    gIni.sngRunCost = 31
                    gIni.intTax = 10
                    gIni.intTaxDispFlg = 0
                Else
                    While rdr.Read()
                        gIni.sngRunCost = CSngSafty(rdr.Item("RunCost").ToString)
                        gIni.intTax = CIntSafty(rdr.Item("ConsTax").ToString)
                        gIni.intTaxDispFlg = CIntSafty(rdr.Item("TaxDispFlg").ToString)

                        Exit While
                    End While
                End If
                rdr.Close()
                cn.Close()

                strCnsText = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gIni.strUserFolder & strMdb
                ' The connection is reopened to look up the table list, because it was closed
                ' after the reader finished.
                With cn
                    .ConnectionString = strCnsText
                    .Open()
                End With
                cmd.Connection = cn

                strTableName = "tblColorName"
                blnTableFlg = False

                ' スキーマテーブルの情報を取得
                Dim schema As DataTable = cn.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Tables, New Object() {vbNullString, vbNullString, vbNullString, "TABLE"})

                Dim r As DataRow
                For Each r In schema.Rows
                    ' テーブル名が存在するか調べる
                    If strTableName = r.Item(2) Then
                        blnTableFlg = True
                        Exit For
                    End If
                Next

                ' If tblColorName is missing from the user database, Jet's SELECT INTO with the
                ' bracketed external-database prefix creates it as a copy of the master RunCostDB
                ' table, data included.
                If blnTableFlg = False Then
                    Dim intInx2 As Short
                    Dim strDatabase As String

                    intInx2 = 1
                    'データベースへ接続
                    strDatabase = "[;database=" & gIni.strMstaFolder & "\RunCostDB.mdb]."
                    cmd.CommandText = "select * into " & strTableName & " from " & strDatabase & strTableName
                    cmd.ExecuteNonQuery()
                End If

                cn.Close()

                On Error GoTo 0

                ' Resetting the flag makes the next ProcessPageOutSyoki call run the recovery
                ' check and the L_W reset again. Phase 0 makes DisplayPage show the first page.
                mintStartINI_Chk = 0
                L_W.PhaseNo = 0
                DisplayPage()

            Else

                ' Tag is cleared first, so this branch runs once even if ProcessPageInStart fails
                ' and leaves the sub early.
                Me.Tag = ""

                ' The command line is read as: index 1 is the job number, index 2 is the phase,
                ' and index 3 is the optional KanriNo. KanriNo is read only when the upper bound
                ' is exactly 3, which means three arguments after the program path.
                L_W.JobNo = CIntSafty(System.Environment.GetCommandLineArgs()(1).ToString())
                L_W.PhaseNo = CIntSafty(System.Environment.GetCommandLineArgs()(2).ToString())

                If System.Environment.GetCommandLineArgs().GetUpperBound(0) = 3 Then
                    L_W.KanriNo = Trim(System.Environment.GetCommandLineArgs()(3).ToString())
                End If


                Select Case L_W.PhaseNo

                    ' Phases 0 and 1 need ProcessPageInStart to succeed before a page is shown.
                    ' Phase 3 goes straight to DisplayPage.
                    Case 0, 1

                        If Me.ProcessPageInStart() = False Then Exit Sub

                    Case 3

                End Select

                If L_W.MenuSw = 1 Then

                End If

                Call DisplayPage()

            End If

            Me.Cursor = Cursors.Default
            Me.Tag = ""

        End If
    End Sub

    Private Sub frmMain_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    ''' <summary>
    ''' Cancel holds the incoming e.Cancel and is written back at the end, so the value set before
    ''' this handler ran is kept on the normal path. When the user declines, the handler leaves
    ''' right after setting e.Cancel to True.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = e.Cancel
        Dim CloseReason As System.Windows.Forms.CloseReason = e.CloseReason

        '終了確認
        If mintUploadStart = 1 Then
        Else

            ' After an update launch (mintUploadStart) or a settings wipe (mintINI_DelFg), the
            ' confirmation and the settings save are skipped. In the wipe case, saving would
            ' recreate the ini files that were just deleted.
            If mintINI_DelFg = 1 Then
            Else
                If MsgBox("終了します。" & vbCrLf & _
                        "よろしいですか？", _
                        MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, _
                        "V-upⅢ いい換気プラン") = MsgBoxResult.No Then

                    e.Cancel = True

                    ' When the user answers No on the first page, the EULA button is shown again,
                    ' because cmdSyori hides it on every click.
                    If L_W.PhaseNo = 0 Then
                        cmdEULA.Visible = True
                    End If

                    Exit Sub
                End If

                L_WInit()

                ' In the window-state enum, 2 means maximized, and Load assigns this value
                ' straight back to WindowState. Position and size are saved only when the window
                ' is not maximized, so the normal-size bounds are kept.
                If Me.WindowState = FormWindowState.Maximized Then
                    gIni.intWindowState = 2
                Else
                    gIni.intWindowState = 0
                    gIni.lngLeft = Me.Left
                    gIni.lngTop = Me.Top
                    gIni.lngWidth = Me.Width
                    gIni.lngHeight = Me.Height
                End If

                ' The settings are written after L_WInit, so the L_W values saved are the cleared
                ' ones, not the ones from the current job.
                gIni.WriteSettings()
                L_W.WriteSettings()

            End If

        End If

        On Error Resume Next

        Dim f As Form
        ' ToArray takes a snapshot of the open forms, because closing a form while looping over
        ' the live collection would change that collection.
        For Each f In My.Application.OpenForms.Cast(Of Form)().ToArray()
            If f.Name <> Me.Name Then
                f.Close()
            End If
        Next

        ' The shared command is disposed before its connection is closed. If the closed database
        ' is the target data source, the folder's last-write time is set back to
        ' gdtKenFolderUpdate, so the database work leaves that timestamp at its stored value.
        If gcnDatabase.State = ConnectionState.Open Then
            gcmd.Dispose()

            gcnDatabase.Close()
            If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                On Error Resume Next
                System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                On Error GoTo 0
            End If

        End If

        If gcnMstDatabase.State = ConnectionState.Open Then
            gcnMstDatabase.Close()
        End If

        If gcnMstRoomDatabase.State = ConnectionState.Open Then
            gcnMstRoomDatabase.Close()
        End If

        If gcnKenmeiDatabase.State = ConnectionState.Open Then
            gcnKenmeiDatabase.Close()
        End If

        On Error GoTo 0
        e.Cancel = Cancel
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim blnRetValue As Boolean

        ' The current directory is set to the program folder. This lets later relative paths, such
        ' as the updater name in cmdUpdate_Click, resolve next to the executable.
        My.Computer.FileSystem.CurrentDirectory = My.Application.Info.DirectoryPath


        blnRetValue = CheckExecute()
        If blnRetValue = False Then
            Me.Close()
            End
        End If

        ' Only the mode values "119", "2" and "3" change the flags. "119" sets only the eco flag.
        ' "2" also sets the customer flag, and "3" sets the sales flag instead. Any other
        ' non-empty value leaves all three flags unchanged.
        If gMesc.MescMode <> "" Then

            '環境設定ファイルの書き込み
            If gMesc.MescMode = "119" Then
                gIni.intEcoMode = 1     '119モード
                gIni.intCustomer = 0     '119モード
                gIni.intEigyou = 0     '119モード
            ElseIf gMesc.MescMode = "2" Then
                gIni.intEcoMode = 1
                gIni.intCustomer = 1
                gIni.intEigyou = 0
            ElseIf gMesc.MescMode = "3" Then
                gIni.intEcoMode = 1
                gIni.intCustomer = 0
                gIni.intEigyou = 1
            End If


        End If


        ' This tag tells the first Activated event to run the one-time start-up work.
        Me.Tag = "Initialize"

        'コントロールの初期化
        Call InitiailizeControl()

        L_W.PhaseNo = 0

        Me.WindowState = gIni.intWindowState
        Me.StartPosition = FormStartPosition.Manual
        Me.Top = gIni.lngTop
        Me.Left = gIni.lngLeft

        '画面の大きさを固定
        Me.MaximumSize = New System.Drawing.Size(Me.Width, Me.Height)
        Me.MinimumSize = New System.Drawing.Size(Me.Width, Me.Height)

    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim strUpdateEXE As String = ""

        strUpdateEXE = "EFanPlanUp00.EXE"

        ' The name is relative, so the file is looked up in the current directory, which Load set
        ' to the program folder.
        If My.Computer.FileSystem.FileExists(strUpdateEXE) = False Then
            mstrMsg = "EFanPlanUp00.EXE が見つかりません。" & vbCrLf
            MsgBox(mstrMsg, MsgBoxStyle.Exclamation, Me.Text)
        Else
            Dim psi As New System.Diagnostics.ProcessStartInfo

            psi.UseShellExecute = True

            psi.FileName = strUpdateEXE

            Try
                System.Diagnostics.Process.Start(psi)
            Catch ex As System.ComponentModel.Win32Exception
                MsgBox(strUpdateEXE & "システムアップデート(" & strUpdateEXE & ") が起動しませんでした。" & ex.Message, MsgBoxStyle.Exclamation, Me.Text)
            End Try

            ' The flag is set after the launch attempt, whether or not the updater started. It
            ' makes FormClosing skip the confirmation and the settings save while the form closes.
            mintUploadStart = 1
            Me.Close()

        End If

    End Sub


    '次のフェーズに移行するか戻るか
    Public Function ProcessPageInUtil(ByRef intBeforePhase As Short) As Boolean

        ProcessPageInUtil = False

        ' Always returns True. intBeforePhase is not read or changed.
        ProcessPageInUtil = True

    End Function

    ''' <summary>
    ''' One handler serves three buttons and maps the clicked button's name to a direction: 0 for
    ''' cmdExit, 1 for cmdNext and 2 for cmdExit1. The EULA button is hidden on every click and
    ''' shown again only when a confirmation is declined on the first page.
    ''' </summary>
    Private Sub cmdSyori(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click, cmdExit.Click, cmdExit1.Click

        Dim strName As String
        Dim Direction As Integer
        strName = sender.name
        cmdEULA.Visible = False

        Select Case strName
            Case "cmdExit"
                Direction = 0
            Case "cmdNext"
                Direction = 1
            Case "cmdExit1"
                Direction = 2
        End Select


        '初期化
        If Direction = 0 Then
            ' Clicking Exit on the first page while holding Shift deletes the user settings files
            ' instead of following the normal phase change. On any other page the Shift key has no
            ' effect.
            If L_W.PhaseNo = 0 Then
                'Shiftキーが押されているか調べる
                If ((System.Windows.Forms.Control.ModifierKeys And _
                    System.Windows.Forms.Keys.Shift) = _
                    System.Windows.Forms.Keys.Shift) Then

                    If MsgBox("V-upⅢ用の設定ファイルを" & " クリアして終了します。" & vbCrLf & _
                            " ※各種の環境設定値は 初回インスト－ル時の状態となります。" & vbCrLf & vbCrLf & _
                            "よろしいですか？", _
                            MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, _
                            "V-upⅢ いい換気プラン") = MsgBoxResult.No Then
                        If L_W.PhaseNo = 0 Then
                            cmdEULA.Visible = True
                        End If
                        Exit Sub
                    End If

                    'ユーザー設定ファイル　全て削除
                    Dim strInstallPath As String
                    Dim strUserPath As String
                    Dim strPath As String
                    strInstallPath = My.Application.Info.DirectoryPath

                    strUserPath = System.Environment.GetFolderPath( _
                        Environment.SpecialFolder.LocalApplicationData)

                    Dim strIniFolder As String = ""
                    ' The settings folder is the EfanPlan folder under the local application-data
                    ' folder, created if missing. If that system path is empty, the install folder
                    ' is used instead.
                    If strUserPath <> "" Then
                        If (Not My.Computer.FileSystem.DirectoryExists(strUserPath & "\EfanPlan")) Then My.Computer.FileSystem.CreateDirectory(strUserPath & "\EfanPlan")
                        strIniFolder = strUserPath & "\EfanPlan"
                    Else
                        strIniFolder = strInstallPath
                    End If

                    'ユーザー管理ファイル対応
                    'Program Files\"があればPRO_Vr11
                    'なければVISTA対応 C:\Users\XXXXX\AppData\Local\EfanPlan
                    Dim intPathSw As Short
                    intPathSw = 0

                    strPath = My.Application.Info.DirectoryPath
                    ' IndexOf must be greater than 0, so a match at position 0 does not count.
                    ' "C:\Program Files\..." gives index 2 and mode 0. An install path outside
                    ' Program Files gives mode 1, and then ini files left in the install folder
                    ' are deleted too.
                    If strPath.IndexOf("\Program Files") > 0 Then
                        'XPモード
                        intPathSw = 0
                    Else
                        'Vistaモード
                        intPathSw = 1
                    End If

                    strPath = ""

                    strPath = strIniFolder & "\EFanPlan_10.ini"
                    If My.Computer.FileSystem.FileExists(strPath) Then
                        My.Computer.FileSystem.DeleteFile(strPath)
                    End If

                    strPath = strIniFolder & "\EFanLink_10.ini"
                    If My.Computer.FileSystem.FileExists(strPath) Then
                        My.Computer.FileSystem.DeleteFile(strPath)
                    End If

                    strPath = strIniFolder & "\FanPlanLayout.ini"
                    If My.Computer.FileSystem.FileExists(strPath) Then
                        My.Computer.FileSystem.DeleteFile(strPath)
                    End If

                    strPath = strIniFolder & "\FanPlanLayoutD.ini"
                    If My.Computer.FileSystem.FileExists(strPath) Then
                        My.Computer.FileSystem.DeleteFile(strPath)
                    End If


                    If intPathSw = 1 Then
                        'XPモードPRO_Vr10（古）の設定ファイルを強制的に削除

                        strPath = strInstallPath & "\EFanPlan_10.ini"
                        If My.Computer.FileSystem.FileExists(strPath) Then
                            My.Computer.FileSystem.DeleteFile(strPath)
                        End If

                        strPath = strInstallPath & "\EFanLink_10.ini"
                        If My.Computer.FileSystem.FileExists(strPath) Then
                            My.Computer.FileSystem.DeleteFile(strPath)
                        End If

                        strPath = strInstallPath & "\FanPlanLayout.ini"
                        If My.Computer.FileSystem.FileExists(strPath) Then
                            My.Computer.FileSystem.DeleteFile(strPath)
                        End If

                        strPath = strInstallPath & "\FanPlanLayoutD.ini"
                        If My.Computer.FileSystem.FileExists(strPath) Then
                            My.Computer.FileSystem.DeleteFile(strPath)
                        End If

                    End If

                    ' This flag makes FormClosing skip the confirmation and the settings save, so
                    ' the deleted files are not written again on the way out.
                    mintINI_DelFg = 1
                    Me.Close()

                    Exit Sub
                End If
            Else
                'Shiftキーが押されていても何もしない
            End If
        End If


        Dim blnClose As Boolean

        Me.Cursor = Cursors.WaitCursor
        ' ChangePhase receives the direction and blnClose. The form closes only if blnClose is
        ' True after the call. The wait cursor is shown while the phase change runs.
        Call ChangePhase(Direction, blnClose)
        Me.Cursor = Cursors.Default
        If blnClose Then
            Me.Close()
        Else
        End If

    End Sub

    Private Sub txtSyoki_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSyoki_1.Enter, txtSyoki_0.Enter

        '文字列全選択中
        SelectText(sender)

    End Sub

End Class
