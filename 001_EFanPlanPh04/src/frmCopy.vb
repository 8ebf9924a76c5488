' Closes out the working copy of the current KanriNo in one of three ways, chosen by option
' button: keep it under the current number (optSyori_0), save it under a new number (optSyori_1),
' or discard it (optSyori_2). OK_Button_Click records the outcome in gstrNewKanriNo. When a new
' number is given, it rewrites KanriNo in tblBukken and copies the old tblKenmei row onto the new
' number through the dgView grid. It then closes both connections and has IsCopyDir copy the work
' folder into the data folder. Finally it empties the work folder. The handlers share the global
' commands gcmd and gcmdKen and the reader gdbRD, and OpenBukkenDB is called before gcmdKen is
' used.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports C1.Win.C1FlexGrid
''' <summary>
''' Dialog whose OK button both validates the choice and does the copy and cleanup itself, so
''' callers see only DialogResult and gstrNewKanriNo.
''' </summary>
Public Class frmCopy
    Inherits System.Windows.Forms.Form

    Private Sub frmCopy_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblKanriNo.Text = L_W.KanriNo
        TxtKanriNo.Text = ""
        ' When L_W.JobNo is 1 the save-as-new choice cannot be picked.
        If L_W.JobNo = 1 Then
            optSyori_1.Enabled = False
        End If

    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim bolRtn As Boolean
        Dim strFrom As String
        Dim strTo As String

        Dim errRtn As Short
        Dim strMsg As String

        Dim strTBL As String
        Dim lngRecordsAffected As Integer

        Dim i As Short
        Dim j As Integer

        Dim datFrom As Date
        Dim datTo As Date

        Dim adrs As DataGridViewRow

        '現在データ読込の場合の処理
        If optSyori_0.Checked Then
            gstrNewKanriNo = lblKanriNo.Text
            DialogResult = System.Windows.Forms.DialogResult.OK
        End If

        If optSyori_1.Checked Then
            ' Rejects a new number whose AnsiLenB is over 20 before any other check, keeping the
            ' dialog open with focus on the text box.
            If AnsiLenB(TxtKanriNo.Text) > 20 Then
                Call MsgBox("新管理Noが長すぎます。", vbOKOnly + vbExclamation, Me.Text)
                TxtKanriNo.Focus()
                Exit Sub
            End If
            If Trim(TxtKanriNo.Text) = "" Then
                strMsg = "新管理No を入力して下さい。"
                Call MsgBox(strMsg, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, My.Application.Info.Title)
                TxtKanriNo.Focus()
                Exit Sub
            Else
                If Not chkKanriNo(TxtKanriNo.Text) Then
                    strMsg = "新管理No「 " & Trim(TxtKanriNo.Text) & " 」に使用できない文字が含まれています。" & Chr(13) & Chr(10) _
                            & "　　（「\」「/」「:」「.」「;」「*」「?」「""」「<」「>」「|」は使用できません）"
                    Call MsgBox(strMsg, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, My.Application.Info.Title)
                    TxtKanriNo.Focus()
                    Exit Sub
                End If
                ' An existing folder under the data folder means the number is already taken, so
                ' the new number must not match any current folder name.
                If My.Computer.FileSystem.DirectoryExists(gIni.strDataFolder & "\" & Trim(TxtKanriNo.Text)) Then
                    strMsg = "新管理No「 " & Trim(TxtKanriNo.Text) & " 」は既に存在します。"
                    Call MsgBox(strMsg, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, My.Application.Info.Title)
                    TxtKanriNo.Focus()
                    Exit Sub
                End If
            End If
            gstrNewKanriNo = Trim(TxtKanriNo.Text)
            DialogResult = System.Windows.Forms.DialogResult.OK
        End If
        If optSyori_2.Checked Then
            strMsg = "保存しない場合は追加・修正内容が破棄されます。"
            If MsgBox(strMsg, MsgBoxStyle.OkCancel, My.Application.Info.Title) = MsgBoxResult.Cancel Then
                Exit Sub
            End If
            gstrNewKanriNo = ""
            DialogResult = System.Windows.Forms.DialogResult.OK
        End If

        ' gstrNewKanriNo is empty only after the discard choice, which skips all database and
        ' folder copying and just closes the connections.
        If gstrNewKanriNo <> "" Then
            ' Keeping the current number skips the database rewrite, but the folder copy below
            ' still runs.
            If gstrNewKanriNo <> L_W.KanriNo Then
                strTBL = "tblBukken"
                gcmd.CommandText = "select * from " & strTBL
                gdbRD = gcmd.ExecuteReader
                bolRtn = gdbRD.HasRows
                gdbRD.Close()
                ' The UPDATE below has no WHERE clause and sets KanriNo on every row of tblBukken,
                ' so an empty table first gets a row with RecNo 1 to receive it.
                If Not bolRtn Then
                    gcmd.Parameters.Clear()
                    gcmd.CommandText = "INSERT INTO " & strTBL & " (RecNo) VALUES (1)"
                    gcmd.ExecuteNonQuery()
                End If
                gcmd.Parameters.Clear()
                gcmd.CommandText = "UPDATE " & strTBL & " SET KanriNo  = ?"
                gcmd.Parameters.AddWithValue("@KanriNo", Trim(gstrNewKanriNo))
                lngRecordsAffected = gcmd.ExecuteNonQuery()


                Call OpenBukkenDB()
                strTBL = "tblKenmei"
                gcmdKen.Parameters.Clear()
                gcmdKen.CommandText = "select * from " & strTBL & " WHERE KanriNo = ?"
                gcmdKen.Parameters.AddWithValue("@KanriNo", Trim(L_W.KanriNo))
                On Error Resume Next
                gdbRD = gcmdKen.ExecuteReader
                ' Builds one grid column per field of the old KanriNo's tblKenmei rows, using the
                ' field name as the header text so it can serve as a column name in the UPDATE
                ' later.
                For j = 0 To gdbRD.FieldCount - 1
                    dgView.Columns.Add("Column" & CStr(j + 1), gdbRD.GetName(j))
                Next

                j = 0
                ' Every value is stored as its ToString text, so NULLs and numbers arrive in the
                ' grid as strings.
                While gdbRD.Read()
                    dgView.Rows.Add()
                    For i = 0 To gdbRD.FieldCount - 1
                        dgView.Item(i, j).Value = gdbRD.Item(i).ToString
                    Next
                    j = j + 1
                End While
                gdbRD.Close()
                gcmdKen.Parameters.Clear()
                gcmdKen.CommandText = "select * from " & strTBL & " WHERE KanriNo = ?"
                gcmdKen.Parameters.AddWithValue("@KanriNo", Trim(gstrNewKanriNo))
                On Error Resume Next
                gdbRD = gcmdKen.ExecuteReader
                bolRtn = gdbRD.HasRows
                gdbRD.Close()
                ' The row for the new number is created holding only KanriNo when it does not
                ' exist yet, so the field-by-field updates below have a row to hit.
                If Not bolRtn Then
                    gcmdKen.Parameters.Clear()
                    gcmdKen.CommandText = "INSERT INTO " & strTBL & " (KanriNo) VALUES (?)"
                    gcmdKen.Parameters.AddWithValue("@KanriNo", Trim(gstrNewKanriNo))
                    gcmdKen.ExecuteNonQuery()
                End If

                gcmdKen.Parameters.Clear()
                adrs = dgView.Rows.Item(0)
                ' Only grid row 0 is copied, and column 0 is skipped. Each non-empty cell becomes
                ' one UPDATE. For example, headers KanriNo, A, B with values X, abc and an empty
                ' string produce just SET A = ? WHERE KanriNo = new number.
                For j = 1 To adrs.Cells.Count - 1
                    If adrs.Cells(j).Value <> "" Then
                        gcmdKen.Parameters.Clear()
                        gcmdKen.CommandText = "UPDATE " & strTBL & " SET " & dgView.Columns(j).HeaderText & " = ?" & " WHERE KanriNo = ?"
                        gcmdKen.Parameters.AddWithValue("@Value", adrs.Cells(j).Value)
                        gcmdKen.Parameters.AddWithValue("@KanriNo", Trim(gstrNewKanriNo))
                        gcmdKen.ExecuteNonQuery()
                    End If
                Next
            End If

            If gcnDatabase.State = ConnectionState.Open Then
                gcnDatabase.Close()
                ' After closing, the target folder's last write time is reset to
                ' gdtKenFolderUpdate when this connection pointed at it, so opening the database
                ' does not show up as a change to that folder.
                If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                    On Error Resume Next
                    System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                    On Error GoTo 0
                End If
            End If
            If gcnKenmeiDatabase.State = ConnectionState.Open Then
                gcnKenmeiDatabase.Close()
            End If

            On Error Resume Next
            ' The destination folder is created if missing, which matters for the keep-current
            ' choice where it may not exist yet.
            If Not My.Computer.FileSystem.DirectoryExists(gIni.strDataFolder & "\" & gstrNewKanriNo) Then
                My.Computer.FileSystem.CreateDirectory(gIni.strDataFolder & "\" & gstrNewKanriNo)
            End If
            On Error GoTo 0
            strFrom = gIni.strWorkFolder & "\" & L_W.KanriNo
            strTo = gIni.strDataFolder & "\" & gstrNewKanriNo


            ' i is reused here only as the third argument to IsCopyDir.
            i = 2
            errRtn = 0
            errRtn = IsCopyDir(strFrom, strTo, i)
            Select Case errRtn
                ' Results 2 and 3 switch to the new number, save settings, reopen through
                ' OpenKenDB and close with Cancel. Because of the Exit Sub, the work-folder
                ' cleanup below does not run.
                Case 2, 3
                    L_W.KanriNo = gstrNewKanriNo
                    L_W.WriteSettings()
                    Call OpenKenDB(L_W.KanriNo, gIni.strWorkFolder)
                    DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Me.Close()
                    Exit Sub
                ' Result 4 does the same switch but sets DialogResult to None, so the dialog stays
                ' open.
                Case 4
                    L_W.KanriNo = gstrNewKanriNo
                    L_W.WriteSettings()
                    Call OpenKenDB(L_W.KanriNo, gIni.strWorkFolder)
                    DialogResult = System.Windows.Forms.DialogResult.None
                    Exit Sub
                Case Else
                    datFrom = System.IO.Directory.GetLastWriteTime(strFrom)
                    datTo = System.IO.Directory.GetLastWriteTime(strTo)
                    ' The copied folder takes the last write time of the database file, so the
                    ' data folder's timestamp follows the data's last change rather than the copy
                    ' time.
                    datFrom = System.IO.Directory.GetLastWriteTime(strFrom & "\EFanPlan.mdb")
                    On Error Resume Next
                    System.IO.Directory.SetLastWriteTime(strTo, datFrom)
                    On Error GoTo 0
                    If optSyori_1.Checked Then
                        ' For a save under a new number with DocDelete set to 1, the Doc subfolder
                        ' is removed from the freshly copied folder.
                        If gIni.DocDelete = 1 Then
                            If My.Computer.FileSystem.DirectoryExists(gIni.strDataFolder & "\" & gstrNewKanriNo & "\Doc") Then
                                My.Computer.FileSystem.DeleteDirectory(gIni.strDataFolder & "\" & gstrNewKanriNo & "\Doc", FileIO.DeleteDirectoryOption.DeleteAllContents)
                            End If
                        End If
                    End If
            End Select
        Else
            If gcnDatabase.State = ConnectionState.Open Then
                gcnDatabase.Close()
                If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                    On Error Resume Next
                    System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                    On Error GoTo 0
                End If
            End If
            If gcnKenmeiDatabase.State = ConnectionState.Open Then
                gcnKenmeiDatabase.Close()
            End If
        End If
        '
        '-----------------------------------------------------------
        'ﾌｧｲﾙ(EFanPlan.ldb,EFanPlan.mdb)を作業ﾌｫﾙﾀﾞから削除
        '-----------------------------------------------------------
        Dim Ldbfile As String
        Dim strNewName As String
        Dim cnt As Short

        Ldbfile = ""
        strNewName = ""
        cnt = 0
        ' Checks for the lock file repeatedly. While it exists cnt rises by one per pass, and on
        ' the pass after it reaches 1001 the file is renamed to .vml3 so the folder delete below
        ' is not blocked by it.
        Ldbfile = gIni.strWorkFolder & "\" & L_W.KanriNo & "\EFanPlan.ldb"
        Do
            If My.Computer.FileSystem.FileExists(Ldbfile) Then
                If cnt > 1000 Then
                    'キャンセルする
                    strNewName = System.IO.Path.ChangeExtension(Ldbfile, "vml3")
                    On Error Resume Next
                    System.IO.File.Move(Ldbfile, strNewName)
                    On Error GoTo 0
                    cnt = 0
                    Exit Do
                End If
                cnt = cnt + 1
            Else
                cnt = 0
                Exit Do
            End If
        Loop

        Ldbfile = gIni.strWorkFolder & "\" & L_W.KanriNo & "\EFanPlan.mdb"
        If My.Computer.FileSystem.FileExists(Ldbfile) Then
            ' The database file is also renamed, to .vmd3, before the folder delete. Any error in
            ' the rename or delete is ignored so the dialog still closes.
            strNewName = System.IO.Path.ChangeExtension(Ldbfile, "vmd3")
            On Error Resume Next
            System.IO.File.Move(Ldbfile, strNewName)
            On Error GoTo 0
        End If
        On Error Resume Next
        My.Computer.FileSystem.DeleteDirectory(gIni.strWorkFolder & "\" & L_W.KanriNo, FileIO.DeleteDirectoryOption.DeleteAllContents)
        On Error GoTo 0
        ' In task mode 1 only this KanriNo's folder is removed. Otherwise the whole work folder is
        ' wiped and recreated empty.
        If gIni.intTASKMode = 1 Then
        Else
            On Error Resume Next
            My.Computer.FileSystem.DeleteDirectory(gIni.strWorkFolder, FileIO.DeleteDirectoryOption.DeleteAllContents)
            My.Computer.FileSystem.CreateDirectory(gIni.strWorkFolder)
            On Error GoTo 0
        End If
        '
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Typing a new number selects the matching option automatically when that option is enabled.
    ''' </summary>
    Private Sub TxtKanriNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtKanriNo.GotFocus
        If optSyori_1.Enabled And optSyori_1.Checked = False Then
            optSyori_1.Checked = True
        End If
    End Sub

    Private Sub TxtKanriNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtKanriNo.KeyDown
        Select Case e.KeyCode
            ' Enter (13) and Down arrow (40) move focus to OK without running it.
            Case 13, 40
                OK_Button.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves all three option buttons, telling them apart by the late-bound
    ''' sender.name under Option Strict Off. The new-number choice sends focus to the text box, and
    ''' the others send it to OK.
    ''' </summary>
    Private Sub optSyori_0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSyori_0.Click, optSyori_1.Click, optSyori_2.Click
        If sender.name = "optSyori_1" Then
            TxtKanriNo.Focus()
        Else
            OK_Button.Focus()
        End If
    End Sub
End Class
