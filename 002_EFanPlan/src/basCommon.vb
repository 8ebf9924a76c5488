' Shared helpers for the program: Shift-JIS byte counting and slicing, lenient conversions that
' turn non-numeric text into 0, comma and delimiter splitting, path pieces, decimal rounding, and
' opening the Jet databases behind the global connections. The master, project-list and
' per-project databases are opened into gcnMstDatabase, gcnKenmeiDatabase and gcnDatabase, with
' connection strings built from folders in gIni, and are bound to the commands gcmdMst, gcmdKen
' and gcmd. OpenKenDB keeps module-level state (the opened project folder, its data source and its
' last-write time) so that switching projects closes the current one and restores that folder's
' timestamp. TblCheck_Comment reads the schema of whichever project OpenKenDB left open. Several
' routines report runtime errors in a message box titled with the application name.
Option Strict Off
Option Explicit On

Imports System.IO 'ファイル操作
Imports System.Data.OleDb
Imports System.Text

Module basCommon

    ''' <summary>
    ''' Holds the same Data Source path that OpenKenDB puts in the connection string, or an empty
    ''' string when the database came from the work folder; the folder timestamp is restored on
    ''' close only when this equals the closing connection's DataSource.
    ''' </summary>
    Public gstrTargetKenDataSource As String = "" 'データ物件パス(SummaryInfo比較用)
    Public gstrTargetKenFolder As String = "" '物件フォルダパス(SummaryInfo比較用)
    ''' <summary>
    ''' Last-write time of gstrTargetKenFolder, read just before the project database is opened and
    ''' written back to the folder after the connection is closed.
    ''' </summary>
    Public gdtKenFolderUpdate As DateTime '物件フォルダ最終更新日時

    Public mstrPICT_KEY As String '画像キー
    Public mstrDATA_KEY As String '各Dataキー
    Public mstrEcoIN_KEY As String
    Public mstrEcoOut_KEY As String
    Public mstrShowFlg As String
    Public lngScreenW As Integer                        'ディスプレイの幅
    Public lngScreenH As Integer                        'ディスプレイの高さ
    Public mstrNL As String
    Public mstrMsg As String
    Public mstrAnser As String
    Public mstrFuncBool As String


    '==============================================================================
    '   関数名    : CIntSafty(ref vntSource As String) As Integer
    '   機能      : Ｉｎｔｅｇｅｒにキャストする(valueプロパティなし)
    '   返り値    : Integer(引数が""や数値以外が渡された場合0を返す)
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function CIntSafty(ByRef vntSource As String) As Short

        ' Any runtime error in the conversion, such as a value outside the Short range like
        ' "40000", jumps to the handler, which shows a message box; the function then returns the
        ' 0 assigned at the start.
        On Error GoTo CIntSafty_Err

        CIntSafty = 0
        If IsNumeric(vntSource) = False Then
            '数値以外なら
            CIntSafty = 0
        Else
            If Trim(vntSource) = "" Then
                '空文字だったら
                CIntSafty = 0
            Else
                ' With Option Strict Off the string is implicitly converted to Double for this
                ' check, and only a non-NaN result goes on to the assignment.
                If Double.IsNaN(vntSource) Then
                    'オーバーフロー対策
                    CIntSafty = 0
                Else
                    ' Implicit conversion from the string to Short rounds halves to even, so "2.5"
                    ' gives 2 and "3.5" gives 4.
                    CIntSafty = vntSource
                End If
            End If
        End If

        On Error GoTo 0
        Exit Function

CIntSafty_Err:
        Dim mstrMsg As String
        mstrMsg = "CIntSafty ERR=" & CStr(Err.Number) & vbCrLf & ErrorToString(Err.Number)
        MsgBox(mstrMsg, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        On Error GoTo 0
    End Function

    '==============================================================================
    '   関数名    : AnsiLenB(vntSource as Variant) As Integer
    '   機能      : バイト数を返す
    '   返り値    : Integer
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function AnsiLenB(ByVal strVB As String) As Short
        Dim vntArray As Byte()

        AnsiLenB = -1
        ' Whitespace-only input counts as 0 bytes, so "   " returns 0 rather than 3. Otherwise the
        ' count is in Shift-JIS bytes: "aあ" gives 3, because the letter takes one byte and the
        ' kana two.
        If Trim(strVB) = "" Then
            '空文字だったら
            AnsiLenB = 0
            Exit Function
        End If

        vntArray = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(strVB)
        ' The byte count is narrowed to Short, which limits the length that can be reported to
        ' 32767 bytes.
        AnsiLenB = vntArray.Length


        On Error GoTo 0
    End Function

    '==============================================================================
    '   関数名    : StrVBToAnsi(ByVal strVB As String) As String
    '   機能      : visual basic の文字列を ANSI に変換します。
    '   返り値    : String
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function StrVBToAnsi(ByVal strVB As String) As String
        Dim vntArray As Byte()
        Dim vntChars As Char()
        Dim strTmpd As String
        Dim utf16 As Encoding = Encoding.Unicode
        Dim ascii As Encoding = Encoding.ASCII

        On Error GoTo StrVBToAnsi_Err

        StrVBToAnsi = ""

        vntArray = utf16.GetBytes(strVB)
        ' Converting the UTF-16 bytes to ASCII replaces each character outside the 7-bit range
        ' with the ASCII encoder's replacement character, so only plain 7-bit text comes back
        ' unchanged.
        vntArray = Encoding.Convert(utf16, ascii, vntArray)
        ' ReDim takes an upper bound, hence the minus one; an empty input gives an upper bound of
        ' -1, which is an empty array and an empty result.
        ReDim vntChars(ascii.GetCharCount(vntArray, _
            0, vntArray.Length) - 1)
        ascii.GetChars(vntArray, _
            0, vntArray.Length, vntChars, 0)
        strTmpd = New String(vntChars)

        StrVBToAnsi = strTmpd

        On Error GoTo 0
        Exit Function

StrVBToAnsi_Err:
        Dim strMsg As String
        strMsg = "StrVBToAnsi ERR=" & CStr(Err.Number) & vbCrLf & ErrorToString(Err.Number)
        MsgBox(strMsg, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        On Error GoTo 0
    End Function

    '==============================================================================
    '   関数名    : AnsiLeftB(ByVal strVB As String, ByVal intLength As Integer) As String
    '   機能      : visual basic の文字列の 先頭から指定した長さのものを返します。
    '   返り値    : String
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function AnsiLeftB(ByVal strVB As String, ByVal intLength As Short) As String
        Dim vntArray As Byte(), strMsg As String

        On Error GoTo AnsiLeftB_Err

        AnsiLeftB = ""
        ' An empty input returns an empty string rather than intLength spaces.
        If strVB = "" Then
            Exit Function
        End If
        ' Padding with intLength spaces guarantees at least intLength bytes, so the GetString call
        ' below never reads past the end; "ab" with length 4 gives "ab" plus two spaces.
        strVB = strVB & Space(intLength)
        vntArray = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(strVB)
        ' Bytes are made and read back with Shift-JIS, so the cut falls on Shift-JIS byte counts
        ' whatever the system code page is.
        AnsiLeftB = System.Text.Encoding.GetEncoding("Shift_JIS").GetString(vntArray, 0, intLength)

        On Error GoTo 0
        Exit Function

AnsiLeftB_Err:

        strMsg = "AnsiLeftB ERR=" & CStr(Err.Number) & vbCrLf & ErrorToString(Err.Number)
        MsgBox(strMsg, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        On Error GoTo 0
    End Function

    '==============================================================================
    '   関数名    : StrAnsiToVB(ByVal strVB As String) As String
    '   機能      : ANSI の文字列を visual basic に変換します。
    '   返り値    : String
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function StrAnsiToVB(ByVal strANSI As String) As String
        Dim vntArray As Byte()
        Dim vntChars As Char()

        Dim strTmp As String, strMsg As String
        Dim utf16 As Encoding = Encoding.Unicode
        Dim ascii As Encoding = Encoding.ASCII

        On Error GoTo StrAnsiToVB_Err

        StrAnsiToVB = ""

        ' ASCII.GetBytes turns each non-ASCII character into the replacement byte before the
        ' widening, so the result equals the input only for pure 7-bit text.
        vntArray = ascii.GetBytes(strANSI)
        vntArray = Encoding.Convert(ascii, utf16, vntArray)
        ReDim vntChars(utf16.GetCharCount(vntArray, _
            0, vntArray.Length) - 1)
        utf16.GetChars(vntArray, _
            0, vntArray.Length, vntChars, 0)
        strTmp = New String(vntChars)

        StrAnsiToVB = strTmp

        On Error GoTo 0
        Exit Function

StrAnsiToVB_Err:
        Dim strMsgd As String
        strMsgd = "StrAnsiToVB ERR=" & CStr(Err.Number) & vbCrLf & ErrorToString(Err.Number)
        MsgBox(strMsgd, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        On Error GoTo 0
    End Function

    '==============================================================================
    '   関数名    : GetPartData(strData As String, vntBuf() As Variant) As Integer
    '   機能      : データを分割する
    '   返り値    : Integer
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function GetPartData(ByVal strData As String, ByRef vntBuf As String()) As Short
        Dim strMsg As String
        Dim intArrayCount As Integer
        ' Positions are Short, so data longer than 32767 characters overflows; the handler reports
        ' it and the function returns the 0 set at the start.
        Dim intNext As Short
        Dim intPrevious As Short
        Dim intLength As Short
        Dim blnLastFlg As Boolean

        On Error GoTo GetPartData_Err

        GetPartData = 0

        ' Fields are stored from index 1; index 0 exists after ReDim but is never written here.
        intArrayCount = 1
        intPrevious = 0
        blnLastFlg = False

        Do
            ' Each pass looks for the next comma after the previous one. When none is left, the
            ' end is treated as a virtual comma one past the last character, which yields the
            ' final field.
            intNext = InStr(intPrevious + 1, strData, ",")
            If intNext = 0 Then
                intNext = Len(strData) + 1
                blnLastFlg = True
            End If
            ' ReDim Preserve grows the array by one slot per field, keeping earlier fields and
            ' dropping any extra slots the caller's array had.
            ReDim Preserve vntBuf(intArrayCount)
            intLength = intNext - 1 - intPrevious
            vntBuf(intArrayCount) = Trim(Mid(strData, intPrevious + 1, intLength))
            If blnLastFlg = True Then
                Exit Do
            End If
            intPrevious = intNext
            intArrayCount = intArrayCount + 1
        Loop

        ' For example, "a, b,,c" fills vntBuf(1) to vntBuf(4) with "a", "b", "" and "c" and
        ' returns 4. An empty string still yields one empty field and returns 1.
        GetPartData = intArrayCount

        On Error GoTo 0
        Exit Function

GetPartData_Err:

        strMsg = "GetPartData ERR=" & CStr(Err.Number) & vbCrLf & ErrorToString(Err.Number)
        MsgBox(strMsg, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        On Error GoTo 0
    End Function

    '==============================================================================
    '   関数名    : ErrMsg(ByRef err_Number As Integer, ByRef Ta_obj As String) As Boolean
    '   機能      : エラーメッセージ表示
    '   返り値    : Boolean
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function ErrMsg(ByRef err_Number As Integer, ByRef Ta_obj As String) As Boolean

        ' Error numbers 5, 6, 11, 91 and 94 return True silently, with no beep or message, so
        ' handlers that resume on True pass over them quietly.
        Select Case err_Number '== エラーが null の場合 ==
            Case 5, 6, 11, 91, 94
                ErrMsg = True
                Exit Function
        End Select

        Beep()

        Dim mstrMsg As String

        ' The number in the header is read from the live Err object, while the text comes from
        ' err_Number; the two agree when the caller passes Err.Number, as the handlers in this
        ' module do.
        mstrMsg = Ta_obj & " ERR=" & CStr(Err.Number) & vbCrLf & ErrorToString(err_Number)
        MsgBox(mstrMsg, MsgBoxStyle.Exclamation, My.Application.Info.Title)

        ' After the message, error numbers below 20 return True and all others return False; this
        ' test also reads Err.Number rather than the argument.
        Select Case Err.Number
            Case Is < 20
                '== 致命的でないエラー ==

                ErrMsg = True
                Exit Function
            Case Else
                '== それ以外 ==
                ErrMsg = False
                Exit Function
        End Select

    End Function

    '==============================================================================
    '   関数名    : Sub OpenMstDB()
    '   機能      : 品名マスターのオープン
    '   返り値    : なし
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Sub OpenMstDB()

        ' The connection is opened only while it is closed, so repeated calls reuse an open master
        ' connection without rebuilding its connection string.
        If gcnMstDatabase.State = ConnectionState.Closed Then
            '品名マスターの接続文字
            gcnMstCnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gIni.strMstaFolder & "\MstHinE.mdb;" & _
                          "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

            With gcnMstDatabase
                .ConnectionString = gcnMstCnStr
                Try
                    .Open()                      '品名マスターのオープン
                Catch ex As Exception
                    ' Only an exception whose message equals this fixed password-error text ends
                    ' the program through End. Any other open failure is swallowed, and gcmdMst is
                    ' still bound to the connection below.
                    If ex.Message = "パスワードが正しくありません。" Then
                        MsgBox(ex.Message & vbCrLf & _
                       "  MstHinE.mdb")
                        End
                    End If
                End Try

            End With

            gcmdMst.Connection = gcnMstDatabase '品名マスター用接続
        End If

    End Sub

    '==============================================================================
    '   関数名    : Sub OpenBukkenDB() 
    '   機能      : 物件データベースのオープン
    '   返り値    : なし
    '   機能説明  : 
    '   備考      : 
    '==============================================================================
    Public Sub OpenBukkenDB()
        Dim strPath As String

        ' Under Resume Next, a failed template copy or a failed open shows nothing; the connection
        ' simply stays closed and gcmdKen is still bound to it.
        On Error Resume Next

        '物件データのパス
        strPath = gIni.strDataFolder & "\EKenmeiDB.mdb"

        ' The list database is created on first use by copying the template from the master
        ' folder; because the copy runs only when the file is missing, an existing list is never
        ' replaced.
        If My.Computer.FileSystem.FileExists(strPath) = False Then
            '物件リストデータベースが存在しなかったら、物件リストデータベースの雛形をコピー
            My.Computer.FileSystem.CopyFile(gIni.strMstaFolder & "\EKenmeiDB.mdb", _
                                 gIni.strDataFolder & "\EKenmeiDB.mdb", True)
        End If

        '物件リストデータベースの接続文字
        gcnKenmeiCnStr = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                         "Data Source=" & gIni.strDataFolder & "\EKenmeiDB.mdb"

        With gcnKenmeiDatabase
            .ConnectionString = gcnKenmeiCnStr
            .Open()                      '物件データベースの接続オープン
        End With

        gcmdKen.Connection = gcnKenmeiDatabase '物件リスト用接続

        On Error GoTo 0
    End Sub


    '==============================================================================
    '   関数名    : Sub OpenKenDB(ByRef strKanriNo As String, ByRef strFilePath As String)
    '   機能      : 物件データベースのオープン
    '   返り値    : なし
    '   機能説明  :
    '   備考      : 管理No,登録先ﾌｧｲﾙﾊﾟス
    '==============================================================================
    Public Sub OpenKenDB(ByRef strKanriNo As String, ByRef strFilePath As String)
        Dim strMsg As String

        '物件データベースの接続文字
        If My.Computer.FileSystem.FileExists(strFilePath & "\" & Trim(strKanriNo) & "\EFanPlan.mdb") = False Then
            ' This block is reached only when the project database file is missing. Any open
            ' project connection is closed first, and its folder's last-write time is restored
            ' when it is the tracked project.
            If gcnDatabase.State = ConnectionState.Open Then
                gcnDatabase.Close()
                '現在開いている物件フォルダ(gstrTargetKenFolder)の最終更新日時をもとに戻す(2011.09.13)
                If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                    On Error Resume Next    'フォルダなし時(起動時：フォルダ選択画面(保存先フォルダ変更時))
                    System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                    On Error GoTo 0
                End If
            End If
            ' A missing database in the work folder is fatal: the message gives the expected path
            ' and End stops the program. For any other folder the routine carries on to the open
            ' below.
            If strFilePath = gIni.strWorkFolder Then
                strMsg = ""
                strMsg = "該当の物件データが存在しません。" & vbCrLf & _
                         "　管理No=" & Trim(strKanriNo) & vbCrLf & _
                         "　(" & strFilePath & "\" & Trim(strKanriNo) & "\EFanPlan.mdb)"
                MsgBox(strMsg, vbExclamation, My.Application.Info.Title)
                End
                Exit Sub
            End If
        End If

        ' When the file exists, the currently open project is closed before switching; after the
        ' missing-file branch above, this check finds the connection already closed.
        If gcnDatabase.State = ConnectionState.Open Then
            gcnDatabase.Close()
            '現在開いている物件フォルダ(gstrTargetKenFolder)の最終更新日時をもとに戻す(2011.09.13)
            If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                On Error Resume Next    'フォルダなし時(起動時：フォルダ選択画面(保存先フォルダ変更時))
                System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                On Error GoTo 0
            End If
        End If

        ' The folder and its last-write time are captured before Open, because opening a Jet
        ' database can create a lock file in the folder and change its timestamp; the close
        ' branches write this saved time back.
        gstrTargetKenFolder = strFilePath & "\" & Trim(strKanriNo)            '加算(2011.09.13)
        gdtKenFolderUpdate = System.IO.Directory.GetLastWriteTime(gstrTargetKenFolder)

        ' The string is built the same way as the connection string, so the close branches can
        ' compare it with gcnDatabase.DataSource.
        gstrTargetKenDataSource = strFilePath & "\" & Trim(strKanriNo) & "\EFanPlan.mdb"   '加算(2011.09.13)
        ' For the work folder it is blanked, so closing a work copy never matches and that
        ' folder's timestamp is left alone.
        If strFilePath = gIni.strWorkFolder Then
            gstrTargetKenDataSource = ""
        End If

        gcnDataCnStr = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                       "Data Source=" & strFilePath & "\" & Trim(strKanriNo) & "\EFanPlan.mdb"

        With gcnDatabase
            .ConnectionString = gcnDataCnStr
            .Open()                      '物件データベースの接続オープン
        End With

        ' Every later query through gcmd runs against this project database until the next
        ' OpenKenDB call.
        gcmd.Connection = gcnDatabase
    End Sub

    '==============================================================================
    '   関数名    : Open_Check() As Boolean
    '   機能      : DBオープンチェック
    '   返り値    : Boolean
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function Open_Check() As Boolean

        On Error GoTo Open_Check_Err

        Open_Check = False
        ' True is returned on both paths, so the result does not report the connection state, and
        ' the connection stays open for the caller's writes.

        Open_Check = True
        On Error GoTo 0
        Exit Function

Open_Check_Err:
        Open_Check = True
        On Error GoTo 0
    End Function

    '==============================================================================
    '   関数名    : AnsiMidB(vntSource As String, intStart As Integer, intLength As Integer) As String
    '   機能      :
    '   返り値    : String
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function AnsiMidB(ByVal strVB As String, ByVal intStart As Short, ByVal intLength As Short) As String
        Dim vntArray As Byte()

        AnsiMidB = ""

        ' intStart is a 1-based byte position. Padding happens only when the string is shorter
        ' than intStart bytes and adds intStart + intLength spaces so the range exists; "ab" with
        ' start 5 and length 2 becomes "ab" plus seven spaces and returns two spaces.
        If AnsiLenB(strVB) < intStart Then
            '文字列のバイト数が指定の開始位置より短かったら、空白を挿入
            strVB = strVB & Space(intStart + intLength)
        End If
        vntArray = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(strVB)
        ' Bytes are produced with Shift-JIS but decoded with the system default code page, and
        ' subtracting 1 turns the start into a 0-based offset.
        AnsiMidB = System.Text.Encoding.Default.GetString(vntArray, intStart - 1, intLength)

        On Error GoTo 0
        Exit Function

AnsiMidB_Err:
        If ErrMsg(Err.Number, "AnsiMidB") = True Then
            On Error GoTo 0
            Resume Next
        End If
        On Error GoTo 0
    End Function

    '==============================================================================
    '   関数名    : GetFileName(strFullPath As String) As String
    '   機能      : フルパスからﾌｧｲﾙ名を取得します
    '   返り値    : ファイル名("xxx.xxx"等)
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function GetFileName(ByVal strFullPath As String) As String
        Dim strPath As String

        GetFileName = ""
        ' The file name is whatever follows the folder part from GetFilePath. "C:\a\b.txt" gives
        ' the folder "C:\a" and, after skipping the separator, "b.txt"; "C:\b.txt" gives "C:\",
        ' which already ends in a separator, so nothing extra is skipped.
        strPath = GetFilePath(strFullPath)

        ' With no backslash at all the folder part is empty and the whole input is returned as the
        ' name.
        If Right(strPath, 1) = "\" Or strPath = "" Then
            GetFileName = Right(strFullPath, Len(strFullPath) - Len(strPath))
        Else
            GetFileName = Right(strFullPath, Len(strFullPath) - Len(strPath) - 1)
        End If
    End Function

    '==============================================================================
    '   関数名    : GetFilePath(strFullPath As String) As String
    '   機能      : フルパスからﾌｧｲﾙ名を除いたﾊﾟｽを取得します。
    '   返り値    : ファイルパス("xxx:\..\"等)
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function GetFilePath(ByVal strFullPath As String) As String
        Dim intPos As Short

        GetFilePath = ""
        ' A bare drive such as "C:" gets a trailing separator, so it comes back as "C:\".
        If Len(strFullPath) = 2 And Right(strFullPath, 1) = ":" Then
            strFullPath = strFullPath & "\"
        End If
        ' The folder is everything before the last backslash, except that a root like "C:\" keeps
        ' its backslash, detected by the colon just before it; input without any backslash returns
        ' an empty string.
        intPos = InStrRev(strFullPath, "\")
        If intPos = 0 Then
            Exit Function
        End If

        If Mid(strFullPath, intPos - 1, 1) = ":" Then
            GetFilePath = Left(strFullPath, intPos)
        Else
            GetFilePath = Left(strFullPath, intPos - 1)
        End If

    End Function

    '==============================================================================
    '   関数名    : Sub AddDirSep(ByRef strPathName as String)
    '   機能      : 文字列がフォルダー区切りで終わっていない場合、フォルダー区切りを加える
    '   返り値    : なし
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Sub AddDirSep(ByRef strPathName As String)
        ' Trailing spaces are dropped first. A path ending in "/" or "\" is left alone, and
        ' anything else, including an empty string, gets "\" appended, so "C:\Data" becomes
        ' "C:\Data\".
        strPathName = RTrim(strPathName)
        If Right(strPathName, Len("/")) <> "/" Then
            If Right(strPathName, Len("\")) <> "\" Then
                strPathName = strPathName & "\"
            End If
        End If
    End Sub

    '==============================================================================
    '   関数名    : AnsiRightB(ByVal strVB As String, ByVal intLength As Integer) As String
    '   機能      :
    '   返り値    : String
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function AnsiRightB(ByVal strVB As String, ByVal intLength As Short) As String
        Dim vntArray As Byte()

        AnsiRightB = ""
        ' The last intLength Shift-JIS bytes are taken and decoded with the system default code
        ' page, so "abc" with 2 gives "bc"; nothing is padded, so intLength must not exceed the
        ' byte count.
        vntArray = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(strVB)
        AnsiRightB = System.Text.Encoding.Default.GetString(vntArray, vntArray.Length - intLength, intLength)

        On Error GoTo 0
        Exit Function

AnsiRightB_Err:
        If ErrMsg(Err.Number, "AnsiRightB") = True Then
            On Error GoTo 0
            Resume Next
        End If
        On Error GoTo 0
    End Function

    '==============================================================================
    '   関数名    : CheckExecute() As Boolean
    '   機能      : 二重起動を防ぐ
    '   返り値    : Boolean
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function CheckExecute() As Boolean

        On Error GoTo CheckExecute_Err

        CheckExecute = False

        Dim mstrMsg As String


        ' プロセスの名前を取得し、起動チェックをする
        If Process.GetProcessesByName(Process.GetCurrentProcess().ProcessName).GetUpperBound(0) + CntExecuteMono() > 0 Then
            mstrMsg = "既に起動されています。複数同時に起動することは出来ません。"
            MsgBox(mstrMsg, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Function
        End If

        CheckExecute = True
        On Error GoTo 0
        Exit Function

CheckExecute_Err:
        If ErrMsg(Err.Number, "CheckExecute") = True Then
            On Error GoTo 0
            Resume Next
        End If
        On Error GoTo 0
    End Function

    '==============================================================================
    '   関数名    : GetField(ByVal strBuf As String, ByVal intFieldNo As Integer, ByVal strSepaCha As String) As String
    '   機能      : 文字列の中から、必要なフィールドを取得します
    '   返り値    : String
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function GetField(ByVal strBuf As String, ByVal intFieldNo As Short, ByVal strSepaCha As String) As String 'strが入る変数
        On Error Resume Next
        Dim intCnt As Short
        Dim intCnt2 As Short
        Dim intPos As Short
        Dim intPos2 As Short
        Dim strChar As String

        Dim blnGetFlg As Boolean

        intPos = 0
        strChar = ""
        '指定のフィールドが現れるまで、区切り文字を捜し続ける
        For intPos = 1 To Len(strBuf)
            strChar = ""
            intPos2 = InStr(intPos, strBuf, strSepaCha) '位置を検索

            If intPos2 = 0 Then '一番最後
                intPos2 = Len(strBuf) + 1
            End If
            ' Consecutive separators give an empty field, so field 2 of "a,,c" is "".
            strChar = Mid$(strBuf, intPos, intPos2 - intPos) 'charにﾃﾞｰﾀ収納していく！


            intPos = intPos2 '位置を記憶していく！

            intCnt = intCnt + 1 '取得したいﾃﾞｰﾀ

            ' For example, GetField("a,b,c", 2, ",") reads "a" on the first pass and "b" on the
            ' second, where the count matches and the loop stops.
            If intCnt = intFieldNo Then
                blnGetFlg = True
                Exit For
            End If
        Next intPos

        ' A field number past the end returns an empty string. Field number 0 never matches and
        ' returns the last field scanned instead, for example "c" for "a,b,c". An empty buffer
        ' returns "" for any number.
        If blnGetFlg = False And intFieldNo <> 0 Then
            strChar = ""
        End If
        GetField = strChar

        On Error GoTo 0
    End Function

    '==============================================================================
    '   関数名    : CDblSafty(ByRef vntValue As String) As Double
    '   機能      : 倍精度浮動小数点数へのキャスト
    '   返り値    : Double
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function CDblSafty(ByRef vntValue As String) As Double
        '数値以外なら
        If IsNumeric(vntValue) = False Then
            Return 0
        End If
        '空文字だったら
        If Trim(vntValue) = "" Then
            Return 0
        End If
        'オーバーフロー対策
        If Double.IsNaN(vntValue) Then
            Return 0
        End If

        ' Empty and blank strings already fail IsNumeric, so "", "abc" and "   " all give 0; text
        ' that passes is converted implicitly under Option Strict Off, so " 12.5 " gives 12.5.
        CDblSafty = vntValue

    End Function

    '==============================================================================
    '   関数名    : CLngSafty(ByRef vntValue As String) As Integer
    '   機能      : ロング型(Integer異常)へのキャスト
    '   返り値    : Integer
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function CLngSafty(ByRef vntValue As String) As Integer
        '数値以外なら
        If IsNumeric(vntValue) = False Then
            Return 0
        End If
        '空文字だったら
        If Trim(vntValue) = "" Then
            Return 0
        End If
        'オーバーフロー対策
        If Double.IsNaN(vntValue) Then
            Return 0
        End If

        ' Implicit conversion to Integer rounds halves to even ("2.5" gives 2, "3.5" gives 4), and
        ' a value outside the Integer range raises an OverflowException to the caller.
        CLngSafty = vntValue

    End Function

    '==============================================================================
    '   関数名    : CSngSafty(ByRef vntValue As String) As Single
    '   機能      : 単精度浮動小数点数へのキャスト
    '   返り値    : Single
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function CSngSafty(ByRef vntValue As String) As Single

        '数値以外なら
        If IsNumeric(vntValue) = False Then
            Return 0
        End If
        '空文字だったら
        If Trim(vntValue) = "" Then
            Return 0
        End If
        'オーバーフロー対策
        If Double.IsNaN(vntValue) Then
            Return 0
        End If

        ' The value is narrowed to Single, which keeps about seven significant digits, so
        ' "1.23456789" comes back near 1.234568.
        CSngSafty = vntValue

    End Function

    '==============================================================================
    '   関数名    : CDecSafty(ByRef vntValue As String) As Decimal
    '   機能      : 10 進小数点数へのキャスト
    '   返り値    : Decimal
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function CDecSafty(ByRef vntValue As String) As Decimal

        '数値以外なら
        If IsNumeric(vntValue) = False Then
            Return 0
        End If
        '空文字だったら
        If Trim(vntValue) = "" Then
            Return 0
        End If
        'オーバーフロー対策
        If Double.IsNaN(vntValue) Then
            Return 0
        End If

        ' Decimal keeps decimal digits exactly within its 28 to 29 significant digits, so "0.1"
        ' becomes exactly 0.1 rather than a binary approximation.
        CDecSafty = vntValue

    End Function

    '==============================================================================
    '   関数名    : CStrSafty(ByRef vntValue As String) As String
    '   機能      : 文字列へのキャスト
    '   返り値    : String
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function CStrSafty(ByRef vntValue As String) As String

        '空文字だったら
        If Trim(vntValue) = "" Then
            Return ""
        End If

        ' Blank or whitespace-only text collapses to an empty string; any other text is returned
        ' as given, surrounding spaces included.
        CStrSafty = vntValue

    End Function

    '==============================================================================
    '   関数名    : SplitStringByDelimiter(CByRef strSrcBuffer as String, ref strDstBuffer as String(), ByRef strDelimiter as String) As Short
    '   機能      : 項目(区切文字)の先頭側からフィールド単位に文字列を分割し、配列に格納する
    '   返り値    : 項目数
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function SplitStringByDelimiter(ByRef strSrcBuffer As String, ByRef strDstBuffer As String(), _
                                           ByRef strDelimiter As String) As Short
        Dim intArrayCnt As Short
        Dim intDimCnt As Short
        Dim vntreturn As String()

        ' This branch copies the split results one element at a time. It handles delimiters that
        ' are not one character long (vbCrLf is two), a line-feed delimiter, and blank source
        ' text; a single ordinary character goes to String.Split below.
        If Len(strDelimiter) <> 1 Or _
               strDelimiter = vbLf Or _
               strDelimiter = vbCrLf Or _
               Trim(strSrcBuffer) = "" Then

            '区切文字が１文字でない場合、もしくは改行コードの場合、もしくは文字列が""の場合 'UPDATE-2010/04/28

            '区切文字列で文字列を分割
            vntreturn = Split(strSrcBuffer, strDelimiter)

            '分割した数だけ配列にセットする
            intArrayCnt = 0
            While (True)
                On Error Resume Next
                ' Reading the element under Resume Next ends the loop cleanly when the split array
                ' has no element at the current index.
                Dim strWork As String = vntreturn(intArrayCnt)
                If Err.Number <> 0 Then
                    On Error GoTo 0
                    Exit While
                End If
                On Error GoTo 0

                ' Results fill strDstBuffer from index 0, and ReDim Preserve trims a larger caller
                ' array down to the element count.
                ReDim Preserve strDstBuffer(intArrayCnt)
                strDstBuffer(intArrayCnt) = strWork
                intArrayCnt = intArrayCnt + 1
                If intArrayCnt > vntreturn.GetUpperBound(0) Then
                    '分割数分の処理が終わったら抜ける
                    Exit While
                End If

            End While

            ' For example, "a" & vbCrLf & "b" split on vbCrLf gives "a" and "b" and returns 2.
            ' Blank source text gives a single element holding that text, so the count is 1.
            SplitStringByDelimiter = intArrayCnt
        Else
            '区切文字が１文字の場合
            strDstBuffer = strSrcBuffer.Split(CChar(strDelimiter))
            SplitStringByDelimiter = strDstBuffer.Length
        End If
    End Function

    '==============================================================================
    '   関数名    : LenMbcs(ByVal str_Renamed As String) As Object
    '   機能      : 
    '   返り値    : Object
    '   機能説明  : Asc関数を使って日本語を調べても２バイトが１バイトとなるのを修正する関数
    '   備考      : 
    '==============================================================================
    Function LenMbcs(ByVal str_Renamed As String) As Object
        ' The Shift-JIS byte count from AnsiLenB is returned boxed as Object, so blank text also
        ' reports 0 here.
        LenMbcs = AnsiLenB(str_Renamed)
    End Function

    '==============================================================================
    '   関数名    : GetWindowsDir() As Boolean
    '   機能      : WINDOWS,WINNTフォルダ取得
    '   返り値    : Boolean
    '   機能説明  :
    '   備考      : ユーザー設定はすべてのユーザーが使用するデータを保持する為の
    '               Windows\profiles\All Users ディレクトリを取得します。
    '==============================================================================
    Public Function GetWindowsDir() As Boolean
        Dim lngRc As Integer
        Dim strWindowsDir As String

        ' The 255-space buffer is filled by GetWindowsDirectory. The text is cut at the first null
        ' character by StringFromBuffer and then given a trailing separator.
        strWindowsDir = Space(255)

        lngRc = GetWindowsDirectory(strWindowsDir, 255)

        If lngRc <> 0 Then
            Dim mstrTesuto As String = StringFromBuffer(strWindowsDir)
            AddDirSep(mstrTesuto)
        End If

        ' True is returned whatever lngRc was.
        GetWindowsDir = True


    End Function

    '==============================================================================
    '   関数名    : StringFromBuffer(strBuffer as String) As String
    '   機能      : 
    '   返り値    : String
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function StringFromBuffer(ByRef Buffer As String) As String
        Dim Y As Integer

        ' Everything from the first Chr(0) onward is dropped, so "C:\WINDOWS" followed by Chr(0)
        ' and spaces gives "C:\WINDOWS"; a buffer with no null is returned whole, trailing spaces
        ' included.
        Y = InStr(Buffer, Chr(0))
        If Y > 0 Then
            StringFromBuffer = Left$(Buffer, Y - 1)
        Else
            StringFromBuffer = Buffer
        End If
    End Function

    '==============================================================================
    '   関数名    : MaxLong(ByRef lngA As Integer,ByRef lngB As Integer) As Integer
    '   機能      : 
    '   返り値    : Integer
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function MaxLong(ByRef lngA As Integer, ByRef lngB As Integer) As Integer

        If lngA > lngB Then
            MaxLong = lngA
        Else
            MaxLong = lngB
        End If


    End Function

    '==============================================================================
    '   関数名    : MinLong(ByRef lngA as Integer,ByRef lngB as Integer) As Integer 
    '   機能      : 
    '   返り値    : Integer
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Function MinLong(ByRef lngA As Integer, ByRef lngB As Integer) As Integer

        If lngA > lngB Then
            MinLong = lngB
        Else
            MinLong = lngA
        End If


    End Function

    '==============================================================================
    '   関数名    : SelectText(ByRef txtBox as TextBox)
    '   機能      : テキストボックス内の文字すべてを選択する
    '   返り値    : なし
    '   機能説明  :
    '   備考      :
    '==============================================================================
    Public Sub SelectText(ByRef txtBox As System.Windows.Forms.TextBox)
        ' Selecting from position 0 over the full text length highlights all of it, so the next
        ' typed key replaces the contents; the length comes from Len, which treats a Nothing text
        ' as 0.
        txtBox.SelectionStart = 0                               '選択範囲の開始位置
        txtBox.SelectionLength = Len(txtBox.Text)               '選択範囲の長さ

    End Sub

    '==============================================================================
    '   関数名    : CsngMar2(ByRef vntValue As Object) As Single
    '   機能      : 単精度浮動小数点数へのキャスト
    '   返り値    : Single
    '   機能説明  :
    '   備考      : 小数点──第２位(3捨4入)
    '==============================================================================
    Public Function CsngMar2(ByRef vntValue As Object) As Single
        Dim sglValue As Single

        If IsNumeric(vntValue) = False Then
            Return 0
        End If

        sglValue = vntValue

        '小数点──第２位(3捨4入)
        sglValue = CType(CType(vntValue, Single).ToString("F2"), Single)

        Return sglValue

    End Function

    '==============================================================================
    '   関数名    : CsngMar3(ByRef vntValue As Object) As Single
    '   機能      : 単精度浮動小数点数へのキャスト
    '   返り値    : Single
    '   機能説明  :
    '   備考      : 小数点——第3位(4捨5入)
    '==============================================================================
    Public Function CsngMar3(ByRef vntValue As Object) As Single
        Dim sglValue As Single

        If IsNumeric(vntValue) = False Then
            Return 0
        End If

        sglValue = vntValue
        ' The same format-and-parse round trip is done with three decimals, so 1.23456 gives
        ' "1.235" and then the nearest Single to 1.235.
        sglValue = CType(CType(vntValue, Single).ToString("F3"), Single)

        Return sglValue

    End Function

    '==============================================================================
    '   関数名    : CdecMar2(ByRef vntValue As Object) As Decimal
    '   機能      : 10 進小数点数へのキャスト
    '   返り値    : Decimal
    '   機能説明  :
    '   備考      : 小数点——第2位(3捨4入)
    '==============================================================================
    Public Function CdecMar2(ByRef vntValue As Object) As Decimal
        Dim decValue As Decimal

        If IsNumeric(vntValue) = False Then
            Return 0
        End If

        decValue = vntValue

        '小数点——第2位(3捨4入)
        decValue = CType(CType(vntValue, Decimal).ToString("F2"), Decimal)

        ' The value returned is the formatted and re-parsed one; 2.3456 comes back as exactly
        ' 2.35, because Decimal holds decimal digits without binary error.
        Return decValue

    End Function

    '==============================================================================
    '   関数名    : CdecMar3(ByRef vntValue As Object) As Decimal
    '   機能      : 10 進小数点数へのキャスト
    '   返り値    : Decimal
    '   機能説明  :
    '   備考      : 小数点——第3位(4捨5入)
    '==============================================================================
    Public Function CdecMar3(ByRef vntValue As Object) As Decimal
        Dim decValue As Decimal

        If IsNumeric(vntValue) = False Then
            Return 0
        End If

        decValue = vntValue
        ' Three decimals are kept, so 0.12349 becomes "0.123" and then exactly 0.123.
        decValue = CType(CType(vntValue, Decimal).ToString("F3"), Decimal)

        Return decValue

    End Function

    '==============================================================================
    '   関数名    : CdecROUNDUP3(ByRef vntValue As Object) As Decimal
    '   機能      : 10 進小数点数へのキャスト
    '   返り値    : Decimal
    '   機能説明  :
    '   備考      : 少数にて1より大きい数値の場合1以上にする
    '==============================================================================
    Public Function CdecROUNDUP3(ByRef vntValue As Object) As Decimal
        Dim decValue As Decimal = 0
        Dim decValueDecimal As Decimal = 0

        If IsNumeric(vntValue) = False Then
            Return 0
        End If

        ' Scaling by 100 moves the second decimal into the units place, so any remaining fraction
        ' can be pushed up to the next whole step.
        decValue = CType(vntValue, Decimal) * 100

        decValueDecimal = decValue
        decValue = Int(decValueDecimal)
        ' Int floors, so positive values round up and negative values move toward zero. 1.231
        ' gives 123.1, is floored to 123, raised to 124 and returned as 1.24; -1.231 gives -123.1,
        ' is floored to -124, raised to -123 and returned as -1.23; 1.23 has no fraction and is
        ' returned unchanged.
        If decValueDecimal - decValue > 0 Then
            decValue = decValue + 1
        Else
            '何もしない
        End If

        Return decValue / 100

    End Function

    '==============================================================================
    '   関数名    : fRound(ByVal MyVal As Decimal, Optional ByVal keta As Short = 0, Optional ByVal UpDo As Short = 0, Optional ByVal KetaSw As Single = 0) As Decimal
    '   機能      : 数値の丸め・切り上げ処理
    '   返り値    : Decimal
    '   機能説明  :
    '   備考      : 
    '==============================================================================
    Public Function fRound(ByVal MyVal As Decimal, Optional ByVal keta As Short = 0, Optional ByVal UpDo As Short = 0, Optional ByVal KetaSw As Single = 0) As Decimal
        ' UpDo 9 returns the value untouched, as does a negative keta or a value whose Str text is
        ' longer than 17 characters. Otherwise keta is the number of decimals kept, and the value
        ' is scaled by 10^keta through Double.
        If UpDo = 9 Then Return MyVal   '何もしなければそのまま返す
        ' 初期桁数指定なし
        If keta < 0 Or Len(Str(MyVal)) > 17 Then Return MyVal
        '桁数をあわせる
        If keta <> 0 Then MyVal = CDbl(MyVal) * (10 ^ CDbl(keta))
        ' 丸め切り上げ
        Select Case UpDo
            ' Adding or subtracting 0.5 before Fix rounds half away from zero. 2.346 with keta 2
            ' becomes 234.6, then 235.1, then 235, and is returned as 2.35; -2.346 likewise gives
            ' -2.35.
            Case 0 ' 0は四捨五入
                If MyVal < 0 Then
                    MyVal = CDbl(MyVal) - 0.5
                Else
                    MyVal = CDbl(MyVal) + 0.5
                End If
            Case 1
                ' The threshold is 0.001 whatever KetaSw is passed, so fractions below 0.001 of a
                ' scaled unit are ignored.
                If KetaSw = 0 Then
                    KetaSw = 0.001
                Else
                    KetaSw = 0.001
                End If
                ' The fraction is measured against Int, which floors. 1.2301 with keta 2 is
                ' 123.01, whose fraction 0.01 is above the threshold, so it becomes 124.01, then
                ' 124, and 1.24 is returned; 1.230005 is 123.0005, stays at 123 and returns 1.23.
                If CSng(MyVal - Int(MyVal)) >= KetaSw Then
                    If MyVal < 0 Then
                        MyVal = MyVal - 1
                    Else
                        MyVal = MyVal + 1
                    End If
                End If
        End Select
        ' Fix drops the fraction toward zero. That completes rounding for codes 0 and 1 and on its
        ' own truncates for any other code, so 2.349 with keta 2 and UpDo 2 gives 2.34.
        MyVal = Fix(MyVal)
        '桁数をといた分もどす
        If keta <> 0 Then MyVal = CDbl(MyVal) / (10 ^ CDbl(keta))
        Return MyVal
    End Function

    '==============================================================================
    '   関数名    : IsCopyDir(ByVal strWorkPath As String, ByVal strDataPath As String, ByVal intModeFlg As Short) As Short
    '   機能      : 読み取り専用属性がある場合は外し、コピーができるかを確認する
    '   返り値    : Short
    '   機能説明  : 
    '   備考      :  
    '==============================================================================
    Public Function IsCopyDir(ByVal strWorkPath As String, ByVal strDataPath As String, ByVal intModeFlg As Short) As Short
        Dim FileAttribute As System.IO.FileAttributes
        Dim strCheckDirectory As String = strDataPath
        ' The data folder is listed recursively at the declaration, so it must exist before the
        ' call; every file found is checked before the work folder is copied over it.
        Dim AddDirFiles As String() = System.IO.Directory.GetFiles(strCheckDirectory, "*.*", System.IO.SearchOption.AllDirectories)
        Dim Re As Short
        Dim pDirTN As String = ""
        Dim pFileTN As String = ""
        '[Upd]2012/11/16 START ---------------------------------------------------- ▽
        'コピー失敗時に表示するメッセージの変数を宣言-・
        Dim strCopyMessage As String = ""
        '[Upd]2012/11/16 END ------------------------------------------------------ △
        For Each foundFile As String In AddDirFiles
            FileAttribute = System.IO.File.GetAttributes(foundFile)
            ' A read-only data file has its flag cleared only when the work folder holds a
            ' same-named file that will overwrite it. Files directly in strDataPath pair with
            ' strWorkPath, and files in any subfolder pair with strWorkPath\Doc.
            If (FileAttribute And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
                'フォルダの取得(ファイルのフルパス指定のため)
                Dim pDir As String = System.IO.Path.GetDirectoryName(foundFile)
                'ファイル名の取得
                Dim pFile As String = System.IO.Path.GetFileName(foundFile)
                Dim pDirF As String = ""
                If pDir = strDataPath Then
                    pDirF = strWorkPath
                Else
                    pDirF = strWorkPath & "\Doc"
                End If
                pDirF = pDirF & "\" & pFile
                If My.Computer.FileSystem.FileExists(pDirF) = True Then
                    System.IO.File.SetAttributes(foundFile, System.IO.File.GetAttributes(foundFile) And (Not FileAttributes.ReadOnly))
                End If
            Else
                Dim fi As New System.IO.FileInfo(foundFile)
                Dim stream As System.IO.Stream = Nothing
                Dim Count As Integer = 0
                Try
                    ' Opening for write with FileShare.None fails with an IOException while
                    ' another program holds the file. If that file would be overwritten, its path
                    ' is kept for the message, and the scan stops at the first such file.
                    stream = fi.Open(System.IO.FileMode.Open, System.IO.FileAccess.Write, System.IO.FileShare.None)
                Catch ex As System.IO.IOException
                    'フォルダの取得(ファイルのフルパス指定のため)
                    Dim pDir As String = System.IO.Path.GetDirectoryName(foundFile)
                    'ファイル名の取得
                    Dim pFile As String = System.IO.Path.GetFileName(foundFile)
                    Dim pDirF As String = ""
                    If pDir = strDataPath Then
                        pDirF = strWorkPath
                    Else
                        pDirF = strWorkPath & "\Doc"
                    End If
                    pDirF = pDirF & "\" & pFile
                    If My.Computer.FileSystem.FileExists(pDirF) = True Then
                        pFileTN = foundFile
                        Exit For
                    End If
                Finally
                    ' The probe stream is closed straight away, so the check itself never holds
                    ' the file during the copy.
                    If stream IsNot Nothing Then
                        stream.Close()
                    End If
                End Try
            End If
        Next
        Re = 0
        Try
            ' The whole work folder is copied onto the data folder with overwrite on. Only an
            ' IOException is caught here, and a successful copy returns 0.
            My.Computer.FileSystem.CopyDirectory(strWorkPath, strDataPath, True)
        Catch ex As System.IO.IOException

            Debug.Print(ex.Message)
            ' Err.Number is filled from the caught exception; under number 57 the message also
            ' names the file found locked during the scan, if there was one.
            Select Case Err.Number
                Case 57
                    If pDirTN <> "" Then
                        strCopyMessage = "いくつかのデータの保存に失敗しました。" & vbCrLf & vbCrLf & _
                                            "読み取り専用となっているファイルが存在します。" & vbCrLf & _
                                            "  " & pDirTN & vbCrLf & vbCrLf & _
                                            "ﾌｧｲﾙを確認してから 再度保存を実行してください。"
                    Else
                        strCopyMessage = "いくつかのデータの保存に失敗しました。" & vbCrLf & vbCrLf & _
                                        "Docﾌｫﾙﾀﾞ内のExcelﾌｧｲﾙ等を閉じてから 再度保存を実行してください。"
                        If pFileTN <> "" Then
                            strCopyMessage = strCopyMessage & vbCrLf & vbCrLf & "ﾌｫﾙﾀﾞ:" & System.IO.Path.GetDirectoryName(pFileTN) & vbCrLf & _
                                                              "ﾌｧｲﾙ :" & System.IO.Path.GetFileName(pFileTN) & vbCrLf
                        End If
                    End If
                    ' Mode 1 shows the message and returns vbIgnore, and mode 2 returns the button
                    ' the user pressed, converted to Short; any other mode shows nothing and
                    ' returns 0.
                    Select Case intModeFlg
                        Case 1
                            MsgBox(strCopyMessage, MsgBoxStyle.Critical, "データ保存")
                            Re = vbIgnore
                        Case 2
                            Re = CShort(MsgBox(strCopyMessage, MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, "データ保存"))
                    End Select
                Case Else
                    strCopyMessage = "いくつかのファイルまたはディレクトリ上での操作を完了できませんでした。"
                    Select Case intModeFlg
                        Case 1
                            MsgBox(strCopyMessage, MsgBoxStyle.Critical, "データ保存")
                            Re = vbIgnore
                        Case 2
                            Re = CShort(MsgBox(strCopyMessage, MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, "データ保存"))
                    End Select
            End Select
            Return Re
        Finally
        End Try
        Return 0
    End Function

    ' 処理      : 指定テーブルの存在チェック
    ' 引き数    : テーブル名
    ' 戻り値    : True=存在する
    ' 機能説明  :
    ' 備考      :
    Public Function TblCheck_Comment(ByVal strTableName As String) As Boolean
        Dim schemaTable As DataTable
        Dim schemaRow As DataRow
        Dim Comment_flg As Boolean = False

        ' The restriction array filters on the table type "TABLE", so only user tables are listed,
        ' not views or system tables; gcnDatabase must already have been opened by OpenKenDB.
        schemaTable = gcnDatabase.GetOleDbSchemaTable(OleDbSchemaGuid.Tables _
                , New Object() {Nothing, Nothing, Nothing, "TABLE"})
        For Each schemaRow In schemaTable.Rows
            ' Column 2 of each schema row is the table name, and the plain string comparison means
            ' the name must match in case.
            If strTableName = schemaRow(2) Then
                Comment_flg = True
                Exit For
            End If
        Next
        Return Comment_flg
    End Function

End Module
