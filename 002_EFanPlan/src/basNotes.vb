' Imports a CSV file of project data into the project database. GetNots first reads the file line
' by line to see which lines hold data. It then loads the whole file into the hidden
' frmMain.flexNotes grid and copies grid rows 0, 1, 2, 4 and 7 field by field into tblNots01,
' tblNots02, tblNots022 and tblNots08. frmMain.dgView serves as a scratch table whose columns take
' each target table's field names, so grid column j-1 lands in field j, and later steps read the
' copies back by index. From those copies it derives tblBukken, tblNots03 and tblBukken3 values,
' then closes the shared gcnDatabase connection.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Text
Imports EFanPlan.basCommon

Partial Module basNotes

    ''' <summary>
    ''' strKanriNo replaces the file's first field in tblNots01 and supplies tblBukken.KanriNo, but
    ''' the database opened below is chosen by L_W.KanriNo and gIni.strWorkFolder, not by this
    ''' argument. intUTF8 picks the reading encoding and is saved in tblBukken3.CSV_UTF8 at the end.
    ''' The shared objects gcmd, gdbRD and gcnDatabase are reused throughout, so each reader is
    ''' closed before the next command runs.
    ''' </summary>
    Public Sub GetNots(ByRef strFileName As String, ByRef strKanriNo As String, Optional ByVal intUTF8 As Short = 0)
        Dim strADOCommand As String
        Dim strRecord As String
        Dim intFileNo As Short
        ' strRecord1 to strRecord5 receive the lines chosen by the scan below. Only strRecord3,
        ' strRecord4 and strRecord5 are tested later, to decide whether tblNots022's rows and
        ' tblNots08 are written.
        Dim strRecord1 As String
        Dim strRecord2 As String
        Dim strRecord3 As String
        Dim strRecord4 As String
        Dim strRecord5 As String
        ' After either scan loop, intLine holds the file's total line count, blank lines included.
        ' The copy loops for tblNots01 and tblNots02 test it for the two-line case.
        Dim intLine As Short
        Dim row As DataGridViewRow
        Dim i As Short
        Dim j As Short
        Dim strName As String
        Dim strSQL_Table As String
        Dim k As Integer
        Dim inta As Integer
        Dim strAite As String
        Dim strLength As Short
        Dim strData As String
        Dim booData As Boolean
        Dim intCSV As Short
        Dim intRow As Short
        Dim strCmp As String
        Dim varData As Object

        ' A path that is empty or holds only spaces makes the call return before any file or
        ' database is touched.
        If Trim(strFileName) = "" Then
            Exit Sub
        End If

        ' A value of 0 reads the file as Shift_JIS (the Notes export) and 1 as UTF-8. Any other
        ' value skips both the line scan and LoadGrid, so the grid stays empty and every slot
        ' stays empty.
        Select Case intUTF8
            Case 0
                ' FreeFile supplies an unused file number for the FileOpen and LineInput calls.
                intFileNo = FreeFile()
                ' LockReadWrite keeps other processes out of the file while it is scanned. The
                ' file is closed again before LoadGrid opens it.
                FileOpen(intFileNo, strFileName, OpenMode.Input, OpenAccess.Read, OpenShare.LockReadWrite)

                strRecord = ""
                strRecord1 = ""
                strRecord2 = ""
                strRecord3 = ""
                strRecord4 = ""
                strRecord5 = ""

                intLine = 0
                Do While Not EOF(intFileNo)
                    strRecord = LineInput(intFileNo)
                    If strRecord1 = "" Then
                        strRecord1 = strRecord
                    Else
                        If strRecord2 = "" Then
                            strRecord2 = strRecord
                        Else
                            If strRecord3 = "" Then
                                strRecord3 = strRecord
                            Else
                                If strRecord4 = "" Then
                                    If intLine = 3 Then
                                    Else
                                        strRecord4 = strRecord
                                    End If
                                Else
                                    If strRecord5 = "" Then
                                        If intLine = 5 Then
                                        Else
                                            If intLine = 6 Then
                                            Else
                                                strRecord5 = strRecord
                                            End If
                                        End If
                                    Else
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' intLine is raised after the slot tests, so the checks for 3, 5 and 6 see the
                    ' zero-based index of the line just read.
                    intLine = intLine + 1
                Loop
                FileClose(intFileNo)

            Case 1
                intLine = 0
                strName = strFileName
                strRecord1 = ""
                strRecord2 = ""
                strRecord3 = ""
                strRecord4 = ""
                strRecord5 = ""

                ' The ADODB.Stream is late-bound through COM, which Option Strict Off allows.
                ' ReadText(-2) returns one line per call, so this branch fills the slots by the
                ' same rule as the Shift_JIS loop.
                varData = CreateObject("ADODB.Stream")
                varData.Charset = "UTF-8"
                varData.Open()
                varData.LoadFromFile(strName)

                Do Until varData.EOS
                    strRecord = varData.ReadText(-2)
                    If strRecord1 = "" Then
                        strRecord1 = strRecord
                    Else
                        If strRecord2 = "" Then
                            strRecord2 = strRecord
                        Else
                            If strRecord3 = "" Then
                                strRecord3 = strRecord
                            Else
                                If strRecord4 = "" Then
                                    If intLine = 3 Then
                                    Else
                                        strRecord4 = strRecord
                                    End If
                                Else
                                    If strRecord5 = "" Then
                                        If intLine = 5 Then
                                        Else
                                            If intLine = 6 Then
                                            Else
                                                strRecord5 = strRecord
                                            End If
                                        End If
                                    Else
                                    End If
                                End If
                            End If
                        End If
                    End If

                    intLine = intLine + 1
                Loop
                varData.Close()
                varData = Nothing

        End Select

        intRow = 0
        intCSV = 0

        ' The grid is cut to one fixed header row and no fixed columns, so LoadGrid with
        ' IncludeFixedCells puts the file's first line in row 0 and the following lines in rows
        ' below it. It stays hidden while it is filled.
        With frmMain.flexNotes
            .Visible = False
            .Rows.Count = 1
            .Cols.Count = 1
            .Rows.Fixed = 1
            .Cols.Fixed = 0
        End With

        ' The encoding here must match the one used by the scan above, so that slot contents and
        ' grid cells come from the same decoding.
        Select Case intUTF8
            Case 0
                frmMain.flexNotes.LoadGrid(strFileName, C1.Win.C1FlexGrid.FileFormatEnum.TextComma, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells, System.Text.Encoding.GetEncoding("Shift_JIS"))
            Case 1
                frmMain.flexNotes.LoadGrid(strFileName, C1.Win.C1FlexGrid.FileFormatEnum.TextComma, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells, System.Text.Encoding.UTF8)

        End Select

        ' The open database is picked from L_W.KanriNo and the work folder, independent of the
        ' strKanriNo argument.
        OpenKenDB(L_W.KanriNo, gIni.strWorkFolder)

        ' When Open_Check fails, the connection is closed if open. For the target database, the
        ' folder's last write time is set back to gdtKenFolderUpdate, the same cleanup done at the
        ' end, and the method returns before any table is read or changed.
        If Open_Check() = False Then
            If gcnDatabase.State = ConnectionState.Open Then
                gcnDatabase.Close()
                If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                    ' A failure to set the folder time is ignored, and On Error GoTo 0 restores
                    ' normal error raising straight after.
                    On Error Resume Next
                    Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                    On Error GoTo 0
                End If
            End If
            Exit Sub
        End If

        Call ChkDBTable_Notes()

        strSQL_Table = "tblNots01"

        ' The query is run only to learn the field names. Each field becomes a dgView column whose
        ' HeaderText is the field name, so the UPDATEs below name a field by column index j.
        gcmd.CommandText = "select * from " & strSQL_Table
        gdbRD = gcmd.ExecuteReader
        ' Setting ColumnCount to 0 drops the previous table's columns, so column indexes match
        ' this table's fields.
        frmMain.dgView.ColumnCount = 0
        frmMain.dgView.Rows.Clear()

        ' 列数分ループ
        For k = 0 To gdbRD.FieldCount - 1
            ' 列（ヘッダー）追加
            frmMain.dgView.Columns.Add("Column" & k + 1, gdbRD.GetName(k))
        Next

        gdbRD.Close()

        gcmd.Parameters.Clear()
        ' Emptying the table and inserting RecNo 1 leaves exactly one row, which is why the
        ' UPDATEs in the loop below need no WHERE clause.
        gcmd.CommandText = "DELETE FROM " & strSQL_Table
        gcmd.ExecuteNonQuery()

        gcmd.Parameters.Clear()
        strADOCommand = "INSERT INTO " & strSQL_Table & " (RecNo) VALUES (1)"
        gcmd.CommandText = strADOCommand
        inta = gcmd.ExecuteNonQuery()

        ' dgView row 0 mirrors that single table row. Its cells are read back by index later to
        ' build tblBukken and tblNots03.
        frmMain.dgView.Rows.Add()
        row = frmMain.dgView.Rows(0)

        j = 1
        intRow = 0
        intCSV = 0

        ' Walks grid row 0, the file's first line. CSV column j-1 is written to table field j, so
        ' field 0 is never set by this loop. Empty cells are skipped and keep what the INSERT
        ' left. A Nothing cell also counts as empty, because VB compares Nothing equal to an empty
        ' string.
        Do
            intCSV = j - 1
            strData = frmMain.flexNotes.Item(intRow, intCSV)
            If strData <> "" Then
                Dim _strFrom As String
                _strFrom = ""
                ' Every occurrence of lowercase true or false inside the text is replaced, not
                ' only whole values. For example, "untrue" would become "un1", and "True" is left
                ' as is.
                _strFrom = strData.Replace("true", "1")
                strData = _strFrom
                _strFrom = strData.Replace("false", "0")
                strData = _strFrom

            End If
            strCmp = Trim(Str(j))
            If strData <> "" Then
                ' Field 1 receives strKanriNo instead of the file's first value, and only when
                ' that first value is non-empty.
                If j = 1 Then
                    row.Cells(j).Value = strKanriNo
                    gcmd.Parameters.Clear()
                    ' Single quotes are doubled so the value can sit inside a SQL string literal.
                    ' The same escaping is used for every text value in this method.
                    strADOCommand = "UPDATE " & strSQL_Table & " SET " & frmMain.dgView.Columns(j).HeaderText & " = '" & Replace(strKanriNo, "'", "''") & "'"
                    gcmd.CommandText = strADOCommand
                    gcmd.ExecuteNonQuery()
                Else
                    ' The dgView cell gets the same converted text that goes to the database, so
                    ' later reads by index see the imported values.
                    row.Cells(j).Value = strData
                    gcmd.Parameters.Clear()
                    strADOCommand = "UPDATE " & strSQL_Table & " SET " & frmMain.dgView.Columns(j).HeaderText & " = '" & Replace(strData, "'", "''") & "'"
                    gcmd.CommandText = strADOCommand
                    gcmd.ExecuteNonQuery()
                End If
            End If
            j = j + 1
            ' The limit depends on the file's line count. A file of exactly two lines copies
            ' fields 1 to 67 (CSV columns 0 to 66); any other count copies fields 1 to 76.
            If intLine = 2 Then
                If j > 67 Then
                    Exit Do
                End If
            Else
                If j > 76 Then
                    Exit Do
                End If
            End If
        Loop

        ' The derived tblBukken and tblNots03 values are written only while dgView reports more
        ' than one row, the row added above included.
        If frmMain.dgView.Rows.Count > 1 Then

            row = frmMain.dgView.Rows(0)

            ' テーブル名
            strSQL_Table = "tblBukken"

            gcmd.CommandText = "select * from tblBukken"
            gdbRD = gcmd.ExecuteReader
            ' tblBukken is reset to a RecNo 1 row only when it has no rows. Otherwise its existing
            ' rows keep every column this UPDATE does not set.
            booData = gdbRD.HasRows
            gdbRD.Close()

            If Not booData Then
                gcmd.Parameters.Clear()
                gcmd.CommandText = "DELETE FROM " & strSQL_Table
                gcmd.ExecuteNonQuery()

                gcmd.Parameters.Clear()
                strADOCommand = "INSERT INTO " & strSQL_Table & " (RecNo) VALUES (1)"
                gcmd.CommandText = strADOCommand
                gcmd.ExecuteNonQuery()
            End If

            gcmd.Parameters.Clear()

            ' The UPDATE has no WHERE clause, so it changes every tblBukken row. When field 1 is
            ' blank, the no-op KanriNo = KanriNo still opens the SET list, so each later part can
            ' start with a comma.
            If Trim(frmMain.dgView.Item(1, 0).Value) <> "" Then
                gcmd.CommandText = "UPDATE " & strSQL_Table & " SET " _
                    & "KanriNo  = '" & Replace(Trim(frmMain.dgView.Item(1, 0).Value), "'", "''") & "'"
            Else
                gcmd.CommandText = "UPDATE " & strSQL_Table & " SET KanriNo = KanriNo"
            End If

            ' Field 58 is cut before the first half-width opening parenthesis found from index 2
            ' on, or failing that a full-width one, but only when it sits past index 2. Otherwise
            ' the whole value goes through AnsiLeftB with 20. For "ABCD(X)" the parenthesis is at
            ' 4, giving "ABCD"; for "AB(X)" it is at 2, so the value falls through to AnsiLeftB.
            ' Values of two characters or fewer skip the search.
            If Trim(frmMain.dgView.Item(58, 0).Value) <> "" Then
                '人名
                strAite = Trim(frmMain.dgView.Item(58, 0).Value)
                strLength = 0
                strLength = If(strAite.Length > 2, strAite.IndexOf("(", 2), -1)
                If strLength > 2 Then
                    strAite = strAite.Substring(0, strLength)
                Else
                    strLength = If(strAite.Length > 2, strAite.IndexOf("（", 2), -1)
                    If strLength > 2 Then
                        strAite = strAite.Substring(0, strLength)
                    Else
                        strAite = AnsiLeftB(strAite, 20)
                    End If
                End If

                gcmd.CommandText = gcmd.CommandText & " ,Person  = '" & Replace(Trim(strAite), "'", "''") & "'"
            Else
                ' A blank field stores a single space rather than an empty string, as do the other
                ' blank text fields in this method.
                gcmd.CommandText = gcmd.CommandText & " ,Person  = ' '"
            End If

            If Trim(frmMain.dgView.Item(29, 0).Value) <> "" Then
                '案件名
                gcmd.CommandText = gcmd.CommandText & " ,Kenmei  = '" & Replace(RTrim(frmMain.dgView.Item(29, 0).Value), "'", "''") & "'"
            Else
                gcmd.CommandText = gcmd.CommandText & " ,Kenmei  = ' '"
            End If

            ' LocationCodeNew and FireAreaCode get 9 on each import that reaches this point, as do
            ' KenzaiCode with 1 and HiLoCode with 9 below.
            gcmd.CommandText = gcmd.CommandText & " ,LocationCodeNew=9"
            gcmd.CommandText = gcmd.CommandText & " ,FireAreaCode=9"

            ' PowerSourceCode is set only for the exact texts 50Hz or 60Hz. Any other value leaves
            ' the column as it was.
            If Trim(frmMain.dgView.Item(31, 0).Value) = "50Hz" Then
                gcmd.CommandText = gcmd.CommandText & " ,PowerSourceCode = 0"
            ElseIf Trim(frmMain.dgView.Item(31, 0).Value) = "60Hz" Then
                gcmd.CommandText = gcmd.CommandText & " ,PowerSourceCode = 1"
            End If
            ' The match is exact, including the full-width ｈ. 0.3 maps to 0, 0.5 to 1 and 0.7 to
            ' 2, and anything else, blank included, also maps to 1.
            Select Case Trim(frmMain.dgView.Item(43, 0).Value)
                Case "0.3回/ｈ"
                    gcmd.CommandText = gcmd.CommandText & " ,VentilationCountCode = 0"
                Case "0.5回/ｈ"
                    gcmd.CommandText = gcmd.CommandText & " ,VentilationCountCode = 1"
                Case "0.7回/ｈ"
                    gcmd.CommandText = gcmd.CommandText & " ,VentilationCountCode = 2"
                Case Else
                    gcmd.CommandText = gcmd.CommandText & " ,VentilationCountCode = 1"
            End Select

            ' Areas are appended unquoted, as numeric literals built by CSngSafty. Field 34 feeds
            ' the basement area, and fields 35 to 37 the first to third floors.
            gcmd.CommandText = gcmd.CommandText _
                  & " ,Area1F = " & CSngSafty(frmMain.dgView.Item(35, 0).Value) _
                    & " ,Area2F = " & CSngSafty(frmMain.dgView.Item(36, 0).Value) _
                    & " ,Area3F = " & CSngSafty(frmMain.dgView.Item(37, 0).Value) _
                    & " ,AreaB1F = " & CSngSafty(frmMain.dgView.Item(34, 0).Value)

            gcmd.CommandText = gcmd.CommandText & " ,KenzaiCode = 1"

            If Trim(frmMain.dgView.Item(10, 0).Value) <> "" Then
                '施主
                gcmd.CommandText = gcmd.CommandText & " ,Sesyu  = '" & Replace(Trim(frmMain.dgView.Item(10, 0).Value), "'", "''") & "'"
            Else
                gcmd.CommandText = gcmd.CommandText & " ,Sesyu  = ' '"
            End If

            gcmd.CommandText = gcmd.CommandText & " ,HiLoCode = 9"
            inta = gcmd.ExecuteNonQuery()

            ' tblNots03 is emptied and rebuilt with RecNo 1 holding the contact from tblNots01's
            ' fields 2 to 8. The tblNots022 step further down can overwrite that row and add more.
            strSQL_Table = "tblNots03"

            gcmd.Parameters.Clear()
            gcmd.CommandText = "DELETE FROM " & strSQL_Table
            gcmd.ExecuteNonQuery()

            gcmd.Parameters.Clear()
            strADOCommand = "INSERT INTO " & strSQL_Table & " (RecNo) VALUES (1)"
            gcmd.CommandText = strADOCommand
            inta = gcmd.ExecuteNonQuery()

            gcmd.Parameters.Clear()
            ' SET RecNo=1 changes nothing but opens the SET list, so each field below can start
            ' with a comma.
            gcmd.CommandText = "UPDATE " & strSQL_Table & " SET RecNo=1 "

            If Trim(frmMain.dgView.Item(2, 0).Value) <> "" Then
                '相手名
                gcmd.CommandText = gcmd.CommandText & " ,Aite  = '" & Replace(AnsiLeftB(frmMain.dgView.Item(2, 0).Value, 50), "'", "''") & "'"
                gcmd.CommandText = gcmd.CommandText & " ,Aite_New  = '" & Replace(Trim(frmMain.dgView.Item(2, 0).Value), "'", "''") & "'"
            Else
                gcmd.CommandText = gcmd.CommandText & " ,Aite  = ' '"
                gcmd.CommandText = gcmd.CommandText & " ,Aite_New  = ' '"
            End If
            If Trim(frmMain.dgView.Item(4, 0).Value) <> "" Then
                '担当者名
                gcmd.CommandText = gcmd.CommandText & " ,Tan  = '" & Replace(Trim(frmMain.dgView.Item(4, 0).Value), "'", "''") & "'"
            Else
                gcmd.CommandText = gcmd.CommandText & " ,Tan  = ' '"
            End If
            If Trim(frmMain.dgView.Item(8, 0).Value) <> "" Then
                '住所
                gcmd.CommandText = gcmd.CommandText & " ,Adress  = '" & Replace(Trim(frmMain.dgView.Item(8, 0).Value), "'", "''") & "'"
            Else
                gcmd.CommandText = gcmd.CommandText & " ,Adress  = ' '"
            End If
            If Trim(frmMain.dgView.Item(5, 0).Value) <> "" Then
                'Tel
                gcmd.CommandText = gcmd.CommandText & " ,Tel  = '" & Replace(Trim(frmMain.dgView.Item(5, 0).Value), "'", "''") & "'"
            Else
                gcmd.CommandText = gcmd.CommandText & " ,Tel  = ' '"
            End If
            If Trim(frmMain.dgView.Item(6, 0).Value) <> "" Then
                'Fax
                gcmd.CommandText = gcmd.CommandText & " ,Fax  = '" & Replace(Trim(frmMain.dgView.Item(6, 0).Value), "'", "''") & "'"
            Else
                gcmd.CommandText = gcmd.CommandText & " ,Fax  = ' '"
            End If
            If Trim(frmMain.dgView.Item(3, 0).Value) <> "" Then
                '部課
                gcmd.CommandText = gcmd.CommandText & " ,Buka  = '" & Replace(Trim(frmMain.dgView.Item(3, 0).Value), "'", "''") & "'"
            Else
                gcmd.CommandText = gcmd.CommandText & " ,Buka  = ' '"
            End If
            ' The WHERE clause limits the update to the single row inserted above.
            gcmd.CommandText = gcmd.CommandText & " WHERE RecNo=1"
            inta = gcmd.ExecuteNonQuery()

        End If

        ' Same copy pattern as tblNots01, on grid row 1, the file's second line, with no KanriNo
        ' substitution.
        strSQL_Table = "tblNots02"

        gcmd.CommandText = "select * from " & strSQL_Table
        gdbRD = gcmd.ExecuteReader
        frmMain.dgView.ColumnCount = 0
        frmMain.dgView.Rows.Clear()

        ' 列数分ループ
        For k = 0 To gdbRD.FieldCount - 1
            ' 列（ヘッダー）追加
            frmMain.dgView.Columns.Add("Column" & k + 1, gdbRD.GetName(k))
        Next

        gdbRD.Close()

        gcmd.Parameters.Clear()
        gcmd.CommandText = "DELETE FROM " & strSQL_Table
        gcmd.ExecuteNonQuery()

        gcmd.Parameters.Clear()
        gcmd.CommandText = "INSERT INTO " & strSQL_Table & " (RecNo) VALUES (1)"
        gcmd.ExecuteNonQuery()

        row = frmMain.dgView.Rows(0)

        j = 1
        intRow = 1
        intCSV = 0

        Do
            intCSV = j - 1
            strData = frmMain.flexNotes.Item(intRow, intCSV)
            If strData <> "" Then
                Dim _strFrom As String
                _strFrom = ""
                _strFrom = strData.Replace("true", "1")
                strData = _strFrom
                _strFrom = strData.Replace("false", "0")
                strData = _strFrom

            End If
            strCmp = Trim(Str(j))
            If strData <> "" Then
                row.Cells(j).Value = strData

                gcmd.Parameters.Clear()
                ' No WHERE clause is needed, because the DELETE and INSERT above leave one row.
                gcmd.CommandText = "UPDATE " & strSQL_Table & " SET " & frmMain.dgView.Columns(j).HeaderText & " = '" & Replace(strData, "'", "''") & "'"
                gcmd.ExecuteNonQuery()

            End If

            j = j + 1
            ' A file of exactly two lines copies fields 1 to 67; any other count copies fields 1
            ' to 120.
            If intLine = 2 Then
                If j > 67 Then
                    Exit Do
                End If
            Else
                If j > 120 Then
                    Exit Do
                End If
            End If

        Loop

        'strRecord3が空でなければ
        If strRecord3 <> "" Then
            'strRecord3=読込データ

            strSQL_Table = "tblNots022"

            ' Reached only when the scan filled a third slot. Grid row 2 becomes RecNo 1 of a
            ' rebuilt tblNots022.
            gcmd.CommandText = "select * from " & strSQL_Table
            gdbRD = gcmd.ExecuteReader
            frmMain.dgView.ColumnCount = 0
            frmMain.dgView.Rows.Clear()

            ' 列数分ループ
            For k = 0 To gdbRD.FieldCount - 1
                ' 列（ヘッダー）追加
                frmMain.dgView.Columns.Add("Column" & k + 1, gdbRD.GetName(k))
            Next

            gdbRD.Close()

            gcmd.Parameters.Clear()
            gcmd.CommandText = "DELETE FROM " & strSQL_Table
            gcmd.ExecuteNonQuery()

            gcmd.Parameters.Clear()
            gcmd.CommandText = "INSERT INTO " & strSQL_Table & " (RecNo) VALUES (1)"
            gcmd.ExecuteNonQuery()
            ' tblNots022 can hold two rows, so each UPDATE here names its RecNo in the WHERE
            ' clause.
            frmMain.dgView.Rows.Add()

            row = frmMain.dgView.Rows(0)

            j = 1
            intRow = 2
            intCSV = 0

            Do
                intCSV = j - 1
                strData = frmMain.flexNotes.Item(intRow, intCSV)
                If strData <> "" Then
                    Dim _strFrom As String
                    _strFrom = ""
                    _strFrom = strData.Replace("true", "1")
                    strData = _strFrom
                    _strFrom = strData.Replace("false", "0")
                    strData = _strFrom

                End If
                strCmp = Trim(Str(j))
                ' Unlike tblNots01 and tblNots02, an empty field here writes a single space, so
                ' every column from 1 to 54 is set.
                If strData <> "" Then
                    row.Cells(j).Value = strData

                    gcmd.Parameters.Clear()
                    ' Unlike the earlier tables, the WHERE clause is required here, since RecNo 2
                    ' may be added below.
                    gcmd.CommandText = "UPDATE " & strSQL_Table & " SET " _
                        & frmMain.dgView.Columns(j).HeaderText & " = '" & Replace(strData, "'", "''") & "' WHERE RecNo=1"
                    gcmd.ExecuteNonQuery()

                Else
                    ' The cell is set even when blank, so dgView row 0 lines up column for column
                    ' with the database row read below.
                    row.Cells(j).Value = strData

                    gcmd.Parameters.Clear()
                    gcmd.CommandText = "UPDATE " & strSQL_Table & " SET " _
                        & frmMain.dgView.Columns(j).HeaderText & " = ' ' WHERE RecNo=1"
                    gcmd.ExecuteNonQuery()

                End If

                j = j + 1
                ' j stops after 54, so fields 1 to 54 of the grid row are read.
                If j > 54 Then
                    Exit Do
                End If
            Loop

            'strRecord4が空でなければ
            If strRecord4 <> "" Then
                'strRecord4=設計データ

                gcmd.Parameters.Clear()
                ' Grid row 4, the file's fifth line and the one the scan stores in strRecord4,
                ' becomes RecNo 2 and dgView row 1. It gets the same 54-field copy, with blanks
                ' written as a single space.
                gcmd.CommandText = "INSERT INTO " & strSQL_Table & " (RecNo) VALUES (2)"
                gcmd.ExecuteNonQuery()

                frmMain.dgView.Rows.Add()
                If strRecord3 = "" Then
                    row = frmMain.dgView.Rows(0)
                Else
                    row = frmMain.dgView.Rows(1)
                End If

                j = 1
                intRow = 4
                intCSV = 0

                Do
                    intCSV = j - 1
                    strData = frmMain.flexNotes.Item(intRow, intCSV)
                    If strData <> "" Then
                        Dim _strFrom As String
                        _strFrom = ""
                        _strFrom = strData.Replace("true", "1")
                        strData = _strFrom
                        _strFrom = strData.Replace("false", "0")
                        strData = _strFrom

                    End If
                    strCmp = Trim(Str(j))
                    If strData <> "" Then
                        row.Cells(j).Value = strData

                        gcmd.Parameters.Clear()
                        gcmd.CommandText = "UPDATE " & strSQL_Table & " SET " _
                            & frmMain.dgView.Columns(j).HeaderText & " = '" & Replace(strData, "'", "''") & "' WHERE RecNo=2"
                        gcmd.ExecuteNonQuery()

                    Else
                        row.Cells(j).Value = strData

                        gcmd.Parameters.Clear()
                        gcmd.CommandText = "UPDATE " & strSQL_Table & " SET " _
                            & frmMain.dgView.Columns(j).HeaderText & " = ' ' WHERE RecNo=2"
                        gcmd.ExecuteNonQuery()

                    End If

                    j = j + 1
                    If j > 54 Then
                        Exit Do
                    End If
                Loop
            End If

            ' dgView row 0, which is tblNots022 RecNo 1, overrides tblBukken fields. KanriNo now
            ' comes straight from strKanriNo, and Sesyu from field 9 replaces any Sesyu written
            ' from tblNots01 above.
            If frmMain.dgView.Rows.Count > 1 Then
                row = frmMain.dgView.Rows(0)

                ' テーブル名
                strSQL_Table = "tblBukken"

                gcmd.Parameters.Clear()
                ' No WHERE clause, so every tblBukken row receives these values.
                gcmd.CommandText = "UPDATE " & strSQL_Table & " SET " _
                    & "KanriNo  = '" & Replace(Trim(strKanriNo), "'", "''") & "'"

                If Trim(frmMain.dgView.Item(1, 0).Value) <> "" Then
                    '三つ米クライアント
                    gcmd.CommandText = gcmd.CommandText & " ,MituClient  = '" & Replace(Trim(frmMain.dgView.Item(1, 0).Value), "'", "''") & "'"
                Else
                    gcmd.CommandText = gcmd.CommandText & " ,MituClient  = ' '"
                End If
                ' Siten joins fields 49 and 2 with a space. It is blank when field 49 is blank,
                ' even if field 2 is not.
                If Trim(frmMain.dgView.Item(49, 0).Value) <> "" Then
                    strAite = Trim(frmMain.dgView.Item(49, 0).Value)
                    If Trim(frmMain.dgView.Item(2, 0).Value) <> "" Then
                        '相手先会社名
                        strAite = strAite & " " & Trim(frmMain.dgView.Item(2, 0).Value)
                    End If
                    gcmd.CommandText = gcmd.CommandText & " ,Siten  = '" & Replace(strAite, "'", "''") & "'"
                Else
                    gcmd.CommandText = gcmd.CommandText & " ,Siten  = ' '"
                End If
                gcmd.CommandText = gcmd.CommandText & " ,Busyo  = ' '"

                If Trim(frmMain.dgView.Item(9, 0).Value) <> "" Then
                    '施主
                    gcmd.CommandText = gcmd.CommandText & " ,Sesyu  = '" & Replace(Trim(frmMain.dgView.Item(9, 0).Value), "'", "''") & "'"
                Else
                    gcmd.CommandText = gcmd.CommandText & " ,Sesyu  = ' '"
                End If

                If Trim(frmMain.dgView.Item(3, 0).Value) <> "" Then
                    '担当者名
                    gcmd.CommandText = gcmd.CommandText & " ,Tantou  = '" & Replace(Trim(frmMain.dgView.Item(3, 0).Value), "'", "''") & "'"
                Else
                    gcmd.CommandText = gcmd.CommandText & " ,Tantou  = ' '"
                End If

                ' Only the first hyphen is removed. For "123-4567", InStr finds it at position 4,
                ' so Mid gives "123" and "4567", which are stored as "1234567".
                If Trim(frmMain.dgView.Item(14, 0).Value) <> "" Then
                    'Yuubin
                    strAite = Trim(frmMain.dgView.Item(14, 0).Value)
                    strLength = InStr(strAite, "-")
                    If strLength > 0 Then
                        strAite = Mid(strAite, 1, strLength - 1) & Mid(strAite, strLength + 1, Len(strAite))
                    End If
                    gcmd.CommandText = gcmd.CommandText & " ,Yuubin  = '" & Replace(strAite, "'", "''") & "'"
                Else
                    gcmd.CommandText = gcmd.CommandText & " ,Yuubin  = ' '"
                End If

                If Trim(frmMain.dgView.Item(7, 0).Value) <> "" Then
                    '住所
                    gcmd.CommandText = gcmd.CommandText & " ,Address  = '" & Replace(Trim(frmMain.dgView.Item(7, 0).Value), "'", "''") & "'"
                Else
                    gcmd.CommandText = gcmd.CommandText & " ,Address  = ' '"
                End If
                'Tel
                If Trim(frmMain.dgView.Item(4, 0).Value) <> "" Then
                    strAite = Trim(frmMain.dgView.Item(4, 0).Value)
                    strLength = 0
                    ' Values whose AnsiLenB is 20 or less are kept whole. Longer ones are cut
                    ' before a parenthesis found past index 2, half-width first then full-width,
                    ' or else cut by AnsiLeftB to 20.
                    If AnsiLenB(strAite) > 20 Then
                        strLength = strAite.IndexOf("(", 2)
                        If strLength > 2 Then
                            strAite = strAite.Substring(0, strLength)
                        Else
                            strLength = strAite.IndexOf("（", 2)
                            If strLength > 2 Then
                                strAite = strAite.Substring(0, strLength)
                            Else
                                strAite = AnsiLeftB(strAite, 20)
                            End If
                        End If
                    End If
                    gcmd.CommandText = gcmd.CommandText & " ,Tel  = '" & Replace(Trim(strAite), "'", "''") & "'"
                Else
                    gcmd.CommandText = gcmd.CommandText & " ,Tel  = ' '"
                End If
                'Fax
                If Trim(frmMain.dgView.Item(5, 0).Value) <> "" Then
                    strAite = Trim(frmMain.dgView.Item(5, 0).Value)
                    strLength = 0
                    ' Same shortening rule as Tel.
                    If AnsiLenB(strAite) > 20 Then
                        strLength = strAite.IndexOf("(", 2)
                        If strLength > 2 Then
                            strAite = strAite.Substring(0, strLength)
                        Else
                            strLength = strAite.IndexOf("（", 2)
                            If strLength > 2 Then
                                strAite = strAite.Substring(0, strLength)
                            Else
                                strAite = AnsiLeftB(strAite, 20)
                            End If
                        End If
                    End If
                    gcmd.CommandText = gcmd.CommandText & " ,Fax  = '" & Replace(Trim(strAite), "'", "''") & "'"
                Else
                    gcmd.CommandText = gcmd.CommandText & " ,Fax  = ' '"
                End If

                inta = gcmd.ExecuteNonQuery()

                ' Each tblNots022 row yields up to three tblNots03 contacts. Row i uses RecNo
                ' 3i+1, 3i+2 and 3i+3, so row 0 fills 1 to 3 and row 1 fills 4 to 6. The second
                ' pass runs only when a fourth slot was read.
                For i = 0 To 1

                    If i = 1 And strRecord4 = "" Then
                        Exit For
                    End If

                    row = frmMain.dgView.Rows(i)
                    strSQL_Table = "tblNots03"
                    k = 3 * i + 1

                    ' A missing RecNo row is inserted first, so the UPDATE below has a row to
                    ' change. When the tblNots03 reset above ran, RecNo 1 already exists and is
                    ' overwritten here.
                    gcmd.CommandText = "select * from " & strSQL_Table & " WHERE RecNo=" & k
                    gdbRD = gcmd.ExecuteReader
                    booData = gdbRD.HasRows
                    gdbRD.Close()

                    If Not booData Then
                        gcmd.Parameters.Clear()
                        gcmd.CommandText = "INSERT INTO " & strSQL_Table & " (RecNo) VALUES (" & k & ")"
                        gcmd.ExecuteNonQuery()
                    End If

                    gcmd.Parameters.Clear()
                    ' SET RecNo=k changes nothing but opens the SET list for the comma-led parts.
                    gcmd.CommandText = "UPDATE " & strSQL_Table & " SET RecNo=" & k

                    ' The first contact's name joins fields 1, 49 and 2 with spaces. The emptiness
                    ' test and Aite_New use the trimmed join, while Aite cuts the raw join, which
                    ' starts with a space when field 1 is blank.
                    strAite = Trim(frmMain.dgView.Item(1, i).Value)
                    If Trim(frmMain.dgView.Item(49, i).Value) <> "" Then
                        strAite = strAite & " " & Trim(frmMain.dgView.Item(49, i).Value)
                    End If
                    If Trim(frmMain.dgView.Item(2, i).Value) <> "" Then
                        '相手名
                        strAite = strAite & " " & Trim(frmMain.dgView.Item(2, i).Value)
                    End If
                    If Trim(strAite) <> "" Then
                        '相手名
                        gcmd.CommandText = gcmd.CommandText & " ,Aite  = '" & Replace(AnsiLeftB(strAite, 50), "'", "''") & "'"
                        gcmd.CommandText = gcmd.CommandText & " ,Aite_New  = '" & Replace(Trim(strAite), "'", "''") & "'"
                    Else
                        gcmd.CommandText = gcmd.CommandText & " ,Aite  = ' '"
                        gcmd.CommandText = gcmd.CommandText & " ,Aite_New  = ' '"
                    End If
                    If Trim(frmMain.dgView.Item(3, i).Value) <> "" Then
                        '担当者名
                        gcmd.CommandText = gcmd.CommandText & " ,Tan  = '" & Replace(Trim(frmMain.dgView.Item(3, i).Value), "'", "''") & "'"
                    Else
                        gcmd.CommandText = gcmd.CommandText & " ,Tan  = ' '"
                    End If
                    If Trim(frmMain.dgView.Item(7, i).Value) <> "" Then
                        '住所
                        gcmd.CommandText = gcmd.CommandText & " ,Adress  = '" & Replace(Trim(frmMain.dgView.Item(7, i).Value), "'", "''") & "'"
                    Else
                        gcmd.CommandText = gcmd.CommandText & " ,Adress  = ' '"
                    End If
                    If Trim(frmMain.dgView.Item(4, i).Value) <> "" Then
                        'Tel
                        gcmd.CommandText = gcmd.CommandText & " ,Tel  = '" & Replace(Trim(frmMain.dgView.Item(4, i).Value), "'", "''") & "'"
                    Else
                        gcmd.CommandText = gcmd.CommandText & " ,Tel  = ' '"
                    End If
                    If Trim(frmMain.dgView.Item(5, i).Value) <> "" Then
                        'Fax
                        gcmd.CommandText = gcmd.CommandText & " ,Fax  = '" & Replace(Trim(frmMain.dgView.Item(5, i).Value), "'", "''") & "'"
                    Else
                        gcmd.CommandText = gcmd.CommandText & " ,Fax  = ' '"
                    End If
                    ' Buka reuses field 2, the same value appended last to the name.
                    If Trim(frmMain.dgView.Item(2, i).Value) <> "" Then
                        '部課
                        gcmd.CommandText = gcmd.CommandText & " ,Buka  = '" & Replace(Trim(frmMain.dgView.Item(2, i).Value), "'", "''") & "'"
                    Else
                        gcmd.CommandText = gcmd.CommandText & " ,Buka  = ' '"
                    End If
                    gcmd.CommandText = gcmd.CommandText & " WHERE RecNo=" & k
                    inta = gcmd.ExecuteNonQuery()

                    ' The second contact uses the first one's fields shifted by 16: 17, 18, 19,
                    ' 20, 21 and 23, with 51 as the extra name part. It is written only when field
                    ' 17 is non-empty.
                    If Trim(frmMain.dgView.Item(17, i).Value) <> "" Then
                        ' For row 0 this is RecNo 2, and for row 1 RecNo 5.
                        k = 3 * i + 2

                        gcmd.CommandText = "select * from " & strSQL_Table & " WHERE RecNo=" & k
                        gdbRD = gcmd.ExecuteReader
                        booData = gdbRD.HasRows
                        gdbRD.Close()

                        If Not booData Then
                            gcmd.Parameters.Clear()
                            gcmd.CommandText = "INSERT INTO " & strSQL_Table & " (RecNo) VALUES (" & k & ")"
                            gcmd.ExecuteNonQuery()
                        End If

                        gcmd.Parameters.Clear()
                        gcmd.CommandText = "UPDATE " & strSQL_Table & " SET RecNo=" & k

                        strAite = Trim(frmMain.dgView.Item(17, i).Value)
                        If Trim(frmMain.dgView.Item(51, i).Value) <> "" Then
                            strAite = strAite & " " & Trim(frmMain.dgView.Item(51, i).Value)
                        End If
                        If Trim(frmMain.dgView.Item(18, i).Value) <> "" Then
                            '相手名
                            strAite = strAite & " " & Trim(frmMain.dgView.Item(18, i).Value)
                        End If
                        If Trim(strAite) <> "" Then
                            '相手名
                            gcmd.CommandText = gcmd.CommandText & " ,Aite  = '" & Replace(AnsiLeftB(strAite, 50), "'", "''") & "'"
                            gcmd.CommandText = gcmd.CommandText & " ,Aite_New  = '" & Replace(Trim(strAite), "'", "''") & "'"
                        Else
                            gcmd.CommandText = gcmd.CommandText & " ,Aite  = ' '"
                            gcmd.CommandText = gcmd.CommandText & " ,Aite_New  = ' '"
                        End If
                        If Trim(frmMain.dgView.Item(19, i).Value) <> "" Then
                            '担当者名
                            gcmd.CommandText = gcmd.CommandText & " ,Tan  = '" & Replace(Trim(frmMain.dgView.Item(19, i).Value), "'", "''") & "'"
                        Else
                            gcmd.CommandText = gcmd.CommandText & " ,Tan  = ' '"
                        End If
                        If Trim(frmMain.dgView.Item(23, i).Value) <> "" Then
                            '住所
                            gcmd.CommandText = gcmd.CommandText & " ,Adress  = '" & Replace(Trim(frmMain.dgView.Item(23, i).Value), "'", "''") & "'"
                        Else
                            gcmd.CommandText = gcmd.CommandText & " ,Adress  = ' '"
                        End If
                        If Trim(frmMain.dgView.Item(20, i).Value) <> "" Then
                            'Tel
                            gcmd.CommandText = gcmd.CommandText & " ,Tel  = '" & Replace(Trim(frmMain.dgView.Item(20, i).Value), "'", "''") & "'"
                        Else
                            gcmd.CommandText = gcmd.CommandText & " ,Tel  = ' '"
                        End If
                        If Trim(frmMain.dgView.Item(21, i).Value) <> "" Then
                            'Fax
                            gcmd.CommandText = gcmd.CommandText & " ,Fax  = '" & Replace(Trim(frmMain.dgView.Item(21, i).Value), "'", "''") & "'"
                        Else
                            gcmd.CommandText = gcmd.CommandText & " ,Fax  = ' '"
                        End If
                        If Trim(frmMain.dgView.Item(18, i).Value) <> "" Then
                            '部課
                            gcmd.CommandText = gcmd.CommandText & " ,Buka  = '" & Replace(Trim(frmMain.dgView.Item(18, i).Value), "'", "''") & "'"
                        Else
                            gcmd.CommandText = gcmd.CommandText & " ,Buka  = ' '"
                        End If
                        gcmd.CommandText = gcmd.CommandText & " WHERE RecNo=" & k
                        inta = gcmd.ExecuteNonQuery()
                    End If

                    ' The third contact shifts the first one's fields by 32: 33, 34, 35, 36, 37
                    ' and 39, with 53 as the extra name part. It is written only when field 33 is
                    ' non-empty.
                    If Trim(frmMain.dgView.Item(33, i).Value) <> "" Then
                        ' For row 0 this is RecNo 3, and for row 1 RecNo 6.
                        k = 3 * i + 3

                        gcmd.CommandText = "select * from " & strSQL_Table & " WHERE RecNo=" & k
                        gdbRD = gcmd.ExecuteReader
                        booData = gdbRD.HasRows
                        gdbRD.Close()

                        If Not booData Then
                            gcmd.Parameters.Clear()
                            gcmd.CommandText = "INSERT INTO " & strSQL_Table & " (RecNo) VALUES (" & k & ")"
                            gcmd.ExecuteNonQuery()
                        End If

                        gcmd.Parameters.Clear()
                        gcmd.CommandText = "UPDATE " & strSQL_Table & " SET RecNo=" & k

                        strAite = Trim(frmMain.dgView.Item(33, i).Value)
                        If Trim(frmMain.dgView.Item(53, i).Value) <> "" Then
                            strAite = strAite & " " & Trim(frmMain.dgView.Item(53, i).Value)
                        End If
                        If Trim(frmMain.dgView.Item(34, i).Value) <> "" Then
                            '相手名
                            strAite = strAite & " " & Trim(frmMain.dgView.Item(34, i).Value)
                        End If
                        If Trim(strAite) <> "" Then
                            '相手名
                            gcmd.CommandText = gcmd.CommandText & " ,Aite  = '" & Replace(AnsiLeftB(strAite, 50), "'", "''") & "'"
                            gcmd.CommandText = gcmd.CommandText & " ,Aite_New  = '" & Replace(Trim(strAite), "'", "''") & "'"
                        Else
                            gcmd.CommandText = gcmd.CommandText & " ,Aite  = ' '"
                            gcmd.CommandText = gcmd.CommandText & " ,Aite_New  = ' '"
                        End If
                        If Trim(frmMain.dgView.Item(35, i).Value) <> "" Then
                            '担当者名
                            gcmd.CommandText = gcmd.CommandText & " ,Tan  = '" & Replace(Trim(frmMain.dgView.Item(35, i).Value), "'", "''") & "'"
                        Else
                            gcmd.CommandText = gcmd.CommandText & " ,Tan  = ' '"
                        End If
                        If Trim(frmMain.dgView.Item(39, i).Value) <> "" Then
                            '住所
                            gcmd.CommandText = gcmd.CommandText & " ,Adress  = '" & Replace(Trim(frmMain.dgView.Item(39, i).Value), "'", "''") & "'"
                        Else
                            gcmd.CommandText = gcmd.CommandText & " ,Adress  = ' '"
                        End If
                        If Trim(frmMain.dgView.Item(36, i).Value) <> "" Then
                            'Tel
                            gcmd.CommandText = gcmd.CommandText & " ,Tel  = '" & Replace(Trim(frmMain.dgView.Item(36, i).Value), "'", "''") & "'"
                        Else
                            gcmd.CommandText = gcmd.CommandText & " ,Tel  = ' '"
                        End If
                        If Trim(frmMain.dgView.Item(37, i).Value) <> "" Then
                            'Fax
                            gcmd.CommandText = gcmd.CommandText & " ,Fax  = '" & Replace(Trim(frmMain.dgView.Item(37, i).Value), "'", "''") & "'"
                        Else
                            gcmd.CommandText = gcmd.CommandText & " ,Fax  = ' '"
                        End If
                        If Trim(frmMain.dgView.Item(34, i).Value) <> "" Then
                            '部課
                            gcmd.CommandText = gcmd.CommandText & " ,Buka  = '" & Replace(Trim(frmMain.dgView.Item(34, i).Value), "'", "''") & "'"
                        Else
                            gcmd.CommandText = gcmd.CommandText & " ,Buka  = ' '"
                        End If
                        gcmd.CommandText = gcmd.CommandText & " WHERE RecNo=" & k
                        inta = gcmd.ExecuteNonQuery()
                    End If
                Next
            End If
        End If

        'strRecord5が空でなければ
        If strRecord5 = "" Then
            strRecord5 = " "
            strRecord5 = " , , , , "
        End If
        ' A missing eighth line has just been replaced by filler, so strRecord5 is non-empty here,
        ' and tblNots08 and tblBukken3's web fields are rewritten on every import that gets this
        ' far.
        If strRecord5 <> "" Then
            'strRecord5=WEBから

            strSQL_Table = "tblNots08"

            gcmd.CommandText = "select * from " & strSQL_Table
            gdbRD = gcmd.ExecuteReader
            frmMain.dgView.ColumnCount = 0
            frmMain.dgView.Rows.Clear()

            ' 列数分ループ
            For k = 0 To gdbRD.FieldCount - 1
                ' 列（ヘッダー）追加
                frmMain.dgView.Columns.Add("Column" & k + 1, gdbRD.GetName(k))
            Next

            gdbRD.Close()

            gcmd.Parameters.Clear()
            gcmd.CommandText = "DELETE FROM " & strSQL_Table
            gcmd.ExecuteNonQuery()

            gcmd.Parameters.Clear()
            ' tblNots08 is rebuilt as a single RecNo 1 row.
            gcmd.CommandText = "INSERT INTO " & strSQL_Table & " (RecNo) VALUES (1)"
            gcmd.ExecuteNonQuery()
            frmMain.dgView.Rows.Add()

            row = frmMain.dgView.Rows(0)

            j = 1
            ' Grid row 7, the file's eighth line and the one the scan stores in strRecord5,
            ' supplies fields 1 to 5, with blanks written as a single space.
            intRow = 7
            intCSV = 0

            Do
                intCSV = j - 1
                strData = frmMain.flexNotes.Item(intRow, intCSV)
                If strData <> "" Then
                    Dim _strFrom As String
                    _strFrom = ""
                    _strFrom = strData.Replace("true", "1")
                    strData = _strFrom
                    _strFrom = strData.Replace("false", "0")
                    strData = _strFrom

                End If

                strCmp = Trim(Str(j))
                If strData <> "" Then
                    row.Cells(j).Value = strData

                    gcmd.Parameters.Clear()
                    gcmd.CommandText = "UPDATE " & strSQL_Table & " SET " _
                        & frmMain.dgView.Columns(j).HeaderText & " = '" & Replace(strData, "'", "''") & "' WHERE RecNo=1"
                    gcmd.ExecuteNonQuery()

                Else
                    row.Cells(j).Value = strData

                    gcmd.CommandText = "UPDATE " & strSQL_Table & " SET " _
                        & frmMain.dgView.Columns(j).HeaderText & " = ' ' WHERE RecNo=1"
                    gcmd.ExecuteNonQuery()

                End If
                j = j + 1
                If j > 5 Then
                    Exit Do
                End If
            Loop

            Dim strUrl12 As String
            Dim strUrl13 As String

            strUrl12 = ""
            strUrl13 = ""

            gcmd.CommandText = "select * from tblNots08"
            ' On Error Resume Next stays in effect until the On Error GoTo 0 at the end. From here
            ' on, a failing query, read or update is passed over and the method carries on with
            ' the next statement.
            On Error Resume Next
            gdbRD = gcmd.ExecuteReader
            If Not gdbRD.HasRows Then
            Else
                Do While gdbRD.Read
                    ' Only the RecNo 1 row just written is used, and the loop stops there. Its two
                    ' web values are copied to tblBukken3 below.
                    If gdbRD("RecNo") = 1 Then
                        If Trim(gdbRD("WebHouse_N1").ToString) = "" Then
                            strUrl12 = ""
                        Else
                            strUrl12 = Trim(gdbRD("WebHouse_N1").ToString)
                        End If
                        If Trim(gdbRD("WebHouse_N2").ToString) = "" Then
                            strUrl13 = ""
                        Else
                            strUrl13 = Trim(gdbRD("WebHouse_N2").ToString)
                        End If
                        Exit Do
                    End If
                Loop
            End If
            gdbRD.Close()

            ' tblBukken3 gets a RecNo 1 row if it is empty, because the UPDATE below targets only
            ' that row.
            gcmd.CommandText = "select * from tblBukken3"
            gdbRD = gcmd.ExecuteReader
            booData = gdbRD.HasRows
            gdbRD.Close()

            If Not booData Then
                gcmd.Parameters.Clear()
                gcmd.CommandText = "INSERT INTO tblBukken3 (RecNo) VALUES (1)"
                gcmd.ExecuteNonQuery()
            End If

            ' Both branches begin with SET WebHouse_N1, so WebHouse_N2 can follow after a comma.
            ' Blank values store a single space.
            gcmd.CommandText = "UPDATE tblBukken3"
            If Trim(strUrl12) <> "" Then
                gcmd.CommandText = gcmd.CommandText & " SET WebHouse_N1  = '" & Replace(Trim(strUrl12), "'", "''") & "'"
            Else
                gcmd.CommandText = gcmd.CommandText & " SET WebHouse_N1 = ' '"
            End If
            If Trim(strUrl13) <> "" Then
                gcmd.CommandText = gcmd.CommandText & " ,WebHouse_N2  = '" & Replace(Trim(strUrl13), "'", "''") & "'"
            Else
                gcmd.CommandText = gcmd.CommandText & " ,WebHouse_N2 = ' '"
            End If
            gcmd.CommandText = gcmd.CommandText & " WHERE RecNo=1"
            gcmd.ExecuteNonQuery()
        End If

        'データベースについて最初の開発時にしかないテーブルにも行追加の必要あり。

        gcmd.CommandText = "select * from tblBukken3"
        ' RecNo 1 of tblBukken3 must exist before the encoding is recorded on it.
        gdbRD = gcmd.ExecuteReader
        booData = gdbRD.HasRows
        gdbRD.Close()

        If Not booData Then
            gcmd.Parameters.Clear()
            gcmd.CommandText = "INSERT INTO tblBukken3 (RecNo) VALUES (1)"
            gcmd.ExecuteNonQuery()
        End If

        gcmd.CommandText = "UPDATE tblBukken3"
        ' intUTF8 is stored as given in RecNo 1, so the tblBukken3 row records which encoding this
        ' import used.
        gcmd.CommandText = gcmd.CommandText & " SET CSV_UTF8=" & intUTF8
        gcmd.CommandText = gcmd.CommandText & " WHERE RecNo=1"
        gcmd.ExecuteNonQuery()

        ' After the connection closes, the target folder's last write time is set back to
        ' gdtKenFolderUpdate, so the writes above do not leave a new time on the folder. Any error
        ' from that call is ignored.
        gcnDatabase.Close()
        If gstrTargetKenDataSource = gcnDatabase.DataSource Then
            On Error Resume Next
            Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
            On Error GoTo 0
        End If

    End Sub

End Module
