' Reads an older-format notes text file and copies its comma-separated values into the project
' database's notes tables, mirroring each section's values into the main form's grid. The file's
' first, second, third, fifth and eighth lines, when no line is blank, feed tblNots01, tblNots02,
' the two tblNots022 records and tblNots08. Each section first rebuilds the grid's columns from
' its table's field names, so a value's position in the line picks the table field with that
' ordinal. After the first and third sections, chosen grid cells are also copied into tblBukken
' and into tblNots03, which holds up to three records per grid row. All steps share the global
' connection gcnDatabase, the command gcmd and the reader gdbRD, so each reader is closed before
' gcmd runs its next statement.
Partial Module basNotes

    '----------------------------------------------------------------------
    '   テキストファイルを読込み　注記データを登録　【平成15年12月14日までの物】
    '   <Argument>strFileName    : 読込みファイル名（フルパス）     :(R)
    '   <Argument>strKanriNo     : 基本情報.管理No.                 :(R)
    '----------------------------------------------------------------------
    Public Sub GetNots_Pre151214(ByRef strFileName As String,
                     ByRef strKanriNo As String)

        Dim FNo As Short
        Dim strRec As String
        Dim strRead01 As String
        Dim strRead02 As String
        Dim strRead03 As String
        Dim strRead04 As String
        Dim strRead08 As String
        Dim strField As String
        ' One-based position of the value being copied from a line. It also indexes the grid
        ' column, because grid column n carries the name of the table field at ordinal n. Column
        ' 0, the table's first field, is not written from the file in any section.
        Dim lngIdx As Short
        Dim strTableName As String
        Dim strSQL As String
        Dim sPos As Integer
        Dim RecCnt As Integer
        Dim mysingle As Single
        Dim dRow As DataGridViewRow
        Dim strSetWhere As String
        ' Counts the lines read, starting from its default of 0. Inside the read loop it decides
        ' which lines are dropped. Afterwards the first two value loops test it as the total line
        ' count.
        Dim RsIdx As Short
        Dim rd As Boolean
        Dim strWork As String
        ' Position of the first hyphen in the postal code, or 0 when there is none.
        Dim sHyphen As Short
        ' Grid row, 0 or 1, whose cells fill one group of three tblNots03 records.
        Dim intRow As Integer
        Dim intRecNo As Integer

        ' A blank or whitespace-only file name ends the call before any file or database is
        ' touched.
        If Trim(strFileName) = "" Then
            Exit Sub
        End If

        ' FreeFile supplies an unused file number for the VB file functions. LockReadWrite keeps
        ' other processes from opening the file while it is read.
        FNo = FreeFile()
        FileOpen(FNo, strFileName, OpenMode.Input,
                            OpenAccess.Read, OpenShare.LockReadWrite)

        ' A holder stays empty until a line is stored in it. The read loop uses the empty holders
        ' to pick the next section, and the later code uses them to tell whether a section's line
        ' was present.
        strRec = ""
        strRead01 = ""  '第１注記項目
        strRead02 = ""  '第２注記項目
        strRead03 = ""  '第３注記項目
        strRead04 = ""  '第４注記項目
        strRead08 = ""  '第８注記項目


        ' Each line goes to the first holder that is still empty. With no blank lines, RsIdx 0 to
        ' 2 fill the first three holders and RsIdx 3 is dropped. RsIdx 4 fills the fourth holder,
        ' RsIdx 5 and 6 are dropped, and RsIdx 7 fills the eighth-section holder. Every later line
        ' is read but ignored. A blank line leaves its holder empty, so the next line moves into
        ' it.
        Do While Not EOF(FNo)
            strRec = LineInput(FNo)

            If strRead01 = "" Then
                strRead01 = strRec
            Else
                If strRead02 = "" Then
                    strRead02 = strRec
                Else
                    If strRead03 = "" Then
                        strRead03 = strRec
                    Else
                        If strRead04 = "" Then
                            ' The line read when RsIdx is 3 (the fourth line of the file) is
                            ' passed over, so the fourth holder takes a later line.
                            If RsIdx <> 3 Then
                                strRead04 = strRec
                            End If

                        Else
                            If strRead08 = "" Then
                                ' Lines at RsIdx 5 and 6 are passed over, so a file without blank
                                ' lines gives this holder its eighth line.
                                If RsIdx <> 5 And RsIdx <> 6 Then
                                    strRead08 = strRec
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' After the loop RsIdx equals the number of lines read. A file of exactly two lines
            ' leaves it at 2, which shortens the first two value loops.
            RsIdx = RsIdx + 1

        Loop
        ' The file is closed before any database work, so everything below uses only the strings
        ' held in memory.
        FileClose(FNo)


        '------------------------------------------------------------------------------------
        '   第１注記項目
        '------------------------------------------------------------------------------------
        Call OpenKenDB(L_W.KanriNo, gIni.strWorkFolder)
        ' When Open_Check reports failure, any open connection is closed and the folder time is
        ' restored, as the Finally block does, and the method returns without writing. The
        ' database is opened with L_W.KanriNo; the strKanriNo argument is only written into the
        ' tables.
        If Not Open_Check() Then
            If gcnDatabase.State = ConnectionState.Open Then
                gcnDatabase.Close()
                If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                    Try
                        ' A failure while resetting the folder time is swallowed so this early
                        ' exit does not throw.
                        System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                    Catch
                    End Try
                End If
            End If
            Exit Sub
        End If

        ' Every section below shares gcmd and gdbRD. The Finally block closes a reader left open
        ' and the connection even when a statement throws partway through.
        Try
        strTableName = "tblNots01"

        '読込む列数が多いため【読込列数(第１注記項目の場合65列)】
        gcmd.CommandText = "select * from " & strTableName
        '２．データリーダーオブジェクトの生成
        '*********************************************************************************************
        'ここで、「System.InvalidOperationException」エラーが発生する場合は、その原因として
        '注記データが出力された「図面番号.csv」ができていないことがあげられます。
        '「図面番号.csv」が出力されていない場合は、当アプリケーションで注記データを書込むことが
        'できませんので出力した状態のものと差替えてください。
        '*********************************************************************************************
        gdbRD = gcmd.ExecuteReader()

        'データグリッドクリア
        frmMain.dgView.ColumnCount = 0
        ' The grid is emptied and its columns are rebuilt from tblNots01's field names. The UPDATE
        ' statements below take their field names from these column headers, so grid column n and
        ' table field n stay paired.
        Call frmMain.dgView.Rows.Clear()

        For RecCnt = 0 To gdbRD.FieldCount - 1
            frmMain.dgView.Columns.Add("Column" & RecCnt + 1, gdbRD.GetName(RecCnt))
        Next

        ' The reader only supplies field names. It is closed before the DELETE because one
        ' connection cannot run a further command while a reader is open on it.
        gdbRD.Close()


        'テーブルデータの全削除
        gcmd.Parameters.Clear()
        ' The table is emptied and given one record with RecNo 1. This is why the UPDATE
        ' statements below can omit a WHERE clause and still touch only that record.
        gcmd.CommandText = "DELETE FROM " & strTableName
        gcmd.ExecuteNonQuery()

        gcmd.Parameters.Clear()
        strSQL = "INSERT INTO " & strTableName & " (RecNo) VALUES (1)"

        gcmd.CommandText = strSQL
        sPos = gcmd.ExecuteNonQuery()

        ' A grid row is added to receive the values, and dRow refers to grid row 0.
        frmMain.dgView.Rows.Add()
        '*********************************************************************
        'ここの【dRow(行)】に読込んだデータを設定します。
        '*********************************************************************
        dRow = frmMain.dgView.Rows(0)

        '第１注記には枠を囲むマルチセレクトのID１～６５がはいります
        'フィールドの列数を取得し、マルチセレクトの配列数と一致した分のフィールドデータを取得し
        'データグリッドの列に設定し
        'データの更新でデータグリッドの列をキーに【テーブル.フィールド】に更新をかけます
        '例） dgView.Columns[1].HeaderText = tblNots1.Field01  
        '            UPDTE tblNots1 SET & dgView.Columns[1].HeaderText & '9'
        lngIdx = 1
        ' Walks the values of the first line from position 1. A non-empty value goes to grid cell
        ' lngIdx and to the table field named by that column's header. An empty value is skipped,
        ' so the cell stays empty and the field keeps the value the insert gave it. Single quotes
        ' are doubled so the value stays one SQL literal: value 3 = O'Hara becomes SET <header3> =
        ' 'O''Hara'.
        Do

            strField = GetField(strRead01, lngIdx, ",")

            If strField <> "" Then
                ' A value that begins with a double quote is replaced by the text between its
                ' first and second quote marks.
                If strField.Substring(0, 1) = """" Then
                    '頭とケツに[ " ]がある場合は、除去する
                    strField = GetField(strField, 2, """")
                End If

            End If

            strSetWhere = Trim(Str(lngIdx))

            ' Value 1 is not stored as read. When it is non-empty, the strKanriNo argument is
            ' written in its place, both to cell 1 and to the table.
            If strField <> "" Then
                '管理Noのセット
                If lngIdx = 1 Then
                    '１列目は管理Noにする
                    dRow.Cells(lngIdx).Value = strKanriNo

                    gcmd.Parameters.Clear()
                    strSQL = "UPDATE " & strTableName & " SET " & frmMain.dgView.Columns(lngIdx).HeaderText & " = '" & Replace(strKanriNo, "'", "''") & "'"
                    gcmd.CommandText = strSQL
                    '更新実行
                    sPos = gcmd.ExecuteNonQuery
                Else
                    ' Any other non-empty value is stored unchanged in its grid cell and its
                    ' matching table field.
                    dRow.Cells(lngIdx).Value = strField

                    gcmd.Parameters.Clear()
                    strSQL = "UPDATE " & strTableName & " SET " & frmMain.dgView.Columns(lngIdx).HeaderText & " = '" & Replace(strField, "'", "''") & "'"
                    gcmd.CommandText = strSQL
                    '更新実行
                    sPos = gcmd.ExecuteNonQuery

                End If
            End If

            ' A two-line file stops after value 67; any other file stops after value 76.
            ' Columns(lngIdx) is read for every non-empty value reached, so the table needs a
            ' field at each such ordinal.
            lngIdx = lngIdx + 1
            If RsIdx = 2 Then
                If lngIdx > 67 Then
                    Exit Do
                End If
            Else
                If lngIdx > 76 Then
                    'べジェクト使用しない変数の除外（必要な時は数字を少なく）
                    Exit Do
                End If
            End If
        Loop

        ' This block runs only when the grid holds more than one row. It moves chosen
        ' first-section cells into tblBukken and tblNots03.
        If frmMain.dgView.Rows.Count > 1 Then

            dRow = frmMain.dgView.Rows(0)
            '----------------
            '   案件台帳
            '----------------
            '   テーブルの存在チェック
            strTableName = "tblBukken"
            ' tblBukken is read only to learn whether it holds any record. When it is empty, it is
            ' cleared and given a RecNo 1 record so that the UPDATE below has something to change.
            gcmd.CommandText = "select * from tblBukken"
            gdbRD = gcmd.ExecuteReader()
            rd = gdbRD.HasRows
            gdbRD.Close()
            '----------------------------------------
            '   レコードが無い場合は、空レコード作成
            '----------------------------------------
            If rd = False Then
                'テーブルデータの全削除
                gcmd.Parameters.Clear()
                gcmd.CommandText = "DELETE FROM " & strTableName
                gcmd.ExecuteNonQuery()

                '空レコード（RecNo=1）で追加
                gcmd.Parameters.Clear()
                gcmd.CommandText = "INSERT INTO " & strTableName & " (RecNo) VALUES (1)"
                gcmd.ExecuteNonQuery()
            End If

            ' The UPDATE built here has no WHERE clause, so it changes every tblBukken record.
            ' When cell 1 is blank, KanriNo = KanriNo keeps the stored value and gives the
            ' comma-led clauses a first assignment to follow.
            gcmd.Parameters.Clear()
            If Trim(frmMain.dgView.Item(1, 0).Value) <> "" Then
                gcmd.CommandText = "UPDATE " & strTableName & " SET " & "KanriNo" & " " & " = '" & Replace(Trim(frmMain.dgView.Item(1, 0).Value), "'", "''") & "'"
            Else
                gcmd.CommandText = "UPDATE " & strTableName & " SET KanriNo = KanriNo"
            End If
            ' Grid column numbers equal value positions in the first line, so value 58 becomes
            ' Person. A blank cell is stored as a single space rather than an empty string.
            If Trim(frmMain.dgView.Item(58, 0).Value) <> "" Then
                gcmd.CommandText &=
                            " ,Person" & " " & " = '" & Replace(Trim(frmMain.dgView.Item(58, 0).Value), "'", "''") & "'"
            Else
                gcmd.CommandText &=
                            " ,Person" & " " & " = ' '"
            End If


            ' Kenmei keeps any leading spaces, because only RTrim is applied to the stored value
            ' while the emptiness test uses Trim.
            If Trim(frmMain.dgView.Item(29, 0).Value) <> "" Then
                gcmd.CommandText &=
                                " ,Kenmei" & " " & " = '" & Replace(RTrim(frmMain.dgView.Item(29, 0).Value), "'", "''") & "'"
            Else
                gcmd.CommandText &=
                                " ,Kenmei" & " " & " = ' '"
            End If

            '消さないようにする
            gcmd.CommandText &=
                            " ,LocationCodeNew=9"
            '消さないようにする
            gcmd.CommandText &=
                            " ,FireAreaCode=9"

            '台帳 ←(図面登録)
            If Trim(frmMain.dgView.Item(31, 0).Value) = "50Hz" Then
                ' PowerSourceCode is set only for the exact texts 50Hz (code 0) and 60Hz (code 1).
                ' Any other text leaves the stored code unchanged.
                gcmd.CommandText &= " ,PowerSourceCode = 0"
            ElseIf Trim(frmMain.dgView.Item(31, 0).Value) = "60Hz" Then
                gcmd.CommandText &= " ,PowerSourceCode = 1"
            End If

            '台帳 ←(図面登録)
            Select Case Trim(frmMain.dgView.Item(43, 0).Value)
                ' Three exact texts map to VentilationCountCode 0, 1 and 2. Anything else,
                ' including a blank cell, is stored as 1, the same as the 0.5 case.
                Case "0.3回/ｈ"
                    gcmd.CommandText &= " ,VentilationCountCode = 0"
                Case "0.5回/ｈ"
                    gcmd.CommandText &= " ,VentilationCountCode = 1"
                Case "0.7回/ｈ"
                    gcmd.CommandText &= " ,VentilationCountCode = 2"
                Case Else
                    gcmd.CommandText &= " ,VentilationCountCode = 1"
            End Select

            ' Cells 35, 36, 37 and 34 pass through CSngSafty into Area1F, Area2F, Area3F and
            ' AreaB1F. Each result is concatenated into the SQL unquoted, as a number.
            mysingle = CSngSafty(frmMain.dgView.Item(35, 0).Value)
            gcmd.CommandText &= " ,Area1F = " & mysingle

            mysingle = CSngSafty(frmMain.dgView.Item(36, 0).Value)
            gcmd.CommandText &= " ,Area2F = " & mysingle

            mysingle = CSngSafty(frmMain.dgView.Item(37, 0).Value)
            gcmd.CommandText &= " ,Area3F = " & mysingle

            mysingle = CSngSafty(frmMain.dgView.Item(34, 0).Value)
            gcmd.CommandText &= " ,AreaB1F = " & mysingle

            ' KenzaiCode is always 1 and, further down, HiLoCode is always 9, whatever the file
            ' holds.
            gcmd.CommandText &= " ,KenzaiCode = 1"

            ' Sesyu comes from cell 10, and a blank cell is stored as a single space.
            If Trim(frmMain.dgView.Item(10, 0).Value) <> "" Then
                gcmd.CommandText &=
                            " ,Sesyu" & " " & " = '" & Replace(Trim(frmMain.dgView.Item(10, 0).Value), "'", "''") & "'"
            Else
                gcmd.CommandText &=
                            " ,Sesyu" & " " & " = ' '"
            End If

            gcmd.CommandText &= " ,HiLoCode = 9"

            ' Runs the assembled tblBukken statement in one call. The row count it returns is kept
            ' in sPos but not checked.
            sPos = gcmd.ExecuteNonQuery
            '---------------------------------------------
            '注記マスター
            '---------------------------------------------
            strTableName = "tblNots03"

            'テーブルデータの全削除
            gcmd.Parameters.Clear()
            ' tblNots03 is emptied and rebuilt as a single RecNo 1 record before the first line's
            ' contact fields are written to it.
            gcmd.CommandText = "DELETE FROM " & strTableName
            gcmd.ExecuteNonQuery()

            gcmd.Parameters.Clear()
            '空レコード（RecNo=1）で追加
            gcmd.CommandText = "INSERT INTO " & strTableName & " (RecNo) VALUES (1)"
            gcmd.ExecuteNonQuery()

            gcmd.Parameters.Clear()
            ' SET RecNo=1 only opens the clause list, so every later assignment can begin with a
            ' comma. Cells 2, 4, 8, 5, 6 and 3 fill Aite, Tan, Adress, Tel, Fax and Buka.
            gcmd.CommandText = "UPDATE " & strTableName & " SET RecNo=1 "

            '取引先名（社名）
            If Trim(frmMain.dgView.Item(2, 0).Value) <> "" Then
                ' Aite gets the cell cut to 50 by AnsiLeftB, before any trimming, while Aite_New
                ' keeps the full trimmed value.
                gcmd.CommandText &=
                                " ,Aite" & " " & " = '" & Replace(AnsiLeftB(frmMain.dgView.Item(2, 0).Value, 50), "'", "''") & "'"
                gcmd.CommandText &=
                                " ,Aite_New" & " " & " = '" & Replace(Trim(frmMain.dgView.Item(2, 0).Value), "'", "''") & "'"
            Else
                gcmd.CommandText &=
                                " ,Aite" & " " & " = ' '"
                gcmd.CommandText &=
                                " ,Aite_New" & " " & " = ' '"
            End If

            '担当者
            If Trim(frmMain.dgView.Item(4, 0).Value) <> "" Then
                gcmd.CommandText &=
                                " ,Tan" & " " & " = '" & Replace(Trim(frmMain.dgView.Item(4, 0).Value), "'", "''") & "'"
            Else
                gcmd.CommandText &=
                                " ,Tan" & " " & " = ' '"
            End If

            '住所
            If Trim(frmMain.dgView.Item(8, 0).Value) <> "" Then
                gcmd.CommandText &=
                                " ,Adress" & " " & " = '" & Replace(Trim(frmMain.dgView.Item(8, 0).Value), "'", "''") & "'"
            Else
                gcmd.CommandText &=
                                " ,Adress" & " " & " = ' '"
            End If

            '電話
            If Trim(frmMain.dgView.Item(5, 0).Value) <> "" Then
                gcmd.CommandText &=
                                " ,Tel" & " " & " = '" & Replace(Trim(frmMain.dgView.Item(5, 0).Value), "'", "''") & "'"
            Else
                gcmd.CommandText &=
                                " ,Tel" & " " & " = ' '"
            End If

            'FAX
            If Trim(frmMain.dgView.Item(6, 0).Value) <> "" Then
                gcmd.CommandText &=
                                " ,Fax" & " " & " = '" & Replace(Trim(frmMain.dgView.Item(6, 0).Value), "'", "''") & "'"
            Else
                gcmd.CommandText &=
                                " ,Fax" & " " & " = ' '"
            End If

            '部課
            If Trim(frmMain.dgView.Item(3, 0).Value) <> "" Then
                gcmd.CommandText &=
                                " ,Buka" & " " & " = '" & Replace(Trim(frmMain.dgView.Item(3, 0).Value), "'", "''") & "'"
            Else
                gcmd.CommandText &=
                                " ,Buka" & " " & " = ' '"
            End If

            ' The WHERE limits the update to the RecNo 1 record just inserted.
            gcmd.CommandText &=
                            " WHERE RecNo=1"

            sPos = gcmd.ExecuteNonQuery
        End If

        '------------------------------------------------------------------------------------
        '   第２注記項目
        '------------------------------------------------------------------------------------
        strTableName = "tblNots02"
        '読込む列数が多いため【読込列数(第２注記項目の場合54列)】
        gcmd.CommandText = "select * from " & strTableName
        '２．データリーダーオブジェクトの生成
        '*********************************************************************************************
        'ここで、「System.InvalidOperationException」エラーが発生する場合は、その原因として
        '注記データが出力された「図面番号.csv」ができていないことがあげられます。
        '「図面番号.csv」が出力されていない場合は、当アプリケーションで注記データを書込むことが
        'できませんので出力した状態のものと差替えてください。
        '*********************************************************************************************
        gdbRD = gcmd.ExecuteReader()

        'データグリッドクリア
        frmMain.dgView.ColumnCount = 0
        ' Same rebuild as for tblNots01, now with tblNots02's field names. The grid drops the
        ' first section's values here, after they have already been written.
        Call frmMain.dgView.Rows.Clear()

        For RecCnt = 0 To gdbRD.FieldCount - 1
            frmMain.dgView.Columns.Add("Column" & RecCnt + 1, gdbRD.GetName(RecCnt))
        Next

        gdbRD.Close()


        'テーブルデータの全削除
        gcmd.Parameters.Clear()
        ' tblNots02 is emptied and given one RecNo 1 record, which the UPDATE statements without a
        ' WHERE clause then fill.
        gcmd.CommandText = "DELETE FROM " & strTableName
        gcmd.ExecuteNonQuery()

        gcmd.Parameters.Clear()
        gcmd.CommandText = "INSERT INTO " & strTableName & " (RecNo) VALUES (1)"
        gcmd.ExecuteNonQuery()

        '*********************************************************************
        'ここの【dRow(行)】に読込んだデータを設定します。
        '*********************************************************************
        dRow = frmMain.dgView.Rows(0)

        '第２注記には枠を囲むマルチセレクトのID１～５４がはいります
        'フィールドの列数を取得し、マルチセレクトの配列数と一致した分のフィールドデータを取得し
        'データグリッドの列に設定し
        'データの更新でデータグリッドの列をキーに【テーブル.フィールド】に更新をかけます
        '例） dgView.Columns[1].HeaderText = tblNots2.Field01  
        '            UPDTE tblNots2 SET & dgView.Columns[1].HeaderText & '9'
        lngIdx = 1
        ' Copies the second line the same way as the first, but without the strKanriNo
        ' substitution: every non-empty value, including value 1, is written as read. Blank values
        ' are skipped.
        Do

            strField = GetField(strRead02, lngIdx, ",")

            If strField <> "" Then
                If strField.Substring(0, 1) = """" Then
                    '頭とケツに[ " ]がある場合は、除去する
                    strField = GetField(strField, 2, """")
                End If
            End If

            strSetWhere = Trim(Str(lngIdx))

            If strField <> "" Then

                dRow.Cells(lngIdx).Value = strField

                gcmd.Parameters.Clear()
                strSQL = "UPDATE " & strTableName & " SET " & frmMain.dgView.Columns(lngIdx).HeaderText & " = '" & Replace(strField, "'", "''") & "'"
                gcmd.CommandText = strSQL
                '更新実行
                sPos = gcmd.ExecuteNonQuery
            End If

            lngIdx = lngIdx + 1
            ' A two-line file stops after value 67; any other file stops after value 120.
            If RsIdx = 2 Then
                If lngIdx > 67 Then
                    Exit Do
                End If
            Else
                If lngIdx > 120 Then
                    'べジェクト使用しない変数の除外（必要な時は数字を少なく）
                    Exit Do
                End If
            End If
        Loop

        '-----------------------------
        '   第22注記項目
        '-----------------------------
        If strRead03 <> "" Then
            ' Runs only when a third holder was filled. tblNots022 receives that line as RecNo 1
            ' and, further down, the fourth holder's line as RecNo 2.
            strTableName = "tblNots022"

            '読込む列数が多いため【読込列数(第22注記項目の場合54列)】
            gcmd.CommandText = "select * from " & strTableName
            '２．データリーダーオブジェクトの生成
            '*********************************************************************************************
            'ここで、「System.InvalidOperationException」エラーが発生する場合は、その原因として
            '注記データが出力された「図面番号.csv」ができていないことがあげられます。
            '「図面番号.csv」が出力されていない場合は、当アプリケーションで注記データを書込むことが
            'できませんので出力した状態のものと差替えてください。
            '*********************************************************************************************
            gdbRD = gcmd.ExecuteReader()

            'データグリッドクリア
            frmMain.dgView.ColumnCount = 0
            Call frmMain.dgView.Rows.Clear()

            For RecCnt = 0 To gdbRD.FieldCount - 1
                frmMain.dgView.Columns.Add("Column" & RecCnt + 1, gdbRD.GetName(RecCnt))
            Next

            gdbRD.Close()


            'テーブルデータの全削除
            gcmd.Parameters.Clear()
            gcmd.CommandText = "DELETE FROM " & strTableName
            gcmd.ExecuteNonQuery()

            gcmd.Parameters.Clear()
            gcmd.CommandText = "INSERT INTO " & strTableName & " (RecNo) VALUES (1)"
            ' RecNo 1 is the only record at first, and the second record is inserted only when a
            ' fourth holder line exists.
            gcmd.ExecuteNonQuery()

            frmMain.dgView.Rows.Add()
            '*********************************************************************
            'ここの【dRow(行)】に読込んだデータを設定します。
            '*********************************************************************
            dRow = frmMain.dgView.Rows(0)

            '第２注記には枠を囲むマルチセレクトのID１～５４がはいります
            'フィールドの列数を取得し、マルチセレクトの配列数と一致した分のフィールドデータを取得し
            'データグリッドの列に設定し
            'データの更新でデータグリッドの列をキーに【テーブル.フィールド】に更新をかけます
            '例） dgView.Columns[1].HeaderText = tblNots2.Field01  
            '            UPDTE tblNots2 SET & dgView.Columns[1].HeaderText & '9'
            lngIdx = 1
            ' Unlike the first two sections, blank values are written too: the cell becomes empty
            ' and the table field a single space. Each UPDATE is limited to RecNo 1 because the
            ' table may hold two records.
            Do

                strField = GetField(strRead03, lngIdx, ",")

                If strField <> "" Then
                    If strField.Substring(0, 1) = """" Then
                        '頭とケツに[ " ]がある場合は、除去する
                        strField = GetField(strField, 2, """")
                    End If
                End If

                strSetWhere = Trim(Str(lngIdx))

                If strField <> "" Then

                    dRow.Cells(lngIdx).Value = strField

                    gcmd.Parameters.Clear()
                    strSQL = "UPDATE " & strTableName & " SET " & frmMain.dgView.Columns(lngIdx).HeaderText & " = '" & Replace(strField, "'", "''") & "' WHERE RecNo=1"
                    gcmd.CommandText = strSQL
                    '更新実行
                    sPos = gcmd.ExecuteNonQuery
                Else
                    dRow.Cells(lngIdx).Value = strField

                    gcmd.Parameters.Clear()
                    strSQL = "UPDATE " & strTableName & " SET " & frmMain.dgView.Columns(lngIdx).HeaderText & " = ' ' WHERE RecNo=1"
                    gcmd.CommandText = strSQL
                    '更新実行
                    sPos = gcmd.ExecuteNonQuery

                End If

                lngIdx = lngIdx + 1
                ' Exactly 54 values are processed whether present or not, so the grid and table
                ' need at least 55 columns.
                If lngIdx > 54 Then
                    'オブジェクト使用しない変数の除外（必要な時は数字を少なく）
                    Exit Do
                End If

            Loop

            ' When the fourth holder was filled, a RecNo 2 record and a second grid row receive
            ' its values by the same rules.
            If strRead04 <> "" Then
                gcmd.Parameters.Clear()
                gcmd.CommandText = "INSERT INTO " & strTableName & " (RecNo) VALUES (2)"
                gcmd.ExecuteNonQuery()

                frmMain.dgView.Rows.Add()
                If strRead03 = "" Then
                    '第２注記項目のレコードがない場合は１行目にセットする
                    '２行目以降が１レコード
                    dRow = frmMain.dgView.Rows(0)
                Else
                    ' The third line occupies grid row 0, so the new values go into row 1.
                    dRow = frmMain.dgView.Rows(1)
                End If

                'フィールドの列数を取得し、マルチセレクトの配列数と一致した分のフィールドデータを取得し
                'データグリッドの列に設定し
                'データの更新でデータグリッドの列をキーに【テーブル.フィールド】に更新をかけます
                '例） dgView.Columns[1].HeaderText = tblNots22.Field01  
                '            UPDTE tblNots22 SET & dgView.Columns[1].HeaderText & '9' WHERE RecNo=2
                lngIdx = 1
                ' Same rules as the loop above, with every UPDATE limited to RecNo 2 and blank
                ' values stored as a single space.
                Do

                    strField = GetField(strRead04, lngIdx, ",")

                    If strField <> "" Then
                        If strField.Substring(0, 1) = """" Then
                            '頭とケツに[ " ]がある場合は、除去する
                            strField = GetField(strField, 2, """")
                        End If
                    End If

                    strSetWhere = Trim(Str(lngIdx))

                    If strField <> "" Then

                        dRow.Cells(lngIdx).Value = strField

                        gcmd.Parameters.Clear()
                        strSQL = "UPDATE " & strTableName & " SET " & frmMain.dgView.Columns(lngIdx).HeaderText & " = '" & Replace(strField, "'", "''") & "' WHERE RecNo=2"
                        gcmd.CommandText = strSQL
                        '更新実行
                        sPos = gcmd.ExecuteNonQuery
                    Else
                        dRow.Cells(lngIdx).Value = strField

                        gcmd.Parameters.Clear()
                        strSQL = "UPDATE " & strTableName & " SET " & frmMain.dgView.Columns(lngIdx).HeaderText & " = ' ' WHERE RecNo=2"
                        gcmd.CommandText = strSQL
                        '更新実行
                        sPos = gcmd.ExecuteNonQuery

                    End If

                    lngIdx = lngIdx + 1
                    If lngIdx > 54 Then
                        'オブジェクト使用しない変数の除外（必要な時は数字を少なく）
                        Exit Do
                    End If

                Loop
            End If

            ' Copies cells of grid row 0, which hold the third line, into tblBukken. The UPDATE
            ' has no WHERE clause, so it changes every record. KanriNo comes from the strKanriNo
            ' argument, not from a grid cell.
            If frmMain.dgView.Rows.Count > 1 Then

                dRow = frmMain.dgView.Rows(0)
                '----------------
                '   案件台帳
                '----------------
                strTableName = "tblBukken"

                gcmd.Parameters.Clear()
                gcmd.CommandText = "UPDATE " & strTableName & " SET KanriNo  = '" & Replace(Trim(strKanriNo), "'", "''") & "'"

                '見積依頼先
                If Trim(frmMain.dgView.Item(1, 0).Value) <> "" Then
                    gcmd.CommandText &=
                                " ,MituClient  = '" & Replace(Trim(frmMain.dgView.Item(1, 0).Value), "'", "''") & "'"
                Else
                    gcmd.CommandText &=
                                " ,MituClient  = ' '"
                End If

                '支店
                If Trim(frmMain.dgView.Item(49, 0).Value) <> "" Then
                    ' Siten joins cell 49 and, when present, cell 2 with a space: North and Sales
                    ' give North Sales. When cell 49 is blank, a single space is stored even if
                    ' cell 2 has text.
                    strWork = Trim(frmMain.dgView.Item(49, 0).Value)
                    If Trim(frmMain.dgView.Item(2, 0).Value) <> "" Then
                        strWork = strWork & " " & Trim(frmMain.dgView.Item(2, 0).Value)
                    End If
                    gcmd.CommandText &=
                                " ,Siten  = '" & Replace(strWork, "'", "''") & "'"
                Else
                    gcmd.CommandText &=
                                " ,Siten  = ' '"
                End If

                ' Busyo is always set to a single space in this section.
                gcmd.CommandText &=
                                " ,Busyo  = ' '"

                '施主
                If Trim(frmMain.dgView.Item(9, 0).Value) <> "" Then
                    ' Sesyu comes from cell 9 here, whereas the first section took it from cell 10
                    ' of the first line.
                    gcmd.CommandText &=
                                " ,Sesyu  = '" & Replace(Trim(frmMain.dgView.Item(9, 0).Value), "'", "''") & "'"
                Else
                    gcmd.CommandText &=
                                " ,Sesyu  = ' '"
                End If

                '担当者
                If Trim(frmMain.dgView.Item(3, 0).Value) <> "" Then
                    gcmd.CommandText &=
                                " ,Tantou  = '" & Replace(Trim(frmMain.dgView.Item(3, 0).Value), "'", "''") & "'"
                Else
                    gcmd.CommandText &=
                                " ,Tantou  = ' '"
                End If

                '郵便番号（ハイフンは除去する）
                If Trim(frmMain.dgView.Item(14, 0).Value) <> "" Then
                    ' Only the first hyphen is removed. For 123-4567 the hyphen is at position 4,
                    ' so Mid(1,3) gives 123 and Mid from 5 gives 4567, joined as 1234567. A second
                    ' hyphen would remain.
                    strWork = Trim(frmMain.dgView.Item(14, 0).Value)
                    sHyphen = InStr(strWork, "-")
                    If sHyphen > 0 Then
                        strWork = Mid(strWork, 1, sHyphen - 1) & Mid(strWork, sHyphen + 1, Len(strWork))
                    End If
                    gcmd.CommandText &=
                                " ,Yuubin  = '" & Replace(strWork, "'", "''") & "'"
                Else
                    gcmd.CommandText &=
                                " ,Yuubin  = ' '"
                End If

                '住所
                If Trim(frmMain.dgView.Item(7, 0).Value) <> "" Then
                    gcmd.CommandText &=
                                " ,Address  = '" & Replace(Trim(frmMain.dgView.Item(7, 0).Value), "'", "''") & "'"
                Else
                    gcmd.CommandText &=
                                " ,Address  = ' '"
                End If

                '電話（長い場合は括弧の前まで、括弧がない場合は20バイトまで）
                If Trim(frmMain.dgView.Item(4, 0).Value) <> "" Then
                    ' When AnsiLenB reports more than 20, the number is cut before the first
                    ' half-width bracket found from index 2 onward, else before a full-width one,
                    ' else to 20 by AnsiLeftB. For 012-345-6789 (head office), 26 characters, the
                    ' bracket at index 13 leaves 012-345-6789 after Trim. A bracket at index 2 is
                    ' not used, because the position must exceed 2.
                    Dim strTel As String = Trim(frmMain.dgView.Item(4, 0).Value)
                    Dim sKakko As Short = 0
                    If AnsiLenB(strTel) > 20 Then
                        sKakko = strTel.IndexOf("(", 2)
                        If sKakko > 2 Then
                            strTel = strTel.Substring(0, sKakko)
                        Else
                            sKakko = strTel.IndexOf("（", 2)
                            If sKakko > 2 Then
                                strTel = strTel.Substring(0, sKakko)
                            Else
                                strTel = AnsiLeftB(strTel, 20)
                            End If
                        End If
                    End If
                    gcmd.CommandText &=
                                " ,Tel  = '" & Replace(Trim(strTel), "'", "''") & "'"
                Else
                    gcmd.CommandText &=
                                " ,Tel  = ' '"
                End If

                'FAX
                If Trim(frmMain.dgView.Item(5, 0).Value) <> "" Then
                    ' Fax comes from cell 5, and a blank cell is stored as a single space.
                    gcmd.CommandText &=
                                " ,Fax  = '" & Replace(Trim(frmMain.dgView.Item(5, 0).Value), "'", "''") & "'"
                Else
                    gcmd.CommandText &=
                                " ,Fax  = ' '"
                End If

                sPos = gcmd.ExecuteNonQuery

                '---------------------------------------------
                '注記マスター（１行につき３レコード）
                '---------------------------------------------
                intRow = 0
                ' Each grid row fills three tblNots03 records: row 0 gives RecNo 1 to 3 and row 1
                ' gives RecNo 4 to 6, from 3*intRow+1, +2 and +3. The table is not emptied here,
                ' so existing records are updated in place and missing ones are inserted first.
                strTableName = "tblNots03"
                For intRow = 0 To 1
                    ' Grid row 1 exists only when the fourth holder was filled. Without it, the
                    ' loop stops after row 0.
                    If intRow = 1 And strRead04 = "" Then
                        Exit For
                    End If

                    dRow = frmMain.dgView.Rows(intRow)

                    '１件目
                    intRecNo = 3 * intRow + 1
                    ' HasRows decides whether the record must be inserted before the UPDATE, which
                    ' ends with WHERE RecNo set to that number.
                    gcmd.CommandText = "select * from " & strTableName & " WHERE RecNo=" & intRecNo
                    gdbRD = gcmd.ExecuteReader()
                    rd = gdbRD.HasRows
                    gdbRD.Close()
                    If rd = False Then
                        gcmd.Parameters.Clear()
                        gcmd.CommandText = "INSERT INTO " & strTableName & " (RecNo) VALUES (" & intRecNo & ")"
                        gcmd.ExecuteNonQuery()
                    End If

                    gcmd.Parameters.Clear()
                    ' SET RecNo to its own value only opens the clause list for the comma-led
                    ' assignments that follow.
                    gcmd.CommandText = "UPDATE " & strTableName & " SET RecNo=" & intRecNo

                    '取引先名（社名）
                    strWork = Trim(frmMain.dgView.Item(1, intRow).Value)
                    ' The Aite_New text starts with cell 1 and adds cells 49 and 2, each after a
                    ' space and only when non-blank. Aite is the same text cut to 50 by AnsiLeftB.
                    If Trim(frmMain.dgView.Item(49, intRow).Value) <> "" Then
                        strWork = strWork & " " & Trim(frmMain.dgView.Item(49, intRow).Value)
                    End If
                    If Trim(frmMain.dgView.Item(2, intRow).Value) <> "" Then
                        strWork = strWork & " " & Trim(frmMain.dgView.Item(2, intRow).Value)
                    End If
                    If Trim(strWork) <> "" Then
                        gcmd.CommandText &=
                                " ,Aite  = '" & Replace(AnsiLeftB(strWork, 50), "'", "''") & "'"
                        gcmd.CommandText &=
                                " ,Aite_New  = '" & Replace(Trim(strWork), "'", "''") & "'"
                    Else
                        gcmd.CommandText &=
                                " ,Aite  = ' '"
                        gcmd.CommandText &=
                                " ,Aite_New  = ' '"
                    End If

                    '担当者
                    If Trim(frmMain.dgView.Item(3, intRow).Value) <> "" Then
                        ' Cells 3, 7, 4 and 5 fill Tan, Adress, Tel and Fax, and each blank cell
                        ' becomes a single space.
                        gcmd.CommandText &=
                                " ,Tan  = '" & Replace(Trim(frmMain.dgView.Item(3, intRow).Value), "'", "''") & "'"
                    Else
                        gcmd.CommandText &=
                                " ,Tan  = ' '"
                    End If

                    '住所
                    If Trim(frmMain.dgView.Item(7, intRow).Value) <> "" Then
                        gcmd.CommandText &=
                                " ,Adress  = '" & Replace(Trim(frmMain.dgView.Item(7, intRow).Value), "'", "''") & "'"
                    Else
                        gcmd.CommandText &=
                                " ,Adress  = ' '"
                    End If

                    '電話
                    If Trim(frmMain.dgView.Item(4, intRow).Value) <> "" Then
                        gcmd.CommandText &=
                                " ,Tel  = '" & Replace(Trim(frmMain.dgView.Item(4, intRow).Value), "'", "''") & "'"
                    Else
                        gcmd.CommandText &=
                                " ,Tel  = ' '"
                    End If

                    'FAX
                    If Trim(frmMain.dgView.Item(5, intRow).Value) <> "" Then
                        gcmd.CommandText &=
                                " ,Fax  = '" & Replace(Trim(frmMain.dgView.Item(5, intRow).Value), "'", "''") & "'"
                    Else
                        gcmd.CommandText &=
                                " ,Fax  = ' '"
                    End If

                    '部課
                    If Trim(frmMain.dgView.Item(2, intRow).Value) <> "" Then
                        ' Buka repeats cell 2, which is also the last part of the Aite text.
                        gcmd.CommandText &=
                                " ,Buka  = '" & Replace(Trim(frmMain.dgView.Item(2, intRow).Value), "'", "''") & "'"
                    Else
                        gcmd.CommandText &=
                                " ,Buka  = ' '"
                    End If

                    ' The WHERE clause ties the statement to this record's number, which leaves
                    ' the other records of the group untouched.
                    gcmd.CommandText &=
                                " WHERE RecNo=" & intRecNo

                    sPos = gcmd.ExecuteNonQuery

                    '２件目
                    If Trim(frmMain.dgView.Item(17, intRow).Value) <> "" Then
                        ' The second record is written only when cell 17 is non-empty. Its cells
                        ' sit 16 columns after the first record's: 17, 18, 19, 20, 21 and 23
                        ' replace 1, 2, 3, 4, 5 and 7, and the joined middle part moves from cell
                        ' 49 to cell 51.
                        intRecNo = 3 * intRow + 2
                        gcmd.CommandText = "select * from " & strTableName & " WHERE RecNo=" & intRecNo
                        gdbRD = gcmd.ExecuteReader()
                        rd = gdbRD.HasRows
                        gdbRD.Close()
                        If rd = False Then
                            gcmd.Parameters.Clear()
                            gcmd.CommandText = "INSERT INTO " & strTableName & " (RecNo) VALUES (" & intRecNo & ")"
                            gcmd.ExecuteNonQuery()
                        End If

                        gcmd.Parameters.Clear()
                        gcmd.CommandText = "UPDATE " & strTableName & " SET RecNo=" & intRecNo

                        '取引先名（社名）
                        strWork = Trim(frmMain.dgView.Item(17, intRow).Value)
                        ' As in the first record, cells 51 and 18 are appended with a space only
                        ' when non-blank.
                        If Trim(frmMain.dgView.Item(51, intRow).Value) <> "" Then
                            strWork = strWork & " " & Trim(frmMain.dgView.Item(51, intRow).Value)
                        End If
                        If Trim(frmMain.dgView.Item(18, intRow).Value) <> "" Then
                            strWork = strWork & " " & Trim(frmMain.dgView.Item(18, intRow).Value)
                        End If
                        If Trim(strWork) <> "" Then
                            gcmd.CommandText &=
                                " ,Aite  = '" & Replace(AnsiLeftB(strWork, 50), "'", "''") & "'"
                            gcmd.CommandText &=
                                " ,Aite_New  = '" & Replace(Trim(strWork), "'", "''") & "'"
                        Else
                            gcmd.CommandText &=
                                " ,Aite  = ' '"
                            gcmd.CommandText &=
                                " ,Aite_New  = ' '"
                        End If

                        '担当者
                        If Trim(frmMain.dgView.Item(19, intRow).Value) <> "" Then
                            gcmd.CommandText &=
                                " ,Tan  = '" & Replace(Trim(frmMain.dgView.Item(19, intRow).Value), "'", "''") & "'"
                        Else
                            gcmd.CommandText &=
                                " ,Tan  = ' '"
                        End If

                        '住所
                        If Trim(frmMain.dgView.Item(23, intRow).Value) <> "" Then
                            gcmd.CommandText &=
                                " ,Adress  = '" & Replace(Trim(frmMain.dgView.Item(23, intRow).Value), "'", "''") & "'"
                        Else
                            gcmd.CommandText &=
                                " ,Adress  = ' '"
                        End If

                        '電話
                        If Trim(frmMain.dgView.Item(20, intRow).Value) <> "" Then
                            gcmd.CommandText &=
                                " ,Tel  = '" & Replace(Trim(frmMain.dgView.Item(20, intRow).Value), "'", "''") & "'"
                        Else
                            gcmd.CommandText &=
                                " ,Tel  = ' '"
                        End If

                        'FAX
                        If Trim(frmMain.dgView.Item(21, intRow).Value) <> "" Then
                            gcmd.CommandText &=
                                " ,Fax  = '" & Replace(Trim(frmMain.dgView.Item(21, intRow).Value), "'", "''") & "'"
                        Else
                            gcmd.CommandText &=
                                " ,Fax  = ' '"
                        End If

                        '部課
                        If Trim(frmMain.dgView.Item(18, intRow).Value) <> "" Then
                            gcmd.CommandText &=
                                " ,Buka  = '" & Replace(Trim(frmMain.dgView.Item(18, intRow).Value), "'", "''") & "'"
                        Else
                            gcmd.CommandText &=
                                " ,Buka  = ' '"
                        End If

                        gcmd.CommandText &=
                                " WHERE RecNo=" & intRecNo

                        ' Runs the second record's UPDATE. A skipped record keeps whatever the
                        ' table already held for that RecNo.
                        sPos = gcmd.ExecuteNonQuery
                    End If

                    '３件目
                    If Trim(frmMain.dgView.Item(33, intRow).Value) <> "" Then
                        ' The third record is written only when cell 33 is non-empty. It uses
                        ' cells a further 16 columns on (33 to 39), with middle part 53.
                        intRecNo = 3 * intRow + 3
                        gcmd.CommandText = "select * from " & strTableName & " WHERE RecNo=" & intRecNo
                        gdbRD = gcmd.ExecuteReader()
                        rd = gdbRD.HasRows
                        gdbRD.Close()
                        If rd = False Then
                            gcmd.Parameters.Clear()
                            gcmd.CommandText = "INSERT INTO " & strTableName & " (RecNo) VALUES (" & intRecNo & ")"
                            gcmd.ExecuteNonQuery()
                        End If

                        gcmd.Parameters.Clear()
                        gcmd.CommandText = "UPDATE " & strTableName & " SET RecNo=" & intRecNo

                        '取引先名（社名）
                        strWork = Trim(frmMain.dgView.Item(33, intRow).Value)
                        If Trim(frmMain.dgView.Item(53, intRow).Value) <> "" Then
                            strWork = strWork & " " & Trim(frmMain.dgView.Item(53, intRow).Value)
                        End If
                        If Trim(frmMain.dgView.Item(34, intRow).Value) <> "" Then
                            strWork = strWork & " " & Trim(frmMain.dgView.Item(34, intRow).Value)
                        End If
                        If Trim(strWork) <> "" Then
                            gcmd.CommandText &=
                                " ,Aite  = '" & Replace(AnsiLeftB(strWork, 50), "'", "''") & "'"
                            gcmd.CommandText &=
                                " ,Aite_New  = '" & Replace(Trim(strWork), "'", "''") & "'"
                        Else
                            gcmd.CommandText &=
                                " ,Aite  = ' '"
                            gcmd.CommandText &=
                                " ,Aite_New  = ' '"
                        End If

                        '担当者
                        If Trim(frmMain.dgView.Item(35, intRow).Value) <> "" Then
                            gcmd.CommandText &=
                                " ,Tan  = '" & Replace(Trim(frmMain.dgView.Item(35, intRow).Value), "'", "''") & "'"
                        Else
                            gcmd.CommandText &=
                                " ,Tan  = ' '"
                        End If

                        '住所
                        If Trim(frmMain.dgView.Item(39, intRow).Value) <> "" Then
                            gcmd.CommandText &=
                                " ,Adress  = '" & Replace(Trim(frmMain.dgView.Item(39, intRow).Value), "'", "''") & "'"
                        Else
                            gcmd.CommandText &=
                                " ,Adress  = ' '"
                        End If

                        '電話
                        If Trim(frmMain.dgView.Item(36, intRow).Value) <> "" Then
                            gcmd.CommandText &=
                                " ,Tel  = '" & Replace(Trim(frmMain.dgView.Item(36, intRow).Value), "'", "''") & "'"
                        Else
                            gcmd.CommandText &=
                                " ,Tel  = ' '"
                        End If

                        'FAX
                        If Trim(frmMain.dgView.Item(37, intRow).Value) <> "" Then
                            gcmd.CommandText &=
                                " ,Fax  = '" & Replace(Trim(frmMain.dgView.Item(37, intRow).Value), "'", "''") & "'"
                        Else
                            gcmd.CommandText &=
                                " ,Fax  = ' '"
                        End If

                        '部課
                        If Trim(frmMain.dgView.Item(34, intRow).Value) <> "" Then
                            gcmd.CommandText &=
                                " ,Buka  = '" & Replace(Trim(frmMain.dgView.Item(34, intRow).Value), "'", "''") & "'"
                        Else
                            gcmd.CommandText &=
                                " ,Buka  = ' '"
                        End If

                        ' Limits the third record's UPDATE to RecNo 3*intRow+3, which is 3 for
                        ' grid row 0 and 6 for grid row 1.
                        gcmd.CommandText &=
                                " WHERE RecNo=" & intRecNo

                        sPos = gcmd.ExecuteNonQuery
                    End If
                Next
            End If
        End If

        '------------------------------------------------------------------------------------
        '   第８注記項目
        '------------------------------------------------------------------------------------
        If strRead08 = "" Then
            ' A missing eighth-section line is replaced by a single space, so the test below
            ' always passes and tblNots08 is always rebuilt.
            strRead08 = " "
        End If

        If strRead08 <> "" Then

            ' tblNots08 is rebuilt the same way as the other tables: columns come from its field
            ' names, then its records are deleted and one RecNo 1 record is inserted.
            strTableName = "tblNots08"

            '読込む列数が多いため【読込列数(第４注記項目の場合75列)】
            gcmd.CommandText = "select * from " & strTableName
            '２．データリーダーオブジェクトの生成
            '*********************************************************************************************
            'ここで、「System.InvalidOperationException」エラーが発生する場合は、その原因として
            '注記データが出力された「図面番号.csv」ができていないことがあげられます。
            '「図面番号.csv」が出力されていない場合は、当アプリケーションで注記データを書込むことが
            'できませんので出力した状態のものと差替えてください。
            '*********************************************************************************************
            gdbRD = gcmd.ExecuteReader()

            'データグリッドクリア
            frmMain.dgView.ColumnCount = 0
            Call frmMain.dgView.Rows.Clear()

            For RecCnt = 0 To gdbRD.FieldCount - 1
                frmMain.dgView.Columns.Add("Column" & RecCnt + 1, gdbRD.GetName(RecCnt))
            Next

            gdbRD.Close()


            'テーブルデータの全削除
            gcmd.Parameters.Clear()
            gcmd.CommandText = "DELETE FROM " & strTableName
            gcmd.ExecuteNonQuery()

            gcmd.Parameters.Clear()
            gcmd.CommandText = "INSERT INTO " & strTableName & " (RecNo) VALUES (1)"
            gcmd.ExecuteNonQuery()


            ' A grid row is added so that dRow has a row to hold the value.
            frmMain.dgView.Rows.Add()
            '*********************************************************************
            'ここの【dRow(行)】に読込んだデータを設定します。
            '*********************************************************************
            dRow = frmMain.dgView.Rows(0)


            'フィールドの列数を取得し、マルチセレクトの配列数と一致した分のフィールドデータを取得し
            'データグリッドの列に設定し
            'データの更新でデータグリッドの列をキーに【テーブル.フィールド】に更新をかけます
            '例） dgView.Columns[1].HeaderText = tblNots8.Field01  
            '            UPDTE tblNots8 SET & dgView.Columns[1].HeaderText & '9'
            lngIdx = 1
            ' Only value 1 is handled, because the loop exits as soon as lngIdx passes 1; the rest
            ' of the line reaches neither the table nor the grid. A blank value 1 is written as a
            ' single space.
            Do

                strField = GetField(strRead08, lngIdx, ",")

                If strField <> "" Then
                    If strField.Substring(0, 1) = """" Then
                        '頭とケツに[ " ]がある場合は、除去する
                        strField = GetField(strField, 2, """")
                    End If
                End If

                strSetWhere = Trim(Str(lngIdx))

                If strField <> "" Then

                    dRow.Cells(lngIdx).Value = strField

                    gcmd.Parameters.Clear()
                    strSQL = "UPDATE " & strTableName & " SET " & frmMain.dgView.Columns(lngIdx).HeaderText & " = '" & Replace(strField, "'", "''") & "' WHERE RecNo=1"
                    gcmd.CommandText = strSQL
                    '更新実行
                    sPos = gcmd.ExecuteNonQuery
                Else
                    dRow.Cells(lngIdx).Value = strField

                    gcmd.CommandText = "UPDATE " & strTableName & " SET " & frmMain.dgView.Columns(lngIdx).HeaderText & " = ' ' WHERE RecNo=1"
                    '更新実行
                    sPos = gcmd.ExecuteNonQuery

                End If

                lngIdx = lngIdx + 1
                If lngIdx > 1 Then
                    Exit Do
                End If
            Loop
        End If

        Finally
        ' Runs after success or after any exception above. It closes a reader left open by a
        ' failed statement, then the connection.
        If gdbRD IsNot Nothing AndAlso Not gdbRD.IsClosed Then
            gdbRD.Close()
        End If
        gcnDatabase.Close()

        ' When the open data source is the target one, the folder's last-write time is set back to
        ' gdtKenFolderUpdate, so the writes above leave that time as it was. Errors during this
        ' reset are ignored.
        If gstrTargetKenDataSource = gcnDatabase.DataSource Then
            'ローカルドライブの場合のみ（それ以外はしない）
            Try
                System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
            Catch
                '本文処理が終わった時点でエラー解除
            End Try
        End If
        End Try

    End Sub

End Module
