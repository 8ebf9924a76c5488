''' <summary>
''' Holds every setting as a public field. The constructor loads them from the [Settings] section of
''' the INI file, and WriteSettings stores them back. Changes made to the fields in between stay in
''' memory only until WriteSettings is called.
''' </summary>
Friend Class Ini
    ''' <summary>
    ''' Both the constructor and WriteSettings build their path from this one constant, joined
    ''' either to the executable's folder or to LocalApplicationData\EfanPlan. Renaming it moves
    ''' reading and writing together, and a file saved under the old name is no longer found.
    ''' </summary>
    Private Const mcstrIniFileName As String = "EFanPlan_10.ini" ' .iniファイル名

    Public intWindowState As Short ' ウィンドウ状態
    ''' <summary>
    ''' These four are filled with CInt rather than CShort, so unlike the Short fields they accept
    ''' stored values beyond 32767 without overflowing.
    ''' </summary>
    Public lngLeft, lngTop, lngWidth, lngHeight As Integer
    ''' <summary>
    ''' Read from the DataFolder key, which defaults to EFanPlan\Data under the Documents folder.
    ''' The folder is neither created nor checked for existence here; whatever text the key holds is
    ''' kept.
    ''' </summary>
    Public strDataFolder As String
    Public intScaleType As Short
    Public intAreaCalcType As Short
    Public strMstaFolder As String
    Public strUserFolder As String
    Public strPictFolder As String
    Public strDocFolder As String
    Public strWorkFolder As String
    Public intEcoMode As Short
    Public intCustomer As Short
    Public intEigyou As Short
    Public strAreaName As String
    Public intKenList As Short
    Public intTaxFlg As Short
    Public intKankiCalc As Short
    Public strImageFolder As String
    Public strDataCopyFolder As String
    Public strPicPQFolder As String
    Public intDuctLineCurv As Short
    Public strDuctSyurui As String
    Public intDuctCheckSkip As Short
    Public intSplitterDistance As Short
    Public strPictWebFolder As String
    Public strTmpFolderV3 As String
    Public intTASKMode As Short
    Public intKigouTest As Short
    ''' <summary>
    ''' Read from the RunCost key, which defaults to 31 when the key is missing. It is the only
    ''' Single field; every other numeric setting is a Short or an Integer.
    ''' </summary>
    Public sngRunCost As Single
    ''' <summary>
    ''' Stored under the key ConsTax, not Tax, and defaults to 10. Anything that reads or edits the
    ''' file directly must use that key name.
    ''' </summary>
    Public intTax As Short
    ''' <summary>
    ''' Stored under the key SymbolKigouDisp, which is longer than the field name, and defaults to
    ''' 0.
    ''' </summary>
    Public intSymbolKigou As Short
    Public intQ_MaxMin As Short
    Public intTaxDispFlg As Short
    ''' <summary>
    ''' Read from the AutoSaveInterval key, which defaults to 5. Nothing here sets a lower or upper
    ''' bound, so a stored 0 or a negative number passes through unchanged.
    ''' </summary>
    Public intAutoSaveInterval As Short
    Public intDuctColorMode1 As Short
    Public intDuctColorMode2 As Short
    Public intExcelVerCheck As Short
    Public strEULA As String
    Public intSankouOut As Short
    ''' <summary>
    ''' DocDelete and ExcelSheetProtects lack the type prefix the other fields use. Their keys in
    ''' the file still match these field names exactly.
    ''' </summary>
    Public DocDelete As Short
    Public ExcelSheetProtects As Short
    Public intPlanTitle As Short
    ''' <summary>
    ''' Read from the Mitu_Set key, which defaults to 1 rather than the 0 used by most flags.
    ''' </summary>
    Public intMitu_Set As Short
    ''' <summary>
    ''' The five WinState_ fields are each read from a key of the same name and default to 0. Unlike
    ''' intWindowState, they are not forced back to 0 after loading.
    ''' </summary>
    Public WinState_01 As Short
    Public WinState_04 As Short
    Public WinState_06 As Short
    Public WinState_09 As Short
    Public WinState_10 As Short
    '----------------------------------------------------------------
    'プロシージャ名 : WritePrivateProfileString (API)
    'プロシージャ  :
    '次に説明の値を書き込む
    '変更履歴 :
    '----------------------------------------------------------------
    Public Shared Function WritePrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        ' Forwards all four arguments unchanged to WinApi.Kernel32 and passes back its result.
        ' WriteSettings invokes it with Call and never looks at the returned value.
        Return WinApi.Kernel32.WritePrivateProfileString(lpAppName, lpKeyName, lpString, lpFileName)
    End Function
    '
    ' プロシージャ名 : GetPrivateProfileString (API)
    Public Shared Function GetPrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        ' Forwards to WinApi.Kernel32. The text read lands in lpReturnedString, or lpDefault is
        ' used if the key or the file is absent. The Integer returned is the number of characters
        ' copied, and a value longer than nSize is cut short to fit the buffer.
        Return WinApi.Kernel32.GetPrivateProfileString(lpAppName, lpKeyName, lpDefault, lpReturnedString, nSize, lpFileName)
    End Function

    ''' <summary>
    ''' Declared with Auto, so the string arguments are marshalled in the platform's character form.
    ''' It returns the key's value as an integer, or nDefault when the key is absent.
    ''' </summary>
    Public Declare Auto Function GetPrivateProfileInt Lib "KERNEL32.DLL" Alias "GetPrivateProfileInt" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) As Integer

    '----------------------------------------------------------------
    'プロシージャ名 : IniFile_Initialize
    'プロシージャ  : 各項目の初期設定
    '変更履歴 :
    '----------------------------------------------------------------
    Private Sub Class_Initialize_Renamed()

        ' Holds the number parsed from the Mesc, Customer and Eigyou values. Further down it also
        ' takes the character counts returned by the reads, which are not used.
        Dim A As Integer
        Dim strIniFileName As String
        Dim strPath As String
        ' Despite its name and Integer type, this only receives the character count each read
        ' returns. The setting itself is always taken from strFolder.
        Dim strDefault As Integer
        Dim ANS As String = ""
        Dim strPathBin As String
        Dim str As String
        ' A single buffer is reused for every read, and each call overwrites its contents. That is
        ' why each result is copied out with ToString before the next key is read. Its capacity of
        ' 255, set below, is passed as nSize, so longer stored values come back truncated.
        Dim strFolder As New System.Text.StringBuilder


        ' ***************************
        ' * アプリケーションフォルダ *
        ' ***************************

        strFolder.Capacity = 255

        ' アプリケーションパス
        strIniFileName = My.Application.Info.DirectoryPath & "\" & mcstrIniFileName
        ' Kept separate from strIniFileName so the Program Files test still looks at the
        ' executable's folder after the INI path has been redirected.
        strPathBin = My.Application.Info.DirectoryPath
        ' The INI file moves to LocalApplicationData\EfanPlan only when the program folder path
        ' contains "\Program Files", which also matches "\Program Files (x86)". Otherwise it stays
        ' beside the executable. WriteSettings repeats the same test, so change both together or
        ' settings get saved to one file and read from another.
        If strPathBin.IndexOf("\Program Files") > 0 Then
            ' The EfanPlan subfolder is not created here, only in WriteSettings. Before the first
            ' save, reading therefore finds no file, and every key falls back to its default.
            ANS = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData)
            str = ""
            ' If the special folder path comes back empty, the file beside the executable is used.
            If ANS <> "" Then
                ' Example: a LocalApplicationData path of C:\Users\a\AppData\Local gives
                ' C:\Users\a\AppData\Local\EfanPlan\EFanPlan_10.ini.
                strIniFileName = ANS & "\EfanPlan\" & mcstrIniFileName
            End If
        End If

        ' ********************************
        ' * ウインドウパラメータの読込み *
        ' ********************************


        strDefault = GetPrivateProfileString("Settings", "WindowState", "0", strFolder, strFolder.Capacity, strIniFileName)
        ' The default text is used only when the key is missing. A key that is present but empty
        ' or non-numeric makes CShort throw, and nothing here catches it, so New fails. A value
        ' outside -32768 to 32767 fails the same way with an overflow.
        intWindowState = CShort(strFolder.ToString)
        ' On a first run with no file, the window comes up at 0, 0 with a size of 12000 by 9000.
        strDefault = GetPrivateProfileString("Settings", "Left", "0", strFolder, strFolder.Capacity, strIniFileName)
        ' Left and Top are parsed before the clamp below. A negative stored value is held for a
        ' moment and then replaced by 0, while the file keeps the negative value until
        ' WriteSettings saves the clamped one.
        lngLeft = CInt(strFolder.ToString)
        strDefault = GetPrivateProfileString("Settings", "Top", "0", strFolder, strFolder.Capacity, strIniFileName)
        lngTop = CInt(strFolder.ToString)
        strDefault = GetPrivateProfileString("Settings", "Width", "12000", strFolder, strFolder.Capacity, strIniFileName)
        lngWidth = CInt(strFolder.ToString)
        strDefault = GetPrivateProfileString("Settings", "Height", "9000", strFolder, strFolder.Capacity, strIniFileName)
        lngHeight = CInt(strFolder.ToString)

        ' チェック（不正な値を補正）
        If intWindowState <> 0 Then intWindowState = 0 '（面倒なのでノーマルに）
        ' Only negative positions are clamped; Width and Height are used exactly as read.
        If lngLeft < 0 Then lngLeft = 0
        If lngTop < 0 Then lngTop = 0

        ' *****************************
        ' * パス名の読込み（Default） *
        ' *****************************
        strPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
        ' The trailing backslash check avoids a doubled separator when the folder is a drive root.
        ' Example: "C:\Users\a\Documents" gives "C:\Users\a\Documents\EFanPlan\Data", and "D:\"
        ' gives "D:\EFanPlan\Data".
        If Right(strPath, 1) = "\" Then
            strDefault = GetPrivateProfileString("Settings", "DataFolder", strPath & "EFanPlan\Data", strFolder, strFolder.Capacity, strIniFileName)
        Else
            strDefault = GetPrivateProfileString("Settings", "DataFolder", strPath & "\EFanPlan\Data", strFolder, strFolder.Capacity, strIniFileName)

        End If
        ' The stored text is taken as is. Nothing checks that the folder exists or can be written
        ' to.
        strDataFolder = strFolder.ToString

        ' *************************************
        ' * その他パラメータの読込み（Default） *
        ' *************************************
        strDefault = GetPrivateProfileString("Settings", "ScaleType", "1", strFolder, strFolder.Capacity, strIniFileName)
        ' ScaleType and AreaCalcType both default to 1 when their keys are missing.
        intScaleType = CShort(strFolder.ToString)
        strDefault = GetPrivateProfileString("Settings", "AreaCalcType", "1", strFolder, strFolder.Capacity, strIniFileName)
        intAreaCalcType = CShort(strFolder.ToString)

        ' パス名の読込み
        If Right(My.Application.Info.DirectoryPath, 1) = "\" Then
            ' The master, picture and document folders default to subfolders of the executable's
            ' folder. The data, user, work, temp and picture web folders default under Documents
            ' instead.
            strDefault = GetPrivateProfileString("Settings", "MstaFolder", My.Application.Info.DirectoryPath & "Mdata", strFolder, strFolder.Capacity, strIniFileName)
        Else
            ' Example: an executable folder of C:\App gives the default C:\App\Mdata. Because only
            ' a missing key uses this default, moving the program leaves any stored MstaFolder
            ' pointing at the old place.
            strDefault = GetPrivateProfileString("Settings", "MstaFolder", My.Application.Info.DirectoryPath & "\Mdata", strFolder, strFolder.Capacity, strIniFileName)

        End If
        strMstaFolder = strFolder.ToString


        If Right(strPath, 1) = "\" Then
            strDefault = GetPrivateProfileString("Settings", "UserFolder", strPath & "EFanPlan\User", strFolder, strFolder.Capacity, strIniFileName)
        Else
            strDefault = GetPrivateProfileString("Settings", "UserFolder", strPath & "\EFanPlan\User", strFolder, strFolder.Capacity, strIniFileName)

        End If
        strUserFolder = strFolder.ToString

        If Right(My.Application.Info.DirectoryPath, 1) = "\" Then
            strDefault = GetPrivateProfileString("Settings", "PictFolder", My.Application.Info.DirectoryPath & "PicData", strFolder, strFolder.Capacity, strIniFileName)
        Else
            strDefault = GetPrivateProfileString("Settings", "PictFolder", My.Application.Info.DirectoryPath & "\PicData", strFolder, strFolder.Capacity, strIniFileName)

        End If
        ' PicData under the executable's folder is only the default. A stored PictFolder is used
        ' even if it no longer exists.
        strPictFolder = strFolder.ToString

        If Right(My.Application.Info.DirectoryPath, 1) = "\" Then
            strDefault = GetPrivateProfileString("Settings", "DocFolder", My.Application.Info.DirectoryPath & "Doc", strFolder, strFolder.Capacity, strIniFileName)
        Else
            strDefault = GetPrivateProfileString("Settings", "DocFolder", My.Application.Info.DirectoryPath & "\Doc", strFolder, strFolder.Capacity, strIniFileName)

        End If
        strDocFolder = strFolder.ToString

        If Right(strPath, 1) = "\" Then
            ' The temp folder defaults to EFanPlan\FanTmp under Documents. Only TmpFolderV3 is
            ' consulted here.
            strDefault = GetPrivateProfileString("Settings", "TmpFolderV3", strPath & "EFanPlan\FanTmp", strFolder, strFolder.Capacity, strIniFileName)
        Else
            strDefault = GetPrivateProfileString("Settings", "TmpFolderV3", strPath & "\EFanPlan\FanTmp", strFolder, strFolder.Capacity, strIniFileName)

        End If
        strTmpFolderV3 = strFolder.ToString
        If Right(strPath, 1) = "\" Then
            strDefault = GetPrivateProfileString("Settings", "WorkFolder", strPath & "EFanPlan\Work", strFolder, strFolder.Capacity, strIniFileName)
        Else
            strDefault = GetPrivateProfileString("Settings", "WorkFolder", strPath & "\EFanPlan\Work", strFolder, strFolder.Capacity, strIniFileName)

        End If
        strWorkFolder = strFolder.ToString
        ' A stored work folder containing "\Program Files\" is dropped and replaced by the
        ' Documents default, so in that case the file's value is never used.
        If strWorkFolder.IndexOf("\Program Files\") > 0 Then
            If Right(strPath, 1) = "\" Then
                ' Rebuilt with the same trailing backslash rule as the default, so the result
                ' matches what a missing WorkFolder key would produce.
                strWorkFolder = strPath & "EFanPlan\Work"
            Else
                strWorkFolder = strPath & "\EFanPlan\Work"
            End If

        End If

        strDefault = GetPrivateProfileString("Settings", "Mesc", "0", strFolder, strFolder.Capacity, strIniFileName)
        str = strFolder.ToString

        A = CInt(str)
        If A = 119 Then
            intEcoMode = 0
        Else
            intEcoMode = 0
        End If

        strDefault = GetPrivateProfileString("Settings", "Customer", "0", strFolder, strFolder.Capacity, strIniFileName)
        A = CInt(strFolder.ToString)
        If A = 1 Then
            intCustomer = 0
        Else
            intCustomer = 0
        End If

        strDefault = GetPrivateProfileString("Settings", "Eigyou", "0", strFolder, strFolder.Capacity, strIniFileName)
        A = CInt(strFolder.ToString)
        If A = 1 Then
            intEigyou = 0
        Else
            intEigyou = 0
        End If


        ' AreaName, ImageFolder, DataCopyFolder, DuctSyurui and EULA are copied as plain text with
        ' no conversion. Unlike the numeric keys, they cannot make loading fail.
        strDefault = GetPrivateProfileString("Settings", "AreaName", "", strFolder, strFolder.Capacity, strIniFileName)
        strAreaName = strFolder.ToString

        strDefault = GetPrivateProfileString("Settings", "KenList", "0", strFolder, strFolder.Capacity, strIniFileName)
        ' Defaults to 0. Like the other Short fields, the text must parse as a whole number that
        ' fits in a Short.
        intKenList = CShort(strFolder.ToString)

        strDefault = GetPrivateProfileString("Settings", "TaxFlg", "1", strFolder, strFolder.Capacity, strIniFileName)
        ' TaxFlg and TaxDispFlg both default to 1 when their keys are missing.
        intTaxFlg = CShort(strFolder.ToString)
        strDefault = GetPrivateProfileString("Settings", "TaxDispFlg", "1", strFolder, strFolder.Capacity, strIniFileName)
        intTaxDispFlg = CShort(strFolder.ToString)
        strDefault = GetPrivateProfileString("Settings", "KankiCalc", "0", strFolder, strFolder.Capacity, strIniFileName)
        intKankiCalc = CShort(strFolder.ToString)

        strDefault = GetPrivateProfileString("Settings", "ImageFolder", "", strFolder, strFolder.Capacity, strIniFileName)
        strImageFolder = strFolder.ToString

        strDefault = GetPrivateProfileString("Settings", "DataCopyFolder", "", strFolder, strFolder.Capacity, strIniFileName)
        strDataCopyFolder = strFolder.ToString

        If Right(strPath, 1) = "\" Then
            ' The picture queue folder defaults to EFanPlan\JpgPQ under Documents, following the
            ' same backslash rule as the other Documents paths.
            strDefault = GetPrivateProfileString("Settings", "PicPQFolder", strPath & "EFanPlan\JpgPQ", strFolder, strFolder.Capacity, strIniFileName)
        Else
            strDefault = GetPrivateProfileString("Settings", "PicPQFolder", strPath & "\EFanPlan\JpgPQ", strFolder, strFolder.Capacity, strIniFileName)
        End If
        strPicPQFolder = strFolder.ToString
        ' Same replacement as for the work folder, here for the JpgPQ folder.
        If strPicPQFolder.IndexOf("\Program Files\") > 0 Then
            If Right(strPath, 1) = "\" Then
                ' Rebuilt exactly as the default would be, so a replaced value and a missing key
                ' end up with the same path.
                strPicPQFolder = strPath & "EFanPlan\JpgPQ"
            Else
                strPicPQFolder = strPath & "\EFanPlan\JpgPQ"
            End If
        End If
        If strPathBin.IndexOf("\Program Files") > 0 Then
        Else
        End If
        ' DuctLineCurv, DuctCheckSkip and SplitterDistance each default to 0 and are parsed with
        ' CShort.
        strDefault = GetPrivateProfileString("Settings", "DuctLineCurv", "0", strFolder, strFolder.Capacity, strIniFileName)
        intDuctLineCurv = CShort(strFolder.ToString)

        strDefault = GetPrivateProfileString("Settings", "DuctSyurui", "", strFolder, strFolder.Capacity, strIniFileName)
        strDuctSyurui = strFolder.ToString

        strDefault = GetPrivateProfileString("Settings", "DuctCheckSkip", "0", strFolder, strFolder.Capacity, strIniFileName)
        intDuctCheckSkip = CShort(strFolder.ToString)

        strDefault = GetPrivateProfileString("Settings", "SplitterDistance", "0", strFolder, strFolder.Capacity, strIniFileName)
        intSplitterDistance = CShort(strFolder.ToString)

        If Right(strPath, 1) = "\" Then
            ' PictWebFolder defaults to EFanPlan\PicWeb under Documents. Unlike WorkFolder and
            ' PicPQFolder, a stored path inside Program Files is kept here.
            strDefault = GetPrivateProfileString("Settings", "PictWebFolder", strPath & "EFanPlan\PicWeb", strFolder, strFolder.Capacity, strIniFileName)
        Else
            strDefault = GetPrivateProfileString("Settings", "PictWebFolder", strPath & "\EFanPlan\PicWeb", strFolder, strFolder.Capacity, strIniFileName)
        End If
        strPictWebFolder = strFolder.ToString

        strDefault = GetPrivateProfileString("Settings", "TASKMode", "0", strFolder, strFolder.Capacity, strIniFileName)
        intTASKMode = CShort(strFolder.ToString)

        ' KigouTest defaults to 1, while TASKMode just above defaults to 0.
        strDefault = GetPrivateProfileString("Settings", "KigouTest", "1", strFolder, strFolder.Capacity, strIniFileName)
        intKigouTest = CShort(strFolder.ToString)

        strDefault = GetPrivateProfileString("Settings", "RunCost", "31", strFolder, strFolder.Capacity, strIniFileName)
        ' CSng here and CStr in WriteSettings both follow the current culture, so the saved cost
        ' reads back only under the same decimal separator. Example: 31.5 is written as "31,5"
        ' under a culture that uses a comma.
        sngRunCost = CSng(strFolder.ToString)

        ' Read into intTax; WriteSettings later saves intTax back under this same ConsTax key.
        strDefault = GetPrivateProfileString("Settings", "ConsTax", "10", strFolder, strFolder.Capacity, strIniFileName)
        intTax = CShort(strFolder.ToString)

        strDefault = GetPrivateProfileString("Settings", "SymbolKigouDisp", "0", strFolder, strFolder.Capacity, strIniFileName)
        intSymbolKigou = CShort(strFolder.ToString)
        ' From here on, the character count goes into A instead of strDefault. Either way it is
        ' discarded, and only the buffer's text is used.
        A = GetPrivateProfileString("Settings", "Q_MaxMin", "0", strFolder, strFolder.Capacity, strIniFileName)
        intQ_MaxMin = CShort(strFolder.ToString)

        A = GetPrivateProfileString("Settings", "AutoSaveInterval", "5", strFolder, strFolder.Capacity, strIniFileName)
        intAutoSaveInterval = CShort(strFolder.ToString)

        A = GetPrivateProfileString("Settings", "DuctColorMode1", "0", strFolder, strFolder.Capacity, strIniFileName)
        intDuctColorMode1 = CShort(strFolder.ToString)
        A = GetPrivateProfileString("Settings", "DuctColorMode2", "0", strFolder, strFolder.Capacity, strIniFileName)
        intDuctColorMode2 = CShort(strFolder.ToString)

        A = GetPrivateProfileString("Settings", "ExcelVerCheck", "0", strFolder, strFolder.Capacity, strIniFileName)
        intExcelVerCheck = CShort(strFolder.ToString)

        strDefault = GetPrivateProfileString("Settings", "EULA", "", strFolder, strFolder.Capacity, strIniFileName)
        strEULA = strFolder.ToString
        A = GetPrivateProfileString("Settings", "SankouOut", "0", strFolder, strFolder.Capacity, strIniFileName)
        intSankouOut = CShort(strFolder.ToString)

        A = GetPrivateProfileString("Settings", "DocDelete", "0", strFolder, strFolder.Capacity, strIniFileName)
        DocDelete = CShort(strFolder.ToString)
        A = GetPrivateProfileString("Settings", "ExcelSheetProtects", "0", strFolder, strFolder.Capacity, strIniFileName)
        ExcelSheetProtects = CShort(strFolder.ToString)
        A = GetPrivateProfileString("Settings", "PlanTitle", "0", strFolder, strFolder.Capacity, strIniFileName)
        ' The PlanTitle key defaults to 0, so a missing key also passes through the adjustment
        ' below.
        intPlanTitle = CShort(strFolder.ToString)
        ' A zero, whether stored or defaulted, becomes 1, so PlanTitle never holds 0 after
        ' loading.
        If intPlanTitle = 0 Then intPlanTitle = 1

        ' Mitu_Set is the only key in this last group whose default is 1.
        A = GetPrivateProfileString("Settings", "Mitu_Set", "1", strFolder, strFolder.Capacity, strIniFileName)
        intMitu_Set = CShort(strFolder.ToString)

        ' Each WinState_ key is read into the field of the same name, defaulting to 0, with no
        ' range check.
        A = GetPrivateProfileString("Settings", "WinState_01", "0", strFolder, strFolder.Capacity, strIniFileName)
        WinState_01 = CShort(strFolder.ToString)
        A = GetPrivateProfileString("Settings", "WinState_04", "0", strFolder, strFolder.Capacity, strIniFileName)
        WinState_04 = CShort(strFolder.ToString)
        A = GetPrivateProfileString("Settings", "WinState_06", "0", strFolder, strFolder.Capacity, strIniFileName)
        WinState_06 = CShort(strFolder.ToString)
        A = GetPrivateProfileString("Settings", "WinState_09", "0", strFolder, strFolder.Capacity, strIniFileName)
        WinState_09 = CShort(strFolder.ToString)
        A = GetPrivateProfileString("Settings", "WinState_10", "0", strFolder, strFolder.Capacity, strIniFileName)
        WinState_10 = CShort(strFolder.ToString)

    End Sub
    ''' <summary>
    ''' Every new instance reads the file again, so separate instances do not see each other's
    ''' unsaved changes.
    ''' </summary>
    Public Sub New()
        ' All the fields are filled before New returns. A caller therefore never sees an instance
        ' with settings still unloaded.
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub
    ''' <summary>
    ''' Writes each field under [Settings], one key at a time, to the same file the constructor
    ''' picks. Keys not written here keep whatever the file already holds.
    ''' </summary>
    Public Sub WriteSettings()
        ' Records whether LocalApplicationData\EfanPlan already exists, so the folder is created
        ' only when it is missing.
        Dim ansToolkit As Boolean
        Dim strIniFileName As String
        Dim strPathBin As String
        Dim ANS As String = ""
        Dim str As String = ""

        ' Builds the path with the same steps as the constructor, so a save goes to the same file
        ' that a later load will read.
        strIniFileName = My.Application.Info.DirectoryPath & "\" & mcstrIniFileName
        strPathBin = My.Application.Info.DirectoryPath
        If strPathBin.IndexOf("\Program Files") > 0 Then
            ANS = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData)
            str = ""
            If ANS <> "" Then
                ' The EfanPlan folder is created before any key is written so the INI file has a
                ' folder to go into.
                ansToolkit = My.Computer.FileSystem.DirectoryExists(ANS & "\EfanPlan")
                If ansToolkit = False Then
                    My.Computer.FileSystem.CreateDirectory(ANS & "\EfanPlan")
                End If
                ' Set only after the folder exists. If the special folder path is empty, the file
                ' beside the executable is written instead.
                strIniFileName = ANS & "\EfanPlan\" & mcstrIniFileName
            End If
        End If

        ' ********************************
        ' * ウインドウパラメータの書込み *
        ' ********************************
        Call WritePrivateProfileString("Settings", "WindowState", CStr(intWindowState), strIniFileName)
        ' Left and Top are saved after the load-time clamp, so a negative value read earlier goes
        ' back to the file as 0.
        Call WritePrivateProfileString("Settings", "Left", CStr(lngLeft), strIniFileName)
        Call WritePrivateProfileString("Settings", "Top", CStr(lngTop), strIniFileName)
        Call WritePrivateProfileString("Settings", "Width", CStr(lngWidth), strIniFileName)
        Call WritePrivateProfileString("Settings", "Height", CStr(lngHeight), strIniFileName)

        ' ****************************
        ' * 各パス名の書込み（Other） *
        ' ****************************

        Call WritePrivateProfileString("Settings", "DataFolder", CStr(strDataFolder), strIniFileName)
        ' Mesc, Customer and Eigyou are read at load but never written here, so their entries in
        ' the file stay as they were.
        Call WritePrivateProfileString("Settings", "ScaleType", CStr(intScaleType), strIniFileName)
        ' Each call updates the file on its own. If saving stops partway, the keys already written
        ' hold the new values and the rest keep the old ones.
        Call WritePrivateProfileString("Settings", "AreaCalcType", CStr(intAreaCalcType), strIniFileName)
        Call WritePrivateProfileString("Settings", "MstaFolder", CStr(strMstaFolder), strIniFileName)
        Call WritePrivateProfileString("Settings", "UserFolder", CStr(strUserFolder), strIniFileName)
        Call WritePrivateProfileString("Settings", "PictFolder", CStr(strPictFolder), strIniFileName)
        Call WritePrivateProfileString("Settings", "DocFolder", CStr(strDocFolder), strIniFileName)
        ' TmpFolder is blanked on every save; only TmpFolderV3 is read back by the constructor.
        Call WritePrivateProfileString("Settings", "TmpFolder", CStr(""), strIniFileName)
        Call WritePrivateProfileString("Settings", "TmpFolderV3", CStr(strTmpFolderV3), strIniFileName)
        ' The value saved here is the one left after the Program Files replacement at load, so a
        ' stored path inside Program Files is overwritten with the Documents path on the first
        ' save.
        Call WritePrivateProfileString("Settings", "WorkFolder", CStr(strWorkFolder), strIniFileName)

        ' 地域時の設定
        Call WritePrivateProfileString("Settings", "AreaName", CStr(strAreaName), strIniFileName)

        Call WritePrivateProfileString("Settings", "KenList", CStr(intKenList), strIniFileName)
        Call WritePrivateProfileString("Settings", "TaxFlg", CStr(intTaxFlg), strIniFileName)
        Call WritePrivateProfileString("Settings", "TaxDispFlg", CStr(intTaxDispFlg), strIniFileName)
        Call WritePrivateProfileString("Settings", "KankiCalc", CStr(intKankiCalc), strIniFileName)
        Call WritePrivateProfileString("Settings", "ImageFolder", CStr(strImageFolder), strIniFileName)
        Call WritePrivateProfileString("Settings", "DataCopyFolder", CStr(strDataCopyFolder), strIniFileName)

        ' Written after the same load-time replacement, so a Program Files path here is also
        ' swapped for the Documents default in the file.
        Call WritePrivateProfileString("Settings", "PicPQFolder", CStr(strPicPQFolder), strIniFileName)
        Call WritePrivateProfileString("Settings", "DuctLineCurv", CStr(intDuctLineCurv), strIniFileName)
        Call WritePrivateProfileString("Settings", "DuctSyurui", CStr(strDuctSyurui), strIniFileName)
        Call WritePrivateProfileString("Settings", "DuctCheckSkip", CStr(intDuctCheckSkip), strIniFileName)

        Call WritePrivateProfileString("Settings", "SplitterDistance", CStr(intSplitterDistance), strIniFileName)
        Call WritePrivateProfileString("Settings", "PictWebFolder", CStr(strPictWebFolder), strIniFileName)

        Call WritePrivateProfileString("Settings", "TASKMode", CStr(intTASKMode), strIniFileName)
        Call WritePrivateProfileString("Settings", "KigouTest", CStr(intKigouTest), strIniFileName)
        Call WritePrivateProfileString("Settings", "RunCost", CStr(sngRunCost), strIniFileName)
        ' The Short in intTax is saved under ConsTax, matching the key the constructor reads.
        Call WritePrivateProfileString("Settings", "ConsTax", CStr(intTax), strIniFileName)
        Call WritePrivateProfileString("Settings", "SymbolKigouDisp", CStr(intSymbolKigou), strIniFileName)
        Call WritePrivateProfileString("Settings", "Q_MaxMin", CStr(intQ_MaxMin), strIniFileName)
        Call WritePrivateProfileString("Settings", "AutoSaveInterval", CStr(intAutoSaveInterval), strIniFileName)
        Call WritePrivateProfileString("Settings", "DuctColorMode1", CStr(intDuctColorMode1), strIniFileName)
        Call WritePrivateProfileString("Settings", "DuctColorMode2", CStr(intDuctColorMode2), strIniFileName)
        Call WritePrivateProfileString("Settings", "ExcelVerCheck", CStr(intExcelVerCheck), strIniFileName)
        ' Saved as whatever text strEULA holds, with no conversion.
        Call WritePrivateProfileString("Settings", "EULA", CStr(strEULA), strIniFileName)
        Call WritePrivateProfileString("Settings", "SankouOut", CStr(intSankouOut), strIniFileName)
        Call WritePrivateProfileString("Settings", "DocDelete", CStr(DocDelete), strIniFileName)
        Call WritePrivateProfileString("Settings", "ExcelSheetProtects", CStr(ExcelSheetProtects), strIniFileName)
        ' Because loading turns 0 into 1, an instance that only loads and saves writes 1 here even
        ' if the file held 0.
        Call WritePrivateProfileString("Settings", "PlanTitle", CStr(intPlanTitle), strIniFileName)

        Call WritePrivateProfileString("Settings", "Mitu_Set", CStr(intMitu_Set), strIniFileName)

        Call WritePrivateProfileString("Settings", "WinState_01", CStr(WinState_01), strIniFileName)
        Call WritePrivateProfileString("Settings", "WinState_04", CStr(WinState_04), strIniFileName)
        Call WritePrivateProfileString("Settings", "WinState_06", CStr(WinState_06), strIniFileName)
        Call WritePrivateProfileString("Settings", "WinState_09", CStr(WinState_09), strIniFileName)
        Call WritePrivateProfileString("Settings", "WinState_10", CStr(WinState_10), strIniFileName)
        ' When the INI file sits beside the executable, a copy is also placed in
        ' LocalApplicationData\EfanPlan, overwriting any earlier copy there.
        If strPathBin.IndexOf("\Program Files") > 0 Then
        Else
            Dim strPath As String
            Dim strSaveIniFileName As String
            ' The copy is made only when the INI file sits beside the executable. A Program Files
            ' install already writes straight into LocalApplicationData\EfanPlan above.
            strPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData)
            strSaveIniFileName = ""
            ' The copy is skipped when the special folder path is empty.
            If strPath <> "" Then
                strSaveIniFileName = strPath & "\EfanPlan\" & mcstrIniFileName
                ' Copies the file just written, so the copy holds every key saved above plus any
                ' other keys the source file had. The constructor reads from this location only
                ' when the program runs from Program Files.
                My.Computer.FileSystem.CopyFile(strIniFileName, strSaveIniFileName, True)
            End If

        End If
    End Sub

    Private Sub Class_Terminate_Renamed()

    End Sub
End Class
