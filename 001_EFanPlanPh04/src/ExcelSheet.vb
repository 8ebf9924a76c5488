Option Strict Off
Option Explicit On

''' <summary>
''' Excel（機器設定一覧表）の出力に使う Excel アプリケーション・ブック・シートとその操作。
''' Excel は遅延バインディング（CreateObject）で起動する。Excel の無いPCでは起動できない旨を表示する。
''' </summary>
Module ExcelSheet

    Public xlsApp As Object                 'Excel.Application
    Public xlsBook As Object                'Workbook
    ''' <summary>
    ''' xlsSheet is replaced by each successful ExSheetOpen2 call and set to Nothing when that call
    ''' fails, so later cell writes must follow a True result.
    ''' </summary>
    Public xlsSheet As Object               'Worksheet
    Public gstrBookName As String = ""      '出力するブック（フルパス）
    Public gstrBookNameSave As String = ""  '保存先のブック（フルパス）
    Public gintSheetCnt As Short            'ブックのシート数

    '***********************************************************************
    '*  Program     Excel_App_Open
    '*  Description Excel を起動する（xlsApp）
    '*  Arguments   I/  frm         呼出し元の画面（起動できない時はカーソルを戻す）
    '*              I/  strTitle    メッセージのタイトル
    '*  Return      起動した:True  起動できない:False
    '***********************************************************************
    Public Function Excel_App_Open(ByVal frm As Form, ByVal strTitle As String) As Boolean
        Excel_App_Open = False

        ' The field is cleared first so that a failed CreateObject leaves Nothing rather than an
        ' earlier instance, which is what the check below depends on.
        xlsApp = Nothing
        Try
            xlsApp = CreateObject("Excel.Application")
        Catch ex As Exception
            xlsApp = Nothing
        End Try

        ' A Nothing frm is allowed. The cursor reset is then skipped, but the message still shows
        ' and False is returned.
        If xlsApp Is Nothing Then
            If Not frm Is Nothing Then
                frm.Cursor = Cursors.Default
            End If
            MsgBox("Excelを起動できません。" & vbCrLf & "  Excelがインストールされているか確認してください。", MsgBoxStyle.Critical, strTitle)
            Exit Function
        End If

        Excel_App_Open = True
    End Function

    '***********************************************************************
    '*  Program     ExSheetOpen2
    '*  Description 雛形シートを複写して出力用のシートにする（xlsSheet）
    '*  Arguments   I/  strTemplateSheet    雛形のシート名
    '*              I/  strNewSheetName     複写したシートの名前
    '*              I/  strBeforeSheet      このシートの前に複写する
    '*  Return      できた:True  できない（シートが無い等）:False
    '***********************************************************************
    Public Function ExSheetOpen2(ByVal strTemplateSheet As String, ByVal strNewSheetName As String, ByVal strBeforeSheet As String) As Boolean
        ExSheetOpen2 = False

        Try
            ' Copy with Before inserts the duplicate ahead of strBeforeSheet, and Excel makes it
            ' the active sheet. An unknown template or target sheet name throws and ends up in the
            ' Catch.
            xlsBook.WorkSheets(strTemplateSheet).Copy(Before:=xlsBook.WorkSheets(strBeforeSheet))
            '複写したシートがアクティブになる
            xlsSheet = xlsBook.ActiveSheet
            ' A name Excel rejects, such as one already used in the book, also lands in the Catch,
            ' so the function returns False.
            xlsSheet.Name = strNewSheetName
        Catch ex As Exception
            xlsSheet = Nothing
            Exit Function
        End Try

        ExSheetOpen2 = True
    End Function

    '***********************************************************************
    '*  Program     ProcessCheck
    '*  Description Quit した Excel のプロセスが終わるのを待つ（最大5秒）
    '*  Comment     画面の無い EXCEL.EXE（自動操作で起動したもの）だけを見る
    '***********************************************************************
    Public Sub ProcessCheck()
        Dim i As Short
        Dim blnRun As Boolean

        '解放したCOMオブジェクトを片付けて、Excel が終われるようにする
        GC.Collect()
        GC.WaitForPendingFinalizers()

        ' Up to 50 polls, 100 ms apart, give about 5 seconds. The loop stops at the first poll
        ' that finds no windowless EXCEL process. After the last poll it returns without
        ' signalling a timeout.
        For i = 1 To 50
            blnRun = False
            For Each prc As Process In Process.GetProcessesByName("EXCEL")
                ' Only instances without a main window count, so an Excel the user opened on
                ' screen does not hold up the wait.
                If prc.MainWindowHandle = IntPtr.Zero Then
                    blnRun = True
                End If
                prc.Dispose()
            Next
            If blnRun = False Then Exit For
            System.Threading.Thread.Sleep(100)
        Next i
    End Sub

    '***********************************************************************
    '*  Program     getNots08
    '*  Description Notes取込み（Web）データの最初の項目（tblNots08 RecNo=1、ブック名に付ける）
    '*  Return      その値（無い時は""）
    '***********************************************************************
    Public Function getNots08() As String
        Dim cmd As OleDb.OleDbCommand
        Dim rd As OleDb.OleDbDataReader

        getNots08 = ""
        ' When TblCheck_Comment reports False, no query runs and the empty string is returned.
        If TblCheck_Comment("tblNots08") = False Then Exit Function

        cmd = New OleDb.OleDbCommand
        cmd.Connection = gcnDatabase
        cmd.CommandText = "select * from tblNots08 WHERE RecNo=1"
        rd = cmd.ExecuteReader()
        If rd.Read() Then
            ' The value comes from the second column (index 1). A one-column table, no RecNo=1 row
            ' or a null field all give an empty string.
            If rd.FieldCount > 1 Then
                getNots08 = Trim(rd(1).ToString)
            End If
        End If
        rd.Close()
    End Function

End Module
