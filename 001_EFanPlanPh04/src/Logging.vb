Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Friend Class Logging
    Private Sub Class_Initialize_Renamed()
        mstrFileName = "Logging.log"
        mintMaxCount = 1000
    End Sub
    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub

    Private mstrFileName As String                         'ログファイル名
    Private mintMaxCount As Integer                        '最大記録回数
    ''' <summary>
    ''' Takes effect on the next WriteRingFile, and the pointer stored in the file is kept. Wrapping
    ''' happens only when the pointer equals the new limit exactly, so a pointer already past the
    ''' limit keeps counting up.
    ''' </summary>
    Public Sub SetRingFileName(ByRef strFileName As String, ByRef intMaxCount As Short)
        'リングバッファーファイルのファイル名と内容を変更する
        '入力：strFileName　　：ファイル名
        '　　：intMaxCount　　：最大記録回数
        mstrFileName = strFileName
        mintMaxCount = intMaxCount

    End Sub

    Public Sub WriteRingFile(ByRef strMessage As String)
        'ログファイルに出力する
        '書式は，[yy/MM/dd HH:MM:SS][PGID]ユーザーメッセージ
        '入力：strMessage　　：メッセージ
        Dim strWriteMessage As String
        Dim intFileNumber As Short
        Dim strBuffer As String
        Dim intOffset As Short
        Dim intErrCode As Integer

        'ログファイルが存在しない場合
        If Dir(mstrFileName) = "" Then
            'うまくいくかどうかわかんないけどな・・・・。最初だけを出力しちゃう手 2006.1.18から
            On Error Resume Next
            intFileNumber = FreeFile()
            FileOpen(intFileNumber, mstrFileName, OpenMode.Append, OpenAccess.Write, OpenShare.LockReadWrite)
            intErrCode = Err.Number
            On Error GoTo 0
            If intErrCode <> 0 Then
                MsgBox("LOGﾌｧｲﾙのｵｰﾌﾟﾝに失敗しました(1)。LOGが取れないかもしれません。" & vbCrLf & ErrorToString(intErrCode), MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Exit Sub
            End If
            ' A new file starts with pointer 2, right-aligned in five characters and padded to 80,
            ' so the header is as wide as any record.
            strBuffer = Format("2", "@@@@@") & VB.Space(75)
            strWriteMessage = Format(Now, "yy/MM/dd HH:mm:ss") & "[" & strBuffer & "]"
            PrintLine(intFileNumber, strWriteMessage)
            FileClose(intFileNumber)
        End If


        'ファイルを読み込む上書きパターンの時の書込行を得る
        On Error Resume Next
        intFileNumber = FreeFile()
        FileOpen(intFileNumber, mstrFileName, OpenMode.Input, OpenAccess.Read, OpenShare.LockReadWrite)
        intErrCode = Err.Number
        On Error GoTo 0
        If intErrCode <> 0 Then
            MsgBox("LOGﾌｧｲﾙのｵｰﾌﾟﾝに失敗しました(2)。LOGが取れないかもしれません。" & vbCrLf & ErrorToString(intErrCode), MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        FileSystem.Seek(intFileNumber, 1)
        strWriteMessage = ""
        Input(intFileNumber, strWriteMessage)
        FileClose(intFileNumber)

        '次の出力位置を得る
        On Error Resume Next
        intFileNumber = FreeFile()
        FileOpen(intFileNumber, mstrFileName, OpenMode.Append, OpenAccess.Write, OpenShare.LockReadWrite)
        intErrCode = Err.Number
        On Error GoTo 0
        If intErrCode <> 0 Then
            MsgBox("LOGﾌｧｲﾙのｵｰﾌﾟﾝに失敗しました(3)。LOGが取れないかもしれません。" & vbCrLf & ErrorToString(intErrCode), MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        ' Characters 19 to 23 are the pointer field, just after the 17-character time and the
        ' bracket. Text that is not numeric restarts the log at slot 2.
        If IsNumeric(Mid(strWriteMessage, 19, 5)) Then
            intOffset = Mid(strWriteMessage, 19, 5)
        Else
            intOffset = 2
        End If

        '書込
        strBuffer = FitBytes(strMessage, 80)
        strWriteMessage = Format(Now, "yy/MM/dd HH:mm:ss") & "[" & strBuffer & "]"

        ' Slot n starts at byte 1 + (n - 1) * 101; for example, slot 3 starts at byte 203.
        Seek(intFileNumber, 1 + ((intOffset - 1) * 101))

        PrintLine(intFileNumber, strWriteMessage)

        If intOffset = mintMaxCount Then
            intOffset = 2
        Else
            intOffset = intOffset + 1
        End If

        strBuffer = Format(Format(intOffset, ""), "@@@@@") & VB.Space(75)
        strWriteMessage = Format(Now, "yy/MM/dd HH:mm:ss") & "[" & strBuffer & "]"
        Seek(intFileNumber, 1)
        PrintLine(intFileNumber, strWriteMessage)
        FileClose(intFileNumber)
    End Sub

    ''' <summary>
    ''' Cuts the text to at most intBytes bytes in the system default encoding, dropping whole
    ''' characters, then pads it with spaces. For example, 41 two-byte characters (82 bytes) keep 40
    ''' characters and get no padding.
    ''' </summary>
    Private Function FitBytes(ByVal strText As String, ByVal intBytes As Integer) As String
        Dim enc As System.Text.Encoding = System.Text.Encoding.Default
        If strText Is Nothing Then strText = ""
        Dim intLen As Integer = strText.Length
        Do While intLen > 0 AndAlso enc.GetByteCount(strText.Substring(0, intLen)) > intBytes
            intLen -= 1
        Loop
        Dim strFit As String = strText.Substring(0, intLen)
        Return strFit & VB.Space(intBytes - enc.GetByteCount(strFit))
    End Function
End Class
