''' <summary>
''' Adds missing columns to the tblBukken3 and tblNots08 tables, detecting each one by reading the
''' table's column names and optionally filling a newly added column with 0 or 1.
''' </summary>
Module basFieldUpdate_Notes
    Public Sub ChkDBTable_Notes()

        ' FieldsAdd2 skips any column that already exists, so this list can run again against a
        ' database that was already updated.
        Call FieldsAdd2("tblBukken3", "WebHouse_N1", "String", 0)            'CheckList
        Call FieldsAdd2("tblBukken3", "WebHouse_N2", "String", 0)            'CAD Name
        Call FieldsAdd2("tblBukken3", "CSV_UTF8", "Integer", 1)            '追加2011/06/16

        Call FieldsAdd2("tblNots08", "Dummy_1", "String", 0)                'Notes WebHouse用
        Call FieldsAdd2("tblNots08", "Dummy_2", "String", 0)                'Notes WebHouse用
        Call FieldsAdd2("tblNots08", "WebHouse_N1", "String", 0)            'Notes WebHouse用
        Call FieldsAdd2("tblNots08", "WebHouse_N2", "String", 0)            'Notes WebHouse用

        On Error GoTo 0

        Exit Sub

    End Sub

    '    strType = "TEXT, DATETIME, INTEGER, Boolean, CURRENCY"
    Public Sub FieldsAdd2(ByRef strTable As String, ByRef strField As String, ByRef strType As String, ByRef intSw As Short)
        Dim intI, intActiveSw As Short

        ' Every row is selected only so the reader exposes the column names; FieldCount works even
        ' when the table has no rows.
        gcmd.CommandText = "select * from " & strTable
        gdbRD = gcmd.ExecuteReader
        intActiveSw = 0
        For intI = 0 To gdbRD.FieldCount - 1
            If gdbRD.GetName(intI) = strField Then
                intActiveSw = 1
                Exit For
            End If
        Next
        ' The reader is closed before gcmd runs the ALTER and UPDATE statements on the same
        ' connection.
        gdbRD.Close()

        If intActiveSw = 0 Then
            gcmd.CommandText = "ALTER TABLE " & strTable & " ADD " & strField & " " & strType
            gcmd.ExecuteNonQuery()

            ' intSw 1 sets every existing row of the new column to 0 and intSw 2 sets it to 1; any
            ' other value runs no UPDATE.
            If intSw = 1 Then
                gcmd.CommandText = "UPDATE " & strTable & " set " & strField & "=0"
                gcmd.ExecuteNonQuery()
            End If
            If intSw = 2 Then
                gcmd.CommandText = "UPDATE " & strTable & " set " & strField & "=1"
                gcmd.ExecuteNonQuery()
            End If
        End If

    End Sub


End Module
