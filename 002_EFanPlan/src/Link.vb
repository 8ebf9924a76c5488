' Holds the plan program's shared session, drawing and display settings as public fields and keeps
' them in an INI file section named "Link". The constructor loads every field once from that file,
' and WriteSettings writes the same keys back. Callers change fields in memory and must call
' WriteSettings for the change to reach the file. Both methods choose the file by the same rule:
' beside the executable, or under the user's local application data folder when the executable
' sits below a "\Program Files" directory. Fields are never reread after construction, so another
' instance's later write is seen only by objects created afterwards.
Option Strict Off
Option Explicit On

''' <summary>
''' Each instance is a snapshot of the file taken at construction. When two instances write in turn,
''' the file ends up holding, key by key, whatever the last writer had.
''' </summary>
Friend Class Link

#Region "定数"

    ''' <summary>
    ''' File name only. The folder is chosen at run time in both Class_Initialize_Renamed and
    ''' WriteSettings, and the two must keep the same rule so that reads and writes reach the same
    ''' file.
    ''' </summary>
    Const mcstrIniFileName As String = "EFanLink_10.ini" 'iniファイル名

#End Region

#Region "パブリック変数"

    ''' <summary>
    ''' Filled through implicit string-to-Short conversion, so the stored text must be numeric and
    ''' within Short's range (-32768..32767). The same holds for every Short field below.
    ''' </summary>
    Public JobNo As Short                   'JOB No
    Public PhaseNo As Short                 '階層 No（１を設定）
    Public KanriNo As String                '物件記号
    Public Kenmei As String                 '物件名称
    ''' <summary>
    ''' Loads as 0 when the key is absent, so readers see neither 50 nor 60 until a value has been
    ''' written.
    ''' </summary>
    Public Hz As Short                      'F値（周波数）６０、５０
    Public PlanNo As Short                  'Plan No
    Public PlanName As String               'Plan 名称
    Public VentChk As Short                 'VA有り無し
    ''' <summary>
    ''' Converted from text by Visual Basic's runtime conversion, so the stored form must be
    ''' numeric. It is written back in the Single's default string form.
    ''' </summary>
    Public Vent As Single                   'VA量 ※m3
    Public Location As Short                '設置場所  0:機械室  2:天井カセット
    Public FireArea As Short                '防煙区画(0:なし 1:あり)
    Public Kenzai As Short                  '建材(0:その他　1:軒裏)
    Public ProgName As String               '軒裏設定メッセージたまに出す
    Public ZumenCnt As Short                '図面枚数
    ''' <summary>
    ''' Defaults to 1 when the key is absent, unlike ZumenCnt and ZumenMode, which default to 0.
    ''' </summary>
    Public ZumenID As Short                 '負圧区画図面 ID(1:系統図 2:平面図 3:対策図)
    Public HinbanSw As Short                '原品番使用作成フラグ(0:原品番なし 1:原品番あり)
    ''' <summary>
    ''' Defaults to 0 when the key is absent, so any scaling by it gives 0 until a real value is
    ''' stored.
    ''' </summary>
    Public Ratio As Double                  '系統図表示倍率
    Public OffsetX As Double                '系統図 X 軸開始位置のオフセット
    Public OffsetY As Double                '系統図 Y 軸開始位置のオフセット
    ''' <summary>
    ''' Falls back to the text "2.5" when the key is missing, converted like a stored value.
    ''' </summary>
    Public RoomHeight As Single             '系統図スペース標高の高さ ※m
    Public FloorName As String              '系統図スペース再高切換単位
    ''' <summary>
    ''' Falls back to the text "1.65" when the key is missing.
    ''' </summary>
    Public RoomMat As Single                '部屋割面
    Public VerNo As String                  'Ver No
    Public PrnPlanSw As Short               '空調機の図面出力フラグ(0:出力しない 1:出力する)
    Public MenuSw As Short                  'メニュー画面のタイプ(0:旧フォーマット 1:新フォーマット)
    Public ExcelSw As Short                 '個別機器一覧表の出力、レイアウトタイプ(0:通常タイプ 1:別タイプ)
    Public AllPrintSw As Short              '全部印刷タイプ(0:旧タイプ 1:新タイプ)
    Public Parson As String                 '担当者
    Public BookName As String               '見積書題名
    Public ZumenMode As Short               '図面作成時の初期表示モード(0:１面付け 1:重ね表示 2:統合図)
    Public PriceSw As Integer               '販売金額の表示フラグ
    Public SQLSw As Integer                 'SQL用フラグ
    Public InfoLeft As Integer              'カタログ情報が属するフォームの位置(左)
    Public InfoTop As Integer               'カタログ情報が属するフォームの位置(上)
    ''' <summary>
    ''' The nine floor names are separate fields, each read and written under its own key (Floor_1
    ''' through Floor_9) with an empty default. A tenth would need a field plus one line in each
    ''' method.
    ''' </summary>
    Public Floor_1 As String               'フロア名称
    Public Floor_2 As String               'フロア名称
    Public Floor_3 As String               'フロア名称
    Public Floor_4 As String               'フロア名称
    Public Floor_5 As String               'フロア名称
    Public Floor_6 As String               'フロア名称
    Public Floor_7 As String               'フロア名称
    Public Floor_8 As String               'フロア名称
    Public Floor_9 As String               'フロア名称
    ''' <summary>
    ''' Defaults to 1. It is loaded through CInt and then narrowed to Short, so a stored value
    ''' outside -32768..32767 throws OverflowException in the constructor.
    ''' </summary>
    Public PlanGroupNo As Short             '現在のPlanGroupNo
    Public AllPrint_BuCntNow As Short       '現在の部屋グループ
    Public Kyoku_PQ As Short                '局舎　パリューアンドクオリティー
    Public InfoAreaLeft As Integer          'カタログ情報エリア表示位置
    Public InfoAreaTop As Integer           'カタログ情報エリア表示位置
    Public ConsTax As Integer               '消費税
    Public SelectSeisan As Integer          '部品精算表 印刷 ▼をクリック選択状態
    Public SelectSeisan2 As Integer         '部品精算表 印刷 ▼をクリック選択状態
    Public PlanEditDate As String           '最後に開いたPlanの編集日付
    ''' <summary>
    ''' Declared Integer while PlanGroupNo is Short, so assigning this to PlanGroupNo narrows it
    ''' implicitly under Option Strict Off.
    ''' </summary>
    Public PlanGroupNoPre As Integer        'PlanGroupNoを一つ前の値に戻すため
    Public PlanFlg As String                'プランフラグ
    Public Hz_chg As Short                  '50/60切り替え有り/なし
    Public SankouOutLocal As Short          '設備機器一覧表（仮）参考見積書出力
    Public RoomAreaChg As Short             '部屋のエリア変更有り/なし
    Public MesWinLeft As Integer             '電化優結果画面の位置
    Public MesWinTop As Integer             '電化優結果画面の位置
    Public VA_OutSW As Integer              '操作パネルの出力をVAにする
    ''' <summary>
    ''' Loads as 1 when the key is absent.
    ''' </summary>
    Public UndoMDBCnt As Integer            'Undo用MDBのバックアップ数（３）
    Public SelectSeisan_K As Integer        '機器精算表　印刷　▼をクリック選択状態
    Public SelectSeisan2_K As Integer       '機器精算表　Excel　▼をクリック選択状態

#End Region

    ''' <summary>
    ''' Runs only from New. Each key is requested with a default string in the third argument, and
    ''' the text left in strBuf is then converted to the field's type by implicit conversion.
    ''' Non-numeric text for a numeric field throws here, so the object is never created.
    ''' </summary>
    Private Sub Class_Initialize_Renamed()

        ' Starts from the executable's folder; the branch below may redirect it.
        Dim stsIniFile As String = My.Application.Info.DirectoryPath & "\" & mcstrIniFileName
        Dim stsPath As String = My.Application.Info.DirectoryPath
        ' IndexOf must be greater than 0, not just non-negative. For "C:\Program Files (x86)\EFan"
        ' it returns 2, so the file moves to <LocalApplicationData>\EfanPlan\EFanLink_10.ini. The
        ' search text is also a prefix of "\Program Files (x86)", so both install roots are
        ' redirected. The match is case-sensitive.
        If stsPath.IndexOf("\Program Files") > 0 Then
            Dim MyDoc As String = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)

            Dim Filename As String = ""
            ' When the folder lookup returns an empty string, the path stays beside the
            ' executable. No folder is created on the read path; only WriteSettings creates it.
            If MyDoc <> "" Then
                stsIniFile = MyDoc + "\EfanPlan\" & mcstrIniFileName
            End If
        End If

        ' One buffer serves every key. Each call overwrites its contents, so each field must take
        ' ToString right after its own call, before the next read. Capacity 255 is passed as the
        ' size and bounds how many characters one value can return.
        Dim strBuf As New System.Text.StringBuilder()
        strBuf.Capacity = 255

        ' The section "Link" and these key names must match WriteSettings exactly, or a saved
        ' value is never read back.
        Call Ini.GetPrivateProfileString("Link", "JobNo", "0", strBuf, strBuf.Capacity, stsIniFile)
        JobNo = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "PhaseNo", "0", strBuf, strBuf.Capacity, stsIniFile)
        PhaseNo = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "KanriNo", "", strBuf, strBuf.Capacity, stsIniFile)
        KanriNo = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "Kenmei", "", strBuf, strBuf.Capacity, stsIniFile)
        Kenmei = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "Hz", "0", strBuf, strBuf.Capacity, stsIniFile)
        Hz = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "PlanNo", "0", strBuf, strBuf.Capacity, stsIniFile)
        PlanNo = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "PlanName", "", strBuf, strBuf.Capacity, stsIniFile)
        PlanName = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "VentChk", "0", strBuf, strBuf.Capacity, stsIniFile)
        VentChk = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "Vent", "0", strBuf, strBuf.Capacity, stsIniFile)
        Vent = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "Location", "0", strBuf, strBuf.Capacity, stsIniFile)
        Location = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "FireArea", "0", strBuf, strBuf.Capacity, stsIniFile)
        FireArea = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "Kenzai", "0", strBuf, strBuf.Capacity, stsIniFile)
        Kenzai = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "ProgName", "", strBuf, strBuf.Capacity, stsIniFile)
        ProgName = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "ZumenCnt", "0", strBuf, strBuf.Capacity, stsIniFile)
        ZumenCnt = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "ZumenID", "1", strBuf, strBuf.Capacity, stsIniFile)
        ZumenID = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "HinbanSw", "0", strBuf, strBuf.Capacity, stsIniFile)
        HinbanSw = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "Ratio", "0", strBuf, strBuf.Capacity, stsIniFile)
        Ratio = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "OffsetX", "0", strBuf, strBuf.Capacity, stsIniFile)
        OffsetX = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "OffsetY", "0", strBuf, strBuf.Capacity, stsIniFile)
        OffsetY = strBuf.ToString

        Call Ini.GetPrivateProfileString("Link", "RoomHeight", "2.5", strBuf, strBuf.Capacity, stsIniFile)
        RoomHeight = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "FloorName", "", strBuf, strBuf.Capacity, stsIniFile)
        FloorName = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "RoomMat", "1.65", strBuf, strBuf.Capacity, stsIniFile)
        RoomMat = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "VerNo", "", strBuf, strBuf.Capacity, stsIniFile)
        VerNo = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "PrnPlanSw", "0", strBuf, strBuf.Capacity, stsIniFile)
        PrnPlanSw = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "MenuSw", "0", strBuf, strBuf.Capacity, stsIniFile)
        MenuSw = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "ExcelSw", "0", strBuf, strBuf.Capacity, stsIniFile)
        ExcelSw = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "AllPrintSw", "0", strBuf, strBuf.Capacity, stsIniFile)
        AllPrintSw = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "Parson", "", strBuf, strBuf.Capacity, stsIniFile)
        Parson = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "BookName", "", strBuf, strBuf.Capacity, stsIniFile)
        BookName = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "ZumenMode", "0", strBuf, strBuf.Capacity, stsIniFile)
        ZumenMode = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "PriceSw", "0", strBuf, strBuf.Capacity, stsIniFile)
        PriceSw = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "SQLSw", "0", strBuf, strBuf.Capacity, stsIniFile)
        SQLSw = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "InfoLeft", "0", strBuf, strBuf.Capacity, stsIniFile)
        InfoLeft = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "InfoTop", "0", strBuf, strBuf.Capacity, stsIniFile)
        InfoTop = strBuf.ToString

        Call Ini.GetPrivateProfileString("Link", "Floor_1", "", strBuf, strBuf.Capacity, stsIniFile)
        Floor_1 = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "Floor_2", "", strBuf, strBuf.Capacity, stsIniFile)
        Floor_2 = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "Floor_3", "", strBuf, strBuf.Capacity, stsIniFile)
        Floor_3 = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "Floor_4", "", strBuf, strBuf.Capacity, stsIniFile)
        Floor_4 = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "Floor_5", "", strBuf, strBuf.Capacity, stsIniFile)
        Floor_5 = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "Floor_6", "", strBuf, strBuf.Capacity, stsIniFile)
        Floor_6 = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "Floor_7", "", strBuf, strBuf.Capacity, stsIniFile)
        Floor_7 = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "Floor_8", "", strBuf, strBuf.Capacity, stsIniFile)
        Floor_8 = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "Floor_9", "", strBuf, strBuf.Capacity, stsIniFile)
        Floor_9 = strBuf.ToString
        ' CInt is applied here, for the next two keys, and for Hz_chg, SankouOutLocal and
        ' RoomAreaChg before each value is narrowed to Short. The other numeric fields rely on
        ' direct implicit conversion from the text.
        Call Ini.GetPrivateProfileString("Link", "PlanGroupNo", "1", strBuf, strBuf.Capacity, stsIniFile)
        PlanGroupNo = CInt(strBuf.ToString)
        Call Ini.GetPrivateProfileString("Link", "AllPrint_BuCntNow", "0", strBuf, strBuf.Capacity, stsIniFile)
        AllPrint_BuCntNow = CInt(strBuf.ToString)
        Call Ini.GetPrivateProfileString("Link", "Kyoku_PQ", "0", strBuf, strBuf.Capacity, stsIniFile)
        Kyoku_PQ = CInt(strBuf.ToString)

        Call Ini.GetPrivateProfileString("Link", "InfoAreaLeft", "0", strBuf, strBuf.Capacity, stsIniFile)
        InfoAreaLeft = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "InfoAreaTop", "0", strBuf, strBuf.Capacity, stsIniFile)
        InfoAreaTop = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "ConsTax", "0", strBuf, strBuf.Capacity, stsIniFile)
        ConsTax = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "SelectSeisan", "0", strBuf, strBuf.Capacity, stsIniFile)
        SelectSeisan = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "SelectSeisan2", "0", strBuf, strBuf.Capacity, stsIniFile)
        SelectSeisan2 = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "PlanEditDate", "", strBuf, strBuf.Capacity, stsIniFile)
        PlanEditDate = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "PlanGroupNoPre", "0", strBuf, strBuf.Capacity, stsIniFile)
        PlanGroupNoPre = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "PlanFlg", "", strBuf, strBuf.Capacity, stsIniFile)
        PlanFlg = strBuf.ToString

        Call Ini.GetPrivateProfileString("Link", "Hz_chg", "0", strBuf, strBuf.Capacity, stsIniFile)
        Hz_chg = CInt(strBuf.ToString)
        Call Ini.GetPrivateProfileString("Link", "SankouOutLocal", "0", strBuf, strBuf.Capacity, stsIniFile)
        SankouOutLocal = CInt(strBuf.ToString)
        Call Ini.GetPrivateProfileString("Link", "RoomAreaChg", "0", strBuf, strBuf.Capacity, stsIniFile)
        RoomAreaChg = CInt(strBuf.ToString)
        Call Ini.GetPrivateProfileString("Link", "MesWinLeft", "0", strBuf, strBuf.Capacity, stsIniFile)
        MesWinLeft = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "MesWinTop", "0", strBuf, strBuf.Capacity, stsIniFile)
        MesWinTop = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "VA_OutSW", "0", strBuf, strBuf.Capacity, stsIniFile)
        VA_OutSW = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "UndoMDBCnt", "1", strBuf, strBuf.Capacity, stsIniFile)
        UndoMDBCnt = strBuf.ToString
        Call Ini.GetPrivateProfileString("Link", "SelectSeisan_K", "0", strBuf, strBuf.Capacity, stsIniFile)
        SelectSeisan_K = strBuf.ToString
        ' This is the last key read. A new setting needs a matching read here and a matching write
        ' in WriteSettings.
        Call Ini.GetPrivateProfileString("Link", "SelectSeisan2_K", "0", strBuf, strBuf.Capacity, stsIniFile)
        SelectSeisan2_K = strBuf.ToString

    End Sub

    ''' <summary>
    ''' Loads all fields from the file before returning, so a fresh instance reflects the file as it
    ''' stood at that moment.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Call Class_Initialize_Renamed()
    End Sub

    ''' <summary>
    ''' Writes every field back under section "Link", one key per call, covering the same keys the
    ''' constructor reads. Numeric fields become text through implicit conversion; for example, Hz =
    ''' 60 is stored as "60". Fields left untouched are rewritten with the values loaded at
    ''' construction, which overwrites any change made to the file in the meantime.
    ''' </summary>
    Public Sub WriteSettings()

        Dim stsIniFile As String = My.Application.Info.DirectoryPath & "\" & mcstrIniFileName
        Dim stsPath As String = My.Application.Info.DirectoryPath
        ' Same redirect rule as the constructor. It must stay identical, or writes and reads land
        ' in different files.
        If stsPath.IndexOf("\Program Files") > 0 Then
            Dim MyDoc As String = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)

            Dim Filename As String = ""
            If MyDoc <> "" Then
                stsIniFile = MyDoc + "\EfanPlan\" & mcstrIniFileName
                ' Creates the EfanPlan folder before the first write. CreateDirectory does nothing
                ' if the folder already exists.
                System.IO.Directory.CreateDirectory(MyDoc + "\EfanPlan")
            End If
        End If

        ' Each call is separate and its return value is ignored, so stopping partway leaves
        ' earlier keys updated and later ones as they were.
        Call Ini.WritePrivateProfileString("Link", "JobNo", JobNo, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "PhaseNo", PhaseNo, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "KanriNo", KanriNo, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "Kenmei", Kenmei, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "Hz", Hz, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "PlanNo", PlanNo, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "PlanName", PlanName, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "VentChk", VentChk, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "Vent", Vent, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "Location", Location, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "FireArea", FireArea, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "Kenzai", Kenzai, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "ProgName", ProgName, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "ZumenCnt", ZumenCnt, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "ZumenID", ZumenID, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "HinbanSw", HinbanSw, stsIniFile)
        ' Doubles and Singles are written in their default string form and read back through the
        ' same implicit conversion, so the two methods must keep using matching types for a round
        ' trip.
        Call Ini.WritePrivateProfileString("Link", "Ratio", Ratio, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "OffsetX", OffsetX, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "OffsetY", OffsetY, stsIniFile)

        Call Ini.WritePrivateProfileString("Link", "RoomHeight", RoomHeight, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "FloorName", FloorName, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "RoomMat", RoomMat, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "VerNo", VerNo, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "PrnPlanSw", PrnPlanSw, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "MenuSw", MenuSw, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "ExcelSw", ExcelSw, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "AllPrintSw", AllPrintSw, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "Parson", Parson, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "BookName", BookName, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "ZumenMode", ZumenMode, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "PriceSw", PriceSw, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "SQLSw", SQLSw, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "InfoLeft", InfoLeft, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "InfoTop", InfoTop, stsIniFile)

        Call Ini.WritePrivateProfileString("Link", "Floor_1", Floor_1, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "Floor_2", Floor_2, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "Floor_3", Floor_3, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "Floor_4", Floor_4, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "Floor_5", Floor_5, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "Floor_6", Floor_6, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "Floor_7", Floor_7, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "Floor_8", Floor_8, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "Floor_9", Floor_9, stsIniFile)
        ' PlanGroupNo and the other Short fields are written as plain whole numbers, which the
        ' constructor's CInt-then-narrow step reads back unchanged while they stay in Short range.
        Call Ini.WritePrivateProfileString("Link", "PlanGroupNo", PlanGroupNo, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "AllPrint_BuCntNow", AllPrint_BuCntNow, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "Kyoku_PQ", Kyoku_PQ, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "InfoAreaLeft", InfoAreaLeft, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "InfoAreaTop", InfoAreaTop, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "ConsTax", ConsTax, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "SelectSeisan", SelectSeisan, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "SelectSeisan2", SelectSeisan2, stsIniFile)

        Call Ini.WritePrivateProfileString("Link", "PlanEditDate", PlanEditDate, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "PlanGroupNoPre", PlanGroupNoPre, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "PlanFlg", PlanFlg, stsIniFile)

        Call Ini.WritePrivateProfileString("Link", "Hz_chg", Hz_chg, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "SankouOutLocal", SankouOutLocal, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "RoomAreaChg", RoomAreaChg, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "MesWinLeft", MesWinLeft, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "MesWinTop", MesWinTop, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "VA_OutSW", VA_OutSW, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "UndoMDBCnt", UndoMDBCnt, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "SelectSeisan_K", SelectSeisan_K, stsIniFile)
        Call Ini.WritePrivateProfileString("Link", "SelectSeisan2_K", SelectSeisan2_K, stsIniFile)

    End Sub

    Private Sub Class_Terminate_Renamed()

    End Sub

End Class
