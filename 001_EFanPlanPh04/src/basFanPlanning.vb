' Shared module for the planning program. It holds the database connections and settings objects
' used across forms, the Win32 declarations and printer structures, the phase and grid-column
' enums, and the helpers that hand control to other programs. ExeStart runs a helper executable
' and waits for it, keeping frmMain disabled or hidden until it exits. LinkExe instead saves the
' window placement and L_W state, closes the open databases and starts the next phase's program
' through Shell without waiting. chkVup2Proc and CntExecuteMono inspect the running processes,
' with ProcName resolving the names of programs hosted by Mono from their command line.
Imports System.Runtime.InteropServices

Module basFanPlanning

    Public Const mclngButtonMargin As Short = 150
    ''' <summary>
    ''' Set to 1 by LinkExe only after Shell reports a started process; nothing in this module
    ''' clears it.
    ''' </summary>
    Public mintUploadStart As Short

    'hwndをキーとしてウィンドウの矩形エリアを取得する
    Declare Function GetClientRect Lib "user32" (ByVal hwnd As Integer, ByRef lpRect As RECT) As Integer
    ''' <summary>
    ''' The alias selects the ANSI entry point, so lpBuffer is marshalled as an ANSI string. nSize
    ''' goes in as the buffer length and comes back as the number of characters written.
    ''' </summary>
    Declare Function GetComputerName Lib "kernel32" Alias "GetComputerNameA" _
        (ByVal lpBuffer As String, ByRef nSize As Integer) As Integer

    '//JET OLEDBのスキーマを表すGUID
    '//このGUIDに'関連付けられる"Members"をOpenSchemaで取得する
    '//参考:http://msdn.microsoft.com/library/ja/jpdnjtlc.aspx
    Public Const JET_SCHEMA_USERROSTER As String = "{947bb102-5d43-11d1-bdbf-00c04fb92675}"

    ''' <summary>
    ''' Handles and addresses are declared as Integer, so these calls carry 32-bit values.
    ''' GlobalLock returns the address for a handle from GlobalAlloc, and the block is only
    ''' addressable until GlobalUnlock, with GlobalFree after that.
    ''' </summary>
    Declare Function GlobalAlloc Lib "kernel32" (ByVal wFlags As Integer, _
                                                 ByVal dwBytes As Integer) As Integer

    Declare Function GlobalLock Lib "kernel32" (ByVal hMem As Integer) _
                                                As Integer
    Declare Sub CopyMemory Lib "kernel32" Alias "RtlMoveMemory" _
        (ByRef Destination As String, ByRef Source As String, ByVal Length As Integer)

    Declare Function GlobalUnlock Lib "kernel32" (ByVal hMem As Integer) _
                                                  As Integer

    Declare Function GlobalFree Lib "kernel32" (ByVal hMem As Integer) As Integer

    ' ByRef: the buffer comes back filled, as the API's string buffer did.
    Function GetWindowsDirectory(ByRef lpBuffer As String, ByVal nSize As Integer) _
            As Integer
        Return WinApi.Kernel32.GetWindowsDirectory(lpBuffer, nSize)
    End Function

    Function SetWindowPos _
        (ByVal hwnd As Integer, _
        ByVal hWndInsertAfter As Integer, _
        ByVal X As Integer, ByVal Y As Integer, _
        ByVal cx As Integer, ByVal cy As Integer, _
        ByVal wFlags As Integer) As Integer
        ' Forwards all seven arguments unchanged; ExeStart calls it with zero position and size.
        Return WinApi.User32.SetWindowPos(hwnd, hWndInsertAfter, X, Y, cx, cy, wFlags)
    End Function

    '//プロセスが終了しているかを示すAPI
    Declare Function GetExitCodeProcess Lib "kernel32" (ByVal hProcess As Integer, ByRef lpExitCode As Integer) As Integer
    Private Declare Function OpenProcess Lib "KERNEL32.DLL" (ByVal dwDesiredAccess As Integer, ByVal bInheritHandle As Integer, ByVal dwProcessId As Integer) As Integer
    Private Declare Function CloseHandle Lib "KERNEL32.DLL" (ByVal hObject As Integer) As Integer
    ''' <summary>
    ''' SYNCHRONIZE is the access right WaitForSingleObject needs on a process handle, so
    ''' OpenProcess asks for nothing more.
    ''' </summary>
    Private Const SYNCHRONIZE As Int32 = &H100000
    Private Declare Function WaitForSingleObject Lib "KERNEL32.DLL" (ByVal hHandle As Integer, ByVal dwMilliseconds As Integer) As Integer
    ''' <summary>
    ''' &amp;HFFFFFFFF as Int32 is -1. WaitForExitProcess takes it as its default, and it reaches
    ''' WaitForSingleObject's Integer still as -1, which the API treats as no time limit.
    ''' </summary>
    Private Const INFINITE As Int32 = &HFFFFFFFF
    ''' <summary>
    ''' Waits for another process by ID. If OpenProcess fails, for example because the process has
    ''' already exited, it returns at once without waiting. A call without a wait time waits
    ''' until the process exits.
    ''' </summary>
    Sub WaitForExitProcess(ByVal lProcessId As Int64, Optional ByVal lMilliseconds As Int64 = INFINITE)
        Dim hHandle As Int64
        Dim lRet As Int64

        hHandle = OpenProcess(SYNCHRONIZE, False, lProcessId)
        If hHandle <> 0 Then
            lRet = WaitForSingleObject(hHandle, lMilliseconds)
            ' The handle is closed whether the wait ended because the process exited or because
            ' the time ran out.
            Call CloseHandle(hHandle)
        End If
    End Sub

    Public gcnMstSpec As New OleDb.OleDbConnection

    ''' <summary>
    ''' Settings object shared by all forms. ExeStart and LinkExe copy window state and bounds into
    ''' it and call WriteSettings before starting another program.
    ''' </summary>
    Public gIni As New Ini
    ''' <summary>
    ''' Holds the job, phase and plan values passed between programs. LinkExe picks the next program
    ''' by its PhaseNo, and saves it with WriteSettings.
    ''' </summary>
    Public L_W As New Link
    Public gMesc As New Mesc
    Public gintSwFlg As Short

    ''' <summary>
    ''' Column offset of the room list in flexSelect, added to every column number in the grid
    ''' events. flexSelect has no fixed columns (Cols.Fixed = 0), so the offset stays 0 and the
    ''' numbers read as SelectTextMatrixIndex (26 HinbanB1, 28 Oem, 41 RoomIDSub, 43 Bikou).
    ''' </summary>
    Public Structure StartCelNum
        Public intStartCelNum_RoomList As Short     '部屋リストの開始列
    End Structure
    Public gintStartCelNum As StartCelNum

    ' Phaseコード
    Public Enum PhaseCode
        ''' <summary>
        ''' These values are compared with L_W.PhaseNo in LinkExe. Phases 0 to 2 show the copy
        ''' dialog and restart the main program, and phases 8, 9 and 15 have no program there.
        ''' Phases 10 to 12 all start the same Ph06 executable.
        ''' </summary>
        mcintPhaseSyoki = 0 '空
        mcintPhaseStart = 1
        mcintPhaseTop = 2   '空
        mcintPhaseBukken = 3
        mcintPhaseImport = 4
        mcintPhaseScale = 5
        mcintPhaseDivide = 6
        mcintPhaseSelect = 7
        mcintPhaseCalcDuctPre = 8
        mcintPhasePlanning = 9
        mcintPhaseCalcDuctSpec = 10
        mcintPhaseCalcDuct = 11
        mcintPhaseEdit1 = 12
        mcintPhaseEdit2 = 13
        mcintPhasePrint = 14
        mcintPhaseUtil = 15
        mcintPhaseQPrint = 16
    End Enum

    '------ Windowﾘｻｲｽﾞ用　仮
    Public gintWindowState As Short

    ''' <summary>
    ''' Sequential layout with the 256 characters held inline after the four Short fields, so the
    ''' whole structure marshals as one contiguous block.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Public Structure DEVNAMES
        Public wDriverOffset As Short
        Public wDeviceOffset As Short
        Public wOutputOffset As Short
        Public wDefault As Short
        <VBFixedString(256), MarshalAs(UnmanagedType.ByValArray, SizeConst:=256)>
        Public extData() As Char
    End Structure

    Public gcnDataCnStr As String
    Public gdbRD As OleDb.OleDbDataReader

    Public Const gcstrDataBaseOriginal As String = "EFanPlanOriginal.mdb"
    Public Const gcstrDataBase As String = "EFanPlan.mdb"
    Public Const gcstrMstHin As String = "MstHinE.mdb"
    Public Const gcstrMstRoom As String = "RoomDB.mdb"
    Public Const gcstrMstKaisya As String = "KaisyaDB.mdb"
    Public gcnMstCnStr As String
    Public gdbRDMst As OleDb.OleDbDataReader
    Public Const gcstrKenmei As String = "EKenmeiDB.mdb"
    Public gcnKenmeiCnStr As String
    Public Const gcstrVAData As String = "VAData_E.mdb"
    Public gcnVACnStr As String
    Public Const gcsngCalcTask As Double = 1.05
    Public Const gcstrSpec As String = "SpecDB.mdb"
    Public gintHinbanSw As Short

    ''' <summary>
    ''' Module-wide connections shared by every form. Before another program starts, LinkExe closes
    ''' gcnDatabase, gcnMstDatabase, gcnMstRoomDatabase and gcnKenmeiDatabase if they are open.
    ''' </summary>
    Public gcnDatabase As New OleDb.OleDbConnection
    Public gcmd As New OleDb.OleDbCommand
    Public gcnMstDatabase As New OleDb.OleDbConnection
    Public gcmdMst As New OleDb.OleDbCommand
    Public gcnMstRoomDatabase As New OleDb.OleDbConnection
    Public gcnMstKaisyaDatabase As New OleDb.OleDbConnection
    Public gcnKenmeiDatabase As New OleDb.OleDbConnection
    Public gcmdKen As New OleDb.OleDbCommand
    Public gcnVADatabase As New OleDb.OleDbConnection
    Public gcmdVA As New OleDb.OleDbCommand

    '-----------------------
    '   WindowsAPI宣言部
    '-----------------------
    Public Structure RECT        '長方形構造体
        ''' <summary>
        ''' The field order left, top, right, bottom matches the Win32 RECT that GetClientRect
        ''' fills. For a client area Left and Top come back as 0, so Right and Bottom are the width
        ''' and height.
        ''' </summary>
        Public Left_Renamed As Int32          'ウィンドウの左座標
        Public Top As Int32            'ウィンドウの上座標
        Public Right_Renamed As Int32
        Public Bottom As Int32
    End Structure

    ''' <summary>
    ''' Character counts for the two fixed arrays in DEVMODE, 32 each.
    ''' </summary>
    Public Const CCHDEVICENAME As Short = 32
    Public Const CCHFORMNAME As Short = 32

    '-----------------------
    '   DEVMODE構造体
    '-----------------------
    'Windowsのプリンタに関する設定を格納する構造体です。
    <StructLayout(LayoutKind.Sequential)>
    Public Structure DEVMODE
        ''' <summary>
        ''' No CharSet is given, so under the default Ansi set the Char arrays marshal as
        ''' single-byte characters. Field order is the byte order handed to the API, so fields
        ''' cannot be reordered or resized.
        ''' </summary>
        <VBFixedString(CCHDEVICENAME), MarshalAs(UnmanagedType.ByValArray, SizeConst:=CCHDEVICENAME)>
        Public dmDeviceName() As Char
        Public dmSpecVersion As Short
        Public dmDriverVersion As Short
        Public dmSize As Short
        Public dmDriverExtra As Short
        ''' <summary>
        ''' dmFields tells which members hold values. It is built by Or-ing the DM_ constants; for
        ''' example, DM_ORIENTATION Or DM_PAPERSIZE gives &amp;H3.
        ''' </summary>
        Public dmFields As Integer
        '---------------------
        '   ワークシートの向き
        '---------------------
        Public dmOrientation As Short  'ワークシートの向き
        '---------------------
        '   用紙サイズ
        '---------------------
        Public dmPaperSize As Short     '用紙サイズ
        Public dmPaperLength As Short   '用紙の長さ指定(10分の1mm単位)
        Public dmPaperWidth As Short    '用紙の幅指定(10分の1mm単位)
        '---------------------
        '   印字の倍率
        '---------------------
        Public dmScale As Short         '印字の倍率
        '---------------------
        '   印刷部数
        '---------------------
        Public dmCopies As Short
        '---------------------
        '   印刷給紙ソース
        '---------------------
        Public dmDefaultSource As Short 'デフォルト給紙ソース
        '---------------------
        '   印刷品質
        '---------------------
        Public dmPrintQuality As Short  '印刷品質
        '---------------------
        '   印刷色:カラー/モノクロ
        '---------------------
        Public dmColor As Short         'カラー/モノクロ
        '---------------------
        '   両面・片面印刷設定
        '---------------------
        Public dmDuplex As Short        '両面・片面印刷設定
        '---------------------
        '   解像度
        '---------------------
        Public dmYResolution As Short   '解像度
        '---------------------
        '   TrueType フォント
        '---------------------
        Public dmTTOption As Short      'TrueType フォント
        '---------------------
        '   ソート
        '---------------------
        Public dmCollate As Short       'ソート
        '---------------------
        '   用紙名
        '---------------------
        <VBFixedString(CCHFORMNAME), MarshalAs(UnmanagedType.ByValArray, SizeConst:=CCHFORMNAME)>
        Public dmFormName() As Char     '用紙名
        Public dmUnusedPadding As Short
        Public dmBitsPerPel As Integer
        Public dmPelsWidth As Integer
        Public dmPelsHeight As Integer
        Public dmDisplayFlags As Integer
        Public dmDisplayFrequency As Integer
    End Structure

    '-----------------------
    '   汎用定数宣言部
    '-----------------------
    Public Const PD_PRINTSETUP As Short = &H40S             'プリンダイアログ用定数

    Public Const gintMAX_SIZE As Short = 255S

    ''' <summary>
    ''' GMEM_MOVEABLE Or GMEM_ZEROINIT is &amp;H42: a movable block cleared to zero, whose address
    ''' must be obtained through GlobalLock.
    ''' </summary>
    Public Const GMEM_MOVEABLE As Short = &H2S      '可動メモリ確保用
    Public Const GMEM_ZEROINIT As Short = &H40S     '可動メモリ初期化確保用
    Public Const GHND As Boolean = True             '固定メモリブール値定数 

    ''' <summary>
    ''' Each DM_ constant here and the two below is a distinct bit of dmFields, so any set of them
    ''' combines with Or without overlap; for example, DM_COLOR Or DM_DUPLEX is &amp;H1800.
    ''' </summary>
    Public Const DM_PAPERSIZE As Integer = &H2
    Public Const DM_PAPERLENGTH As Integer = &H4
    Public Const DM_PAPERWIDTH As Integer = &H8
    Public Const DM_DEFAULTSOURCE As Integer = &H200
    Public Const DM_PRINTQUALITY As Integer = &H400
    Public Const DM_COLOR As Integer = &H800
    Public Const DM_DUPLEX As Integer = &H1000

    'DevModeのIntegervariable 
    Public Const DM_ORIENTATION As Integer = &H1            'ワークシート方向の設定可能
    Public Const DM_SCALE As Integer = &H10                 '印字倍率設定可能


    '-----------------------
    '   通信関連定数
    '-----------------------
    Public Const gstrSEP_DIR As String = "\"
    Public Const gstrSEP_URLDIR As String = "/"

    '-----------------------
    '   VAutomation 用 API、定数宣言
    '-----------------------
    Public Function FindExecutable(ByVal lpFile As String, ByVal lpDirectory As String, ByVal lpResult As System.Text.StringBuilder) As Integer
        Return WinApi.Shell32.FindExecutable(lpFile, lpDirectory, lpResult)
    End Function

    Public Const PROCESS_QUERY_INFORMATION As Integer = 1024
    ''' <summary>
    ''' GetExitCodeProcess reports this code while a process is still running, so a process that
    ''' itself exits with 259 reads as still active.
    ''' </summary>
    Public Const STILL_ACTIVE As Integer = 259
    Public Structure Eco_Work
        Public Dyy As Short
        Public Dmm As Short
        Public Ddd As Short
    End Structure
    Public Eco_W As Eco_Work
    Public gstrObjTarget As String
    Public gstrNewKanriNo As String

    ''' <summary>
    ''' Runs the program named in strProgName (a file name, optionally followed by a space and its
    ''' arguments) and waits for it to exit, with frmMain disabled meanwhile. frmMain is hidden only
    ''' for names outside the two groups below. The groups compare the whole string, so
    ''' "EFanPlanSub06.exe 1" hides the form, while any name containing "Sub04.exe" keeps it shown.
    ''' </summary>
    Public Sub ExeStart(ByRef strProgName As String)

        frmMain.Enabled = False

        'Main用のFormを隠して、Windowのタスクバーにアクティベーションも出さないように

        If strProgName = "EFanPlanSub06.exe" Or strProgName = "EFanPlanSub01.exe" Or strProgName = "EFanPlanSub09.exe" Or strProgName = "EFanPlanSub10.exe" Then
        ElseIf strProgName = "EFanPlanSub08.exe" OrElse strProgName = "EFanPlanSub05.exe" OrElse InStr(strProgName, "Sub04.exe") > 0 OrElse strProgName = "EFanPlanSub11.exe" Then
        Else
            frmMain.Hide()
        End If

        ' ********* プログラム呼び出し **************************************************
        Dim myProcess As New Process
        Dim param() As String = {}
        Dim sw As Short
        Dim strFileName As String
        ' The count from the helper decides the split. With more than one piece, piece 0 is the
        ' file and piece 1 the argument string; with one piece, the whole name is the file. Only
        ' piece 1 reaches Arguments.
        sw = SplitStringByDelimiter(strProgName, param, " ")
        If sw > 1 Then
            myProcess.StartInfo.FileName = param(0)
            myProcess.StartInfo.Arguments = param(1)
        Else
            myProcess.StartInfo.FileName = param(0)
        End If

        'EFanPlanSub02.exeの場合は処理完了用ファイルがあったら終了
        If param(0) = "EFanPlanSub02.exe" Then
            strFileName = gIni.strUserFolder & "\SUB02A.DAT"
            If My.Computer.FileSystem.FileExists(strFileName) = True Then
                My.Computer.FileSystem.DeleteFile(strFileName)      '完全に読込みが終了してたら、各作業フォルダにあるファイル削除
            End If
        End If

        ' Both branches store Normal, so Sub02 is always handed a normal window state whatever
        ' frmMain's state is, while WinState_01 keeps the real state.
        If param(0) = "EFanPlanSub02.exe" Then
            gIni.WinState_01 = gintWindowState
            If gIni.WinState_01 = FormWindowState.Normal Then
                gIni.intWindowState = FormWindowState.Normal
            Else        'Case FormWindowState.Maximized, FormWindowState.Minimized
                gIni.intWindowState = FormWindowState.Normal
            End If
            ' Written before Start, so the values are on disk before the child process exists.
            gIni.WriteSettings() 'これより前に実行

        End If

        ' If Start throws, for example for a missing file, frmMain is re-enabled and re-shown by
        ' the same name test, and the method returns without touching the marker.
        Try
            myProcess.Start()

        Catch ex As Exception
            frmMain.Enabled = True

            If strProgName = "EFanPlanSub06.exe" Or strProgName = "EFanPlanSub01.exe" Or strProgName = "EFanPlanSub09.exe" Or strProgName = "EFanPlanSub10.exe" Then
            ElseIf strProgName = "EFanPlanSub08.exe" OrElse strProgName = "EFanPlanSub05.exe" OrElse InStr(strProgName, "Sub04.exe") > 0 OrElse strProgName = "EFanPlanSub11.exe" Then
            Else
                frmMain.Show()
            End If

            Return
        End Try
        ' Polls once a second on the calling thread, so this method blocks until the child exits
        ' or the Sub02 marker appears; frmMain stays disabled throughout.
        While myProcess.HasExited = False
            System.Threading.Thread.Sleep(1000)
            ' This compares param(0), so the marker-file kill works with or without arguments,
            ' like the deletions before and after the run.
            If param(0) = "EFanPlanSub02.exe" Then
                strFileName = gIni.strUserFolder & "\SUB02A.DAT"
                If My.Computer.FileSystem.FileExists(strFileName) = True Then
                    Try
                        ' A failed Kill is ignored, for example when the child exited between the
                        ' file check and the call; the loop ends either way.
                        myProcess.Kill() '終了している子プロセスがある場合は、終了する
                    Catch ex As Exception
                    End Try
                    Exit While
                End If
            End If

        End While

        myProcess.Close()
        myProcess.Dispose()

        'EFanPlanSub02.exeの場合は処理完了用ファイルがあったら終了
        If param(0) = "EFanPlanSub02.exe" Then
            strFileName = gIni.strUserFolder & "\SUB02A.DAT"
            If My.Computer.FileSystem.FileExists(strFileName) = True Then
                My.Computer.FileSystem.DeleteFile(strFileName)      '完全に読込みが終了してたら、各作業フォルダにあるファイル削除
            End If
        End If

        frmMain.Enabled = True

        If strProgName = "EFanPlanSub06.exe" Or strProgName = "EFanPlanSub01.exe" Or strProgName = "EFanPlanSub09.exe" Or strProgName = "EFanPlanSub10.exe" Then
        ElseIf strProgName = "EFanPlanSub08.exe" OrElse strProgName = "EFanPlanSub05.exe" OrElse InStr(strProgName, "Sub04.exe") > 0 OrElse strProgName = "EFanPlanSub11.exe" Then
        Else
            frmMain.Show()
        End If
        'Visible Trueの後はウィンドウスタイルにAlwaysなんとかは必要なし
        SetWindowPos(frmMain.Handle.ToInt32(), -1, 0, 0, 0, 0, 67)
        SetWindowPos(frmMain.Handle.ToInt32(), -2, 0, 0, 0, 0, 67)

    End Sub

    '-----------------------------------------------------------------------------
    '　機能：Version No作成
    '　引数：
    '　戻値：
    '-----------------------------------------------------------------------------
    Public Sub SetVerNo()
        '20220634 upd start    最後の「.1」が抜けていたのを追加
        L_W.VerNo = "V-upⅢ Ver." & My.Application.Info.Version.Major & "." & CStr(Format(My.Application.Info.Version.Minor, "00"))
        L_W.VerNo = Trim(L_W.VerNo) & "." & My.Application.Info.Version.Revision
        '20220634 upd end
    End Sub

    '-----------------------------------------------------------------------------
    '　機能：指定されたEXE用のL_Wをクリア、セットしてShell実行
    '　引数：なし
    '　戻値：True=Shell成功
    '-----------------------------------------------------------------------------
    Public Function LinkExe() As Boolean
        ' Returns False when the dialog is cancelled, the phase maps to no program, the file is
        ' missing, or Shell returns 0. Settings are written and connections closed before the last
        ' three checks, so on those failures they are already saved and closed.
        Dim strEXE As String
        Dim strBuf As String
        Dim lret As Integer

        strEXE = ""

        ' PhaseNo values without a Case (CalcDuctPre, Planning, Util) leave strEXE empty, which
        ' fails the FileExists check further down.
        Select Case L_W.PhaseNo

            Case PhaseCode.mcintPhaseSyoki, PhaseCode.mcintPhaseStart, PhaseCode.mcintPhaseTop

                lret = frmCopy.ShowDialog()
                If lret = DialogResult.Cancel Then
                    Return False
                End If

                ' L_WInit runs before the command line is built, so JobNo and KanriNo go out as 0
                ' and empty while PhaseNo keeps its value. For example, phase 1 yields
                ' "EFanPlan.exe 0 1 " with a trailing space.
                L_WInit()
                strEXE = "EFanPlan.exe"
                strEXE = strEXE & " " & CType(L_W.JobNo, String)
                strEXE = strEXE & " " & CType(L_W.PhaseNo, String)
                strEXE = strEXE & " " & Trim(L_W.KanriNo)
            ' Each later phase maps to a fixed program file with no arguments.
            Case PhaseCode.mcintPhaseBukken
                strEXE = "EFanPlanPh00.exe"
            Case PhaseCode.mcintPhaseImport
                strEXE = "EFanPlanPh01.exe"
            Case PhaseCode.mcintPhaseScale
                strEXE = "EFanPlanPh02.exe"
            Case PhaseCode.mcintPhaseDivide
                strEXE = "EFanPlanPh03.exe"
            Case PhaseCode.mcintPhaseSelect '10/20
                strEXE = "EFanPlanPh04.exe"
            Case PhaseCode.mcintPhaseCalcDuctSpec
                strEXE = "EFanPlanPh06.exe"
            Case PhaseCode.mcintPhaseCalcDuct
                strEXE = "EFanPlanPh06.exe"
            Case PhaseCode.mcintPhaseEdit1
                strEXE = "EFanPlanPh06.exe"     'Sub06/Ph06兼用に変更 '2011/09/16
            Case PhaseCode.mcintPhaseEdit2
                strEXE = "EFanPlanPh09.exe"
            Case PhaseCode.mcintPhasePrint
                strEXE = "EFanPlanPh10.exe"
            Case PhaseCode.mcintPhaseQPrint
                strEXE = "EFanPlanPh11.exe"    '20230626
        End Select

        ' Window placement is stored per calling program, and the assembly name, in either listed
        ' spelling, picks which WinState_ slot gets gintWindowState. A normal window saves its
        ' current bounds. A maximized or minimized one only records Maximized, leaving the earlier
        ' bounds in gIni.
        strBuf = My.Application.Info.AssemblyName
        Select Case strBuf
            Case "EFanPlanPh01", "EFANPlaNPH01"
                gIni.WinState_01 = gintWindowState
                If gIni.WinState_01 = FormWindowState.Normal Then
                    gIni.intWindowState = FormWindowState.Normal
                    gIni.lngLeft = frmMain.Left
                    gIni.lngTop = frmMain.Top
                    gIni.lngWidth = frmMain.Width
                    gIni.lngHeight = frmMain.Height
                Else        'Case FormWindowState.Maximized, FormWindowState.Minimized
                    gIni.intWindowState = FormWindowState.Maximized
                End If
            Case "EFanPlanPh04", "EFANPlaNPH04"
                gIni.WinState_04 = gintWindowState
                If gIni.WinState_04 = FormWindowState.Normal Then
                    gIni.intWindowState = FormWindowState.Normal
                    gIni.lngLeft = frmMain.Left
                    gIni.lngTop = frmMain.Top
                    gIni.lngWidth = frmMain.Width
                    gIni.lngHeight = frmMain.Height
                Else        'Case FormWindowState.Maximized, FormWindowState.Minimized
                    gIni.intWindowState = FormWindowState.Maximized
                End If
            Case "EFanPlanPh06", "EFANPlaNPH06"
                gIni.WinState_06 = gintWindowState
                If gIni.WinState_06 = FormWindowState.Normal Then
                    gIni.intWindowState = FormWindowState.Normal
                    gIni.lngLeft = frmMain.Left
                    gIni.lngTop = frmMain.Top
                    gIni.lngWidth = frmMain.Width
                    gIni.lngHeight = frmMain.Height
                Else        'Case FormWindowState.Maximized, FormWindowState.Minimized
                    gIni.intWindowState = FormWindowState.Maximized
                End If
            Case "EFanPlanPh09", "EFANPlaNPH09"
                gIni.WinState_09 = gintWindowState
                If gIni.WinState_09 = FormWindowState.Normal Then
                    gIni.intWindowState = FormWindowState.Normal
                    gIni.lngLeft = frmMain.Left
                    gIni.lngTop = frmMain.Top
                    gIni.lngWidth = frmMain.Width
                    gIni.lngHeight = frmMain.Height
                Else        'Case FormWindowState.Maximized, FormWindowState.Minimized
                    gIni.intWindowState = FormWindowState.Maximized
                End If
            Case "EFanPlanPh10", "EFANPlaNPH10"
                gIni.WinState_10 = gintWindowState
                If gIni.WinState_10 = FormWindowState.Normal Then
                    gIni.intWindowState = FormWindowState.Normal
                    gIni.lngLeft = frmMain.Left
                    gIni.lngTop = frmMain.Top
                    gIni.lngWidth = frmMain.Width
                    gIni.lngHeight = frmMain.Height
                Else        'Case FormWindowState.Maximized, FormWindowState.Minimized
                    gIni.intWindowState = FormWindowState.Maximized
                End If
            ' Any other program always saves Normal and the current bounds, with no WinState_
            ' slot.
            Case Else
                gIni.intWindowState = FormWindowState.Normal
                gIni.lngLeft = frmMain.Left
                gIni.lngTop = frmMain.Top
                gIni.lngWidth = frmMain.Width
                gIni.lngHeight = frmMain.Height
        End Select

        ' Both settings objects are written before Shell, so their values exist before the next
        ' program starts.
        gIni.WriteSettings() 'これより前に実行
        L_W.WriteSettings()

        ' gcnDatabase is closed first. If its DataSource still equals gstrTargetKenDataSource, the
        ' folder's last-write time is set back to gdtKenFolderUpdate, and any error there is
        ' skipped by On Error Resume Next.
        If gcnDatabase.State = ConnectionState.Open Then
            gcnDatabase.Close()
            If gstrTargetKenDataSource = gcnDatabase.DataSource Then                            '他の人が変更してなかったら
                On Error Resume Next
                System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)   'Close前に更新日時を戻す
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

        'Shellコマンド経由で実行(Sub07/Ph07は例外）
        If InStr(strEXE, " ") > 0 Then
        Else
            ' A command containing a space carries arguments, so only a bare file name is checked
            ' with FileExists; an empty strEXE fails here.
            If My.Computer.FileSystem.FileExists(strEXE) = False Then
                Return False
            End If
        End If

        ' Shell starts the program without waiting and returns its process ID, with 0 meaning
        ' nothing started; mintUploadStart is set only on success.
        lret = Shell(strEXE, AppWinStyle.NormalFocus)
        If lret = 0 Then
            LinkExe = False
        Else
            LinkExe = True
            mintUploadStart = 1             'UploadSub11起動
        End If
    End Function

    '-----------------------------------------------------------------------------
    '　機能：プラン関連項目を初期化する
    '　引数：
    '　戻値：
    '-----------------------------------------------------------------------------
    Public Sub L_WInit()
        ' ZumenID and UndoMDBCnt restart at 1 and every other field at 0 or empty. PhaseNo is not
        ' touched, which LinkExe relies on when it builds its command line.
        L_W.JobNo = 0
        L_W.KanriNo = ""
        L_W.Kenmei = ""
        L_W.PlanNo = 0
        L_W.PlanName = ""
        L_W.ZumenCnt = 0
        L_W.ZumenID = 1
        L_W.HinbanSw = 0
        L_W.MenuSw = 0
        L_W.Floor_1 = ""
        L_W.Floor_2 = ""
        L_W.Floor_3 = ""
        L_W.Floor_4 = ""
        L_W.Floor_5 = ""
        L_W.Floor_6 = ""
        L_W.Floor_7 = ""
        L_W.Floor_8 = ""
        L_W.Floor_9 = ""
        L_W.UndoMDBCnt = 1
    End Sub

    ''' <summary>
    ''' Depth-first search in Controls order. A container's children are searched before its own
    ''' Name is compared, so a matching descendant is returned ahead of a matching container.
    ''' Returns Nothing when no control in the tree matches.
    ''' </summary>
    Function FindControl(ByVal hParent As Control, ByVal stName As String) As Control
        Dim item As Control
        FindControl = Nothing
        For Each item In hParent.Controls
            Dim buf As Control
            If item.HasChildren = True Then
                buf = FindControl(item, stName)
                If Not buf Is Nothing Then
                    FindControl = buf
                    Exit For
                End If
            End If
            If item.Name = stName Then
                FindControl = item
                Exit For
            End If
        Next
    End Function

    Public Function chkKanriNo(strKanriNo As String) As Boolean
        '<summary>
        '　ファイル名に利用できない文字をチェックする
        '　ファイル名に利用できない文字：\ / : * ? " < > | . ;
        '</summary>
        '<param name="strKanriNo">チェックを行う文字列</param>
        '<returns>チェックにパスした場合true、それ以外false</returns>

        Dim i As Integer        'Indexカウンタ
        Dim strBuf As String    '一時代入用

        '文字列の長さ分、繰り返す
        For i = 1 To strKanriNo.Length

            '１文字取得
            strBuf = Mid$(strKanriNo, i, 1)

            '１文字ずつチェック
            Select Case strBuf

                '使用できない文字
                Case "\", "/", ":", ".", ";", "*", "?", """", "<", ">", "|"
                    ' The first forbidden character ends the check; for example, "A-01" passes and
                    ' "A.01" fails at position 2. An empty string never enters the loop and
                    ' returns True.
                    Return False

            End Select
        Next

        Return True

    End Function

    '********************************************************************************
    '　機能：関連プロセスの起動有無を確認する
    '　引数：なし
    '　戻値：起動中ならFalse/無ければTrue
    '********************************************************************************
    ''' <summary>
    ''' Other running instances of this program that GetProcessesByName misses: under Mono they are
    ''' listed by the runtime's name (mono-sgen), so each process's command line (/proc/&lt;id&gt;/cmdline)
    ''' is searched for this program's file. Where there is no /proc (Windows) the result is 0.
    ''' </summary>
    Public Function CntExecuteMono() As Integer
        Dim strExistence As System.Diagnostics.Process  '列挙子
        Dim strSelf As String                           '自分のプログラムファイル
        Dim strArg As String
        Dim intCnt As Integer = 0

        ' Without an entry assembly there is no program path to compare against, so the count is
        ' 0.
        If System.Reflection.Assembly.GetEntryAssembly() Is Nothing Then Return 0
        strSelf = System.IO.Path.GetFullPath(System.Reflection.Assembly.GetEntryAssembly().Location)
        For Each strExistence In System.Diagnostics.Process.GetProcesses()
            ' The current process is skipped by Id, so the count covers other instances only; two
            ' more copies running give 2.
            If strExistence.Id <> Process.GetCurrentProcess.Id And System.IO.File.Exists("/proc/" & strExistence.Id & "/cmdline") Then
                Try
                    ' The command line is NUL-separated. Backslashes become slashes and each
                    ' argument is made absolute before the comparison; a relative argument
                    ' resolves against this process's current folder. Exit For counts a process
                    ' once even if the path appears twice.
                    For Each strArg In System.IO.File.ReadAllText("/proc/" & strExistence.Id & "/cmdline").Split(Chr(0))
                        If strArg <> "" AndAlso System.IO.Path.GetFullPath(strArg.Replace("\", "/")) = strSelf Then
                            intCnt = intCnt + 1
                            Exit For
                        End If
                    Next
                Catch ex As Exception
                    '終了したプロセスは数えない
                End Try
            End If
        Next
        Return intCnt
    End Function

    ' Mono reads a process's name when asked: one that ended after the listing gives "". Other
    ' programs run by Mono are listed by the runtime's name, so theirs is taken from the .exe on
    ' their command line (/proc/<id>/cmdline).
    Private Function ProcName(ByVal proc As Process) As String
        ' Any error, including one while reading the command line, gives "". A Mono process with
        ' no argument ending in .exe (checked case-insensitively) keeps its runtime name, such as
        ' "mono-sgen", because ProcName was already assigned. Non-Mono processes return
        ' ProcessName unchanged.
        Try
            ProcName = proc.ProcessName
            If ProcName.StartsWith("mono") AndAlso System.IO.File.Exists("/proc/" & proc.Id & "/cmdline") Then
                For Each strArg As String In System.IO.File.ReadAllText("/proc/" & proc.Id & "/cmdline").Split(Chr(0))
                    If strArg.ToLower.EndsWith(".exe") Then Return System.IO.Path.GetFileNameWithoutExtension(strArg.Replace("\", "/"))
                Next
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns False when another program from the name list is running, and True otherwise. Names
    ''' come through ProcName and are uppercased, so neither letter case nor Mono hosting affects
    ''' the match, and only names in this list count.
    ''' </summary>
    Public Function chkVup2Proc() As Boolean
        Dim proc As System.Diagnostics.Process
        Dim procList As Process()
        Dim currentProcess As System.Diagnostics.Process
        Dim shData As Short = 0
        Dim blnResult As Boolean

        blnResult = False

        ' Waits one second before listing and another second once a match is found, so each call
        ' takes at least one second.
        System.Threading.Thread.Sleep(1000)
        procList = System.Diagnostics.Process.GetProcesses()
        For Each currentProcess In procList

            Select Case UCase(ProcName(currentProcess))

                Case "EFANPLAN", "EFANPLANPH00", _
                    "EFANPLANPH01", "EFANPLANPH03", "EFANPLANPH04", "EFANPLANPH06", "EFANPLANPH09", "EFANPLANPH10", "EFANPLANPH11", _
                    "EFANPLANSUB01", "EFANPLANSUB02", "EFANPLANSUB03", "EFANPLANSUB04", "EFANPLANSUB06", "EFANPLANSUB07", "EFANPLANSUB10", _
                    "EFANPLANUTIL", "EFANPLANUPDAT2", "EFANPLANUPDATE"

                    ' The self test compares the assembly name with the raw ProcessName, not the
                    ' ProcName result. A listed program is skipped only when its ProcessName
                    ' equals this assembly's name.
                    If My.Application.Info.AssemblyName = currentProcess.ProcessName Then
                        ' 自作プロセスは対象外
                    Else
                        System.Threading.Thread.Sleep(1000)
                        On Error Resume Next
                        ' The first match sets shData and ends the search, so one other running
                        ' program is enough to return False.
                        shData = 1          '起動中のVer2プロセスを検出
                        Exit For
                        On Error GoTo 0
                    End If

            End Select

        Next

        If shData = 1 Then
            blnResult = False   '起動予定のVer2プロセスが起動した状態の時にはFalse

        Else
            blnResult = True

        End If

        Return blnResult

    End Function

    ''' <summary>
    ''' Column numbers 0 to 4 for one grid, in this order; code indexing by these names follows any
    ''' change to a value.
    ''' </summary>
    Public Enum DuctRA1TextMatrixIndex
        gcintDuctRA1_F = 0
        gcintDuctRA1_dF = 1
        gcintDuctRA1_D = 2
        gcintDuctRA1_dG = 3
        gcintDuctRA1_G = 4
    End Enum

    ''' <summary>
    ''' A separate two-column set numbered from 0 again, so its values overlap DuctRA1's and the two
    ''' cannot be mixed.
    ''' </summary>
    Public Enum DuctRA2TextMatrixIndex
        gcintDuctRA2_dH = 0
        gcintDuctRA2_H = 1
    End Enum

    Public Enum ZukeiListViewIndex
        ''' <summary>
        ''' Numbering starts at 1, so index 0 has no name here; Status is 1 and RoomID is 5.
        ''' </summary>
        gcintZukeiIdx_Status = 1
        gcintZukeiIdx_Key = 2
        gcintZukeiIdx_Kei = 3
        gcintZukeiIdx_RoomName = 4
        gcintZukeiIdx_RoomID = 5
    End Enum

    Enum flexRoomTextMatrixIndex
        ''' <summary>
        ''' No explicit values: members number from 0 in declaration order, Area 0 through Syousai
        ''' 30. Inserting a member shifts every later column; for example, Hinban would move from 29
        ''' to 30.
        ''' </summary>
        Area                    '空調面積(m2)
        ID                      'システムID
        ApplyKbnCode            '適用区分コード
        ApplyKbn                '適用区分
        Floor                   '階
        RoomName                '部屋名
        KikiTypeDisp            '機器種別名
        RoomAreaInputJou        '部屋面積(畳)
        RoomArea                '部屋面積(m2)
        RoomHeight              '部屋高さ
        KikiType_0              '機器種別
        KikiType_1              '機器種別
        RoomType                '部屋種別
        Ventilation             '換気回数(回/h)
        Venti_After             '換気回数(回/h)再計算後
        RoomCapacity            '収容人数
        NeedQ                   '計算選定風量(m3/h)
        RoomBlockID             'BlockID
        ZumenID                 '図面ID
        ZumenName               '作画シート名
        ColorCode               '色コード
        CalcType                '計算方式
        RoomID                  '部屋種別ID
        RoomIDSub               'BPID
        MatArea                 '小計対象面積 (m2)
        X1                      'X1
        Y1                      'Y1
        X2                      'X2
        Y2                      'Y2
        Hinban                  '選定品番
        Syousai                 '品番詳細
    End Enum

    Public Enum SelectTextMatrixIndex
        ''' <summary>
        ''' Explicit numbers 0 to 57, so adding a member never renumbers the others. Some names
        ''' recur in OtherTextMatrixIndex and HinbanTextMatrixIndex with different numbers: Hinban
        ''' is 23 here but 6 and 5 there.
        ''' </summary>
        gcintSelectIdx_ApplyKbn = 0    '適用区分
        gcintSelectIdx_Floor = 1   '階
        gcintSelectIdx_RoomName = 2    '室名
        gcintSelectIdx_RoomType = 3    '種類
        gcintSelectIdx_CalcType = 4    '計算
        gcintSelectIdx_RoomAreaInputM2 = 5 '面積m2
        gcintSelectIdx_RoomAreaInputJou = 6    '面積畳
        gcintSelectIdx_RoomArea = 7    '面積(m2)
        gcintSelectIdx_RoomHeight = 8  '高さ
        gcintSelectIdx_RoomCapacity = 9    '収容人数
        gcintSelectIdx_RoomID = 10    '内部設定ID
        gcintSelectIdx_VentCnt = 11    '換気
        gcintSelectIdx_Color = 12  '色
        gcintSelectIdx_MatArea = 13    '小計対象面積
        gcintSelectIdx_NeedQ = 14  '理論風量
        gcintSelectIdx_NeedP = 15  '物件登録PEK
        gcintSelectIdx_EffectQ0 = 16   '選定暫定
        gcintSelectIdx_EffectQ = 17    '選定風量(m3/h)
        gcintSelectIdx_EffectQ1 = 18   '選定再計算後
        gcintSelectIdx_Hantei = 19 '判定
        gcintSelectIdx_Syu = 20    '機器
        gcintSelectIdx_DuctDisp = 21   'DUCT寸法
        gcintSelectIdx_Hinname = 22    '品名
        gcintSelectIdx_Hinban = 23 '品番
        gcintSelectIdx_Daisu = 24  '台数
        gcintSelectIdx_HinnameB1 = 25  '外気品名
        gcintSelectIdx_HinbanB1 = 26   '外気品番
        gcintSelectIdx_DaisuB1 = 27    '外気台数
        gcintSelectIdx_Oem = 28    '関連品
        gcintSelectIdx_HinnameB2 = 29  '関連品名(未使用)
        gcintSelectIdx_HinbanB2 = 30   '関連品番(未使用)
        gcintSelectIdx_DaisuB2 = 31    '関連台数(未使用)
        gcintSelectIdx_CalcQ = 32  '再計算後風量(m3/h)
        gcintSelectIdx_CalcP = 33  '再計算後PEk
        gcintSelectIdx_Power = 34  '単相電力
        gcintSelectIdx_Powerprice = 35     '電力料金
        gcintSelectIdx_ZumenID = 36    '図面ID
        gcintSelectIdx_Tanka = 37  '単価
        gcintSelectIdx_TankaB1 = 38    '単価外気
        gcintSelectIdx_TankaB2 = 39    '単価関連品
        gcintSelectIdx_KikiFlg = 40    '機器確定フラグ
        gcintSelectIdx_RoomIDSub = 41  '部屋タイプ
        gcintSelectIdx_DuctSw = 42 'デフォルトSW
        gcintSelectIdx_Bikou = 43  '過去採用機器備考
        gcintSelectIdx_VentCntAfter = 44   '換気再計算後
        gcintSelectIdx_RoomTypeID = 45 'マスターID
        gcintSelectIdx_ApplyKbnID = 46 '適用区分ID
        gcintSelectIdx_FloorID = 47    '階ID
        gcintSelectIdx_HinAutoFlg = 48 '自動選定有無フラグ
        gcintSelectIdx_AreaNo = 49 'MAX99  '2008/08/13追加
        gcintSelectIdx_SelectNotch = 50    '現在のノッチ既定値
        gcintSelectIdx_NotchType = 51  '現在のノッチの種類
        gcintSelectIdx_HinbanPN = 52   '選定品品番PN2011/05/20追加
        gcintSelectIdx_CRName = 53 '同時給排気室名2011/05/20追加
        gcintSelectIdx_LVMainPN = 54   'ルーバー給排気PN
        gcintSelectIdx_KikiFlg_N = 55  'ルーバー給排気（Ｎ・蛇の目の場合）
        gcintSelectIdx_Out_Flg1 = 56
        gcintSelectIdx_Out_Flg2 = 57

    End Enum

    Public Enum DuctSA1TextMatrixIndex
        ''' <summary>
        ''' Implicit numbering from 0: B is 0 and dP1 is 8.
        ''' </summary>
        gcintDuctSA1_B                 '必要風量(m3/h)
        gcintDuctSA1_dA                '付加率
        gcintDuctSA1_Dlen              '計算用長さ
        gcintDuctSA1_Dpos              '位置
        gcintDuctSA1_A                 '実流量(m3/h)
        gcintDuctSA1_Room              '室名
        gcintDuctSA1_RoomID            'SystemID
        gcintDuctSA1_dA1               '修正付加率
        gcintDuctSA1_dP1               '計算用静圧
    End Enum

    Public Enum DuctSA2TextMatrixIndex
        ''' <summary>
        ''' Implicit numbering from 0: E is 0 and dC is 7.
        ''' </summary>
        gcintDuctSA2_E                 '排気量
        gcintDuctSA2_dJ                '修正付加率
        gcintDuctSA2_J                 '実流量(m3/h)
        gcintDuctSA2_dE                '付加率
        gcintDuctSA2_D                 '立上り長さ
        gcintDuctSA2_dD                '水平部長さ
        gcintDuctSA2_C                 '設計用送風機静圧
        gcintDuctSA2_dC                '配管抵抗

    End Enum

    Public Enum OtherTextMatrixIndex
        ''' <summary>
        ''' Implicit numbering from 0, Floor 0 through Out_Flg2 35, for 36 columns; inserting a
        ''' member renumbers everything after it.
        ''' </summary>
        gcintOtherIdx_Floor                    '階
        gcintOtherIdx_RoomName                 '室名
        gcintOtherIdx_RoomType                 '種類
        gcintOtherIdx_Syu                      '機器(固定)
        gcintOtherIdx_DuctDisp                 'DUCT寸法
        gcintOtherIdx_Hinname                  '品名
        gcintOtherIdx_Hinban                   '品番
        gcintOtherIdx_Daisu                    '台数
        gcintOtherIdx_HinNameB1                '外気品名
        gcintOtherIdx_HinbanB1                 '外気品番
        gcintOtherIdx_DaisuB1                  '外気台数
        gcintOtherIdx_Oem                      '関連品
        gcintOtherIdx_HinnameB2                '関連品名
        gcintOtherIdx_HinbanB2                 '関連品番
        gcintOtherIdx_DaisuB2                  '関連台数
        gcintOtherIdx_RoomID
        gcintOtherIdx_Tanka         '単価
        gcintOtherIdx_TankaB1           '単価外気
        gcintOtherIdx_TankaB2           '単価関連品
        gcintOtherIdx_KikiFlg                  '機器確定フラグ
        gcintOtherIdx_EffectQ0                 '選定暫定
        gcintOtherIdx_EffectQ                  '選定風量(m3/h)
        gcintOtherIdx_EffectQ1                 '選定再計算後
        gcintOtherIdx_DuctSw                   'デフォルトSW
        gcintOtherIdx_RoomIDSub
        gcintOtherIdx_RoomTypeID      'マスターID
        gcintOtherIdx_ApplyKbnID                '適用区分ID
        gcintOtherIdx_FloorID      '階ID
        gcintOtherIdx_NeedQ                     '計算風量(m3/h)
        gcintOtherIdx_HinAutoFlg                '自動選定有無フラグ
        gcintOtherIdx_HinbanPN                  '選定品品番PN
        gcintOtherIdx_CRName                    '同時給排気室
        '2011/06/28
        gcintOtherIdx_LVMainPN                  '非全熱(PN)
        gcintOtherIdx_KikiFlg_N                 '機器確定フラグしきい値
        gcintOtherIdx_Out_Flg1                  '外気ルーバーサイズ計算完了フラグ
        gcintOtherIdx_Out_Flg2                  '外気ルーバーサイズ計算完了フラグ

    End Enum

    Public Enum HinbanTextMatrixIndex
        ''' <summary>
        ''' Implicit numbering from 0: NotchSyu is 0 and KikiFlg_N is 24.
        ''' </summary>
        gcintHinbanIdx_NotchSyu                '分類
        gcintHinbanIdx_EffectQ0               '選定暫定
        gcintHinbanIdx_EffectQ        '選定風量(m3/h)
        gcintHinbanIdx_EffectQ1                 '選定再計算後
        gcintHinbanIdx_Hinname                  '品名
        gcintHinbanIdx_Hinban                   '品番
        gcintHinbanIdx_Daisu                    '台数
        gcintHinbanIdx_HinnameB1                '外気品名
        gcintHinbanIdx_HinbanB1                 '外気品番
        gcintHinbanIdx_DaisuB1           '外気台数
        gcintHinbanIdx_HinnameB2                '関連品名(未使用)
        gcintHinbanIdx_HinbanB2                 '関連品番(未使用)
        gcintHinbanIdx_DaisuB2                  '関連台数(未使用)
        gcintHinbanIdx_Tanka                    '単価
        gcintHinbanIdx_TankaB1                  '単価外気
        gcintHinbanIdx_TankaB2                  '単価関連品
        gcintHinbanIdx_Power                    '単相電力
        gcintHinbanIdx_Powerprice               '電力料金
        gcintHinbanIdx_KikiFlg                  '機器確定フラグ
        gcintHinbanIdx_NotchType                '選択ノッチの種類
        gcintHinbanIdx_NotchNo                  '選択ノッチの№
        gcintHinbanIdx_HinbanPN                 '選定品品番  2011/05/20追加
        gcintHinbanIdx_CRName                   '同時給排気室 2011/05/20追加
        gcintHinbanIdx_LVMainPN
        gcintHinbanIdx_KikiFlg_N                'しきい値用 2013/03/06追加
    End Enum

    Public Enum ZumenTextMatrixIndex
        ''' <summary>
        ''' Implicit numbering from 0: SeqNumber is 0 and Scale_S is 10.
        ''' </summary>
        gcintZumenIdx_SeqNumber             '図面連番
        gcintZumenIdx_FileName              'ファイル名
        gcintZumenIdx_ScaleFactor           '表示倍率
        gcintZumenIdx_SelectLeft            '選択範囲左
        gcintZumenIdx_SelectTop             '選択範囲上
        gcintZumenIdx_SelectWidth           '選択範囲幅
        gcintZumenIdx_Selectheight          '選択範囲高さ
        gcintZumenIdx_RealWidth             '実図面幅
        gcintZumenIdx_RealHeight            '実図面高さ
        gcintZumenIdx_ZumenName
        gcintZumenIdx_Scale_S
    End Enum

End Module
