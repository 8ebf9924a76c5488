' Keeps a set of shared job, plan, display and switch values in one object and persists them to an
' INI file, in a section named Link. Constructing the object calls Class_Initialize_Renamed, which
' works out the file path and reads every key into the public field of the same name, passing a
' default for each key. Callers then change fields and call WriteSettings, which stores all of
' them back under the same key names. Both methods choose the file the same way: next to the
' executable, or under the local application data folder when the executable is under Program
' Files.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic

Friend Class Link

    ''' <summary>
    ''' Only the file name is fixed here. The folder is chosen at run time from the executable's
    ''' location, separately in WriteSettings and in Class_Initialize_Renamed.
    ''' </summary>
    Const mcstrIniFileName As String = "EFanLink_10.ini" '設定ファイル名

    ''' <summary>
    ''' Each public field is stored under an INI key spelled exactly like the field. A new field
    ''' needs a write in WriteSettings and a read with a default in Class_Initialize_Renamed, or its
    ''' value is not kept between runs.
    ''' </summary>
    Public JobNo As Short
    Public PhaseNo As Short
    Public KanriNo As String
    Public Kenmei As String
    Public Hz As Short
    Public PlanNo As Short
    Public PlanName As String
    Public VentChk As Short
    Public Vent As Single
    Public Location As Short
    Public FireArea As Short
    Public Kenzai As Short
    Public ProgName As String
    Public ZumenCnt As Short
    ''' <summary>
    ''' Its default is "1" when read, unlike most numeric fields here, whose default is "0".
    ''' </summary>
    Public ZumenID As Short
    Public HinbanSw As Short
    ''' <summary>
    ''' Ratio and the offsets are written with CStr and read with CDbl, and both follow the current
    ''' culture. A value such as 0.5 reads back correctly only while the decimal separator is the
    ''' same when writing and when reading.
    ''' </summary>
    Public Ratio As Double
    Public OffsetX As Double
    Public OffsetY As Double

    ''' <summary>
    ''' RoomHeight and RoomMat are read with the defaults "2.5" and "1.65" rather than "0".
    ''' </summary>
    Public RoomHeight As Single
    Public FloorName As String
    Public RoomMat As Single
    Public VerNo As String
    Public PrnPlanSw As Short
    Public MenuSw As Short
    Public ExcelSw As Short
    Public AllPrintSw As Short
    Public Parson As String
    Public BookName As String
    Public ZumenMode As Short
    Public PriceSw As Integer

    Public SQLSw As Integer '0=未使用 1=MDB 2=SQLServer接続

    Public InfoLeft As Integer
    Public InfoTop As Integer
    Public Floor_1 As String
    Public Floor_2 As String
    Public Floor_3 As String
    Public Floor_4 As String
    Public Floor_5 As String
    Public Floor_6 As String
    Public Floor_7 As String
    Public Floor_8 As String
    Public Floor_9 As String
    Public PlanGroupNo As Short
    Public AllPrint_BuCntNow As Short
    Public Kyoku_PQ As Short
    Public InfoAreaLeft As Integer
    Public InfoAreaTop As Integer
    Public ConsTax As Integer  '消費税 0=税抜 1=税込  2=税抜き表示
    Public SelectSeisan As Integer
    Public SelectSeisan2 As Integer
    Public PlanEditDate As String
    Public PlanGroupNoPre As Integer
    Public PlanFlg As String
    Public Hz_chg As Short    '0=設定セットなし 1=設定セットあり
    Public SankouOutLocal As Short
    Public RoomAreaChg As Short
    Public MesWinLeft As Integer
    Public MesWinTop As Integer
    Public VA_OutSW As Integer
    Public UndoMDBCnt As Integer      'アンドゥMDB加算数

    Public SelectSeisan_K As Integer
    Public SelectSeisan2_K As Integer

    ''' <summary>
    ''' Writes every public field into the Link section, one key per field, converting numbers with
    ''' CStr. Nothing is checked first, so the file receives whatever the fields hold at the moment
    ''' of the call.
    ''' </summary>
    Sub WriteSettings()
        '変更した設定をファイルに保存する
        Dim ini_dir As String = My.Application.Info.DirectoryPath + "\" + mcstrIniFileName
        Dim work As String = My.Application.Info.DirectoryPath
        ' IndexOf must return more than 0, which a path such as C:\Program Files\... gives (index
        ' 2). The test is case-sensitive, so only this exact spelling redirects the file.
        If work.IndexOf("\Program Files") > 0 Then
            ' LocalApplicationData is a per-user folder, so under a Program Files install each
            ' Windows user gets a separate settings file.
            Dim localAppFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
            Dim work2 As String = ""
            ' If the local data folder cannot be resolved, the file stays next to the executable.
            ' The EfanPlan folder is created, as the write cannot make a missing folder.
            If localAppFolder <> "" Then
                ' The file then becomes LocalApplicationData\EfanPlan\EFanLink_10.ini, the same
                ' path Class_Initialize_Renamed builds.
                ini_dir = localAppFolder + "\EfanPlan\" + mcstrIniFileName
                System.IO.Directory.CreateDirectory(localAppFolder + "\EfanPlan")
            End If
        End If

        ' Key names must match those read in Class_Initialize_Renamed character for character. A
        ' key renamed only here is not found by the reader, which then uses that key's default.
        Ini.WritePrivateProfileString("Link", "JobNo", CStr(JobNo), ini_dir)
        Ini.WritePrivateProfileString("Link", "PhaseNo", CStr(PhaseNo), ini_dir)
        Ini.WritePrivateProfileString("Link", "KanriNo", KanriNo, ini_dir)
        Ini.WritePrivateProfileString("Link", "Kenmei", Kenmei, ini_dir)
        Ini.WritePrivateProfileString("Link", "Hz", CStr(Hz), ini_dir)
        Ini.WritePrivateProfileString("Link", "PlanNo", CStr(PlanNo), ini_dir)
        Ini.WritePrivateProfileString("Link", "PlanName", PlanName, ini_dir)
        Ini.WritePrivateProfileString("Link", "VentChk", CStr(VentChk), ini_dir)
        Ini.WritePrivateProfileString("Link", "Vent", CStr(Vent), ini_dir)
        Ini.WritePrivateProfileString("Link", "Location", CStr(Location), ini_dir)
        Ini.WritePrivateProfileString("Link", "FireArea", CStr(FireArea), ini_dir)
        Ini.WritePrivateProfileString("Link", "Kenzai", CStr(Kenzai), ini_dir)
        Ini.WritePrivateProfileString("Link", "ProgName", ProgName, ini_dir)
        Ini.WritePrivateProfileString("Link", "ZumenCnt", CStr(ZumenCnt), ini_dir)
        Ini.WritePrivateProfileString("Link", "ZumenID", CStr(ZumenID), ini_dir)
        Ini.WritePrivateProfileString("Link", "HinbanSw", CStr(HinbanSw), ini_dir)
        Ini.WritePrivateProfileString("Link", "Ratio", CStr(Ratio), ini_dir)
        Ini.WritePrivateProfileString("Link", "OffsetX", CStr(OffsetX), ini_dir)
        Ini.WritePrivateProfileString("Link", "OffsetY", CStr(OffsetY), ini_dir)
        Ini.WritePrivateProfileString("Link", "RoomHeight", CStr(RoomHeight), ini_dir)
        Ini.WritePrivateProfileString("Link", "FloorName", FloorName, ini_dir)
        Ini.WritePrivateProfileString("Link", "RoomMat", CStr(RoomMat), ini_dir)
        Ini.WritePrivateProfileString("Link", "VerNo", VerNo, ini_dir)
        Ini.WritePrivateProfileString("Link", "PrnPlanSw", CStr(PrnPlanSw), ini_dir)
        Ini.WritePrivateProfileString("Link", "MenuSw", CStr(MenuSw), ini_dir)
        Ini.WritePrivateProfileString("Link", "ExcelSw", CStr(ExcelSw), ini_dir)
        Ini.WritePrivateProfileString("Link", "AllPrintSw", CStr(AllPrintSw), ini_dir)
        Ini.WritePrivateProfileString("Link", "Parson", Parson, ini_dir)
        Ini.WritePrivateProfileString("Link", "BookName", BookName, ini_dir)
        Ini.WritePrivateProfileString("Link", "ZumenMode", CStr(ZumenMode), ini_dir)
        Ini.WritePrivateProfileString("Link", "PriceSw", CStr(PriceSw), ini_dir)
        Ini.WritePrivateProfileString("Link", "SQLSw", CStr(SQLSw), ini_dir)
        Ini.WritePrivateProfileString("Link", "InfoLeft", CStr(InfoLeft), ini_dir)
        Ini.WritePrivateProfileString("Link", "InfoTop", CStr(InfoTop), ini_dir)
        ' Floor_1 to Floor_9 are kept as nine separate keys, not as one list value.
        Ini.WritePrivateProfileString("Link", "Floor_1", Floor_1, ini_dir)
        Ini.WritePrivateProfileString("Link", "Floor_2", Floor_2, ini_dir)
        Ini.WritePrivateProfileString("Link", "Floor_3", Floor_3, ini_dir)
        Ini.WritePrivateProfileString("Link", "Floor_4", Floor_4, ini_dir)
        Ini.WritePrivateProfileString("Link", "Floor_5", Floor_5, ini_dir)
        Ini.WritePrivateProfileString("Link", "Floor_6", Floor_6, ini_dir)
        Ini.WritePrivateProfileString("Link", "Floor_7", Floor_7, ini_dir)
        Ini.WritePrivateProfileString("Link", "Floor_8", Floor_8, ini_dir)
        Ini.WritePrivateProfileString("Link", "Floor_9", Floor_9, ini_dir)
        Ini.WritePrivateProfileString("Link", "PlanGroupNo", CStr(PlanGroupNo), ini_dir)
        Ini.WritePrivateProfileString("Link", "AllPrint_BuCntNow", CStr(AllPrint_BuCntNow), ini_dir)
        Ini.WritePrivateProfileString("Link", "Kyoku_PQ", CStr(Kyoku_PQ), ini_dir)
        Ini.WritePrivateProfileString("Link", "InfoAreaLeft", CStr(InfoAreaLeft), ini_dir)
        Ini.WritePrivateProfileString("Link", "InfoAreaTop", CStr(InfoAreaTop), ini_dir)
        Ini.WritePrivateProfileString("Link", "ConsTax", CStr(ConsTax), ini_dir)
        Ini.WritePrivateProfileString("Link", "SelectSeisan", CStr(SelectSeisan), ini_dir)
        Ini.WritePrivateProfileString("Link", "SelectSeisan2", CStr(SelectSeisan2), ini_dir)
        Ini.WritePrivateProfileString("Link", "PlanEditDate", PlanEditDate, ini_dir)
        Ini.WritePrivateProfileString("Link", "PlanGroupNoPre", CStr(PlanGroupNoPre), ini_dir)
        Ini.WritePrivateProfileString("Link", "PlanFlg", PlanFlg, ini_dir)
        Ini.WritePrivateProfileString("Link", "Hz_chg", CStr(Hz_chg), ini_dir)
        Ini.WritePrivateProfileString("Link", "SankouOutLocal", CStr(SankouOutLocal), ini_dir)
        Ini.WritePrivateProfileString("Link", "RoomAreaChg", CStr(RoomAreaChg), ini_dir)
        Ini.WritePrivateProfileString("Link", "MesWinLeft", CStr(MesWinLeft), ini_dir)
        Ini.WritePrivateProfileString("Link", "MesWinTop", CStr(MesWinTop), ini_dir)
        Ini.WritePrivateProfileString("Link", "VA_OutSW", CStr(VA_OutSW), ini_dir)
        Ini.WritePrivateProfileString("Link", "UndoMDBCnt", CStr(UndoMDBCnt), ini_dir)

        ' The SelectSeisan_K pair is written last. Where a key sits in the file does not matter to
        ' the reader, because each read names its key.
        Ini.WritePrivateProfileString("Link", "SelectSeisan_K", CStr(SelectSeisan_K), ini_dir)
        Ini.WritePrivateProfileString("Link", "SelectSeisan2_K", CStr(SelectSeisan2_K), ini_dir)

    End Sub

    ''' <summary>
    ''' Runs once from New and fills every field from the file, passing each key a default for when
    ''' the key is absent. Unlike WriteSettings, it does not create the EfanPlan folder.
    ''' </summary>
    Private Sub Class_Initialize_Renamed()
        Dim ini_dir As String = My.Application.Info.DirectoryPath + "\" + mcstrIniFileName
        Dim work As String = My.Application.Info.DirectoryPath
        ' This path rule must stay identical to the one in WriteSettings; if only one side
        ' changes, settings are written to one file and read from another.
        If work.IndexOf("\Program Files") > 0 Then
            Dim localAppFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
            Dim work2 As String = ""
            If localAppFolder <> "" Then
                ini_dir = localAppFolder + "\EfanPlan\" + mcstrIniFileName
            End If
        End If

        ' One buffer is reused for every read. Its capacity of 255 is also passed as the size
        ' argument, which caps how long a loaded value can be.
        Dim val As New System.Text.StringBuilder
        val.Capacity = 255

        Ini.GetPrivateProfileString("Link", "JobNo", "0", val, val.Capacity, ini_dir)
        ' CShort needs numeric text. The "0" default covers a key that is absent, but a key that
        ' is present with an empty or non-numeric value makes CShort throw, and construction stops
        ' there.
        JobNo = CShort(val.ToString)
        Ini.GetPrivateProfileString("Link", "PhaseNo", "0", val, val.Capacity, ini_dir)
        PhaseNo = CShort(val.ToString)
        Ini.GetPrivateProfileString("Link", "KanriNo", "", val, val.Capacity, ini_dir)
        ' String fields take val.ToString, which never returns Nothing, so after loading each
        ' string field holds at least an empty string.
        KanriNo = val.ToString
        Ini.GetPrivateProfileString("Link", "Kenmei", "", val, val.Capacity, ini_dir)
        Kenmei = val.ToString
        Ini.GetPrivateProfileString("Link", "Hz", "0", val, val.Capacity, ini_dir)
        Hz = CShort(val.ToString)
        Ini.GetPrivateProfileString("Link", "PlanNo", "0", val, val.Capacity, ini_dir)
        PlanNo = CShort(val.ToString)
        Ini.GetPrivateProfileString("Link", "PlanName", "", val, val.Capacity, ini_dir)
        PlanName = val.ToString
        Ini.GetPrivateProfileString("Link", "VentChk", "0", val, val.Capacity, ini_dir)
        VentChk = CShort(val.ToString)
        Ini.GetPrivateProfileString("Link", "Vent", "0", val, val.Capacity, ini_dir)
        Vent = CSng(val.ToString)
        Ini.GetPrivateProfileString("Link", "Location", "0", val, val.Capacity, ini_dir)
        Location = CShort(val.ToString)
        Ini.GetPrivateProfileString("Link", "FireArea", "0", val, val.Capacity, ini_dir)
        FireArea = CShort(val.ToString)
        Ini.GetPrivateProfileString("Link", "Kenzai", "0", val, val.Capacity, ini_dir)
        Kenzai = CShort(val.ToString)
        Ini.GetPrivateProfileString("Link", "ProgName", "", val, val.Capacity, ini_dir)
        ProgName = val.ToString
        Ini.GetPrivateProfileString("Link", "ZumenCnt", "0", val, val.Capacity, ini_dir)
        ZumenCnt = CShort(val.ToString)
        Ini.GetPrivateProfileString("Link", "ZumenID", "1", val, val.Capacity, ini_dir)
        ZumenID = CShort(val.ToString)
        Ini.GetPrivateProfileString("Link", "HinbanSw", "0", val, val.Capacity, ini_dir)
        HinbanSw = CShort(val.ToString)
        Ini.GetPrivateProfileString("Link", "Ratio", "0", val, val.Capacity, ini_dir)
        Ratio = CDbl(val.ToString)
        Ini.GetPrivateProfileString("Link", "OffsetX", "0", val, val.Capacity, ini_dir)
        OffsetX = CDbl(val.ToString)
        Ini.GetPrivateProfileString("Link", "OffsetY", "0", val, val.Capacity, ini_dir)
        OffsetY = CDbl(val.ToString)
        Ini.GetPrivateProfileString("Link", "RoomHeight", "2.5", val, val.Capacity, ini_dir)
        RoomHeight = CSng(val.ToString)
        Ini.GetPrivateProfileString("Link", "FloorName", "", val, val.Capacity, ini_dir)
        FloorName = val.ToString
        Ini.GetPrivateProfileString("Link", "RoomMat", "1.65", val, val.Capacity, ini_dir)
        RoomMat = CSng(val.ToString)
        Ini.GetPrivateProfileString("Link", "VerNo", "", val, val.Capacity, ini_dir)
        VerNo = val.ToString
        Ini.GetPrivateProfileString("Link", "PrnPlanSw", "0", val, val.Capacity, ini_dir)
        PrnPlanSw = CShort(val.ToString)
        Ini.GetPrivateProfileString("Link", "MenuSw", "0", val, val.Capacity, ini_dir)
        MenuSw = CShort(val.ToString)
        Ini.GetPrivateProfileString("Link", "ExcelSw", "0", val, val.Capacity, ini_dir)
        ExcelSw = CShort(val.ToString)
        Ini.GetPrivateProfileString("Link", "AllPrintSw", "0", val, val.Capacity, ini_dir)
        AllPrintSw = CShort(val.ToString)
        Ini.GetPrivateProfileString("Link", "Parson", "", val, val.Capacity, ini_dir)
        Parson = val.ToString
        Ini.GetPrivateProfileString("Link", "BookName", "", val, val.Capacity, ini_dir)
        BookName = val.ToString
        Ini.GetPrivateProfileString("Link", "ZumenMode", "0", val, val.Capacity, ini_dir)
        ZumenMode = CShort(val.ToString)
        Ini.GetPrivateProfileString("Link", "PriceSw", "0", val, val.Capacity, ini_dir)
        PriceSw = CInt(val.ToString)
        Ini.GetPrivateProfileString("Link", "SQLSw", "0", val, val.Capacity, ini_dir)
        SQLSw = CInt(val.ToString)
        Ini.GetPrivateProfileString("Link", "InfoLeft", "0", val, val.Capacity, ini_dir)
        InfoLeft = CInt(val.ToString)
        Ini.GetPrivateProfileString("Link", "InfoTop", "0", val, val.Capacity, ini_dir)
        InfoTop = CInt(val.ToString)
        Ini.GetPrivateProfileString("Link", "Floor_1", "", val, val.Capacity, ini_dir)
        Floor_1 = val.ToString
        Ini.GetPrivateProfileString("Link", "Floor_2", "", val, val.Capacity, ini_dir)
        Floor_2 = val.ToString
        Ini.GetPrivateProfileString("Link", "Floor_3", "", val, val.Capacity, ini_dir)
        Floor_3 = val.ToString
        Ini.GetPrivateProfileString("Link", "Floor_4", "", val, val.Capacity, ini_dir)
        Floor_4 = val.ToString
        Ini.GetPrivateProfileString("Link", "Floor_5", "", val, val.Capacity, ini_dir)
        Floor_5 = val.ToString
        Ini.GetPrivateProfileString("Link", "Floor_6", "", val, val.Capacity, ini_dir)
        Floor_6 = val.ToString
        Ini.GetPrivateProfileString("Link", "Floor_7", "", val, val.Capacity, ini_dir)
        Floor_7 = val.ToString
        Ini.GetPrivateProfileString("Link", "Floor_8", "", val, val.Capacity, ini_dir)
        Floor_8 = val.ToString
        Ini.GetPrivateProfileString("Link", "Floor_9", "", val, val.Capacity, ini_dir)
        Floor_9 = val.ToString
        Ini.GetPrivateProfileString("Link", "PlanGroupNo", "1", val, val.Capacity, ini_dir)
        ' CInt yields an Integer, and with Option Strict Off the assignment narrows it into the
        ' Short field. The stored value must therefore lie in -32768..32767. The same holds for
        ' the other Short fields below that are loaded with CInt.
        PlanGroupNo = CInt(val.ToString)
        Ini.GetPrivateProfileString("Link", "AllPrint_BuCntNow", "0", val, val.Capacity, ini_dir)
        AllPrint_BuCntNow = CInt(val.ToString)
        Ini.GetPrivateProfileString("Link", "Kyoku_PQ", "0", val, val.Capacity, ini_dir)
        Kyoku_PQ = CInt(val.ToString)
        Ini.GetPrivateProfileString("Link", "InfoAreaLeft", "0", val, val.Capacity, ini_dir)
        InfoAreaLeft = CInt(val.ToString)
        Ini.GetPrivateProfileString("Link", "InfoAreaTop", "0", val, val.Capacity, ini_dir)
        InfoAreaTop = CInt(val.ToString)
        Ini.GetPrivateProfileString("Link", "ConsTax", "0", val, val.Capacity, ini_dir)
        ConsTax = CInt(val.ToString)
        Ini.GetPrivateProfileString("Link", "SelectSeisan", "0", val, val.Capacity, ini_dir)
        SelectSeisan = CInt(val.ToString)
        Ini.GetPrivateProfileString("Link", "SelectSeisan2", "0", val, val.Capacity, ini_dir)
        SelectSeisan2 = CInt(val.ToString)
        Ini.GetPrivateProfileString("Link", "PlanEditDate", "", val, val.Capacity, ini_dir)
        PlanEditDate = val.ToString
        Ini.GetPrivateProfileString("Link", "PlanGroupNoPre", "0", val, val.Capacity, ini_dir)
        PlanGroupNoPre = CInt(val.ToString)
        Ini.GetPrivateProfileString("Link", "PlanFlg", "", val, val.Capacity, ini_dir)
        PlanFlg = val.ToString
        Ini.GetPrivateProfileString("Link", "Hz_chg", "0", val, val.Capacity, ini_dir)
        Hz_chg = CInt(val.ToString)
        Ini.GetPrivateProfileString("Link", "SankouOutLocal", "0", val, val.Capacity, ini_dir)
        SankouOutLocal = CInt(val.ToString)
        Ini.GetPrivateProfileString("Link", "RoomAreaChg", "0", val, val.Capacity, ini_dir)
        RoomAreaChg = CInt(val.ToString)
        Ini.GetPrivateProfileString("Link", "MesWinLeft", "0", val, val.Capacity, ini_dir)
        MesWinLeft = CInt(val.ToString)
        Ini.GetPrivateProfileString("Link", "MesWinTop", "0", val, val.Capacity, ini_dir)
        MesWinTop = CInt(val.ToString)
        Ini.GetPrivateProfileString("Link", "VA_OutSW", "0", val, val.Capacity, ini_dir)
        VA_OutSW = CInt(val.ToString)
        ' UndoMDBCnt starts at 1 rather than 0 when no value is stored.
        Ini.GetPrivateProfileString("Link", "UndoMDBCnt", "1", val, val.Capacity, ini_dir)
        UndoMDBCnt = CInt(val.ToString)

        Ini.GetPrivateProfileString("Link", "SelectSeisan_K", "0", val, val.Capacity, ini_dir)
        SelectSeisan_K = CInt(val.ToString)
        Ini.GetPrivateProfileString("Link", "SelectSeisan2_K", "0", val, val.Capacity, ini_dir)
        SelectSeisan2_K = CInt(val.ToString)


    End Sub

    ''' <summary>
    ''' Loading happens inside the constructor, so creating a Link reads the file, and it fails if a
    ''' stored number does not convert.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub

    Private Sub Class_Terminate_Renamed()
    End Sub
End Class
