' Loads the program's window geometry, folder paths and option flags from the Settings section of
' an INI file into public fields as soon as an Ini object is constructed. WriteSettings writes
' most of those fields back. Both the constructor and WriteSettings compute the same file
' location. It is the executable's folder, or an EfanPlan subfolder of the user's local
' application data folder when the executable path contains \Program Files after its first
' character. Reading goes through one shared StringBuilder that each GetPrivateProfileString call
' refills, so each value is copied into its field before the next key is fetched. Callers edit the
' public fields between construction and WriteSettings; a few values are adjusted at load, so what
' is saved can differ from what was stored.
Imports System.IO
Imports System.Text
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO.FileSystem
'*******************************************************************
' ＩＮＩファイル操作に関する関数を定義
'*******************************************************************
Class Ini
    ''' <summary>
    ''' Holds only the file name. Both the constructor and WriteSettings join it to the chosen
    ''' folder, so changing it points the program at a new file whose keys all read back as their
    ''' defaults.
    ''' </summary>
    Private Const mcstrIniFileName As String = "EFanPlan_10.ini"            ' iniファイル名
    ''' <summary>
    ''' Loaded from the WindowState key but reset to 0 straight after loading. Any nonzero stored
    ''' state is discarded, and 0 is what WriteSettings saves unless a caller changes it first.
    ''' </summary>
    Public intWindowState As Short                                  ' ウインドウサイズ
    ''' <summary>
    ''' Defaults are 0, 0, 12000 and 9000 when the keys are missing. A negative Left or Top is
    ''' raised to 0 at load, while Width and Height are taken as stored.
    ''' </summary>
    Public lngLeft, lngTop, lngWidth, lngHeight As Integer          ' ウインドウの位置
    ''' <summary>
    ''' Defaults to EFanPlan\Data under My Documents; a stored value replaces it as is, with no
    ''' check that the folder exists.
    ''' </summary>
    Public strDataFolder As String                                  ' データフォルダー
    Public intScaleType As Short                                    ' ファン配置図用縮尺表記タイプ
    Public intAreaCalcType As Short                                 ' 面積計算タイプ
    ''' <summary>
    ''' Defaults to Mdata under the executable folder, and strPictFolder and strDocFolder likewise
    ''' default under it. The User, Tmp, Work, PicPQ and PicWeb folders default under My Documents
    ''' instead.
    ''' </summary>
    Public strMstaFolder As String          'mstaフォルダー
    Public strUserFolder As String          'Userフォルダー
    Public strPictFolder As String          'Pictフォルダー
    Public strDocFolder As String           'Docフォルダー
    Public strWorkFolder As String          'Workフォルダー
    Public intEcoMode As Short              'ECOモード
    Public intCustomer As Short             '顧客モード
    Public intEigyou As Short               '営業所モード
    Public strAreaName As String            '営業所表示名
    Public intKenList As Short               '都道府県リスト
    Public intTaxFlg As Short                '消費税
    Public intKankiCalc As Short             '換気量計算補正
    Public strImageFolder As String         'イメージフォルダパス
    Public strDataCopyFolder As String      'データコピー先フォルダパス
    Public strPicPQFolder As String      　　'写真及び外形図取り込みフォルダパス
    Public intDuctLineCurv As Short         'ダクト接続線の線種 1:直線 2:折れ線 3:曲線
    Public strDuctSyurui As String          'ダクト種類オプション画面での設定値  2010.02.23
    Public intDuctCheckSkip As Short         'ダクト接続チェックスキップ 1:スキップする。 2010.06.09
    Public intSplitterDistance As Short         'スプリッタ距離 1:スプリッタ距離を無効にする 1以外:スプリッタ距離を有効にする。 2010.07.02
    Public strPictWebFolder As String      　　'Web作図の直作図用外形・写真フォルダパス
    ''' <summary>
    ''' Stored under the TmpFolderV3 key; the plain TmpFolder key is only ever written with an empty
    ''' value.
    ''' </summary>
    Public strTmpFolderV3 As String      　　'UPD 2020.05.08 Tmpフォルダパス 追加
    Public intTASKMode As Short              'タスクモード(タスク詳細・原価管理を表示) 2011.09.16
    Public intKigouTest As Short             '記号キグチェックのテストモード
    ''' <summary>
    ''' Stored under the RunCost key, default 31, and parsed as Single from the INI text.
    ''' </summary>
    Public sngRunCost As Single
    ''' <summary>
    ''' Stored under the ConsTax key rather than a Tax key, default 10.
    ''' </summary>
    Public intTax As Short
    Public intSymbolKigou As Short           '記号キグチェックの状態を確認する 0.ダイアログ表示 1:スキップする
    Public intQ_MaxMin As Short              'Ｑmax Min test only 2011.06.16
    Public intTaxDispFlg As Short        'UPD  見積書消費税表示　2013/09/27
    Public intAutoSaveInterval As Short  'UPD  自動保存（分単位）
    Public intDuctColorMode1 As Short    '2016.02.22 UPD_ワーク計算用　ダクト配色設定（１）：送風系統による色分けを行なわない
    Public intDuctColorMode2 As Short    '2016.02.22 UPD_ワーク計算用　ダクト配色設定（２）：寸法による色分けを行なわない
    Public intExcelVerCheck As Short     'UPD 2016.05.11 エクセルVer2007以降での対応（0:未チェック 1:OK 2:NG)
    Public strEULA As String             'UPD 2017.05.08 使用許諾契約書
    Public intSankouOut As Short         '参考見積書出力

    ''' <summary>
    ''' Uses the key name DocDelete, default 0.
    ''' </summary>
    Public DocDelete As Short                'Doc内で1ヶ月経過した図面を削除する 2019.06.11

    Public ExcelSheetProtects As Short       'Excelシートの保護機能 0:全て 1:算出系 2:いずれでもない 2019.09.05

    ''' <summary>
    ''' A stored 0 is turned into 1 at load, so right after construction this field is never 0.
    ''' </summary>
    Public intPlanTitle As Short             '計画書タイトル設定　2013/09/30
    Public intMitu_Set As Short              '見積書単価表示設定（0:非表示、1:表示）　2013/10/15
    Public WinState_01 As Short              '内蔵フォーム01_ファン選定 アイコン最少化保存 2016.12.16
    Public WinState_04 As Short              '内蔵フォーム04_形番表示 アイコン最少化保存  2016.12.16
    Public WinState_06 As Short              '内蔵フォーム06_材料表 アイコン最少化保存  2016.12.16
    Public WinState_09 As Short              'フォーム09_配置図 アイコン最少化保存  2016.12.16
    Public WinState_10 As Short              '見積備考（内部処理）表示 20231222 暫定追加

    ' ＩＮＩファイルに情報を書き込む
    Public Shared Function WritePrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        ' Forwards all four arguments to WinApi.Kernel32 unchanged and returns its result;
        ' WriteSettings ignores that result for every key.
        Return WinApi.Kernel32.WritePrivateProfileString(lpAppName, lpKeyName, lpString, lpFileName)
    End Function
    ' INIファイルから文字列データを取り出す関数（文字列）
    Public Shared Function GetPrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        ' Forwards to WinApi.Kernel32. The constructor passes the shared builder and its Capacity
        ' as nSize for every key it reads.
        Return WinApi.Kernel32.GetPrivateProfileString(lpAppName, lpKeyName, lpDefault, lpReturnedString, nSize, lpFileName)
    End Function
    ' INIファイルから文字列データを取り出す関数（数値）
    Public Declare Auto Function GetPrivateProfileInt Lib "KERNEL32.DLL" Alias "GetPrivateProfileInt" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Reads every setting in a fixed order, passing a default for each key, so a missing file or
    ''' key leaves the default in the field. Numeric fields are assigned straight from the returned
    ''' text by implicit conversion, so unusable text makes the constructor throw. For example,
    ''' WindowState=abc cannot convert, and Left=70000 does not fit a Short field.
    ''' </summary>
    Private Sub Class_Initialize_Renamed()

        Dim intRet As Integer
        ' Starts as the executable folder; replaced below when the executable runs from under
        ' Program Files.
        Dim mcstrIniFilePath As String = My.Application.Info.DirectoryPath & "\" & mcstrIniFileName
        Dim strMyDocFolder As String

        ' 実行フォルダ
        Dim strEXEDirectory As String = My.Application.Info.DirectoryPath
        Dim mcpStr As System.Text.StringBuilder
        Dim strPath As String
        Dim strName As String
        ' EXEファイルに同梱しても問題ないSubFolder　20190326　----------------------------------------------------------------
        If (strEXEDirectory.IndexOf("\Program Files") > 0) Then

            '★ プログラムフォルダはユーザーフォルダに移動不可のため下記の場所に配置をする。
            strPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData)

            strName = ""
            ' IndexOf greater than 0 matches paths such as C:\Program Files\... (index 2),
            ' including Program Files (x86). An empty application data path keeps the
            ' executable-folder location. This test must stay the same as the one in
            ' WriteSettings, otherwise settings are saved to one file and read from another.
            If (strPath <> "") Then
                ' No folder is created here; until WriteSettings has created EfanPlan and saved
                ' once, every key reads its default.
                mcstrIniFilePath = strPath & "\EfanPlan\" & mcstrIniFileName
            End If
        End If

        ' 20190326 ここまで　----------------------------------------------------------------

        ' 取得用バッファ
        mcpStr = New System.Text.StringBuilder
        ' 255 characters: stored paths or values longer than this buffer do not come back whole,
        ' so long folder paths may not survive a load and save.
        mcpStr.Capacity = 255                                        '文字列長

        ' My Documentのパス(EFANPlanのフォルダがあるパス)
        strMyDocFolder = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)

        ' Each call overwrites mcpStr, which is why every read is followed at once by copying
        ' ToString into its field.
        GetPrivateProfileString("Settings", "WindowState", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        intWindowState = mcpStr.ToString()
        GetPrivateProfileString("Settings", "Left", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        lngLeft = mcpStr.ToString()
        GetPrivateProfileString("Settings", "Top", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        lngTop = mcpStr.ToString()
        GetPrivateProfileString("Settings", "Width", "12000", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        ' 12000 and 9000 apply only when Width and Height are absent from the file.
        lngWidth = mcpStr.ToString()
        GetPrivateProfileString("Settings", "Height", "9000", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        lngHeight = mcpStr.ToString()

        '2007/08/01 最大化時に3枚目のモニタに最大化することがあるため、原因が不明のため修正
        If intWindowState <> 0 Then intWindowState = 0
        ' With the window state forced to 0 just above, Left and Top below 0 are clamped, e.g. -8
        ' becomes 0.
        If lngLeft < 0 Then lngLeft = 0
        If lngTop < 0 Then lngTop = 0

        If VB.Right(strMyDocFolder, 1) = "\" Then
            ' データフォルダー
            GetPrivateProfileString("Settings", "DataFolder", strMyDocFolder & "EFanPlan\Data", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        Else
            GetPrivateProfileString("Settings", "DataFolder", strMyDocFolder & "\EFanPlan\Data", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        End If
        ' The stored DataFolder, when present, wins over the derived default.
        strDataFolder = mcpStr.ToString()                            'データフォルダー

        GetPrivateProfileString("Settings", "ScaleType", "1", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        intScaleType = mcpStr.ToString()                             ' 縮尺表記タイプ

        GetPrivateProfileString("Settings", "AreaCalcType", "1", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        intAreaCalcType = mcpStr.ToString()                             ' 面積計算タイプ

        'Mstaフォルダー
        If VB.Right(My.Application.Info.DirectoryPath, 1) = "\" Then
            ' Same trailing-backslash handling, applied to the executable folder for Mdata.
            GetPrivateProfileString("Settings", "MstaFolder", My.Application.Info.DirectoryPath & "Mdata", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        Else
            GetPrivateProfileString("Settings", "MstaFolder", My.Application.Info.DirectoryPath & "\Mdata", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        End If
        strMstaFolder = mcpStr.ToString()                            'Mstaフォルダー

        'Userフォルダー
        If VB.Right(strMyDocFolder, 1) = "\" Then
            ' User folder default under My Documents, built like DataFolder.
            GetPrivateProfileString("Settings", "UserFolder", strMyDocFolder & "EFanPlan\User", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        Else
            GetPrivateProfileString("Settings", "UserFolder", strMyDocFolder & "\EFanPlan\User", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        End If
        strUserFolder = mcpStr.ToString()                            'Userフォルダー

        'Pictフォルダー
        If VB.Right(My.Application.Info.DirectoryPath, 1) = "\" Then
            ' PicData under the executable folder, built like Mdata.
            GetPrivateProfileString("Settings", "PictFolder", My.Application.Info.DirectoryPath & "PicData", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        Else
            GetPrivateProfileString("Settings", "PictFolder", My.Application.Info.DirectoryPath & "\PicData", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        End If
        strPictFolder = mcpStr.ToString()                            'Pictフォルダー

        'Docフォルダー
        If VB.Right(My.Application.Info.DirectoryPath, 1) = "\" Then
            ' Doc under the executable folder, built like Mdata.
            GetPrivateProfileString("Settings", "DocFolder", My.Application.Info.DirectoryPath & "Doc", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        Else
            GetPrivateProfileString("Settings", "DocFolder", My.Application.Info.DirectoryPath & "\Doc", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        End If
        strDocFolder = mcpStr.ToString()                             'Docフォルダー

        'Tmpフォルダー
        If VB.Right(strMyDocFolder, 1) = "\" Then
            ' Read only from TmpFolderV3; the default is EFanPlan\FanTmp under My Documents.
            GetPrivateProfileString("Settings", "TmpFolderV3", strMyDocFolder & "EFanPlan\FanTmp", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        Else
            GetPrivateProfileString("Settings", "TmpFolderV3", strMyDocFolder & "\EFanPlan\FanTmp", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        End If
        strTmpFolderV3 = mcpStr.ToString()                             'Tmpフォルダー

        'Workフォルダー
        If VB.Right(strMyDocFolder, 1) = "\" Then
            ' ワークフォルダー
            GetPrivateProfileString("Settings", "WorkFolder", strMyDocFolder & "EFanPlan\Work", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        Else
            GetPrivateProfileString("Settings", "WorkFolder", strMyDocFolder & "\EFanPlan\Work", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        End If
        strWorkFolder = mcpStr.ToString()                            'Workフォルダー
        ' Unlike the executable-path test, this looks for \Program Files\ with a trailing
        ' backslash. A stored Work folder inside Program Files is swapped for the My Documents
        ' default; the file itself changes only when WriteSettings runs.
        If strWorkFolder.IndexOf("\Program Files\") > 0 Then
            If VB.Right(strMyDocFolder, 1) = "\" Then
                ' ワークフォルダー
                strWorkFolder = strMyDocFolder & "EFanPlan\Work"
            Else
                strWorkFolder = strMyDocFolder & "\EFanPlan\Work"
            End If
        End If

        'ECOモード
        GetPrivateProfileString("Settings", "Mesc", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        Select Case CInt(mcpStr.ToString())
            Case 119                                                ' ECOモード ON (w=119)
                intEcoMode = 0                                     '【通常作図】
            Case Else
                intEcoMode = 0                                      '【通常作図】
        End Select

        ' 顧客モードについて
        GetPrivateProfileString("Settings", "Customer", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        Select Case CInt(mcpStr.ToString())
            Case 1
                intCustomer = 0
            Case Else
                intCustomer = 0
        End Select

        '営業所モード
        GetPrivateProfileString("Settings", "Eigyou", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        Select Case CInt(mcpStr.ToString())
            Case 1
                intEigyou = 0
            Case Else
                intEigyou = 0
        End Select

        '営業所表示名
        GetPrivateProfileString("Settings", "AreaName", "", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        ' Empty default, so a missing key leaves an empty display name.
        strAreaName = mcpStr.ToString()                             '営業所表示名

        '都道府県リスト
        GetPrivateProfileString("Settings", "KenList", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        ' KenList, KankiCalc and the flags below are converted from text to Short, using the
        ' defaults shown when the keys are absent.
        intKenList = mcpStr.ToString()

        '消費税
        GetPrivateProfileString("Settings", "TaxFlg", "1", mcpStr, mcpStr.Capacity, mcstrIniFilePath)

        intTaxFlg = mcpStr.ToString()                              '消費税に係る処理の実施有無　0:無し 0以外：有り 2016.04.12

        GetPrivateProfileString("Settings", "TaxDispFlg", "1", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        intTaxDispFlg = mcpStr.ToString()                              '消費税に係る処理の表示有無

        '換気量計算補正
        GetPrivateProfileString("Settings", "KankiCalc", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        intKankiCalc = mcpStr.ToString()

        '写真フォルダパス
        GetPrivateProfileString("Settings", "ImageFolder", "", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        ' Empty default; unlike the other folders, no fallback path is derived for ImageFolder or
        ' DataCopyFolder.
        strImageFolder = mcpStr.ToString()

        'データコピー先
        GetPrivateProfileString("Settings", "DataCopyFolder", "", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        strDataCopyFolder = mcpStr.ToString()           'データコピー先

        '----------------写真及び外形図取り込みフォルダ------------
        If VB.Right(strMyDocFolder, 1) = "\" Then
            '写真及び外形図取り込みフォルダ
            GetPrivateProfileString("Settings", "PicPQFolder", strMyDocFolder & "EFanPlan\JpgPQ", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        Else
            GetPrivateProfileString("Settings", "PicPQFolder", strMyDocFolder & "\EFanPlan\JpgPQ", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        End If
        strPicPQFolder = mcpStr.ToString()                            'Picフォルダー
        ' Same override as for the Work folder: a stored JpgPQ path inside Program Files is
        ' replaced by the My Documents default.
        If strPicPQFolder.IndexOf("\Program Files\") > 0 Then
            If VB.Right(strMyDocFolder, 1) = "\" Then
                ' 外形図取り込みフォルダを直書きとする。
                strPicPQFolder = strMyDocFolder & "EFanPlan\JpgPQ"
            Else
                ' 外形図取り込みフォルダを直書きとする。
                strPicPQFolder = strMyDocFolder & "\EFanPlan\JpgPQ"
            End If
        End If

        If (strEXEDirectory.IndexOf("\Program Files") > 0) Then
            ' アプリケーションデータフォルダーはユーザーフォルダーをコピーしない
        Else
        End If
        '-------------------------------------------------------------------------------

        'ダクト折れ線
        GetPrivateProfileString("Settings", "DuctLineCurv", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        intDuctLineCurv = mcpStr.ToString()

        'ダクト種類
        GetPrivateProfileString("Settings", "DuctSyurui", "", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        ' Kept as raw text with an empty default.
        strDuctSyurui = mcpStr.ToString()

        'ダクト接続チェックスキップ
        GetPrivateProfileString("Settings", "DuctCheckSkip", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        intDuctCheckSkip = mcpStr.ToString()

        'スプリッタ距離
        GetPrivateProfileString("Settings", "SplitterDistance", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        intSplitterDistance = mcpStr.ToString()

        'Pict_webフォルダー
        If VB.Right(strMyDocFolder, 1) = "\" Then
            GetPrivateProfileString("Settings", "PictWebFolder", strMyDocFolder & "EFanPlan\PicWeb", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        Else
            GetPrivateProfileString("Settings", "PictWebFolder", strMyDocFolder & "\EFanPlan\PicWeb", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        End If
        ' PicWeb under My Documents by default; unlike Work and PicPQ, no Program Files override
        ' is applied.
        strPictWebFolder = mcpStr.ToString()                            'Web作図の直作図用外形・写真フォルダー

        'タスクモード(タスク詳細・原価管理を表示) 2011.09.16 add
        GetPrivateProfileString("Settings", "TASKMode", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        intTASKMode = mcpStr.ToString()                             'タスクモード(タスク詳細・原価管理を表示)

        '記号キグチェックのテストモード
        GetPrivateProfileString("Settings", "KigouTest", "1", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        intKigouTest = mcpStr.ToString()

        GetPrivateProfileString("Settings", "RunCost", "31", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        ' Text to Single by implicit conversion, which parses with the current culture, e.g. the
        ' default 31 gives 31.0.
        sngRunCost = mcpStr.ToString()

        GetPrivateProfileString("Settings", "ConsTax", "10", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        ' ConsTax is read into intTax with default 10.
        intTax = mcpStr.ToString()

        GetPrivateProfileString("Settings", "SymbolKigouDisp", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        intSymbolKigou = mcpStr.ToString()

        'Q_MaxMin テスト見積書 2011.06.16
        intRet = GetPrivateProfileString("Settings", "Q_MaxMin", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        intQ_MaxMin = mcpStr.ToString()

        'AutoSaveInterval 自動保存（分単位）　2015.04.24　
        intRet = GetPrivateProfileString("Settings", "AutoSaveInterval", "5", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        ' Minutes, default 5.
        intAutoSaveInterval = mcpStr.ToString()

        '2016.02.22 UPD_ワーク計算用　ダクト配色設定（１）：送風系統による色分けを行なわない
        intRet = GetPrivateProfileString("Settings", "DuctColorMode1", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        intDuctColorMode1 = mcpStr.ToString()

        '2016.02.22 UPD_ワーク計算用　ダクト配色設定（２）：寸法による色分けを行なわない
        intRet = GetPrivateProfileString("Settings", "DuctColorMode2", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        intDuctColorMode2 = mcpStr.ToString()

        'UPD 2016.05.11 エクセルVer2007以降での対応（0:未チェック 1:OK 2:NG)
        intRet = GetPrivateProfileString("Settings", "ExcelVerCheck", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        intExcelVerCheck = mcpStr.ToString()

        '使用許諾契約書
        GetPrivateProfileString("Settings", "EULA", "", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        strEULA = mcpStr.ToString()

        '参考見積書出力
        intRet = GetPrivateProfileString("Settings", "SankouOut", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        ' SankouOut, DocDelete and ExcelSheetProtects all default to 0.
        intSankouOut = mcpStr.ToString()

        'UPD 2019.06.11 Doc内で1ヶ月経過した図面を削除する 
        intRet = GetPrivateProfileString("Settings", "DocDelete", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        DocDelete = mcpStr.ToString()

        'UPD 2019.09.05 Excelシートの保護機能
        intRet = GetPrivateProfileString("Settings", "ExcelSheetProtects", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        ExcelSheetProtects = mcpStr.ToString()

        '2013/09/30 計画書タイトル設定--------------
        intRet = GetPrivateProfileString("Settings", "PlanTitle", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        intPlanTitle = mcpStr.ToString()
        ' Makes a missing key, whose default is 0, end up as 1 as well.
        If intPlanTitle = 0 Then intPlanTitle = 1

        '2013/10/15 見積書単価表示設定----------
        intRet = GetPrivateProfileString("Settings", "Mitu_Set", "1", mcpStr, mcpStr.Capacity, mcstrIniFilePath)
        ' Defaults to 1, unlike most flags in this method, which default to 0.
        intMitu_Set = mcpStr.ToString()

        '2016.12.16 追加
        intRet = GetPrivateProfileString("Settings", "WinState_01", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath) '内蔵フォーム01_ファン選定 アイコン最少化保存 2016.12.16
        ' Each WinState_xx key is read as a Short with default 0 and saved back under the same
        ' name by WriteSettings.
        WinState_01 = mcpStr.ToString()
        intRet = GetPrivateProfileString("Settings", "WinState_04", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath) '内蔵フォーム04_形番表示 アイコン最少化保存  2016.12.16
        WinState_04 = mcpStr.ToString()
        intRet = GetPrivateProfileString("Settings", "WinState_06", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath) '内蔵フォーム06_材料表 アイコン最少化保存  2016.12.16
        WinState_06 = mcpStr.ToString()
        intRet = GetPrivateProfileString("Settings", "WinState_09", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath) 'フォーム09_配置図 アイコン最少化保存  2016.12.16
        WinState_09 = mcpStr.ToString()

        intRet = GetPrivateProfileString("Settings", "WinState_10", "0", mcpStr, mcpStr.Capacity, mcstrIniFilePath) '見積備考（内部処理）表示 20231222 暫定追加
        WinState_10 = mcpStr.ToString()

    End Sub

    ''' <summary>
    ''' Constructing an Ini loads every setting at once, so each new instance reflects the file as
    ''' it stands at that moment.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub

    ''' <summary>
    ''' Writes the persisted fields back to the Settings section in one pass, first creating the
    ''' application data EfanPlan folder when running from Program Files. Mesc, Customer and Eigyou
    ''' are read but not written here, so their stored values stay as they are, and intEcoMode,
    ''' intCustomer and intEigyou are never saved.
    ''' </summary>
    Public Sub WriteSettings()

        Dim mcstrIniFilePath As String = My.Application.Info.DirectoryPath & "\" & mcstrIniFileName
        Dim strEXEDirectory As String = My.Application.Info.DirectoryPath           ' 実行フォルダー

        Dim strPath As String
        Dim strName As String
        ' EXEファイルに同梱しても問題ないSubFolder　20190326　----------------------------------------------------------------
        If (strEXEDirectory.IndexOf("\Program Files") > 0) Then

            '★ プログラムフォルダはユーザーフォルダに移動不可のため下記の場所に配置をする。
            strPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData)

            strName = ""
            If (strPath <> "") Then
                ' Creates the folder the constructor reads from, so after the first save later
                ' instances find the file.
                If My.Computer.FileSystem.DirectoryExists(strPath & "\EfanPlan") = False Then
                    Call My.Computer.FileSystem.CreateDirectory(strPath & "\EfanPlan")
                End If
                ' Must produce the same path the constructor builds.
                mcstrIniFilePath = strPath & "\EfanPlan\" & mcstrIniFileName
            End If
        End If

        ' Numbers reach the String parameter by implicit conversion. The file is kept in Shift_JIS
        ' (the ANSI code page), so text must fit that code page.
        WritePrivateProfileString("Settings", "WindowState", intWindowState, mcstrIniFilePath)
        ' Left and Top are saved after the load-time clamp, so a negative position stored earlier
        ' is replaced by 0.
        WritePrivateProfileString("Settings", "Left", lngLeft, mcstrIniFilePath)
        WritePrivateProfileString("Settings", "Top", lngTop, mcstrIniFilePath)
        WritePrivateProfileString("Settings", "Width", lngWidth, mcstrIniFilePath)
        WritePrivateProfileString("Settings", "Height", lngHeight, mcstrIniFilePath)
        WritePrivateProfileString("Settings", "DataFolder", strDataFolder, mcstrIniFilePath)
        WritePrivateProfileString("Settings", "ScaleType", intScaleType, mcstrIniFilePath)
        WritePrivateProfileString("Settings", "AreaCalcType", intAreaCalcType, mcstrIniFilePath)
        WritePrivateProfileString("Settings", "MstaFolder", strMstaFolder, mcstrIniFilePath)
        WritePrivateProfileString("Settings", "UserFolder", strUserFolder, mcstrIniFilePath)
        WritePrivateProfileString("Settings", "PictFolder", strPictFolder, mcstrIniFilePath)
        WritePrivateProfileString("Settings", "DocFolder", strDocFolder, mcstrIniFilePath)
        ' Writes TmpFolder with an empty value; the real Tmp folder goes under TmpFolderV3 on the
        ' next line.
        WritePrivateProfileString("Settings", "TmpFolder", "", mcstrIniFilePath)
        WritePrivateProfileString("Settings", "TmpFolderV3", strTmpFolderV3, mcstrIniFilePath)

        ' The Work and PicPQ paths saved here are the overridden ones when the stored paths
        ' pointed inside Program Files.
        WritePrivateProfileString("Settings", "WorkFolder", strWorkFolder, mcstrIniFilePath)
        WritePrivateProfileString("Settings", "AreaName", strAreaName, mcstrIniFilePath)

        '都道府県リスト
        WritePrivateProfileString("Settings", "KenList", intKenList, mcstrIniFilePath)
        WritePrivateProfileString("Settings", "TaxFlg", intTaxFlg, mcstrIniFilePath)        '消費税
        WritePrivateProfileString("Settings", "TaxDispFlg", intTaxDispFlg, mcstrIniFilePath)        '消費税表示
        WritePrivateProfileString("Settings", "KankiCalc", intKankiCalc, mcstrIniFilePath)     '換気量計算補正
        WritePrivateProfileString("Settings", "ImageFolder", strImageFolder, mcstrIniFilePath)     '写真フォルダパス
        WritePrivateProfileString("Settings", "DataCopyFolder", strDataCopyFolder, mcstrIniFilePath)     'データコピー先フォルダパス
        WritePrivateProfileString("Settings", "PicPQFolder", strPicPQFolder, mcstrIniFilePath)   '写真及び外形図取り込みフォルダ

        WritePrivateProfileString("Settings", "DuctLineCurv", intDuctLineCurv, mcstrIniFilePath)     'ダクト折れ線
        WritePrivateProfileString("Settings", "DuctSyurui", strDuctSyurui, mcstrIniFilePath)
        WritePrivateProfileString("Settings", "DuctCheckSkip", intDuctCheckSkip, mcstrIniFilePath)     'ダクトチェックスキップ設定
        WritePrivateProfileString("Settings", "SplitterDistance", intSplitterDistance, mcstrIniFilePath)     'スプリッタ距離
        WritePrivateProfileString("Settings", "PictWebFolder", strPictWebFolder, mcstrIniFilePath)     'Web作図の直作図用外形・写真フォルダパス

        WritePrivateProfileString("Settings", "TASKMode", intTASKMode, mcstrIniFilePath)     'タスク詳細・原価管理の表示 2011.09.16
        WritePrivateProfileString("Settings", "KigouTest", intKigouTest, mcstrIniFilePath)     '記号キグチェックのテストモード
        ' A Single becomes text in the current culture's format, which matches how the constructor
        ' parses it back.
        WritePrivateProfileString("Settings", "RunCost", sngRunCost, mcstrIniFilePath)
        WritePrivateProfileString("Settings", "ConsTax", intTax, mcstrIniFilePath)
        WritePrivateProfileString("Settings", "SymbolKigouDisp", intSymbolKigou, mcstrIniFilePath)

        WritePrivateProfileString("Settings", "Q_MaxMin", intQ_MaxMin, mcstrIniFilePath)
        WritePrivateProfileString("Settings", "AutoSaveInterval", intAutoSaveInterval, mcstrIniFilePath)    '自動保存（分単位）　2015.04.24　
        WritePrivateProfileString("Settings", "DuctColorMode1", intDuctColorMode1, mcstrIniFilePath)    'ダクト配色設定（１）：送風系統による色分けを行なわない　2016.02.22
        WritePrivateProfileString("Settings", "DuctColorMode2", intDuctColorMode2, mcstrIniFilePath)    'ダクト配色設定（２）：寸法による色分けを行なわない　2016.02.22

        WritePrivateProfileString("Settings", "ExcelVerCheck", intExcelVerCheck, mcstrIniFilePath)     'エクセルバージョン 2007以降での対応（0:未チェック 1:OK 2:NG) UPD 2016.05.11

        WritePrivateProfileString("Settings", "EULA", strEULA, mcstrIniFilePath)     '使用許諾契約書

        WritePrivateProfileString("Settings", "SankouOut", intSankouOut, mcstrIniFilePath)     '参考見積書出力
        WritePrivateProfileString("Settings", "DocDelete", DocDelete, mcstrIniFilePath)     'Doc内で1ヶ月経過した図面を削除する 2019.06.11

        WritePrivateProfileString("Settings", "ExcelSheetProtects", ExcelSheetProtects, mcstrIniFilePath)     'Excelシートの保護機能 0:全て 1:算出系 2:いずれでもない 20190905

        ' A 0 saved here comes back as 1 on the next load.
        WritePrivateProfileString("Settings", "PlanTitle", intPlanTitle, mcstrIniFilePath)     '計画書タイトル設定　2013/09/30
        WritePrivateProfileString("Settings", "Mitu_Set", intMitu_Set, mcstrIniFilePath)     '見積書単価表示設定（0:非表示、1:表示）　2013/10/15
        '2016.12.16 追加
        WritePrivateProfileString("Settings", "WinState_01", WinState_01, mcstrIniFilePath)    '内蔵フォーム01_ファン選定 アイコン最少化保存 2016.12.16
        WritePrivateProfileString("Settings", "WinState_04", WinState_04, mcstrIniFilePath)    '内蔵フォーム04_形番表示 アイコン最少化保存  2016.12.16
        WritePrivateProfileString("Settings", "WinState_06", WinState_06, mcstrIniFilePath)    '内蔵フォーム06_材料表 アイコン最少化保存  2016.12.16
        WritePrivateProfileString("Settings", "WinState_09", WinState_09, mcstrIniFilePath)    'フォーム09_配置図 アイコン最少化保存  2016.12.16
        WritePrivateProfileString("Settings", "WinState_10", WinState_10, mcstrIniFilePath)    '見積備考（内部処理）表示 20231222 暫定追加

        '20200408 見積／材料で新しくディレクトリを作る処理が不具合を起こすため、限られた環境へ
        If (strEXEDirectory.IndexOf("\Program Files") > 0) Then
            ' アプリケーションデータフォルダーはユーザーフォルダーをコピーしない
        Else
        End If
        '-------------------------------------------------------------------------------
    End Sub

    Private Sub Class_Terminate_Renamed()
    End Sub
    ''' <summary>
    ''' Runs when the object is collected; calls Class_Terminate_Renamed before the base finalizer.
    ''' </summary>
    Protected Overrides Sub Finalize()
        Class_Terminate_Renamed()
        MyBase.Finalize()
    End Sub
End Class
