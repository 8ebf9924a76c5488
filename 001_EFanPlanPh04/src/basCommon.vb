' Helpers shared across the program: string-to-number conversions that give 0 for non-numeric
' text, Shift_JIS byte-counted length and slicing where a half-width character counts 1 byte and a
' full-width one 2, path and delimiter splitting, rounding, and opening the Jet databases behind
' the module-level connections gcnMstDatabase, gcnKenmeiDatabase and gcnDatabase. OpenKenDB
' records the open property folder, its last write time and its database path in
' gstrTargetKenFolder, gdtKenFolderUpdate and gstrTargetKenDataSource, and each close inside
' OpenKenDB compares against them to restore that folder time. IsCopyDir copies a work folder over
' a data folder after preparing read-only and locked files. Several routines report failures in a
' message box and return their starting value.
Imports System.Data.OleDb
Imports C1.Win.C1FlexGrid

Module basCommon
    '***********************************************************************
    '*  共通定数
    '***********************************************************************
    '画像データKEY
    Public mstrPICT_KEY As String
    '計算書データKEY
    Public mstrDATA_KEY As String
    '見積書書入れKEY
    Public mstrEcoIN_KEY As String
    '見積書書出しKEY
    Public mstrEcoOut_KEY As String
    '見積書書出しKEY
    Public mstrShowFlg As String
    '画面幅
    Public lngScreenW As Integer
    '画面高さ
    Public lngScreenH As Integer
    '改行コード
    Public mstrNL As String
    'ﾒｯｾｰｼﾞ文字ﾊﾞｯﾌｧ
    Public mstrMsg As String
    '回答ﾊﾞｯﾌｧ
    Public mstrAnser As String
    '回答ﾊﾞｯﾌｧ
    Public mstrFuncBool As String
    '現在の物件データパスと物件データの更新日時
    Public gstrTargetKenDataSource As String = ""
    ''' <summary>
    ''' OpenKenDB sets this folder to strFilePath\KanriNo and stores its last write time in
    ''' gdtKenFolderUpdate just before opening; when a later close finds gcnDatabase.DataSource
    ''' equal to gstrTargetKenDataSource, that time is written back to the folder.
    ''' </summary>
    Public gstrTargetKenFolder As String = ""
    Public gdtKenFolderUpdate As Date
    '***********************************************************************
    '*      Program     CIntSafty
    '*      Description 整数に変換する
    '*      Arguments   I/  vntSource   変換するデータ
    '*      Return      変換結果(Short)
    '*      Comment
    '***********************************************************************
    Function CIntSafty(ByRef vntSource As String) As Short

        ' Returns 0 for text that IsNumeric rejects, such as "abc" or "", and otherwise the
        ' implicit String-to-Short conversion. A value outside -32768..32767, such as "40000",
        ' raises an error that the handler shows in a message box; the assignment never completes,
        ' so the 0 set below is returned.
        On Error GoTo ErrorHandler

        CIntSafty = 0
        If (Not IsNumeric(vntSource)) Then
            CIntSafty = 0
            Exit Function
        End If
        If Trim(vntSource) = "" Then
            CIntSafty = 0
            Exit Function
        ElseIf Double.IsNaN(vntSource) Then
            CIntSafty = 0
        Else
            ' The implicit conversion rounds a fraction to the nearest even integer, so "2.5"
            ' gives 2 and "3.5" gives 4.
            CIntSafty = vntSource
        End If

Exit_Sub:
        '後処理


        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。
        Dim MsgBoxMsg As String
        MsgBoxMsg = "CIntSafty ERR=" & (Err.Number).ToString & vbCrLf & ErrorToString(Err.Number)
        Call MsgBox(MsgBoxMsg, MsgBoxStyle.Exclamation, My.Application.Info.Title)

        Resume Exit_Sub

    End Function
    '***********************************************************************
    '*  Program     AnsiLenB
    '*  Description 文字列のサイズを返す(BYTE数は半角=1,全角=2
    '*              というBYTE数で返されます)
    '*  Arguments   I/  strVB           ｻｲｽﾞを求める文字列へのｱﾄﾞﾚｽ
    '*  Return      文字列のサイズ(Integer)
    '*  Comment     -
    '***********************************************************************
    Function AnsiLenB(ByVal strVB As String) As Short

        ' Counts bytes in Shift_JIS, so "Aあ" gives 1 + 2 = 3; AnsiMidB and LenMbcs rely on this
        ' count.
        AnsiLenB = -1

        ' Whitespace-only text returns 0 rather than its byte count, so "  " gives 0, not 2;
        ' Nothing also lands here because Trim turns it into "".
        If Trim(strVB) = "" Then
            AnsiLenB = 0
            Exit Function
        End If

        Dim OutputArray() As Byte
        OutputArray = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(strVB)

        AnsiLenB = OutputArray.Length

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。

        Exit Function

    End Function
    '***********************************************************************
    '*  Program     StrVBToAnsi
    '*  Description 文字列をASCII文字列に変換する
    '*  Arguments   I/  strVB           文字列
    '*  Return      文字列(String)
    '*  Comment     -
    '***********************************************************************
    Function StrVBToAnsi(ByVal strVB As String) As String

        ' Round-trips the text through the ASCII encoding: the UTF-16 bytes are converted to ASCII
        ' bytes and decoded back, so each character outside ASCII comes out as "?", for example
        ' "Aあ" gives "A?". A failure is shown in a message box and "" is returned.
        On Error GoTo ErrorHandler

        Dim outArr() As Byte
        Dim unicodeEnc, sjisEnc As System.Text.Encoding
        Dim outstr1 As String
        Dim outputChars() As Char
        Dim outstr As String

        StrVBToAnsi = ""

        sjisEnc = System.Text.Encoding.ASCII
        unicodeEnc = System.Text.Encoding.Unicode

        outArr = unicodeEnc.GetBytes(strVB)
        outArr = System.Text.Encoding.Convert(unicodeEnc, sjisEnc, outArr)

        ' Sizing the array to the decoded character count minus one gives exactly that many slots;
        ' for "" the count is 0, the array is empty and the result is "".
        ReDim outputChars(sjisEnc.GetCharCount(outArr, 0, outArr.Length) - 1)
        sjisEnc.GetChars(outArr, 0, outArr.Length, outputChars, 0)

        outstr1 = New String(outputChars)

        StrVBToAnsi = outstr1

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。
        Dim MsgBoxMsg As String
        MsgBoxMsg = "StrVBToAnsi ERR=" & (Err.Number).ToString & vbCrLf & ErrorToString(Err.Number)
        Call MsgBox(MsgBoxMsg, MsgBoxStyle.Exclamation, My.Application.Info.Title)

        Resume Exit_Sub

    End Function
    '***********************************************************************
    '*  Program     AnsiLeftB
    '*  Description 文字列を半角長で取り出し
    '*  Arguments   I/  strVB           文字列
    '*              I/  intLength       半角長
    '*  Return      文字列(String)
    '*  Comment     -
    '***********************************************************************
    Function AnsiLeftB(ByVal strVB As String, ByVal intLength As Short) As String

        ' Returns the first intLength Shift_JIS bytes as text, padded with spaces when the input
        ' is shorter, which yields fixed-width fields: "AB" with 4 gives "AB  ".
        On Error GoTo ErrorHandler
        AnsiLeftB = ""

        ' An empty input returns "" rather than intLength spaces.
        If strVB = "" Then
            Exit Function
        End If

        ' Appending intLength spaces guarantees at least intLength bytes, so the slice below stays
        ' inside the array; "AB" with 4 becomes "AB    ", 6 bytes.
        strVB = strVB & Space(intLength)
        Dim OutputArray() As Byte
        OutputArray = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(strVB)

        ' The bytes are decoded with Encoding.Default rather than Shift_JIS, so the text equals
        ' the original characters only where the default encoding is Shift_JIS; a cut through the
        ' middle of a 2-byte character leaves a lone first byte that does not decode to that
        ' character.
        AnsiLeftB = System.Text.Encoding.Default.GetString(OutputArray, 0, intLength)

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。
        Dim MsgBoxMsg As String
        MsgBoxMsg = "AnsiLeftB ERR=" & (Err.Number).ToString & vbCrLf & ErrorToString(Err.Number)
        Call MsgBox(MsgBoxMsg, MsgBoxStyle.Exclamation, My.Application.Info.Title)

        Resume Exit_Sub

    End Function
    '***********************************************************************
    '*  Program     StrAnsiToVB
    '*  Description ASCII文字列から文字列に変換する
    '*  Arguments   I/  strANSI         
    '*  Return      変換した文字列(String)
    '***********************************************************************
    Function StrAnsiToVB(ByVal strANSI As String) As String

        ' Mirror of StrVBToAnsi: the text is encoded as ASCII, converted to UTF-16 and decoded, so
        ' non-ASCII characters become "?" at the first step and ASCII text comes back unchanged.
        On Error GoTo ErrorHandler

        Dim inArr(), outArr(), inStr(), outStr() As Byte
        Dim sjisEnc, unicodeEnc As System.Text.Encoding
        Dim outputChars() As Char

        StrAnsiToVB = ""

        sjisEnc = System.Text.Encoding.ASCII
        unicodeEnc = System.Text.Encoding.Unicode

        inArr = sjisEnc.GetBytes(strANSI)
        outArr = System.Text.Encoding.Convert(sjisEnc, unicodeEnc, inArr)

        ReDim outputChars(unicodeEnc.GetCharCount(outArr, 0, outArr.Length) - 1)
        unicodeEnc.GetChars(outArr, 0, outArr.Length, outputChars, 0)

        Dim uniString As New String(outputChars)

        StrAnsiToVB = uniString

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。
        Dim MsgBoxMsg As String
        MsgBoxMsg = "StrAnsiToVB ERR=" & (Err.Number).ToString & vbCrLf & ErrorToString(Err.Number)
        Call MsgBox(MsgBoxMsg, MsgBoxStyle.Exclamation, My.Application.Info.Title)

        Resume Exit_Sub

    End Function
    '***********************************************************************
    '*  Program     GetPartData
    '*  Description 1文字で分割されたデータの取得
    '*              結果←バッファー(String*)
    '*  Arguments   I/  strData         文字列
    '*              I/O vntBuf          戻りバッファ
    '*  Return      分割数
    '*  Comment     結果は第２引数に返される(１からｽﾀｰﾄ)
    '***********************************************************************
    Function GetPartData(ByVal strData As String, ByRef vntBuf As String()) As Short

        ' Splits comma-separated text into vntBuf starting at index 1 and returns the number of
        ' fields; each field is trimmed and index 0 is not written. "a, b,,c" gives vntBuf(1..4) =
        ' "a", "b", "", "c" and returns 4; "" gives one empty field and returns 1; "a," gives "a"
        ' and "" and returns 2.
        On Error GoTo ErrorHandler

        Dim blnEndDataFlag As Boolean

        GetPartData = 0

        Dim intCount As Short
        Dim intCol As Integer = 1
        Dim intComma_Sep As Short
        intCount = 0
        blnEndDataFlag = False

        Do
            ' intCount holds the position of the previous comma, 0 at the start, so the search
            ' begins just after it; no further comma means the field runs to the end of the string
            ' and the loop ends after storing it.
            intComma_Sep = InStr(intCount + 1, strData, ",")
            If intComma_Sep = 0 Then
                intComma_Sep = Len(strData) + 1
                blnEndDataFlag = True
            End If
            '５０個の引数がとれれば良い？
            ReDim Preserve vntBuf(intCol)
            Dim intLen_Data As Short
            '指定された引数の長さを取得する
            intLen_Data = intComma_Sep - 1 - intCount
            vntBuf(intCol) = Trim(Mid(strData, intCount + 1, intLen_Data))
            If blnEndDataFlag = True Then Exit Do
            intCount = intComma_Sep
            intCol = intCol + 1
        Loop

        ' intCol is the index of the last field written, which equals the field count because
        ' counting starts at 1.
        GetPartData = intCol

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。
        Dim MsgBoxMsg As String
        MsgBoxMsg = "GetPartData ERR=" & (Err.Number).ToString & vbCrLf & ErrorToString(Err.Number)
        Call MsgBox(MsgBoxMsg, MsgBoxStyle.Exclamation, My.Application.Info.Title)

        Resume Exit_Sub

    End Function
    '***********************************************************************
    '*  Program     ErrMsg
    '*  Description エラーメッセージの表示を行います。
    '*              FuncName＝エラーメッセージを表示するサブルーチン名
    '*  Arguments   I/  err_Number      ｴﾗｰのﾅﾝﾊﾞｰ
    '*              I/  Ta_obj          ｴﾗｰを起こしたｵﾌﾞｼﾞｪｸﾄ
    '*  Return      処理結果の有無を返す
    '*  Comment     True=終了 / False=無視（処理続行）
    '***********************************************************************
    Function ErrMsg(ByRef err_Number As Integer, ByRef Ta_obj As String) As Boolean

        ' Decides whether a caller's handler should Resume Next (True) or stop (False). Numbers 5,
        ' 6, 11, 91 and 94 return True at once with no message. Any other number beeps and shows a
        ' message, then returns True when Err.Number is below 20 and False otherwise; for example
        ' 9 gives a message and True, 53 a message and False. AnsiMidB, AnsiRightB and
        ' CheckExecute use it this way.
        Dim intErr As Integer
        Dim Hoge As Integer
        Dim MsgBoxMsg As String

        intErr = err_Number

        Select Case intErr
            Case 5, 6, 11, 91, 94
                intErr = 1
            Case Else
                intErr = 0
        End Select

        If Not intErr = 0 Then
            ErrMsg = True
            Exit Function
        End If

        Beep()
        ' The number in the text comes from Err.Number and the description from err_Number;
        ' callers pass Err.Number, so both describe the same error.
        MsgBoxMsg = Ta_obj & " ERR=" & (Err.Number).ToString & vbCrLf & ErrorToString(err_Number)
        Call MsgBox(MsgBoxMsg, MsgBoxStyle.Exclamation, My.Application.Info.Title)

        '1～19のエラーは、どうしても想定できるので異常終了としない
        If Err.Number < 20 Then
            ErrMsg = True
            Exit Function
        End If
        ErrMsg = False

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。

        Exit Function

    End Function
    '***********************************************************************
    '*  Program     OpenMstDB
    '*  Description データベースをオープン
    '*  Arguments   ありません
    '*  Return      ありません
    '*  Comment     ありません
    '***********************************************************************
    Public Sub OpenMstDB()
        ' Opens the master database only while gcnMstDatabase is closed, so repeated calls reuse
        ' the open connection; the path is gIni.strMstaFolder\MstHinE.mdb and the connection
        ' string includes the database password.
        If gcnMstDatabase.State = ConnectionState.Closed Then
            gcnMstCnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gIni.strMstaFolder & "\MstHinE.mdb;" & "Jet OLEDB:Database Password=<DB_PASSWORD>;"
            With gcnMstDatabase
                .ConnectionString = gcnMstCnStr
                Try
                    'DBオープン
                    .Open()
                Catch excpt As Exception
                    ' Only the Japanese Jet wrong-password message ends the application. Any other
                    ' open failure is shown and raised to the caller.
                    MsgBox(excpt.Message & ControlChars.CrLf & "  MstHinE.mdb")
                    If excpt.Message = "パスワードが正しくありません。" Then
                        End
                    End If
                    ' Throw with no argument rethrows the caught exception, with its original
                    ' stack, to the caller of OpenMstDB.
                    Throw
                End Try
            End With
            ' gcmdMst is bound only after a successful open; when the connection was already open
            ' the command keeps its existing binding.
            gcmdMst.Connection = gcnMstDatabase
        End If
    End Sub
    '***********************************************************************
    '*  Program     OpenBukkenDB
    '*  Description データベースをオープン
    '*  Arguments   ありません
    '*  Return      ありません
    '*  Comment     ありません
    '***********************************************************************
    Public Sub OpenBukkenDB()

        ' A failed template copy or open is shown in a message. An already open connection is
        ' reused.
        On Error GoTo ErrorHandler

        '物件DBファイルが存在しない場合にはファイルをコピーする
        If My.Computer.FileSystem.FileExists(gIni.strDataFolder & "\EKenmeiDB.mdb") = False Then
            ' On first use EKenmeiDB.mdb is copied from the master folder into the data folder, so
            ' the open below finds a file there.
            Call My.Computer.FileSystem.CopyFile(gIni.strMstaFolder & "\EKenmeiDB.mdb", gIni.strDataFolder & "\EKenmeiDB.mdb", True)
        End If

        ' Unlike the master database, this connection string carries no password.
        gcnKenmeiCnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gIni.strDataFolder & "\EKenmeiDB.mdb"
        With gcnKenmeiDatabase
            If .State = ConnectionState.Closed Then
                .ConnectionString = gcnKenmeiCnStr
                'DBオープン
                .Open()
            End If
        End With
        ' gcmdKen is rebound on every call, including when the connection was already open.
        gcmdKen.Connection = gcnKenmeiDatabase


Exit_Sub:
        '後処理

        Exit Sub

ErrorHandler:

        '例外処理
        Dim MsgBoxMsg As String
        ' Err.Description holds the message of the exception raised by the copy or the open.
        MsgBoxMsg = "OpenBukkenDB ERR=" & (Err.Number).ToString & vbCrLf & Err.Description
        Call MsgBox(MsgBoxMsg, MsgBoxStyle.Exclamation, My.Application.Info.Title)

        Resume Exit_Sub

    End Sub
    '***********************************************************************
    '*  Program     OpenKenDB
    '*  Description データベースをオープン
    '*  Arguments   ありません
    '*  Return      ありません
    '*  Comment     ありません
    '***********************************************************************
    Sub OpenKenDB(ByRef strKanriNo As String, ByRef strFilePath As String)

        ' Closes whatever gcnDatabase has open and opens strFilePath\KanriNo\EFanPlan.mdb in its
        ' place. When that file is missing in gIni.strWorkFolder the application ends after a
        ' message; when it is missing elsewhere, the steps continue and the Open at the end raises
        ' an exception to the caller. Before opening, the folder, its last write time and the
        ' database path are recorded so a later close can restore the folder time.
        Dim MsgBoxMsg As String

        '物件のEFanPlan.mdbが存在しない場合は処理を終了する
        If My.Computer.FileSystem.FileExists(strFilePath & "\" & Trim(strKanriNo) & "\EFanPlan.mdb") = False Then
            '===================================================
            '今開いているものと同じなのかを判定。同じであった場合は一旦クローズする。
            'オープン中のPCフォルダが存在あり
            If gcnDatabase.State = ConnectionState.Open Then
                'Closeする場合
                gcnDatabase.Close()
                ' The folder time is put back only when the database just closed is the one
                ' recorded here; gstrTargetKenDataSource is "" after a work-folder open, so
                ' closing a work database never restores a time.
                If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                    'Closeによって書き込まれた読み込み専用ファイルの存在するフォルダの更新日時が元に戻らない対応
                    On Error Resume Next
                    ' Under On Error Resume Next a failure to set the time, such as a folder that
                    ' no longer exists, is skipped; On Error GoTo 0 then turns normal error
                    ' raising back on.
                    System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                    On Error GoTo 0
                End If
            End If
            '===================================================
            If strFilePath = gIni.strWorkFolder Then
                MsgBoxMsg = ""
                MsgBoxMsg = "該当の物件データが存在しません。" & vbCrLf & _
                            "　管理No=" & Trim(strKanriNo) & vbCrLf & _
                            "　(" & strFilePath & "\" & Trim(strKanriNo) & "\EFanPlan.mdb)"
                Call MsgBox(MsgBoxMsg, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End
                Exit Sub
            End If
        End If

        '現在開いているデータベースを閉じる
        If gcnDatabase.State = ConnectionState.Open Then
            'Closeする場合
            gcnDatabase.Close()
            ' Same close and restore as above; when the missing-file branch already closed the
            ' connection, State is Closed here and this block is skipped.
            If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                'Closeによって書き込まれた読み込み専用ファイルの存在するフォルダの更新日時が元に戻らない対応
                On Error Resume Next
                System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                On Error GoTo 0
            End If
        End If

        '====================================================
        '対象の物件データのパスとフォルダの更新日時を取得※いったんここを記憶。
        gstrTargetKenFolder = strFilePath & "\" & Trim(strKanriNo)
        ' The time is read before Open, so it reflects the folder before this open and its later
        ' close touched it. KanriNo is trimmed in every path built here, so " 123 " and "123" open
        ' the same folder.
        gdtKenFolderUpdate = System.IO.Directory.GetLastWriteTime(gstrTargetKenFolder)
        gstrTargetKenDataSource = strFilePath & "\" & Trim(strKanriNo) & "\EFanPlan.mdb"
        '指定された物件DBがワークの場合のみNullStringを入れる
        If strFilePath = gIni.strWorkFolder Then
            ' An empty path never equals a DataSource, which keeps work-folder databases out of
            ' the time restore.
            gstrTargetKenDataSource = ""
        End If

        '指定のフルパスのデータベースをオープンする
        gcnDataCnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFilePath & "\" & Trim(strKanriNo) & "\EFanPlan.mdb"
        With gcnDatabase
            .ConnectionString = gcnDataCnStr
            'DBオープン
            .Open()
        End With
        ' gcmd is bound after each open, so commands run against the database just opened.
        gcmd.Connection = gcnDatabase

        Exit Sub

    End Sub
    '***********************************************************************
    '*  Program     Open_Check
    '*  Description Open可能かチェック
    '*  Arguments   ありません
    '*  Return      可:True:不可:False
    '*  Comment     ありません
    '***********************************************************************
    Public Function Open_Check() As Boolean

        ' Every path returns True; no step in between can fail.
        On Error GoTo ErrorHandler

        Open_Check = False

        Open_Check = True

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        Open_Check = True
        Exit Function

    End Function
    '***********************************************************************
    '*  Program     AnsiMidB
    '*  Description 文字列をバイト長で取得
    '*  Arguments   I/  strVB           文字列
    '*              I/  intStart        スタート位置
    '*              I/  intLength       長さ
    '*  Return      文字列(String)
    '*  Comment     -
    '***********************************************************************
    Function AnsiMidB(ByVal strVB As String, ByVal intStart As Short, ByVal intLength As Short) As String

        AnsiMidB = ""

        ' Pads when the byte length is shorter than the last byte requested, so the slice stays in
        ' range: "AB" with start 2 and length 3 needs byte 4, has 2, becomes "AB" plus five spaces
        ' (7 bytes) and gives "B  ". intStart is 1-based and must be at least 1; whitespace-only
        ' input counts as 0 bytes in AnsiLenB and is always padded.
        If AnsiLenB(strVB) < intStart + intLength - 1 Then
            strVB = strVB & Space(intStart + intLength)
        End If

        Dim OutputArray() As Byte
        OutputArray = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(strVB)

        ' intStart - 1 turns the position into a 0-based byte offset: "ABCDE" with start 2 and
        ' length 3 reads bytes 1 to 3 and gives "BCD". As in AnsiLeftB the bytes are decoded with
        ' Encoding.Default.
        AnsiMidB = System.Text.Encoding.Default.GetString(OutputArray, intStart - 1, intLength)

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。
        If ErrMsg(Err.Number, "AnsiMidB") Then Resume Next

        Exit Function

    End Function

    '***********************************************************************
    '*      Program     GetFileName
    '*      Description フルパスよりファイル名を切り出す
    '*      Arguments   I/  strFullPath     フルパスのデータファイル名
    '*      Return      ファイル名(String)
    '*      Comment     中国語フォルダ名対応　98/01/08
    '*      History     1.00
    '***********************************************************************
    Function GetFileName(ByVal strFullPath As String) As String

        GetFileName = ""
        Dim strPath As String
        ' The name is whatever follows the folder part from GetFilePath: "C:\dir\a.txt" gives
        ' folder "C:\dir" and name "a.txt"; "C:\a.txt" gives folder "C:\", already ending in "\",
        ' so no separator is skipped; "a.txt" has no folder and comes back whole.
        strPath = GetFilePath(strFullPath)
        If Microsoft.VisualBasic.Right(strPath, 1) = "\" Or strPath = "" Then
            GetFileName = Microsoft.VisualBasic.Right(strFullPath, Len(strFullPath) - Len(strPath))
        Else
            ' For "C:\dir\a.txt" the length is 12 - 6 - 1 = 5, dropping the folder and the "\"
            ' after it.
            GetFileName = Microsoft.VisualBasic.Right(strFullPath, Len(strFullPath) - Len(strPath) - 1)
        End If

    End Function

    '***********************************************************************
    '*      Program     GetFilePath
    '*      Description フルパスよりデータファイル名を除いた物を切り出す
    '*      Arguments   I/  strFullPath     フルパスのデータファイル名
    '*      Return      ファイル名を除いた物
    '*      Comment     中国語フォルダ名対応　98/01/08
    '*                  "C:"の時は"C:"を返す
    '*      History     1.00
    '***********************************************************************
    Function GetFilePath(ByVal strFullPath As String) As String

        GetFilePath = ""

        ' バックスラッシュはドライブよりパスを区切るため
        ' それがダブルバイト文字の第二バイトコードになっていた場合の対応
        ' 「\」を検索する場所を'\'の後ろとする改造は
        ' ひとつ前と後ろもチェックしないといけないため
        ' ワークエリアが必要となって複雑になるため
        ' 「ディレクトリが""の時は""を返す」の考え方をやめ、
        ' "C:"の時"C:"を返す方が簡単なため
        ' そのように対応

        '↑  "C:"->"C:\"
        If Len(strFullPath) = 2 And Microsoft.VisualBasic.Right(strFullPath, 1) = ":" Then
            ' Turning "C:" into "C:\" makes a bare drive return "C:\" through the root branch
            ' below.
            strFullPath = strFullPath & "\"
        End If

        ' 右からバックスラッシュを検索
        Dim intP1 As Short
        ' The last "\" separates folder from file name; with none at all the text is a bare name
        ' and "" is returned.
        intP1 = InStrRev(strFullPath, "\")
        If intP1 = 0 Then
            ' ファイルの場所情報を持っていないのでカレントになる
            Exit Function
        End If

        ' A ":" just before the last "\" marks a drive root, which keeps its "\" ("C:\a.txt" gives
        ' "C:\"); any other folder drops it ("C:\dir\a.txt" gives "C:\dir").
        If Microsoft.VisualBasic.Mid(strFullPath, intP1 - 1, 1) = ":" Then
            'C:\ルートパス
            GetFilePath = Microsoft.VisualBasic.Left(strFullPath, intP1)
        Else
            ' intP1+1の結果intP1だけ返す
            GetFilePath = Microsoft.VisualBasic.Left(strFullPath, intP1 - 1)
        End If

    End Function

    '***********************************************************************
    '*      Program     AddDirSep
    '*      Description ディレクトリセパレータの付加
    '*      Arguments   I/O stirPathName        ディレクトリ文字列
    '*      Comment     改造･後論理を変える
    '*      History     1.00
    '***********************************************************************
    Sub AddDirSep(ByRef strPathName As String)
        Dim iParenPos As Integer
        ' Trailing spaces are removed, then "\" is added unless the text already ends in "/" or
        ' "\": "C:\Windows " becomes "C:\Windows\" and "" becomes "\". The result goes back
        ' through the ByRef argument.
        strPathName = RTrim(strPathName)
        If Microsoft.VisualBasic.Right(strPathName, Len("/")) <> "/" Then
            If Microsoft.VisualBasic.Right(strPathName, Len("\")) <> "\" Then
                strPathName = strPathName & "\"
            End If
        End If
    End Sub

    '***********************************************************************
    '*  Program     AnsiRightB
    '*  Description 文字列を半角長で取り出し
    '*  Arguments   I/  sjis            文字列()
    '*              I/  intLength       半角長
    '*  Return      文字列(SjisString)
    '*  Comment     -
    '***********************************************************************
    Function AnsiRightB(ByVal strVB As String, ByVal intLength As Short) As String

        Dim strAns As String
        AnsiRightB = ""

        Dim OutputArray() As Byte
        ' Takes the last intLength Shift_JIS bytes: "ABあ" is 4 bytes, so intLength 2 gives "あ" and
        ' 3 gives "Bあ". Unlike AnsiMidB there is no padding, so intLength must not exceed the byte
        ' length, or the start offset goes negative and an exception reaches the caller.
        OutputArray = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(strVB)

        AnsiRightB = System.Text.Encoding.Default.GetString(OutputArray, OutputArray.Length - intLength, intLength)

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。
        If ErrMsg(Err.Number, "AnsiRightB") Then Resume Next

        Exit Function

    End Function

    '***********************************************************************
    '*  Program     CheckExecute
    '*  Description 複数起動チェック
    '*  Arguments   ありません
    '*  Return      True:正常終了　False:異常終了
    '*  Comment     ありません
    '***********************************************************************
    Public Function CheckExecute() As Boolean

        ' Blocks a second instance: GetProcessesByName includes this process, so its upper bound
        ' is one less than the count, 0 when only this copy runs. CntExecuteMono() is added, and a
        ' total above 0 shows a message and returns False; with one running copy and
        ' CntExecuteMono() returning 0 the total is 0 and True is returned. A runtime error goes
        ' through ErrMsg and may resume at the next line.
        On Error GoTo ErrorHandler

        CheckExecute = False

        Dim strExistence As System.Diagnostics.Process  '列挙子
        Dim strErrMsg As String                         'エラーメッセージ
        Dim strPro As String                            '実行中のプロセス名バッファ

        '実行中のプロセス名を取得する
        strPro = Process.GetCurrentProcess.ProcessName
        'プロセス数を取得する
        If System.Diagnostics.Process.GetProcessesByName(strPro).GetUpperBound(0) + CntExecuteMono() > 0 Then
            strErrMsg = "既に起動されています。複数同時に起動することは出来ません。"
            Call MsgBox(strErrMsg, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Function
        End If

        CheckExecute = True

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。
        If ErrMsg(Err.Number, "CheckExecute") Then Resume Next

        Exit Function

    End Function

    '***********************************************************************
    '*  Program     GetField
    '*  Description データを分割します
    '*  Arguments   I/  strBuf          区切り文字で連結されたCSVデータ
    '*              I/  intFieldNo      要素の指定（１から開始です）
    '*              I/  strSepaCha      区切り文字（一文字以上）
    '*  Return      要素データ
    '*  Comment     ありません
    '***********************************************************************
    Public Function GetField(ByVal strBuf As String, ByVal intFieldNo As Short, ByVal strSepaCha As String) As String

        ' Returns field intFieldNo (1-based) of strBuf split on strSepaCha; runtime errors are
        ' skipped by On Error Resume Next. "a,b,c" with 2 gives "b"; "a,,c" with 2 gives ""; a
        ' number past the last field gives ""; "" gives "".
        On Error Resume Next

        'ｶﾝﾏの数を数える
        Dim intSepPos As Short
        Dim intString As Short
        Dim blnMatch As Boolean
        intString = 0
        blnMatch = False
        Dim i As Short
        Dim stTemp As String = ""

        For i = 1 To Len(strBuf)
            stTemp = ""
            'ｶﾝﾏの位置を返す
            intSepPos = InStr(i, strBuf, strSepaCha)
            If intSepPos = 0 Then
                'ｶﾝﾏがない時はCSV長+1を返す
                intSepPos = Len(strBuf) + 1
            End If
            'ｶﾝﾏの示す位置までデータを返す
            stTemp = Mid(strBuf, i, intSepPos - i)

            ' 添え字を１つ増やす
            i = intSepPos
            ' With i set to the separator position just above, Next moves i one character past the
            ' separator's first character, which is where the next field starts for a
            ' one-character separator; intString counts the fields read so far.
            intString = intString + 1
            If intString = intFieldNo Then
                ' フィールドNoと一致していれば抜ける
                blnMatch = True
                Exit For
            End If
        Next i

        ' Field 0 never matches, yet this check leaves stTemp alone, so intFieldNo 0 returns the
        ' last field scanned: "a,b,c" with 0 gives "c".
        If Not blnMatch And Not intFieldNo = 0 Then
            stTemp = ""
        End If

        GetField = stTemp

    End Function
    '***********************************************************************
    '*  Program     CDblSafty
    '*  Description 数値に変換する
    '*  Arguments   I/  vntValue        変換するデータ
    '*  Return      変換結果(double)
    '*  Comment     安全
    '***********************************************************************
    Public Function CDblSafty(ByRef vntValue As String) As Double

        ' Same pattern as CIntSafty for Double: text that IsNumeric rejects gives 0 and numeric
        ' text is converted implicitly, so " 2.5 " gives 2.5. The IsNaN test also converts the
        ' text to Double, which is why IsNumeric must run first.
        If Not IsNumeric(vntValue) Then
            CDblSafty = 0
            Exit Function
        End If
        If Trim(vntValue) = "" Then
            CDblSafty = 0
            Exit Function
        ElseIf Double.IsNaN(vntValue) Then
            CDblSafty = 0
            Exit Function
        Else
            CDblSafty = vntValue
        End If

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。

        Exit Function

    End Function
    '***********************************************************************
    '*  Program     CLngSafty
    '*  Description 整数(long)に変換する
    '*  Arguments   I/  vntValue        変換するデータ
    '*  Return      変換結果(long)
    '*  Comment     安全
    '***********************************************************************
    Public Function CLngSafty(ByRef vntValue As String) As Integer

        ' Converts to Integer; a fraction rounds to the nearest even integer ("2.5" gives 2), and
        ' a value outside the Integer range raises an overflow to the caller, since no handler is
        ' active here.
        If Not IsNumeric(vntValue) Then
            CLngSafty = 0
            Exit Function
        End If
        If Trim(vntValue) = "" Then
            CLngSafty = 0
            Exit Function
        ElseIf Double.IsNaN(vntValue) Then
            CLngSafty = 0
            Exit Function
        Else
            CLngSafty = vntValue
        End If

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。

        Exit Function

    End Function
    '***********************************************************************
    '*  Program     CsngSafty
    '*  Description 数値(single)に変換する
    '*  Arguments   I/  vntValue        変換するデータ
    '*  Return      変換結果(single)
    '*  Comment     安全
    '***********************************************************************
    Public Function CSngSafty(ByRef vntValue As String) As Single

        ' Converts to Single, which holds about seven significant digits: "123456789" gives
        ' 123456792.
        If Not IsNumeric(vntValue) Then
            CSngSafty = 0
            Exit Function
        End If
        If Trim(vntValue) = "" Then
            CSngSafty = 0
            Exit Function
        ElseIf Double.IsNaN(vntValue) Then
            CSngSafty = 0
            Exit Function
        Else
            CSngSafty = vntValue
        End If

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。

        Exit Function

    End Function
    '***********************************************************************
    '*  Program     CDecSafty
    '*  Description 数値(Currency)に変換する
    '*  Arguments   I/  vntValue        変換するデータ
    '*  Return      変換結果(Decimal)
    '*  Comment     安全
    '***********************************************************************
    Public Function CDecSafty(ByRef vntValue As String) As Decimal

        ' Converts to Decimal, which keeps the decimal digits of the text, so "0.1" is exactly 0.1
        ' rather than its nearest Double.
        If Not IsNumeric(vntValue) Then
            CDecSafty = 0
            Exit Function
        End If
        If Trim(vntValue) = "" Then
            CDecSafty = 0
            Exit Function
        ElseIf Double.IsNaN(vntValue) Then
            CDecSafty = 0
            Exit Function
        Else
            CDecSafty = vntValue
        End If

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。

        Exit Function

    End Function
    '***********************************************************************
    '*  Program     CStrSafty
    '*  Description 文字列に変換する
    '*  Arguments   I/  vntSource   変換するデータ⇒ 変換後(VARIANT*)
    '*  Return      変換結果(String)
    '*  Comment
    '***********************************************************************
    Function CStrSafty(ByRef vntValue As String) As String

        ' Whitespace-only text and Nothing both return "" because Trim turns them into ""; any
        ' other text is returned untrimmed, so " a " stays " a ".
        If Trim(vntValue) = "" Then
            CStrSafty = ""
            Exit Function
        Else
            CStrSafty = vntValue
        End If

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。

        Exit Function

    End Function
    '''***********************************************************************
    '''*  Program     SplitStringByDelimiter
    '''*  Description 区切り文字で分割する
    '''*              区切り文字で分割した要素数を返す
    '''*  Arguments   I/  strSrcBuffer    分割元バッファーへのポインタ(String)
    '''*              O/  strDstBuffer    分割先バッファーへのポインタ(StrArray)
    '''*              I/  strDelimiter    区切り文字へのポインタ(String)
    '''*  Return      分割した要素数(Integer)
    '''*  Comment     ありません
    '''*  History     2.00    14.09.27    配列の0から設定される仕様の為対応
    '***********************************************************************
    Public Function SplitStringByDelimiter(ByRef strSrcBuffer As String, ByRef strDstBuffer As String(), ByRef strDelimiter As String) As Short

        ' Splits strSrcBuffer on strDelimiter into strDstBuffer from index 0 and returns the
        ' number of parts. A delimiter that is not exactly one character, a line feed, CRLF or a
        ' blank source goes through VB Split, which matches the whole delimiter: "a::b" with "::"
        ' gives "a" and "b", an empty delimiter gives the whole source as one part, and "" gives
        ' one empty part. Otherwise String.Split is used: "a,b,,c" with "," gives four parts, the
        ' third empty.
        If Not Len(strDelimiter) = 1 Or strDelimiter = Chr(10) Or strDelimiter = vbCrLf Or Trim(strSrcBuffer) = "" Then

            Dim intCount As Short = 0
            Dim strData As String
            Dim strSrcSplit As String() = Split(strSrcBuffer, strDelimiter)

            Do
                ' Reading past the last element raises an error that Resume Next turns into a
                ' nonzero Err.Number and a loop exit; On Error GoTo 0 restores normal raising once
                ' an element is read.
                On Error Resume Next 'Delimiterに該当しない場合、エラーとなる
                strData = CStr(strSrcSplit(intCount)) 'エラー検出の為
                If Err.Number Then Exit Do
                On Error GoTo 0

                ReDim Preserve strDstBuffer(intCount)
                strDstBuffer(intCount) = CStr(strData)
                intCount = intCount + 1

                ' The normal exit: once the element at the split's upper bound is copied, intCount
                ' equals the part count.
                If intCount > strSrcSplit.GetUpperBound(0) Then
                    Exit Do
                End If
            Loop
            SplitStringByDelimiter = intCount  '戻り値の設定
        Else
            ' strDstBuffer is replaced by a new array sized to the parts, so its length is the
            ' return value.
            strDstBuffer = strSrcBuffer.Split(strDelimiter)
            SplitStringByDelimiter = strDstBuffer.Length  '戻り値の設定
        End If

    End Function
    '***********************************************************************
    '*  Program     LenMbcs
    '*  Description 文字列のサイズを返す(BYTE数は半角=1,全角=2
    '*              というBYTE数で返されます)
    '*  Arguments   I/  str_Renamed           ｻｲｽﾞを求める文字列へのｱﾄﾞﾚｽ
    '*  Return      文字列のサイズ(Integer)
    '*  Comment     -
    '***********************************************************************
    Function LenMbcs(ByVal str_Renamed As String) As Object

        ' Byte length through AnsiLenB, returned as Object; whitespace-only text gives 0 here too.
        LenMbcs = AnsiLenB(str_Renamed)

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。

        Exit Function

    End Function
    '***********************************************************************
    '*  Program     GetWindowsDir
    '*  Description Windowsのディレクトリを取得する
    '*  Arguments   なし
    '*  Return      Windowsのディレクトリ
    '*  Comment     GetWindowsDirectory API使用
    '***********************************************************************
    Public Function GetWindowsDir() As Boolean

        ' Windowsディレクトリを取得する
        Dim Temp_path As String
        ' GetWindowsDirectory writes into a 255-character buffer and returns the length copied,
        ' nonzero on success; only then is the text cut at its first null by StringFromBuffer and
        ' given a trailing "\" by AddDirSep. The function returns True on every path.
        Temp_path = Space(255)
        If (GetWindowsDirectory(Temp_path, 255) <> 0) Then
            Dim strWinDir As String
            strWinDir = StringFromBuffer(Temp_path)
            Call AddDirSep(strWinDir)
        End If
        GetWindowsDir = True

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:
        '例外処理
        '例外が発生した時の処理を記述します。

        Exit Function

    End Function
    '***********************************************************************
    '*  Program     StringFromBuffer
    '*  Description C の文字列をVB の文字列に変換する
    '*  Arguments   なし
    '*  Return      VB の文字列
    '*  Comment     なし
    '***********************************************************************
    Public Function StringFromBuffer(ByRef Buffer As String) As String
        Dim test_char As Integer
        ' Cuts a C-style buffer at its first null: "C:\WINDOWS" followed by Chr(0) and padding
        ' gives "C:\WINDOWS"; text with no null is returned as it is.
        test_char = InStr(Buffer, Chr(0))
        If (test_char > 0) Then
            StringFromBuffer = Left(Buffer, test_char - 1)
        Else
            StringFromBuffer = Buffer
        End If
    End Function
    '***********************************************************************
    '*  Program     MaxLong
    '*  Description 2つのLONG型整数の大きい方を返す
    '*  Arguments   なし
    '*  Return      2つのLONG型整数の大きい方
    '*  Comment     なし
    '***********************************************************************
    Public Function MaxLong(ByRef lngA As Integer, ByRef lngB As Integer) As Integer

        ' For equal arguments lngB is returned, which is the same value; neither ByRef argument is
        ' changed.
        If lngA > lngB Then
            MaxLong = lngA
        Else
            MaxLong = lngB
        End If

    End Function
    '***********************************************************************
    '*  Program     MinLong
    '*  Description 2つのLONG型整数の小さい方を返す
    '*  Arguments   なし
    '*  Return      2つのLONG型整数の小さい方
    '*  Comment     なし
    '***********************************************************************
    Public Function MinLong(ByRef lngA As Integer, ByRef lngB As Integer) As Integer

        ' For equal arguments lngA is returned; neither ByRef argument is changed.
        If lngA > lngB Then
            MinLong = lngB
        Else
            MinLong = lngA
        End If

    End Function
    '***********************************************************************
    '*  Program     SelectText
    '*  Description テキストボックスの文字列を全選択する
    '*  Arguments   I/  txtBox          テキストボックス
    '*  Return      なし
    '*  Comment     なし
    '***********************************************************************
    Public Sub SelectText(ByRef txtBox As TextBox)

        ' Selecting from 0 for the full text length highlights all of it, so typing replaces the
        ' whole value.
        txtBox.SelectionStart = 0
        txtBox.SelectionLength = Len(txtBox.Text)

    End Sub
    '***********************************************************************
    '*  Program     CsngMar2
    '*  Description SingleクラスオブジェクトをDoubleに変換する(２ケタ固定)
    '*  Arguments   なし
    '*  Return      Singleクラス変換後
    '*  Comment     なし
    '***********************************************************************
    Public Function CsngMar2(ByRef vntValue As Object) As Single

        ' Rounds to two decimals through text: the value becomes a Single, is formatted with "F2",
        ' and the string is converted back to Single on assignment, so 1.236 gives 1.24;
        ' non-numeric input gives 0. The result is still a Single, so 1.24 is held as its nearest
        ' Single value.
        If Not IsNumeric(vntValue) Then
            CsngMar2 = 0
            Exit Function
        End If

        CsngMar2 = vntValue
        CsngMar2 = CSng(vntValue).ToString("F2")

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。

        Exit Function

    End Function
    '***********************************************************************
    '*  Program     CsngMar3
    '*  Description SingleクラスオブジェクトをDoubleに変換する(３ケタ固定)
    '*  Arguments   なし
    '*  Return      Singleクラス変換後
    '*  Comment     なし
    '***********************************************************************
    Public Function CsngMar3(ByRef vntValue As Object) As Single

        ' Same as CsngMar2 with three decimals: 2.34567 becomes "2.346" and then 2.346.
        If Not IsNumeric(vntValue) Then
            CsngMar3 = 0
            Exit Function
        End If

        CsngMar3 = vntValue
        CsngMar3 = CSng(vntValue).ToString("F3")

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。

        Exit Function

    End Function
    '***********************************************************************
    '*  Program     CdecMar2
    '*  Description CurrencyクラスオブジェクトをDoubleに変換する(２ケタ固定)
    '*  Arguments   なし
    '*  Return      Currencyクラス変換後
    '*  Comment     なし
    '***********************************************************************
    Public Function CdecMar2(ByRef vntValue As Object) As Decimal

        ' Decimal form of the same text round trip: 12.3456 is formatted as "12.35" and converted
        ' back to exactly 12.35, since Decimal stores decimal digits; non-numeric input gives 0.
        If Not IsNumeric(vntValue) Then
            CdecMar2 = 0
            Exit Function
        End If

        CdecMar2 = vntValue
        CdecMar2 = CDec(vntValue).ToString("F2")

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。

        Exit Function

    End Function
    '***********************************************************************
    '*  Program     CdecMar3
    '*  Description CurrencyクラスオブジェクトをDoubleに変換する(３ケタ固定)
    '*  Arguments   なし
    '*  Return      Currencyクラス変換後
    '*  Comment     なし
    '***********************************************************************
    Public Function CdecMar3(ByRef vntValue As Object) As Decimal

        ' Three decimals: 12.34567 gives 12.346.
        If Not IsNumeric(vntValue) Then
            CdecMar3 = 0
            Exit Function
        End If

        CdecMar3 = vntValue
        CdecMar3 = CDec(vntValue).ToString("F3")

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。

        Exit Function

    End Function
    '***********************************************************************
    '*  Program     CdecROUNDUP3
    '*  Description CurrencyクラスオブジェクトをDoubleに変換する(３ケタ固定)
    '*  Arguments   なし
    '*  Return      Currencyクラス変換後
    '*  Comment     なし
    '***********************************************************************
    Public Function CdecROUNDUP3(ByRef vntValue As Object) As Decimal

        Dim Temp_val As Decimal : Temp_val = 0
        Dim Temp_int As Decimal : Temp_int = 0

        ' Rounds toward positive infinity at the second decimal place: the value is scaled by 100,
        ' cut with Int and raised by 1 when anything was cut. 1.231 gives 123.1, Int 123,
        ' remainder 0.1, so 124 and 1.24; 1.23 has no remainder and stays 1.23; -1.231 gives Int
        ' -124, remainder 0.9, so -123 and -1.23. Non-numeric input gives 0.
        If Not IsNumeric(vntValue) Then
            CdecROUNDUP3 = 0
            Exit Function
        End If

        Temp_val = CDec(vntValue) * 100
        Temp_int = Temp_val
        Temp_val = Int(Temp_int)
        ' Int rounds down, so for negatives the remainder is measured from the lower integer and
        ' is never negative.
        If Temp_int - Temp_val > 0 Then Temp_val = Temp_val + 1

        CdecROUNDUP3 = Temp_val / 100

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。

        Exit Function

    End Function

    ''***********************************************************************
    ''*  Program     fRound
    ''*  Description
    ''*  Arguments   なし
    ''*  Return      なし
    ''*  Comment     なし
    ''***********************************************************************
    Public Function fRound(ByVal MyVal As Decimal, Optional ByVal keta As Short = 0, Optional ByVal UpDo As Short = 0, Optional ByVal KetaSw As Single = 0) As Decimal
        '-------------------------------
        '参加丸め=入力値, 少数桁数, 0:五捨六入/1:切り上げ/
        '
        '           引数..5 : 閾値を超えたら上、以下は丸める
        '           =......有効以下指定も可で均一指定が出来る
        '           keta:   0  1  2,  3,  4,  5...均一指定
        '           KetaSw: 0  1  2.  3.  4.  5
        '           Res:    5  4  3   2   1   0
        '-------------------------------

        fRound = MyVal

        ' Rounds MyVal at keta decimal places. UpDo 0 rounds half away from zero, UpDo 1 rounds
        ' away from zero once the scaled fraction reaches 0.001, UpDo 9 returns MyVal as given and
        ' any other UpDo truncates; KetaSw becomes 0.001 whatever is passed. For example 1.25 with
        ' keta 1 gives 1.3 under UpDo 0, 2.01 with keta 0 gives 3 under UpDo 1, and 2.0005 with
        ' keta 0 gives 2 under UpDo 1.
        If UpDo = 9 Then Exit Function
        '<-- 小数桁数のみの切り上げ処理 09/08
        If keta < 0 Or Len(Str(MyVal)) > 17 Then
            ' A negative keta, or a value whose Str text is longer than 17 characters, returns
            ' unchanged; Str puts a leading space before non-negative numbers, which counts toward
            ' the 17.
            Exit Function
        End If

        If keta <> 0 Then
            ' 10 ^ keta is a Double, so the scaled value passes through Double before being stored
            ' back in the Decimal MyVal; 1.25 with keta 1 becomes 12.5.
            MyVal = MyVal * (10 ^ keta)
        End If

        Select Case UpDo
            Case 0
                ' Moving 0.5 away from zero before Fix gives half-away-from-zero rounding: 12.5
                ' becomes 13, -12.5 becomes -13 and 12.4 becomes 12.
                If MyVal < 0 Then
                    MyVal = MyVal - 0.5#
                Else
                    MyVal = MyVal + 0.5#
                End If
            Case 1
                If KetaSw = 0 Then
                    KetaSw = 0.001
                Else
                    KetaSw = 0.001    '### 春雨現在は無視する
                End If

                ' Int rounds down, so for negatives the fraction is measured from the lower
                ' integer: -2.5 has fraction 0.5, moves to -3.5 and is truncated to -3.
                If (MyVal - Int(MyVal)) >= KetaSw Then
                    If MyVal < 0 Then
                        MyVal = MyVal - 1
                    Else
                        MyVal = MyVal + 1
                    End If
                End If
        End Select

        ' Fix drops the fraction toward zero, completing each rounding mode above and truncating
        ' for any other UpDo.
        MyVal = Fix(MyVal)

        If keta <> 0 Then
            ' Dividing by the same power of ten restores the scale, so 13 with keta 1 gives 1.3.
            MyVal = MyVal / (10 ^ keta)
        End If
        fRound = MyVal

Exit_Sub:
        '後処理

        Exit Function

ErrorHandler:

        '例外処理
        '例外が発生した時の処理を記述します。
        Exit Function

    End Function
    '===========================================
    '指定されたパスのフォルダをデータフォルダにコピーする
    '※Boltフォーマットの物件データを保存する際にコピーする。
    Public Function IsCopyDir(ByVal strWorkPath As String, _
                              ByVal strDataPath As String, _
                              ByVal intModeFlg As Short) As Short

        ' Copies the work folder strWorkPath over the data folder strDataPath. A first pass over
        ' every file under strDataPath clears the read-only flag on files the copy will overwrite
        ' and tries an exclusive write open on the others to find one held by another process;
        ' then CopyDirectory overwrites. The result is 0 on success; on an IOException from the
        ' copy it is 5 after a message when intModeFlg is 1, the button chosen when it is 2, and 0
        ' for other modes. Other exceptions reach the caller.
        Dim fCmn As System.IO.FileAttributes
        Dim li_Ret As Short : li_Ret = 0
        Dim files As String()
        Dim TARGET_DIR As String = ""
        Dim TARGET_FILE As String = ""
        Dim strRopath As String = ""
        TARGET_DIR = strDataPath
        ' AllDirectories makes the scan recursive, so files in any subfolder of strDataPath are
        ' checked.
        files = System.IO.Directory.GetFiles(TARGET_DIR, "*.*", System.IO.SearchOption.AllDirectories)
        For Each file In files
            fCmn = System.IO.File.GetAttributes(file)
            ' A read-only data file would block the overwrite, so its flag is cleared, but only
            ' when a file of the same name exists at the matching work location.
            If (fCmn And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly Then
                Dim strData_Dir As String = System.IO.Path.GetDirectoryName(file) '保存対象のデータがある更新フォルダ
                Dim strData_FileName As String = System.IO.Path.GetFileName(file) '保存対象のデータファイル名
                Dim strWork_Dir As String = ""
                ' Files directly in strDataPath map to strWorkPath; a file in any subfolder, at
                ' whatever depth, maps to strWorkPath\Doc with the same name. The match is an
                ' exact string comparison, so a strDataPath ending in "\" sends every file to the
                ' Doc mapping.
                If strData_Dir = strDataPath Then
                    strWork_Dir = strWorkPath
                Else
                    strWork_Dir = strWorkPath & "\Doc"
                End If
                strWork_Dir = strWork_Dir & "\" & strData_FileName
                '対象の物件データパスに対象のファイルがある場合は読み込み属性を除外する
                If My.Computer.FileSystem.FileExists(strWork_Dir) Then
                    ' Only the ReadOnly bit is removed; the other attributes are written back as
                    ' they were.
                    System.IO.File.SetAttributes(file, System.IO.File.GetAttributes(file) And Not System.IO.FileAttributes.ReadOnly)
                End If
            Else
                Dim aFileInfo As New System.IO.FileInfo(file)
                Dim aStream As System.IO.Stream = Nothing
                Dim Retry As Integer = 0

                ' FileMode.Open with write access does not truncate the file; with FileShare.None
                ' the open fails with IOException while another process has the file open, which
                ' is how a locked file is found.
                Try
                    'MyBulkSaveYNofImportをNoとした場合の同一物件データである新旧どちらでもない
                    'Bolt&Excel物件データがある場合、その物件データのExcelを閉じさせて再度やりなおさせるための対応
                    'FileInfo要素のOpen()にて開けないファイルがあった場合、例外がスローする。
                    aStream = aFileInfo.Open(IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.None)
                Catch exio As IO.IOException
                    Dim strData_Dir As String = System.IO.Path.GetDirectoryName(file) '保存対象のデータがある更新フォルダ
                    Dim strData_FileName As String = System.IO.Path.GetFileName(file) '保存対象のデータファイル名
                    Dim strWork_Dir As String = ""
                    If strData_Dir = strDataPath Then
                        strWork_Dir = strWorkPath
                    Else
                        strWork_Dir = strWorkPath & "\Doc"
                    End If
                    strWork_Dir = strWork_Dir & "\" & strData_FileName
                    '同一物件データでない場合、その他物件DBである可能性あり
                    If My.Computer.FileSystem.FileExists(strWork_Dir) Then
                        '対象の物件データパスに対象のファイルがある場合は開けないファイル名を保持する
                        TARGET_FILE = file
                        ' The first locked file that the copy would overwrite is kept in
                        ' TARGET_FILE for the message and ends the scan; a locked file with no
                        ' work counterpart is passed over.
                        Exit For
                    End If
                Finally
                    'データに書き込むストリームがある場合はクローズする
                    If Not aStream Is Nothing Then
                        ' The stream from a successful open is closed in Finally, so the check
                        ' does not keep the file open during the copy.
                        aStream.Close()
                    End If
                End Try
            End If
        Next file

        IsCopyDir = 0

        ' Overwrite True replaces existing files in strDataPath and leaves files there that have
        ' no work counterpart.
        Try
            'CopyDirectoryメソッドにはOverWriteオプションあり。
            My.Computer.FileSystem.CopyDirectory( _
                                    strWorkPath, strDataPath, True)
        Catch ex As IO.IOException
            System.Diagnostics.Debug.Print(ex.Message)
            Dim aa As Integer = Err.Number
            Dim ropath As String = ""
            ' In a Catch block VB fills Err from the exception, so Err.Number is the runtime
            ' number mapped from it; 57 leads to the message asking to close the Excel files in
            ' Doc, any other number to a general message.
            If Err.Number = 57 Then
                If strRopath <> "" Then
                    ropath = _
                    "いくつかのデータの保存に失敗しました。" & vbCrLf & vbCrLf & _
                    "読み取り専用となっているファイルが存在します。" & vbCrLf & _
                    "  " & strRopath & vbCrLf & vbCrLf & _
                    "ﾌｧｲﾙを確認してから 再度保存を実行してください。"
                Else
                    ropath = _
                    "いくつかのデータの保存に失敗しました。" & vbCrLf & vbCrLf & _
                    "Docﾌｫﾙﾀﾞ内のExcelﾌｧｲﾙ等を閉じてから 再度保存を実行してください。"
                    ' When the scan found a locked file, its folder and name are appended so the
                    ' user knows which file to close.
                    If Not TARGET_FILE = "" Then
                        ropath = ropath & vbCrLf & vbCrLf & _
                        "ﾌｫﾙﾀﾞ:" & System.IO.Path.GetDirectoryName(TARGET_FILE) & _
                        vbCrLf & _
                        "ﾌｧｲﾙ :" & System.IO.Path.GetFileName(TARGET_FILE) & _
                        vbCrLf
                    End If
                End If
                '印刷指示の場合
                '印刷指示でない場合
                Select Case intModeFlg
                    ' Mode 1 shows the message with an OK button only and returns 5.
                    Case 1
                        Call MsgBox(ropath, vbCritical, "データ保存")
                        IsCopyDir = 5
                    Case 2
                        ' MsgBoxStyle values add up: OKCancel (1) plus YesNo (4) is 5, the value
                        ' of RetryCancel, so the box offers Retry and Cancel and returns the
                        ' MsgBoxResult of the pressed button, Retry (4) or Cancel (2).
                        IsCopyDir = _
                        MsgBox(ropath, vbOKCancel + vbYesNo + vbCritical, "データ保存")
                End Select
            Else
                ropath = "いくつかのファイルまたはディレクトリ上での操作を完了できませんでした。"
                '印刷指示の場合
                Select Case intModeFlg
                    Case 1
                        Call MsgBox(ropath, vbCritical, "データ保存")
                        IsCopyDir = 5
                    Case 2
                        IsCopyDir = _
                        MsgBox(ropath, vbOKCancel + vbYesNo + vbCritical, "データ保存") '終了 or リトライをさせる
                        '終了の場合'リトライの場合
                End Select
            End If
            ' The chosen value is kept in li_Ret because IsCopyDir is reset to 0 below; the last
            ' assignment returns li_Ret, which stays 0 when the copy succeeded.
            li_Ret = IsCopyDir
        Finally

        End Try
        IsCopyDir = 0
LABEL_EXIT:
        IsCopyDir = li_Ret
    End Function

    ''' <summary>
    ''' Reports whether gcnDatabase holds a user table named strTableName by reading the OLE DB
    ''' table schema, so gcnDatabase must already be open, as OpenKenDB leaves it.
    ''' </summary>
    Public Function TblCheck_Comment(ByVal strTableName As String) As Boolean
        Dim drT As DataRow
        Dim blRtn As Boolean

        blRtn = False

        ' The restriction array filters on TABLE_TYPE "TABLE", which leaves out system tables and
        ' views; column 2 of each returned row is TABLE_NAME.
        Dim schemaTable As DataTable = _
             gcnDatabase.GetOleDbSchemaTable( _
                 System.Data.OleDb.OleDbSchemaGuid.Tables, _
                         New Object() {Nothing, Nothing, Nothing, "TABLE"})
        For Each drT In schemaTable.Rows
            ' The name is compared with the = operator, and the loop stops at the first match.
            If strTableName = drT(2) Then
                blRtn = True
                Exit For
            End If
        Next
        TblCheck_Comment = blRtn
    End Function

End Module
